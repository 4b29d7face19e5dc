' Sends documents to the browser as downloads through the Gizmox download gateways, always as
' octet-stream with a caller-chosen file name. Three overloads take a Crystal Reports document
' exported to PDF, a byte array, or a server file path.
Imports Gizmox.WebGUI.Forms
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports Gizmox.WebGUI.Common

Public Class ShowDocument

    Public Shared Sub AbreDocumento(crReportDocument As ReportDocument, NomeFicheiro As String)

        ' new behaviour of FileDownloadGateway
        ' 1) with reports from CrystalReports
        ' 2) in the context of a gizmox forwarded login form.

        Dim TempStream As System.IO.Stream
        ' The PDF export runs in memory before the gateway is set up, so an export failure ends
        ' the call before any download starts.
        TempStream = crReportDocument.ExportToStream(ExportFormatType.PortableDocFormat)

        Dim cgi As New FileDownloadGateway
        cgi.SetContentType(DownloadContentType.OctetStream)
        cgi.Filename = NomeFicheiro
        ' A temporary UserControl hosts the download and is disposed once StartFileDownload
        ' returns; the path overload does the same, while the byte overload uses the caller's
        ' control.
        Using cPrint As New UserControl
            cgi.StartFileDownload(cPrint, TempStream)
        End Using

    End Sub

    Public Shared Sub AbreDocumento(Controlo As ContainerControl, arrBytes() As Byte, NomeFicheiro As String)
        Dim cgi As New NewFileDownloadGateway
        cgi.SetContentType(DownloadContentType.OctetStream)
        cgi.Filename = NomeFicheiro
        cgi.StartFileDownload(Controlo, arrBytes)
    End Sub

    Public Shared Sub AbreDocumento(CaminhoNomeFicheiro As String, NomeFicheiroVisualizacao As String)

        Dim cgi As New NewFileDownloadGateway
        cgi.SetContentType(DownloadContentType.OctetStream)
        cgi.Filename = NomeFicheiroVisualizacao
        Using cPrint As New UserControl
            cgi.StartFileDownload(cPrint, CaminhoNomeFicheiro)
        End Using

    End Sub

End Class
