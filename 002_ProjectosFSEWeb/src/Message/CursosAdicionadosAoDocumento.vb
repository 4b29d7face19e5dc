Imports ProjectosFSE.DAL

Namespace Message
    Public Class CursosAdicionadosAoDocumento
        Inherits MilaLia.Core.Bus.MessageBase

        Private _Lista As List(Of Integer)

        ''' <summary>
        ''' Keeps the sender's own list, so later changes to it show through Cursos.
        ''' </summary>
        Public Sub New(source As String, ListaCursos As List(Of Integer))
            MyBase.New(source)
            _Lista = ListaCursos
        End Sub

        ''' <summary>
        ''' Returns the whole list of ids, not a single course.
        ''' </summary>
        Public ReadOnly Property Cursos() As List(Of Integer)
            Get
                Return _Lista
            End Get
        End Property

    End Class
End Namespace
