' Stand-in for the school-management suite's accounting library (ContabilidadeDAL): an account of
' the analytic plan of a school year, with its ancestors' names and the classes it covers.
Imports ContabilidadeDAL.DAL

Namespace ContabilidadeDAL.DALDTOs

    Public Class DTOPlanoAnalitico
        Public Property Conta As String = ""
        Public Property Grau As Integer
        Public Property CustoIndireto As Boolean
        Public Property ContaRefletida As String = ""
        Public Property PrimeiroNivel As String = ""
        Public Property SegundoNivel As String = ""
        Public Property TerceiroNivel As String = ""
        Public Property QuartoNivel As String = ""
        Public Property QuintoNivel As String = ""
        Public Property Tipo As New InfoTipo

        Public Class InfoTipo
            Public Property TipoCusto As ContabilidadeAnaliticaService.TipoCusto
            Public Property TipoEnsino As ContabilidadeAnaliticaService.TipoEnsino
            Public Property IdEscola As Integer
            Public Property IdNivelEnsino As Integer
            Public Property NumAlunos As Integer
            Public Property LstTurmasDisciplinas As New List(Of TurmaDisciplinas)
        End Class

        Public Class TurmaDisciplinas
            Public Property Turma As DTOTurmas
            Public Property LstDisciplinhas As New List(Of DTODisciplina)
        End Class
    End Class

End Namespace
