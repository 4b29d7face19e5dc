' Provides a report button whose click offers the same three-option document choice as FSE18,
' skipped for TipoUtilizadorProgramaInovar users. Each option calls PrintReport.GetDocs for
' Reporting_Documento_Geral with a different pair of flags. A hidden JPrint then downloads the
' bytes under a fixed file name. The button and tooltip in this class are also named btFSE18.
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

Public Class FSE20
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
        ' Raises the button's click, so the user-type check and the choice dialog also apply to
        ' calls through IAmReportButton.
        btFSE18.PerformClick()
    End Sub

    Private Sub btFSE18_Click(sender As Object, e As EventArgs) Handles btFSE18.Click
        If Not UserSession.GetFromSession.TipoUtilizadorProgramaInovar Then
            ' The first label runs the same-date handler, the second the month handler, and the
            ' third the global handler. Inovar users get no dialog.
            MyMsg.Op("Imprimir todos os documentos com:", "Mesma data", "Mesmo mês/ano", "Global",
                 AddressOf PrintDocumentoSelecionado,
                 AddressOf PrintDocumentoDoAlunoSelecionadoNoMes,
                 AddressOf PrintDocumentoDoAlunoSelecionadoGlobal)
        End If
    End Sub


    Private Sub PrintDocumentoSelecionado()
        Dim print As New PrintReport
        ' The flags (False, False) select the same-date scope; a Nothing result triggers a warning
        ' and no download.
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

        ' The JPrint is hidden and added to Controls before Print sends the PDF.
        Dim ObjImprimir = New JPrint
        ObjImprimir.Visible = False
        Me.Controls.Add(ObjImprimir)
        ObjImprimir.Print(ReportBytes, "Documento_Geral_Global.pdf", DownloadContentType.PDF)
    End Sub
End Class
