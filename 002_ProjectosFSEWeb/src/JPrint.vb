' Offers a single Print entry point for sending a file to the user, with overloads for a Crystal
' Reports document, a byte array, a stream or a file path.
Imports Gizmox.WebGUI.Forms
Imports Gizmox.WebGUI.Common
Imports MilaLia.Core.Shared
Imports MilaLia.Core.Web

Public Class JPrint

#Region "Print"

    ''' <summary>
    ''' Each overload forwards its arguments unchanged to the SendFile overload for the same source
    ''' type.
    ''' </summary>
    Public Sub Print(ByVal file As CrystalDecisions.CrystalReports.Engine.ReportDocument, ByVal fileName As String, ByVal type As DownloadContentType)
        Me.SendFile(file, fileName, type)
    End Sub

    Public Sub Print(ByVal file As Byte(), ByVal fileName As String, ByVal type As DownloadContentType)
        SendFile(file, fileName, type)
    End Sub

    Public Sub Print(ByVal file As IO.Stream, ByVal fileName As String, ByVal type As DownloadContentType)
        SendFile(file, fileName, type)
    End Sub

    Public Sub Print(ByVal path As String, ByVal fileName As String, ByVal type As DownloadContentType)
        SendFile(path, fileName, type)
    End Sub

#End Region

End Class
