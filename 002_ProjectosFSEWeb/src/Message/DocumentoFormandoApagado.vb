' Payload-free message; only the source string reaches MessageBase.
Namespace Message

    Public Class DocumentoFormandoApagado
        Inherits MilaLia.Core.Bus.MessageBase

        Public Sub New(source As String)
            MyBase.New(source)

        End Sub

    End Class

End Namespace
