' Builds the DataTables and DataRows behind the FSE report sheets of a project: financial
' execution by rubric, trainer cost and imputation sheets, expense document listings, student meal
' sheets, salary slips and the report logo. Each report method declares its own column schema,
' then loads records through ORM queries, service classes or raw SQL against the accounting and
' payroll connections, and copies one row per source record in that column order. When the record
' that anchors a report (imputation header, charge, person) is missing, most methods return the
' empty schema and the header methods return Nothing. Trainer, supplier and trainee names are
' loaded in one batch per report from the ids found in the rows, then matched in memory with Find.
' The class holds no fields, so the methods can be called in any order; Imprimir_FSE05 relies on
' the private DaFk_RDF, and the Da* helpers return single accounting records by id.
Imports System.Resources
Imports Gizmox.WebGUI.Common.Interfaces
Imports ProjectosFSE.Dto
Imports ContabilidadeDal
Imports System.Data
Imports InovarDal
Imports InovarDal.DALDocumentosProjectosFSE
Imports ContabilidadeDAL.DALDTOs
Imports InovarServices
Imports InovarDal.DALPESSOAL
Imports MilaLia.Core.Extensions.Collections
Imports MilaLia.Core.Extensions.Data

Namespace DAL
''' <summary>
''' Report builder with no instance state: every method creates its own services, queries and
''' tables. An instance needs no setup and can be reused for any number of reports.
''' </summary>
Public Class ReportsServices

#Region "Relatorios Valores Recebidos"


#Region "FSE01 - Evolução de execução financeira por rúbrica."

    ''' <summary>
    '''     Método que verifica qual é o valor Recebido por rubrica e devolve um
    '''     datatable com a informação por rubrica. Ja foi validado devidamente.
    ''' </summary>
    ''' <returns></returns>
    Public Function ImprimeFSE01(ByVal ProjectoActivo As Projecto) As DataTable
        ' Only the first two project years have their own columns. Total is their sum, so amounts
        ' accumulated in a third or later year do not appear in this table.
        Dim DataTable As DataTable
        DataTable = New DataTable
        DataTable.Columns.Add("Rubrica", GetType(String))
        DataTable.Columns.Add("Aprovado", GetType(Double))
        DataTable.Columns.Add("Ano1", GetType(Double))
        DataTable.Columns.Add("Ano2", GetType(Double))
        DataTable.Columns.Add("Total", GetType(Double))
        DataTable.Columns.Add("ValorRecebido", GetType(Double))
        DataTable.Columns.Add("DataValorRecebido", GetType(Date))
        DataTable.AcceptChanges()

        '-----------------    VARIÁVEIS
        Dim MontanteRecebidoDictionary As Dictionary(Of Integer, MontantesRecebidos) = New Dictionary(Of Integer, MontantesRecebidos)
        ' Every calendar year the project touches is listed, inclusive at both ends. A project
        ' that starts in year Y and ends in year Y+2 gives three entries, so the service receives
        ' a count of 3.
        Dim ListaAnosDoProjecto As List(Of Integer) = New List(Of Integer)
        Dim Counter As Integer
        Dim AnoInicio As Integer = ProjectoActivo.DataInicio.Date.Year
        Dim AnoFim As Integer = ProjectoActivo.DataFim.Date.Year
        For Ano As Integer = AnoInicio To AnoFim
            ListaAnosDoProjecto.Add(Ano)
        Next
        Dim ResumoRubricaView As List(Of ExecucaoFinanceiraPorRubricaView)
        Dim CountCoordenado As Integer
        Dim MontanteRecebidosColection As MontantesRecebidosCollection
        Dim Montante As MontantesRecebidos

        '------------------------ CÁLCULOS SQL      

        ' Resultados
        ResumoRubricaView = (New ExecucaoFinanceiraService).GetAllResumoMontanteRubrica(ProjectoActivo, ListaAnosDoProjecto.Count)

        ' Montantes Recebidos
        MontanteRecebidosColection = (New ExecucaoFinanceiraService).GetAllMontantesRecebidos(ProjectoActivo.Pk_Projecto)

        ' Liga os resultados com os montantes recebidos
        Counter = 0
        ' Received amounts are keyed 1, 2, 3 and so on, in collection order. Pairing with the
        ' rubric rows below is therefore purely by position.
        For Each Montante In MontanteRecebidosColection
            Counter = Counter + 1
            MontanteRecebidoDictionary.Add(Counter, Montante)
        Next

        ' Associa os valores aos dados do reporte
        CountCoordenado = 0
        For Each ResumoRubrica In ResumoRubricaView
            CountCoordenado = CountCoordenado + 1
            ' A new MontantesRecebidos is the fallback when there are more rubric rows than
            ' received amounts. With 5 rubrics and 3 amounts, rows 4 and 5 take Valor and Data
            ' from this default object.
            Dim MontanteRecebido As New MontantesRecebidos
            If MontanteRecebidoDictionary.ContainsKey(CountCoordenado) Then
                MontanteRecebido = MontanteRecebidoDictionary(CountCoordenado)
            End If
            Dim SomaAcumulados As Double
            ' The Total column is only the sum of the first two accumulated years. For example,
            ' 1200.50 + 800 = 2000.50.
            SomaAcumulados = ResumoRubrica.montanteAcumuladoAno1 + ResumoRubrica.montanteAcumuladoAno2

            'Montado o resgisto do datatable
            DataTable.Rows.Add(ResumoRubrica.subRubrica & " - " & ResumoRubrica.rubrica,
                               ResumoRubrica.montanteAprovado,
                               ResumoRubrica.montanteAcumuladoAno1,
                               ResumoRubrica.montanteAcumuladoAno2,
                               SomaAcumulados,
                               MontanteRecebido.Valor,
                               MontanteRecebido.Data)
        Next

        'Devolve os dados
        Return DataTable
    End Function
#End Region
#End Region

#Region "FSE02 - MEFF"

    ''' <summary>
    ''' Declares the MEFF sheet with one column per project year, up to six, plus a total.
    ''' </summary>
    Public Function ImprimeFSE02(ByVal ProjectoActivo As Projecto) As DataTable
        Dim DataTable As DataTable
        DataTable = New DataTable
        DataTable.Columns.Add("Rubrica", GetType(String))
        DataTable.Columns.Add("Ano1", GetType(Double))
        DataTable.Columns.Add("Ano2", GetType(Double))
        DataTable.Columns.Add("Ano3", GetType(Double))
        DataTable.Columns.Add("Ano4", GetType(Double))
        DataTable.Columns.Add("Ano5", GetType(Double))
        DataTable.Columns.Add("Ano6", GetType(Double))
        DataTable.Columns.Add("Total", GetType(Double))
        DataTable.AcceptChanges()

        '-----------------    VARIÁVEIS
        Dim Resultados As List(Of MEFFView) = (New MEFFService).GetResultadosMEFF(ProjectoActivo)

        For Each MEFFView As MEFFView In Resultados
        Next

        'Devolve os dados
        Return DataTable
    End Function

#End Region

#Region "FSE03 - tdsafasd"
    ''' <summary>
    ''' Gera um DataTable com informação de estrutura de custos
    ''' para espelhar o FSE3 dos saldos a receber.
    ''' </summary>
    ''' <param name="Pk_Projecto"></param>
    ''' <param name="Mes"></param>
    ''' <param name="Ano"></param>
    ''' <returns></returns>
    Public Function ImprimeFSE03DocumentosImputacao(ByVal Pk_Projecto As Integer, ByVal Mes As Integer, ByVal Ano As Integer) As DataTable

        ''Criar um DataTable Vazio
        Dim dt As New DataTable()

        ''Campos do DataTable
        dt.Columns.Add("Nome", GetType(String))
        ' Uses the same ten-column layout as ImprimeFSE03DocumentosEventuais, so rows from both
        ' methods have the same shape. Only the fixed SubRubrica value written in the last column
        ' differs.
        dt.Columns.Add("Remuneracao_Total", GetType(Double))
        dt.Columns.Add("Remuneracao_PorHora", GetType(Double))
        dt.Columns.Add("Valor_Total", GetType(Double))
        dt.Columns.Add("Valor_Horas", GetType(Double))
        dt.Columns.Add("Imputado_Total", GetType(Double))
        dt.Columns.Add("Imputado_Percentagem", GetType(Double))
        dt.Columns.Add("Imputado_Horas", GetType(Double))
        dt.Columns.Add("Imputado_ValorHora", GetType(Double))
        dt.Columns.Add("SubRubrica", GetType(String))
        dt.AcceptChanges()

        ' The salary imputation header for the project, year and month anchors the whole sheet.
        ' Without it, the empty schema is returned, so the caller still receives the columns.
        Dim ImputacaoVencimento As ImputacaoVencimento = (New DocumentoImputacoesService).GetImputacaoVencimento(Pk_Projecto, Ano, Mes)
        If ImputacaoVencimento Is Nothing Then

            ''Retorna o DataResult Vazio
            Return dt
        End If

        ''Resultados financeiros - DTO
        Dim ListaResultadosFinanceiros As List(Of ImputacoesView) = (New DocumentoImputacoesService).GetDocumentosBaseDadosFSE(ImputacaoVencimento)
        ' Trainer ids are gathered from the Fk_Formador column of the views and loaded with a
        ' single IN query. Each row then finds its trainer in memory instead of querying the
        ' database once per row.
        Dim ListaFormadoresID As IEnumerable(Of Integer) = Distinct(ListaResultadosFinanceiros, "Fk_Formador")
        Dim ListaFormadores As List(Of Formador) = DB.Select() _
                                                    .From(Formador.Schema) _
                                                    .Where(Formador.Columns.Pk_Formador).In(ListaFormadoresID) _
                                                    .ExecuteAsCollection(Of FormadorCollection)().GetList
        ' Each imputation view becomes one row. Its trainer is matched by Pk_Formador in the batch
        ' loaded above.
        For Each ResultadoAtual As ImputacoesView In ListaResultadosFinanceiros
            Dim FormadorActual As Formador = ListaFormadores.Find(Function(x) x.Pk_Formador = ResultadoAtual.Fk_Formador)

            ''Adicinado Registo ao Excel
            dt.Rows.Add(FormadorActual.Nome,
                              ResultadoAtual.TotalRemuneracao,
                              ResultadoAtual.RemuneracaoHoras,
                              ResultadoAtual.TotalProjecto,
                              ResultadoAtual.NumeroHorasProjecto,
                              ResultadoAtual.TotalImputacao,
                              ResultadoAtual.PercentagemImputacao,
                              ResultadoAtual.NumeroHorasImputacao,
                              ResultadoAtual.RendimentoHorasImputado, "2.1.1")
        Next

        ''DataResult
        Return dt
    End Function
    ''' <summary>
    '''FSE03 - Folha excel com a informação
    ''' </summary>
    ''' <param name="Pk_Projecto"></param>
    ''' <param name="Mes"></param>
    ''' <param name="Ano"></param>
    ''' <returns></returns>
    Public Function ImprimeFSE03DocumentosEventuais(ByVal Pk_Projecto As Integer, ByVal Mes As Integer, ByVal Ano As Integer) As DataTable
        ''Dt Resultado
        Dim dt As New DataTable()

        ''Campos do DataTable
        dt.Columns.Add("Nome", GetType(String))
        dt.Columns.Add("Remuneracao_Total", GetType(Double))
        dt.Columns.Add("Remuneracao_PorHora", GetType(Double))
        dt.Columns.Add("Valor_Total", GetType(Double))
        dt.Columns.Add("Valor_Horas", GetType(Double))
        dt.Columns.Add("Imputado_Total", GetType(Double))
        dt.Columns.Add("Imputado_Percentagem", GetType(Double))
        dt.Columns.Add("Imputado_Horas", GetType(Double))
        dt.Columns.Add("Imputado_ValorHora", GetType(Double))
        dt.Columns.Add("SubRubrica", GetType(String))
        dt.AcceptChanges()

        '' Verifica que imputação do Vencimento existe Entre um Mes e Ano Respetivo
        Dim FormadorEventual As FormadorEventual = (New DocumentosFormadorEventualService).GetFormadorEvententual(Pk_Projecto, Ano, Mes)
        If FormadorEventual Is Nothing Then

            ''Retorna o DataResult Vazio
            Return dt
        End If


        '' Cálculos

        '' Resultados financeiros - DTO
        Dim ListaResultadosFinanceiros As List(Of DocumentoFormadorEventualView) = (New DocumentosFormadorEventualService).GetDocumentosFormEvent(FormadorEventual.Pk_FormadorEventual)
        ' Trainers are loaded in one batch from the Fk_Formador values of the documents and
        ' matched per row below.
        Dim ListaFormadoresID As IEnumerable(Of Integer) = Distinct(ListaResultadosFinanceiros, "Fk_Formador")
        Dim ListaFormadores As List(Of Formador) = DB.Select() _
                                                    .From(Formador.Schema) _
                                                    .Where(Formador.Columns.Pk_Formador).In(ListaFormadoresID) _
                                                    .ExecuteAsCollection(Of FormadorCollection)().GetList
        For Each ResultadoAtual As DocumentoFormadorEventualView In ListaResultadosFinanceiros
            Dim FormadorActual As Formador = ListaFormadores.Find(Function(x) x.Pk_Formador = ResultadoAtual.Fk_Formador)

            ''Adicinado Registo ao Excel
            dt.Rows.Add(FormadorActual.Nome,
                              ResultadoAtual.TotalRemuneracao,
                              ResultadoAtual.RemuneracaoHoras,
                              ResultadoAtual.TotalProjecto,
                              ResultadoAtual.NumeroHorasProjecto,
                              ResultadoAtual.TotalImputacao,
                              ResultadoAtual.PercentagemImputacao,
                              ResultadoAtual.NumeroHorasImputacao,
                              ResultadoAtual.RendimentoHorasImputado, "2.1.3")
        Next

        ''DataResult
        Return dt
    End Function

#End Region

#Region "FSE04 - dtrhjerbg"

    ''' <summary>
    ''' Lists expense documents for the FSE04 sheet, one row per document in list order. nomeEscola
    ''' is the name used when a document has no supplier and can be tied to neither a trainee nor a
    ''' trainer.
    ''' </summary>
    Public Function ImprimeFSE04(ByVal listaDocumentos As List(Of Documento), ByVal nomeEscola As String) As DataTable
        Dim DataTable As DataTable
        DataTable = New DataTable
        ' Every column except the three amounts is a string. Dates are therefore pre-formatted
        ' with ToShortDateString and written as text, not stored as dates.
        DataTable.Columns.Add("FSESubRubrica", GetType(String))
        DataTable.Columns.Add("Contabilidade_Classificacao", GetType(String))
        DataTable.Columns.Add("Contabilidade_Num", GetType(String))
        DataTable.Columns.Add("DocDespesa_Tipo", GetType(String))
        DataTable.Columns.Add("DocDespesa_Num", GetType(String))
        DataTable.Columns.Add("DocDespesa_Data", GetType(String))
        DataTable.Columns.Add("DocPag_Tipo", GetType(String))
        DataTable.Columns.Add("DocPag_Num", GetType(String))
        DataTable.Columns.Add("DocPag_Data", GetType(String))
        DataTable.Columns.Add("Fornecedor_NIF", GetType(String))
        DataTable.Columns.Add("Fornecedor_Denominacao", GetType(String))
        DataTable.Columns.Add("Fornecedor_Estrangeiro", GetType(String))
        DataTable.Columns.Add("DescricaoDespesa", GetType(String))
        DataTable.Columns.Add("Doc_Valor", GetType(Double))
        DataTable.Columns.Add("Doc_ValorImputado", GetType(Double))
        DataTable.Columns.Add("Doc_Taxa", GetType(Double))
        DataTable.AcceptChanges()

        ''Lista de Forncedores
        Dim ListaFornecedoresIDS As IEnumerable(Of Integer) = Distinct(listaDocumentos, Documento.Columns.Fk_Fornecedor)
        Dim ListaFornecedores As List(Of Fornecedor) = DB.Select() _
                                                        .From(Fornecedor.Schema) _
                                                        .Where(Fornecedor.Columns.Pk_Fornecedor).In(ListaFornecedoresIDS) _
                                                        .ExecuteAsCollection(Of FornecedorCollection)().GetList

        For Each Documento As Documento In listaDocumentos
            Dim ID As Integer = Documento.Pk_Documento
            Dim FormecedorAssocidoDoc As Integer = Documento.Fk_Fornecedor
            Dim TipoDocumentoDespesas As String = ""
            ' Expense document type codes 1 to 6 map to the abbreviations below. Any other value
            ' leaves the column as an empty string.
            Select Case Documento.TipoDocDespesa
                Case 1
                    TipoDocumentoDespesas = "AM"
                    Exit Select
                Case 2
                    TipoDocumentoDespesas = "R"
                    Exit Select
                Case 3
                    TipoDocumentoDespesas = "F"
                    Exit Select
                Case 4
                    TipoDocumentoDespesas = "FR"
                    Exit Select
                Case 5
                    TipoDocumentoDespesas = "VD"
                    Exit Select
                Case 6
                    TipoDocumentoDespesas = "O"
                    Exit Select
                Case Else
                    Exit Select
            End Select

            Dim TipoDocumentoPagamentos As String = ""
            ' Payment type codes use the same numbering as expense types, except that 3 becomes
            ' "TB" here instead of "F".
            Select Case Documento.TipoDocPagamento
                Case 1
                    TipoDocumentoPagamentos = "AM"
                    Exit Select
                Case 2
                    TipoDocumentoPagamentos = "R"
                    Exit Select
                Case 3
                    TipoDocumentoPagamentos = "TB"
                    Exit Select
                Case 4
                    TipoDocumentoPagamentos = "FR"
                    Exit Select
                Case 5
                    TipoDocumentoPagamentos = "VD"
                    Exit Select
                Case 6
                    TipoDocumentoPagamentos = "O"
                    Exit Select
                Case Else
                    Exit Select
            End Select

            'Verifica se o formecedor do documento é um fornecedor ou Formando!!

            Dim NomeDeducidodoFornecedor As String = ""
            Dim RubricaDOEstruturaCusto As RubricaEstruturaCustos
            ' Fk_Fornecedor 0 marks a document without a supplier. Its issuer name is then
            ' resolved in this order: the document's trainee, the trainer of an imputation, the
            ' trainer of a salary document, and finally the school name.
            If FormecedorAssocidoDoc = 0 Then
                'Documento de Formando ou formador
                Dim ipIsFor As Boolean = False
                'Tenta dar o nome do formado
                Dim FormandoAssociado As Domain.DAL.Formando = (New DocumentosFormandoServices).GetFormandoDoDocumento(ID)
                NomeDeducidodoFornecedor = FormandoAssociado.Nome
                ' An Id of 0 is taken to mean no trainee is linked to this document.
                If FormandoAssociado.Id = 0 Then
                    ' The imputation trainer is looked up only when no trainee was found. ipIsFor
                    ' records that a trainer with a non-zero Pk_Formador was found, which later
                    ' stops the school name from replacing that trainer's name.
                    Dim FormadorDaImputacao As Formador = (New DocumentoImputacoesService).GetFormadorDocImputacoes(ID)
                    NomeDeducidodoFornecedor = FormadorDaImputacao.Nome
                    If FormadorDaImputacao.Pk_Formador <> 0 Then
                        ipIsFor = True
                    End If
                End If


                '' Caso não dê nome reinicia a procura para fornecedor e formado
                If (NomeDeducidodoFornecedor = "") Then
                    ' The salary-document link is loaded by its Fk_Documento column. Its
                    ' Fk_Formador then loads the trainer, whose name fills the empty name left by
                    ' the earlier lookups.
                    Dim DocumenteVencimentoFormador As New DocumentosVencimentosFormador(DocumentosVencimentosFormador.Columns.Fk_Documento, Documento.Pk_Documento)
                    If (DocumenteVencimentoFormador IsNot Nothing) Then
                        Dim FormadorDoDocumento As Formador = New Formador(DocumenteVencimentoFormador.Fk_Formador)
                        If FormadorDoDocumento IsNot Nothing Then
                            NomeDeducidodoFornecedor = FormadorDoDocumento.Nome
                            If FormadorDoDocumento.Pk_Formador <> 0 Then
                                ipIsFor = True
                            End If
                        End If
                    End If
                End If

                ' The school name is used only when no trainee was found and no trainer was
                ' confirmed. For example, a document whose trainee Id is 0 and whose trainer
                ' lookups both give Pk_Formador 0 is listed under nomeEscola.
                If (FormandoAssociado.Id = 0) And Not (ipIsFor) Then
                    'Se o formando for associado à despesa
                    NomeDeducidodoFornecedor = nomeEscola
                End If

            Else
                'Documento de Fornecedor
                Dim FornecedorAssociado As Fornecedor = ListaFornecedores.Find((Function(x) x.Pk_Fornecedor = FormecedorAssocidoDoc))
                NomeDeducidodoFornecedor = FornecedorAssociado.Designacao
            End If


            ' The sub-rubric is loaded per document to build the "Rubrica - Designacao" label in
            ' the first column.
            RubricaDOEstruturaCusto = New RubricaEstruturaCustos(Documento.Fk_SubRubrica)

            ' Converte o TRUE/FALSE pra SIM/NÃO e formata as datas
            Dim FornecedoEEstrangeiro As String = "Não"
            Dim DataDocPagamento As String = ""
            Dim DataDocDespesa As String = ""

            ' The foreign-supplier flag is written as "Sim" or "Não". Dates without a value stay
            ' as empty strings, not DBNull.
            If Documento.FornecedorEEstrangeiro = True Then FornecedoEEstrangeiro = "Sim"
            If Documento.DataDocDespesaHasValue Then DataDocDespesa = Documento.DataDocDespesa.ToShortDateString
            If Documento.DataDocPagamentoHasValue Then DataDocPagamento = Documento.DataDocPagamento.ToShortDateString

            ' Values are positional and follow the column order declared above. TaxaImputacao goes
            ' through UtilService.CDouble before it is stored in the Double column.
            DataTable.Rows.Add(RubricaDOEstruturaCusto.Rubrica & " - " & RubricaDOEstruturaCusto.Designacao,
                               Documento.NumeroContaContabGeral,
                               Documento.NumeroDocGeral,
                               TipoDocumentoDespesas,
                               Documento.NumeroDocDespesa,
                               DataDocDespesa,
                               TipoDocumentoPagamentos,
                               Documento.NumeroDocPagamento,
                               DataDocPagamento,
                               Documento.NIPCFornecedor,
                               NomeDeducidodoFornecedor,
                               FornecedoEEstrangeiro,
                               Documento.DescricaoDespesa,
                               Documento.ValorDocumento,
                               Documento.ValorImputado,
                               UtilService.CDouble(Documento.TaxaImputacao))

        Next

        Return DataTable
    End Function

#End Region

#Region "FSE05,FSE05.2 - Alimentação Alunos"

    ''' <summary>
    ''' Builds the FSE05 meal sheet for one date and one action. Each in-kind meal document and each
    ''' meal document of the action's trainees for that date becomes a row carrying its RDF id.
    ''' </summary>
    Public Function Imprimir_FSE05(ByVal data As Date, ByVal Fk_Accao As Integer, ByVal Pk_Projecto As Integer) As DataTable
        Dim DataTable As DataTable
        DataTable = New DataTable
        DataTable.Columns.Add("Nome", GetType(String))
        DataTable.Columns.Add("Escalao", GetType(String))
        DataTable.Columns.Add("NumRefeicoes", GetType(Double))
        DataTable.Columns.Add("ValorUnitario", GetType(Double))
        DataTable.Columns.Add("DespesaPOPH", GetType(Double))
        DataTable.Columns.Add("Fk_DocRFD", GetType(Integer))
        DataTable.AcceptChanges()

        '' Encontra as listas do Documento Para Espécie

        'LIGAÇÕES
        Dim ListaFormandoEmAccao As FormandoEmAccaoCollection = (New FormandoEmAccaoCollection).
                                                                     Where(FormandoEmAccao.Columns.Fk_Accao, Fk_Accao).
                                                                     Load

        'FORMANDOS
        Dim ListaIDsFormandos As IEnumerable(Of Integer) = Distinct(ListaFormandoEmAccao, FormandoEmAccao.Columns.Fk_Formando)
        Dim ListaFormandos As List(Of Formando) = DB.Select() _
                                                 .From(Formando.Schema) _
                                                 .Where(Formando.Columns.Pk_FormandoFSE).In(ListaIDsFormandos) _
                                                 .ExecuteAsCollection(Of FormandoCollection)().ToList

        'DADOS ASSOCIADOS AOS PROJECTOS
        Dim ListaInscricoesProjectoTurma As List(Of FormandoEmAccao) = (New DocumentosFormandoServices).GetLigacaoAlunoProjectoTurma(ListaIDsFormandos, Pk_Projecto).GetList()


        'DOCUMENTOS ESPÉCIE
        Dim LVEspecie As DocumentoFormandoAlimentacaoEspecieCollection = DB.Select() _
                               .From(DocumentoFormandoAlimentacaoEspecie.Schema) _
                                 .Where(DocumentoFormandoAlimentacaoEspecie.Columns.DataInicio).IsEqualTo(data) _
                                .And(DocumentoFormandoAlimentacaoEspecie.Columns.Fk_Formando).In(ListaIDsFormandos) _
                                 .ExecuteAsCollection(Of DocumentoFormandoAlimentacaoEspecieCollection)()


        'DOCUMENTOS ALIMENTACAO
        Dim LV As DocumentoFormandoAlimentacaoCollection = DB.Select() _
                                .From(DocumentoFormandoAlimentacao.Schema) _
                                .Where(DocumentoFormandoAlimentacao.Columns.DataInicio).IsEqualTo(New Date(data.Year, data.Month, data.Day)) _
                                .And(DocumentoFormandoAlimentacao.Columns.Fk_Formando).In(ListaIDsFormandos) _
                                .ExecuteAsCollection(Of DocumentoFormandoAlimentacaoCollection)()



        'ESPECIE
        Dim Count As Integer = 0
        ' Each in-kind document gives its own meal count. Its RDF id comes from the parent meal
        ' document, because DaFk_RDF receives Fk_DocumentoFormandoAlimentacao.
        For Each docAtual As DocumentoFormandoAlimentacaoEspecie In LVEspecie
            'FK_RDF
            Count = DaFk_RDF(docAtual.Fk_DocumentoFormandoAlimentacao)

            ' The trainee name and the escalão come from the two lists loaded above, both matched
            ' by the document's Fk_Formando.
            Dim FormandoAtual As Formando = ListaFormandos.Find(Function(x) x.Pk_FormandoFSE = docAtual.Fk_Formando)
            Dim FormandoCampos As FormandoEmAccao = ListaInscricoesProjectoTurma.Find(Function(x) x.Fk_Formando = docAtual.Fk_Formando)

            ' DespesaPOPH is meals times unit price, with no rounding. For example, 20 × 1.46 =
            ' 29.2.
            Dim TotalSomar As Double = docAtual.ValorUnitario * docAtual.NumRefeicoes
            DataTable.Rows.Add(FormandoAtual.Nome, FormandoCampos.EscalaoASE, docAtual.NumRefeicoes, docAtual.ValorUnitario, TotalSomar, Count)
        Next
        DataTable.AcceptChanges()


        ' Meal documents use NDias as the meal count and their own primary key for the RDF lookup.
        ' Their rows come after all the in-kind rows.
        For Each docAtual As DocumentoFormandoAlimentacao In LV
            Dim Fk_Rdf As Integer = DaFk_RDF(docAtual.Pk_DocumentoFormandoAlimentacao)

            Dim FormandoAtual As Formando = ListaFormandos.Find(Function(x) x.Pk_FormandoFSE = docAtual.Fk_Formando)
            Dim FormandoCampos As FormandoEmAccao = ListaInscricoesProjectoTurma.Find(Function(x) x.Fk_Formando = docAtual.Fk_Formando)
            Dim TotalSomar As Double = docAtual.ValorUnitario * docAtual.NDias
            DataTable.Rows.Add(FormandoAtual.Nome, FormandoCampos.EscalaoASE, docAtual.NDias, docAtual.ValorUnitario, TotalSomar, Fk_Rdf)
        Next
        DataTable.AcceptChanges()



        'Devolve os dados
        Return DataTable
    End Function

    ''' <summary>
    ''' Verifica se o ID é dado a partir de alimentação ID ou Documento ID
    ''' </summary>
    ''' <param name="Fk_RDF"></param>
    ''' <returns></returns>
    Public Function Imprimir_FSE052(ByVal Fk_RDF As Integer, Pk_Projecto As Integer) As DataTable
        Dim DataTable As DataTable
        DataTable = New DataTable
        DataTable.Columns.Add("Nome", GetType(String))
        DataTable.Columns.Add("NIF", GetType(String))
        DataTable.Columns.Add("Escalao", GetType(String))
        DataTable.Columns.Add("NumRefeicoes", GetType(Double))
        DataTable.Columns.Add("ValorUnitario", GetType(Double))
        DataTable.Columns.Add("DespesaPOPH", GetType(Double))
        DataTable.Columns.Add("Fk_DocRFD", GetType(Integer))
        DataTable.AcceptChanges()

        '' Encontra as listas do Documento Para Espécie

        'CARREGAR a Lista de Documentos do RFD ID
        Dim ListaDocumentosCollection As DocumentoCollection = (New DocumentoCollection).Where(Documento.Columns.FK_RDF, Fk_RDF).Load

        'CARREGAR OS IDS DOS DOCUMENTOS
        Dim ListaIDsDocs As IEnumerable(Of Integer) = Distinct(ListaDocumentosCollection, Documento.Columns.Pk_Documento)

        'Carrega as Alimentações dos Documentos
        Dim ListaDocsAlimentacao As DocumentoFormandoAlimentacaoCollection = DB.Select() _
                                                                              .From(DocumentoFormandoAlimentacao.Schema) _
                                                                              .Where(DocumentoFormandoAlimentacao.Columns.Fk_Documento).In(ListaIDsDocs) _
                                                                              .ExecuteAsCollection(Of DocumentoFormandoAlimentacaoCollection)()


        'Carregas as espécies
        Dim ListaIDsDocsAlimentacao As IEnumerable(Of Integer) = Distinct(ListaDocsAlimentacao, DocumentoFormandoAlimentacao.Columns.Pk_DocumentoFormandoAlimentacao)

        Dim ListaDocsAlimentacaoEspecie As List(Of DocumentoFormandoAlimentacaoEspecie) = DB.Select() _
                                                                                       .From(DocumentoFormandoAlimentacaoEspecie.Schema) _
                                                                                       .Where(DocumentoFormandoAlimentacaoEspecie.Columns.Fk_DocumentoFormandoAlimentacao).In(ListaIDsDocsAlimentacao) _
                                                                                       .ExecuteAsCollection(Of DocumentoFormandoAlimentacaoEspecieCollection)().ToList()

        ''CARREGA LISTA DE FORMANDOS
        ' Identifica & Carrega a lista dos Formandos Associados ao Documento de Alimentação
        Dim ListaIDsCertoFormandos As IEnumerable(Of Integer) = Distinct(ListaDocsAlimentacao, DocumentoFormandoAlimentacao.Columns.Fk_Formando)
        Dim ListaFormandos As List(Of Formando) = DB.Select() _
                                                 .From(Formando.Schema) _
                                                 .Where(Formando.Columns.Pk_FormandoFSE).In(ListaIDsCertoFormandos) _
                                                 .ExecuteAsCollection(Of FormandoCollection)().GetList()

        'LOOP
        For Each DOC As DocumentoFormandoAlimentacao In ListaDocsAlimentacao
            Dim FormandoAtual As Formando = ListaFormandos.Find(Function(x) x.Pk_FormandoFSE = DOC.Fk_Formando)
            Dim CampoEscalao As String = ""
            'Espécie
            Dim LEspecieAtual As DocumentoFormandoAlimentacaoEspecie = ListaDocsAlimentacaoEspecie.Find(Function(x) x.Fk_DocumentoFormandoAlimentacao = DOC.Pk_DocumentoFormandoAlimentacao)
            If LEspecieAtual IsNot Nothing Then CampoEscalao = LEspecieAtual.Escalao

            ' The cost is days times unit price, rounded to two decimals. For example, 22 × 1.46 =
            ' 32.12.
            Dim TotalAI As Double = DOC.NDias * DOC.ValorUnitario
            Dim TotalAF As Double = Math.Round(TotalAI, 2)


            ' Six values are supplied for seven columns, so Fk_DocRFD is left null in this sheet.
            DataTable.Rows.Add(FormandoAtual.Nome, FormandoAtual.NIF, CampoEscalao, DOC.NDias, DOC.ValorUnitario, TotalAF)
        Next
        DataTable.AcceptChanges()


        'Devolve os dados
        Return DataTable
    End Function

#End Region


#Region "FSE07 - aijdiejcpam"

#Region "MÉTODOS ACESSÓRIOS"

    ''' <summary>
    ''' Arranja Fk_RDF do Documento Onde o valor passado é Fk de doc Alimentação
    ''' </summary>
    ''' <param name="Fk_DocumentoAlimentacao"></param>
    ''' <returns></returns>
    Private Function DaFk_RDF(ByVal Fk_DocumentoAlimentacao As Integer) As Integer
        ' Returns 0 when the linked document has no RDF. Imprimir_FSE05 then writes that 0 as the
        ' row's RDF id.
        Dim DocAlimentacao As New DocumentoFormandoAlimentacao(Fk_DocumentoAlimentacao)
        ' The meal document's Fk_Documento gives the accounting Documento. FK_RDFHasValue
        ' separates a missing RDF from a stored one before FK_RDF is returned.
        Dim DocumentoNecessariodeAli As New Documento(DocAlimentacao.Fk_Documento)
        If (DocumentoNecessariodeAli Is Nothing) Then Return 0
        If DocumentoNecessariodeAli.FK_RDFHasValue = False Then Return 0
        Return DocumentoNecessariodeAli.FK_RDF
    End Function

    ''' <summary>
    ''' Recolha o Documento de Contibilidade Por ID do RDF Associado!
    ''' </summary>
    ''' <param name="Pk_RDF"></param>
    ''' <returns></returns>
    Public Function DaDocumentoRDF(Pk_RDF As Integer) As DataSet
        ' The RDF record is read from the accounting database over the GestContEsc connection. The
        ' whole DataSet is returned, or Nothing instead of an empty table when no row matches.
        Dim sqlText As String = "SELECT * FROM RegDiarioFacturas WHERE ID = " & Pk_RDF
        Dim ds As DataSet = UtilService.GetDataSet(DataService.GetInstance("GestContEsc").DefaultConnectionString, sqlText)
        If ds.Tables(0).Rows.Count = 0 Then Return Nothing
        Return ds
    End Function

    Public Function DaLivroCaixa(idRDF As Integer, NDoc As Integer) As DataSet
        ' A two-step lookup. The payment line matching the RDF id and document number gives, in
        ' its first column, the FolhaCofre id whose record is returned.
        Dim sqlText As String = "SELECT * FROM FolhaCofrePagamentos WHERE IDRDFGuiaFolha = " & idRDF & " AND NumDocGuiaFolha = " & NDoc
        Dim ds As DataSet = UtilService.GetDataSet(DataService.GetInstance("GestContEsc").DefaultConnectionString, sqlText)
        If ds.Tables(0).Rows.Count = 0 Then Return Nothing

        ' Only the first matching payment line is followed, and its first column is taken as the
        ' FolhaCofre id.
        sqlText = "SELECT * FROM FolhaCofre WHERE ID = " & ds.Tables(0).Rows(0).Item(0)
        Dim ds2 As DataSet = UtilService.GetDataSet(DataService.GetInstance("GestContEsc").DefaultConnectionString, sqlText)
        If ds2.Tables(0).Rows.Count = 0 Then Return Nothing
        Return ds2
    End Function
    'Da Class Econimica Por RDF (Retorna dataset que é suposto ser 1 linha)
    Public Function DaClassifEcon(Pk_RDF As Integer) As DataSet

        Dim sqlText As String = "SELECT * FROM RequisicoesClassifEconomica WHERE IDRDF = " & Pk_RDF
        Dim ds As DataSet = UtilService.GetDataSet(DataService.GetInstance("GestContEsc").DefaultConnectionString, sqlText)
        ' Nothing is returned when the RDF has no economic classification, so callers must test
        ' for Nothing before reading Tables(0).
        If ds.Tables(0).Rows.Count = 0 Then Return Nothing
        Return ds
    End Function

    Public Function DaFormaPagamento(idFormaPagamento As Integer) As DataSet

        Dim sqlText As String = "SELECT * FROM FormasPagamento WHERE ID = " & idFormaPagamento
        Dim ds As DataSet = UtilService.GetDataSet(DataService.GetInstance("GestContEsc").DefaultConnectionString, sqlText)
        If ds.Tables(0).Rows.Count = 0 Then Return Nothing
        Return ds
    End Function

    ''' <summary>
    ''' Suppliers are keyed by ID_Fornecedor in this database rather than ID. Like the other Da*
    ''' helpers, the method returns Nothing when there is no match.
    ''' </summary>
    Public Function DaFornecedor(idFornecedor As Integer) As DataSet
        Dim sqlText As String = "SELECT * FROM Fornecedores WHERE ID_Fornecedor = " & idFornecedor
        Dim ds As DataSet = UtilService.GetDataSet(DataService.GetInstance("GestContEsc").DefaultConnectionString, sqlText)
        If ds.Tables(0).Rows.Count = 0 Then Return Nothing
        Return ds
    End Function

    Public Function DaFundoFinanciamento(idFF As Integer) As DataSet

        Dim sqlText As String = "SELECT * FROM FontesFinanciamento WHERE ID = " & idFF
        Dim ds As DataSet = UtilService.GetDataSet(DataService.GetInstance("GestContEsc").DefaultConnectionString, sqlText)
        If ds.Tables(0).Rows.Count = 0 Then Return Nothing
        Return ds
    End Function
    Public Function DaCentroDeCustos(idCentroCustos As Integer) As DataSet

        Dim sqlText As String = "SELECT * FROM CentroCustos WHERE ID = " & idCentroCustos
        Dim ds As DataSet = UtilService.GetDataSet(DataService.GetInstance("GestContEsc").DefaultConnectionString, sqlText)
        If ds.Tables(0).Rows.Count = 0 Then Return Nothing
        Return ds
    End Function

    Public Function DaFolio(idFolio As Integer) As DataSet

        Dim sqlText As String = "SELECT * FROM Folio WHERE ID = " & idFolio
        Dim ds As DataSet = UtilService.GetDataSet(DataService.GetInstance("GestContEsc").DefaultConnectionString, sqlText)
        If ds.Tables(0).Rows.Count = 0 Then Return Nothing
        Return ds
    End Function


#End Region

    ''' <summary>
    ''' Sets out the meal dates of one trainee's meal document for a given start date, three per row
    ''' in Data1 to Data3.
    ''' </summary>
    Public Function Imprimir_FSE06(ByVal idAluno As Integer, ByVal dataMes As DateTime) As DataTable
        'Cria o datatable
        Dim DataTable As DataTable
        DataTable = New DataTable
        DataTable.Columns.Add("Data1", GetType(String))
        DataTable.Columns.Add("Data2", GetType(String))
        DataTable.Columns.Add("Data3", GetType(String))
        DataTable.AcceptChanges()


        '' Carrega o Documento Respetivo

        'SQL
        Dim sqlTexta As String = "SELECT * FROM DocumentoFormandoAlimentacao WHERE Fk_Formando = " & idAluno & " AND DataInicio = '" & dataMes.ToShortDateString() & "'"
        Dim ds As DataSet = UtilService.GetDataSet(ProjectosFSE.SubsonicHelper.ConnStrings.SubsonicHelper.ProjectosFSE, sqlTexta)
        If ds.Tables(0).Rows.Count = 0 Then Return DataTable

        'DOC ALIMENTACAO
        Dim DocAlimentacaoID = ds.Tables(0).Rows(0)(0)
        Dim ListaRefeicoes = (New DataRefeicaoDocumentoCollection).Where(DataRefeicaoDocumento.Columns.Fk_DocumentoFormandoAlimentacao, DocAlimentacaoID).Load().ToList
        ' Holds the meals already placed. Each outer pass skips them and takes the next ones in
        ' list order.
        Dim ListaRefeicoesFiltrada As New List(Of DataRefeicaoDocumento)
        'NÃO ESTA VAZIA
        If ListaRefeicoes.Count = 0 Then Return DataTable
        ' The number of rows needed. For example, 7 meals give Ceiling(7/3) = 3 rows, holding 3, 3
        ' and 1 dates.
        Dim Repetiçoes As Double = Math.Ceiling(ListaRefeicoes.Count / 3)
        Dim RepIn As Double = Repetiçoes - 1
        'LOOP
        For Counter As Double = 0 To RepIn

            'LOOPINSS
            Dim ListaLinhas As New List(Of String)
            Dim DataLocal As Date
            Dim ContLocal As Integer = 0

            For Each Refeicao In ListaRefeicoes
                If ListaRefeicoesFiltrada.Contains(Refeicao) Then Continue For
                ContLocal = ContLocal + 1
                ListaLinhas.Add(Refeicao.Data)
                ListaRefeicoesFiltrada.Add(Refeicao)
                ' Reaching three dates ends the row. The special cases below are only reached for
                ' the first and second date of a pass.
                If ContLocal = 3 Then Exit For
                ' With a single meal, the row gets only Data1 and the method returns at once.
                If ListaRefeicoes.Count = 1 Then
                    'Caso Especial 1 Feição
                    DataTable.Rows.Add(CDate(Refeicao.Data).ToShortDateString)
                    Return DataTable
                ElseIf ListaRefeicoes.Count = 2 Then
                    Select Case ContLocal
                        Case 1
                            DataLocal = CDate(Refeicao.Data).Date
                        Case 2
                            DataTable.Rows.Add(DataLocal, CDate(Refeicao.Data).Date)
                            Return DataTable
                    End Select
                End If
            Next
            'FIM LOOPINS

            If ContLocal = 1 Then
                ListaLinhas.Add("")
                ListaLinhas.Add("")
            End If
            If ContLocal = 2 Then
                ListaLinhas.Add("")
            End If

            DataTable.Rows.Add(ListaLinhas(0), ListaLinhas(1), ListaLinhas(2))

        Next
        'FIM LOOP

        'Devolve o DAta
        Return DataTable

    End Function

    ''' <summary>
    ''' Builds the FSE07 product lines for the accounting charge (Encargo) of an RDF. An empty table
    ''' comes back when no charge exists or its PK_Encargo is 0.
    ''' </summary>
    Public Function Imprimir_FSE07(ByVal IdDocumentoRDF As Integer) As DataTable
        'Cria o datatable
        Dim DataTable As DataTable
        DataTable = New DataTable
        DataTable.Columns.Add("Quantidade", GetType(Double))
        DataTable.Columns.Add("DescricaoProduto", GetType(String))
        DataTable.Columns.Add("PrecoUnitario", GetType(Double))
        DataTable.Columns.Add("IVA", GetType(Double))
        DataTable.Columns.Add("PrecoTotalSemIVA", GetType(Double))
        DataTable.Columns.Add("TotalIVA", GetType(Double))
        DataTable.AcceptChanges()

        'Contabilidade
        Dim Encargo As DTOEncargo = (New ContabilidadeDAL.DAL.EncargosService).GetEncargo(IdDocumentoRDF)
        If Encargo Is Nothing OrElse Encargo.PK_Encargo = 0 Then
            Return DataTable
        End If

        'Carrega os Dados
        Dim ndtLivroCaixa As DataTable = (New ContabilidadeDAL.DAL.ImpressoesService).ImprimirMapaC007_C004(Encargo, False)

        'CÁLCULOS
        For Each Refeicao As DataRow In ndtLivroCaixa.Rows
            ' The IVA column is written as 0 and the source Iva value goes into TotalIVA.
            ' Quantities and prices pass through UtilService.CDouble.
            DataTable.Rows.Add(UtilService.CDouble(Refeicao("Quantidade")), CStr(Refeicao("NomeProduto")), UtilService.CDouble(Refeicao("PrecoSIva")), 0, UtilService.CDouble(Refeicao("PrecoTotalSIva")), UtilService.CDouble(Refeicao("Iva")))
        Next
        'Devolve o DAta
        Return DataTable
    End Function

#End Region

#Region "FSE 11"
    ''' <summary>
    ''' Returns a one-row table holding the FSE logo bytes in Rodape. The logo is taken from the
    ''' professional-course settings, then the basic-education settings, then the FSE logo table,
    ''' moving on only when the previous lookup throws.
    ''' </summary>
    Public Function DaTabelaComImagemFSEReport(ByVal idEscola As Integer) As DataTable
        Dim dtImagem As New DataTable
        dtImagem.Columns.Add("Rodape", GetType(Byte()))
        dtImagem.AcceptChanges()
        Try
            Dim FSEImagem As New DALIMAGENS.LogotiposRelatoriosProfissional(DALIMAGENS.LogotiposRelatoriosProfissional.Columns.Fk_Escola, idEscola)
            dtImagem.Rows.Add(FSEImagem.LogotipoFundoSocialEuropeu)

        Catch ex As Exception
            Try
                Dim FSEImagem As New DALIMAGENS.LogotiposRelatoriosEnsinoBasico(DALIMAGENS.LogotiposRelatoriosEnsinoBasico.Columns.Fk_Escola, idEscola)
                dtImagem.Rows.Add(FSEImagem.LogotipoFundoSocialEuropeu)
            Catch exx As Exception
                ' The last fallback. An exception thrown here is not caught and reaches the
                ' caller.
                Dim FSEImagem As New LogotipoRelatorioFSE(LogotipoRelatorioFSE.Columns.FK_Escola, idEscola)
                dtImagem.Rows.Add(FSEImagem.LogotipoFundoSocialEuropeu)
            End Try
        End Try
        Return dtImagem
    End Function


    'PARA O CABEÇALHO DO RELATÓRIO!!
    Public Function DaDadosCabecalho_FSE11(ByVal nifFuncionario As Integer, ByVal Ano As Integer, ByVal mes As Integer, ff As String) As DataRow

        ' Header row for the FSE11 salary slip, read from payroll over the GestRec connection. The
        ' person is found by CF, then that month's salary; Nothing is returned when either is
        ' missing.
        Dim dt As New DataTable
        dt.Columns.Add("NIF", GetType(Double))
        dt.Columns.Add("Nome", GetType(String))
        dt.Columns.Add("Docente", GetType(String))
        dt.Columns.Add("Indice", GetType(Double))
        dt.Columns.Add("VencimentoBase", GetType(Double))
        dt.Columns.Add("TotalAbonos", GetType(Double))
        dt.Columns.Add("TotalDescontos", GetType(Double))
        dt.Columns.Add("TotalReceber", GetType(Double))
        dt.Columns.Add("Obs", GetType(String))
        dt.Columns.Add("Actividade", GetType(Integer))
        dt.AcceptChanges()

        'SQL 

        Dim sqlText = "SELECT PESSOAL.NUMPROC FROM PESSOAL WHERE CF = " & nifFuncionario

        ' For ff "242", only staff with a non-zero VencimentoPOPH are searched first. If none
        ' match, the lookup is repeated without that filter.
        If (ff = "242") Then sqlText &= " AND VencimentoPOPH <> 0"

        Dim ds As DataSet = UtilService.GetDataSet(DataService.GetInstance("SubSonicProviderGestRec").DefaultConnectionString, sqlText)

        'Verifica se há algum valor
        If (ff = "242") And ds.Tables(0).Rows.Count = 0 Then
            ds = UtilService.GetDataSet(DataService.GetInstance("SubSonicProviderGestRec").DefaultConnectionString, "SELECT PESSOAL.NUMPROC FROM PESSOAL WHERE CF = " & nifFuncionario)
        End If

        'Não há
        If ds.Tables(0).Rows.Count = 0 Then Return Nothing


        sqlText = "SELECT Pessoal.CF, Vencimentos.Nome, Pessoal.DOCENTE, Vencimentos.Indice, Vencimentos.VencBase, Vencimentos.TotalAbonos, "
        sqlText &= "Vencimentos.TotalDescontos, Vencimentos.TotalReceber, Vencimentos.Observacoes, Vencimentos.Actualizacao "
        sqlText &= "FROM Vencimentos INNER JOIN "
        sqlText &= "Pessoal ON Vencimentos.IDFuncionario = Pessoal.NUMPROC "
        ' Only the first NUMPROC found is used to select the salary for that year and month.
        sqlText = sqlText & "WHERE (Vencimentos.IDFuncionario = " & ds.Tables(0).Rows(0).Item(0) & ") AND (Vencimentos.Ano = " & Ano & ") AND (Vencimentos.Mes = " & mes & ")"

        Dim dt1 = UtilService.GetDataSet(DataService.GetInstance("SubSonicProviderGestRec").DefaultConnectionString, sqlText).Tables(0)
        If dt1.Rows.Count = 0 Then Return Nothing

        Dim dr1 As DataRow = dt1.Rows(0)
        ' The first salary row is copied into the typed table, so the returned DataRow carries the
        ' column names and types declared above.
        dt.Rows.Add(dr1(0), dr1(1), dr1(2), dr1(3), dr1(4), dr1(5), dr1(6), dr1(7), dr1(8), dr1(9))
        dt.AcceptChanges()
        Return dt.Rows(0)
    End Function


    'PARA O CABEÇALHO DO RELATÓRIO!!
    Public Function DaDadosCabecalho_FSE11Contabilidade(ByVal nifFuncionario As Integer, ByVal Ano As Integer, ByVal mes As Integer, ff As String) As DataRow

        ' The same header as DaDadosCabecalho_FSE11, but read through the ORM from the Vencimento
        ' records joined to Pessoal. Here Actividade is a string.
        Dim dt As New DataTable
        dt.Columns.Add("NIF", GetType(Double))
        dt.Columns.Add("Nome", GetType(String))
        dt.Columns.Add("Docente", GetType(String))
        dt.Columns.Add("Indice", GetType(Double))
        dt.Columns.Add("VencimentoBase", GetType(Double))
        dt.Columns.Add("TotalAbonos", GetType(Double))
        dt.Columns.Add("TotalDescontos", GetType(Double))
        dt.Columns.Add("TotalReceber", GetType(Double))
        dt.Columns.Add("Obs", GetType(String))
        dt.Columns.Add("Actividade", GetType(String))
        dt.AcceptChanges()

        ' Loads every salary record of the person for that year and month. There can be several,
        ' and their totals are summed below.
        With InovarDal.DALPESSOAL.DB.Select(Pessoal.Columns.Cf,
                                        Vencimento.Columns.Nome,
                                        Pessoal.Columns.Docente,
                                        Vencimento.Columns.Indice,
                                        Vencimento.Columns.VencimentoBase,
                                        Vencimento.Columns.TotalAbonos,
                                        Vencimento.Columns.TotalDescontos,
                                        Vencimento.Columns.TotalReceber,
                                        Vencimento.Columns.Observacoes,
                                        Vencimento.Columns.Actividade,
                                        Vencimento.Columns.FonteFinanciamento,
                                        Pessoal.Columns.Id_Categoria) _
                                        .From(Vencimento.Schema) _
                                        .InnerJoin(Pessoal.Pk_PessoalColumn, Vencimento.Fk_PessoalColumn) _
                                        .Where(Pessoal.Columns.Cf).IsEqualTo(nifFuncionario) _
                                        .And(Vencimento.Columns.Ano).IsEqualTo(Ano) _
                                        .And(Vencimento.Columns.Mes).IsEqualTo(mes) _
                                        .ExecuteDataSet().Tables(0)

            If .Rows.Count = 0 Then Return Nothing

            Dim dr1 As DataRow = .Rows(0)
            Dim cf As Integer
            Dim nome As String = ""
            Dim Formador As String = ""
            Dim indice As String = ""
            Dim vencBase As Double
            Dim totaltAbonos As Double
            Dim totalDesconto As Double
            Dim totalReceber As Double
            Dim id_categoria As Integer = 0

            ' CF, name, docente flag, index and VencimentoBase keep the values of the last row
            ' read. Abonos, descontos and net pay add up across rows; for example, TotalReceber of
            ' 900 and 300 give 1200.
            For Each tempRow As Data.DataRow In .Rows
                cf = tempRow.Try(Pessoal.Columns.Cf, 0)
                nome = tempRow.Try(Vencimento.Columns.Nome)
                Formador = tempRow.Try(Pessoal.Columns.Docente)
                indice = tempRow.Try(Vencimento.Columns.Indice)
                vencBase = tempRow.Try(Of Double)(Vencimento.Columns.VencimentoBase, 0)
                totaltAbonos += tempRow.Try(Of Double)(Vencimento.Columns.TotalAbonos, 0)
                totalDesconto += tempRow.Try(Of Double)(Vencimento.Columns.TotalDescontos, 0)
                totalReceber += tempRow.Try(Of Double)(Vencimento.Columns.TotalReceber, 0)
                id_categoria = tempRow.Try(Pessoal.Columns.Id_Categoria, 0)
            Next

            ' When the person is not marked Docente "S", the column shows their professional
            ' category name instead of the flag.
            If Formador <> "S" Then
                Dim CatP As New CategoriaProfissional(id_categoria)
                Formador = CatP.Categoria
            End If


            ' Observations and activity come from the first record whose FonteFinanciamento equals
            ' ff, for example with the filter "FonteFinanciamento = 242". With no match, the first
            ' record is used.
            Dim ListaRows = .Select(Vencimento.Columns.FonteFinanciamento & " = " & ff)
            Dim obs As String = ""
            Dim actividade As String = ""
            If ListaRows.Length > 0 Then
                obs = ListaRows.First.Try(Vencimento.Columns.Observacoes)
                actividade = ListaRows.First.Try(Vencimento.Columns.Actividade)
            Else
                obs = .Rows(0).Try(Vencimento.Columns.Observacoes)
                actividade = .Rows(0).Try(Vencimento.Columns.Actividade)
            End If

            dt.Rows.Add(cf, nome, Formador, indice, vencBase, totaltAbonos, totalDesconto, totalReceber, obs, actividade)
            dt.AcceptChanges()
            Return dt.Rows(0)

        End With

    End Function

    ''' <summary>
    ''' Builds the FSE11 table of abonos and descontos side by side, with totals and an activity
    ''' label. With temContabilida the data comes from the payroll services and items with the same
    ''' name are merged; otherwise it is read by SQL from the payroll tables, one line per item.
    ''' </summary>
    Public Function Imprimir_FSE11(ByVal nifFuncionario As Integer, ByVal Ano As Integer, ByVal Mes As Integer, ByVal ff As String, ByVal temContabilida As Boolean) As DTOTabelaVencimentoParaImpressao
        'COMEÇO

        'INITS
        Dim srvVencimento As New InovarServices.Pessoal.VencimentosService
        Dim srvFSE As New InovarServices.Pessoal.FSEService

        'CABEÇALHO DA TABELA DE ABONOS/DESCONTOS
        Dim dt As New DataTable
        dt.Columns.Add("DescricaoAbono", GetType(String))
        dt.Columns.Add("ValorAbono", GetType(String))
        dt.Columns.Add("DescricaoDesconto", GetType(String))
        dt.Columns.Add("ValorDesconto", GetType(String))
        dt.AcceptChanges()

        'CASOS ESPECIAIS
        Dim ListaNumPersXs As List(Of Integer) = {111, 243}.ToList

        '24 NÃO EXISTE MAIS
        If Ano >= 2021 Then
            ' New Integer(0) {} is a one-element array holding 0. From this year on, the loop
            ' below runs once with NUM_PERTemp = 0.
            ListaNumPersXs = New Integer(0) {}.ToList
        End If

        'VARIÁVEIS DE SUPORTE
        Dim FK_ActividadeS As String = ""

        'TOTAIS ABONOS/DESCONTOS
        Dim TotalRemunesrecaoAbono As Double = 0
        Dim TotalRemunesrecaoDesconto As Double = 0

        If temContabilida Then
            ' The copy is taken before any row is added, so ndt starts as an empty table with the
            ' same four columns. It later receives only the merged lines.
            Dim ndt As DataTable = dt.Copy
            For Each NUM_PERTemp In ListaNumPersXs
                ''NUM_PER 111 (Vencimentos junto do de cima)
                '' Pode ser 243
                Dim vencs As PessoalCollection = InovarDal.DALPESSOAL.DB.Select() _
                                                  .From(Pessoal.Schema) _
                                                  .Where(Pessoal.Columns.Cf).IsEqualTo(nifFuncionario) _
                                                .ExecuteAsCollection(Of PessoalCollection)()

                'Loop para definir Fk_Pessoal
                Dim ListaVencimentosFiltrada As Pessoal
                'Verifica se é Docente
                ListaVencimentosFiltrada = vencs.FirstOrDefault(Function(x) x.Docente = "S")
                If ListaVencimentosFiltrada Is Nothing Then ListaVencimentosFiltrada = vencs.FirstOrDefault(Function(x) x.Docente <> "S")
                If ListaVencimentosFiltrada Is Nothing Then Continue For

                Dim FK_Pessoal As Integer = ListaVencimentosFiltrada.Pk_Pessoal

                '' Loop

                'Fks dos vencimentos - Depois de encontrar a #PESSOAL (pk)
                Dim FKVencimentosIDS As List(Of Integer) = srvFSE.DaPKVencimento(1, FK_Pessoal, Ano, Mes)


                For Each FK_VencimentoActual In FKVencimentosIDS

                    Dim AbonosVencimentos As DTOVencimento = srvVencimento.DaVencimentoFuncionario(1, FK_Pessoal, Ano, Mes, NUM_PERTemp, 192, 0, True, "", FK_VencimentoActual, "InovarFSE", False, 0)
                    ' Salaries for which the service returns Nothing are skipped. They add nothing
                    ' to the rows or to the activity label.
                    If AbonosVencimentos Is Nothing Then Continue For
                    ' 111 is followed by "/", so finding salaries for 111 and then 243 builds
                    ' "111/243". A NUM_PER of 0 appends "0".
                    FK_ActividadeS &= If(NUM_PERTemp = 111, NUM_PERTemp & "/", NUM_PERTemp)

                    ' Zero-valued abonos and descontos are dropped before the two lists are
                    ' paired.
                    Dim ListaFiltrada As List(Of InovarServices.DALDTOs.DTOVencimentoAbono) = AbonosVencimentos.Vencimentos_Abonos.FindAll(Function(x) x.Valor_Abono <> 0)
                    Dim ListaFiltrada1 As List(Of InovarServices.DALDTOs.DTOVencimentoDesconto) = AbonosVencimentos.Vencimentos_Descontos.FindAll(Function(x) x.Valor_Desconto <> 0)

                    ' The rows needed to show both lists side by side. For example, 4 abonos and 2
                    ' descontos give 4 rows, the last two with empty desconto cells.
                    Dim NumLinhas As Integer = IIf(ListaFiltrada.Count > ListaFiltrada1.Count, ListaFiltrada.Count, ListaFiltrada1.Count)

                    For counter As Integer = 0 To NumLinhas - 1

                        Dim nomeA As String = ""
                        ' Unused cells keep an empty name and a value of 0. Empty names are
                        ' skipped when the rows are merged below.
                        Dim valorA As Double = Nothing
                        Dim nomeD As String = ""
                        Dim valorD As Double = Nothing

                        If ListaFiltrada.Count > counter Then
                            nomeA = ListaFiltrada(counter).Nome_Abono
                            valorA = ListaFiltrada(counter).Valor_Abono
                            ' The totals add every non-zero item of every salary before the merge
                            ' by name, so they equal the sum of the merged values.
                            TotalRemunesrecaoAbono += ListaFiltrada(counter).Valor_Abono
                        End If
                        If ListaFiltrada1.Count > counter Then
                            nomeD = ListaFiltrada1(counter).Abreviatura_Desconto
                            valorD = ListaFiltrada1(counter).Valor_Desconto
                            TotalRemunesrecaoDesconto += ListaFiltrada1(counter).Valor_Desconto
                        End If

                        dt.Rows.Add(nomeA, valorA, nomeD, valorD)
                    Next

                Next

            Next

            Dim listaabonos As New Dictionary(Of String, Double)
            Dim listadescontos As New Dictionary(Of String, Double)

            'ABONOS - PESSOALIZADOS
            For Each row As Data.DataRow In dt.Rows
                Dim nomeA = row.Try("DescricaoAbono", "")
                Dim nomeD = row.Try("DescricaoDesconto", "")
                If nomeA <> "" Then
                    If listaabonos.ContainsKey(nomeA) = False Then listaabonos(nomeA) = 0
                    listaabonos(nomeA) += CDbl(row("ValorAbono"))
                End If

                If nomeD <> "" Then
                    If listadescontos.ContainsKey(nomeD) = False Then listadescontos(nomeD) = 0
                    listadescontos(nomeD) += CDbl(row("ValorDesconto"))
                End If

            Next

            ' The merged table has as many rows as the larger of the two dictionaries. With no
            ' items at all, an empty ndt and zero totals are returned.
            Dim CounterAux As Integer = If(listaabonos.Count > listadescontos.Count, listaabonos.Count, listadescontos.Count)

            If CounterAux = 0 Then
                Return New DTOTabelaVencimentoParaImpressao(ndt, FK_ActividadeS, 0, 0, 0)
            Else

                ' ToTuple turns each dictionary into a list of name/value pairs that the loop
                ' reads by index.
                Dim listaabono1 = listaabonos.ToTuple
                Dim listadesconto1 = listadescontos.ToTuple

                For Counter As Integer = 0 To CounterAux - 1

                    'TOTAIS

                    Dim nomeA As String = ""
                    Dim valorA As String = ""
                    Dim nomeD As String = ""
                    Dim valorD As String = ""

                    ' When the shorter list has no entry at Counter, the exception is swallowed
                    ' and that side of the row stays empty.
                    Try
                        nomeD = listadesconto1(Counter).Item1
                        ' Values are shown as text with a "€" suffix, so 150 becomes "150€".
                        valorD = listadesconto1(Counter).Item2.ToString & "€"
                    Catch ex As Exception

                    End Try

                    Try
                        nomeA = listaabono1(Counter).Item1
                        valorA = listaabono1(Counter).Item2.ToString & "€"
                    Catch ex As Exception

                    End Try

                    ndt.Rows.Add(nomeA, valorA, nomeD, valorD)
                Next

                'Ttola1
                Dim total2 As Double = Math.Round(TotalRemunesrecaoAbono - TotalRemunesrecaoDesconto, 2)
                Return New DTOTabelaVencimentoParaImpressao(ndt, FK_ActividadeS, TotalRemunesrecaoAbono, TotalRemunesrecaoDesconto, total2)

            End If
        End If


        'BLOCO DE CÓDIGO

        'LINGAÇÃO A #PESSOAL
        Dim sqlText = "SELECT PESSOAL.NUMPROC FROM PESSOAL WHERE CF = " & nifFuncionario
        If (ff = "242") Then sqlText &= " AND VencimentoPOPH <> 0"


        Dim ds As DataSet = UtilService.GetDataSet(DataService.GetInstance("SubSonicProviderGestRec").DefaultConnectionString, sqlText)

        'Verifica se há algum valor
        If (ff = "242") And ds.Tables(0).Rows.Count = 0 Then
            ds = UtilService.GetDataSet(DataService.GetInstance("SubSonicProviderGestRec").DefaultConnectionString, "SELECT PESSOAL.NUMPROC FROM PESSOAL WHERE CF = " & nifFuncionario)
        End If
        'Não há
        If ds.Tables(0).Rows.Count = 0 Then Return Nothing

        ''GRUPO DE ABONOS
        sqlText = "SELECT TabelaOrcamentos.Designacao, VencimentosAbonos.Valor "
        sqlText &= "FROM Vencimentos INNER JOIN "
        sqlText &= "VencimentosAbonos ON Vencimentos.ID = VencimentosAbonos.IDVencimento INNER JOIN "
        sqlText &= "TabelaOrcamentos ON VencimentosAbonos.IDAbono = TabelaOrcamentos.ID "
        sqlText = sqlText & "WHERE (Vencimentos.IDFuncionario = " & ds.Tables(0).Rows(0).Item(0) & ") AND (Vencimentos.Ano = " & Ano & ") AND (Vencimentos.Mes = " & Mes & ") AND (VencimentosAbonos.Valor > 0) "
        sqlText &= "ORDER BY TabelaOrcamentos.ClassificacaoEcon"
        Dim dtAbonos = UtilService.GetDataSet(DataService.GetInstance("SubSonicProviderGestRec").DefaultConnectionString, sqlText).Tables(0)

        ''Descontos
        sqlText = "SELECT Descontos.Desconto, VencimentosDescontos.ValorDesconto "
        sqlText &= "FROM Vencimentos INNER JOIN "
        sqlText &= "VencimentosDescontos ON Vencimentos.ID = VencimentosDescontos.IDVencimento INNER JOIN "
        sqlText &= "Descontos ON VencimentosDescontos.IDDesconto = Descontos.ID "
        sqlText = sqlText & "WHERE (Vencimentos.IDFuncionario = " & ds.Tables(0).Rows(0).Item(0) & ") AND (Vencimentos.Ano = " & Ano & ") AND (Vencimentos.Mes = " & Mes & ") AND (VencimentosDescontos.ValorDesconto <> 0) "
        sqlText &= "ORDER BY Descontos.TipoDesconto"

        Dim dtDescontos = UtilService.GetDataSet(DataService.GetInstance("SubSonicProviderGestRec").DefaultConnectionString, sqlText).Tables(0)

        ' Rows pair the nth abono with the nth desconto. For example, 3 abonos and 5 descontos
        ' give 5 rows, the last two with empty abono cells.
        Dim While_Counter As Integer = IIf(dtAbonos.Rows.Count > dtDescontos.Rows.Count, dtAbonos.Rows.Count, dtDescontos.Rows.Count)
        For counter As Integer = 0 To While_Counter - 1

            'TOTAIS
            Dim nomeA As String = ""
            Dim valorA As String = ""
            Dim nomeD As String = ""
            Dim valorD As String = ""

            If dtAbonos.Rows.Count > counter Then
                nomeA = dtAbonos.Rows(counter).Item(0)
                valorA = dtAbonos.Rows(counter).Item(1)
                ' Values are read as strings and only numeric ones count toward the totals. A "€"
                ' is then appended for display, and empty cells stay empty.
                If IsNumeric(valorA) Then TotalRemunesrecaoAbono += valorA
            End If
            If dtDescontos.Rows.Count > counter Then
                nomeD = dtDescontos.Rows(counter).Item(0)
                valorD = dtDescontos.Rows(counter).Item(1)
                If IsNumeric(valorD) Then TotalRemunesrecaoDesconto += valorD
            End If

            dt.Rows.Add(nomeA, IIf(valorA = "", "", valorA & "€"), nomeD, IIf(valorD = "", "", valorD & "€"))
        Next
        dt.AcceptChanges()

        'Totais
        Dim Total As Double = Math.Round(TotalRemunesrecaoAbono - TotalRemunesrecaoDesconto, 2)
        ' In this path, the activity label returned is ff itself.
        Return New DTOTabelaVencimentoParaImpressao(dt, ff, TotalRemunesrecaoAbono, TotalRemunesrecaoDesconto, Total)


    End Function


#End Region

#Region "FSE 12"
    ''' <summary>
    ''' Gera um DataTable com informação de estrutura de custos
    ''' para espelhar o FSE3 dos saldos a receber.
    ''' </summary>
    ''' <param name="idProjecto"></param>
    ''' <param name="mes"></param>
    ''' <param name="ano"></param>
    ''' <returns></returns>
    Public Function ImprimeFSE12(ByVal idProjecto As Integer, ByVal mes As Integer, ByVal ano As Integer) As DataTable

        ' The salary imputation for the project, year and month anchors the sheet. Without it, or
        ' without imputation documents, only the schema is returned.
        Dim VencimentoImputacao As ImputacaoVencimento = (New DocumentoImputacoesService).GetImputacaoVencimento(idProjecto, ano, mes)

        Dim DT As New DataTable

        DT.Columns.Add("Nome", GetType(String))
        DT.Columns.Add("VencimentoMensal", GetType(Double))
        DT.Columns.Add("CGA_Taxa", GetType(Double))
        DT.Columns.Add("CGA_Valor", GetType(Double))
        DT.Columns.Add("SS_Taxa", GetType(Double))
        DT.Columns.Add("SS_Valor", GetType(Double))
        DT.Columns.Add("SubsidioRefeicao_PorDia", GetType(Double))
        DT.Columns.Add("SubsidioRefeicao_NumDiasUteis", GetType(Double))
        DT.Columns.Add("SubsidioRefeicao_Total", GetType(Double))
        DT.Columns.Add("HorasSemanais", GetType(Double))
        DT.Columns.Add("CustoPorHora_POPH", GetType(Double))
        DT.Columns.Add("Total", GetType(Double))
        DT.Columns.Add("HorasMensais_Lectivas", GetType(Double))
        DT.Columns.Add("HorasMensais_NaoLectivas", GetType(Double))
        DT.Columns.Add("HorasMensais_Total", GetType(Double))
        DT.Columns.Add("TotalValorImputado", GetType(Double))
        DT.Columns.Add("PercentagemImputado", GetType(Double))
        DT.Columns.Add("HorasMensaisLeccionadasNoCurso", GetType(Double))
        DT.Columns.Add("RemanescenteCPN", GetType(Double))

        DT.AcceptChanges()

        If VencimentoImputacao Is Nothing Then Return DT   'tem de vir alguma coisinha no data table... 

        ' The imputation documents of that header become one row each. Their trainers are loaded
        ' in one batch.
        Dim LVDocImputacao As DocumentoImputacaoCollection = (New DocumentoImputacaoCollection()) _
                                                 .Where(DocumentoImputacao.Columns.Fk_ImputacaoVencimento, VencimentoImputacao.Pk_ImputacaoVencimento) _
                                            .Load()

        If LVDocImputacao.Count = 0 Then Return DT

        Dim ListaFormadoresID As IEnumerable(Of Integer) = Distinct(LVDocImputacao, DocumentoImputacao.Columns.Fk_Formador)
        Dim ListaFormadores As List(Of Formador) = DB.Select() _
                                                           .From(Formador.Schema) _
                                                           .Where(Formador.Columns.Pk_Formador).In(ListaFormadoresID) _
                                                           .ExecuteAsCollection(Of FormadorCollection)().ToList

        For Each DOCIMPUTACAO As DocumentoImputacao In LVDocImputacao

            'FORMADOR
            Dim FormadorActual As Formador = ListaFormadores.Find(Function(x) x.Pk_Formador = DOCIMPUTACAO.Fk_Formador)

            'Adicinado Registo ao Excel
            DT.Rows.Add(FormadorActual.Nome,
                              DOCIMPUTACAO.VencimentoMensal,
                              DOCIMPUTACAO.TaxaSSCGA,
                              DOCIMPUTACAO.ValorSSCGA,
                              0,
                              0,
                              DOCIMPUTACAO.SubDiaRefeicao,
                              DOCIMPUTACAO.NumDiasUteisRefeicao,
                              DOCIMPUTACAO.TotalRefeicao,
                              DOCIMPUTACAO.HorasSemanais,
                              DOCIMPUTACAO.CustoHoraPOPH,
                              DOCIMPUTACAO.TotalCursoReal,
                              DOCIMPUTACAO.HorasMensaisLectivas,
                              DOCIMPUTACAO.HorasMensaisNaoLectivas,
                              DOCIMPUTACAO.TotalHorasMensais,
                              DOCIMPUTACAO.TotalValorImputado,
                              0,
                              0,
                              DOCIMPUTACAO.RemanescenteDaCPN)

        Next


        ''DataResult
        Return DT
    End Function

#End Region

#Region "FSE13 - Salvação nas mortes"

    ''' <summary>
    ''' FSE13 - Folha excel com a informação dos Formadores
    ''' </summary>
    ''' <param name="idProjecto"></param>
    ''' <param name="ano"></param>
    ''' <param name="mes"></param>
    ''' <returns></returns>
    Public Function ImprimeFSE13(ByVal idProjecto As Integer, ByVal ano As Integer, ByVal mes As Integer) As DataTable

        ' The occasional-trainer header for the project, year and month. Without it, or without
        ' its documents, the empty schema is returned.
        Dim VencimentoImputacao As FormadorEventual = (New DocumentosFormadorEventualService).GetFormadorEvententual(idProjecto, ano, mes)

        Dim DT As New DataTable

        DT.Columns.Add("Nome", GetType(String))
        DT.Columns.Add("VencimentoMensal", GetType(Double))
        DT.Columns.Add("CGA_Taxa", GetType(Double))
        DT.Columns.Add("CGA_Valor", GetType(Double))
        DT.Columns.Add("SS_Taxa", GetType(Double))
        DT.Columns.Add("SS_Valor", GetType(Double))
        DT.Columns.Add("SubsidioRefeicaoPorDia", GetType(Double))
        DT.Columns.Add("NumDiasUteis", GetType(Double))
        DT.Columns.Add("SubsidioRefeicao_Total", GetType(Double))
        DT.Columns.Add("HorasSemanais", GetType(Double))
        DT.Columns.Add("CustoHora_POPH", GetType(Double))
        DT.Columns.Add("HorasMensais_Lectivas", GetType(Double))
        DT.Columns.Add("HorasMensais_NaoLectivas", GetType(Double))
        DT.Columns.Add("HorasMensais_Total", GetType(Double))
        DT.Columns.Add("TotalImputadoCandidatura", GetType(Double))

        DT.AcceptChanges()

        'CASO NENHUAMA //PREENCHIDO
        If VencimentoImputacao Is Nothing Then Return DT   'tem de vir alguma coisinha no data table... 

        'TEMO VENCIEMNTO IMPUTAÇÃO
        Dim LVDocImputacao As DocumentoFormadorEventualCollection = (New DocumentoFormadorEventualCollection()).Where(DocumentoFormadorEventual.Columns.Fk_FormandoEventual, VencimentoImputacao.Pk_FormadorEventual).Load()

        If LVDocImputacao.Count = 0 Then Return DT

        Dim ListaFormadoresID As IEnumerable(Of Integer) = Distinct(LVDocImputacao, DocumentoImputacao.Columns.Fk_Formador)
        Dim ListaFormadores As List(Of Formador) = DB.Select() _
                                                           .From(Formador.Schema) _
                                                           .Where(Formador.Columns.Pk_Formador).In(ListaFormadoresID) _
                                                           .ExecuteAsCollection(Of FormadorCollection)().ToList

        For Each DOC As DocumentoFormadorEventual In LVDocImputacao
            Dim FormadorActual As Formador = ListaFormadores.Find(Function(x) x.Pk_Formador = DOC.Fk_Formador)

            ' The monthly salary falls back to TotalRemuneracaoEfectiva when VencimentoMensal is
            ' 0. The imputed total falls back to TotalImputado when TotalImputadoCandidatura is 0.
            Dim VencimentoFormador As Double = DOC.VencimentoMensal
            If VencimentoFormador = 0 Then VencimentoFormador = DOC.TotalRemuneracaoEfectiva

            Dim TotalImputacao As Double = DOC.TotalImputadoCandidatura
            If TotalImputacao = 0 Then TotalImputacao = DOC.TotalImputado

            Dim HorasMensaisLecionaveis As Double = DOC.HorasMensaisLectivas

            'Horas Totais Mensais
            Dim HorasTotaisMensaisCertas As Double = DOC.TotalHorasMensais
            ' When TotalHorasMensais is 0, both lective and total monthly hours take
            ' NHorasProjecto. For example, 0 total hours and 12 project hours give 12 and 12,
            ' while non-lective hours keep their stored value.
            If HorasTotaisMensaisCertas = 0 Then
                HorasMensaisLecionaveis = DOC.NHorasProjecto
                HorasTotaisMensaisCertas = DOC.NHorasProjecto
            End If

            'Adicinado Registo ao Excel
            DT.Rows.Add(FormadorActual.Nome,
                              VencimentoFormador,
                              DOC.TaxaSSCGA,
                              DOC.ValorSSCGA,
                              0,
                              0,
                              DOC.SubDiaRefeicao,
                              DOC.NumDiasUteisRefeicao,
                              DOC.TotalRefeicao,
                              DOC.HorasSemanais,
                              DOC.CustoHoraPOPH,
                              HorasMensaisLecionaveis,
                              DOC.HorasMensaisNaoLectivas,
                              HorasTotaisMensaisCertas,
                              TotalImputacao)


        Next

        Return DT
    End Function

#End Region

#Region "FSE14 - ae"

    ''' <summary>
    ''' FSE14 - Folha excel com a informação
    ''' </summary>
    ''' <param name="idProjecto"></param>
    ''' <param name="mes"></param>
    ''' <param name="ano"></param>
    ''' <returns></returns>
    Public Function ImprimeFSE14(ByVal idProjecto As Integer, ByVal mes As Integer, ByVal ano As Integer, ByVal colsExtra As Boolean) As DataTable
        ' Trainer salary sheet built from the trainer salary documents of the project's month.
        ' colsExtra adds two more columns and changes what the Total and PercentagemImputado
        ' values hold.
        Dim DT As New DataTable

        DT.Columns.Add("Nome", GetType(String))
        DT.Columns.Add("VencimentoMensal", GetType(Double))
        DT.Columns.Add("CGA_Taxa", GetType(Double))
        DT.Columns.Add("CGA_Valor", GetType(Double))
        DT.Columns.Add("SS_Taxa", GetType(Double))
        DT.Columns.Add("SS_Valor", GetType(Double))
        DT.Columns.Add("SubsidioRefeicao_PorDia", GetType(Double))
        DT.Columns.Add("SubsidioRefeicao_NumDiasUteis", GetType(Double))
        DT.Columns.Add("SubsidioRefeicao_Total", GetType(Double))
        DT.Columns.Add("HorasSemanais", GetType(Double))
        DT.Columns.Add("CustoPorHora_POPH", GetType(Double))
        DT.Columns.Add("Total", GetType(Double))
        DT.Columns.Add("HorasMensais_Lectivas", GetType(Double))
        DT.Columns.Add("HorasMensais_NaoLectivas", GetType(Double))
        DT.Columns.Add("HorasMensais_Total", GetType(Double))
        DT.Columns.Add("TotalValorImputado", GetType(Double))
        DT.Columns.Add("PercentagemImputado", GetType(Double))
        DT.Columns.Add("HorasMensaisLeccionadasNoCurso", GetType(Double))
        DT.Columns.Add("RemanescenteCPN", GetType(Double))
        If colsExtra = True Then
            DT.Columns.Add("Total documento", GetType(Double))
            DT.Columns.Add("Taxa de Imputação", GetType(Double))
        End If
        DT.AcceptChanges()

        '' Verifica que imputação do Vencimento existe Entre um Mes e Ano Respetivo
        Dim pkMesImp As MesesImputacao = DB.Select().From(MesesImputacao.Schema) _
            .Where(MesesImputacao.Columns.Fk_Projecto).IsEqualTo(idProjecto) _
            .And(MesesImputacao.Columns.NumeracaoMes).IsEqualTo(mes).ExecuteAsCollection(Of MesesImputacaoCollection)().FirstOrDefault

        If pkMesImp Is Nothing Then Return DT
        If pkMesImp.IsNew Then Return DT

        ' The salary header for the project, month record and year. Only the first match is used.
        Dim VencimentoImputacaoFormador As VencimentosFormador = DB.Select().From(VencimentosFormador.Schema) _
            .Where(VencimentosFormador.Columns.Fk_Projecto).IsEqualTo(idProjecto) _
            .And(VencimentosFormador.Columns.Fk_Mes).IsEqualTo(pkMesImp.Pk_Mes) _
            .And(VencimentosFormador.Columns.Ano).IsEqualTo(ano).ExecuteAsCollection(Of VencimentosFormadorCollection)().FirstOrDefault()

        If VencimentoImputacaoFormador Is Nothing Then Return DT

        Dim LVDocImputacao As DocumentosVencimentosFormadorCollection = (New DocumentosVencimentosFormadorCollection).
                                                                         Where(DocumentosVencimentosFormador.Columns.Fk_VencimentosFormador, VencimentoImputacaoFormador.Pk_VencimentosFormador).Load()

        If LVDocImputacao.Count = 0 Then Return DT

        ' Trainers for all salary documents are loaded in one query and matched per row by
        ' Pk_Formador.
        Dim ListaFormadoresID As IEnumerable(Of Integer) = Distinct(LVDocImputacao, DocumentoImputacao.Columns.Fk_Formador)
        Dim ListaFormadores As List(Of Formador) = DB.Select().From(Formador.Schema).
                              Where(Formador.Columns.Pk_Formador).In(ListaFormadoresID) _
                                                           .ExecuteAsCollection(Of FormadorCollection)().ToList

        For Each DOCIMP As DocumentosVencimentosFormador In LVDocImputacao
            Dim FormadorActual As Formador = ListaFormadores.Find(Function(x) x.Pk_Formador = DOCIMP.Fk_Formador)

            Dim NomeFormador As String = ""
            ' A document without a matching trainer is still listed, with an empty name.
            If FormadorActual IsNot Nothing Then NomeFormador = FormadorActual.Nome
            If colsExtra = True Then
                'Verifica se o formador entrou para + despesa
                Dim TaxaImp As String = ""
                Dim ValorImp As Double = 0
                ' The accounting document gives the default value and rate. When the trainer's
                ' imputed total exceeds the document value, the rate becomes "100" and the value
                ' becomes the imputed total; for example, a document of 800 with 950 imputed gives
                ' 950 at 100.
                Dim Doc As Documento = New Documento(DOCIMP.Fk_Documento)
                TaxaImp = Doc.TaxaImputacao
                ValorImp = Doc.ValorDocumento
                If DOCIMP.TotalValorImputado > Doc.ValorDocumento Then
                    TaxaImp = "100"
                    ValorImp = DOCIMP.TotalValorImputado
                End If
                'Adicinado Registo ao Excel2
                DT.Rows.Add(NomeFormador, DOCIMP.Vencimento, DOCIMP.TaxaCGASSADSE, DOCIMP.ValorTaxaCGASSADSE, 0, 0, DOCIMP.SubDiaRefeicao, DOCIMP.NDiasRefeicao, DOCIMP.TotalRefeicao, DOCIMP.HorasSemanais, DOCIMP.CustoHoraPOPH, ValorImp, DOCIMP.HorasLectivas.ToString("0.00"), DOCIMP.HorasNaoLectivas.ToString("0.00"), DOCIMP.TotalHoras.ToString("0.00"), 0, TaxaImp, 0, DOCIMP.TotalValorImputado)
            Else
                'Adicinado Registo ao Excel
                DT.Rows.Add(NomeFormador, DOCIMP.Vencimento, DOCIMP.TaxaCGASSADSE, DOCIMP.ValorTaxaCGASSADSE, 0, 0, DOCIMP.SubDiaRefeicao, DOCIMP.NDiasRefeicao, DOCIMP.TotalRefeicao, DOCIMP.HorasSemanais, DOCIMP.CustoHoraPOPH, 0, DOCIMP.HorasLectivas.ToString("0.00"), DOCIMP.HorasNaoLectivas.ToString("0.00"), DOCIMP.TotalHoras.ToString("0.00"), 0, 0, 0, DOCIMP.TotalValorImputado)
            End If


        Next


        'ORDENAR POR NOME - REDUZ A ÁREA DE OCORRENCIAS DA ST
        Dim DTRealParaRetornar As DataView = DataTables.Sort(DT, "Nome")

        'DataResult
        Return DTRealParaRetornar.ToTable

    End Function


#End Region

End Class
End Namespace
