' An options dialog that closes itself and raises Opcoes with the extra-columns choice. The PDF
' button sends OctetStream and the Excel button sends MicrosoftExcel.
Imports MilaLia.Core.Web
Imports Gizmox.WebGUI.Forms

Public Class JOpsFSE14

    Public Sub New()

        ' Esta chamada é exigida para o Windows Form Designer.
        InitializeComponent()

    End Sub

    Event Opcoes(ByVal colunasExtra As Boolean, ByVal formato As DownloadContentType)

    Private Sub btPdf_Click(sender As Object, e As EventArgs) Handles btPdf.Click
        ' The event is raised only after Close and Dispose, so handlers run once the dialog is
        ' gone.
        Me.Close()
        Me.Dispose()
        RaiseEvent Opcoes(ckbColunasExtra.Checked, DownloadContentType.OctetStream)
    End Sub

    Private Sub btExcel_Click(sender As Object, e As EventArgs) Handles btExcel.Click
        Me.Close()
        Me.Dispose()
        RaiseEvent Opcoes(ckbColunasExtra.Checked, DownloadContentType.MicrosoftExcel)
    End Sub
End Class
