' Message carrying one String, Texto, stored exactly as passed (Nothing included), plus the source
' string handed to MessageBase.
Namespace Message
    Public Class PesquisaEfectuada
        Inherits MilaLia.Core.Bus.MessageBase


        Private _Texto As String

        Public Sub New(source As String, Texto As String)
            MyBase.New(source)
            _Texto = Texto
        End Sub


        Public ReadOnly Property Texto() As String
            Get
                Return _Texto
            End Get
        End Property

    End Class
End Namespace
