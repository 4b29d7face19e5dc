' Reads and writes the monthly salary imputation of trainers in a project. The data has three
' layers: a header per project month and year (VencimentosFormador), one link row per trainer
' under that header (DocumentosVencimentosFormador), and the expense Documento each link points
' at. RecalcularDocumentosBase builds per-trainer figures, without saving, from payroll tables,
' class summaries and non-teaching hour counts. GuardarDocumentos persists those DTOs, banking
' hours instead when nothing is imputed, and CarregarDocumentosDoProjecto reads them back in the
' same DTO shape. ApagaDocumento deletes rows physically, ApagaDocumentosAdmin hides them by
' negating their keys, and RecuperaDocumentos copies rows from older imputation tables into the
' header/link pair.
Imports InovarDal.SubSonicHelper.ConnString
Imports MilaLia.Core.Extensions.Collections
Imports MilaLia.Core.Extensions.Data
Imports ProjectosFSE.Dto
Imports ProjectosFSE.SubsonicHelper
Imports SubSonic

Namespace DAL
''' <summary>
''' Holds no fields, so every call works only from its arguments and the database; the two Shared
''' methods need no instance.
''' </summary>
Public Class BDConnFunctionsDocFormador

    ''' <summary>
    ''' Maps each month row of the project to a DTO with its name, number and locked flag, in load
    ''' order; a project without months gives an empty list.
    ''' </summary>
    Public Function CarregarMesesDoProjecto(ByVal idProjecto As Integer) As List(Of DTOMeses)

        Dim Meses As MesesImputacaoCollection = (New MesesImputacaoCollection).Where(MesesImputacao.Columns.Fk_Projecto, idProjecto).Load()
        Dim lstMeses As New List(Of DTOMeses)
        For Each mes As MesesImputacao In Meses
            lstMeses.Add(New DTOMeses(mes.NomeMes, mes.NumeracaoMes, mes.Bloqueado))
        Next
        Return lstMeses

    End Function
    ''' <summary>
    ''' Joins four sets in memory: the project's months and salary headers, the link rows under
    ''' those headers, and the trainers those links name. One DTO comes out per link whose trainer
    ''' is found, with year and payment date from the link's header and month number from the
    ''' header's month row.
    ''' </summary>
    Public Function CarregarDocumentosDoProjecto(ByVal idProjecto As Integer) As List(Of DTODocumentosFormador)

        Dim lmeses As List(Of MesesImputacao) = New MesesImputacaoCollection().Where(MesesImputacao.Columns.Fk_Projecto, idProjecto).Load().GetList()
        Dim lvenc As List(Of VencimentosFormador) = New VencimentosFormadorCollection().Where(VencimentosFormador.Columns.Fk_Projecto, idProjecto).Load().GetList()
        Dim lIdVencimentos = lvenc.Distinct(VencimentosFormador.Columns.Pk_VencimentosFormador)
        ' With no headers there is nothing to return, and stopping here also keeps the IN clause
        ' below from being built with an empty list.
        If lIdVencimentos.Count = 0 Then Return New List(Of DTODocumentosFormador)
        Dim lDocsVencimentos As DocumentosVencimentosFormadorCollection = DB.Select().From(DocumentosVencimentosFormador.Schema).Where(DocumentosVencimentosFormador.Columns.Fk_VencimentosFormador).In(lIdVencimentos).ExecuteAsCollection(Of DocumentosVencimentosFormadorCollection)()
        ' Trainer ids are taken from the links themselves, so only trainers that actually have a
        ' link are loaded.
        Dim lidFormador As IEnumerable(Of Integer) = lDocsVencimentos.Distinct(DocumentosVencimentosFormador.Columns.Fk_Formador)
        Dim lFormadores As List(Of Formador) = DB.Select().From(Formador.Schema).Where(Formador.Columns.Pk_Formador).In(lidFormador).ExecuteAsCollection(Of FormadorCollection)().GetList()
        Dim lRetorno As New List(Of DTODocumentosFormador)
        For Each dob As DocumentosVencimentosFormador In lDocsVencimentos
            Dim idFormador = dob.Fk_Formador
            ' The header is always found, because the links were selected by the ids of these same
            ' headers.
            Dim venc As VencimentosFormador = lvenc.Find(Function(x) x.Pk_VencimentosFormador = dob.Fk_VencimentosFormador)
            Dim objFormador As Formador = lFormadores.Find(Function(x) x.Pk_Formador = idFormador)
            Dim mes As MesesImputacao = lmeses.Find(Function(x) x.Pk_Mes = venc.Fk_Mes)
            ' Links whose trainer id matches no loaded Formador are skipped, rather than producing
            ' a DTO without a name.
            If objFormador Is Nothing Then Continue For
            Dim strTipo = ""
            ' Rubric 9 maps to type "P" and 11 to "E", the reverse of the mapping
            ' GuardarDocumentos uses when saving; any other rubric leaves the type empty.
            If dob.Fk_Rubrica = 9 Then strTipo = "P" Else If dob.Fk_Rubrica = 11 Then strTipo = "E"
            lRetorno.Add(New DTODocumentosFormador(objFormador.Nome, dob.Vencimento, dob.TaxaCGASSADSE,
                                                   dob.ValorTaxaCGASSADSE, dob.SubDiaRefeicao, dob.NDiasRefeicao,
                                                   dob.TotalRefeicao, dob.HorasSemanais, dob.CustoHoraPOPH, dob.HorasLectivas,
                                                   dob.HorasNaoLectivas, dob.TotalHoras, dob.TotalValorImputado, strTipo, venc.Ano, mes.NumeracaoMes, venc.DataPagamento, dob.Fk_Formador))
        Next
        Return lRetorno

    End Function
    ''' <summary>
    ''' Persists one month of DTOs for a project and MEFF. It finds or creates the salary header,
    ''' then handles each DTO in one of four ways: delete its link and Documento, bank its hours,
    ''' skip it, or write the Documento and link. Payroll rows from the external service give each
    ''' written Documento its sheet number and account classification. Mes is the month's number,
    ''' matched against NumeracaoMes, and is translated to the month row's key before the header
    ''' lookup.
    ''' </summary>
    Public Sub GuardarDocumentos(ByVal idProjecto As Integer, ByVal idMEFF As Integer, ByVal Mes As Integer, ByVal Ano As Integer, ByVal lDocs As List(Of DTODocumentosFormador), ByVal data As Date, ByVal apagar As Boolean)

        Dim vencimento As VencimentosFormador
        Dim svc As New InovarServices.Pessoal.FSEService
        Dim mesImp As MesesImputacao = DB.Select.From(MesesImputacao.Schema).Where(MesesImputacao.Columns.NumeracaoMes).IsEqualTo(Mes).And(MesesImputacao.Columns.Fk_Projecto).IsEqualTo(idProjecto).ExecuteSingle(Of MesesImputacao)()
        ' The header is matched by year and month row only; the month row already belongs to
        ' idProjecto, so this selects the header of this project.
        vencimento = DB.Select.From(VencimentosFormador.Schema).Where(VencimentosFormador.Columns.Ano).IsEqualTo(Ano).And(VencimentosFormador.Columns.Fk_Mes).IsEqualTo(mesImp.Pk_Mes).ExecuteAsCollection(Of VencimentosFormadorCollection).FirstOrDefault

        ' A key equal to Nothing, that is 0, is treated like no row, so an unsaved record also
        ' leads to creation; the new header stores the payment date as a short date string.
        If vencimento Is Nothing OrElse vencimento.Pk_VencimentosFormador = Nothing Then
            vencimento = New VencimentosFormador
            vencimento.Ano = Ano
            vencimento.Fk_Projecto = idProjecto
            vencimento.Fk_Mes = mesImp.Pk_Mes
            vencimento.DataPagamento = data.ToShortDateString
            vencimento.Save()
        End If

        ' Trainers are loaded once for all DTOs; their NIFs drive both the payroll query and the
        ' hour-bank matching further down.
        Dim lidProf As IEnumerable(Of Integer) = lDocs.Distinct("IDProfessor")
        Dim lformador As List(Of Formador) = DB.Select.From(Tables.Formador).Where(Formador.Columns.Pk_Formador).In(lidProf).ExecuteAsCollection(Of FormadorCollection).GetList()

        Dim lNIF As IEnumerable(Of String) = Lists.Distinct(Of Formador, String)(lformador, Formador.Columns.NIF)
        ' The second payroll query uses a criterion chosen by year: 242 at first, 243 from the
        ' first threshold, and Nothing, which for an Integer is 0, from the second. The first
        ' query always uses 111, and both results are merged into one table.
        Dim crit As Integer = 242
        If Ano >= 2017 Then crit = 243
        If Ano >= 2021 Then crit = Nothing 'do S2, so há uma rubrica para professores e formadores
        Dim dtVenc As DataTable = svc.DaVencimentosInovarPessoal(lNIF, Mes, Ano, 111, True)
        Dim dtVenc2 As DataTable = svc.DaVencimentosInovarPessoal(lNIF, Mes, Ano, crit, True)
        dtVenc.Merge(dtVenc2)
        ' dtDeducoes is the same merged table, not a copy; each Documento branch below reads the
        ' first row whose CF equals the trainer's NIF.
        Dim dtDeducoes As DataTable = dtVenc

        ' Existing links for this header and these trainers, and the project's Documentos for this
        ' MEFF, are loaded up front, so the loop matches them with Find instead of querying per
        ' DTO.
        Dim ldocVenc As List(Of DocumentosVencimentosFormador) = DB.Select.From(DocumentosVencimentosFormador.Schema).Where(DocumentosVencimentosFormador.Columns.Fk_VencimentosFormador).IsEqualTo(vencimento.Pk_VencimentosFormador).And(DocumentosVencimentosFormador.Columns.Fk_Formador).In(lidProf).
            ExecuteAsCollection(Of DocumentosVencimentosFormadorCollection).GetList()
        Dim ldoc As List(Of Documento) = DB.Select.From(Documento.Schema).Where(Documento.Columns.Fk_Projecto).IsEqualTo(idProjecto).And(Documento.Columns.Fk_MEFF).IsEqualTo(idMEFF).ExecuteAsCollection(Of DocumentoCollection).GetList()

        Dim ldocVenConInsert As New DocumentosVencimentosFormadorCollection
        For Each Doc As DTODocumentosFormador In lDocs
            Dim idFormador = Doc.IDProfessor
            ' Every DTO's IDProfessor has to be among the loaded trainers, because NIF is read
            ' directly from the Find result.
            Dim nif = lformador.Find(Function(x) x.Pk_Formador = idFormador).NIF
            Dim docVenc As DocumentosVencimentosFormador = ldocVenc.Find(Function(x) x.Fk_VencimentosFormador = vencimento.Pk_VencimentosFormador And x.Fk_Formador = idFormador)
            ' With apagar set, a DTO with zero imputed that already has a link loses both its
            ' Documento and its link, Documento first by the key stored in the link, and nothing
            ' else happens to it, so no hours are banked. With apagar off, such a DTO falls
            ' through to the hour-bank branch.
            If apagar And Doc.TotalImputado = Nothing And docVenc IsNot Nothing Then
                ActiveRecord(Of Documento).Delete(docVenc.Fk_Documento)
                ActiveRecord(Of DocumentosVencimentosFormador).Delete(docVenc.Pk_DocumentosVencimentosFormador)
                Continue For
            End If
            ' Zero imputed but positive hours (TotalHoras > Nothing means above 0) banks the hours
            ' for the project, NIF, month and year instead of writing a document. An existing
            ' entry for that month is reused, so one row holds the month's hours.
            If Doc.TotalImputado = Nothing AndAlso Doc.TotalHoras > Nothing Then
                Dim ImputaFomadorNaoInterno = DB.Select.From(Tables.BancoDeHoras).Where(BancoDeHoras.Columns.Fk_Projecto).IsEqualTo(idProjecto).And(BancoDeHoras.Columns.NIF).IsEqualTo(nif).And(BancoDeHoras.Columns.Meses).IsEqualTo(Mes).And(BancoDeHoras.Columns.Ano).IsEqualTo(Ano).ExecuteAsCollection(Of BancoDeHorasCollection)().FirstOrDefault
                If ImputaFomadorNaoInterno Is Nothing Then
                    ImputaFomadorNaoInterno = New BancoDeHoras
                    ImputaFomadorNaoInterno.Fk_Projecto = idProjecto
                    ' The NIF string is converted through UtilService.CDouble and CInt because the
                    ' hour bank stores it as a number.
                    ImputaFomadorNaoInterno.NIF = CInt(UtilService.CDouble(nif))
                    ImputaFomadorNaoInterno.Meses = Mes
                    ImputaFomadorNaoInterno.Ano = Ano
                    ImputaFomadorNaoInterno.NumHoras = Doc.TotalHoras
                    ImputaFomadorNaoInterno.Processado = False
                    ImputaFomadorNaoInterno.Save()
                Else
                    ' An existing hour-bank entry has its hours replaced, not added to, and is
                    ' left unprocessed, like a new entry.
                    ImputaFomadorNaoInterno.NumHoras = Doc.TotalHoras
                    ImputaFomadorNaoInterno.Processado = False
                    ImputaFomadorNaoInterno.Save()
                End If
            ElseIf Doc.TotalImputado = Nothing Then
                Continue For
            Else 'e estamos a imputar ordinariamente
                ' Ordinary imputation marks every banked entry of this NIF in the project as
                ' processed, across all months and years, so GetAcumuladosAnterior stops reporting
                ' them.
                Dim ImputaFomadorNaoInterno = DB.Select.From(Tables.BancoDeHoras).Where(BancoDeHoras.Columns.Fk_Projecto).IsEqualTo(idProjecto).And(BancoDeHoras.Columns.NIF).IsEqualTo(nif).ExecuteAsCollection(Of BancoDeHorasCollection)()
                For Each horas In ImputaFomadorNaoInterno
                    horas.Processado = True
                    horas.Save()
                Next

                Dim docVencGravar As DocumentosVencimentosFormador
                ' There are three cases. With no link, a Documento and a link are created. When
                ' the link's Documento is not among this project and MEFF's documents, a new
                ' Documento is written and the link is pointed at it. Otherwise the existing
                ' Documento is updated in place.
                If docVenc Is Nothing Then
                    docVencGravar = New DocumentosVencimentosFormador
                    ' The document number is "FV " followed by the payroll sheet number; when no
                    ' payroll row matches the NIF, only the prefix is kept and no account
                    ' classification is set.
                    Dim numDoc As String = "FV "
                    Dim classEcon As String = ""
                    Dim rowsFolha() As DataRow = dtDeducoes.Select("CF = " & nif)
                    If rowsFolha.Length > 0 Then
                        numDoc &= CStr(rowsFolha(0)("NumeroFolha"))
                        classEcon = CStr(rowsFolha(0)("ClassificacaoEcon"))
                    End If
                    ' Type "P" selects rubric 9 and any other type selects 11; the
                    ' RubricaEstruturaCustos is loaded by that key, and its key is stored as the
                    ' sub-rubric.
                    Dim rubrica As New RubricaEstruturaCustos(If(Doc.Tipo = "P", 9, 11))
                    Dim novoDoc As New Documento
                    novoDoc.NumeroDocGeral = numDoc
                    novoDoc.NumeroDocDespesa = numDoc
                    novoDoc.NumeroDocPagamento = numDoc
                    novoDoc.NumeroContaContabGeral = classEcon
                    novoDoc.Fk_SubRubrica = rubrica.Pk_RubricaEstruturaCustos
                    novoDoc.DescricaoDespesa = "Imput. venc. acrescido enc. soc. obrigatórios entidade patronal"
                    novoDoc.ValorImputado = Doc.TotalImputado
                    novoDoc.ValorDocumento = Doc.Vencimento
                    ' Rate as a percentage of the salary, e.g. 300 imputed on 1200 gives 25. With
                    ' a zero salary the Double division gives infinity or NaN, which the next line
                    ' replaces with 0.
                    Dim taxa As Double = Doc.TotalImputado * 100 / Doc.Vencimento
                    If Doc.Vencimento = 0 Then taxa = 0
                    novoDoc.TaxaImputacao = CStr(Math.Round(taxa, 2))
                    ' When more is imputed than the salary, the document value is raised to the
                    ' imputed amount and the rate set to 100, e.g. 1500 on 1200 gives value 1500
                    ' at 100; of the three cases, only this one applies that cap.
                    If novoDoc.ValorImputado > novoDoc.ValorDocumento Then
                        novoDoc.ValorDocumento = novoDoc.ValorImputado
                        novoDoc.TaxaImputacao = CStr(100)
                    End If
                    novoDoc.TipoDocPagamento = 3
                    novoDoc.TipoDocDespesa = 6
                    novoDoc.NIPCFornecedor = nif
                    novoDoc.Fk_MEFF = idMEFF
                    novoDoc.Fk_Projecto = idProjecto
                    novoDoc.DataDocGeral = data
                    novoDoc.DataDocDespesa = data
                    novoDoc.DataDocPagamento = data
                    ' Saving first gives the Documento its key, which the link needs before it is
                    ' saved at the end of the loop.
                    novoDoc.Save()
                    docVencGravar.Fk_Documento = novoDoc.Pk_Documento
                Else
                    docVencGravar = docVenc
                    ' The link's Documento is searched only among this project and MEFF's
                    ' documents loaded above.
                    Dim tmp As Documento = ldoc.Find(Function(x) x.Pk_Documento = docVenc.Fk_Documento)
                    ' When it is not found there, a fresh Documento is written and the existing
                    ' link is repointed to it; the Documento the link pointed at before is not
                    ' touched.
                    If tmp Is Nothing Then
                        Dim numDoc As String = "FV "
                        Dim classEcon As String = ""
                        Dim rowsFolha() As DataRow = dtDeducoes.Select("CF = " & nif)
                        If rowsFolha.Length > 0 Then
                            numDoc &= CStr(rowsFolha(0)("NumeroFolha"))
                            classEcon = CStr(rowsFolha(0)("ClassificacaoEcon"))
                        End If
                        Dim rubrica As New RubricaEstruturaCustos(If(Doc.Tipo = "P", 9, 11))
                        Dim novoDoc As New Documento
                        novoDoc.NumeroDocGeral = numDoc
                        novoDoc.NumeroDocDespesa = numDoc
                        novoDoc.NumeroDocPagamento = numDoc
                        novoDoc.NumeroContaContabGeral = classEcon
                        novoDoc.Fk_SubRubrica = rubrica.Pk_RubricaEstruturaCustos
                        novoDoc.DescricaoDespesa = ""
                        novoDoc.ValorImputado = Doc.TotalImputado
                        Dim taxa As Double = Doc.TotalImputado * 100 / Doc.Vencimento
                        If Doc.Vencimento = 0 Then taxa = 0
                        novoDoc.TaxaImputacao = CStr(Math.Round(taxa, 2))
                        novoDoc.ValorDocumento = Doc.Vencimento
                        novoDoc.TipoDocPagamento = 3
                        novoDoc.TipoDocDespesa = 6
                        novoDoc.NIPCFornecedor = nif
                        novoDoc.Fk_MEFF = idMEFF
                        novoDoc.Fk_Projecto = idProjecto
                        novoDoc.DataDocGeral = data
                        novoDoc.DataDocDespesa = data
                        novoDoc.DataDocPagamento = data
                        novoDoc.Save()
                        docVencGravar.Fk_Documento = novoDoc.Pk_Documento
                    Else
                        Dim numDoc As String = "FV "
                        Dim classEcon As String = ""
                        Dim rowsFolha() As DataRow = dtDeducoes.Select("CF = " & nif)
                        If rowsFolha.Length > 0 Then
                            numDoc &= CStr(rowsFolha(0)("NumeroFolha"))
                            classEcon = CStr(rowsFolha(0)("ClassificacaoEcon"))
                        End If
                        Dim rubrica As New RubricaEstruturaCustos(If(Doc.Tipo = "P", 9, 11))
                        tmp.NumeroDocGeral = numDoc
                        tmp.NumeroDocDespesa = numDoc
                        tmp.NumeroDocPagamento = numDoc
                        tmp.NumeroContaContabGeral = classEcon
                        tmp.Fk_SubRubrica = rubrica.Pk_RubricaEstruturaCustos
                        tmp.DescricaoDespesa = ""
                        tmp.ValorImputado = Doc.TotalImputado
                        Dim taxa As Double = Doc.TotalImputado * 100 / Doc.Vencimento
                        If Doc.Vencimento = 0 Then taxa = 0
                        tmp.TaxaImputacao = CStr(Math.Round(taxa, 2))
                        tmp.ValorDocumento = Doc.Vencimento
                        tmp.TipoDocPagamento = 3
                        tmp.TipoDocDespesa = 6
                        tmp.NIPCFornecedor = nif
                        tmp.Fk_MEFF = idMEFF
                        tmp.Fk_Projecto = idProjecto
                        tmp.DataDocGeral = data
                        tmp.DataDocDespesa = data
                        tmp.DataDocPagamento = data
                        tmp.Save()
                    End If

                End If

                ' All three cases end here: the link is filled from the DTO and tied to the
                ' current header, and Save inserts or updates it.
                docVencGravar.CustoHoraPOPH = Doc.CustoHoraPOPH
                docVencGravar.Fk_Formador = Doc.IDProfessor
                ' Rubric follows the same rule as the Documento's sub-rubric: 9 for type "P", 11
                ' otherwise.
                docVencGravar.Fk_Rubrica = If(Doc.Tipo = "P", 9, 11)
                docVencGravar.Fk_VencimentosFormador = vencimento.Pk_VencimentosFormador
                docVencGravar.HorasLectivas = Doc.HorasLectivas
                docVencGravar.HorasNaoLectivas = Doc.HorasNaoLectivas
                docVencGravar.HorasSemanais = Doc.HorasSemanais
                docVencGravar.NDiasRefeicao = Doc.NumeroDiasRefeicao
                docVencGravar.SubDiaRefeicao = Doc.ValorDiaSubRefeicao
                docVencGravar.TaxaCGASSADSE = Doc.TaxaCGASSADSE
                docVencGravar.TotalHoras = Doc.TotalHoras
                docVencGravar.TotalRefeicao = Doc.TotalRefeicao
                docVencGravar.TotalValorImputado = Doc.TotalImputado
                docVencGravar.ValorTaxaCGASSADSE = Doc.ValorCGASSADSE
                docVencGravar.Vencimento = Doc.Vencimento
                docVencGravar.Save()

            End If
        Next

    End Sub
    ''' <summary>
    ''' Physically deletes the link row of one trainer for a project's month number and year, found
    ''' through a join of header and link; the Documento it points at is kept. With no matching row
    ''' nothing happens, and with several rows only the first is removed.
    ''' </summary>
    Public Sub ApagaDocumento(ByVal idProjecto As Integer, ByVal Mes As Integer, ByVal Ano As Integer, ByVal idProf As Integer)

        Dim mesImp As MesesImputacao = DB.Select.From(MesesImputacao.Schema).Where(MesesImputacao.Columns.Fk_Projecto).IsEqualTo(idProjecto).And(MesesImputacao.Columns.NumeracaoMes).IsEqualTo(Mes).ExecuteSingle(Of MesesImputacao)()
        Dim dtDocVenc As DataTable = DB.Select(DocumentosVencimentosFormador.Columns.Pk_DocumentosVencimentosFormador).From(VencimentosFormador.Schema).
            InnerJoin(DocumentosVencimentosFormador.Fk_VencimentosFormadorColumn, VencimentosFormador.Pk_VencimentosFormadorColumn).
            Where(VencimentosFormador.Columns.Fk_Mes).IsEqualTo(mesImp.Pk_Mes).And(VencimentosFormador.Columns.Ano).IsEqualTo(Ano).
            And(VencimentosFormador.Columns.Fk_Projecto).IsEqualTo(idProjecto).And(DocumentosVencimentosFormador.Columns.Fk_Formador).IsEqualTo(idProf).ExecuteDataSet().Tables(0)
        DataTables.UnNullify(dtDocVenc)
        If dtDocVenc.Rows.Count = 0 Then Exit Sub
        Dim idDocVenc As Integer = dtDocVenc.Rows(0).Item(DocumentosVencimentosFormador.Columns.Pk_DocumentosVencimentosFormador)
        ActiveRecord(Of DocumentosVencimentosFormador).Delete(idDocVenc)

    End Sub

#Region "Recuperar documentos base"

    ''' <summary>
    ''' Copies rows from ImputacaoVencimento/DocumentoImputacao into
    ''' VencimentosFormador/DocumentosVencimentosFormador. SubSonic builds the query, and a WHERE on
    ''' the project start date is appended as text, where style 105 reads the literal as
    ''' day-month-year. Existing links are never changed, so running it again only adds what is
    ''' missing.
    ''' </summary>
    Public Sub RecuperaDocumentos()
        Dim strQry As String = DB.Select(Projecto.Columns.Pk_Projecto, ImputacaoVencimento.Columns.Fk_Mes, ImputacaoVencimento.Columns.Ano, ImputacaoVencimento.Columns.DataPagamento,
                                DocumentoImputacao.Columns.Fk_Formador, DocumentoImputacao.Columns.FK_MEFF, DocumentoImputacao.Columns.Fk_Rubrica, DocumentoImputacao.Columns.Fk_Documento, DocumentoImputacao.Columns.TotalRemuneracaoEfectiva,
                                DocumentoImputacao.Columns.TaxaSSCGA, DocumentoImputacao.Columns.ValorSSCGA, DocumentoImputacao.Columns.SubDiaRefeicao, DocumentoImputacao.Columns.NumDiasUteisRefeicao, DocumentoImputacao.Columns.TotalRefeicao, DocumentoImputacao.Columns.HorasSemanais, DocumentoImputacao.Columns.CustoHoraPOPH,
                                DocumentoImputacao.Columns.HorasMensaisLectivas, DocumentoImputacao.Columns.HorasMensaisNaoLectivas, DocumentoImputacao.Columns.TotalHorasMensais, DocumentoImputacao.Columns.TotalValorImputado) _
                        .From(Projecto.Schema) _
                        .InnerJoin(ImputacaoVencimento.Fk_ProjectoColumn, Projecto.Pk_ProjectoColumn) _
                        .InnerJoin(DocumentoImputacao.Fk_ImputacaoVencimentoColumn, ImputacaoVencimento.Pk_ImputacaoVencimentoColumn).BuildSqlStatement
        'alteracao 23-08-2017 -> para a nova imputacao, só devemos recupera os que lá tiverem
        strQry &= " WHERE " & Projecto.Columns.DataInicio & " > = CONVERT(datetime, '01-09-2012', 105)"

        ' The query runs on the ProjectosFSE connection and is kept as a view so it can be both
        ' grouped and filtered below.
        Dim dv As DataView = UtilService.GetDataSet(ConnStrings.SubsonicHelper.ProjectosFSE, strQry).Tables(0).DefaultView
        ' ToTable(True, ...) keeps one row per distinct month, year, project and payment date,
        ' while the full result stays in dv.Table for the per-group lookup.
        Dim dt As DataTable = dv.ToTable(True, ImputacaoVencimento.Columns.Fk_Mes, ImputacaoVencimento.Columns.Ano, Projecto.Columns.Pk_Projecto, ImputacaoVencimento.Columns.DataPagamento)

        For Each r As DataRow In dt.Rows
            Dim Mes As Integer = r(ImputacaoVencimento.Columns.Fk_Mes)
            Dim Ano As Integer = r(ImputacaoVencimento.Columns.Ano)
            Dim idProjecto As Integer = r(Projecto.Columns.Pk_Projecto)
            Dim Data As Date = r(ImputacaoVencimento.Columns.DataPagamento)

            ' Find-or-create keeps one header per month, year and project; a second payment date
            ' for the same group reuses the header made on the first pass.
            Dim Venc As VencimentosFormador = DB.Select.From(VencimentosFormador.Schema).Where(VencimentosFormador.Columns.Fk_Mes).IsEqualTo(Mes).
                And(VencimentosFormador.Columns.Ano).IsEqualTo(Ano).And(VencimentosFormador.Columns.Fk_Projecto).IsEqualTo(idProjecto).
                ExecuteAsCollection(Of VencimentosFormadorCollection).FirstOrDefault
            If Venc Is Nothing OrElse Venc.Pk_VencimentosFormador = Nothing Then
                Venc = New VencimentosFormador
                Venc.Fk_Mes = Mes
                Venc.Fk_Projecto = idProjecto
                Venc.Ano = Ano
                Venc.DataPagamento = Data.ToShortDateString
                Venc.Save()
            End If
            ' The filter uses VencimentosFormador column names, so it relies on them matching the
            ' ImputacaoVencimento column names in the result set; each row found is one old
            ' document of the group.
            Dim lstDocsImpVenc() As DataRow = dv.Table.Select(VencimentosFormador.Columns.Fk_Mes & " = " & Mes & " AND " & Projecto.Columns.Pk_Projecto & " = " & idProjecto & " AND " & VencimentosFormador.Columns.Ano & " = " & Ano)
            For Each DocImp As DataRow In lstDocsImpVenc
                Dim idFormador As Integer = DocImp(DocumentoImputacao.Columns.Fk_Formador)
                Dim idMEFF As Integer = DocImp(DocumentoImputacao.Columns.FK_MEFF)
                Dim idRubrica As Integer = DocImp(DocumentoImputacao.Columns.Fk_Rubrica)
                Dim idDoc As Integer = DocImp(DocumentoImputacao.Columns.Fk_Documento)
                ' Money values go through UtilService.CDouble, while ids, counts and rates are
                ' cast straight from the cell and so need non-null numbers.
                Dim TotalRemEfectiva As Double = UtilService.CDouble(DocImp(DocumentoImputacao.Columns.TotalRemuneracaoEfectiva))
                Dim TaxaSSCGA As Integer = DocImp(DocumentoImputacao.Columns.TaxaSSCGA)
                Dim ValorSSCGA As Double = UtilService.CDouble(DocImp(DocumentoImputacao.Columns.ValorSSCGA))
                Dim SubDiaRefeicao As Double = UtilService.CDouble(DocImp(DocumentoImputacao.Columns.SubDiaRefeicao))
                Dim NumDiasUteisRefeicao As Integer = DocImp(DocumentoImputacao.Columns.NumDiasUteisRefeicao)
                Dim TotalRefeicao As Double = UtilService.CDouble(DocImp(DocumentoImputacao.Columns.TotalRefeicao))
                Dim HorasSemanais As Integer = DocImp(DocumentoImputacao.Columns.HorasSemanais)
                Dim CustoHoraPOPH As Double = UtilService.CDouble(DocImp(DocumentoImputacao.Columns.CustoHoraPOPH))
                Dim HorasLectivas As Integer = DocImp(DocumentoImputacao.Columns.HorasMensaisLectivas)
                Dim HorasNaoLectivas As Integer = DocImp(DocumentoImputacao.Columns.HorasMensaisNaoLectivas)
                Dim TotalHoras As Integer = DocImp(DocumentoImputacao.Columns.TotalHorasMensais)
                Dim TotalValorImputado As Double = UtilService.CDouble(DocImp(DocumentoImputacao.Columns.TotalValorImputado))

                ' A trainer already linked under this header is skipped, so when several old rows
                ' name the same trainer and month, the first one copied is kept.
                Dim Doc As DocumentosVencimentosFormador = DB.Select.From(DocumentosVencimentosFormador.Schema).Where(DocumentosVencimentosFormador.Columns.Fk_Formador).IsEqualTo(idFormador).
                    And(DocumentosVencimentosFormador.Columns.Fk_VencimentosFormador).IsEqualTo(Venc.Pk_VencimentosFormador).ExecuteAsCollection(Of DocumentosVencimentosFormadorCollection).FirstOrDefault
                If Doc Is Nothing OrElse Doc.Pk_DocumentosVencimentosFormador = Nothing Then

                    Doc = New DocumentosVencimentosFormador
                    Doc.Fk_Formador = idFormador
                    Doc.Fk_Rubrica = idRubrica
                    Doc.Fk_Documento = idDoc
                    Doc.Fk_VencimentosFormador = Venc.Pk_VencimentosFormador
                    Doc.Vencimento = TotalRemEfectiva
                    Doc.TaxaCGASSADSE = TaxaSSCGA
                    Doc.ValorTaxaCGASSADSE = ValorSSCGA
                    Doc.SubDiaRefeicao = SubDiaRefeicao
                    Doc.NDiasRefeicao = NumDiasUteisRefeicao
                    Doc.TotalRefeicao = TotalRefeicao
                    Doc.HorasSemanais = HorasSemanais
                    Doc.CustoHoraPOPH = CustoHoraPOPH
                    Doc.HorasLectivas = HorasLectivas
                    Doc.HorasNaoLectivas = HorasNaoLectivas
                    Doc.TotalHoras = TotalHoras
                    Doc.TotalValorImputado = TotalValorImputado
                    Doc.Save()
                End If

            Next

        Next
        ' Casual trainers are copied after the main pass, so when both sources name the same
        ' trainer under a header, the main pass's link is the one kept.
        RecuperaDocumentosEventuais()

    End Sub

    ''' <summary>
    ''' Same copy as RecuperaDocumentos, for FormadorEventual/DocumentoFormadorEventual: salary
    ''' comes from VencimentoMensal and the imputed total from TotalImputadoCandidatura, and no MEFF
    ''' column is read.
    ''' </summary>
    Private Sub RecuperaDocumentosEventuais()
        Dim strQry As String = DB.Select(Projecto.Columns.Pk_Projecto, FormadorEventual.Columns.Fk_Mes, FormadorEventual.Columns.Ano, FormadorEventual.Columns.DataPagamento,
                    DocumentoFormadorEventual.Columns.Fk_Formador, DocumentoFormadorEventual.Columns.Fk_Rubrica, DocumentoFormadorEventual.Columns.Fk_Documento, DocumentoFormadorEventual.Columns.VencimentoMensal,
                    DocumentoFormadorEventual.Columns.TaxaSSCGA, DocumentoFormadorEventual.Columns.ValorSSCGA, DocumentoFormadorEventual.Columns.SubDiaRefeicao, DocumentoFormadorEventual.Columns.NumDiasUteisRefeicao, DocumentoFormadorEventual.Columns.TotalRefeicao, DocumentoFormadorEventual.Columns.HorasSemanais, DocumentoFormadorEventual.Columns.CustoHoraPOPH,
                    DocumentoFormadorEventual.Columns.HorasMensaisLectivas, DocumentoFormadorEventual.Columns.HorasMensaisNaoLectivas, DocumentoFormadorEventual.Columns.TotalHorasMensais, DocumentoFormadorEventual.Columns.TotalImputadoCandidatura) _
        .From(Projecto.Schema) _
        .InnerJoin(FormadorEventual.Fk_ProjectoColumn, Projecto.Pk_ProjectoColumn) _
        .InnerJoin(DocumentoFormadorEventual.Fk_FormandoEventualColumn, FormadorEventual.Pk_FormadorEventualColumn).BuildSqlStatement
        'alteracao 23-08-2017 -> para a nova imputacao, só devemos recupera os que lá tiverem
        strQry &= " WHERE " & Projecto.Columns.DataInicio & " > = CONVERT(datetime, '01-09-2012', 105)"

        Dim dv As DataView = UtilService.GetDataSet(ConnStrings.SubsonicHelper.ProjectosFSE, strQry).Tables(0).DefaultView
        Dim dt As DataTable = dv.ToTable(True, FormadorEventual.Columns.Fk_Mes, FormadorEventual.Columns.Ano, Projecto.Columns.Pk_Projecto, FormadorEventual.Columns.DataPagamento)

        For Each r As DataRow In dt.Rows
            Dim Mes As Integer = r(FormadorEventual.Columns.Fk_Mes)
            Dim Ano As Integer = r(FormadorEventual.Columns.Ano)
            Dim idProjecto As Integer = r(Projecto.Columns.Pk_Projecto)
            Dim Data As Date = r(FormadorEventual.Columns.DataPagamento)

            Dim Venc As VencimentosFormador = DB.Select.From(VencimentosFormador.Schema).Where(VencimentosFormador.Columns.Fk_Mes).IsEqualTo(Mes).
                And(VencimentosFormador.Columns.Ano).IsEqualTo(Ano).And(VencimentosFormador.Columns.Fk_Projecto).IsEqualTo(idProjecto).
                ExecuteAsCollection(Of VencimentosFormadorCollection).FirstOrDefault
            If Venc Is Nothing OrElse Venc.Pk_VencimentosFormador = Nothing Then
                Venc = New VencimentosFormador
                Venc.Fk_Mes = Mes
                Venc.Fk_Projecto = idProjecto
                Venc.Ano = Ano
                Venc.DataPagamento = Data.ToShortDateString
                Venc.Save()
            End If
            ' Same filter as in RecuperaDocumentos, so the column names it uses must exist in this
            ' result set too.
            Dim lstDocsImpVenc() As DataRow = dv.Table.Select(VencimentosFormador.Columns.Fk_Mes & " = " & Mes & " AND " & Projecto.Columns.Pk_Projecto & " = " & idProjecto & " AND " & VencimentosFormador.Columns.Ano & " = " & Ano)
            For Each DocImp As DataRow In lstDocsImpVenc
                Dim idFormador As Integer = DocImp(DocumentoFormadorEventual.Columns.Fk_Formador)
                Dim idRubrica As Integer = DocImp(DocumentoFormadorEventual.Columns.Fk_Rubrica)
                Dim idDoc As Integer = DocImp(DocumentoFormadorEventual.Columns.Fk_Documento)
                Dim TotalRemEfectiva As Double = UtilService.CDouble(DocImp(DocumentoFormadorEventual.Columns.VencimentoMensal))
                Dim TaxaSSCGA As Integer = DocImp(DocumentoFormadorEventual.Columns.TaxaSSCGA)
                Dim ValorSSCGA As Double = UtilService.CDouble(DocImp(DocumentoFormadorEventual.Columns.ValorSSCGA))
                Dim SubDiaRefeicao As Double = UtilService.CDouble(DocImp(DocumentoFormadorEventual.Columns.SubDiaRefeicao))
                Dim NumDiasUteisRefeicao As Integer = DocImp(DocumentoFormadorEventual.Columns.NumDiasUteisRefeicao)
                Dim TotalRefeicao As Double = UtilService.CDouble(DocImp(DocumentoFormadorEventual.Columns.TotalRefeicao))
                Dim HorasSemanais As Integer = DocImp(DocumentoFormadorEventual.Columns.HorasSemanais)
                Dim CustoHoraPOPH As Double = UtilService.CDouble(DocImp(DocumentoFormadorEventual.Columns.CustoHoraPOPH))
                Dim HorasLectivas As Integer = DocImp(DocumentoFormadorEventual.Columns.HorasMensaisLectivas)
                Dim HorasNaoLectivas As Integer = DocImp(DocumentoFormadorEventual.Columns.HorasMensaisNaoLectivas)
                Dim TotalHoras As Integer = DocImp(DocumentoFormadorEventual.Columns.TotalHorasMensais)
                Dim TotalValorImputado As Double = UtilService.CDouble(DocImp(DocumentoFormadorEventual.Columns.TotalImputadoCandidatura))

                Dim Doc As DocumentosVencimentosFormador = DB.Select.From(DocumentosVencimentosFormador.Schema).Where(DocumentosVencimentosFormador.Columns.Fk_Formador).IsEqualTo(idFormador).
                    And(DocumentosVencimentosFormador.Columns.Fk_VencimentosFormador).IsEqualTo(Venc.Pk_VencimentosFormador).ExecuteAsCollection(Of DocumentosVencimentosFormadorCollection).FirstOrDefault
                If Doc Is Nothing OrElse Doc.Pk_DocumentosVencimentosFormador = Nothing Then
                    Doc = New DocumentosVencimentosFormador
                    Doc.Fk_Formador = idFormador
                    Doc.Fk_Rubrica = idRubrica
                    Doc.Fk_Documento = idDoc
                    Doc.Fk_VencimentosFormador = Venc.Pk_VencimentosFormador
                    Doc.Vencimento = TotalRemEfectiva
                    Doc.TaxaCGASSADSE = TaxaSSCGA
                    Doc.ValorTaxaCGASSADSE = ValorSSCGA
                    Doc.SubDiaRefeicao = SubDiaRefeicao
                    Doc.NDiasRefeicao = NumDiasUteisRefeicao
                    Doc.TotalRefeicao = TotalRefeicao
                    Doc.HorasSemanais = HorasSemanais
                    Doc.CustoHoraPOPH = CustoHoraPOPH
                    Doc.HorasLectivas = HorasLectivas
                    Doc.HorasNaoLectivas = HorasNaoLectivas
                    Doc.TotalHoras = TotalHoras
                    Doc.TotalValorImputado = TotalValorImputado
                    Doc.Save()
                End If

            Next

        Next

    End Sub
#End Region

#Region "Recalcular imputacoes base"
    ''' <summary>
    ''' Computes, without saving, one DTO per trainer of the project for a month: salary,
    ''' social-security rate and value, meal allowance, weekly hours, hourly cost, teaching hours
    ''' and the imputed amount HorasCE. Sources are the external payroll service, class summaries
    ''' through DaDTComCargasHorarias and, when SincHorasNaoLectivas is set, non-teaching hours. The
    ''' list produced is what GuardarDocumentos takes as lDocs.
    ''' </summary>
    Public Function RecalcularDocumentosBase(ByVal IDProjecto As Integer, ByVal Mes As Integer, ByVal Ano As Integer, ByVal IDMedida As Integer, ByVal SincHorasNaoLectivas As Boolean) As List(Of DTODocumentosFormador)
        Dim svc As New InovarServices.Pessoal.FSEService
        ' The project's month count multiplies monthly pay both in the proportional salary and in
        ' the hourly-cost formula below.
        Dim numMesesVencimento As Integer = New Projecto(IDProjecto).NumeroMesesParaVencimento
        Dim lProfessores As List(Of Formador) = DaFormadores(IDProjecto)
        Dim lNifs As IEnumerable(Of String) = Lists.Distinct(Of Formador, String)(lProfessores, Formador.Columns.NIF)
        Dim lIdProf = lProfessores.Distinct(Formador.Columns.Fk_Professor).ToList
        ' Count = Nothing compares with 0, so a project without linked teachers gives an empty
        ' list before any service call.
        If lIdProf.Count = Nothing Then Return New List(Of DTODocumentosFormador)

        Dim crit As Integer = 242
        If Ano >= 2017 Then crit = 243 'para a crise
        If Ano >= 2021 Then crit = Nothing 'do S2, não existem mais D Posições, só uma rubrica

        Dim dtVenc As DataTable = Nothing
        Dim dtDeducoes As DataTable = Nothing
        ' Payroll calls may throw; the exception is swallowed and any table not yet assigned stays
        ' Nothing, which selects the fallback branch below. The first table is filtered by column
        ' CF, the second by NIF.
        Try
            dtVenc = svc.DaVencimentosInovarPessoal(lNifs, Mes, Ano, 111, True)
            dtVenc.Merge(svc.DaVencimentosInovarPessoal(lNifs, Mes, Ano, crit, True))
            dtDeducoes = svc.DaVencimentosFormadoresInovarPessoal(lNifs, Mes, Ano, 111, True)
            dtDeducoes.Merge(svc.DaVencimentosFormadoresInovarPessoal(lNifs, Mes, Ano, crit, True))
        Catch ex As Exception
        End Try

        Dim lcves As AccaoCollection = New AccaoCollection().Where(Accao.Columns.Fk_Projecto, IDProjecto).Load()
        ' The class list is never Nothing here, so from this caller DaDTComCargasHorarias always
        ' takes its class-filtered branches.
        Dim ltur As List(Of Integer) = lcves.Select(Function(x) x.Fk_Turma).Distinct.ToList

        Dim dtHorasDocente As DataTable = DaDTComCargasHorarias(IDMedida, Ano, Mes, lIdProf, IDProjecto, ltur)
        Dim dTnaoletivas As New Dictionary(Of String, Double)
        ' The non-teaching window is the whole calendar month, from day 1 to Date.DaysInMonth.
        If SincHorasNaoLectivas Then dTnaoletivas = GetNumeroHorasNaoLectivoasProfessor(lNifs, New Date(Ano, Mes, 1), New Date(Ano, Mes, Date.DaysInMonth(Ano, Mes)), IDMedida, IDProjecto, ltur)

        Dim lDTOaRetornar As New List(Of DTODocumentosFormador)

        ''Para cada formador, calcular as remunerações, sem considerar o lastremunerao (que não era correcto) - 08-01-2013
        ''Usar as tabelas do projectoFSE que carrega todos os NIFS - 10-05-2013
        For Each prof In lProfessores
            Dim rowsVencIdent() As DataRow = Nothing
            Dim rowsVencNaoIdent() As DataRow = Nothing
            Dim TipoContrato As String = ""
            Dim TotalLectivas As Double = 0
            Dim HorasSemanais As Double = 0
            Dim HorasCE As Double = 0
            Dim VencBase As Double = 0
            Dim SubRefeicao As Double = 0
            Dim NumDiasUteis As Integer = 0
            Dim Refeicao As Double = 0
            Dim CgaTaxa As Double = 0
            Dim CgaValor As Double = 0
            Dim CustoHoraPOPH As Double = 0
            Dim TotalHorasNaoLectivas As Double = 0

            ' Bond 1 gives type "P" and bond 2 gives "E"; DaFormadores returns only those two
            ' bonds.
            If prof.Fk_Vinculo = 1 Then TipoContrato = "P" Else If prof.Fk_Vinculo = 2 Then TipoContrato = "E"

            '' CALCULO DAS REMUNERAÇÕES
            If dtVenc IsNot Nothing Then rowsVencIdent = dtVenc.Select("CF = " & prof.NIF)
            If dtDeducoes IsNot Nothing Then rowsVencNaoIdent = dtDeducoes.Select("NIF = " & prof.NIF)
            Dim TotalNaoLectivas As Double = 0
            If dtHorasDocente IsNot Nothing Then
                ' Only the first row for the teacher is read, and TotalLectivas is the hours value
                ' of that row.
                Dim rowTempos() As DataRow = dtHorasDocente.Select("FK_Professor = " & prof.Fk_Professor)
                If rowTempos.Length > 0 Then TotalLectivas = DataRows.Try(Of Double)(rowTempos(0), "TotalHoras")
            End If
            ' DataTable.Select returns an empty array rather than Nothing, so this branch runs
            ' only when dtVenc could not be loaded.
            If rowsVencIdent Is Nothing Then
                'FASE DE TUTELA
                If rowsVencNaoIdent IsNot Nothing Then
                    For Each r As DataRow In rowsVencNaoIdent
                        VencBase += Math.Round(UtilService.CDouble(r("VencimentoMes")), 2)
                        SubRefeicao = If(UtilService.CDouble(r("SubsidioDia")) <> 0, UtilService.CDouble(r("SubsidioDia")), SubRefeicao) 'não pode ser zero
                        NumDiasUteis += DataRows.Try(Of Integer)(r, "DiasUteis")
                        Refeicao += UtilService.CDouble(r("Total"))
                        HorasSemanais = UtilService.CDouble(r("HorasSemanais"))
                    Next
                Else
                    ' Without payroll rows, the trainer's figures come from the imported data row
                    ' found by NIF; the meal total and social-security value are derived here,
                    ' e.g. rate 11 on 1000 gives 110.
                    Dim lVencBase = New TabelaDeImportacaoDados(TabelaDeImportacaoDados.Columns.NContribuinte, prof.NIF)
                    If lVencBase IsNot Nothing Then
                        VencBase = Math.Round(lVencBase.VancimentoBase, 2)
                        SubRefeicao = If(lVencBase.SubDiaRefeicao <> Nothing, lVencBase.SubDiaRefeicao, SubRefeicao)
                        NumDiasUteis = lVencBase.NDiasFereicao
                        Refeicao = Math.Round(SubRefeicao * NumDiasUteis, 2)
                        TotalHorasNaoLectivas = lVencBase.HorasSemanais
                        CgaTaxa = lVencBase.TaxaSSCGA
                        CgaValor = Math.Round(CgaTaxa * VencBase / 100, 2)
                    End If
                End If
            Else
                'APANHAMOS O CASO DE O PROFESSOR TER VARIOS CONTRACTOS, ISTO É, NÃO HÁ NECESSIDADE DE PROCURAR UMA TABELA DE ASSISTENTES
                'OU ESPERAR QUE CONSIGAMOS MELHORAR A QUERY PARA CENTRAR OS TRABALHADORES POR NÚMERO MECANOGRÁFICO E NÃO POR NIF

                'CATEGORIAS IGUAIS
                Dim tVencBase As Double = 0
                Dim tVencMensalProp As Double = 0
                Dim tTotalAbonos As Double = 0
                Dim tValorCgaDescontoEfetivo As Double = 0
                ' Each payroll row adds its base pay, and CgaTaxa ends as the rate the service
                ' gives for the last row's salary id.
                For Each TR As DataRow In rowsVencIdent
                    Dim VB As Double = UtilService.CDouble(CStr(TR("VencBase")))
                    tVencBase += VB
                    ' Example: base 1000 with 14 months gives 1000*14/1056 = 13.26.
                    tVencMensalProp += Math.Round(VB * numMesesVencimento / (11 * 12 * 8), 2)
                    tTotalAbonos += UtilService.CDouble(TR("TotalAbonos"))
                    tValorCgaDescontoEfetivo += Math.Round(tVencMensalProp * (TotalLectivas + Dictionaries.Try(Of String, Double)(dTnaoletivas, prof.NIF, 0)), 2)
                    'DESCONTO DECLARADO 10+1+0,5
                    CgaTaxa = svc.DaTaxaDescontoInovarPessoal(CType(TR("IDVencimento"), Integer))
                Next

                'CATEGORIAS DIFERENTES
                'ANTIGO, NOVO
                If rowsVencNaoIdent IsNot Nothing Then
                    ' Each category row adds its monthly pay to VencBase and its hours to teaching
                    ' (Docente true) or non-teaching. The daily subsidy keeps the last non-zero
                    ' value, and vbAntigo ends as the last row's index salary.
                    Dim quantidadeCat As Integer = rowsVencNaoIdent.Length
                    Dim vbAntigo As Double = 0
                    For Each TR As DataRow In rowsVencNaoIdent
                        Dim vmes As Double = Math.Round(UtilService.CDouble(TR("VencimentoMes")), 2)
                        Dim totalabonos As Double = UtilService.CDouble(TR("Total"))
                        Dim horasatribDoc As Double = UtilService.CDouble(TR("HorasSemanais"))
                        vbAntigo = UtilService.CDouble(TR("VencimentoBaseIndice"))
                        VencBase = Math.Round(VencBase + UtilService.CDouble(TR("VencimentoMes")), 2)
                        SubRefeicao = If(UtilService.CDouble(TR("SubsidioDia")) <> 0, UtilService.CDouble(TR("SubsidioDia")), SubRefeicao)
                        NumDiasUteis += DataRows.Try(Of Integer)(TR, "DiasUteis")
                        Refeicao += totalabonos
                        tTotalAbonos += UtilService.CDouble(TR("TotalAbonos"))

                        If DataRows.Try(Of Boolean)(TR, "Docente") Then HorasSemanais += horasatribDoc Else TotalNaoLectivas += horasatribDoc

                    Next
                    Dim data As New Date(Ano, Mes, 1)
                    ' From the cut-over month in this condition, 22 or 25 teaching hours become a
                    ' full 35 with no separate non-teaching hours. Other values are scaled by
                    ' 35/22, e.g. 18 gives 28.64, rounded away from zero to 29. Earlier months
                    ' convert periods to hours with CalculaHorasSemanais.
                    If data >= #09-01-2016# Then 'alteracao -> dia 01-09-2016 - as horas semanais dos formadores passam a ser de 35h
                        If HorasSemanais = 22 OrElse HorasSemanais = 25 Then
                            'horas semanais devem ser 35, e as não lectivas 0. Transformar essas horas em horas semanais 
                            ' para calcular o valor
                            TotalHorasNaoLectivas = 35
                            TotalNaoLectivas = 0
                        Else
                            TotalHorasNaoLectivas = Math.Round(HorasSemanais * 35 / 22, 0, MidpointRounding.AwayFromZero)
                        End If
                    Else
                        ' em vez de ir buscar a tabela InovarDistribuicaoServico, dada a lei das 35h
                        'vamos calcular as horas num só sítio.
                        TotalHorasNaoLectivas = CalculaHorasSemanais(HorasSemanais, IDMedida, Ano, Mes, IDProjecto)
                    End If
                    ' Non-teaching hours from the category rows are added to the weekly hours used
                    ' as the divisor below.
                    TotalHorasNaoLectivas += TotalNaoLectivas
                    ' When the summed pay and the last index salary agree in their integer part,
                    ' the index value replaces the sum, e.g. 1234.2 and 1234.4 both convert to
                    ' 1234.
                    If CInt(vbAntigo) = CInt(VencBase) Then VencBase = vbAntigo
                    CgaValor = CgaTaxa * VencBase / 100
                    ' Pay plus social security times the month count, plus 11 months of meals,
                    ' divided by weekly hours times 48. Example: pay 1500 at rate 11 (165), 14
                    ' months, meals 100, 35 hours gives (1665*14+1100)/1680 = 14.53, and with 20
                    ' teaching hours and no non-teaching ones HorasCE is 290.60.
                    Dim vhora As Double = ((VencBase + CgaValor) * numMesesVencimento + (Refeicao * 11)) / (TotalHorasNaoLectivas * 48)
                    CustoHoraPOPH += vhora
                    Dim hNL As Double = Math.Round(vhora * (TotalLectivas + Dictionaries.Try(Of String, Double)(dTnaoletivas, prof.NIF, 0)), 2)
                    HorasCE += hNL

                End If
            End If
            ' Zero weekly hours would make the divisor above 0, so the hourly cost and imputed
            ' value are set to 0 instead.
            If TotalHorasNaoLectivas = Nothing Then CustoHoraPOPH = 0 : HorasCE = 0
            Dim Ajuste As Double = 0
            ' Ajuste is this NIF's non-teaching hours, or 0 when not synchronising or when the NIF
            ' is absent, and it is added to the teaching hours for TotalHoras.
            If SincHorasNaoLectivas Then Ajuste = Dictionaries.Try(Of String, Double)(dTnaoletivas, prof.NIF, 0)

            ' Argument order matches CarregarDocumentosDoProjecto: the weekly-hours slot gets
            ' TotalHorasNaoLectivas, the non-teaching slot gets Ajuste and the imputed-value slot
            ' gets HorasCE.
            lDTOaRetornar.Add(New DTODocumentosFormador(prof.Nome, VencBase, CgaTaxa, CgaValor, SubRefeicao, NumDiasUteis, Refeicao, TotalHorasNaoLectivas, CustoHoraPOPH, TotalLectivas, Ajuste, TotalLectivas + Ajuste, HorasCE, TipoContrato, Ano, Mes, #01-01-1900#, prof.Pk_Formador))

        Next
        Return lDTOaRetornar
    End Function
    ''' <summary>
    ''' Converts a count of teaching periods to hours using minutes per period: the project's
    ''' setting for measure 1, the default from GetNumeroMinTempoLectivo for measure 2, and 0 for
    ''' any other measure. Example: 22 periods of 50 minutes give 18.33.
    ''' </summary>
    Private Function CalculaHorasSemanais(ByVal nTempos As Double, ByVal idMedida As Integer, ByVal ano As Integer, ByVal mes As Integer, ByVal idProjecto As Integer) As Double
        Dim minLetivo As Double = 0
        If idMedida = 1 Then
            minLetivo = New Projecto(idProjecto).NumMinParaCalculos
        ElseIf idMedida = 2 Then
            ' Nothing passes 0 as the class id, which returns the default of 50 minutes without a
            ' lookup.
            minLetivo = GetNumeroMinTempoLectivo(Nothing)
        End If
        Dim retorno As Double = Math.Round(minLetivo * nTempos / 60, 2)

        Return retorno

    End Function
    ''' <summary>
    ''' Trainers reach a project through its actions; the final query filters the Formador table by
    ''' id, so each trainer comes back once, and only bonds 1 and 2 are kept.
    ''' </summary>
    Private Function DaFormadores(ByVal IDProjecto As Integer) As List(Of Formador)

        Dim lCves As AccaoCollection = New AccaoCollection().Where(Accao.Columns.Fk_Projecto, IDProjecto).Load()
        Dim lIdCves As IEnumerable(Of Integer) = lCves.Distinct(Accao.Columns.Pk_Accao)
        Dim lFormadores As FormadorEmAccaoCollection = DB.Select.From(FormadorEmAccao.Schema).Where(FormadorEmAccao.Columns.Fk_Accao).In(lIdCves).ExecuteAsCollection(Of FormadorEmAccaoCollection)
        Dim lIdFormadores As IEnumerable(Of Integer) = lFormadores.Distinct(FormadorEmAccao.Columns.Fk_Formador)
        Return DB.Select.From(Formador.Schema).Where(Formador.Columns.Pk_Formador).In(lIdFormadores).And(Formador.Columns.Fk_Vinculo).In(1, 2).ExecuteAsCollection(Of FormadorCollection).GetList()

    End Function
    ''' <summary>
    ''' Returns non-teaching hours keyed by NIF for the given period, computed per measure. Case 3
    ''' and any measure without a case give an empty dictionary, and a NIF seen twice keeps the last
    ''' value written.
    ''' </summary>
    Public Function GetNumeroHorasNaoLectivoasProfessor(nifs As IEnumerable(Of String), inicio As Date, fim As Date, medida As Integer, idProjecto As Integer, lIdTurmas As List(Of Integer)) As Dictionary(Of String, Double)
        Dim d As New Dictionary(Of String, Double)
        Select Case medida
            Case 1
                'APENAS SE REFERE AOS ESTAGIOS

                'AO +1 MES -> QUANDO ESTOU A IMPUTAR DEZEMBRO; JANEIRO JÁ NÂO EXISTE
                Dim numMinTempoLectivo As Double = New InovarProfissionalDAL.DAL.FSEService().GetMinutosTempoLetivo(1, inicio.Year, inicio.Month)
                Dim lHoras As List(Of InovarProfissionalDAL.DAL.TemposAtividadeNaoLetivas_FSE) = New InovarProfissionalDAL.DAL.FSEService().GetTotalTemposAtividadesNaoLetivas(nifs.ToList, True, True, inicio, fim)
                Dim dHorasCorrespodenciaNL As New Dictionary(Of Integer, Double)
                ' Correspondence hours are optional: a failure leaves the empty dictionary, and
                ' only the period-based hours count.
                Try
                    dHorasCorrespodenciaNL = New InovarServices.CorrespondenciaAtividadesNaoLetivaService().GetTotalTemposAtividadesNaoLetivas(nifs.ToList, inicio, fim, MilaLia.Core.[Shared].AppItem.Basico, lIdTurmas)
                Catch ex As Exception
                End Try
                For Each r In lHoras
                    ' Periods convert to hours, e.g. 10 periods of 50 minutes give 8.33, and
                    ' correspondence hours for the same NIF are added on top.
                    Dim tempos As Double = Math.Round(r._TotalTempos * numMinTempoLectivo / 60, 2)
                    'SOMA_AS_CORRESPONDENCIA_DE_ACORDO_COM_AS_HORAS_DADAS
                    tempos += Dictionaries.Try(Of Integer, Double)(dHorasCorrespodenciaNL, r._NIFDocente, 0)
                    d(r._NIFDocente) = tempos
                Next
            Case 2
                ' Argument 0 returns the fixed 50 minutes, e.g. 6 summaries give 5 hours.
                Dim dur As Double = GetNumeroMinTempoLectivo(0)
                Dim svc As New InovarServices.EnsinoBasico.ProfessorService
                Dim lProf As List(Of InovarServices.EnsinoBasico.ProfessorService.ContagemSumariosNaoLectivos) = svc.DaContagemSumariosNaoLectivosDoCEFDoDocente(nifs, inicio, fim)
                For Each i In lProf
                    Dim tempos As Double = Math.Round(i.Quantidade * dur / 60, 2)
                    d(CStr(i.NIF)) = tempos
                Next
            Case 4, 9
                ' Measures 4 and 9 take hours from role summaries, which DaCargasHorariasEFACargos
                ' already keys by NIF.
                d = DaCargasHorariasEFACargos(nifs.ToList, inicio.Year, inicio.Month, lIdTurmas)
            Case 3

        End Select

        Return d

    End Function
    ''' <summary>
    ''' Select Case True runs the first case whose condition holds, choosing the hours source by
    ''' measure and by whether a class filter is given. Each source returns FK_Professor and
    ''' TotalHoras in hours. Measures other than 1, 2, 11, 4 and 9 get Nothing, which
    ''' RecalcularDocumentosBase treats as no teaching hours.
    ''' </summary>
    Public Function DaDTComCargasHorarias(ByVal idMedida As Integer, ByVal ano As Integer, ByVal mes As Integer, ByVal lIDProf As List(Of Integer), ByVal idProjecto As Integer, Optional ByVal lIDTurma As List(Of Integer) = Nothing) As DataTable
        Dim bool As Boolean = True
        Select Case bool

            Case idMedida = 1 And lIDTurma Is Nothing
                Return QueryProfissional(lIDProf, ano, mes, idProjecto)

            Case idMedida = 1 And lIDTurma IsNot Nothing
                Return QueryProfissional(lIDProf, ano, mes, idProjecto, lIDTurma)

            Case Lists.IsIn(idMedida, New Integer() {2, 11}) And lIDTurma Is Nothing
                Return DaCargasHorariasIdent(lIDProf, ano, mes)

            Case Lists.IsIn(idMedida, New Integer() {2, 11}) And lIDTurma IsNot Nothing
                Return DaCargasHorariasIdent(lIDProf, ano, mes, lIDTurma)

            Case Lists.IsIn(idMedida, New Integer() {4, 9}) And lIDTurma Is Nothing
                Return DaCargasHorariasEFA(lIDProf, ano, mes)

            Case Lists.IsIn(idMedida, New Integer() {4, 9}) And lIDTurma IsNot Nothing
                Return DaCargasHorariasEFA(lIDProf, ano, mes, lIDTurma)

        End Select

        Return Nothing

    End Function
    ''' <summary>
    ''' Teaching hours of professional-school teachers: internship orientation time from FCT
    ''' summaries plus lesson periods converted with the school's minutes per period. Only summaries
    ''' flagged ExportarFSE count, and the optional class list narrows both queries. Each requested
    ''' teacher gets a row, because every id gets an orientation entry and ids missing from the
    ''' lesson query are appended, with 0 when neither source has anything.
    ''' </summary>
    Private Function QueryProfissional(lIDProf As List(Of Integer), Ano As Integer, Mes As Integer, idProjecto As Integer, Optional lIDTurma As List(Of Integer) = Nothing) As DataTable

        Dim idEscola As Integer = New InovarProfissionalDAL.DAL.Escola(1).Pk_Escola
        Dim numMinTempoLectivo As Double = New InovarProfissionalDAL.DAL.FSEService().GetMinutosTempoLetivo(idEscola, Ano, Mes)

        Dim strSQLsum As String = "Select DISTINCT M_MatriculaAlunoFCTEstagio.FK_ProfessorOrientador, M_SumarioOrientadorAluno.DataSumario, " _
            & "M_SumarioOrientadorAluno.HoraInicioSumario,  M_SumarioOrientadorAluno.HoraFimSumario " _
            & "FROM M_MatriculaAlunoFCT " _
            & "INNER JOIN M_MatriculaAlunoFCTEstagio ON M_MatriculaAlunoFCT.PK_MatriculaAlunoFCT = M_MatriculaAlunoFCTEstagio.FK_MatriculaAlunoFCT " _
            & "INNER JOIN M_SumarioOrientadorAluno ON M_MatriculaAlunoFCT.PK_MatriculaAlunoFCT = M_SumarioOrientadorAluno.FK_MatriculaAlunoFCT " _
            & "INNER JOIN M_Turma ON FK_Turma = PK_Turma " _
            & "WHERE M_MatriculaAlunoFCTEstagio.FK_ProfessorOrientador IN " & UtilService.BuildIN(lIDProf) & " AND (YEAR(DataSumario) = " & Ano & ")" _
                & " AND (MONTH(DataSumario) = " & Mes & ") AND ExportarFSE <> 0 "
        If lIDTurma IsNot Nothing Then strSQLsum = strSQLsum & "AND PK_Turma IN " & UtilService.BuildIN(lIDTurma) & " "

        Dim dtSumarios As DataTable = MilaLia.Core.SQL.Q(MilaLia.Core.[Shared].BdItem.ProfissionalInfo, strSQLsum)

        Dim dictHoras As New Dictionary(Of Integer, Double)
        For Each id In lIDProf
            Dim rows() As DataRow = dtSumarios.Select("FK_ProfessorOrientador = " & id)
            ' A zero TimeSpan, so teachers without orientation summaries end with 0 hours.
            Dim TotalHoras As TimeSpan = Nothing
            For Each r In rows
                Dim DataSumario = DataRows.Try(Of Date)(r, "DataSumario")
                Dim HoraInicioSumario = DataRows.Try(Of String)(r, "HoraInicioSumario")
                Dim HoraFimSumario = DataRows.Try(Of String)(r, "HoraFimSumario")
                Dim horaInicio As Integer = 0
                Dim minInicio As Integer = 0
                ' Start and end are parsed as hour and minute separated by a colon; an empty or
                ' non-numeric hour leaves both parts at 0.
                If HoraInicioSumario <> "" Then
                    Dim arrHora() As String = Split(HoraInicioSumario, ":")
                    If IsNumeric(arrHora(0)) Then horaInicio = CInt(arrHora(0))
                    If IsNumeric(arrHora(0)) AndAlso arrHora.Length > 1 Then minInicio = CInt(arrHora(1))
                End If
                Dim horaFim As Integer = 0
                Dim minFim As Integer = 0
                If HoraFimSumario <> "" Then
                    Dim arrHora() As String = Split(HoraFimSumario, ":")
                    If IsNumeric(arrHora(0)) Then horaFim = CInt(arrHora(0))
                    If IsNumeric(arrHora(0)) AndAlso arrHora.Length > 1 Then minFim = CInt(arrHora(1))
                End If
                ' Duration is end minus start on the summary's date, e.g. 09:00 to 10:30 adds 1.5
                ' hours.
                Dim inicio As Date = DataSumario.Add(New TimeSpan(horaInicio, minInicio, 0))
                Dim fim As Date = DataSumario.Add(New TimeSpan(horaFim, minFim, 0))
                Dim dHora As TimeSpan = fim - inicio
                TotalHoras = TotalHoras.Add(dHora)
            Next
            dictHoras(id) = TotalHoras.TotalHours
        Next

        ' The inner query groups by teacher, date, start and end so a period summarised for
        ' several classes counts once, and the outer query counts those periods per teacher.
        Dim strSQL As String = "SELECT FK_Professor, cast(count(*) as decimal) TotalHoras "
        strSQL &= "from ( "
        strSQL &= "SELECT FK_Professor "
        strSQL &= "FROM P_ProfessorSumario "
        strSQL &= "JOIN M_Turma ON FK_Turma = PK_Turma "
        strSQL &= "WHERE (FK_Professor IN " & UtilService.BuildIN(lIDProf) & ") AND (YEAR(DataSumario) = " & Ano & ") AND (MONTH(DataSumario) = " & Mes & ") AND ExportarFSE <> 0 "
        If lIDTurma IsNot Nothing Then strSQL &= "AND PK_Turma IN " & UtilService.BuildIN(lIDTurma) & " "

        strSQL &= "GROUP BY FK_Professor, DataSumario, HoraInicio, HoraFim) as xpto "
        strSQL &= "group by fk_professor"

        ' Lesson periods come from the SubSonic provider's default connection, a different source
        ' from the orientation summaries above.
        Dim dt As DataTable = UtilService.GetDataSet(DataService.GetInstance("SubSonicProvider").DefaultConnectionString, strSQL).Tables(0)
        Dim dtNifs = dt.Distinct("FK_Professor")

        For Each r As DataRow In dt.Rows
            Dim idProf As Integer = DataRows.Try(Of Integer)(r, "FK_Professor")
            Dim TotHorasNaoL As Decimal = CType(r.Item("TotalHoras"), Decimal)

            ' Periods convert to hours, e.g. 12 periods of 45 minutes give 9, and the teacher's
            ' orientation hours are added; despite the name, the value is in hours.
            Dim NumMinutosNaoL As Double = Math.Round(TotHorasNaoL * numMinTempoLectivo / 60, 2)
            If dictHoras.ContainsKey(idProf) Then
                NumMinutosNaoL += dictHoras(idProf)
            End If
            r.Item("TotalHoras") = NumMinutosNaoL
        Next
        ' Teachers with orientation entries but no lesson periods are appended; dtNifs holds
        ' teacher ids, not NIFs.
        For Each FK_Professor In dictHoras.Where(Function(x) Not dtNifs.Contains(x.Key))
            dt.Rows.Add(FK_Professor.Key, Math.Round(FK_Professor.Value, 2))
        Next
        Return dt

    End Function
    ''' <summary>
    ''' Counts each teacher's lesson summaries per class in the month and converts the count to
    ''' hours with that class's minutes per period, e.g. 30 summaries at 45 minutes give 22.5. There
    ''' is one row per teacher and class, so a teacher with several classes appears more than once.
    ''' </summary>
    Public Function DaCargasHorariasIdent(ByVal lIDProf As List(Of Integer), ByVal Ano As Integer, ByVal Mes As Integer, Optional ByVal lIDTurma As List(Of Integer) = Nothing) As DataTable

        Dim strSQL As String = "SELECT FK_Professor, FK_Turma, CAST(COUNT(PK_ProfessorSumario) AS FLOAT) AS TotalHoras "
        strSQL &= "FROM P_ProfessorSumario "
        strSQL &= "JOIN M_Turma ON FK_Turma = PK_Turma "
        strSQL &= "WHERE (FK_Professor IN " & UtilService.BuildIN(lIDProf) & ") AND (YEAR(DataSumario) = " & Ano & ") AND (MONTH(DataSumario) = " & Mes & ") "
        If lIDTurma IsNot Nothing Then strSQL &= "AND Fk_Turma IN " & UtilService.BuildIN(lIDTurma) & " "
        strSQL &= "GROUP BY FK_Professor, FK_Turma"

        Dim dt As DataTable = UtilService.GetDataSet(SubsonicProviderHelpers.Basico, strSQL).Tables(0)
        For Each r As DataRow In dt.Rows
            Dim idTurma As Integer = DataRows.Try(r, "FK_Turma", 0)
            Dim minLetivo As Double = GetNumeroMinTempoLectivo(idTurma)
            Dim totHoraMes As Double = CDbl(r("TotalHoras"))
            Dim TotMinMes As Double = Math.Round(totHoraMes * minLetivo / 60, 2)
            r("TotalHoras") = TotMinMes
        Next

        Return dt

    End Function
    Public Function DaCargasHorariasEFA(ByVal lIDProf As List(Of Integer), ByVal Ano As Integer, ByVal Mes As Integer, Optional ByVal lIDTurma As List(Of Integer) = Nothing) As DataTable


        ' Summary ids of school modules of discipline 13 are excluded below; -1 is added so the
        ' NOT IN list is never empty, which would otherwise make invalid SQL.
        Dim lmoduloParticipacao As List(Of Integer) = DataTables.Distinct(MilaLia.Core.SQL.Q(SubsonicProviderHelpers.Efa, "select distinct s.Pk_sumario from M_ModuloTurma join C_Modulo m on Fk_Modulo = Pk_Modulo join S_Sumario s on s.Fk_Modulo = Pk_ModuloTurma where m.Fk_Disciplina = 13 and TipoModulo = 'Escolar'"))
        lmoduloParticipacao.Add(-1)
        ' DISTINCT on teacher, date, start and end counts a time slot once even when several
        ' summaries share it.
        Dim QRY As String = "select distinct FK_Professor, Data, HoraInicio, HoraFim from S_Sumario "
        QRY &= "WHERE (FK_Professor IN " & UtilService.BuildIN(lIDProf) & ") AND (YEAR(data) = " & Ano & ") AND (MONTH(data) = " & Mes & ") AND isnull(FK_Disciplina, 0) <> 13 "
        QRY &= "AND Pk_sumario NOT IN (" & lmoduloParticipacao.ToCsv & ")"
        If lIDTurma IsNot Nothing Then QRY &= "AND Fk_Turma IN " & UtilService.BuildIN(lIDTurma) & " "
        Dim dt As DataTable = MilaLia.Core.SQL.Q(SubsonicProviderHelpers.Efa, QRY)
        Dim dt22 As New DataTable
        dt22.Columns.Add("FK_Professor", GetType(Integer))
        dt22.Columns.Add("TotalHoras", GetType(Double))
        dt22.AcceptChanges()
        Dim dTemposLetivos As New Dictionary(Of Integer, Double)
        For Each r As DataRow In dt.Rows
            Dim idProf As Integer = DataRows.Try(r, "FK_Professor", 0)
            Dim inicio() As String = Split(DataRows.Try(r, "HoraInicio"), ":")
            Dim fim() As String = Split(DataRows.Try(r, "HoraFim"), ":")
            Dim dtInicio As New TimeSpan(CInt(inicio(0)), CInt(inicio(1)), 0)
            Dim dtFim As New TimeSpan(CInt(fim(0)), CInt(fim(1)), 0)
            ' An end earlier than the start is read as crossing midnight, e.g. 23:00 to 01:00
            ' gives 2 hours.
            If dtFim < dtInicio Then
                dtFim = dtFim.Add(New TimeSpan(1, 0, 0, 0, 0))
            End If
            Dim dtDuracao As TimeSpan = dtFim - dtInicio
            If dTemposLetivos.ContainsKey(idProf) Then
                dTemposLetivos(idProf) += dtDuracao.TotalHours
            Else
                dTemposLetivos(idProf) = dtDuracao.TotalHours
            End If

        Next
        ' One row per teacher with the summed hours; teachers without summaries get no row.
        For Each kvp In dTemposLetivos
            dt22.Rows.Add(kvp.Key, kvp.Value)
        Next

        Return dt22
    End Function
    ''' <summary>
    ''' Role-summary hours per NIF for a month. NIFs are mapped to teacher ids, slot durations are
    ''' summed per teacher, and each total is stored under that teacher's NIF. Example: 14:00 to
    ''' 15:30 adds 1.5 hours.
    ''' </summary>
    Public Function DaCargasHorariasEFACargos(ByVal lnifs As List(Of String), ByVal Ano As Integer, ByVal Mes As Integer, Optional ByVal lIDTurma As List(Of Integer) = Nothing) As Dictionary(Of String, Double)

        Dim lProfessoresBim As List(Of InovarDal.DALIDENT.Professor) = New InovarDal.DALIDENT.ProfessorCollection().Where(InovarDal.DALIDENT.Professor.Columns.NumeroContribuinte, Comparison.In, lnifs).Load.ToList
        Dim lidProfessores = lProfessoresBim.Select(Function(x) x.Pk_Professor).Distinct
        Dim QRY As String = "select distinct FK_Professor, Data, HoraInicio, HoraFim from S_SumarioCargo "
        QRY &= "WHERE (FK_Professor IN " & UtilService.BuildIN(lidProfessores) & ") AND (YEAR(data) = " & Ano & ") AND (MONTH(data) = " & Mes & ") "
        If lIDTurma IsNot Nothing Then QRY &= "AND Fk_Turma IN " & UtilService.BuildIN(lIDTurma) & " "
        Dim dt As DataTable = UtilService.GetDataSet(SubsonicProviderHelpers.Efa, QRY).Tables(0)
        Dim dt22 As New DataTable
        dt22.Columns.Add("FK_Professor", GetType(Integer))
        dt22.Columns.Add("TotalHoras", GetType(Double))
        dt22.AcceptChanges()
        Dim dPorProf As New Dictionary(Of String, Double)
        For Each r As DataRow In dt.Rows
            Dim idProfBase = DataRows.Try(Of Integer)(r, "FK_Professor")
            ' The teacher is looked up among those loaded for the NIFs, since the query was
            ' limited to their ids.
            Dim iProfessor As InovarDal.DALIDENT.Professor = lProfessoresBim.Find(Function(x) x.Pk_Professor = idProfBase)
            Dim inicio() As String = Split(DataRows.Try(Of String)(r, "HoraInicio"), ":")
            Dim fim() As String = Split(DataRows.Try(Of String)(r, "HoraFim"), ":")
            Dim dtInicio As New TimeSpan(CInt(inicio(0)), CInt(inicio(1)), 0)
            Dim dtFim As New TimeSpan(CInt(fim(0)), CInt(fim(1)), 0)
            Dim dtDuracao As TimeSpan = dtFim - dtInicio
            If dPorProf.ContainsKey(iProfessor.NumeroContribuinte) Then
                dPorProf(iProfessor.NumeroContribuinte) += dtDuracao.TotalHours
            Else
                dPorProf(iProfessor.NumeroContribuinte) = dtDuracao.TotalHours
            End If
        Next

        Return dPorProf
    End Function

    ''' <summary>
    ''' Minutes per lesson period for a class: 50 when the id is 0 or the class has no summary
    ''' configuration, otherwise the configured value.
    ''' </summary>
    Private Function GetNumeroMinTempoLectivo(Optional ByVal idTurma As Integer = Nothing) As Double
        If idTurma = 0 Then Return 50
        Dim cnfSumario As InovarDal.DataStructRegular.ConfigTurmaSumario = CType(New InovarServices.DadosExtraTurmaService(), InovarServices.IDadosExtraTurmaService).Get(Of InovarDal.DataStructRegular.ConfigTurmaSumario)(idTurma)
        If cnfSumario Is Nothing Then Return 50
        Return cnfSumario.MinutosTempoLectivo
    End Function

#End Region
    ''' <summary>
    ''' Hides the link and Documento of each listed trainer for a month instead of deleting them:
    ''' their keys are negated, e.g. trainer 57 becomes -57. Queries in this class compare those
    ''' columns with requested ids, so negated rows stop matching, and a repeated call finds nothing
    ''' to change.
    ''' </summary>
    Public Sub ApagaDocumentosAdmin(lDocs As List(Of DTODocumentosFormador), mes As Integer, ano As Integer, idProjecto As Integer)
        Dim mesImp As MesesImputacao = DB.Select.From(MesesImputacao.Schema).Where(MesesImputacao.Columns.NumeracaoMes).IsEqualTo(mes).And(MesesImputacao.Columns.Fk_Projecto).IsEqualTo(idProjecto).
                    ExecuteSingle(Of MesesImputacao)()
        Dim vencimento As VencimentosFormador = DB.Select.From(VencimentosFormador.Schema).Where(VencimentosFormador.Columns.Ano).IsEqualTo(ano).And(VencimentosFormador.Columns.Fk_Mes).IsEqualTo(mesImp.Pk_Mes).
            ExecuteAsCollection(Of VencimentosFormadorCollection).FirstOrDefault
        ' Without a header for the month and year, there is nothing to hide.
        If vencimento Is Nothing Then Exit Sub
        For Each d In lDocs
            Dim docImp As DocumentosVencimentosFormador = DB.Select.From(DocumentosVencimentosFormador.Schema).Where(DocumentosVencimentosFormador.Columns.Fk_Formador).IsEqualTo(d.IDProfessor).
                And(DocumentosVencimentosFormador.Columns.Fk_VencimentosFormador).IsEqualTo(vencimento.Pk_VencimentosFormador).ExecuteAsCollection(Of DocumentosVencimentosFormadorCollection).FirstOrDefault
            If docImp Is Nothing Then Continue For
            docImp.Fk_Formador = docImp.Fk_Formador * -1
            docImp.Fk_VencimentosFormador = docImp.Fk_VencimentosFormador * -1
            docImp.Save()

            ' The Documento is loaded by key, and its project and MEFF are negated too, so the
            ' Documento lookup in GuardarDocumentos no longer finds it.
            Dim docGeral As New Documento(docImp.Fk_Documento)
            docGeral.Fk_Projecto = docGeral.Fk_Projecto * -1
            docGeral.Fk_MEFF = docGeral.Fk_MEFF * -1
            docGeral.Save()

        Next
    End Sub

    ''' <summary>
    ''' True when any listed trainer has unprocessed banked hours from before the given month.
    ''' </summary>
    Public Shared Function VerificaTemAcumulados(idProjeto As Integer, ano As Integer, mes As Integer, lIdFormadores As List(Of Integer)) As Boolean
        Return GetAcumuladosAnterior(idProjeto, ano, mes, lIdFormadores).Any()
    End Function

    ''' <summary>
    ''' Returns unprocessed hour-bank entries from before the given month, grouped by trainer name
    ''' in name order, for listed trainers linked to the project through an action and matched by
    ''' NIF. The SQL keeps years up to ano, and the in-memory filter drops the current and later
    ''' months of that year: for month 5 of year Y, Y/3 stays, Y/5 and Y/7 drop, and any month of an
    ''' earlier year stays.
    ''' </summary>
    Public Shared Function GetAcumuladosAnterior(idProjeto As Integer, ano As Integer, mes As Integer, lIdFormadores As List(Of Integer)) As Dictionary(Of String, List(Of BancoDeHoras))
        Dim lFormadoresProjeto = DB.Select.From(Formador.Schema).InnerJoin(FormadorEmAccao.Fk_FormadorColumn, Formador.Pk_FormadorColumn).
                                                                InnerJoin(Accao.Pk_AccaoColumn,
                           FormadorEmAccao.Fk_AccaoColumn).Where(Accao.Columns.Fk_Projecto).IsEqualTo(idProjeto).And(Formador.Columns.Pk_Formador).In(lIdFormadores).ExecuteAsCollection(Of FormadorCollection)

        Dim consulta = DB.Select.From(Tables.BancoDeHoras).Where(BancoDeHoras.Columns.Fk_Projecto).IsEqualTo(idProjeto).And(BancoDeHoras.Columns.Ano).IsLessThanOrEqualTo(ano).And(BancoDeHoras.Columns.NIF)
        Dim lBHAnteriores = consulta.In(lFormadoresProjeto.Select(Function(x) x.NIF).Distinct).And(BancoDeHoras.Columns.Processado).IsEqualTo(0).ExecuteAsCollection(Of BancoDeHorasCollection).Where(Function(x) x.Ano < ano OrElse x.Meses < mes).ToList

        Dim dRetorno As New Dictionary(Of String, List(Of BancoDeHoras))
        ' A trainer in several actions can appear more than once in the join; keying by name means
        ' a repeat writes the same list again.
        For Each iFormador As Formador In lFormadoresProjeto.OrderBy(Function(x) x.Nome)
            Dim formadorAtual = iFormador
            Dim lBHForm = lBHAnteriores.FindAll(Function(x) x.NIF = formadorAtual.NIF)
            If Not lBHForm.Any Then Continue For
            dRetorno(formadorAtual.Nome) = lBHForm
        Next

        Return dRetorno
    End Function
End Class
End Namespace
