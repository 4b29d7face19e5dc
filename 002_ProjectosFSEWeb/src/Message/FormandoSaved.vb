' Message that carries only its source string, no other data.
Namespace Message

    Public Class FormandoSaved
        Inherits MilaLia.Core.Bus.MessageBase

        Public Sub New(source As String)
            MyBase.New(source)

        End Sub


    End Class

End Namespace
