' Carries no data apart from the source string passed to MessageBase.
Namespace Message

    Public Class GuardaDocumentoFormando
        Inherits MilaLia.Core.Bus.MessageBase

        Public Sub New(source As String)
            MyBase.New(source)

        End Sub

    End Class

End Namespace
