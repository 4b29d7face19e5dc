' Message carrying one DAL.Accao, exposed as Curso, together with the source string passed to
' MessageBase; Curso has no setter.
Namespace Message
    Public Class CursoEscolhido
        Inherits MilaLia.Core.Bus.MessageBase

        Private _Curso As DAL.Accao

        Public Sub New(source As String, curso As DAL.Accao)
            MyBase.New(source)
            _Curso = curso
        End Sub

        Public ReadOnly Property Curso() As DAL.Accao
            Get
                Return _Curso
            End Get
        End Property

    End Class
End Namespace
