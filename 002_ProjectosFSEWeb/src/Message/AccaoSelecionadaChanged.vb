' Message that carries one Accao, plus the source string passed to MessageBase; the Accao is fixed
' at construction and read-only afterwards.
Imports ProjectosFSE.DAL

Namespace Message
    Public Class AccaoSelecionadaChanged
        Inherits MilaLia.Core.Bus.MessageBase

        Private _Accao As Accao

        Public Sub New(source As String, accao As Accao)
            MyBase.New(source)
            _Accao = accao
        End Sub

        Public ReadOnly Property Accao() As Accao
            Get
                Return _Accao
            End Get
        End Property

    End Class

End Namespace
