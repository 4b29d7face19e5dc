' Message carrying a List(Of Accao) read through ListaTurmas, plus the source string.
Imports ProjectosFSE.DAL

Namespace Message
    Public Class PassaListaTurmas
        Inherits MilaLia.Core.Bus.MessageBase

        Private _ListaTurmas As List(Of Accao)

        Public Sub New(source As String, ListaTurmas As List(Of Accao))
            MyBase.New(source)
            ' Stores the caller's list itself, so later sender changes show through ListaTurmas.
            _ListaTurmas = ListaTurmas
        End Sub


        Public ReadOnly Property ListaTurmas() As List(Of Accao)
            Get
                Return _ListaTurmas
            End Get

        End Property

    End Class
End Namespace
