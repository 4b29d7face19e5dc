' Provides a report button that, for users who are not TipoUtilizadorProgramaInovar, asks which
' documents to include and then downloads the matching PDF. The click opens a three-option choice,
' and each option runs a handler. Each handler calls PrintReport.GetDocs for
' Reporting_Documento_Geral with its own pair of flags, then passes the bytes to a hidden JPrint
' under a fixed file name.
Option Strict On
Option Explicit On

Imports Gizmox.WebGUI.Forms
Imports Milalia.Cloud.Web
Imports ProjectosFSE.DAL
Imports ProjectosFSE.Domain.DAL
Imports SubSonic
Imports ProjectosFSE.Web.CrystalReportHelper
Imports Gizmox.WebGUI.Common
Imports MilaLia.Core.Web
Imports MilaLia.Core.Shared
Imports MilaLia.Core.Web.CrystalReports

Public Class FSE18
    Inherits UserControlBase
    Implements IAmReportButton


    Public ReadOnly Property NomeExtensoRelatorio As String Implements IAmReportButton.NomeExtensoRelatorio
        Get
            Return ToolTip1.GetToolTip(btFSE18)
        End Get
    End Property

    Public ReadOnly Property NomeReduzidoRelatorio As String Implements IAmReportButton.NomeReduzidoRelatorio
        Get
            Return btFSE18.Text
        End Get
    End Property

    Public Sub Print() Implements IAmReportButton.Print
        ' Print goes through the button click, so the user-type check and the choice dialog also
        ' apply when it is called through IAmReportButton.
        btFSE18.PerformClick()
    End Sub

    Private Sub btFSE18_Click(sender As Object, e As EventArgs) Handles btFSE18.Click
        ' For Inovar program users the click does nothing.
        If Not UserSession.GetFromSession.TipoUtilizadorProgramaInovar Then
            ' The option labels map to the handlers in order: "Mesma data" to
            ' PrintDocumentoSelecionado, "Mesmo mês/ano" to the month handler, and "Global" to the
            ' global handler.
            MyMsg.Op("Imprimir todos os documentos com:", "Mesma data", "Mesmo mês/ano", "Global",
                     AddressOf PrintDocumentoSelecionado,
                     AddressOf PrintDocumentoDoAlunoSelecionadoNoMes,
                     AddressOf PrintDocumentoDoAlunoSelecionadoGlobal)
        End If

    End Sub

    Private Sub PrintDocumentoSelecionado()
        Dim print As New PrintReport
        ' The flags (False, False) select the same-date scope; Nothing from GetDocs means nothing
        ' can be printed, and the user is warned.
        Dim ReportBytes As Byte() = print.GetDocs(ReportingHelper.Reporting_Documento_Geral, False, False)
        If ReportBytes Is Nothing Then
            MyMsg.W("Não é possível imprimir este relatório para o documento selecionado.")
            Exit Sub
        End If

        Dim ObjImprimir = New JPrint
        ObjImprimir.Visible = False
        Me.Controls.Add(ObjImprimir)
        ObjImprimir.Print(ReportBytes, "Documento_Geral.pdf", DownloadContentType.PDF)
    End Sub

    Private Sub PrintDocumentoDoAlunoSelecionadoNoMes()
        Dim print As New PrintReport
        ' The flags (True, False) select the same-month/year scope.
        Dim ReportBytes As Byte() = print.GetDocs(ReportingHelper.Reporting_Documento_Geral, True, False)
        If ReportBytes Is Nothing Then
            MyMsg.W("Não é possível imprimir este relatório para o documento selecionado.")
            Exit Sub
        End If

        Dim ObjImprimir = New JPrint
        ObjImprimir.Visible = False
        Me.Controls.Add(ObjImprimir)
        ObjImprimir.Print(ReportBytes, "Documento_Geral_Mes.pdf", DownloadContentType.PDF)
    End Sub

    Private Sub PrintDocumentoDoAlunoSelecionadoGlobal()
        Dim print As New PrintReport
        ' The flags (False, True) select the global scope.
        Dim ReportBytes As Byte() = print.GetDocs(ReportingHelper.Reporting_Documento_Geral, False, True)
        If ReportBytes Is Nothing Then
            MyMsg.W("Não é possível imprimir este relatório para o documento selecionado.")
            Exit Sub
        End If

        Dim ObjImprimir = New JPrint
        ObjImprimir.Visible = False
        Me.Controls.Add(ObjImprimir)
        ObjImprimir.Print(ReportBytes, "Documento_Geral_Global.pdf", DownloadContentType.PDF)
    End Sub
End Class
