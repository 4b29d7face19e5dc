' Stand-in for the school-management suite's accounting library (ContabilidadeDAL): the service
' through which the FSE application records its expense documents as charges (RDF entries).
Imports System.Data.Common
Imports ContabilidadeDAL.DALDTOs

Namespace ContabilidadeDAL.DAL

    Public Class FSEService

        Public Enum TipoDocumentoFSE
            Alimentacao = 1
            Alojamento = 2
            Alojamento_Especie = 3
            Bolsa = 4
            Bolsas = 5
            D_Transportes = 6
            DespesasDeOutrosEncargos = 7
            Encargos = 8
        End Enum

        Friend Const SqlEncargo As String =
            "SELECT e.*, f.Nome_Folio, f.Numero_FonteFinanc, t.Forma_Pagamento, fo.Nome_Fornecedor " &
            "FROM M_Encargo e LEFT JOIN C_Folio f ON f.PK_Folio = e.FK_Folio " &
            "LEFT JOIN C_TipoPagamento t ON t.PK_TipoPagamento = e.FK_TipoPagamento " &
            "LEFT JOIN C_Fornecedor fo ON fo.PK_Fornecedor = e.FK_Fornecedor "

        Friend Shared Function ParaDTO(r As DataRow) As DTOEncargo
            Dim d As New DTOEncargo
            d.PK_Encargo = Valor(Of Integer)(r, "PK_Encargo")
            d.Numero_RDF = Valor(Of Integer)(r, "Numero_RDF")
            d.Data_RDF = Valor(Of Date)(r, "Data_RDF")
            d.Data_Fatura = Valor(Of Date)(r, "Data_Fatura")
            d.Numero_Fatura = Valor(Of String)(r, "Numero_Fatura", "")
            If Not r.IsNull("Data_Pagamento") Then d.Data_Pagamento = Valor(Of Date)(r, "Data_Pagamento")
            d.Numero_Requisicao = Valor(Of Integer)(r, "Numero_Requisicao")
            d.Numero_FolhaCofre = Valor(Of Integer)(r, "Numero_FolhaCofre")
            d.FK_Folio = Valor(Of Integer)(r, "FK_Folio")
            d.Nome_Folio = Valor(Of String)(r, "Nome_Folio", "")
            d.Numero_FonteFinanc = Valor(Of String)(r, "Numero_FonteFinanc", "")
            d.Classificacao_Economica = Valor(Of String)(r, "Classificacao_Economica", "")
            d.Valor_TotalComIva = Valor(Of Double)(r, "Valor_TotalComIva")
            d.FK_TipoPagamento = Valor(Of Integer)(r, "FK_TipoPagamento")
            d.Forma_Pagamento = Valor(Of String)(r, "Forma_Pagamento", "")
            d.FK_Fornecedor = Valor(Of Integer)(r, "FK_Fornecedor")
            d.Nome_Fornecedor = Valor(Of String)(r, "Nome_Fornecedor", "")
            d.FK_PessoalFornecedor = Valor(Of Integer)(r, "FK_PessoalFornecedor")
            d.FK_AlunoFornecedor = Valor(Of Integer)(r, "FK_AlunoFornecedor")
            Return d
        End Function

        Private Shared Function Lista(dt As DataTable) As List(Of DTOEncargo)
            Dim l As New List(Of DTOEncargo)
            For Each r As DataRow In dt.Rows
                l.Add(ParaDTO(r))
            Next
            Return l
        End Function

        ''' <summary>The charges of an economic year, by RDF number.</summary>
        Public Function GetDocumentosRDF(Ano As Integer) As List(Of DTOEncargo)
            Return Lista(Q(SqlEncargo & "WHERE e.Ano = @p0 ORDER BY e.Numero_RDF", Ano))
        End Function

        Public Function GetDocumentosRDF(Ano As Integer, NumeroRDF As Integer) As List(Of DTOEncargo)
            Return Lista(Q(SqlEncargo & "WHERE e.Ano = @p0 AND e.Numero_RDF = @p1", Ano, NumeroRDF))
        End Function

        Public Function GetDocumentosRDF(IdsEncargo As List(Of Integer)) As List(Of DTOEncargo)
            Dim l As New List(Of DTOEncargo)
            For Each id In IdsEncargo
                l.AddRange(Lista(Q(SqlEncargo & "WHERE e.PK_Encargo = @p0", id)))
            Next
            Return l
        End Function

        ''' <summary>
        ''' Checks what a charge about to be recorded would carry. Returns the problems found, one a
        ''' line, or "" when there are none.
        ''' </summary>
        Public Function VerificaDadosInvalidos(Tipo As TipoDocumentoFSE, IdEncargo As Integer, Ano As Integer, Valor As Double, ClassificacaoEconomica As String, Data As Date, IdFolio As Integer) As String
            Dim erros As New List(Of String)
            If Valor <= 0 Then erros.Add("O valor do documento tem que ser superior a zero!")

            Dim anoEco = Q("SELECT Fechado FROM C_AnoEconomico WHERE Ano = @p0", Ano)
            If anoEco.Rows.Count = 0 Then
                erros.Add("O ano económico " & Ano & " não está configurado na contabilidade!")
            ElseIf Bd.Valor(Of Boolean)(anoEco.Rows(0), "Fechado") Then
                erros.Add("O ano económico " & Ano & " está fechado!")
            End If

            If String.IsNullOrWhiteSpace(ClassificacaoEconomica) Then
                erros.Add("Não está definida a classificação económica do documento!")
            ElseIf Q("SELECT 1 FROM C_ClassificacaoEconomica WHERE Ano = @p0 AND Classificacao_Economica = @p1", Ano, ClassificacaoEconomica.Trim).Rows.Count = 0 Then
                erros.Add("A classificação económica " & ClassificacaoEconomica & " não existe no ano " & Ano & "!")
            End If

            If Q("SELECT 1 FROM C_Folio WHERE PK_Folio = @p0 AND Ano = @p1", IdFolio, Ano).Rows.Count = 0 Then
                erros.Add("O fólio escolhido não existe no ano " & Ano & "!")
            End If

            If ChekMesBloqueadoParaFSE(Data.Year, Data.Month) Then
                erros.Add("O mês " & Data.ToString("MM-yyyy") & " está bloqueado na contabilidade!")
            End If

            If IdEncargo <> 0 AndAlso VerificaSeDocumentoTemDataPagamento(IdEncargo) Then
                erros.Add("O documento já tem data de pagamento no registar facturas!")
            End If

            Return String.Join(vbNewLine, erros)
        End Function

        ''' <summary>
        ''' Records a charge to a pupil (the pupils' supplier, FK_AlunoFornecedor = the pupil) and
        ''' returns it. Nothing when the folio does not exist in that year.
        ''' </summary>
        Public Function GravaDocumento(Tipo As TipoDocumentoFSE, FkAluno As Integer, Ano As Integer, Valor As Double, ClassificacaoEconomica As String, IdEncargo As Integer, IdCentroCustos As Integer, Data As Date, Analitica As DTOAnalitica, IdFolio As Integer) As DTOEncargo
            Return Grava(Tipo, "A", FkAluno, Ano, Valor, ClassificacaoEconomica, IdEncargo, IdCentroCustos, Data, Analitica, IdFolio)
        End Function

        ''' <summary>
        ''' Records an in-kind charge (one for the whole class, to the in-kind supplier).
        ''' </summary>
        Public Function GravaDocumentoEspecie(Tipo As TipoDocumentoFSE, Ano As Integer, Valor As Double, ClassificacaoEconomica As String, IdEncargo As Integer, IdCentroCustos As Integer, Data As Date, Analitica As DTOAnalitica, IdFolio As Integer) As DTOEncargo
            Return Grava(Tipo, "E", 0, Ano, Valor, ClassificacaoEconomica, IdEncargo, IdCentroCustos, Data, Analitica, IdFolio)
        End Function

        Private Function Grava(Tipo As TipoDocumentoFSE, TipoFornecedor As String, FkAluno As Integer, Ano As Integer, Valor As Double, ClassificacaoEconomica As String, IdEncargo As Integer, IdCentroCustos As Integer, Data As Date, Analitica As DTOAnalitica, IdFolio As Integer) As DTOEncargo
            Using cn = Abre()
                If Q(cn, Nothing, "SELECT 1 FROM C_Folio WHERE PK_Folio = @p0 AND Ano = @p1", IdFolio, Ano).Rows.Count = 0 Then Return Nothing

                Dim fornecedor = Q(cn, Nothing, "SELECT PK_Fornecedor FROM C_Fornecedor WHERE " & If(TipoFornecedor = "E", "Especie = 1", "Tipo_Fornecedor = 'A'") & " ORDER BY PK_Fornecedor")
                If fornecedor.Rows.Count = 0 Then Throw New InvalidOperationException("Não existe na contabilidade o fornecedor para " & If(TipoFornecedor = "E", "documentos em espécie", "alunos") & "!")
                Dim idFornecedor As Integer = Bd.Valor(Of Integer)(fornecedor.Rows(0), "PK_Fornecedor")
                Dim descricao = DaDescricao(Tipo)

                Using tr = cn.BeginTransaction()
                    If IdEncargo <> 0 AndAlso Q(cn, tr, "SELECT 1 FROM M_Encargo WHERE PK_Encargo = @p0", IdEncargo).Rows.Count > 0 Then
                        X(cn, tr, "UPDATE M_Encargo SET Data_RDF = @p1, Data_Fatura = @p1, FK_Folio = @p2, FK_CentroCustos = @p3, Classificacao_Economica = @p4, Valor_TotalComIva = @p5, TipoDocumentoFSE = @p6, FK_AlunoFornecedor = @p7, FK_Fornecedor = @p8, Descricao = @p9 WHERE PK_Encargo = @p0",
                          IdEncargo, Data.Date, IdFolio, IdCentroCustos, ClassificacaoEconomica, Valor, CInt(Tipo), FkAluno, idFornecedor, descricao)
                        X(cn, tr, "DELETE FROM M_EncargoLinha WHERE FK_Encargo = @p0", IdEncargo)
                        X(cn, tr, "DELETE FROM M_EncargoAnalitica WHERE FK_Encargo = @p0", IdEncargo)
                    Else
                        Dim numero As Integer = CInt(Q(cn, tr, "SELECT COALESCE(MAX(Numero_RDF), 0) + 1 AS N FROM M_Encargo WHERE Ano = @p0", Ano).Rows(0)(0))
                        X(cn, tr, "INSERT INTO M_Encargo (Ano, Numero_RDF, Data_RDF, Data_Fatura, Numero_Fatura, FK_Folio, FK_CentroCustos, Classificacao_Economica, Valor_TotalComIva, TipoDocumentoFSE, FK_Fornecedor, FK_AlunoFornecedor, FK_PessoalFornecedor, Descricao) " &
                          "VALUES (@p0, @p1, @p2, @p2, @p3, @p4, @p5, @p6, @p7, @p8, @p9, @p10, 0, @p11)",
                          Ano, numero, Data.Date, CStr(numero), IdFolio, IdCentroCustos, ClassificacaoEconomica, Valor, CInt(Tipo), idFornecedor, FkAluno, descricao)
                        IdEncargo = CInt(Q(cn, tr, "SELECT PK_Encargo FROM M_Encargo WHERE Ano = @p0 AND Numero_RDF = @p1", Ano, numero).Rows(0)(0))
                    End If

                    X(cn, tr, "INSERT INTO M_EncargoLinha (FK_Encargo, Quantidade, NomeProduto, PrecoSIva, Iva) VALUES (@p0, 1, @p1, @p2, 0)", IdEncargo, descricao, Valor)
                    If Analitica IsNot Nothing Then
                        For Each l In Analitica.GetLinhasInfoAnalitica()
                            X(cn, tr, "INSERT INTO M_EncargoAnalitica (FK_Encargo, ContaAnalitica, ContaRefletida, Custo, NumAlunos) VALUES (@p0, @p1, @p2, @p3, @p4)",
                              IdEncargo, l.ContaAnalitica, l.ContaRefletida, l.Custo, l.NumAlunos)
                        Next
                    End If
                    tr.Commit()
                End Using

                Return ParaDTO(Q(cn, Nothing, SqlEncargo & "WHERE e.PK_Encargo = @p0", IdEncargo).Rows(0))
            End Using
        End Function

        Private Shared Function DaDescricao(Tipo As TipoDocumentoFSE) As String
            Select Case Tipo
                Case TipoDocumentoFSE.Alimentacao : Return "FSE - Alimentação"
                Case TipoDocumentoFSE.Alojamento, TipoDocumentoFSE.Alojamento_Especie : Return "FSE - Alojamento"
                Case TipoDocumentoFSE.Bolsa : Return "FSE - Bolsa de formação"
                Case TipoDocumentoFSE.Bolsas : Return "FSE - Bolsa de material"
                Case TipoDocumentoFSE.D_Transportes : Return "FSE - Transportes"
                Case TipoDocumentoFSE.DespesasDeOutrosEncargos : Return "FSE - Despesas de outros encargos"
                Case Else : Return "FSE - Encargos"
            End Select
        End Function

        ''' <summary>
        ''' Cancels a charge whose FSE document was not kept or was deleted: its value, lines and
        ''' cost-centre shares become zero. The charge and its RDF number stay.
        ''' </summary>
        Public Sub MeteValoresA0(IdEncargo As Integer, Data As Date)
            Using cn = Abre()
                Using tr = cn.BeginTransaction()
                    X(cn, tr, "UPDATE M_Encargo SET Valor_TotalComIva = 0 WHERE PK_Encargo = @p0", IdEncargo)
                    X(cn, tr, "UPDATE M_EncargoLinha SET PrecoSIva = 0, Iva = 0 WHERE FK_Encargo = @p0", IdEncargo)
                    X(cn, tr, "UPDATE M_EncargoAnalitica SET Custo = 0 WHERE FK_Encargo = @p0", IdEncargo)
                    tr.Commit()
                End Using
            End Using
        End Sub

        Public Function VerificaSeDocumentoTemDataPagamento(IdEncargo As Integer) As Boolean
            Return Q("SELECT 1 FROM M_Encargo WHERE PK_Encargo = @p0 AND Data_Pagamento IS NOT NULL", IdEncargo).Rows.Count > 0
        End Function

        ''' <summary>
        ''' Changes the value of a recorded charge. Returns why it cannot, or "" when done.
        ''' </summary>
        Public Function AlteraDocumentoRegistarFacturas(IdEncargo As Integer, Valor As Double) As String
            If Q("SELECT 1 FROM M_Encargo WHERE PK_Encargo = @p0", IdEncargo).Rows.Count = 0 Then Return "O documento não existe no registar facturas!"
            If VerificaSeDocumentoTemDataPagamento(IdEncargo) Then Return "O documento já tem data de pagamento no registar facturas, não pode ser alterado!"
            Using cn = Abre()
                Using tr = cn.BeginTransaction()
                    X(cn, tr, "UPDATE M_Encargo SET Valor_TotalComIva = @p1 WHERE PK_Encargo = @p0", IdEncargo, Valor)
                    X(cn, tr, "UPDATE M_EncargoLinha SET PrecoSIva = @p1 / Quantidade WHERE FK_Encargo = @p0 AND Quantidade <> 0", IdEncargo, Valor)
                    tr.Commit()
                End Using
            End Using
            Return ""
        End Function

        ''' <summary>
        ''' The folios of a year: key True the ones meant for FSE documents, False the others.
        ''' </summary>
        Public Function GetFolios(Ano As Integer) As Dictionary(Of Boolean, Dictionary(Of Integer, String))
            Dim d As New Dictionary(Of Boolean, Dictionary(Of Integer, String)) From {{True, New Dictionary(Of Integer, String)}, {False, New Dictionary(Of Integer, String)}}
            For Each r As DataRow In Q("SELECT PK_Folio, Nome_Folio, Usa_FSE FROM C_Folio WHERE Ano = @p0 ORDER BY Nome_Folio", Ano).Rows
                d(Bd.Valor(Of Boolean)(r, "Usa_FSE")).Add(Bd.Valor(Of Integer)(r, "PK_Folio"), Bd.Valor(Of String)(r, "Nome_Folio", ""))
            Next
            Return d
        End Function

        Public Function ChekMesBloqueadoParaFSE(Ano As Integer, Mes As Integer) As Boolean
            Return Q("SELECT 1 FROM C_MesBloqueado WHERE Ano = @p0 AND Mes = @p1 AND BloqueadoFSE <> 0", Ano, Mes).Rows.Count > 0
        End Function

        ''' <summary>
        ''' The school as the accounting knows it: name in columns 0 and 1, NIF in column 9.
        ''' </summary>
        Public Function DaDadosEscolaInovarContabilidade() As DataTable
            Return Q("SELECT Nome_Escola, Complemento_Nome, Morada, Codigo_Postal, Localidade, Telefone, Fax, Email, Codigo_Escola, NIF FROM C_Escola ORDER BY PK_Escola")
        End Function

    End Class

End Namespace
