' Message carrying one DAL.Formador, set once in the constructor and read through Formador, with
' the source string passed to MessageBase.
Imports ProjectosFSE.DAL

Namespace Message
    Public Class FormadorEscolhido
        Inherits MilaLia.Core.Bus.MessageBase

        Private _Formador As DAL.Formador

        Public Sub New(source As String, Formador As DAL.Formador)
            MyBase.New(source)
            _Formador = Formador
        End Sub

        Public ReadOnly Property Formador() As DAL.Formador
            Get
                Return _Formador
            End Get
        End Property

    End Class
End Namespace
