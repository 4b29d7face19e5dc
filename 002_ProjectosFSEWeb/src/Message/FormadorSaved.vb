' Message carrying a Dto.FormadorView plus the project that was active in SessionData at the
' moment the message was built.
Namespace Message
    Public Class FormadorSaved
        Inherits MilaLia.Core.Bus.MessageBase

        Private _Formador As Dto.FormadorView

        Private _ProjectoActivo As DAL.Projecto

        Public Sub New(source As String, formador As Dto.FormadorView)
            MyBase.New(source)
            _Formador = formador
            ' Read at construction, so later reassigning SessionData.ProjectoActivo does not
            ' change ProjectoActivo here.
            _ProjectoActivo = SessionData.ProjectoActivo
        End Sub

        Public ReadOnly Property Formador() As Dto.FormadorView
            Get
                Return _Formador
            End Get
        End Property

        Public ReadOnly Property ProjectoActivo() As DAL.Projecto
            Get
                Return _ProjectoActivo
            End Get
        End Property

    End Class
End Namespace
