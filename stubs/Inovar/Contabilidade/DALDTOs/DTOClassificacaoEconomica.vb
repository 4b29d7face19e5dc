' Stand-in for the school-management suite's accounting library (ContabilidadeDAL): an economic
' classification of a budget year, and a cost centre.
Namespace ContabilidadeDAL.DALDTOs

    Public Class DTOClassificacaoEconomica
        Public Property PK_ClassificacaoEconomica As Integer
        Public Property Classificacao_Economica As String = ""
        Public Property Classif_1Parte As String = ""
        Public Property Classif_Descricao As String = ""
    End Class

    Public Class DTOCentroCustos
        Public Property PK_CentroCustos As Integer
        Public Property Nome_CentroCustos As String = ""
    End Class

End Namespace
