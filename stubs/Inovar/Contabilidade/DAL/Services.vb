' Stand-in for the school-management suite's accounting library (ContabilidadeDAL): the smaller
' services the FSE application reads charges, suppliers, economic years, cost centres and
' economic classifications through.
Imports ContabilidadeDAL.DALDTOs

Namespace ContabilidadeDAL.DAL

    Public Class EncargosService
        ''' <summary>Nothing when there is no such charge.</summary>
        Public Function GetEncargo(IdEncargo As Integer) As DTOEncargo
            Dim dt = Q(FSEService.SqlEncargo & "WHERE e.PK_Encargo = @p0", IdEncargo)
            If dt.Rows.Count = 0 Then Return Nothing
            Return FSEService.ParaDTO(dt.Rows(0))
        End Function
    End Class

    Public Class FornecedorService
        ''' <summary>Nothing when there is no such supplier.</summary>
        Public Function GetDadosFornecedor(IdFornecedor As Integer) As DTOFornecedor
            Dim dt = Q("SELECT * FROM C_Fornecedor WHERE PK_Fornecedor = @p0", IdFornecedor)
            If dt.Rows.Count = 0 Then Return Nothing
            Dim r = dt.Rows(0)
            Return New DTOFornecedor(Valor(Of Integer)(r, "PK_Fornecedor"), Valor(Of String)(r, "Codigo_Fornecedor", ""), Valor(Of Boolean)(r, "Activo"),
                                     Valor(Of String)(r, "Nome_Fornecedor", ""), Valor(Of String)(r, "NIF_Fornecedor", ""), "",
                                     Valor(Of String)(r, "Morada_Fornecedor", ""), 0, Valor(Of String)(r, "Localidade_Fornecedor", ""),
                                     Valor(Of String)(r, "Telefone_Fornecedor", ""), "", Valor(Of String)(r, "NIB_Fornecedor", ""),
                                     Valor(Of String)(r, "Email_Fornecedor", ""), "", "", "", "", "", Valor(Of String)(r, "Observacoes_Fornecedor", ""), 0,
                                     Valor(Of String)(r, "Tipo_Fornecedor", ""), Valor(Of String)(r, "IBAN_Fornecedor", ""), Valor(Of String)(r, "SWIFT_Fornecedor", ""), 0)
        End Function
    End Class

    Public Class AnoEconomicoConfService
        ''' <summary>The school's economic years: key the year's record, value the year.</summary>
        Public Function GetAnosEconomicos(IdEscola As Integer) As Dictionary(Of Integer, Integer)
            Dim d As New Dictionary(Of Integer, Integer)
            For Each r As DataRow In Q("SELECT PK_AnoEconomico, Ano FROM C_AnoEconomico WHERE FK_Escola = @p0 ORDER BY Ano DESC", IdEscola).Rows
                d.Add(Valor(Of Integer)(r, "PK_AnoEconomico"), Valor(Of Integer)(r, "Ano"))
            Next
            Return d
        End Function
    End Class

    Public Class ImpressoesService
        ''' <summary>
        ''' The lines of a charge as the cash-book maps (C007/C004) print them.
        ''' </summary>
        Public Function ImprimirMapaC007_C004(Encargo As DTOEncargo, ComAnalitica As Boolean) As DataTable
            Return Q("SELECT Quantidade, NomeProduto, PrecoSIva, Quantidade * PrecoSIva AS PrecoTotalSIva, Iva FROM M_EncargoLinha WHERE FK_Encargo = @p0 ORDER BY PK_EncargoLinha", Encargo.PK_Encargo)
        End Function
    End Class

    Public Class CentroCustosService
        Public Function GetCentroCustos(IdEscola As Integer, Ano As Integer) As List(Of DTOCentroCustos)
            Dim l As New List(Of DTOCentroCustos)
            For Each r As DataRow In Q("SELECT PK_CentroCustos, Nome_CentroCustos FROM C_CentroCustos WHERE FK_Escola = @p0 AND Ano = @p1 ORDER BY Nome_CentroCustos", IdEscola, Ano).Rows
                l.Add(New DTOCentroCustos With {.PK_CentroCustos = Valor(Of Integer)(r, "PK_CentroCustos"), .Nome_CentroCustos = Valor(Of String)(r, "Nome_CentroCustos", "")})
            Next
            Return l
        End Function
    End Class

    Public Class ClassificacaoEconomicaService
        ''' <summary>The classifications of a year that budgets may use.</summary>
        Public Function GetClassificacoesEconomicasParaOrcamento(IdEscola As Integer, Ano As Integer) As List(Of DTOClassificacaoEconomica)
            Dim l As New List(Of DTOClassificacaoEconomica)
            For Each r As DataRow In Q("SELECT * FROM C_ClassificacaoEconomica WHERE FK_Escola = @p0 AND Ano = @p1 AND ParaOrcamento <> 0 ORDER BY Classificacao_Economica", IdEscola, Ano).Rows
                l.Add(New DTOClassificacaoEconomica With {.PK_ClassificacaoEconomica = Valor(Of Integer)(r, "PK_ClassificacaoEconomica"),
                                                          .Classificacao_Economica = Valor(Of String)(r, "Classificacao_Economica", ""),
                                                          .Classif_1Parte = Valor(Of String)(r, "Classif_1Parte", ""),
                                                          .Classif_Descricao = Valor(Of String)(r, "Classif_Descricao", "")})
            Next
            Return l
        End Function
    End Class

    ''' <summary>
    ''' The teaching-levels service; the FSE application only creates it.
    ''' </summary>
    Public Class EnsinoService
    End Class

End Namespace
