' Writes and reads the expense documents kept for each trainee in a project. Each save stores one
' general Documento first. It then stores a typed record (DocumentoFormandoTransportes,
' Alimentacao, Bolsa, Alojamento, MaterialEstudo or Outro) whose Fk_Documento points at that
' Documento, plus in-kind or meal-date rows where the type has them. Single saves take explicit
' values and one DTOEncargo, while batch saves walk a DataTable, one row per trainee, and return
' the new Documento keys. Every save sets defaults, lets an InfoComplementarDocGeral override them
' just before Documento.Save, and on failure zeroes the accounting encargo through
' FSEService.MeteValoresA0.
Imports SubSonic
Imports MilaLia.Core.Extensions.Collections
Imports ProjectosFSE.DAL
Imports ProjectosFSE.DTO

Namespace DAL
''' <summary>
''' The class keeps no state of its own. Each method loads and saves its own records, so calls need
''' no particular order and one instance can be reused.
''' </summary>
Public Class DocumentosFormandoServices


    ''' <summary>
    ''' Optional overrides for the general Documento, applied by every save method after its
    ''' defaults. The number fields count as unset when empty, TipoDocPagamento when 0, and each
    ''' date when its year is not above 1900. An unset field leaves the default in place.
    ''' </summary>
    Public Class InfoComplementarDocGeral
        Public Property IdMEFF As Integer
        Public Property NDocRDF As String
        ''' <summary>
        ''' Besides overriding DataDocGeral, DataLancamento supplies the year passed to
        ''' GetClassificacaoEconomica whenever info is not Nothing. That year is read without the
        ''' 1900 test the override applies.
        ''' </summary>
        Public Property DataLancamento As Date
        Public Property NDocDespesa As String
        Public Property NDocPagamento As String
        ''' <summary>
        ''' 0, the Integer default, keeps the default payment type 3 that each save method writes.
        ''' </summary>
        Public Property TipoDocPagamento As Integer
        Public Property DataDocDespesa As Date
        Public Property DataDocPagamento As Date

    End Class

    ''' <summary>
    ''' Searches trainees. Text that IsNumeric accepts is matched exactly against NumeroProcesso,
    ''' and anything else is matched as a substring of Nome. For example, "1042" finds the trainee
    ''' with that process number, while "ana" finds every name containing "ana". An empty string is
    ''' not numeric and becomes the pattern "%%", which matches every row whose Nome is not null.
    ''' </summary>
    Public Function GetListaAlunosIdent(Pesquisa As String) As InovarDal.DALIDENT.IdentAlunoCollection
        If IsNumeric(Pesquisa) Then
            Return InovarDal.DALIDENT.DB.Select.From(InovarDal.DALIDENT.IdentAluno.Schema).Where(InovarDal.DALIDENT.IdentAluno.Columns.NumeroProcesso).IsEqualTo(Pesquisa).ExecuteAsCollection(Of InovarDal.DALIDENT.IdentAlunoCollection)
        Else
            ' Pesquisa goes into the LIKE pattern unchanged, so a % or _ inside it acts as a
            ' wildcard.
            Return InovarDal.DALIDENT.DB.Select.From(InovarDal.DALIDENT.IdentAluno.Schema).Where(InovarDal.DALIDENT.IdentAluno.Columns.Nome).Like("%" & Pesquisa & "%").ExecuteAsCollection(Of InovarDal.DALIDENT.IdentAlunoCollection)
        End If
    End Function

    ''' <summary>
    ''' Loads the typed record by its own key and returns the month, 1 to 12, of its DataInicio.
    ''' CDate parses the stored value, so a value it cannot convert raises an exception. That
    ''' includes the empty text the batch saves store when no valid start date was given. A
    ''' TipoDocumento with no Case here falls out of the Select, and the function returns 0.
    ''' </summary>
    Public Function GetMesDocumento(Pk_DocFormando As Integer, TipoDocumento As TipoDocumento) As Integer
        Select Case TipoDocumento
            Case TipoDocumento.Transportes
                Return CDate(New DocumentoFormandoTransportes(Pk_DocFormando).DataInicio).Month
            Case TipoDocumento.Bolsa
                Return CDate(New DocumentoFormandoBolsa(Pk_DocFormando).DataInicio).Month
            Case TipoDocumento.Alimentacao
                Return CDate(New DocumentoFormandoAlimentacao(Pk_DocFormando).DataInicio).Month
            Case TipoDocumento.Alojamento
                Return CDate(New DocumentoFormandoAlojamento(Pk_DocFormando).DataInicio).Month
            Case TipoDocumento.Material
                Return CDate(New DocumentoFormandoMaterialEstudo(Pk_DocFormando).DataInicio).Month
            Case TipoDocumento.OutrosEncargos
                Return CDate(New DocumentoFormandoOutro(Pk_DocFormando).DataInicio).Month
        End Select
    End Function

    ''' <summary>
    ''' Uses the same dispatch as GetMesDocumento but returns the key of the general Documento the
    ''' typed record belongs to, the same link DeleteDocumento follows. An unmatched type returns 0.
    ''' </summary>
    Public Function GetFk_DocumentoGeral(Pk_DocFormando As Integer, TipoDocumento As TipoDocumento) As Integer
        Select Case TipoDocumento
            Case TipoDocumento.Transportes
                Return New DocumentoFormandoTransportes(Pk_DocFormando).Fk_Documento
            Case TipoDocumento.Bolsa
                Return New DocumentoFormandoBolsa(Pk_DocFormando).Fk_Documento
            Case TipoDocumento.Alimentacao
                Return New DocumentoFormandoAlimentacao(Pk_DocFormando).Fk_Documento
            Case TipoDocumento.Alojamento
                Return New DocumentoFormandoAlojamento(Pk_DocFormando).Fk_Documento
            Case TipoDocumento.Material
                Return New DocumentoFormandoMaterialEstudo(Pk_DocFormando).Fk_Documento
            Case TipoDocumento.OutrosEncargos
                Return New DocumentoFormandoOutro(Pk_DocFormando).Fk_Documento
        End Select
    End Function

    ''' <summary>
    ''' Finds which trainee a general Documento belongs to. From each of the six typed tables it
    ''' loads the record whose Fk_Documento equals Pk_Documento, and a table with no match leaves
    ''' its object with key 0, which the checks below test.
    ''' </summary>
    Public Function GetFormandoDoDocumento(Pk_Documento As Integer) As Domain.DAL.Formando
        Dim DocTransportes As New DocumentoFormandoTransportes(DocumentoFormandoTransportes.Columns.Fk_Documento, Pk_Documento)
        Dim DocAlimentacao As New DocumentoFormandoAlimentacao(DocumentoFormandoAlimentacao.Columns.Fk_Documento, Pk_Documento)
        Dim DocBolsa As New DocumentoFormandoBolsa(DocumentoFormandoBolsa.Columns.Fk_Documento, Pk_Documento)
        Dim DocMaterialEstudo As New DocumentoFormandoMaterialEstudo(DocumentoFormandoMaterialEstudo.Columns.Fk_Documento, Pk_Documento)
        Dim DocAlojamento As New DocumentoFormandoAlojamento(DocumentoFormandoAlojamento.Columns.Fk_Documento, Pk_Documento)
        Dim DocOutros As New DocumentoFormandoOutro(DocumentoFormandoOutro.Columns.Fk_Documento, Pk_Documento)
        Dim temEspecies As Boolean = False
        Dim Formandos As Integer = 0
        ' dto starts as an empty Formando so the final check can read Pk_FormandoFSE even when no
        ' table matched.
        Dim dto As New Formando

        If DocTransportes.Especie Then
            temEspecies = True
        End If
        If DocAlimentacao.Especie Then
            temEspecies = True
        End If

        ' Each later match overwrites Formandos. When several tables point at the same Documento,
        ' the last check wins, in this order of priority: DocOutros, DocAlojamento,
        ' DocMaterialEstudo, DocBolsa, DocAlimentacao, DocTransportes. Reordering these blocks
        ' changes which trainee is returned.
        If DocTransportes.Pk_DocumentoFormandoTransportes <> 0 Then
            Formandos = 6
        End If
        If DocAlimentacao.Pk_DocumentoFormandoAlimentacao <> 0 Then
            Formandos = 5
        End If
        If DocBolsa.Pk_DocumentoFormandoBolsa <> 0 Then
            Formandos = 3
        End If
        If DocMaterialEstudo.Pk_DocumentoFormandoMaterialEstudo <> 0 Then
            Formandos = 1
        End If
        If DocAlojamento.Pk_DocumentoFormandoAlojamento <> 0 Then
            Formandos = 2
        End If

        If DocOutros.Pk_DocumentoFormandoOutro <> 0 Then
            Formandos = 7
        End If
        ' The codes 1 to 7 are only local tags naming which table won, and 4 is never assigned. A
        ' value of 0 means no table matched; it skips every Case and leaves dto with key 0.
        Select Case Formandos
            Case 1
                dto = New Formando(Formando.Columns.Pk_FormandoFSE, DocMaterialEstudo.Fk_Formando)
                Exit Select
            Case 2
                dto = New Formando(Formando.Columns.Pk_FormandoFSE, DocAlojamento.Fk_Formando)
                Exit Select
            Case 3
                dto = New Formando(Formando.Columns.Pk_FormandoFSE, DocBolsa.Fk_Formando)
                Exit Select
            Case 5
                dto = New Formando(Formando.Columns.Pk_FormandoFSE, DocAlimentacao.Fk_Formando)
                Exit Select
            Case 6
                dto = New Formando(Formando.Columns.Pk_FormandoFSE, DocTransportes.Fk_Formando)
                Exit Select
            Case 7
                dto = New Formando(Formando.Columns.Pk_FormandoFSE, DocOutros.Fk_Formando)
                Exit Select
        End Select

        ' A document with no typed record yields an empty Domain.DAL.Formando instead of Nothing,
        ' so callers always get an object. Otherwise the full trainee comes from
        ' FormandoFactory.GetById.
        Return If(dto.Pk_FormandoFSE = 0, New Domain.DAL.Formando, Domain.Factorys.FormandoFactory.GetById(dto.Pk_FormandoFSE))
    End Function


    ''' <summary>
    ''' Returns the RubricaEstruturaCustos rows whose key is in a fixed list of six ids. Changing
    ''' which rubrics apply here means editing this array.
    ''' </summary>
    Public Function GetRubricasDocumentosAlunos(Pk_Projecto As Integer) As RubricaEstruturaCustosCollection
        Return DB.Select.From(RubricaEstruturaCustos.Schema).Where(RubricaEstruturaCustos.Columns.Pk_RubricaEstruturaCustos).In({1, 2, 5, 6, 7, 8}.ToList()).ExecuteAsCollection(Of RubricaEstruturaCustosCollection)
    End Function

    ''' <summary>
    ''' Lists the trainees enrolled in the project's actions. It loads the project's Accao rows,
    ''' collects their Pk_Accao values and fetches the FormandoEmAccao links for those actions with
    ''' an IN clause. It then passes the collected Fk_Formando values to FormandoFactory.GetByIds.
    ''' </summary>
    Public Function GetAlunosDoProjecto(Pk_Projecto As Integer) As List(Of Domain.DAL.Formando)
        Dim ListaAcc As New AccaoCollection
        ListaAcc = New AccaoCollection().Where(Accao.Columns.Fk_Projecto, Pk_Projecto).Load
        Dim listaFkAcc As IEnumerable(Of Integer) = ListaAcc.Distinct(Of Integer)(Accao.Columns.Pk_Accao)

        Dim listaFEA As FormandoEmAccaoCollection = DB.Select.From(FormandoEmAccao.Schema).Where(FormandoEmAccao.Columns.Fk_Accao).In(listaFkAcc).ExecuteAsCollection(Of FormandoEmAccaoCollection)
        Dim listaFkForm As IEnumerable(Of Integer) = listaFEA.Distinct(Of Integer)(FormandoEmAccao.Columns.Fk_Formando)
        Return Domain.Factorys.FormandoFactory.GetByIds(listaFkForm.ToList())
    End Function
    ''' <summary>
    ''' Loads the Formando by key and returns its NIF. The batch saves use this as NIPCFornecedor,
    ''' so each batch-created document carries the trainee's own NIF, while the single saves receive
    ''' the NIF as an argument.
    ''' </summary>
    Private Function GetNIFDoAlunoFornecedor(Pk_Fornecedor As Integer) As String
        Dim forn As New Formando(Pk_Fornecedor)
        Return forn.NIF
    End Function

    ''' <summary>
    ''' Returns the FormandoEmAccao link between the trainee and an action of the project, found by
    ''' limiting Fk_Accao to the project's action keys. ExecuteSingle yields one record even if the
    ''' trainee sits in several of those actions.
    ''' </summary>
    Public Function GetLigacaoAlunoProjecto(Pk_Formando As Integer, Fk_Projecto As Integer) As FormandoEmAccao
        Dim ListaAcc As New AccaoCollection
        ListaAcc = New AccaoCollection().Where(Accao.Columns.Fk_Projecto, Fk_Projecto).Load
        Dim ListaIdsAccao As IEnumerable(Of Integer) = ListaAcc.Distinct(Of Integer)(Accao.Columns.Pk_Accao)
        Return DB.Select.From(FormandoEmAccao.Schema).Where(FormandoEmAccao.Columns.Fk_Formando).IsEqualTo(Pk_Formando).And(FormandoEmAccao.Columns.Fk_Accao).In(ListaIdsAccao).ExecuteSingle(Of FormandoEmAccao)
    End Function

    ''' <summary>
    ''' Set form of GetLigacaoAlunoProjecto. One query returns every link whose trainee is in
    ''' ListaPk_Formando and whose action belongs to the project, so a trainee in two actions
    ''' contributes two rows.
    ''' </summary>
    Public Function GetLigacaoAlunoProjectoTurma(ListaPk_Formando As IEnumerable(Of Integer), Fk_Projecto As Integer) As FormandoEmAccaoCollection
        Dim ListaAcc As New AccaoCollection
        ListaAcc = New AccaoCollection().Where(Accao.Columns.Fk_Projecto, Fk_Projecto).Load
        Dim ListaIdsAccao As IEnumerable(Of Integer) = ListaAcc.Distinct(Of Integer)(Accao.Columns.Pk_Accao)
        Return DB.Select.From(FormandoEmAccao.Schema).Where(FormandoEmAccao.Columns.Fk_Formando).In(ListaPk_Formando).And(FormandoEmAccao.Columns.Fk_Accao).In(ListaIdsAccao).ExecuteAsCollection(Of FormandoEmAccaoCollection)
    End Function
    ''' <param name="escalao">inteiro do escalão</param>
    Public Function GetValorPorEscalao(idProjecto As Integer, escalao As String) As Double
        ' Looks up the price row for the project and escalao. Both guards return 0: Nothing covers
        ' a query that produced no object, and key 0 covers an empty record. A missing tier
        ' therefore prices at 0 rather than raising.
        Dim tg As TabelaEscalaoPreco = DB.Select.From(TabelaEscalaoPreco.Schema).Where(TabelaEscalaoPreco.Columns.FK_Projecto).IsEqualTo(idProjecto).And(TabelaEscalaoPreco.Columns.Escalao).IsEqualTo(escalao).ExecuteSingle(Of TabelaEscalaoPreco)
        If tg Is Nothing Then Return 0
        If (tg.PK_TabelaEscalaoPreco = 0) Then Return 0
        Return tg.Valor
    End Function

    ''' <summary>
    ''' Finds the trainee by process number and returns the domain Formando only when a
    ''' FormandoEmAccao link ties them to an action of the project. Otherwise it returns Nothing.
    ''' </summary>
    Public Function CheckAlunoDoProjecto(Processo As Integer, Pk_Projecto As Integer) As Domain.DAL.Formando
        Dim Formando As New Formando(Formando.Columns.Processo, Processo)

        Dim ListaAcc As New AccaoCollection
        ListaAcc = New AccaoCollection().Where(Accao.Columns.Fk_Projecto, Pk_Projecto).Load
        Dim listaFkAcc As IEnumerable(Of Integer) = ListaAcc.Distinct(Of Integer)(Accao.Columns.Pk_Accao)

        Dim listaFEA As FormandoEmAccaoCollection = DB.Select.From(FormandoEmAccao.Schema).Where(FormandoEmAccao.Columns.Fk_Formando).IsEqualTo(Formando.Pk_FormandoFSE).And(FormandoEmAccao.Columns.Fk_Accao).In(listaFkAcc).ExecuteAsCollection(Of FormandoEmAccaoCollection)
        ' Count > 0 is the membership test. The trainee is then fetched again through the factory
        ' so the domain type, not the DAL record, is returned.
        If listaFEA.Count > 0 Then
            Return Domain.Factorys.FormandoFactory.GetById(Formando.Pk_FormandoFSE)
        End If

        Return Nothing
    End Function
#Region "Save Documentos Todos"

    ''' <summary>
    ''' Saves one lodging document: the general Documento first, then the
    ''' DocumentoFormandoAlojamento that ties it to the trainee. A key matching an existing row
    ''' edits that row, and 0 creates a new one, separately for Pk_Documento and
    ''' Pk_DocumentoFormando.
    ''' </summary>
    Public Function SaveDocumentoFormandoAlojamento(Pk_Documento As Integer, Pk_DocumentoFormando As Integer, Fk_Aluno As Integer, Fk_Rubrica As Integer,
                                         Fk_Projecto As Integer, Fk_MEFF As Integer, DataInicio As String, DataFim As String, Total As Double, NIF As String, docEncargo As ContabilidadeDAL.DALDTOs.DTOEncargo, info As InfoComplementarDocGeral) As Documento
        ' Declared before the Try so the Return after it can hand back the saved record. Callers
        ' read the new Pk_Documento from it.
        Dim DocumentoGeral As New Documento(Pk_Documento)
        Try
            Dim rc As New RubricaEstruturaCustos(Fk_Rubrica)

            ' With an encargo, Numero_RDF fills all three document numbers and Data_RDF fills both
            ' the general and expense dates. FK_RDF stores PK_Encargo on the document.
            If docEncargo IsNot Nothing AndAlso docEncargo IsNot Nothing Then
                DocumentoGeral.NumeroDocGeral = docEncargo.Numero_RDF
                DocumentoGeral.NumeroDocDespesa = docEncargo.Numero_RDF

                DocumentoGeral.NumeroDocPagamento = docEncargo.Numero_RDF
                DocumentoGeral.DataDocGeral = docEncargo.Data_RDF
                DocumentoGeral.FK_RDF = docEncargo.PK_Encargo
                DocumentoGeral.DataDocDespesa = docEncargo.Data_RDF

            Else
                ' Without an encargo, both dates are marked as having no value rather than being
                ' left at a default date.
                DocumentoGeral.DataDocGeralHasValue = False
                DocumentoGeral.DataDocDespesaHasValue = False
            End If

            ' When info is given, its DataLancamento year is used even if that date is unset, so
            ' an unset DataLancamento yields year 1. Without info, the year of DataDocGeral as set
            ' above is used.
            Dim Ano = If(info Is Nothing, DocumentoGeral.DataDocGeral.Year, info.DataLancamento.Year)
            DocumentoGeral.NumeroContaContabGeral = ProjectosServices.GetClassificacaoEconomica(TipoDocumento.Material, Fk_Projecto, Ano)

            ' The payment date starts empty, and only info.DataDocPagamento can give it a value.
            DocumentoGeral.DataDocPagamentoHasValue = False

            DocumentoGeral.NIPCFornecedor = NIF

            DocumentoGeral.Fk_MEFF = Fk_MEFF
            DocumentoGeral.Fk_SubRubrica = Fk_Rubrica
            DocumentoGeral.Fk_Projecto = Fk_Projecto
            ' TaxaImputacao "100" goes with ValorImputado equal to ValorDocumento, so the whole
            ' amount is charged. A Total of 80 gives ValorDocumento 80 and ValorImputado 80.
            DocumentoGeral.TaxaImputacao = "100"
            DocumentoGeral.ValorDocumento = Total
            DocumentoGeral.ValorImputado = Total
            DocumentoGeral.DescricaoDespesa = rc.Designacao
            ' Every save in this class writes TipoDocDespesa 6 and TipoDocPagamento 3. Of the two,
            ' only the payment type can be changed, through info.
            DocumentoGeral.TipoDocDespesa = 6
            DocumentoGeral.TipoDocPagamento = 3
            ' The overrides run after the encargo values, so info wins. With Numero_RDF 12 and
            ' info.NDocDespesa "A7", NumeroDocGeral and NumeroDocPagamento stay 12 while
            ' NumeroDocDespesa becomes "A7".
            If info IsNot Nothing Then
                If Not String.IsNullOrEmpty(info.NDocRDF) Then DocumentoGeral.NumeroDocGeral = info.NDocRDF
                If Not String.IsNullOrEmpty(info.NDocDespesa) Then DocumentoGeral.NumeroDocDespesa = info.NDocDespesa
                If Not String.IsNullOrEmpty(info.NDocPagamento) Then DocumentoGeral.NumeroDocPagamento = info.NDocPagamento
                ' Comparing an Integer with Nothing compares it with 0. So info.TipoDocPagamento 0
                ' keeps 3, and 2 replaces it.
                If info.TipoDocPagamento <> Nothing Then DocumentoGeral.TipoDocPagamento = info.TipoDocPagamento
                ' IsDate is always True for a Date argument, so the year test does the work. An
                ' unset Date (year 1) and the New Date(1900, 1, 1) placeholder used elsewhere in
                ' this class both fail it and leave the default in place.
                If IsDate(info.DataLancamento) AndAlso info.DataLancamento.Year > 1900 Then DocumentoGeral.DataDocGeral = info.DataLancamento
                If IsDate(info.DataDocDespesa) AndAlso info.DataDocDespesa.Year > 1900 Then DocumentoGeral.DataDocDespesa = info.DataDocDespesa
                If IsDate(info.DataDocPagamento) AndAlso info.DataDocPagamento.Year > 1900 Then DocumentoGeral.DataDocPagamento = info.DataDocPagamento
            End If

            ' The Documento must be saved before the child record, because the child takes its
            ' Fk_Documento from the Pk_Documento that Save assigns to a new row.
            DocumentoGeral.Save()

            ' Loaded by Pk_DocumentoFormando, so an edit keeps the same lodging row and repoints
            ' it at the Documento saved above.
            Dim DocumentoFormandoAlojamento As New DocumentoFormandoAlojamento(Pk_DocumentoFormando)
            DocumentoFormandoAlojamento.Fk_Documento = DocumentoGeral.Pk_Documento
            DocumentoFormandoAlojamento.Fk_Formando = Fk_Aluno

            DocumentoFormandoAlojamento.Total = Total
            DocumentoFormandoAlojamento.DataInicio = DataInicio
            DocumentoFormandoAlojamento.DataFim = DataFim
            DocumentoFormandoAlojamento.Save()
        Catch ex As Exception
            ' Any failure in either save zeroes the encargo values. Throw then rethrows the same
            ' exception with its original stack trace, so callers still see the error.
            AnulaEncargo(docEncargo)
            Throw
        End Try
        Return DocumentoGeral
    End Function

    ''' <summary>
    ''' Puts the values of the document's expense record to zero in the accounting, when the
    ''' document has one.
    ''' </summary>
    Private Sub AnulaEncargo(docEncargo As ContabilidadeDAL.DALDTOs.DTOEncargo)
        ' A Nothing encargo does nothing, so the Catch blocks can call this whether or not a
        ' DTOEncargo was passed. The encargo's Data_RDF is passed along with its key.
        If docEncargo IsNot Nothing Then
            Dim es As New ContabilidadeDAL.DAL.FSEService
            es.MeteValoresA0(docEncargo.PK_Encargo, docEncargo.Data_RDF)
        End If
    End Sub

    ''' <summary>
    ''' Transport form of the single save. The document value is the sum of the three transport
    ''' amounts, and the child row keeps each amount and the route separately.
    ''' </summary>
    Public Function SaveDocumentoFormandoTransportes(Pk_Documento As Integer, Pk_DocumentoFormando As Integer, Fk_Aluno As Integer, Fk_Rubrica As Integer,
                                         Fk_Projecto As Integer, Fk_MEFF As Integer, ValueBilhetes As Double, ValuePasse As Double, ValueSubsidio As Double,
                                         DataInicio As String, DataFim As String, Percurso As String, NIF As String, docEncargo As ContabilidadeDAL.DALDTOs.DTOEncargo, info As InfoComplementarDocGeral) As Documento
        Dim DocumentoGeral As New Documento(Pk_Documento)

        Try
            Dim rc As New RubricaEstruturaCustos(Fk_Rubrica)

            If docEncargo IsNot Nothing AndAlso docEncargo IsNot Nothing Then
                DocumentoGeral.NumeroDocGeral = docEncargo.Numero_RDF
                DocumentoGeral.NumeroDocDespesa = docEncargo.Numero_RDF

                DocumentoGeral.NumeroDocPagamento = docEncargo.Numero_RDF
                DocumentoGeral.DataDocGeral = docEncargo.Data_RDF
                DocumentoGeral.FK_RDF = docEncargo.PK_Encargo
                DocumentoGeral.DataDocDespesa = docEncargo.Data_RDF
            Else
                DocumentoGeral.DataDocGeralHasValue = False
                DocumentoGeral.DataDocDespesaHasValue = False
            End If

            Dim Ano = If(info Is Nothing, DocumentoGeral.DataDocGeral.Year, info.DataLancamento.Year)
            DocumentoGeral.NumeroContaContabGeral = ProjectosServices.GetClassificacaoEconomica(TipoDocumento.Material, Fk_Projecto, Ano)

            DocumentoGeral.DataDocPagamentoHasValue = False

            DocumentoGeral.NIPCFornecedor = NIF

            DocumentoGeral.Fk_MEFF = Fk_MEFF
            DocumentoGeral.Fk_SubRubrica = Fk_Rubrica
            DocumentoGeral.Fk_Projecto = Fk_Projecto
            DocumentoGeral.TaxaImputacao = "100"

            ' For example, ValuePasse 30, ValueBilhetes 12.5 and ValueSubsidio 7.5 give 50, which
            ' is written to both ValorDocumento and ValorImputado.
            Dim valDocumento = ValuePasse + ValueBilhetes + ValueSubsidio
            DocumentoGeral.ValorDocumento = valDocumento
            DocumentoGeral.ValorImputado = valDocumento
            DocumentoGeral.DescricaoDespesa = rc.Designacao
            DocumentoGeral.TipoDocDespesa = 6
            DocumentoGeral.TipoDocPagamento = 3
            If info IsNot Nothing Then
                If Not String.IsNullOrEmpty(info.NDocRDF) Then DocumentoGeral.NumeroDocGeral = info.NDocRDF
                If Not String.IsNullOrEmpty(info.NDocDespesa) Then DocumentoGeral.NumeroDocDespesa = info.NDocDespesa
                If Not String.IsNullOrEmpty(info.NDocPagamento) Then DocumentoGeral.NumeroDocPagamento = info.NDocPagamento
                If info.TipoDocPagamento <> Nothing Then DocumentoGeral.TipoDocPagamento = info.TipoDocPagamento
                If IsDate(info.DataLancamento) AndAlso info.DataLancamento.Year > 1900 Then DocumentoGeral.DataDocGeral = info.DataLancamento
                If IsDate(info.DataDocDespesa) AndAlso info.DataDocDespesa.Year > 1900 Then DocumentoGeral.DataDocDespesa = info.DataDocDespesa
                If IsDate(info.DataDocPagamento) AndAlso info.DataDocPagamento.Year > 1900 Then DocumentoGeral.DataDocPagamento = info.DataDocPagamento
            End If
            DocumentoGeral.Save()

            ' The child keeps the three parts, and they add up to the Documento value written
            ' above.
            Dim DocumentoFormandoTransportes As New DocumentoFormandoTransportes(Pk_DocumentoFormando)
            DocumentoFormandoTransportes.Fk_Documento = DocumentoGeral.Pk_Documento
            DocumentoFormandoTransportes.Fk_Formando = Fk_Aluno
            DocumentoFormandoTransportes.Bilhetes = ValueBilhetes
            DocumentoFormandoTransportes.Passe = ValuePasse
            DocumentoFormandoTransportes.Subsidio = ValueSubsidio
            DocumentoFormandoTransportes.DataInicio = DataInicio
            DocumentoFormandoTransportes.DataFim = DataFim
            DocumentoFormandoTransportes.Percurso = Percurso
            DocumentoFormandoTransportes.Save()
        Catch ex As Exception
            ' Same failure path as the other single saves: the encargo is zeroed and the exception
            ' is rethrown.
            AnulaEncargo(docEncargo)
            Throw
        End Try
        Return DocumentoGeral
    End Function

    ''' <summary>
    ''' Meal form of the single save. The value is NDias × ValorUnitario, and the dates in
    ''' DTDatasRefeicoes replace any dates already stored for the meal record.
    ''' </summary>
    Public Function SaveDocumentoFormandoAlimentacao(Pk_Documento As Integer, Pk_DocumentoFormando As Integer, Fk_Aluno As Integer, Fk_Rubrica As Integer,
                                         Fk_Projecto As Integer, Fk_MEFF As Integer, DataInicio As String, DataFim As String, DTDatasRefeicoes As DataTable,
                                         NDias As Integer, ValorUnitario As Double, NIF As String, docEncargo As ContabilidadeDAL.DALDTOs.DTOEncargo, info As InfoComplementarDocGeral) As Documento
        ' Computed before the Try. For example, 20 days at 4.5 gives 90.
        Dim total As Double = NDias * ValorUnitario
        Dim DocumentoGeral As New Documento(Pk_Documento)
        Try
            Dim rc As New RubricaEstruturaCustos(Fk_Rubrica)

            If docEncargo IsNot Nothing AndAlso docEncargo IsNot Nothing Then
                DocumentoGeral.NumeroDocGeral = docEncargo.Numero_RDF
                DocumentoGeral.NumeroDocDespesa = docEncargo.Numero_RDF

                DocumentoGeral.NumeroDocPagamento = docEncargo.Numero_RDF
                DocumentoGeral.DataDocGeral = docEncargo.Data_RDF
                DocumentoGeral.FK_RDF = docEncargo.PK_Encargo

                DocumentoGeral.DataDocDespesa = docEncargo.Data_RDF
            Else
                DocumentoGeral.DataDocGeralHasValue = False
                DocumentoGeral.DataDocDespesaHasValue = False
            End If

            Dim Ano = If(info Is Nothing, DocumentoGeral.DataDocGeral.Year, info.DataLancamento.Year)
            DocumentoGeral.NumeroContaContabGeral = ProjectosServices.GetClassificacaoEconomica(TipoDocumento.Material, Fk_Projecto, Ano)

            DocumentoGeral.DataDocPagamentoHasValue = False

            DocumentoGeral.NIPCFornecedor = NIF

            DocumentoGeral.Fk_MEFF = Fk_MEFF
            DocumentoGeral.Fk_SubRubrica = Fk_Rubrica
            DocumentoGeral.Fk_Projecto = Fk_Projecto
            DocumentoGeral.TaxaImputacao = "100"
            DocumentoGeral.ValorDocumento = total
            DocumentoGeral.ValorImputado = total
            DocumentoGeral.DescricaoDespesa = rc.Designacao
            DocumentoGeral.TipoDocDespesa = 6
            DocumentoGeral.TipoDocPagamento = 3

            If info IsNot Nothing Then
                If Not String.IsNullOrEmpty(info.NDocRDF) Then DocumentoGeral.NumeroDocGeral = info.NDocRDF
                If Not String.IsNullOrEmpty(info.NDocDespesa) Then DocumentoGeral.NumeroDocDespesa = info.NDocDespesa
                If Not String.IsNullOrEmpty(info.NDocPagamento) Then DocumentoGeral.NumeroDocPagamento = info.NDocPagamento
                If info.TipoDocPagamento <> Nothing Then DocumentoGeral.TipoDocPagamento = info.TipoDocPagamento
                If IsDate(info.DataLancamento) AndAlso info.DataLancamento.Year > 1900 Then DocumentoGeral.DataDocGeral = info.DataLancamento
                If IsDate(info.DataDocDespesa) AndAlso info.DataDocDespesa.Year > 1900 Then DocumentoGeral.DataDocDespesa = info.DataDocDespesa
                If IsDate(info.DataDocPagamento) AndAlso info.DataDocPagamento.Year > 1900 Then DocumentoGeral.DataDocPagamento = info.DataDocPagamento
            End If

            DocumentoGeral.Save()

            Dim DocumentoFormandoAlimentacao As New DocumentoFormandoAlimentacao(Pk_DocumentoFormando)
            DocumentoFormandoAlimentacao.Fk_Documento = DocumentoGeral.Pk_Documento
            DocumentoFormandoAlimentacao.Fk_Formando = Fk_Aluno
            DocumentoFormandoAlimentacao.DataInicio = DataInicio
            DocumentoFormandoAlimentacao.DataFim = DataFim
            DocumentoFormandoAlimentacao.NDias = NDias
            DocumentoFormandoAlimentacao.ValorUnitario = ValorUnitario
            DocumentoFormandoAlimentacao.Save()

            ' Removes the meal dates already stored under this meal record, so the loop below
            ' rebuilds the full set instead of adding to it.
            If Not DocumentoFormandoAlimentacao.IsNew Then
                DataRefeicaoDocumento.Delete(DataRefeicaoDocumento.Columns.Fk_DocumentoFormandoAlimentacao, DocumentoFormandoAlimentacao.Pk_DocumentoFormandoAlimentacao)
            End If

            ' Each row's "Data" column is read as text, and only values IsDate accepts are kept.
            ' Rows with an empty or non-date value are dropped without error, and all kept dates
            ' are written in one BatchSave.
            Dim dd As New DataRefeicaoDocumentoCollection
            For Each r As DataRow In DTDatasRefeicoes.Rows
                Dim drd As New DataRefeicaoDocumento
                drd.Fk_DocumentoFormandoAlimentacao = DocumentoFormandoAlimentacao.Pk_DocumentoFormandoAlimentacao
                drd.Data = MilaLia.Core.Extensions.Data.DataRows.Try(Of String)(r, "Data", "")
                If IsDate(drd.Data) Then dd.Add(drd)
            Next
            dd.BatchSave()
        Catch ex As Exception
            AnulaEncargo(docEncargo)
            Throw
        End Try
        Return DocumentoGeral
    End Function
    ''' <summary>
    ''' Grant form of the single save. Valor is written as the document value as given, while IAS,
    ''' NHorasDia and NHorasFormacao are stored only on the DocumentoFormandoBolsa row and take no
    ''' part in that value.
    ''' </summary>
    Public Function SaveDocumentoFormandoBolsa(Pk_Documento As Integer, Pk_DocumentoFormando As Integer, Fk_Aluno As Integer, Fk_Rubrica As Integer,
                                         Fk_Projecto As Integer, Fk_MEFF As Integer, DataInicio As String, DataFim As String, IAS As Double, NHorasDia As Double,
                                         NHorasFormacao As Double, Valor As Double, NIF As String, docEncargo As ContabilidadeDAL.DALDTOs.DTOEncargo, info As InfoComplementarDocGeral) As Documento
        Dim DocumentoGeral As New Documento(Pk_Documento)
        Try
            Dim rc As New RubricaEstruturaCustos(Fk_Rubrica)

            If docEncargo IsNot Nothing Then
                DocumentoGeral.NumeroDocGeral = docEncargo.Numero_RDF
            End If
            If docEncargo IsNot Nothing AndAlso docEncargo IsNot Nothing Then
                DocumentoGeral.NumeroDocGeral = docEncargo.Numero_RDF
                DocumentoGeral.NumeroDocDespesa = docEncargo.Numero_RDF
                DocumentoGeral.NumeroDocPagamento = docEncargo.Numero_RDF
                DocumentoGeral.DataDocGeral = docEncargo.Data_RDF
                DocumentoGeral.FK_RDF = docEncargo.PK_Encargo
                DocumentoGeral.DataDocDespesa = docEncargo.Data_RDF
            Else
                DocumentoGeral.DataDocGeralHasValue = False
                DocumentoGeral.DataDocDespesaHasValue = False
            End If

            Dim Ano = If(info Is Nothing, DocumentoGeral.DataDocGeral.Year, info.DataLancamento.Year)
            DocumentoGeral.NumeroContaContabGeral = ProjectosServices.GetClassificacaoEconomica(TipoDocumento.Material, Fk_Projecto, Ano)

            DocumentoGeral.DataDocPagamentoHasValue = False
            DocumentoGeral.NIPCFornecedor = NIF
            DocumentoGeral.Fk_MEFF = Fk_MEFF
            DocumentoGeral.Fk_SubRubrica = Fk_Rubrica
            DocumentoGeral.Fk_Projecto = Fk_Projecto
            DocumentoGeral.TaxaImputacao = "100"
            DocumentoGeral.ValorDocumento = Valor
            DocumentoGeral.ValorImputado = Valor
            DocumentoGeral.DescricaoDespesa = rc.Designacao
            DocumentoGeral.TipoDocDespesa = 6
            DocumentoGeral.TipoDocPagamento = 3
            If info IsNot Nothing Then
                If Not String.IsNullOrEmpty(info.NDocRDF) Then DocumentoGeral.NumeroDocGeral = info.NDocRDF
                If Not String.IsNullOrEmpty(info.NDocDespesa) Then DocumentoGeral.NumeroDocDespesa = info.NDocDespesa
                If Not String.IsNullOrEmpty(info.NDocPagamento) Then DocumentoGeral.NumeroDocPagamento = info.NDocPagamento
                If info.TipoDocPagamento <> Nothing Then DocumentoGeral.TipoDocPagamento = info.TipoDocPagamento
                If IsDate(info.DataLancamento) AndAlso info.DataLancamento.Year > 1900 Then DocumentoGeral.DataDocGeral = info.DataLancamento
                If IsDate(info.DataDocDespesa) AndAlso info.DataDocDespesa.Year > 1900 Then DocumentoGeral.DataDocDespesa = info.DataDocDespesa
                If IsDate(info.DataDocPagamento) AndAlso info.DataDocPagamento.Year > 1900 Then DocumentoGeral.DataDocPagamento = info.DataDocPagamento
            End If
            DocumentoGeral.Save()

            ' Keyed by Pk_DocumentoFormando like the other single saves. Valor is stored only on
            ' the Documento, not on this row.
            Dim DocumentoFormandoBolsa As New DocumentoFormandoBolsa(Pk_DocumentoFormando)
            DocumentoFormandoBolsa.Fk_Documento = DocumentoGeral.Pk_Documento
            DocumentoFormandoBolsa.Fk_Formando = Fk_Aluno

            DocumentoFormandoBolsa.DataInicio = DataInicio
            DocumentoFormandoBolsa.DataFim = DataFim
            DocumentoFormandoBolsa.IAS = IAS
            DocumentoFormandoBolsa.NumHorasDia = NHorasDia
            DocumentoFormandoBolsa.NumHorasFormacao = NHorasFormacao
            DocumentoFormandoBolsa.Save()
        Catch ex As Exception
            AnulaEncargo(docEncargo)
            Throw
        End Try
        Return DocumentoGeral
    End Function

    ''' <summary>
    ''' Study-material form of the single save. Total is written both to the Documento and to the
    ''' DocumentoFormandoMaterialEstudo row.
    ''' </summary>
    Public Function SaveDocumentoFormandoMaterialDeEstudo(Pk_Documento As Integer, Pk_DocumentoFormando As Integer, Fk_Aluno As Integer, Fk_Rubrica As Integer,
                                        Fk_Projecto As Integer, Fk_MEFF As Integer, DataInicio As String, DataFim As String, Total As Double, NIF As String, docEncargo As ContabilidadeDAL.DALDTOs.DTOEncargo, info As InfoComplementarDocGeral) As Documento
        Dim DocumentoGeral As New Documento(Pk_Documento)
        Try
            Dim rc As New RubricaEstruturaCustos(Fk_Rubrica)

            If docEncargo IsNot Nothing AndAlso docEncargo IsNot Nothing Then
                DocumentoGeral.NumeroDocGeral = docEncargo.Numero_RDF
                DocumentoGeral.NumeroDocDespesa = docEncargo.Numero_RDF
                DocumentoGeral.NumeroDocPagamento = docEncargo.Numero_RDF
                DocumentoGeral.DataDocGeral = docEncargo.Data_RDF
                DocumentoGeral.FK_RDF = docEncargo.PK_Encargo
                DocumentoGeral.DataDocDespesa = docEncargo.Data_RDF
            Else
                DocumentoGeral.DataDocGeralHasValue = False
                DocumentoGeral.DataDocDespesaHasValue = False
            End If

            Dim Ano = If(info Is Nothing, DocumentoGeral.DataDocGeral.Year, info.DataLancamento.Year)
            DocumentoGeral.NumeroContaContabGeral = ProjectosServices.GetClassificacaoEconomica(TipoDocumento.Material, Fk_Projecto, Ano)

            DocumentoGeral.DataDocPagamentoHasValue = False

            DocumentoGeral.NIPCFornecedor = NIF

            DocumentoGeral.Fk_MEFF = Fk_MEFF
            DocumentoGeral.Fk_SubRubrica = Fk_Rubrica
            DocumentoGeral.Fk_Projecto = Fk_Projecto
            DocumentoGeral.TaxaImputacao = "100"
            DocumentoGeral.ValorDocumento = Total
            DocumentoGeral.ValorImputado = Total
            DocumentoGeral.DescricaoDespesa = rc.Designacao
            DocumentoGeral.TipoDocDespesa = 6
            DocumentoGeral.TipoDocPagamento = 3

            If info IsNot Nothing Then
                If Not String.IsNullOrEmpty(info.NDocRDF) Then DocumentoGeral.NumeroDocGeral = info.NDocRDF
                If Not String.IsNullOrEmpty(info.NDocDespesa) Then DocumentoGeral.NumeroDocDespesa = info.NDocDespesa
                If Not String.IsNullOrEmpty(info.NDocPagamento) Then DocumentoGeral.NumeroDocPagamento = info.NDocPagamento
                If info.TipoDocPagamento <> Nothing Then DocumentoGeral.TipoDocPagamento = info.TipoDocPagamento
                If IsDate(info.DataLancamento) AndAlso info.DataLancamento.Year > 1900 Then DocumentoGeral.DataDocGeral = info.DataLancamento
                If IsDate(info.DataDocDespesa) AndAlso info.DataDocDespesa.Year > 1900 Then DocumentoGeral.DataDocDespesa = info.DataDocDespesa
                If IsDate(info.DataDocPagamento) AndAlso info.DataDocPagamento.Year > 1900 Then DocumentoGeral.DataDocPagamento = info.DataDocPagamento
            End If
            DocumentoGeral.Save()
            ' Same save order as the other single saves: the child is filled only after
            ' Documento.Save has produced its key.
            Dim DocumentoFormandoMaterialEstudo As New DocumentoFormandoMaterialEstudo(Pk_DocumentoFormando)
            DocumentoFormandoMaterialEstudo.Fk_Documento = DocumentoGeral.Pk_Documento
            DocumentoFormandoMaterialEstudo.Fk_Formando = Fk_Aluno
            DocumentoFormandoMaterialEstudo.Total = Total
            DocumentoFormandoMaterialEstudo.DataInicio = DataInicio
            DocumentoFormandoMaterialEstudo.DataFim = DataFim
            DocumentoFormandoMaterialEstudo.Save()
        Catch ex As Exception
            AnulaEncargo(docEncargo)
            Throw
        End Try
        Return DocumentoGeral
    End Function

    ''' <summary>
    ''' Form for DocumentoFormandoOutro. It differs from SaveDocumentoFormandoMaterialDeEstudo only
    ''' in the classification type passed below and in the child table.
    ''' </summary>
    Public Function SaveDocumentoFormandoOutros(Pk_Documento As Integer, Pk_DocumentoFormando As Integer, Fk_Aluno As Integer, Fk_Rubrica As Integer,
                                        Fk_Projecto As Integer, Fk_MEFF As Integer, DataInicio As String, DataFim As String, Total As Double, NIF As String, docEncargo As ContabilidadeDAL.DALDTOs.DTOEncargo, info As InfoComplementarDocGeral) As Documento
        Dim DocumentoGeral As New Documento(Pk_Documento)
        Try
            Dim rc As New RubricaEstruturaCustos(Fk_Rubrica)

            If docEncargo IsNot Nothing AndAlso docEncargo IsNot Nothing Then
                DocumentoGeral.NumeroDocGeral = docEncargo.Numero_RDF
                DocumentoGeral.NumeroDocDespesa = docEncargo.Numero_RDF
                DocumentoGeral.NumeroDocPagamento = docEncargo.Numero_RDF
                DocumentoGeral.DataDocGeral = docEncargo.Data_RDF
                DocumentoGeral.FK_RDF = docEncargo.PK_Encargo
                DocumentoGeral.DataDocDespesa = docEncargo.Data_RDF
            Else
                DocumentoGeral.DataDocGeralHasValue = False
                DocumentoGeral.DataDocDespesaHasValue = False
            End If

            Dim Ano = If(info Is Nothing, DocumentoGeral.DataDocGeral.Year, info.DataLancamento.Year)
            ' The account classification here is requested for TipoDocumento.OutrosEncargos, while
            ' the other single saves request TipoDocumento.Material.
            DocumentoGeral.NumeroContaContabGeral = ProjectosServices.GetClassificacaoEconomica(TipoDocumento.OutrosEncargos, Fk_Projecto, Ano)

            DocumentoGeral.DataDocPagamentoHasValue = False


            DocumentoGeral.NIPCFornecedor = NIF

            DocumentoGeral.Fk_MEFF = Fk_MEFF
            DocumentoGeral.Fk_SubRubrica = Fk_Rubrica
            DocumentoGeral.Fk_Projecto = Fk_Projecto
            DocumentoGeral.TaxaImputacao = "100"
            DocumentoGeral.ValorDocumento = Total
            DocumentoGeral.ValorImputado = Total
            DocumentoGeral.DescricaoDespesa = rc.Designacao
            DocumentoGeral.TipoDocDespesa = 6
            DocumentoGeral.TipoDocPagamento = 3

            If info IsNot Nothing Then
                If Not String.IsNullOrEmpty(info.NDocRDF) Then DocumentoGeral.NumeroDocGeral = info.NDocRDF
                If Not String.IsNullOrEmpty(info.NDocDespesa) Then DocumentoGeral.NumeroDocDespesa = info.NDocDespesa
                If Not String.IsNullOrEmpty(info.NDocPagamento) Then DocumentoGeral.NumeroDocPagamento = info.NDocPagamento
                If info.TipoDocPagamento <> Nothing Then DocumentoGeral.TipoDocPagamento = info.TipoDocPagamento
                If IsDate(info.DataLancamento) AndAlso info.DataLancamento.Year > 1900 Then DocumentoGeral.DataDocGeral = info.DataLancamento
                If IsDate(info.DataDocDespesa) AndAlso info.DataDocDespesa.Year > 1900 Then DocumentoGeral.DataDocDespesa = info.DataDocDespesa
                If IsDate(info.DataDocPagamento) AndAlso info.DataDocPagamento.Year > 1900 Then DocumentoGeral.DataDocPagamento = info.DataDocPagamento
            End If
            DocumentoGeral.Save()
            Dim DocumentoFormandoOutro As New DocumentoFormandoOutro(Pk_DocumentoFormando)
            DocumentoFormandoOutro.Fk_Documento = DocumentoGeral.Pk_Documento
            DocumentoFormandoOutro.Fk_Formando = Fk_Aluno
            DocumentoFormandoOutro.Total = Total
            DocumentoFormandoOutro.DataInicio = DataInicio
            DocumentoFormandoOutro.DataFim = DataFim
            DocumentoFormandoOutro.Save()
        Catch ex As Exception
            AnulaEncargo(docEncargo)
            Throw
        End Try
        Return DocumentoGeral
    End Function


#End Region

#Region "Save Documentos Especie"

    ''' <summary>
    ''' Saves, per row of DT, a Documento, a lodging record and an in-kind lodging record, all for
    ''' the same period. Each row has its own Try, so a failing row goes to AnulaEncargo and the
    ''' loop moves on.
    ''' </summary>
    Public Function SaveDocumentoAlojamentoEspecie(Fk_Rubrica As Integer, Fk_Projecto As Integer, Fk_MEFF As Integer, DT As DataTable, docEncargo As ContabilidadeDAL.DALDTOs.DTOEncargo, ValorTotal As Double, DataInicio As String, DataFim As String, Especie As Boolean, TotalTotal As Double, NDoc As String, info As InfoComplementarDocGeral) As List(Of Integer)
        ' Unlike the single saves, each row always creates a new Documento and takes the NIF from
        ' the trainee in that row.
        Dim Ldocs As New List(Of Integer)
        For Each r As DataRow In DT.Rows
            Try
                Dim DocumentoGeral As New Documento
                Dim rc As New RubricaEstruturaCustos(Fk_Rubrica)

                Dim Fk_Aluno As Integer = MilaLia.Core.Extensions.Data.DataRows.Try(r, "Pk_Aluno", 0)

                ' Total is read with the row indexer, so a table without a "Total" column fails
                ' every row and sends each one to the Catch.
                Dim Total As Double = UtilService.CDouble(r("Total"))
                ' An encargo whose Numero_RDF is 0 counts as no encargo. The row then gets NDoc
                ' for all three numbers, no FK_RDF and empty general and expense dates.
                If docEncargo IsNot Nothing AndAlso docEncargo.Numero_RDF <> 0 Then
                    DocumentoGeral.NumeroDocGeral = docEncargo.Numero_RDF
                    DocumentoGeral.NumeroDocDespesa = docEncargo.Numero_RDF
                    DocumentoGeral.NumeroDocPagamento = docEncargo.Numero_RDF
                    DocumentoGeral.DataDocGeral = docEncargo.Data_RDF
                    DocumentoGeral.FK_RDF = docEncargo.PK_Encargo
                    DocumentoGeral.DataDocDespesa = docEncargo.Data_RDF
                Else
                    DocumentoGeral.DataDocGeralHasValue = False
                    DocumentoGeral.DataDocDespesaHasValue = False
                    DocumentoGeral.NumeroDocGeral = NDoc
                    DocumentoGeral.NumeroDocDespesa = NDoc
                    DocumentoGeral.NumeroDocPagamento = NDoc
                End If

                DocumentoGeral.DataDocPagamentoHasValue = False

                DocumentoGeral.Fk_MEFF = Fk_MEFF
                DocumentoGeral.Fk_SubRubrica = Fk_Rubrica
                DocumentoGeral.Fk_Projecto = Fk_Projecto
                DocumentoGeral.TaxaImputacao = "100"
                DocumentoGeral.ValorDocumento = Total
                DocumentoGeral.ValorImputado = Total
                DocumentoGeral.DescricaoDespesa = rc.Designacao

                Dim Ano = If(info Is Nothing, DocumentoGeral.DataDocGeral.Year, info.DataLancamento.Year)
                DocumentoGeral.NumeroContaContabGeral = ProjectosServices.GetClassificacaoEconomica(TipoDocumento.Material, Fk_Projecto, Ano)

                DocumentoGeral.TipoDocDespesa = 6
                DocumentoGeral.TipoDocPagamento = 3

                DocumentoGeral.NIPCFornecedor = GetNIFDoAlunoFornecedor(Fk_Aluno)
                If info IsNot Nothing Then
                    If Not String.IsNullOrEmpty(info.NDocRDF) Then DocumentoGeral.NumeroDocGeral = info.NDocRDF
                    If Not String.IsNullOrEmpty(info.NDocDespesa) Then DocumentoGeral.NumeroDocDespesa = info.NDocDespesa
                    If Not String.IsNullOrEmpty(info.NDocPagamento) Then DocumentoGeral.NumeroDocPagamento = info.NDocPagamento
                    If info.TipoDocPagamento <> Nothing Then DocumentoGeral.TipoDocPagamento = info.TipoDocPagamento
                    If IsDate(info.DataLancamento) AndAlso info.DataLancamento.Year > 1900 Then DocumentoGeral.DataDocGeral = info.DataLancamento
                    If IsDate(info.DataDocDespesa) AndAlso info.DataDocDespesa.Year > 1900 Then DocumentoGeral.DataDocDespesa = info.DataDocDespesa
                    If IsDate(info.DataDocPagamento) AndAlso info.DataDocPagamento.Year > 1900 Then DocumentoGeral.DataDocPagamento = info.DataDocPagamento
                End If
                DocumentoGeral.Save()
                ' The key is added right after the Documento save. A row that fails later, in
                ' either child save, still has its Documento key in the returned list.
                Ldocs.Add(DocumentoGeral.Pk_Documento)

                Dim DocumentoFormandoAlojamento As New DocumentoFormandoAlojamento
                DocumentoFormandoAlojamento.Fk_Documento = DocumentoGeral.Pk_Documento
                DocumentoFormandoAlojamento.Fk_Formando = Fk_Aluno

                ' Especie True marks this lodging row as in-kind. The
                ' DocumentoFormandoAlojamentoEspecie below repeats the trainee, total and period
                ' and points at this row's key, so it must be saved after it.
                DocumentoFormandoAlojamento.Especie = True
                DocumentoFormandoAlojamento.Total = Total
                DocumentoFormandoAlojamento.DataInicio = DataInicio
                DocumentoFormandoAlojamento.DataFim = DataFim
                DocumentoFormandoAlojamento.Save()

                Dim DocAlojamentoEspecie As New DocumentoFormandoAlojamentoEspecie()
                DocAlojamentoEspecie.Fk_DocumentoFormandoAlojamento = DocumentoFormandoAlojamento.Pk_DocumentoFormandoAlojamento
                DocAlojamentoEspecie.Fk_Formando = Fk_Aluno
                DocAlojamentoEspecie.Total = Total
                DocAlojamentoEspecie.DataInicio = DataInicio
                DocAlojamentoEspecie.DataFim = DataFim
                DocAlojamentoEspecie.Save()

            Catch ex As Exception
                ' The Catch does not rethrow, and docEncargo is shared by every row, so each
                ' failing row calls MeteValoresA0 on that same encargo.
                AnulaEncargo(docEncargo)
            End Try
        Next
        Return Ldocs
    End Function

    ''' <summary>
    ''' Creates one in-kind transport document per row from its "ValorEspecie" value, and the
    ''' encargo is identified by idRDF. There is no Try, so the first failing row ends the call with
    ''' its exception and zeroes nothing.
    ''' </summary>
    Public Function SaveDocumentoTransportesTurmaEspecie(Fk_Rubrica As Integer, Fk_Projecto As Integer, Fk_MEFF As Integer, DT As DataTable, idRDF As Integer, ValorTotal As Double, DataInicio As String, DataFim As String, NDoc As String, temContab As Boolean, info As InfoComplementarDocGeral) As List(Of Integer)
        Dim Ldocs As New List(Of Integer)
        Dim DataRDF As DateTime = New DateTime()
        Dim NRDF As String = ""
        ' When temContab is True, the encargo's number and date are fetched once here and reused
        ' for every row. If idRDF is set but temContab is False, NRDF stays empty and DataRDF
        ' stays at DateTime's default, and the branch below still uses them and sets FK_RDF to
        ' idRDF.
        If idRDF <> 0 AndAlso temContab Then
            Dim f As New ContabilidadeDAL.DAL.FSEService
            Dim lstRDF As List(Of ContabilidadeDAL.DALDTOs.DTOEncargo) = f.GetDocumentosRDF(New List(Of Integer) From {idRDF})
            For Each rdf As ContabilidadeDAL.DALDTOs.DTOEncargo In lstRDF
                NRDF = rdf.Numero_RDF
                ' A Data_RDF that IsDate rejects becomes New Date(1900, 1, 1). If several encargos
                ' came back, the last one's number and date win.
                DataRDF = If(IsDate(rdf.Data_RDF), CDate(rdf.Data_RDF), New Date(1900, 1, 1))
            Next

        End If
        For Each r As DataRow In DT.Rows
            Dim Fk_Aluno As Integer = MilaLia.Core.Extensions.Data.DataRows.Try(r, "Pk_Aluno", 0)
            Dim Total As Double = UtilService.CDouble(r("ValorEspecie"))
            Dim DocumentoGeral As New Documento
            Dim rc As New RubricaEstruturaCustos(Fk_Rubrica)

            If idRDF <> 0 Then
                DocumentoGeral.NumeroDocGeral = NRDF
                DocumentoGeral.NumeroDocDespesa = NRDF
                DocumentoGeral.NumeroDocPagamento = NRDF
                DocumentoGeral.DataDocGeral = DataRDF
                DocumentoGeral.FK_RDF = idRDF
                DocumentoGeral.DataDocDespesa = DataRDF
            Else
                ' With no idRDF, today's date becomes both the general and expense date, so these
                ' rows never have empty dates, unlike the other especie saves.
                DocumentoGeral.DataDocGeral = Now.Date
                DocumentoGeral.DataDocDespesa = Now.Date

                DocumentoGeral.NumeroDocGeral = NDoc
                DocumentoGeral.NumeroDocDespesa = NDoc
                DocumentoGeral.NumeroDocPagamento = NDoc
            End If

            DocumentoGeral.DataDocPagamentoHasValue = False

            DocumentoGeral.Fk_MEFF = Fk_MEFF
            DocumentoGeral.Fk_SubRubrica = Fk_Rubrica
            DocumentoGeral.Fk_Projecto = Fk_Projecto
            DocumentoGeral.TaxaImputacao = "100"
            DocumentoGeral.ValorDocumento = Total
            DocumentoGeral.ValorImputado = Total
            DocumentoGeral.DescricaoDespesa = rc.Designacao
            ' DataDocGeral has been assigned in both branches by this point, so without info the
            ' year comes from whichever date the branch above set.
            Dim Ano = If(info Is Nothing, DocumentoGeral.DataDocGeral.Year, info.DataLancamento.Year)

            DocumentoGeral.NumeroContaContabGeral = ProjectosServices.GetClassificacaoEconomica(TipoDocumento.Material, Fk_Projecto, Ano)

            DocumentoGeral.NIPCFornecedor = GetNIFDoAlunoFornecedor(Fk_Aluno)

            DocumentoGeral.TipoDocDespesa = 6
            DocumentoGeral.TipoDocPagamento = 3
            If info IsNot Nothing Then
                If Not String.IsNullOrEmpty(info.NDocRDF) Then DocumentoGeral.NumeroDocGeral = info.NDocRDF
                If Not String.IsNullOrEmpty(info.NDocDespesa) Then DocumentoGeral.NumeroDocDespesa = info.NDocDespesa
                If Not String.IsNullOrEmpty(info.NDocPagamento) Then DocumentoGeral.NumeroDocPagamento = info.NDocPagamento
                If info.TipoDocPagamento <> Nothing Then DocumentoGeral.TipoDocPagamento = info.TipoDocPagamento
                If IsDate(info.DataLancamento) AndAlso info.DataLancamento.Year > 1900 Then DocumentoGeral.DataDocGeral = info.DataLancamento
                If IsDate(info.DataDocDespesa) AndAlso info.DataDocDespesa.Year > 1900 Then DocumentoGeral.DataDocDespesa = info.DataDocDespesa
                If IsDate(info.DataDocPagamento) AndAlso info.DataDocPagamento.Year > 1900 Then DocumentoGeral.DataDocPagamento = info.DataDocPagamento
            End If
            DocumentoGeral.Save()
            Ldocs.Add(DocumentoGeral.Pk_Documento)

            Dim DocumentoFormandoTransportes As New DocumentoFormandoTransportes
            DocumentoFormandoTransportes.Fk_Documento = DocumentoGeral.Pk_Documento
            DocumentoFormandoTransportes.Fk_Formando = Fk_Aluno

            ' The cash amounts are stored as 0 and the whole value goes to ValorEspecie. The same
            ' applies to the DocumentoFormandoTransporteEspecie row saved next, which needs this
            ' row's key.
            DocumentoFormandoTransportes.Bilhetes = 0
            DocumentoFormandoTransportes.Passe = 0
            DocumentoFormandoTransportes.Subsidio = 0
            DocumentoFormandoTransportes.ValorEspecie = Total


            DocumentoFormandoTransportes.DataFim = DataFim
            DocumentoFormandoTransportes.DataInicio = DataInicio
            DocumentoFormandoTransportes.Percurso = ""
            DocumentoFormandoTransportes.Save()

            Dim DocumentoFormandoTransporteEspecie As New DocumentoFormandoTransporteEspecie
            DocumentoFormandoTransporteEspecie.Fk_DocumentoFormandoTransporte = DocumentoFormandoTransportes.Pk_DocumentoFormandoTransportes
            DocumentoFormandoTransporteEspecie.Fk_Formando = Fk_Aluno

            DocumentoFormandoTransporteEspecie.Bilhetes = 0
            DocumentoFormandoTransporteEspecie.Passe = 0
            DocumentoFormandoTransporteEspecie.Subsidio = 0
            DocumentoFormandoTransporteEspecie.Percurso = ""
            DocumentoFormandoTransporteEspecie.ValorEspecie = Total

            DocumentoFormandoTransporteEspecie.Save()
        Next
        Return Ldocs
    End Function
    ''' <summary>
    ''' In-kind meal documents, one per row, each valued at "ValorRefeicao" × "NRefeicoes". The
    ''' row's "Escalao" goes on the DocumentoFormandoAlimentacaoEspecie record, while the main meal
    ''' record gets an empty Escalao. Meal dates from ListaDatasRefeicao are attached by trainee
    ''' process number.
    ''' </summary>
    Public Function SaveDocumentoAlimentacaoEspecie(Fk_Rubrica As Integer, Fk_Projecto As Integer, Fk_MEFF As Integer, DT As DataTable, docEncargo As ContabilidadeDAL.DALDTOs.DTOEncargo, ValorTotal As Double, DataInicio As String, DataFim As String, Especie As Boolean, NumRefeicoes As Integer, MediaValorSenha As Integer, ListaDatasRefeicao As List(Of DTO.DatasRefeicaoView), nDocumento As String, info As InfoComplementarDocGeral) As List(Of Integer)
        Dim Ldocs As New List(Of Integer)
        For Each r As DataRow In DT.Rows
            Try
                Dim Fk_Aluno As Integer = MilaLia.Core.Extensions.Data.DataRows.Try(r, "Pk_Aluno", 0)
                Dim NRefeicoes As Integer = MilaLia.Core.Extensions.Data.DataRows.Try(r, "NRefeicoes", 0)
                Dim ValorRefeicao As Double = UtilService.CDouble(r("ValorRefeicao"))
                Dim Escalao As String = MilaLia.Core.Extensions.Data.DataRows.Try(Of String)(r, "Escalao", "")
                ' For example, 18 meals at 2.5 gives 45 for both ValorDocumento and ValorImputado.
                Dim Total As Double = ValorRefeicao * NRefeicoes
                Dim rc As New RubricaEstruturaCustos(Fk_Rubrica)

                Dim DocumentoGeral As New Documento
                ' Same encargo test as in SaveDocumentoAlojamentoEspecie: an encargo with
                ' Numero_RDF 0 is treated as no encargo, and nDocumento supplies the numbers.
                If docEncargo IsNot Nothing AndAlso docEncargo.Numero_RDF <> 0 Then
                    DocumentoGeral.NumeroDocGeral = docEncargo.Numero_RDF
                    DocumentoGeral.NumeroDocDespesa = docEncargo.Numero_RDF
                    DocumentoGeral.NumeroDocPagamento = docEncargo.Numero_RDF
                    DocumentoGeral.DataDocGeral = docEncargo.Data_RDF
                    DocumentoGeral.FK_RDF = docEncargo.PK_Encargo
                    DocumentoGeral.DataDocDespesa = docEncargo.Data_RDF
                Else

                    DocumentoGeral.NumeroDocGeral = nDocumento
                    DocumentoGeral.NumeroDocDespesa = nDocumento
                    DocumentoGeral.NumeroDocPagamento = nDocumento
                    DocumentoGeral.NumeroDocGeral = nDocumento

                    DocumentoGeral.DataDocDespesaHasValue = False
                    DocumentoGeral.DataDocGeralHasValue = False
                End If
                DocumentoGeral.DataDocPagamentoHasValue = False

                DocumentoGeral.Fk_Projecto = Fk_Projecto
                DocumentoGeral.Fk_MEFF = Fk_MEFF
                DocumentoGeral.DescricaoDespesa = rc.Designacao
                DocumentoGeral.Fk_SubRubrica = Fk_Rubrica
                DocumentoGeral.ValorDocumento = Total
                DocumentoGeral.ValorImputado = Total
                DocumentoGeral.TaxaImputacao = "100"
                Dim Ano = If(info Is Nothing, DocumentoGeral.DataDocGeral.Year, info.DataLancamento.Year)
                DocumentoGeral.NumeroContaContabGeral = ProjectosServices.GetClassificacaoEconomica(TipoDocumento.Material, Fk_Projecto, Ano)

                DocumentoGeral.TipoDocDespesa = 6
                DocumentoGeral.TipoDocPagamento = 3

                DocumentoGeral.NIPCFornecedor = GetNIFDoAlunoFornecedor(Fk_Aluno)

                If info IsNot Nothing Then
                    If Not String.IsNullOrEmpty(info.NDocRDF) Then DocumentoGeral.NumeroDocGeral = info.NDocRDF
                    If Not String.IsNullOrEmpty(info.NDocDespesa) Then DocumentoGeral.NumeroDocDespesa = info.NDocDespesa
                    If Not String.IsNullOrEmpty(info.NDocPagamento) Then DocumentoGeral.NumeroDocPagamento = info.NDocPagamento
                    If info.TipoDocPagamento <> Nothing Then DocumentoGeral.TipoDocPagamento = info.TipoDocPagamento
                    If IsDate(info.DataLancamento) AndAlso info.DataLancamento.Year > 1900 Then DocumentoGeral.DataDocGeral = info.DataLancamento
                    If IsDate(info.DataDocDespesa) AndAlso info.DataDocDespesa.Year > 1900 Then DocumentoGeral.DataDocDespesa = info.DataDocDespesa
                    If IsDate(info.DataDocPagamento) AndAlso info.DataDocPagamento.Year > 1900 Then DocumentoGeral.DataDocPagamento = info.DataDocPagamento
                End If

                DocumentoGeral.Save()
                Ldocs.Add(DocumentoGeral.Pk_Documento)

                Dim DocumentoFormandoAlimentacao As New DocumentoFormandoAlimentacao
                ' The meal record's dates are reset to empty text and replaced only by values
                ' IsDate accepts, so text such as "n/a" is stored as an empty string.
                DocumentoFormandoAlimentacao.DataInicio = ""
                If IsDate(DataInicio) Then DocumentoFormandoAlimentacao.DataInicio = DataInicio
                DocumentoFormandoAlimentacao.DataFim = ""
                If IsDate(DataFim) Then DocumentoFormandoAlimentacao.DataFim = DataFim
                DocumentoFormandoAlimentacao.Fk_Documento = DocumentoGeral.Pk_Documento
                DocumentoFormandoAlimentacao.Escalao = ""
                DocumentoFormandoAlimentacao.Especie = Especie
                DocumentoFormandoAlimentacao.Fk_Formando = Fk_Aluno
                DocumentoFormandoAlimentacao.NDias = NRefeicoes
                DocumentoFormandoAlimentacao.ValorUnitario = ValorRefeicao
                DocumentoFormandoAlimentacao.Save()

                Dim DocumentoFormandoAlimentacaoEspecie As New DocumentoFormandoAlimentacaoEspecie
                ' On the in-kind record, the dates are assigned only when valid. Otherwise they
                ' keep whatever a new DocumentoFormandoAlimentacaoEspecie starts with.
                If IsDate(DataInicio) Then DocumentoFormandoAlimentacaoEspecie.DataInicio = DataInicio
                If IsDate(DataFim) Then DocumentoFormandoAlimentacaoEspecie.DataFim = DataFim
                DocumentoFormandoAlimentacaoEspecie.Fk_DocumentoFormandoAlimentacao = DocumentoFormandoAlimentacao.Pk_DocumentoFormandoAlimentacao
                DocumentoFormandoAlimentacaoEspecie.Escalao = Escalao
                DocumentoFormandoAlimentacaoEspecie.Fk_Formando = Fk_Aluno
                DocumentoFormandoAlimentacaoEspecie.NumRefeicoes = NRefeicoes
                DocumentoFormandoAlimentacaoEspecie.ValorUnitario = ValorRefeicao
                DocumentoFormandoAlimentacaoEspecie.Save()

                ' The trainee is loaded to get Processo, the value meal dates are matched on. A
                ' trainee with no entries in ListaDatasRefeicao gets no dates, and a Nothing list
                ' skips this step.
                Dim f As New Formando(Fk_Aluno)
                If ListaDatasRefeicao IsNot Nothing Then
                    Dim lst As List(Of DTO.DatasRefeicaoView) = ListaDatasRefeicao.FindAll(Function(x) x.NumProcesso = f.Processo)
                    For Each d As DTO.DatasRefeicaoView In lst
                        Dim DR As New DataRefeicaoDocumento
                        DR.Data = d.DataDaRefeicao
                        DR.Fk_DocumentoFormandoAlimentacao = DocumentoFormandoAlimentacao.Pk_DocumentoFormandoAlimentacao
                        ' Each date is saved on its own, so a failure partway through sends the
                        ' row to the Catch.
                        DR.Save()
                    Next

                End If

            Catch ex As Exception
                ' As in the lodging form, the error is not rethrown, and the shared encargo is
                ' zeroed once per failing row.
                AnulaEncargo(docEncargo)
            End Try
        Next
        Return Ldocs
    End Function
#End Region

    ''' <summary>
    ''' Batch transport save. Each row gives one Documento, saved at once, and one
    ''' DocumentoFormandoTransportes, which is collected and written for all rows by BatchSave after
    ''' the loop. The row's "NDoc" and "DataRegisto" supply the number and date only when
    ''' TemGestContEsc is True.
    ''' </summary>
    Public Function SaveDocumentosTransportes(Fk_Rubrica As Integer, Fk_Projecto As Integer, Fk_MEFF As Integer, DT As DataTable, DataInicio As String, DataFim As String, Especie As Boolean, TemGestContEsc As Boolean, info As InfoComplementarDocGeral) As List(Of Integer)
        Dim Ldocs As New List(Of Integer)
        Dim lista As New DocumentoFormandoTransportesCollection
        For Each r As DataRow In DT.Rows
            ' Declared outside the Try so the Catch can pass the row's date to MeteValoresA0. If
            ' the failure came before it was read, DateTime's default is passed instead.
            Dim DateDocGeral As New DateTime

            Dim DateDocPag As New DateTime


            Try
                Dim Fk_Formando As Integer = MilaLia.Core.Extensions.Data.DataRows.Try(r, "Pk_Aluno", 0)
                Dim Passe As Double = MilaLia.Core.Extensions.Data.DataRows.Try(Of Double)(r, "Passe", 0.0)
                Dim Bilhetes As Double = MilaLia.Core.Extensions.Data.DataRows.Try(Of Double)(r, "Bilhete", 0.0)
                Dim Subsidio As Double = MilaLia.Core.Extensions.Data.DataRows.Try(Of Double)(r, "Subsidio", 0.0)
                Dim Doc As Double = MilaLia.Core.Extensions.Data.DataRows.Try(Of Double)(r, "NDoc", 0.0)
                ' A "DataRegisto" that IsDate rejects becomes New Date(1900, 1, 1) instead of
                ' failing the row.
                DateDocGeral = If(IsDate(r("DataRegisto")), r("DataRegisto"), New Date(1900, 1, 1))
                DateDocPag = If(IsDate(r("DataRegisto")), r("DataRegisto"), New Date(1900, 1, 1))
                Dim FKREstruturaRdf As Integer = MilaLia.Core.Extensions.Data.DataRows.Try(r, "ID", 0)
                Dim percurso As String = MilaLia.Core.Extensions.Data.DataRows.Try(Of String)(r, "Percurso", "")
                Dim TotalTotal As Double = Passe + Bilhetes + Subsidio
                ' Without TemGestContEsc, the row's document number is discarded, which sends the
                ' row to the branch below that leaves both dates empty.
                If Not TemGestContEsc Then
                    Doc = 0

                End If

                Dim DocumentoGeral As New Documento
                Dim rc As New RubricaEstruturaCustos(Fk_Rubrica)
                If Doc <> 0 Then
                    DocumentoGeral.NumeroDocGeral = Doc
                    DocumentoGeral.NumeroDocDespesa = Doc
                    DocumentoGeral.NumeroDocPagamento = Doc
                    DocumentoGeral.DataDocGeral = DateDocGeral
                    DocumentoGeral.FK_RDF = FKREstruturaRdf
                    DocumentoGeral.DataDocDespesa = DateDocGeral
                Else
                    DocumentoGeral.DataDocGeralHasValue = False
                    DocumentoGeral.DataDocDespesaHasValue = False

                End If

                DocumentoGeral.Fk_Projecto = Fk_Projecto
                DocumentoGeral.Fk_MEFF = Fk_MEFF
                DocumentoGeral.Fk_SubRubrica = Fk_Rubrica
                DocumentoGeral.ValorDocumento = TotalTotal
                DocumentoGeral.ValorImputado = TotalTotal
                DocumentoGeral.TaxaImputacao = "100"
                DocumentoGeral.DataDocPagamentoHasValue = False

                ' NumeroDocGeral is set to Doc in both branches. With Doc 0 the general number is
                ' 0 unless info.NDocRDF replaces it.
                DocumentoGeral.NumeroDocGeral = Doc
                DocumentoGeral.DescricaoDespesa = rc.Designacao
                Dim Ano = If(info Is Nothing, DocumentoGeral.DataDocGeral.Year, info.DataLancamento.Year)
                DocumentoGeral.NumeroContaContabGeral = ProjectosServices.GetClassificacaoEconomica(TipoDocumento.Material, Fk_Projecto, Ano)

                DocumentoGeral.TipoDocDespesa = 6
                DocumentoGeral.TipoDocPagamento = 3
                ' NIPCFornecedor is the trainee's own NIF, read from the Formando table for each
                ' row.
                DocumentoGeral.NIPCFornecedor = GetNIFDoAlunoFornecedor(Fk_Formando)
                If info IsNot Nothing Then
                    If Not String.IsNullOrEmpty(info.NDocRDF) Then DocumentoGeral.NumeroDocGeral = info.NDocRDF
                    If Not String.IsNullOrEmpty(info.NDocDespesa) Then DocumentoGeral.NumeroDocDespesa = info.NDocDespesa
                    If Not String.IsNullOrEmpty(info.NDocPagamento) Then DocumentoGeral.NumeroDocPagamento = info.NDocPagamento
                    If info.TipoDocPagamento <> Nothing Then DocumentoGeral.TipoDocPagamento = info.TipoDocPagamento
                    If IsDate(info.DataLancamento) AndAlso info.DataLancamento.Year > 1900 Then DocumentoGeral.DataDocGeral = info.DataLancamento
                    If IsDate(info.DataDocDespesa) AndAlso info.DataDocDespesa.Year > 1900 Then DocumentoGeral.DataDocDespesa = info.DataDocDespesa
                    If IsDate(info.DataDocPagamento) AndAlso info.DataDocPagamento.Year > 1900 Then DocumentoGeral.DataDocPagamento = info.DataDocPagamento
                End If

                DocumentoGeral.Save()
                Ldocs.Add(DocumentoGeral.Pk_Documento)
                ' The start and end dates are stored as given only when IsDate accepts them,
                ' otherwise as empty text. GetMesDocumento cannot read a month from an empty start
                ' date.
                Dim DocumentoFormandoTransportes As New DocumentoFormandoTransportes
                DocumentoFormandoTransportes.DataInicio = ""
                If IsDate(DataInicio) Then DocumentoFormandoTransportes.DataInicio = DataInicio
                DocumentoFormandoTransportes.DataFim = ""
                If IsDate(DataFim) Then DocumentoFormandoTransportes.DataFim = DataFim
                DocumentoFormandoTransportes.Fk_Documento = DocumentoGeral.Pk_Documento
                DocumentoFormandoTransportes.Bilhetes = Bilhetes
                DocumentoFormandoTransportes.Especie = Especie
                ' CInt on the raw cell fails for a DBNull "Pk_Aluno" and sends the row to the
                ' Catch after its Documento was saved and its key listed.
                DocumentoFormandoTransportes.Fk_Formando = CInt(r("Pk_Aluno"))
                DocumentoFormandoTransportes.Passe = Passe
                DocumentoFormandoTransportes.Subsidio = Subsidio
                DocumentoFormandoTransportes.Percurso = percurso
                ' Collected here rather than saved, so this row's child is written only when the
                ' BatchSave after the loop runs.
                lista.Add(DocumentoFormandoTransportes)

            Catch ex As Exception
                ' The encargo zeroed is the one named in the row's own "ID" column, unlike the
                ' especie saves, which share one encargo.
                Dim id = MilaLia.Core.Extensions.Data.DataRows.Try(r, "ID", 0)
                Dim es As New ContabilidadeDAL.DAL.FSEService
                es.MeteValoresA0(id, DateDocGeral)
            End Try
        Next
        ' BatchSave runs outside every Try. An exception here goes to the caller after every
        ' Documento of the loop was saved, and no encargo is zeroed for it.
        lista.BatchSave()

        ' Holds the key of every Documento saved, including rows whose child failed later in the
        ' same row.
        Return Ldocs
    End Function


    ''' <summary>
    ''' Batch grant save. The rest follows the batch pattern of SaveDocumentosTransportes: the IAS
    ''' is looked up by the start year, and the children are written by one BatchSave after the
    ''' loop.
    ''' </summary>
    Public Function SaveDocumentosBolsa(Fk_Rubrica As Integer, Fk_Projecto As Integer, Fk_MEFF As Integer, DataInicio As String, DataFim As String, DT As DataTable, TemGestContEsc As Boolean, info As InfoComplementarDocGeral) As List(Of Integer)
        Dim Ldocs As New List(Of Integer)
        Dim lista As New DocumentoFormandoBolsaCollection
        For Each r As DataRow In DT.Rows
            Dim DateDocGeral As New DateTime
            Dim DateDocPag As New DateTime
            Try
                Dim Fk_Formando As Integer = MilaLia.Core.Extensions.Data.DataRows.Try(r, "Pk_Aluno", 0)
                Dim numHorasdia As Double = UtilService.CDouble(MilaLia.Core.Extensions.Data.DataRows.Try(r, "MediaHorasDia"))
                Dim numHorasFace As Double = UtilService.CDouble(MilaLia.Core.Extensions.Data.DataRows.Try(r, "HorasFormacao"))
                Dim total As Double = UtilService.CDouble(MilaLia.Core.Extensions.Data.DataRows.Try(r, "Total"))
                ' Rows whose "Total" is 0 are skipped before anything is saved, so they leave no
                ' Documento, no grant record and no entry in the returned list.
                If total = 0.0 Then
                    Continue For
                End If

                ' Doc is an Integer, so assigning Nothing to it below gives 0, and "Doc <>
                ' Nothing" is the same test as "Doc <> 0".
                Dim Doc As Integer = MilaLia.Core.Extensions.Data.DataRows.Try(r, "NDoc", 0)
                DateDocGeral = If(IsDate(r("DataRegisto")), r("DataRegisto"), New Date(1900, 1, 1))
                DateDocPag = If(IsDate(r("DataRegisto")), r("DataRegisto"), New Date(1900, 1, 1))
                Dim FKREstruturaRdf As Integer = MilaLia.Core.Extensions.Data.DataRows.Try(r, "ID", 0)
                If Not TemGestContEsc Then
                    Doc = Nothing
                End If
                Dim DocumentoGeral As New Documento
                Dim rc As New RubricaEstruturaCustos(Fk_Rubrica)
                If Doc <> Nothing Then
                    DocumentoGeral.NumeroDocGeral = Doc
                    DocumentoGeral.NumeroDocPagamento = Doc
                    DocumentoGeral.NumeroDocDespesa = Doc
                    DocumentoGeral.DataDocGeral = DateDocGeral
                    DocumentoGeral.FK_RDF = FKREstruturaRdf
                    DocumentoGeral.DataDocDespesa = DateDocGeral

                Else
                    DocumentoGeral.DataDocGeralHasValue = False
                    DocumentoGeral.DataDocDespesaHasValue = False

                End If

                DocumentoGeral.Fk_Projecto = Fk_Projecto
                DocumentoGeral.Fk_MEFF = Fk_MEFF
                DocumentoGeral.Fk_SubRubrica = Fk_Rubrica
                DocumentoGeral.DataDocPagamentoHasValue = False
                DocumentoGeral.DescricaoDespesa = rc.Designacao
                DocumentoGeral.ValorDocumento = total
                DocumentoGeral.ValorImputado = total
                DocumentoGeral.TaxaImputacao = "100"
                DocumentoGeral.NumeroDocGeral = Doc
                Dim Ano = If(info Is Nothing, DocumentoGeral.DataDocGeral.Year, info.DataLancamento.Year)
                DocumentoGeral.NumeroContaContabGeral = ProjectosServices.GetClassificacaoEconomica(TipoDocumento.Material, Fk_Projecto, Ano)
                DocumentoGeral.TipoDocDespesa = 6
                DocumentoGeral.TipoDocPagamento = 3
                DocumentoGeral.NIPCFornecedor = GetNIFDoAlunoFornecedor(Fk_Formando)
                If info IsNot Nothing Then
                    If Not String.IsNullOrEmpty(info.NDocRDF) Then DocumentoGeral.NumeroDocGeral = info.NDocRDF
                    If Not String.IsNullOrEmpty(info.NDocDespesa) Then DocumentoGeral.NumeroDocDespesa = info.NDocDespesa
                    If Not String.IsNullOrEmpty(info.NDocPagamento) Then DocumentoGeral.NumeroDocPagamento = info.NDocPagamento
                    If info.TipoDocPagamento <> Nothing Then DocumentoGeral.TipoDocPagamento = info.TipoDocPagamento
                    If IsDate(info.DataLancamento) AndAlso info.DataLancamento.Year > 1900 Then DocumentoGeral.DataDocGeral = info.DataLancamento
                    If IsDate(info.DataDocDespesa) AndAlso info.DataDocDespesa.Year > 1900 Then DocumentoGeral.DataDocDespesa = info.DataDocDespesa
                    If IsDate(info.DataDocPagamento) AndAlso info.DataDocPagamento.Year > 1900 Then DocumentoGeral.DataDocPagamento = info.DataDocPagamento
                End If
                DocumentoGeral.Save()
                Ldocs.Add(DocumentoGeral.Pk_Documento)
                Dim DocumentoFormandoBolsa As New DocumentoFormandoBolsa
                ' AnoIAS stays 0 when DataInicio is not a date, and GetIAS is then called with 0.
                ' With a valid start date, the IAS of that date's year is stored.
                Dim AnoIAS As Integer = 0
                DocumentoFormandoBolsa.DataInicio = ""
                If IsDate(DataInicio) Then
                    DocumentoFormandoBolsa.DataInicio = DataInicio
                    AnoIAS = CDate(DataInicio).Year
                End If

                DocumentoFormandoBolsa.DataFim = ""
                If IsDate(DataFim) Then DocumentoFormandoBolsa.DataFim = DataFim
                DocumentoFormandoBolsa.Fk_Documento = DocumentoGeral.Pk_Documento
                DocumentoFormandoBolsa.Fk_Formando = Fk_Formando
                DocumentoFormandoBolsa.IAS = DocumentosServices.GetIAS(AnoIAS)
                DocumentoFormandoBolsa.NumHorasDia = numHorasdia
                DocumentoFormandoBolsa.NumHorasFormacao = numHorasFace
                lista.Add(DocumentoFormandoBolsa)

            Catch ex As Exception
                ' Unlike the other batch saves, this one zeroes the encargo only when
                ' TemGestContEsc is True.
                If TemGestContEsc Then
                    Dim id = MilaLia.Core.Extensions.Data.DataRows.Try(r, "ID", 0)
                    Dim es As New ContabilidadeDAL.DAL.FSEService
                    es.MeteValoresA0(id, DateDocGeral)
                End If

            End Try

        Next
        ' Placed as in SaveDocumentosTransportes: outside any Try, after every Documento of the
        ' loop has been saved.
        lista.BatchSave()
        Return Ldocs
    End Function


    ''' <summary>
    ''' Batch meal save, valued at "ValorUni" × "NRef" per row, with Escalao and Especie kept on the
    ''' meal record. Unlike the other batch saves, each meal record is saved inside the row's Try,
    ''' because its key is needed for the meal dates attached right after it.
    ''' </summary>
    Public Function SaveDocumentosAlimentacao(Fk_Rubrica As Integer, Fk_Projecto As Integer, Fk_MEFF As Integer, DT As DataTable,
                                             DataInicio As String, DataFim As String, Especie As Boolean,
                                             TemGestContEsc As Boolean, ListaDatasRefeicao As List(Of DTO.DatasRefeicaoView), info As InfoComplementarDocGeral) As List(Of Integer)
        Dim Ldocs As New List(Of Integer)
        For Each r As DataRow In DT.Rows
            Dim DateDocGeral As New DateTime
            Dim DateDocPag As New DateTime
            Try
                Dim Escalao As String = MilaLia.Core.Extensions.Data.DataRows.Try(Of String)(r, "Escalao", "")
                Dim NumRefeicoes As Integer = MilaLia.Core.Extensions.Data.DataRows.Try(r, "NRef", 0)
                Dim ValorUnitario As Double = UtilService.CDouble(r("ValorUni"))
                Dim Doc As Integer = MilaLia.Core.Extensions.Data.DataRows.Try(r, "NDoc", 0)
                DateDocGeral = If(IsDate(r("DataRegisto")), r("DataRegisto"), New Date(1900, 1, 1))
                DateDocPag = If(IsDate(r("DataRegisto")), r("DataRegisto"), New Date(1900, 1, 1))
                Dim FKREstruturaRdf As Integer = MilaLia.Core.Extensions.Data.DataRows.Try(r, "ID", 0)
                ' For example, "NRef" 22 and "ValorUni" 4.5 give 99.
                Dim Total As Double = ValorUnitario * NumRefeicoes
                If Not TemGestContEsc Then
                    Doc = 0
                End If
                Dim DocumentoGeral As New Documento
                Dim rc As New RubricaEstruturaCustos(Fk_Rubrica)
                If Doc <> 0 Then
                    DocumentoGeral.NumeroDocGeral = Doc
                    DocumentoGeral.NumeroDocDespesa = Doc
                    DocumentoGeral.NumeroDocPagamento = Doc
                    DocumentoGeral.DataDocGeral = DateDocGeral
                    DocumentoGeral.DataDocDespesa = DateDocGeral
                    DocumentoGeral.FK_RDF = FKREstruturaRdf
                Else

                    DocumentoGeral.DataDocGeralHasValue = False
                    DocumentoGeral.DataDocDespesaHasValue = False

                End If

                DocumentoGeral.Fk_Projecto = Fk_Projecto
                DocumentoGeral.Fk_MEFF = Fk_MEFF
                DocumentoGeral.Fk_SubRubrica = Fk_Rubrica
                DocumentoGeral.ValorDocumento = Total
                DocumentoGeral.ValorImputado = Total
                DocumentoGeral.TaxaImputacao = "100"
                DocumentoGeral.NumeroDocGeral = Doc
                DocumentoGeral.DataDocPagamentoHasValue = False
                DocumentoGeral.DescricaoDespesa = rc.Designacao

                Dim Ano = If(info Is Nothing, DocumentoGeral.DataDocGeral.Year, info.DataLancamento.Year)
                DocumentoGeral.NumeroContaContabGeral = ProjectosServices.GetClassificacaoEconomica(TipoDocumento.Material, Fk_Projecto, Ano)

                DocumentoGeral.TipoDocDespesa = 6
                DocumentoGeral.TipoDocPagamento = 3


                ' The trainee key is read straight from the cell with CInt here and again below,
                ' so a DBNull "Pk_Aluno" fails the row at this point, before any save.
                DocumentoGeral.NIPCFornecedor = GetNIFDoAlunoFornecedor(CInt(r("Pk_Aluno")))
                If info IsNot Nothing Then
                    If Not String.IsNullOrEmpty(info.NDocRDF) Then DocumentoGeral.NumeroDocGeral = info.NDocRDF
                    If Not String.IsNullOrEmpty(info.NDocDespesa) Then DocumentoGeral.NumeroDocDespesa = info.NDocDespesa
                    If Not String.IsNullOrEmpty(info.NDocPagamento) Then DocumentoGeral.NumeroDocPagamento = info.NDocPagamento
                    If info.TipoDocPagamento <> Nothing Then DocumentoGeral.TipoDocPagamento = info.TipoDocPagamento
                    If IsDate(info.DataLancamento) AndAlso info.DataLancamento.Year > 1900 Then DocumentoGeral.DataDocGeral = info.DataLancamento
                    If IsDate(info.DataDocDespesa) AndAlso info.DataDocDespesa.Year > 1900 Then DocumentoGeral.DataDocDespesa = info.DataDocDespesa
                    If IsDate(info.DataDocPagamento) AndAlso info.DataDocPagamento.Year > 1900 Then DocumentoGeral.DataDocPagamento = info.DataDocPagamento
                End If

                DocumentoGeral.Save()
                Ldocs.Add(DocumentoGeral.Pk_Documento)
                Dim DocumentoFormandoAlimentacao As New DocumentoFormandoAlimentacao
                ' Loaded for its Processo, which picks this trainee's entries out of
                ' ListaDatasRefeicao.
                Dim f As New Formando(r("Pk_Aluno"))

                DocumentoFormandoAlimentacao.DataInicio = ""
                If IsDate(DataInicio) Then DocumentoFormandoAlimentacao.DataInicio = DataInicio
                DocumentoFormandoAlimentacao.DataFim = ""
                If IsDate(DataFim) Then DocumentoFormandoAlimentacao.DataFim = DataFim
                DocumentoFormandoAlimentacao.Fk_Documento = DocumentoGeral.Pk_Documento
                DocumentoFormandoAlimentacao.Escalao = Escalao
                DocumentoFormandoAlimentacao.Especie = Especie
                DocumentoFormandoAlimentacao.Fk_Formando = CInt(r("Pk_Aluno"))
                DocumentoFormandoAlimentacao.NDias = NumRefeicoes
                DocumentoFormandoAlimentacao.ValorUnitario = ValorUnitario
                DocumentoFormandoAlimentacao.Save()

                ' Each matching date is saved on its own, and a failure partway through sends the
                ' row to the Catch, which zeroes the encargo named in its "ID" column.
                If ListaDatasRefeicao IsNot Nothing Then
                    Dim lst As List(Of DTO.DatasRefeicaoView) = ListaDatasRefeicao.FindAll(Function(x) x.NumProcesso = f.Processo)
                    For Each d As DTO.DatasRefeicaoView In lst
                        Dim DR As New DataRefeicaoDocumento
                        DR.Data = d.DataDaRefeicao
                        DR.Fk_DocumentoFormandoAlimentacao = DocumentoFormandoAlimentacao.Pk_DocumentoFormandoAlimentacao
                        DR.Save()
                    Next

                End If
            Catch ex As Exception
                Dim id = MilaLia.Core.Extensions.Data.DataRows.Try(r, "ID", 0)
                Dim es As New ContabilidadeDAL.DAL.FSEService
                es.MeteValoresA0(id, DateDocGeral)
            End Try
        Next

        Return Ldocs
    End Function

    ''' <summary>
    ''' Batch study-material save. "Total" is both the document value and the child's Total, and the
    ''' children are written together by BatchSave after the loop.
    ''' </summary>
    Public Function SaveDocumentosMaterialDeEstudo(Fk_Rubrica As Integer, Fk_Projecto As Integer, Fk_MEFF As Integer, DataInicio As String, DataFim As String, DT As DataTable, TemGestContEsc As Boolean, info As InfoComplementarDocGeral) As List(Of Integer)
        Dim Ldocs As New List(Of Integer)
        Dim Lista As New DocumentoFormandoMaterialEstudoCollection
        For Each r As DataRow In DT.Rows
            Dim DateDocGeral As New DateTime
            Dim DateDocPag As New DateTime
            Try

                Dim Fk_Formando As Integer = MilaLia.Core.Extensions.Data.DataRows.Try(Of Integer)(r, "Pk_Aluno", 0)
                Dim Total As Double = UtilService.CDouble(r("Total"))

                Dim Doc As Integer = MilaLia.Core.Extensions.Data.DataRows.Try(r, "NDoc", 0)
                DateDocGeral = If(IsDate(r("DataRegisto")), r("DataRegisto"), New Date(1900, 1, 1))
                DateDocPag = If(IsDate(r("DataRegisto")), r("DataRegisto"), New Date(1900, 1, 1))
                Dim FKREstruturaRdf As Integer = MilaLia.Core.Extensions.Data.DataRows.Try(r, "ID", 0)
                If Not TemGestContEsc Then
                    Doc = 0
                End If
                Dim DocumentoGeral As New Documento
                Dim rc As New RubricaEstruturaCustos(Fk_Rubrica)
                If Doc <> 0 Then
                    DocumentoGeral.NumeroDocGeral = Doc
                    DocumentoGeral.NumeroDocDespesa = Doc
                    DocumentoGeral.NumeroDocPagamento = Doc
                    DocumentoGeral.DataDocGeral = DateDocGeral
                    DocumentoGeral.FK_RDF = FKREstruturaRdf
                    DocumentoGeral.DataDocDespesa = DateDocGeral

                Else
                    DocumentoGeral.DataDocGeralHasValue = False
                    DocumentoGeral.DataDocDespesaHasValue = False

                End If

                DocumentoGeral.Fk_Projecto = Fk_Projecto
                DocumentoGeral.Fk_MEFF = Fk_MEFF
                DocumentoGeral.Fk_SubRubrica = Fk_Rubrica
                DocumentoGeral.DataDocPagamentoHasValue = False
                DocumentoGeral.DescricaoDespesa = rc.Designacao
                DocumentoGeral.ValorDocumento = Total
                DocumentoGeral.ValorImputado = Total
                DocumentoGeral.TaxaImputacao = "100"
                ' As in the other batch saves, NumeroDocGeral ends up as Doc in both branches. It
                ' is 0 when TemGestContEsc is False, unless info.NDocRDF replaces it.
                DocumentoGeral.NumeroDocGeral = Doc
                Dim Ano = If(info Is Nothing, DocumentoGeral.DataDocGeral.Year, info.DataLancamento.Year)
                DocumentoGeral.NumeroContaContabGeral = ProjectosServices.GetClassificacaoEconomica(TipoDocumento.Material, Fk_Projecto, Ano)

                DocumentoGeral.TipoDocDespesa = 6
                DocumentoGeral.TipoDocPagamento = 3

                DocumentoGeral.NIPCFornecedor = GetNIFDoAlunoFornecedor(Fk_Formando)
                If info IsNot Nothing Then
                    If Not String.IsNullOrEmpty(info.NDocRDF) Then DocumentoGeral.NumeroDocGeral = info.NDocRDF
                    If Not String.IsNullOrEmpty(info.NDocDespesa) Then DocumentoGeral.NumeroDocDespesa = info.NDocDespesa
                    If Not String.IsNullOrEmpty(info.NDocPagamento) Then DocumentoGeral.NumeroDocPagamento = info.NDocPagamento
                    If info.TipoDocPagamento <> Nothing Then DocumentoGeral.TipoDocPagamento = info.TipoDocPagamento
                    If IsDate(info.DataLancamento) AndAlso info.DataLancamento.Year > 1900 Then DocumentoGeral.DataDocGeral = info.DataLancamento
                    If IsDate(info.DataDocDespesa) AndAlso info.DataDocDespesa.Year > 1900 Then DocumentoGeral.DataDocDespesa = info.DataDocDespesa
                    If IsDate(info.DataDocPagamento) AndAlso info.DataDocPagamento.Year > 1900 Then DocumentoGeral.DataDocPagamento = info.DataDocPagamento
                End If

                DocumentoGeral.Save()
                Ldocs.Add(DocumentoGeral.Pk_Documento)

                Dim DMaterialEstudo As New DocumentoFormandoMaterialEstudo
                DMaterialEstudo.DataInicio = ""
                If IsDate(DataInicio) Then DMaterialEstudo.DataInicio = DataInicio
                DMaterialEstudo.DataFim = ""
                If IsDate(DataFim) Then DMaterialEstudo.DataFim = DataFim
                DMaterialEstudo.Fk_Documento = DocumentoGeral.Pk_Documento
                DMaterialEstudo.Fk_Formando = Fk_Formando
                DMaterialEstudo.Total = Total
                Lista.Add(DMaterialEstudo)

            Catch ex As Exception
                Dim id = MilaLia.Core.Extensions.Data.DataRows.Try(r, "ID", 0)
                Dim es As New ContabilidadeDAL.DAL.FSEService
                es.MeteValoresA0(id, DateDocGeral)
            End Try
        Next
        ' Runs outside any Try, so the same holds as after the transport loop: a failure reaches
        ' the caller once every Documento is saved.
        Lista.BatchSave()
        Return Ldocs
    End Function

    ''' <summary>
    ''' Batch save for DocumentoFormandoOutro. It has the same shape as the study-material batch,
    ''' except that the account classification is requested for TipoDocumento.OutrosEncargos.
    ''' </summary>
    Public Function SaveDocumentosOutros(Fk_Rubrica As Integer, Fk_Projecto As Integer, Fk_MEFF As Integer, DataInicio As String, DataFim As String, DT As DataTable, TemGestContEsc As Boolean, info As InfoComplementarDocGeral) As List(Of Integer)
        Dim Ldocs As New List(Of Integer)
        Dim Lista As New DocumentoFormandoOutroCollection
        For Each r As DataRow In DT.Rows
            Dim DateDocGeral As New DateTime
            Dim DateDocPag As New DateTime
            Try

                Dim Fk_Formando As Integer = MilaLia.Core.Extensions.Data.DataRows.Try(r, "Pk_Aluno", 0)
                Dim Total As Double = UtilService.CDouble(r("Total"))
                Dim Doc As Integer = MilaLia.Core.Extensions.Data.DataRows.Try(r, "NDoc", 0)
                DateDocGeral = If(IsDate(r("DataRegisto")), r("DataRegisto"), New Date(1900, 1, 1))
                DateDocPag = If(IsDate(r("DataRegisto")), r("DataRegisto"), New Date(1900, 1, 1))
                Dim FKREstruturaRdf As Integer = MilaLia.Core.Extensions.Data.DataRows.Try(r, "ID", 0)
                If Not TemGestContEsc Then
                    Doc = 0
                End If
                Dim DocumentoGeral As New Documento
                Dim rc As New RubricaEstruturaCustos(Fk_Rubrica)
                If Doc <> 0 Then
                    DocumentoGeral.NumeroDocGeral = Doc
                    DocumentoGeral.NumeroDocDespesa = Doc
                    DocumentoGeral.NumeroDocPagamento = Doc
                    DocumentoGeral.DataDocGeral = DateDocGeral
                    DocumentoGeral.FK_RDF = FKREstruturaRdf
                    DocumentoGeral.DataDocDespesa = DateDocGeral

                Else
                    DocumentoGeral.DataDocGeralHasValue = False
                    DocumentoGeral.DataDocDespesaHasValue = False

                End If

                DocumentoGeral.Fk_Projecto = Fk_Projecto
                DocumentoGeral.Fk_MEFF = Fk_MEFF
                DocumentoGeral.Fk_SubRubrica = Fk_Rubrica
                DocumentoGeral.DataDocPagamentoHasValue = False
                DocumentoGeral.DescricaoDespesa = rc.Designacao
                DocumentoGeral.ValorDocumento = Total
                DocumentoGeral.ValorImputado = Total
                DocumentoGeral.TaxaImputacao = "100"
                DocumentoGeral.NumeroDocGeral = Doc
                Dim Ano = If(info Is Nothing, DocumentoGeral.DataDocGeral.Year, info.DataLancamento.Year)
                DocumentoGeral.NumeroContaContabGeral = ProjectosServices.GetClassificacaoEconomica(TipoDocumento.OutrosEncargos, Fk_Projecto, Ano)

                DocumentoGeral.TipoDocDespesa = 6
                DocumentoGeral.TipoDocPagamento = 3
                DocumentoGeral.NIPCFornecedor = GetNIFDoAlunoFornecedor(Fk_Formando)
                If info IsNot Nothing Then
                    If Not String.IsNullOrEmpty(info.NDocRDF) Then DocumentoGeral.NumeroDocGeral = info.NDocRDF
                    If Not String.IsNullOrEmpty(info.NDocDespesa) Then DocumentoGeral.NumeroDocDespesa = info.NDocDespesa
                    If Not String.IsNullOrEmpty(info.NDocPagamento) Then DocumentoGeral.NumeroDocPagamento = info.NDocPagamento
                    If info.TipoDocPagamento <> Nothing Then DocumentoGeral.TipoDocPagamento = info.TipoDocPagamento
                    If IsDate(info.DataLancamento) AndAlso info.DataLancamento.Year > 1900 Then DocumentoGeral.DataDocGeral = info.DataLancamento
                    If IsDate(info.DataDocDespesa) AndAlso info.DataDocDespesa.Year > 1900 Then DocumentoGeral.DataDocDespesa = info.DataDocDespesa
                    If IsDate(info.DataDocPagamento) AndAlso info.DataDocPagamento.Year > 1900 Then DocumentoGeral.DataDocPagamento = info.DataDocPagamento
                End If
                DocumentoGeral.Save()
                Ldocs.Add(DocumentoGeral.Pk_Documento)

                Dim DocOutros As New DocumentoFormandoOutro
                DocOutros.DataInicio = ""
                If IsDate(DataInicio) Then DocOutros.DataInicio = DataInicio
                DocOutros.DataFim = ""
                If IsDate(DataFim) Then DocOutros.DataFim = DataFim
                DocOutros.Fk_Documento = DocumentoGeral.Pk_Documento
                DocOutros.Fk_Formando = Fk_Formando
                DocOutros.Total = Total
                Lista.Add(DocOutros)
            Catch ex As Exception
                Dim id = MilaLia.Core.Extensions.Data.DataRows.Try(r, "ID", 0)
                Dim es As New ContabilidadeDAL.DAL.FSEService
                es.MeteValoresA0(id, DateDocGeral)
            End Try
        Next
        Lista.BatchSave()
        Return Ldocs
    End Function


    ''' <summary>
    ''' Batch lodging save. It has the same shape as the study-material batch and sets no Especie
    ''' flag and no DocumentoFormandoAlojamentoEspecie row, unlike SaveDocumentoAlojamentoEspecie.
    ''' </summary>
    Public Function SaveDocumentosAlojamento(Fk_Rubrica As Integer, Fk_Projecto As Integer, Fk_MEFF As Integer, DataInicio As String, DataFim As String, DT As DataTable, TemGestContEsc As Boolean, info As InfoComplementarDocGeral) As List(Of Integer)
        Dim Ldocs As New List(Of Integer)
        Dim Lista As New DocumentoFormandoAlojamentoCollection
        For Each r As DataRow In DT.Rows
            Dim DateDocGeral As New DateTime
            Dim DateDocPag As New DateTime
            Try

                Dim Fk_Formando As Integer = MilaLia.Core.Extensions.Data.DataRows.Try(r, "Pk_Aluno", 0)
                Dim Total As Double = UtilService.CDouble(r("Total"))

                Dim Doc As Integer = MilaLia.Core.Extensions.Data.DataRows.Try(r, "NDoc", 0)
                DateDocGeral = If(IsDate(r("DataRegisto")), r("DataRegisto"), New Date(1900, 1, 1))
                DateDocPag = If(IsDate(r("DataRegisto")), r("DataRegisto"), New Date(1900, 1, 1))
                Dim FKREstruturaRdf As Integer = MilaLia.Core.Extensions.Data.DataRows.Try(r, "ID", 0)
                If Not TemGestContEsc Then
                    Doc = 0
                End If
                Dim DocumentoGeral As New Documento
                Dim rc As New RubricaEstruturaCustos(Fk_Rubrica)
                If Doc <> 0 Then
                    DocumentoGeral.NumeroDocGeral = Doc
                    DocumentoGeral.NumeroDocDespesa = Doc
                    DocumentoGeral.NumeroDocPagamento = Doc
                    DocumentoGeral.DataDocGeral = DateDocGeral
                    DocumentoGeral.FK_RDF = FKREstruturaRdf
                    DocumentoGeral.DataDocDespesa = DateDocGeral

                Else

                    DocumentoGeral.DataDocGeralHasValue = False
                    DocumentoGeral.DataDocDespesaHasValue = False

                End If

                DocumentoGeral.Fk_Projecto = Fk_Projecto
                DocumentoGeral.Fk_MEFF = Fk_MEFF
                DocumentoGeral.Fk_SubRubrica = Fk_Rubrica
                DocumentoGeral.DataDocPagamentoHasValue = False
                DocumentoGeral.DescricaoDespesa = rc.Designacao
                DocumentoGeral.ValorDocumento = Total
                DocumentoGeral.ValorImputado = Total
                DocumentoGeral.TaxaImputacao = "100"
                DocumentoGeral.NumeroDocGeral = Doc

                Dim Ano = If(info Is Nothing, DocumentoGeral.DataDocGeral.Year, info.DataLancamento.Year)
                DocumentoGeral.NumeroContaContabGeral = ProjectosServices.GetClassificacaoEconomica(TipoDocumento.Material, Fk_Projecto, Ano)
                DocumentoGeral.TipoDocDespesa = 6
                DocumentoGeral.TipoDocPagamento = 3
                DocumentoGeral.NIPCFornecedor = GetNIFDoAlunoFornecedor(Fk_Formando)
                If info IsNot Nothing Then
                    If Not String.IsNullOrEmpty(info.NDocRDF) Then DocumentoGeral.NumeroDocGeral = info.NDocRDF
                    If Not String.IsNullOrEmpty(info.NDocDespesa) Then DocumentoGeral.NumeroDocDespesa = info.NDocDespesa
                    If Not String.IsNullOrEmpty(info.NDocPagamento) Then DocumentoGeral.NumeroDocPagamento = info.NDocPagamento
                    If info.TipoDocPagamento <> Nothing Then DocumentoGeral.TipoDocPagamento = info.TipoDocPagamento
                    If IsDate(info.DataLancamento) AndAlso info.DataLancamento.Year > 1900 Then DocumentoGeral.DataDocGeral = info.DataLancamento
                    If IsDate(info.DataDocDespesa) AndAlso info.DataDocDespesa.Year > 1900 Then DocumentoGeral.DataDocDespesa = info.DataDocDespesa
                    If IsDate(info.DataDocPagamento) AndAlso info.DataDocPagamento.Year > 1900 Then DocumentoGeral.DataDocPagamento = info.DataDocPagamento
                End If
                DocumentoGeral.Save()
                Ldocs.Add(DocumentoGeral.Pk_Documento)

                Dim DocAloj As New DocumentoFormandoAlojamento
                DocAloj.DataInicio = ""
                If IsDate(DataInicio) Then DocAloj.DataInicio = DataInicio
                DocAloj.DataFim = ""
                If IsDate(DataFim) Then DocAloj.DataFim = DataFim
                DocAloj.Fk_Documento = DocumentoGeral.Pk_Documento
                DocAloj.Fk_Formando = Fk_Formando
                DocAloj.Total = Total
                Lista.Add(DocAloj)
            Catch ex As Exception
                Dim id = MilaLia.Core.Extensions.Data.DataRows.Try(r, "ID", 0)
                Dim es As New ContabilidadeDAL.DAL.FSEService
                es.MeteValoresA0(id, DateDocGeral)
            End Try
        Next
        ' A failure here reaches the caller after the loop's Documento rows were saved, and no
        ' encargo is zeroed for it.
        Lista.BatchSave()
        Return Ldocs
    End Function


    ''' <summary>
    ''' TipoDoc is a TipoDocumento value, passed as an Integer. Any other value deletes nothing
    ''' and raises no error.
    ''' </summary>
    Public Sub DeleteDocumento(Pk_DocumentoFormando As Integer, TipoDoc As Integer)
        ' Each branch loads the typed record first to learn its Fk_Documento. It then deletes the
        ' rows holding the record's key, then the record, then the general Documento, so no row is
        ' removed while another still points at it.
        Select Case TipoDoc

            ' Material, Bolsa and OutrosEncargos have no dependent rows here, so only the record
            ' and its Documento are deleted.
            Case TipoDocumento.Material
                Dim DocFormando As New DocumentoFormandoMaterialEstudo(Pk_DocumentoFormando)
                DocumentoFormandoMaterialEstudo.Delete(DocFormando.Pk_DocumentoFormandoMaterialEstudo)
                Documento.Delete(DocFormando.Fk_Documento)
            Case TipoDocumento.Bolsa
                Dim DocFormando As New DocumentoFormandoBolsa(Pk_DocumentoFormando)
                DocumentoFormandoBolsa.Delete(DocFormando.Pk_DocumentoFormandoBolsa)
                Documento.Delete(DocFormando.Fk_Documento)
            Case TipoDocumento.Alimentacao
                Dim DocFormando As New DocumentoFormandoAlimentacao(Pk_DocumentoFormando)

                ' Meal records carry two kinds of dependents, in-kind rows and meal dates. Both
                ' are removed by their Fk_DocumentoFormandoAlimentacao before the record itself.
                DocumentoFormandoAlimentacaoEspecie.Delete(DocumentoFormandoAlimentacaoEspecie.Columns.Fk_DocumentoFormandoAlimentacao, DocFormando.Pk_DocumentoFormandoAlimentacao)
                DataRefeicaoDocumento.Delete(DataRefeicaoDocumento.Columns.Fk_DocumentoFormandoAlimentacao, DocFormando.Pk_DocumentoFormandoAlimentacao)

                DocumentoFormandoAlimentacao.Delete(DocFormando.Pk_DocumentoFormandoAlimentacao)
                Documento.Delete(DocFormando.Fk_Documento)
            Case TipoDocumento.Transportes
                Dim DocFormando As New DocumentoFormandoTransportes(Pk_DocumentoFormando)
                ' In-kind transport rows point at the transport key through
                ' Fk_DocumentoFormandoTransporte, so they are deleted first.
                DocumentoFormandoTransporteEspecie.Delete(DocumentoFormandoTransporteEspecie.Columns.Fk_DocumentoFormandoTransporte, DocFormando.Pk_DocumentoFormandoTransportes)
                DocumentoFormandoTransportes.Delete(DocFormando.Pk_DocumentoFormandoTransportes)
                Documento.Delete(DocFormando.Fk_Documento)
            Case TipoDocumento.Alojamento
                Dim DocFormando As New DocumentoFormandoAlojamento(Pk_DocumentoFormando)
                ' In-kind lodging rows written by SaveDocumentoAlojamentoEspecie are removed
                ' before the lodging record they point at.
                DocumentoFormandoAlojamentoEspecie.Delete(DocumentoFormandoAlojamentoEspecie.Columns.Fk_DocumentoFormandoAlojamento, DocFormando.Pk_DocumentoFormandoAlojamento)
                DocumentoFormandoAlojamento.Delete(DocFormando.Pk_DocumentoFormandoAlojamento)
                Documento.Delete(DocFormando.Fk_Documento)
            Case TipoDocumento.OutrosEncargos
                Dim DocFormando As New DocumentoFormandoOutro(Pk_DocumentoFormando)
                DocumentoFormandoOutro.Delete(DocFormando.Pk_DocumentoFormandoOutro)
                Documento.Delete(DocFormando.Fk_Documento)
        End Select

    End Sub

    ''' <summary>
    ''' Checks whether a trainee already has a meal or transport document in the same MEFF with the
    ''' same general date. It appends a WHERE clause to the SQL built for the join and counts the
    ''' returned rows. Any other tipo returns True without querying, so it reads as a duplicate.
    ''' </summary>
    Public Function VerificaSeExisteDocumentoIgual(idMEFF As Integer, idFornecedor As Integer, data As Date, tipo As TipoDocumento) As Boolean

        Select Case tipo
            Case TipoDocumento.Alimentacao
                ' The date goes in as ToShortDateString text, whose layout follows the current
                ' culture, and SQL Server's CONVERT with style 105 reads it as day-month-year.
                ' Only rows whose DataDocGeral equals midnight of that day match.
                Dim sql As String = DB.Select.From(DocumentoFormandoAlimentacao.Schema).InnerJoin(Documento.Pk_DocumentoColumn, DocumentoFormandoAlimentacao.Fk_DocumentoColumn).BuildSqlStatement & " WHERE " & DocumentoFormandoAlimentacao.Columns.Fk_Formando & " = " & idFornecedor & " AND " & Documento.Columns.Fk_MEFF & " = " & idMEFF & " AND " & Documento.Columns.DataDocGeral & " = CONVERT(DATETIME, '" & data.ToShortDateString & "', 105)"
                ' The query runs on the ProjectosFSE connection through UtilService.GetDataSet,
                ' and only the first table of the result is read.
                Dim dt As DataTable = UtilService.GetDataSet(SubsonicHelper.ConnStrings.SubsonicHelper.ProjectosFSE, sql).Tables(0)
                Return dt.Rows.Count > 0

            Case TipoDocumento.Transportes
                Dim sql As String = DB.Select.From(DocumentoFormandoTransportes.Schema).InnerJoin(Documento.Pk_DocumentoColumn, DocumentoFormandoTransportes.Fk_DocumentoColumn).BuildSqlStatement & " WHERE " & DocumentoFormandoTransportes.Columns.Fk_Formando & " = " & idFornecedor & " AND " & Documento.Columns.Fk_MEFF & " = " & idMEFF & " AND " & Documento.Columns.DataDocGeral & " = CONVERT(DATETIME, '" & data.ToShortDateString & "', 105)"
                Dim dt As DataTable = UtilService.GetDataSet(SubsonicHelper.ConnStrings.SubsonicHelper.ProjectosFSE, sql).Tables(0)
                Return dt.Rows.Count > 0
        End Select

        Return True
    End Function
End Class
End Namespace
