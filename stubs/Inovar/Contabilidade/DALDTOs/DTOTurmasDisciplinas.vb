' Stand-in for the school-management suite's accounting library (ContabilidadeDAL): the classes,
' subjects and pupil counts that analytic cost lines are spread over.
Imports ContabilidadeDAL.DAL.ContabilidadeAnaliticaService

Namespace ContabilidadeDAL.DALDTOs

    Public Class DTOTurmas
        Public Property PkTabela As Integer
        Public Property IdTurma As Integer
        Public Property IdEscola As Integer
        Public Property IdAnoEscolar As Integer
        Public Property NomeTurma As String = ""
        Public Property IdNivel As Integer

        Public Sub New(PkTabela As Integer, IdTurma As Integer, IdEscola As Integer, IdAnoEscolar As Integer, NomeTurma As String, IdNivel As Integer)
            Me.PkTabela = PkTabela
            Me.IdTurma = IdTurma
            Me.IdEscola = IdEscola
            Me.IdAnoEscolar = IdAnoEscolar
            Me.NomeTurma = NomeTurma
            Me.IdNivel = IdNivel
        End Sub
    End Class

    Public Class DTODisciplina
        Public Property PkTabela As Integer
        Public Property IdDisciplina As Integer
        Public Property IdEscola As Integer
        Public Property NomeDisciplina As String = ""
        Public Property IdTurma As Integer

        Public Sub New(PkTabela As Integer, IdDisciplina As Integer, IdEscola As Integer, NomeDisciplina As String)
            Me.PkTabela = PkTabela
            Me.IdDisciplina = IdDisciplina
            Me.IdEscola = IdEscola
            Me.NomeDisciplina = NomeDisciplina
        End Sub
    End Class

    ''' <summary>
    ''' One subject of one class in a school year, with the class's pupil count.
    ''' </summary>
    Public Class DTORelacaoTurmasDisciplinas
        Public Property PkTabela As Integer
        Public Property AnoLetivo As Integer
        Public Property TipoEnsino As TipoEnsino
        Public Property IdEscola As Integer
        Public Property IdNivel As Integer
        Public Property IdTurma As Integer
        Public Property NomeTurma As String = ""
        Public Property IdAnoEscolar As Integer
        Public Property IdDisciplina As Integer
        Public Property NomeDisciplina As String = ""
        Public Property NumAlunos As Integer

        Public Shared Function ToDTOturmaDisciplina(Relacao As List(Of DTORelacaoTurmasDisciplinas)) As DTOTurmasDisciplinas
            Return New DTOTurmasDisciplinas(Relacao)
        End Function
    End Class

    Public Class DTOTurmasDisciplinas

        Private ReadOnly _relacao As List(Of DTORelacaoTurmasDisciplinas)

        Public Property ListaTurmas As New List(Of DTOTurmas)
        Public Property ListaDisciplinas As New List(Of DTODisciplina)
        Public Property NumAlunos As Integer

        Public Sub New(Relacao As List(Of DTORelacaoTurmasDisciplinas))
            _relacao = Relacao
            For Each r In Relacao
                If Not ListaTurmas.Exists(Function(x) x.IdTurma = r.IdTurma) Then
                    ListaTurmas.Add(New DTOTurmas(r.PkTabela, r.IdTurma, r.IdEscola, r.IdAnoEscolar, r.NomeTurma, r.IdNivel))
                    NumAlunos += r.NumAlunos
                End If
                If r.IdDisciplina <> 0 AndAlso Not ListaDisciplinas.Exists(Function(x) x.IdTurma = r.IdTurma AndAlso x.IdDisciplina = r.IdDisciplina) Then
                    ListaDisciplinas.Add(New DTODisciplina(r.PkTabela, r.IdDisciplina, r.IdEscola, r.NomeDisciplina) With {.IdTurma = r.IdTurma})
                End If
            Next
        End Sub

        ''' <summary>
        ''' A school or level of 0 takes any. Apoios (support) takes classes of every teaching type.
        ''' With SoComAlunos, classes without pupils are left out.
        ''' </summary>
        Private Function Filtra(IdEscola As Integer, IdNivel As Integer, Tipo As TipoEnsino, SoComAlunos As Boolean, Optional Turmas As List(Of DTOTurmas) = Nothing) As DTOTurmasDisciplinas
            Return New DTOTurmasDisciplinas(_relacao.FindAll(Function(x) (IdEscola = 0 OrElse x.IdEscola = IdEscola) AndAlso
                                                                  (IdNivel = 0 OrElse x.IdNivel = IdNivel) AndAlso
                                                                  (Tipo = TipoEnsino.Apoios OrElse x.TipoEnsino = Tipo) AndAlso
                                                                  (Not SoComAlunos OrElse x.NumAlunos > 0) AndAlso
                                                                  (Turmas Is Nothing OrElse Turmas.Exists(Function(t) t.IdTurma = x.IdTurma))))
        End Function

        Public Function GetTurmasDisciplinasAlunos(IdEscola As Integer, IdNivel As Integer, Tipo As TipoEnsino, SoComAlunos As Boolean) As DTOTurmasDisciplinas
            Return Filtra(IdEscola, IdNivel, Tipo, SoComAlunos)
        End Function

        Public Function GetTurmasDisciplinasAlunos(IdNivel As Integer, Tipo As TipoEnsino, SoComAlunos As Boolean) As DTOTurmasDisciplinas
            Return Filtra(0, IdNivel, Tipo, SoComAlunos)
        End Function

        Public Function GetTurmasDisciplinasAlunos(Tipo As TipoEnsino, SoComAlunos As Boolean) As DTOTurmasDisciplinas
            Return Filtra(0, 0, Tipo, SoComAlunos)
        End Function

        Public Function GetDisciplinasTurmasAlunos(IdEscola As Integer, IdNivel As Integer, Turmas As List(Of DTOTurmas), Tipo As TipoEnsino, SoComAlunos As Boolean) As DTOTurmasDisciplinas
            Return Filtra(IdEscola, IdNivel, Tipo, SoComAlunos, Turmas)
        End Function

        ''' <summary>
        ''' The teaching type named in a cost centre's description; Regular when none is named.
        ''' </summary>
        Public Function GetTipoEnsinoDescricao(Descricao As String) As TipoEnsino
            Dim d = If(Descricao, "").ToUpperInvariant()
            If d.Contains("PROFISSIONA") Then Return TipoEnsino.Profissional
            If d.Contains("EFA") OrElse d.Contains("ADULTOS") Then Return TipoEnsino.EFA
            If d.Contains("RECORRENTE") Then Return TipoEnsino.Recorrente
            If d.Contains("APOIO") Then Return TipoEnsino.Apoios
            Return TipoEnsino.Regular
        End Function

    End Class

End Namespace
