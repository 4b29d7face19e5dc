Imports System.Runtime.CompilerServices

Namespace Extensions

    ''' <summary>
    ''' Short forms of the application's message boxes and of its shared settings, for the screens
    ''' that import this namespace.
    ''' </summary>
    Public Module AppExtensions

        ''' <summary>
        ''' Shows the text as a warning, as MyMsg.W does.
        ''' </summary>
        <Extension()>
        Public Sub W(ByVal body As String)
            MyMsg.W(body)
        End Sub

        ''' <summary>
        ''' Asks a yes/no question, as MyMsg.YN does; yes runs only when the user answers yes.
        ''' </summary>
        Public Sub YN(ByVal body As String, ByVal yes As Action)
            MyMsg.YN(body, yes)
        End Sub

        Public Function GetFromApplication() As ApplicationHelper
            Return ApplicationHelper.GetFromApplication()
        End Function

    End Module

End Namespace
