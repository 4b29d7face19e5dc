' Provides a report button that prints the general document report as a PDF in one of three
' scopes. A direct click and the interface's Print both run the click handler, which, unless the
' session user is of the Inovar program type, asks for a scope and passes the choice to one of
' three handlers. Each handler requests the document bytes with a different pair of flags, then
' either warns when nothing comes back or hands the bytes to a new hidden JPrint under a
' scope-specific file name.
Imports MilaLia.Core.Web
Imports MilaLia.Core.Shared

Public Class FSE19
    Inherits UserControlBase
    Implements IAmReportButton

    ''' <summary>
    ''' Both report names come from btFSE18: the long name from its tooltip and the short name from
    ''' its caption.
    ''' </summary>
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
        ' Reuses the click handler, so printing from code gets the same user-type check and scope
        ' prompt.
        btFSE18.PerformClick()
    End Sub

    Private Sub btFSE18_Click(sender As Object, e As EventArgs) Handles btFSE18.Click
        If Not UserSession.GetFromSession.TipoUtilizadorProgramaInovar Then
            ' The labels and callbacks are passed in the same order: same date, month/year, then
            ' global.
            MyMsg.Op("Imprimir todos os documentos com:", "Mesma data", "Mesmo mês/ano", "Global",
                     AddressOf PrintDocumentoSelecionado, AddressOf PrintDocumentoDoAlunoSelecionadoNoMes, AddressOf PrintDocumentoDoAlunoSelecionadoGlobal)
        End If

    End Sub
    Private Sub PrintDocumentoSelecionado()
        Dim msg As New PrintReport
        Dim pdfbin As Byte() = msg.GetDocs(ReportingHelper.Reporting_Documento_Geral, False, False)
        If pdfbin Is Nothing Then
            MyMsg.W("Não é possível imprimir este relatório para o documento selecionado.")
        Else

            Dim printComp As New JPrint With {.Visible = False}
            MyBase.Controls.Add(printComp)
            printComp.Print(pdfbin, "Documento_Geral.pdf", DownloadContentType.Pdf)

        End If
    End Sub

    Private Sub PrintDocumentoDoAlunoSelecionadoNoMes()
        Dim msg As New PrintReport
        Dim pdfbin As Byte() = msg.GetDocs(ReportingHelper.Reporting_Documento_Geral,
                                           True, False)
        If pdfbin Is Nothing Then
            MyMsg.W("Não é possível imprimir este relatório para o documento selecionado.")
        Else

            Dim printComp As New JPrint With {.Visible = False}
            MyBase.Controls.Add(printComp)
            printComp.Print(pdfbin, "Documento_Geral_Mes.pdf", DownloadContentType.Pdf)

        End If
    End Sub


    Private Sub PrintDocumentoDoAlunoSelecionadoGlobal()
        Dim msg As New PrintReport
        Dim pdfbin As Byte() = msg.GetDocs(ReportingHelper.Reporting_Documento_Geral _
                                           , False, True)
        If pdfbin Is Nothing Then
            MyMsg.W("Não é possível imprimir este relatório para o documento selecionado.")
        Else

            Dim printComp As New JPrint With {.Visible = False}
            MyBase.Controls.Add(printComp)
            printComp.Print(pdfbin, "Documento_Geral_Global.pdf", DownloadContentType.Pdf)

        End If
    End Sub

End Class
