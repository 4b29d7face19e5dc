' Payload-free message; it carries only the source string.
Namespace Message
    Public Class LimpaGridCursos
        Inherits MilaLia.Core.Bus.MessageBase

        Public Sub New(source As String)
            MyBase.New(source)

        End Sub

    End Class
End Namespace
