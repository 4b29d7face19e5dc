' Stand-in for the school-management suite's accounting library (ContabilidadeDAL): the analytic
' (cost-centre) distribution of one accounting entry.
Imports ContabilidadeDAL.DAL.ContabilidadeAnaliticaService

Namespace ContabilidadeDAL.DALDTOs

    Public Class DTOAnalitica

        Private _linhas As New List(Of Linha)

        Public Property Data As Date = New Date(1900, 1, 1)
        Public Property Valor As Double
        Public Property IdLancamentoPOC As Integer
        Public Property Conta As String = ""
        Public Property Descricao As String = ""

        ''' <summary>
        ''' The entry's own list: changes made to it are the entry's changes.
        ''' </summary>
        Public Function GetLinhasInfoAnalitica() As List(Of Linha)
            Return _linhas
        End Function

        Public Sub SetLinhasAnalitica(Linhas As List(Of Linha))
            _linhas = If(Linhas, New List(Of Linha))
        End Sub

        Public Class Linha
            Public Property Nivel1 As String = ""
            Public Property CodNivel1 As String = ""
            Public Property Nivel2 As String = ""
            Public Property CodNivel2 As String = ""
            Public Property Nivel3 As String = ""
            Public Property CodNivel3 As String = ""
            Public Property Nivel4 As String = ""
            Public Property CodNivel4 As String = ""
            Public Property Nivel5 As String = ""
            Public Property CodNivel5 As String = ""
            Public Property ContaAnalitica As String = ""
            Public Property ContaRefletida As String = ""
            Public Property Custo As Double
            Public Property Horas As Double
            Public Property Valor As Double
            Public Property IdEscola As Integer
            Public Property IdNivel As Integer
            Public Property NumAlunos As Integer
            Public Property TipoEnsino As TipoEnsino
            Public Property ListaTurmasSel As New List(Of DTOTurmas)
            Public Property ListaDisciplinasSel As New List(Of DTODisciplina)
            Public Property TodasDisciplinas As New List(Of DTODisciplina)

            Public Sub New()
            End Sub

            Public Sub New(Nivel1 As String, CodNivel1 As String, Nivel2 As String, CodNivel2 As String, Nivel3 As String, CodNivel3 As String,
                           Nivel4 As String, CodNivel4 As String, Nivel5 As String, CodNivel5 As String, ContaAnalitica As String, NumAlunos As Integer)
                Me.Nivel1 = Nivel1 : Me.CodNivel1 = CodNivel1
                Me.Nivel2 = Nivel2 : Me.CodNivel2 = CodNivel2
                Me.Nivel3 = Nivel3 : Me.CodNivel3 = CodNivel3
                Me.Nivel4 = Nivel4 : Me.CodNivel4 = CodNivel4
                Me.Nivel5 = Nivel5 : Me.CodNivel5 = CodNivel5
                Me.ContaAnalitica = ContaAnalitica
                Me.NumAlunos = NumAlunos
            End Sub

            ''' <summary>One class name a line.</summary>
            Public Function DaDescricaoTurmas() As String
                Return String.Join(Environment.NewLine, ListaTurmasSel.Select(Function(x) x.NomeTurma))
            End Function

            ''' <summary>One subject a line, with its class.</summary>
            Public Function DaDescricaoDisciplinas() As String
                Return String.Join(Environment.NewLine, ListaDisciplinasSel.Select(Function(x) x.NomeDisciplina & DaNomeTurma(x.IdTurma)))
            End Function

            Private Function DaNomeTurma(IdTurma As Integer) As String
                Dim t = ListaTurmasSel.Find(Function(x) x.IdTurma = IdTurma)
                Return If(t Is Nothing, "", " (" & t.NomeTurma & ")")
            End Function
        End Class

    End Class

    ''' <summary>
    ''' Teaching hours given to an analytic line.
    ''' </summary>
    Public Class DTOCargaHoraria
        Public Class Linha
            Public Property Horas As Double
        End Class
    End Class

End Namespace
