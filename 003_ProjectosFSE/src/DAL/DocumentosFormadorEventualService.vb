' Builds, recalculates, saves and deletes the monthly cost records for a project's eventual
' trainers. It uses SubSonic active-record classes and raw SQL. GetDocumentosEventuais collects
' the project's trainers through its actions and counts their lesson summaries for one month in
' one of two databases. It combines those hour counts with payroll rows from the FSE service, and
' AddFormadoresCasoNaoEncontradoNosVencimentos appends any trainer the payroll loop did not cover.
' RefreshHorasECalculaDocumentos recomputes an edited list, and AddDocumentos persists a list
' under the month's FormadorEventual header, writing one Documento and one
' DocumentoFormadorEventual per kept row. Hour counts are matched to trainers by professor key and
' payroll detail rows by NIF.
Imports SubSonic
Imports ProjectosFSE.DTO
Imports ProjectosFSE.DAL
Imports System.Linq
Imports System.Data
Imports System.Collections.Generic
Imports InovarDal.SubSonicHelper.ConnString
Imports MilaLia.Core
Imports MilaLia.Core.Extensions.Collections
Imports MilaLia.Core.Extensions.Data
Imports InovarServices
Imports InovarProfissionalDAL


Namespace DAL
''' <summary>
''' Keeps no fields; each method runs its own queries and creates the other services it needs on the
''' spot.
''' </summary>
Public Class DocumentosFormadorEventualService

#Region "GET"

    ''' <summary>
    ''' Matches on Fk_Documento, the key of the general Documento, not on the
    ''' DocumentoFormadorEventual primary key, and then loads the Formador that row points to.
    ''' </summary>
    Public Function GetFormadorDoDocumento(Pk_Documento As Integer) As Formador

        Dim docfe As New DocumentoFormadorEventual(DocumentoFormadorEventual.Columns.Fk_Documento, Pk_Documento)
        Dim form As New Formador(docfe.Fk_Formador)

        Return form


    End Function

    ''' <summary>
    ''' Uses the same Fk_Documento lookup as GetFormadorDoDocumento but returns the
    ''' DocumentoFormadorEventual row itself.
    ''' </summary>
    Public Function GetDocumento(Pk_Documento As Integer) As DocumentoFormadorEventual

        Dim docfe As New DocumentoFormadorEventual(DocumentoFormadorEventual.Columns.Fk_Documento, Pk_Documento)
        Return docfe


    End Function
    ''' <summary>
    ''' Returns one view per stored document whose Fk_FormandoEventual equals the given header key.
    ''' Name and NIF come from FormadoresServices, so each document costs one extra trainer lookup.
    ''' The classification is fixed to "2.1.3", and the stored primary key goes into the
    ''' document-key position that generated rows fill with 0.
    ''' </summary>
    Public Function GetDocumentosFormEvent(Pk_FormEvent As Integer) As List(Of DocumentoFormadorEventualView)

        Dim lista As New List(Of DocumentoFormadorEventualView)

        ' Both Where arguments are used as an equality filter, and Load runs a single query for
        ' all documents of the header.
        Dim listadoc As DocumentoFormadorEventualCollection = (New DocumentoFormadorEventualCollection).Where(DocumentoFormadorEventual.Columns.Fk_FormandoEventual, Pk_FormEvent).Load

        For Each doc In listadoc
            Dim form As Formador = (New FormadoresServices).GetFormador(doc.Fk_Formador)

            Dim dto As New DocumentoFormadorEventualView(form.Nome,
                                                         doc.TotalRemuneracaoEfectiva,
                                                         doc.RemuneracaoHora,
                                                         doc.TotalProjecto,
                                                         doc.NHorasProjecto,
                                                         doc.TotalImputado,
                                                         doc.PercentagemImputado,
                                                         doc.NHorasImputado,
                                                         doc.RemHora,
                                                         "2.1.3",
                                                         doc.Observacoes,
                                                         doc.NFVencimentoImputado,
                                                         doc.TotalAbonosImputado,
                                                         doc.Pk_DocumentoFormadorEventual,
                                                         doc.Fk_Formador,
                                                         form.NIF,
                                                         doc.VencimentoMensal,
                                                         doc.TaxaSSCGA,
                                                         doc.ValorSSCGA,
                                                         doc.SubDiaRefeicao,
                                                         doc.NumDiasUteisRefeicao,
                                                         doc.TotalRefeicao,
                                                         doc.HorasSemanais,
                                                         doc.CustoHoraPOPH,
                                                         doc.HorasMensaisLectivas,
                                                         doc.HorasMensaisNaoLectivas,
                                                         doc.TotalHorasMensais,
                                                         doc.TotalImputadoCandidatura,
                                                         "")
            lista.Add(dto)
        Next

        Return lista

    End Function

    ''' <summary>
    ''' Returns the single header for a project, year and month. AddDocumentos treats a Nothing
    ''' result as "no header yet" and creates one.
    ''' </summary>
    Public Function GetFormadorEvententual(Pk_Projecto As Integer, Ano As Integer, Fk_Mes As Integer) As FormadorEventual

        Return DB.Select.From(FormadorEventual.Schema) _
                .Where(FormadorEventual.Columns.Fk_Projecto).IsEqualTo(Pk_Projecto) _
                .And(FormadorEventual.Columns.Ano).IsEqualTo(Ano) _
                .And(FormadorEventual.Columns.Fk_Mes).IsEqualTo(Fk_Mes).ExecuteSingle(Of FormadorEventual)()

    End Function

    ''' <summary>
    ''' Counts lesson summaries per professor for one calendar month in the Basico database, so each
    ''' summary row counts as one hour. The first table of the DataSet has FK_Professor and
    ''' TotalHoras, and callers compare that first column with Formador.Fk_Professor.
    ''' </summary>
    Public Function GetCargasHorariaIdent(ListaPkProf As IEnumerable(Of Integer), Ano As Integer, Mes As Integer) As DataSet

        Dim UtilServ As New InovarServices.GLOBAL_.UtilService
        Dim anoNovo As Integer = Ano
        If Lists.IsIn(Mes, {1, 2, 3, 4, 5, 6, 7, 8}) Then
            anoNovo = Ano - 1
        End If

        ' BuildIN turns the professor keys into the text of an IN list, which is spliced straight
        ' into the WHERE clause below.
        Dim string_listaProf As String = UtilService.BuildIN(ListaPkProf, "")

        ' TotalHoras is the number of summary rows per professor; for example, 12 summaries in the
        ' month give 12.
        Dim SQL As String =
                "SELECT FK_Professor, CASE WHEN (COUNT(PK_ProfessorSumario) IS NULL) THEN 0 ELSE COUNT(PK_ProfessorSumario) END AS TotalHoras "
        SQL = SQL & "FROM P_ProfessorSumario "
        SQL = SQL & "JOIN M_Turma ON FK_Turma = PK_Turma "
        ' The year and month filters use the Ano and Mes arguments exactly as passed.
        SQL = SQL & "WHERE (FK_Professor IN " & string_listaProf & ") AND (YEAR(DataSumario) = " & Ano & ") AND (MONTH(DataSumario) = " & Mes & ") "
        ' Only summaries whose class has an FK_Ano in this fixed set are counted; the profissional
        ' variant has neither this filter nor the class join.
        SQL = SQL & "AND FK_Ano IN (18, 19, 20, 21, 22, 23, 42, 43, 44, 45) "
        SQL = SQL & "GROUP BY FK_Professor"

        ' Runs on the Basico connection; GetCargasHorariaProfissional uses the Profissional one.
        Dim ds As DataSet = UtilService.GetDataSet(InovarDal.SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, SQL)


        Return ds

    End Function

    ''' <summary>
    ''' Counts summaries per professor like GetCargasHorariaIdent, but in the Profissional database
    ''' and with no class join or year-of-study filter. It returns the same two-column shape, so
    ''' callers can switch between the two on temProfissional alone.
    ''' </summary>
    Public Function GetCargasHorariaProfissional(ListaPkProf As IEnumerable(Of Integer), Ano As Integer, Mes As Integer) As DataSet

        Dim UtilServ As New InovarProfissionalDAL.DAL.UtilService
        Dim Pk_Escola As Integer = New InovarProfissionalDAL.DAL.Escola(1).Pk_Escola

        Dim string_listaProf As String = UtilService.BuildIN(ListaPkProf, "")

        Dim SQL As String =
                "SELECT FK_Professor, CASE WHEN (COUNT(PK_ProfessorSumario) IS NULL) THEN 0 ELSE COUNT(PK_ProfessorSumario) END AS TotalHoras "
        SQL = SQL & "FROM P_ProfessorSumario "
        SQL = SQL & "WHERE (FK_Professor IN " & string_listaProf & ") AND (YEAR(DataSumario) = " & Ano & ") AND (MONTH(DataSumario) = " & Mes & ") "

        SQL = SQL & "GROUP BY FK_Professor"

        ' Runs on the Profissional connection and returns rows of FK_Professor and TotalHoras.
        Dim ds As DataSet = UtilService.GetDataSet(InovarDal.SubSonicHelper.ConnString.SubsonicProviderHelpers.Profissional, SQL)


        Return ds

    End Function


    ''' <summary>
    ''' Returns the month rows of the project that are not blocked.
    ''' </summary>
    Public Function GetMesesNaoBloqueados(Pk_Projecto As Integer) As MesesImputacaoCollection

        Return (New MesesImputacaoCollection).Where(MesesImputacao.Columns.Fk_Projecto, Pk_Projecto).Where(MesesImputacao.Columns.Bloqueado, False).Load


    End Function


    ''' <summary>
    ''' Builds the proposed documents for one project month. It first finds the trainers, then their
    ''' hours in the database chosen by temProfissional, then the payroll tables when
    ''' temContabilidade is set. It creates one row per payroll row and lets
    ''' AddFormadoresCasoNaoEncontradoNosVencimentos add the trainers that the loop did not cover.
    ''' </summary>
    Public Function GetDocumentosEventuais(Pk_Projecto As Integer, Ano As Integer, Mes As Integer, idescola As Integer, ValorRubrica As Double, temProfissional As Boolean, temContabilidade As Boolean) As List(Of DocumentoFormadorEventualView)

        Dim FSE As New InovarServices.Pessoal.FSEService

        Dim lista_formadores As List(Of Formador) = GetFormadoresParaDocumentoFormadoresEventuais(Pk_Projecto).ToList
        ' The NIF list selects the payroll rows, and the professor-key list selects the hour
        ' counts.
        Dim lista_Nifs As IEnumerable(Of String) = Lists.Distinct(lista_formadores, Formador.Columns.NIF)
        Dim lista_pkProfessor As IEnumerable(Of Integer) = Lists.Distinct(lista_formadores, Formador.Columns.Fk_Professor)

        ' When no trainer qualifies, callers get Nothing rather than an empty list and must check
        ' for it.
        If lista_pkProfessor.Count = 0 Then Return Nothing

        ' Select with no filter returns every row of the first table, so dtprof holds one
        ' (FK_Professor, TotalHoras) row per professor that has summaries.
        Dim dtprof As New List(Of DataRow)
        If temProfissional Then
            dtprof = GetCargasHorariaProfissional(lista_pkProfessor, Ano, Mes).Tables(0).Select.ToList
        Else
            dtprof = GetCargasHorariaIdent(lista_pkProfessor, Ano, Mes).Tables(0).Select.ToList
        End If

        Dim dt_Vencimentos As DataTable = Nothing
        Dim dt_Vencimentos_Formadores As DataTable = Nothing
        ' Without temContabilidade both tables stay Nothing, the payroll loop is skipped, and
        ' every trainer goes through the fallback, which then reads TabelaDeImportacaoDados.
        If temContabilidade Then
            dt_Vencimentos = FSE.DaVencimentosInovarPessoal(lista_Nifs, Mes, Ano, 242, True)
            dt_Vencimentos_Formadores = FSE.DaVencimentosFormadoresInovarPessoal(lista_Nifs, Mes, Ano, 242, True)
        End If


        Dim totalImputadoCandidatura As Double = 0.0

        Dim lista As New List(Of DocumentoFormadorEventualView)
        If dt_Vencimentos IsNot Nothing Then
            ' One view is built per payroll row, so a NIF that appears on two payroll rows yields
            ' two views.
            For Each rowVencimentos As DataRow In dt_Vencimentos.Rows

                ' The CF column holds the NIF used to find the Formador and to filter the
                ' per-trainer detail table.
                Dim NIF_Formador As String = rowVencimentos("CF")


                Dim ClassificacaoEcon As String = rowVencimentos("ClassificacaoEcon")

                Dim nome As String = rowVencimentos("Nome")
                Dim vencimentoBase As Double = UtilService.CDouble(CStr(rowVencimentos("VencBase")))

                ' Worked example: a VencBase of 1000 gives 14000 a year, 14000 / 1056 = 13.2575…,
                ' and formadorCusto rounds this to 13.26.
                Dim vencimentoAnual As Double = vencimentoBase * 14
                Dim custoHoraFormador As Double = vencimentoAnual / 1056
                Dim formadorCusto As Double = Math.Round(custoHoraFormador, 2)

                Dim NumeroFV As String = rowVencimentos("NumeroFolha")

                Dim TotalAbonos As Double = UtilService.CDouble(CStr(rowVencimentos("TotalAbonos")))

                Dim _Formador As Formador = lista_formadores.Find(Function(x) x.NIF = NIF_Formador)

                ' The first column of the hour row is parsed with CDouble and compared with the
                ' trainer's professor key; when no row matches, the trainer gets 0 hours.
                Dim prof As DataRow = dtprof.Find(Function(p) UtilService.CDouble(CStr(p(0))) = _Formador.Fk_Professor)

                Dim TotalHoras As Double = 0.0
                ' Ceiling rounds any fractional count up; for example, 7.2 would become 8.
                If prof IsNot Nothing Then TotalHoras = System.Math.Ceiling(prof("TotalHoras"))


                ' For example, 13.26 an hour × 20 hours = 265.20, which fills the remuneration,
                ' project total and imputed total positions.
                Dim TotalRemuneracao As Double = Math.Round((formadorCusto) * TotalHoras, 2)

                totalImputadoCandidatura += TotalRemuneracao

                Dim NumeroHorasImputacao As Double = TotalHoras
                Dim ClassificacaoEconomica As String = "2.1.3"


                Dim VencimentoMensal As Double = 0.0
                Dim ValorSSCGA As Double = 0.0
                Dim SubDiaRefeicao As Double = 0.0
                Dim NumDiasUteisRefeicao As Double = 0.0
                Dim TotalRefeicao As Double = 0.0
                Dim HorasSemanais As Double = 0.0
                Dim CustoHoraPOPH As Double = 0.0


                ' Filters the detail table with the expression "NIF = " & value and reads only the
                ' first matching row. TotalAbonos from that row replaces the value taken from the
                ' payroll row.
                Dim string_DVencimento As String = "NIF = " & NIF_Formador
                Dim dt_DVencimento As DataTable = UtilService.SelectToDT(dt_Vencimentos_Formadores, string_DVencimento)

                If dt_DVencimento.Rows.Count <> 0 Then

                    VencimentoMensal = UtilService.CDouble(dt_DVencimento.Rows(0)("VencimentoMes"))
                    SubDiaRefeicao = UtilService.CDouble(dt_DVencimento.Rows(0)("SubsidioDia"))
                    NumDiasUteisRefeicao = UtilService.CDouble(dt_DVencimento.Rows(0)("DiasUteis"))
                    TotalRefeicao = UtilService.CDouble(dt_DVencimento.Rows(0)("Total"))
                    HorasSemanais = UtilService.CDouble(dt_DVencimento.Rows(0)("HorasSemanais"))
                    TotalAbonos = UtilService.CDouble(dt_DVencimento.Rows(0)("TotalAbonos"))


                End If

                Dim valSSCGA As Double = 0.0
                If temContabilidade Then
                    ' The rate is looked up per payroll row through its IDVencimento value.
                    valSSCGA = FSE.DaTaxaDescontoInovarPessoal(rowVencimentos.Try("IDVencimento", 0)) 'TaxaSSCGA
                End If
                ' The rate is treated as a percentage of monthly pay; for example, 11 × 1200 =
                ' 13200, and / 100 gives 132.00.
                Dim ValotSSCGAFormado As Double = (valSSCGA * VencimentoMensal)
                ValorSSCGA = Math.Round(ValotSSCGAFormado / 100, 2)


                ' Hourly cost formula: (VencimentoMensal × 14 + TotalRefeicao × 11) / (48 ×
                ' HorasSemanais). Example: 1000 monthly, 100 in meals and 35 hours a week give
                ' (14000 + 1100) / 1680 = 8.988…, which rounds to 8.99. Here ValorSSCGA is not
                ' added to the monthly pay, whereas the fallback and refresh paths add it.
                Dim CustoAnual As Double = VencimentoMensal * 14
                Dim CustoRefeicao As Double = TotalRefeicao * 11
                Dim HorasAnuaisRef As Double = 48 * HorasSemanais
                Dim CustoHoraArredondado As Double = CustoAnual + CustoRefeicao
                CustoHoraPOPH = Math.Round(CustoHoraArredondado / HorasAnuaisRef, 2)
                ' Dividing a Double by zero yields Infinity or NaN instead of throwing, so this
                ' line replaces that result with 0 whenever either operand is 0.
                If CustoHoraArredondado = 0 Or HorasAnuaisRef = 0 Then CustoHoraPOPH = 0

                ' For example, 8.99 × 20 hours = 179.80. AddDocumentos later skips any row where
                ' this value is 0.
                Dim TotalImputadoACandidatura As Double = Math.Round(CustoHoraPOPH * NumeroHorasImputacao, 2)

                ' Arguments are positional. The percentage is the remuneration as a share of base
                ' pay: 265.20 / 1000 × 100 = 26.52. The document key is 0, lective hours equal the
                ' imputed hours, and non-lective hours are 0.
                Dim dto As New DocumentoFormadorEventualView(nome,
                                                             vencimentoBase,
                                                             formadorCusto,
                                                             TotalRemuneracao,
                                                             TotalHoras,
                                                             TotalRemuneracao,
                                                             Math.Round(TotalRemuneracao / vencimentoBase * 100, 2),
                                                             NumeroHorasImputacao,
                                                             formadorCusto,
                                                             ClassificacaoEconomica,
                                                             "",
                                                             NumeroFV,
                                                             TotalAbonos,
                                                             0,
                                                             _Formador.Pk_Formador,
                                                             _Formador.NIF,
                                                             VencimentoMensal,
                                                             valSSCGA,
                                                             ValorSSCGA,
                                                             SubDiaRefeicao,
                                                             NumDiasUteisRefeicao,
                                                             TotalRefeicao,
                                                             HorasSemanais,
                                                             CustoHoraPOPH,
                                                             NumeroHorasImputacao,
                                                             0,
                                                             NumeroHorasImputacao,
                                                             TotalImputadoACandidatura,
                                                             ClassificacaoEcon)
                lista.Add(dto)

            Next
        End If

        ' The same list is passed on and extended with the trainers that have no view yet.
        Return AddFormadoresCasoNaoEncontradoNosVencimentos(lista_formadores, lista, dtprof, dt_Vencimentos_Formadores)

    End Function

    ''' <summary>
    ''' Needs three queries: the project's actions, the trainer-in-action links for those actions,
    ''' and the trainers with those keys. Each key list goes through Lists.Distinct, and only
    ''' trainers with Fk_Vinculo equal to 2 are returned.
    ''' </summary>
    Private Function GetFormadoresParaDocumentoFormadoresEventuais(Fk_Projecto As Integer) As FormadorCollection

        Dim lista_accoes As AccaoCollection = (New AccaoCollection).Where(Accao.Columns.Fk_Projecto, Fk_Projecto).Load

        Dim lista_pkAccoes As IEnumerable(Of Integer) = Lists.Distinct(lista_accoes, Accao.Columns.Pk_Accao)

        Dim lista_FEA As FormadorEmAccaoCollection = DB.Select.From(FormadorEmAccao.Schema) _
                    .Where(FormadorEmAccao.Columns.Fk_Accao).In(lista_pkAccoes).ExecuteAsCollection(Of FormadorEmAccaoCollection)()

        Dim lista_pkFormadores As IEnumerable(Of Integer) = Lists.Distinct(lista_FEA, FormadorEmAccao.Columns.Fk_Formador)

        Dim lista_formadores As FormadorCollection = DB.Select.From(Formador.Schema) _
                .Where(Formador.Columns.Pk_Formador).In(lista_pkFormadores) _
                .And(Formador.Columns.Fk_Vinculo).IsEqualTo(2) _
                .ExecuteAsCollection(Of FormadorCollection)()

        Return lista_formadores

    End Function

    ''' <summary>
    ''' Takes the DocumentoFormadorEventual primary key. It loads the row first so that its
    ''' Fk_Documento is still known after the row is deleted, and then deletes the linked general
    ''' Documento.
    ''' </summary>
    Public Sub DeleteDocumento(idDocumento As Integer)


        Dim docD As New DocumentoFormadorEventual(idDocumento)
        DocumentoFormadorEventual.Delete(idDocumento)
        Documento.Delete(docD.Fk_Documento)

    End Sub

    ''' <summary>
    ''' Removes every document under the month's header together with its general Documento; the
    ''' FormadorEventual header row itself is kept.
    ''' </summary>
    Public Sub DeleteTodosDocumentos(Fk_Projecto As Integer, Ano As Integer, Fk_Mes As Integer)


        Dim FFE As FormadorEventual = GetFormadorEvententual(Fk_Projecto, Ano, Fk_Mes)
        Dim listaDocs As DocumentoFormadorEventualCollection = (New DocumentoFormadorEventualCollection).Where(DocumentoFormadorEventual.Columns.Fk_FormandoEventual, FFE.Pk_FormadorEventual).Load

        For Each doc As DocumentoFormadorEventual In listaDocs
            DocumentoFormadorEventual.Delete(doc.Pk_DocumentoFormadorEventual)
            Documento.Delete(doc.Fk_Documento)

        Next

    End Sub

#End Region

#Region "SAVE"

    ''' <summary>
    ''' When GravaDocGeral is True, it first saves a new general Documento and then links the
    ''' trainer document to it. When it is False, the existing Fk_Documento stays untouched. The
    ''' trainer document is loaded by the Pk_Documento argument, which here is the
    ''' DocumentoFormadorEventual key, and then overwritten field by field.
    ''' </summary>
    Public Function SaveDocumento(Pk_Documento As Integer, Fk_Formador As Integer, TotalRemuneracao As Double, RemHora As Double, NHorasProj As Double, TotalProj As Double, TotalImp As Double, NHorasImp As Double, RemHorasImp As Double, PercentagemImp As Double, NFVencimento As Double, TotalAbonoImp As Double, Fk_SubRubrica As Integer, Obs As String, NIF As String, DataPagamento As String, Fk_Projecto As Integer, Fk_FormEvent As Integer, GravaDocGeral As Boolean) As DocumentoFormadorEventual

        Dim IDDOCGERAL As Integer = 0
        If GravaDocGeral = True Then

            Dim doc As New Documento
            ' The number is concatenated after "FV "; for example, 123 becomes "FV 123".
            doc.NumeroDocGeral = "FV " & NFVencimento
            doc.NumeroDocDespesa = "FV " & NFVencimento
            doc.NumeroDocPagamento = NFVencimento


            doc.Fk_SubRubrica = Fk_SubRubrica
            doc.DescricaoDespesa = "Formandos Eventuais"
            ' For example, TotalImp 150 and TotalAbonoImp 1200 give 150 × 100 / 1200 = 12.5.
            Dim taxadeImputacao As Double = TotalImp * 100 / TotalAbonoImp
            If TotalImp = 0 Or TotalAbonoImp = 0 Then taxadeImputacao = 0
            ' The rate is a percentage rounded to two decimals.
            doc.TaxaImputacao = Math.Round(taxadeImputacao, 2)

            doc.TipoDocDespesa = 6
            doc.TipoDocPagamento = 3

            doc.NIPCFornecedor = NIF

            doc.NumeroContaContabGeral = ""

            doc.ValorImputado = TotalImp

            ' The document is tied to the MEFF that MEFFService returns as the project's latest
            ' one.
            Dim meffa As MEFF = (New MEFFService).GetMEFFUltimoMEFFDoProjecto(Fk_Projecto)
            doc.Fk_MEFF = meffa.Pk_MEFF
            doc.Fk_Projecto = Fk_Projecto
            ' An empty date string clears all three date flags; any other string is assigned to
            ' all three date fields through implicit conversion.
            If DataPagamento = "" Then
                doc.DataDocGeralHasValue = False
                doc.DataDocDespesaHasValue = False
                doc.DataDocPagamentoHasValue = False
            Else


                doc.DataDocGeral = DataPagamento
                doc.DataDocDespesa = DataPagamento
                doc.DataDocPagamento = DataPagamento

            End If
            ' Saving first assigns Pk_Documento, which the trainer document then stores as its
            ' Fk_Documento.
            doc.Save()
            IDDOCGERAL = doc.Pk_Documento

        End If


        Dim FD As New DocumentoFormadorEventual(Pk_Documento)
        FD.Fk_Formador = Fk_Formador

        FD.TotalRemuneracaoEfectiva = TotalRemuneracao
        FD.RemuneracaoHora = RemHora
        FD.NHorasProjecto = NHorasProj
        FD.TotalProjecto = TotalProj
        FD.TotalImputado = TotalImp
        FD.NHorasImputado = NHorasImp
        FD.RemHora = RemHorasImp
        FD.PercentagemImputado = PercentagemImp
        FD.NFVencimentoImputado = NFVencimento
        FD.TotalAbonosImputado = TotalAbonoImp
        FD.Fk_Rubrica = Fk_SubRubrica
        FD.Observacoes = Obs
        If GravaDocGeral = True Then FD.Fk_Documento = IDDOCGERAL
        FD.Fk_FormandoEventual = Fk_FormEvent
        FD.Save()

        Return FD

    End Function

    ''' <summary>
    ''' Loads the header by key, overwrites project, month, payment date and year, and saves it.
    ''' </summary>
    Public Function SaveFormadorEventual(Fk_Projecto As Integer, Pk_FormEvent As Integer, Ano As Integer, Fk_Mes As Integer, DataPagamento As String) As FormadorEventual

        Dim FE As New FormadorEventual(Pk_FormEvent)
        FE.Fk_Projecto = Fk_Projecto
        FE.Fk_Mes = Fk_Mes
        FE.DataPagamento = DataPagamento
        FE.Ano = Ano
        FE.Save()

        Return FE

    End Function

    ''' <summary>
    ''' Adds one row for each trainer with no view yet. The remuneration columns are set to 0, and
    ''' the hours, pay details, POPH hourly cost and imputed total are filled in. Pay data comes
    ''' from the detail table when it has rows and otherwise from TabelaDeImportacaoDados.
    ''' </summary>
    Private Function AddFormadoresCasoNaoEncontradoNosVencimentos(listaFormadores As List(Of Formador), listaDTOs As List(Of DocumentoFormadorEventualView), dtprof As List(Of DataRow), dtVencimento As DataTable) As List(Of DocumentoFormadorEventualView)

        For Each _Formador As Formador In listaFormadores

            Dim id_formador As Integer = _Formador.Pk_Formador
            ' Any existing view with this Formador key means the trainer is already covered and is
            ' skipped.
            Dim f As List(Of DocumentoFormadorEventualView) = listaDTOs.FindAll(Function(x) x.Fk_Formador = id_formador)

            If f.Count > 0 Then
                Continue For
            End If

            Dim fk_prof As Integer = _Formador.Fk_Professor

            Dim prof As DataRow = dtprof.Find(Function(p) UtilService.CDouble(CStr(p(0))) = fk_prof)

            Dim TotalHoras As Double = 0.0
            If prof IsNot Nothing Then TotalHoras = System.Math.Ceiling(prof("TotalHoras"))

            Dim vencimentoMensal As Double = 0.0
            Dim subsDia As Double = 0.0
            Dim NverbaDias As Double = 0.0
            Dim totalVerba As Double = 0.0
            Dim HorasSem As Double = 0.0
            Dim TotalAbonos As Double = 0.0
            Dim TaxaSSCGA As Double = 0.0
            Dim VencimentoSSCGA As Double = 0.0

            ' With a non-empty detail table, only that table is consulted, so a trainer missing
            ' from it keeps all pay values at 0. The import table is read only when the detail
            ' table is Nothing or empty.
            If dtVencimento IsNot Nothing AndAlso dtVencimento.Rows.Count > 0 Then

                Dim string_DVencimento As String = "NIF = " & _Formador.NIF
                Dim dt_DVencimento As DataTable = UtilService.SelectToDT(dtVencimento, string_DVencimento)
                If dt_DVencimento.Rows.Count <> 0 Then
                    vencimentoMensal = UtilService.CDouble(dt_DVencimento.Rows(0)("VencimentoMes"))
                    subsDia = UtilService.CDouble(dt_DVencimento.Rows(0)("SubsidioDia"))
                    NverbaDias = UtilService.CDouble(dt_DVencimento.Rows(0)("DiasUteis"))
                    totalVerba = UtilService.CDouble(dt_DVencimento.Rows(0)("Total"))
                    HorasSem = UtilService.CDouble(dt_DVencimento.Rows(0)("HorasSemanais"))
                    TotalAbonos = UtilService.CDouble(dt_DVencimento.Rows(0)("TotalAbonos"))

                End If

            Else

                ' Loads the import row whose NContribuinte equals the trainer's NIF. TaxaSSCGA is
                ' set only on this path.
                Dim inFSE As New TabelaDeImportacaoDados(TabelaDeImportacaoDados.Columns.NContribuinte, _Formador.NIF)
                If inFSE IsNot Nothing Then

                    vencimentoMensal = inFSE.VancimentoBase
                    subsDia = inFSE.SubDiaRefeicao
                    NverbaDias = inFSE.NDiasFereicao
                    ' Meal total = daily allowance × days; for example, 4.77 × 21 = 100.17.
                    totalVerba = Math.Round(subsDia * NverbaDias, 2)
                    HorasSem = inFSE.HorasSemanais
                    TaxaSSCGA = inFSE.TaxaSSCGA
                    Dim taxacalc As Double = TaxaSSCGA * vencimentoMensal
                    ' For example, a rate of 11 on 1000 monthly pay gives 110.00.
                    VencimentoSSCGA = Math.Round(taxacalc / 100, 2)
                End If


            End If

            ' SSCGA is added to monthly pay here. Example: (1000 + 110) × 14 = 15540, plus 100.17
            ' × 11 = 1101.87, gives 16641.87; divided by 48 × 35 = 1680 hours this is 9.9058…,
            ' which rounds to 9.91.
            Dim CustoAnual1 As Double = (vencimentoMensal + VencimentoSSCGA) * 14
            Dim CustoAnual2 As Double = totalVerba * 11

            Dim HorasAnuaisRef As Double = 48 * HorasSem
            Dim CustoHoraArredondado As Double = CustoAnual1 + CustoAnual2
            Dim CustoHoraPOPH As Double = Math.Round(CustoHoraArredondado / HorasAnuaisRef, 2)
            If CustoHoraArredondado = 0 Or HorasAnuaisRef = 0 Then CustoHoraPOPH = 0

            Dim valor As Double = Math.Round(CustoHoraPOPH * TotalHoras, 2)
            ' The value is forced to 0 when there is no hourly cost or no hours, so AddDocumentos
            ' will skip the row.
            If CustoHoraPOPH = 0 Or TotalHoras = 0 Then valor = 0

            ' Hours go into the project-hours, lective-hours and total-hours positions, and every
            ' remuneration position is 0.
            Dim dto As New DocumentoFormadorEventualView(_Formador.Nome,
                                                              0,
                                                              0,
                                                              0,
                                                              TotalHoras,
                                                              0,
                                                              0,
                                                              0,
                                                              0,
                                                              "",
                                                              "",
                                                              "",
                                                              0,
                                                              0,
                                                              _Formador.Pk_Formador,
                                                              _Formador.NIF,
                                                              vencimentoMensal,
                                                              TaxaSSCGA,
                                                              VencimentoSSCGA,
                                                              subsDia,
                                                              NverbaDias,
                                                              totalVerba,
                                                              HorasSem,
                                                              CustoHoraPOPH,
                                                              TotalHoras,
                                                              0,
                                                              TotalHoras,
                                                              valor,
                                                              "")

            listaDTOs.Add(dto)

        Next

        Return listaDTOs

    End Function

    ''' <summary>
    ''' Replaces all documents of one project month. It finds or creates the header first so that
    ''' its key exists for Fk_FormandoEventual. An existing header gets the new payment date and
    ''' loses all its current documents. Each row with a nonzero imputed total then becomes a new
    ''' Documento and a new DocumentoFormadorEventual.
    ''' </summary>
    Public Sub AddDocumentos(Lista As List(Of DocumentoFormadorEventualView), Fk_Projecto As Integer, DataPagamento As String, Ano As Integer, Fk_Mes As Integer, MeffActivo As Integer)

        Dim FFE As FormadorEventual = GetFormadorEvententual(Fk_Projecto, Ano, Fk_Mes)

        If FFE Is Nothing Then

            FFE = New FormadorEventual
            FFE.Ano = Ano
            FFE.Fk_Mes = Fk_Mes
            FFE.Fk_Projecto = Fk_Projecto
            FFE.DataPagamento = DataPagamento
            ' Saving the new header assigns Pk_FormadorEventual, which each new trainer document
            ' references.
            FFE.Save()

        Else
            ' The header is reloaded by key, and only its payment date is changed.
            Dim fe As New FormadorEventual(FFE.Pk_FormadorEventual)
            fe.DataPagamento = DataPagamento
            fe.Save()

            ' The old documents and their general Documento rows are removed before inserting, so
            ' running the method twice for a month does not duplicate them.
            Dim listaDocs As DocumentoFormadorEventualCollection = (New DocumentoFormadorEventualCollection).Where(DocumentoFormadorEventual.Columns.Fk_FormandoEventual, FFE.Pk_FormadorEventual).Load

            For Each doc As DocumentoFormadorEventual In listaDocs
                DocumentoFormadorEventual.Delete(doc.Pk_DocumentoFormadorEventual)
                Documento.Delete(doc.Fk_Documento)

            Next

        End If

        For Each dto As DocumentoFormadorEventualView In Lista

            If dto.TotalImputadoACandidatura = 0 Then Continue For 'nao grava documentos sem imputação 08/10/2018

            Dim IDDOCGERAL As Integer = 0

            Dim FormadorDto As New Formador(dto.Fk_Formador)

            Dim doc As New Documento

            ' A sheet number that is empty or "0" leaves all three numbers blank; any other value
            ' gets the "FV " prefix.
            doc.NumeroDocGeral = If(dto.NumeroFolhaVencimento = "" Or dto.NumeroFolhaVencimento = "0", "", "FV " & dto.NumeroFolhaVencimento)
            doc.NumeroDocDespesa = If(dto.NumeroFolhaVencimento = "" Or dto.NumeroFolhaVencimento = "0", "", "FV " & dto.NumeroFolhaVencimento)
            doc.NumeroDocPagamento = If(dto.NumeroFolhaVencimento = "" Or dto.NumeroFolhaVencimento = "0", "", "FV " & dto.NumeroFolhaVencimento)


            doc.NumeroContaContabGeral = dto.ClassificacaoEconomica
            ' The sub-rubric is fixed to 11, and the trainer document stores the same value in
            ' Fk_Rubrica.
            doc.Fk_SubRubrica = 11
            doc.DescricaoDespesa = dto.Observacoes

            doc.ValorImputado = dto.TotalImputadoACandidatura

            ' The rate is based on the allowances, or on monthly pay when allowances are 0.
            ' Example: 179.80 imputed against 1000 monthly pay gives 17.98.
            Dim vencimento As Double = dto.TotalAbonos
            If dto.TotalAbonos = 0 Then vencimento = dto.VencimentoMensal

            Dim taxaimput As Double = (dto.TotalImputadoACandidatura * 100)
            Dim taxadeImputacao As Double = taxaimput / vencimento
            If taxaimput = 0 Or vencimento = 0 Then taxadeImputacao = 0

            doc.TaxaImputacao = Math.Round(taxadeImputacao, 2)
            ' The document value is that same base, so the imputed rate is the imputed total as a
            ' percentage of it.
            doc.ValorDocumento = vencimento

            doc.TipoDocPagamento = 3
            doc.TipoDocDespesa = 6
            doc.NIPCFornecedor = FormadorDto.NIF
            ' The MEFF key is taken from the caller, whereas SaveDocumento looks up the project's
            ' latest one.
            doc.Fk_MEFF = MeffActivo
            doc.Fk_Projecto = Fk_Projecto

            doc.DataDocGeral = DataPagamento
            doc.DataDocDespesa = DataPagamento 'Origem Data de pagamento 20/02/2019
            doc.DataDocPagamento = DataPagamento 'Origem Data de pagamento 20/02/2019

            ' Saving assigns Pk_Documento before the trainer document is linked to it.
            doc.Save()

            IDDOCGERAL = doc.Pk_Documento

            ' A new row is always created here because the previous rows for this header were
            ' deleted above.
            Dim FD As New DocumentoFormadorEventual
            FD.Fk_Formador = dto.Fk_Formador
            FD.TotalRemuneracaoEfectiva = dto.TotalRemuneracao
            FD.RemuneracaoHora = dto.RemuneracaoHoras
            FD.NHorasProjecto = dto.NumeroHorasProjecto
            FD.TotalProjecto = dto.TotalProjecto
            FD.TotalImputado = dto.TotalImputacao
            FD.NHorasImputado = dto.NumeroHorasImputacao
            FD.RemHora = dto.RendimentoHorasImputado
            FD.PercentagemImputado = dto.PercentagemImputacao
            ' The sheet number is kept as text in the view and is parsed to Double with CDouble
            ' for storage.
            FD.NFVencimentoImputado = UtilService.CDouble(dto.NumeroFolhaVencimento)
            FD.TotalAbonosImputado = dto.TotalAbonos
            FD.Fk_Rubrica = 11
            FD.Observacoes = dto.Observacoes
            FD.Fk_Documento = IDDOCGERAL
            FD.Fk_FormandoEventual = FFE.Pk_FormadorEventual

            FD.VencimentoMensal = dto.VencimentoMensal
            FD.TaxaSSCGA = dto.TaxaSSCGA
            FD.ValorSSCGA = dto.ValorSSCGA
            FD.SubDiaRefeicao = dto.SubDiaRefeicao
            FD.NumDiasUteisRefeicao = dto.NumDiasRefeicao
            FD.TotalRefeicao = dto.TotalRefeicao
            FD.HorasSemanais = dto.HorasSemanais
            FD.CustoHoraPOPH = dto.CustoHoraPOPH
            FD.HorasMensaisLectivas = dto.HorasMensaisLectivas
            FD.HorasMensaisNaoLectivas = dto.HorasMensaisNaoLectivas
            FD.TotalHorasMensais = dto.TotalHorasMensais
            FD.TotalImputadoCandidatura = dto.TotalImputadoACandidatura
            FD.Save()

        Next

    End Sub

    ''' <summary>
    ''' Works on the given list in place and returns that same list. It reloads hour counts for the
    ''' trainers already in the list and recalculates the rows that have a monthly pay. It then
    ''' appends, with zero pay, the project trainers that the list lacks.
    ''' </summary>
    Public Function RefreshHorasECalculaDocumentos(idProjecto As Integer, listaDocumento As List(Of DocumentoFormadorEventualView), temProfissional As Boolean, ano As Integer, mes As Integer) As List(Of DocumentoFormadorEventualView)

        ' Lists.Distinct is given the property name as text here, where other calls pass a column
        ' constant.
        Dim lista_pkFormadores As IEnumerable(Of Integer) = Lists.Distinct(listaDocumento, "Fk_Formador")
        Dim lista_formadores As List(Of Formador) = DB.Select.From(Formador.Schema).Where(Formador.Columns.Pk_Formador).In(lista_pkFormadores).ExecuteAsCollection(Of FormadorCollection).GetList
        Dim lista_pkprofessor As IEnumerable(Of Integer) = Lists.Distinct(lista_formadores, Formador.Columns.Fk_Professor)

        Dim dtprof As New List(Of DataRow)
        If temProfissional Then
            dtprof = GetCargasHorariaProfissional(lista_pkprofessor, ano, mes).Tables(0).Select.ToList
        Else
            dtprof = GetCargasHorariaIdent(lista_pkprofessor, ano, mes).Tables(0).Select.ToList
        End If


        For Each dto As DocumentoFormadorEventualView In listaDocumento

            Dim docFormador As Formador = lista_formadores.Find(Function(x) x.Pk_Formador = dto.Fk_Formador)

            Dim prof As DataRow = dtprof.Find(Function(p) UtilService.CDouble(CStr(p(0))) = docFormador.Fk_Professor)

            ' Hours are replaced only when a summary row exists; otherwise the previous
            ' NumeroHorasProjecto is kept.
            If prof IsNot Nothing Then dto.NumeroHorasProjecto = System.Math.Ceiling(prof("TotalHoras"))


            ' Rows with zero monthly pay keep every other earlier value and get only their hours
            ' refreshed.
            If dto.VencimentoMensal <> 0 Then
                ' Same 14 and 1056 factors as the payroll path; for example, 1200 monthly gives
                ' 16800 / 1056 = 15.909…, which rounds to 15.91.
                Dim CustoAnual As Double = dto.VencimentoMensal * 14
                Dim CustoHora As Double = CustoAnual / 1056
                Dim formadorCusto As Double = Math.Round(CustoHora, 2)

                dto.NumeroHorasImputacao = dto.NumeroHorasProjecto
                dto.HorasMensaisLectivas = dto.NumeroHorasProjecto
                dto.HorasMensaisNaoLectivas = 0
                dto.TotalHorasMensais = dto.NumeroHorasProjecto
                dto.RemuneracaoHoras = formadorCusto
                dto.RendimentoHorasImputado = formadorCusto
                dto.TotalProjecto = Math.Round(formadorCusto * dto.NumeroHorasProjecto, 2)
                dto.TotalImputacao = dto.TotalProjecto

                ' SSCGA is added to monthly pay, matching the fallback path; the POPH cost is then
                ' rounded, and the zero guard below replaces Infinity or NaN.
                Dim CustoAnual1 As Double = (dto.VencimentoMensal + dto.ValorSSCGA) * 14
                Dim CustoAnual2 As Double = dto.TotalRefeicao * 11

                Dim HorasAnuaisRef As Double = 48 * dto.HorasSemanais
                Dim CustoHoraArredondado As Double = CustoAnual1 + CustoAnual2
                dto.CustoHoraPOPH = Math.Round(CustoHoraArredondado / HorasAnuaisRef, 2)
                If CustoHoraArredondado = 0 Or HorasAnuaisRef = 0 Then dto.CustoHoraPOPH = 0

                ' The imputed total uses the refreshed project hours, so a row whose hours rise
                ' from 20 to 22 at 9.91 an hour goes from 198.20 to 218.02.
                dto.TotalImputadoACandidatura = Math.Round(dto.CustoHoraPOPH * dto.NumeroHorasProjecto, 2)
            End If
        Next


        ''Sao obtidos os formadores que nao existem no documento formador eventual , em funcao das accoes
        Dim lista_formadores_projecto As List(Of Formador) = GetFormadoresParaDocumentoFormadoresEventuais(idProjecto).ToList


        ' Hours are queried a second time for the whole project trainer list, since it can include
        ' trainers the first query did not cover.
        Dim lista_pkprofessor2 As IEnumerable(Of Integer) = Lists.Distinct(lista_formadores_projecto, Formador.Columns.Fk_Professor)


        Dim dtprof2 As New List(Of DataRow)
        If temProfissional Then
            dtprof2 = GetCargasHorariaProfissional(lista_pkprofessor2, ano, mes).Tables(0).Select.ToList
        Else
            dtprof2 = GetCargasHorariaIdent(lista_pkprofessor2, ano, mes).Tables(0).Select.ToList
        End If


        ' Unlike AddFormadoresCasoNaoEncontradoNosVencimentos, this loop reads no payroll or
        ' import data, so every appended row has zero pay and only hours filled in.
        For Each _Formador As Formador In lista_formadores_projecto

            Dim id_formador As Integer = _Formador.Pk_Formador
            Dim f As DocumentoFormadorEventualView = listaDocumento.Find(Function(x) x.Fk_Formador = id_formador)

            If f IsNot Nothing Then
                Continue For
            End If

            Dim fk_prof As Integer = _Formador.Fk_Professor
            Dim prof As DataRow = dtprof2.Find(Function(p) UtilService.CDouble(CStr(p(0))) = fk_prof)

            Dim TotalHoras As Double = 0.0
            If prof IsNot Nothing Then TotalHoras = System.Math.Ceiling(prof("TotalHoras"))


            Dim vencimentoMensal As Double = 0.0
            Dim subsDia As Double = 0.0
            Dim NverbaDias As Double = 0.0
            Dim totalVerba As Double = 0.0
            Dim HorasSem As Double = 0.0
            Dim TotalAbonos As Double = 0.0


            Dim CustoAnual1 As Double = vencimentoMensal * 14
            Dim CustoAnual2 As Double = totalVerba * 11

            Dim HorasAnuaisRef As Double = 48 * HorasSem
            Dim CustoHoraArredondado As Double = CustoAnual1 + CustoAnual2
            Dim CustoHoraPOPH As Double = Math.Round(CustoHoraArredondado / HorasAnuaisRef, 2)
            ' With all pay inputs at 0, the guard always sets CustoHoraPOPH to 0, so valor is 0 as
            ' well.
            If CustoHoraArredondado = 0 Or HorasAnuaisRef = 0 Then CustoHoraPOPH = 0

            Dim valor As Double = Math.Round(CustoHoraPOPH * TotalHoras, 2)
            If CustoHoraPOPH = 0 Or TotalHoras = 0 Then valor = 0

            Dim dto3 As New DocumentoFormadorEventualView(_Formador.Nome,
                                                         0,
                                                         0,
                                                         0,
                                                         TotalHoras,
                                                         0,
                                                         0,
                                                         0,
                                                         0,
                                                         "",
                                                         "",
                                                         "",
                                                         0,
                                                         0,
                                                         _Formador.Pk_Formador,
                                                         _Formador.NIF,
                                                         vencimentoMensal,
                                                         0,
                                                         0,
                                                         subsDia,
                                                         NverbaDias,
                                                         totalVerba,
                                                         HorasSem,
                                                         CustoHoraPOPH,
                                                         TotalHoras,
                                                         0,
                                                         TotalHoras,
                                                         valor,
                                                         "")

            ' Appended rows carry a TotalImputadoACandidatura of 0, so AddDocumentos skips them
            ' unless their values are edited before saving.
            listaDocumento.Add(dto3)

        Next


        ' The caller's list instance is returned, now holding the updated rows and the appended
        ' ones.
        Return listaDocumento

    End Function

#End Region


End Class
End Namespace
