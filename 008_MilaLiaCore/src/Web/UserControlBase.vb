Imports System.IO
Imports CrystalDecisions.CrystalReports.Engine
Imports MilaLia.Core.Shared

Namespace MilaLia.Core.Web

    ''' <summary>
    ''' The base of the application's user controls: the session id that identifies them on the bus,
    ''' and sending files to the user.
    ''' </summary>
    Public Class UserControlBase
        Inherits Gizmox.WebGUI.Forms.UserControl

        ''' <summary>The id of the host session this control belongs to.</summary>
        Public ReadOnly Property SessionId As String
            Get
                Return CurrentSessionId()
            End Get
        End Property

        Public Sub SendFile(content As Byte(), fileName As String, type As DownloadContentType)
            Send(content, fileName, type)
        End Sub

        Public Sub SendFile(content As Stream, fileName As String, type As DownloadContentType)
            Send(content, fileName, type)
        End Sub

        ''' <summary>Sends the file at path under the name fileName.</summary>
        Public Sub SendFile(path As String, fileName As String, type As DownloadContentType)
            SendPath(path, fileName, type)
        End Sub

        ''' <summary>Sends the report exported to PDF.</summary>
        Public Sub SendFile(report As ReportDocument, fileName As String, type As DownloadContentType)
            Send(report, fileName, type)
        End Sub

    End Class

End Namespace
