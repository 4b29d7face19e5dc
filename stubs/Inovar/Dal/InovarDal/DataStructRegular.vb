' Stands in for the school-management suite's InovarDal.DataStructRegular: a class's extra data
' (assessment periods, semesters, length of a lesson) as DadosExtraTurmaService reads it.
Namespace InovarDal.DataStructRegular

    Public Class OrganizacaoPeriodo
        Public Property PeriodoClassico As Integer
        Public Property Inicio As Date
        Public Property Fim As Date
    End Class

    Public Class ConfigTurmaAvaliacao
        Public Property Inicio1P As Date
        Public Property Fim3P As Date
    End Class

    Public Class ConfigTurmaAvaliacaoSemestres
        Public Property Periodos As New List(Of OrganizacaoPeriodo)
    End Class

    Public Class ConfigTurmaSumario
        Public Property MinutosTempoLectivo As Integer
    End Class

End Namespace
