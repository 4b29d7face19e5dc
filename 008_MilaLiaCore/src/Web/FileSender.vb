Imports System.IO
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports Gizmox.WebGUI.Forms
Imports MilaLia.Core.Shared

Namespace MilaLia.Core.Web

    ''' <summary>
    ''' Sends a file to the user through the host's download (the file is written under the downloads
    ''' folder and the user is told where). The content type gives the extension of a name that has
    ''' none, as the browser would pick the program by the MIME type.
    ''' </summary>
    Friend Module FileSender

        Friend Sub Send(content As Byte(), fileName As String, type As DownloadContentType)
            Download.Save(content, WithExtension(fileName, type))
        End Sub

        Friend Sub Send(content As Stream, fileName As String, type As DownloadContentType)
            Using ms As New MemoryStream()
                content.CopyTo(ms)
                Send(ms.ToArray(), fileName, type)
            End Using
        End Sub

        Friend Sub SendPath(path As String, fileName As String, type As DownloadContentType)
            Send(File.ReadAllBytes(path), fileName, type)
        End Sub

        ''' <summary>The report exported to PDF.</summary>
        Friend Sub Send(report As ReportDocument, fileName As String, type As DownloadContentType)
            Using s As Stream = report.ExportToStream(ExportFormatType.PortableDocFormat)
                Send(s, fileName, DownloadContentType.Pdf)
            End Using
        End Sub

        Private Function WithExtension(fileName As String, type As DownloadContentType) As String
            If Path.HasExtension(fileName) Then Return fileName
            Select Case type
                Case DownloadContentType.Pdf, DownloadContentType.Inline : Return fileName & ".pdf"
                Case DownloadContentType.Excel : Return fileName & ".xls"
                Case DownloadContentType.Excel2 : Return fileName & ".xlsx"
                Case DownloadContentType.Word : Return fileName & ".doc"
                Case DownloadContentType.Xml : Return fileName & ".xml"
                Case DownloadContentType.Txt : Return fileName & ".txt"
            End Select
            Return fileName
        End Function

        ''' <summary>The id of the host session (HttpContext.Current.Session), the identity on the bus.</summary>
        Friend Function CurrentSessionId() As String
            Dim ctx = System.Web.HttpContext.Current
            If ctx Is Nothing OrElse ctx.Session Is Nothing Then Return Nothing
            Return ctx.Session.SessionID
        End Function

    End Module

End Namespace
