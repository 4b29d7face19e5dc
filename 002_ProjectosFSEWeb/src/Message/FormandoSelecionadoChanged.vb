' Message carrying one Domain.DAL.Formando, fixed at construction and read-only through Formando,
' together with the source string passed to MessageBase.
Namespace Message

    Public Class FormandoSelecionadoChanged
        Inherits MilaLia.Core.Bus.MessageBase

        Private _Formando As Domain.DAL.Formando

        Public Sub New(source As String, formando As Domain.DAL.Formando)
            MyBase.New(source)
            _Formando = formando
        End Sub

        Public ReadOnly Property Formando() As Domain.DAL.Formando
            Get
                Return _Formando
            End Get
        End Property

    End Class
End Namespace
