' Message carrying a List(Of Integer) in a public settable property, listaIdDocumento.
Namespace Message

    Public Class DocumentoAlunoSaved
        Inherits MilaLia.Core.Bus.MessageBase

        Public Property listaIdDocumento As List(Of Integer)


        Public Sub New(source As String, lIdDoc As List(Of Integer))
            MyBase.New(source)
            listaIdDocumento = New List(Of Integer)

            ' Stores the caller's list reference, so the sender's later changes show here.
            listaIdDocumento = lIdDoc
        End Sub

    End Class

End Namespace
