' Serves project-level data: global settings from Configuracao, the economic classification for a
' document type, project lookup and activation, cascading project deletion, and probes that tell
' whether companion databases answer. The classification lookup pairs two fixed mappings from
' TipoDocumento with the project's per-year rubric summary. One mapping gives a base rubric code
' and the other a fallback classification, and the summary wins when it holds a non-blank value.
' DeleteProjecto loads every dependent set before deleting anything, then removes child rows ahead
' of the rows they reference.
Imports SubSonic
Imports InovarDal.DALCONT
Imports InovarDal.DALIMAGENS
Imports InovarDal.SubSonicHelper.ConnString
Imports MilaLia.Core
Imports MilaLia.Core.Extensions.Collections
Imports MilaLia.Core.Extensions.Data
Imports ProjectosFSE.SubsonicHelper.ConnStrings

Namespace DAL
Public Class ProjectosServices

    ''' <summary>
    ''' Reads only the first Configuracao row and returns SenhasMarcadas, SincHorasNaoLectivas,
    ''' IncluirFaltasRecuperadas, UsaContabPessoal and EnderecoSIGE, in that order. An empty table
    ''' gives four False and an empty string.
    ''' </summary>
    Public Shared Function GetInicialConfigForGlobal() As Tuple(Of Boolean, Boolean, Boolean, Boolean, String)
        Dim dt As DataTable = SQL.Q(Global.ProjectosFSE.SubsonicHelper.ConnStrings.SubsonicHelper.ProjectosFSE, "SELECT * FROM Configuracao")
        If dt.Rows.Count = 0 Then
            Return New Tuple(Of Boolean, Boolean, Boolean, Boolean, String)(False, False, False, False, "")
        Else
            Dim IsMarcadoSenhas As Boolean = dt.Rows(0).Try(Of Boolean)(Configuracao.Columns.SenhasMarcadas, False)
            Dim IsSincHorasNL As Boolean = dt.Rows(0).Try(Of Boolean)(Configuracao.Columns.SincHorasNaoLectivas, False)
            Dim IsIncluirFaltas As Boolean = dt.Rows(0).Try(Of Boolean)(Configuracao.Columns.IncluirFaltasRecuperadas, False)
            Dim IsUtilizaPessoal As Boolean = dt.Rows(0).Try(Of Boolean)(Configuracao.Columns.UsaContabPessoal, False)
            Dim EndecoSIGE As String = ""
            ' Any exception while reading the address is swallowed, which keeps the empty string
            ' set above so the other settings still return.
            Try
                EndecoSIGE = dt.Rows(0).Try(Configuracao.Columns.EnderecoSIGE)
            Catch ex As Exception
            End Try


            Return New Tuple(Of Boolean, Boolean, Boolean, Boolean, String)(IsMarcadoSenhas, IsSincHorasNL, IsIncluirFaltas, IsUtilizaPessoal, EndecoSIGE)
        End If

    End Function

    ''' <summary>
    ''' The type's base rubric code selects a cost-structure rubric. The project's summary for that
    ''' rubric and year supplies the value when present and non-blank; otherwise the type's fixed
    ''' base value is used. For Transportes the rubric is 1.6, and with no usable summary for that
    ''' year the result is 02.02.10B. A rubric whose Rubrica equals the base code must exist,
    ''' because its key is read without a check.
    ''' </summary>
    Public Shared Function GetClassificacaoEconomica(tipo As TipoDocumento, Fk_Projecto As Integer, ano As Integer) As String

        Dim RubricasEstruturaCustos As List(Of RubricaEstruturaCustos) = New RubricaEstruturaCustosCollection() _
            .Load() _
            .ToList()

        Dim ResumoMontantesRubricas As List(Of ResumoMontantesRubrica) = New ResumoMontantesRubricaCollection() _
            .Where(ResumoMontantesRubrica.Columns.Fk_Projecto, Fk_Projecto) _
            .Load() _
            .GetList()

        Dim rubricaBase As String = RubricaBaseDe(tipo)
        Dim rubrica As RubricaEstruturaCustos = RubricasEstruturaCustos.Find(Function(x) x.Rubrica = rubricaBase)

        Dim l As ResumoMontantesRubrica = ResumoMontantesRubricas.Find(Function(f) f.Fk_RubricaEstruturaCustos = rubrica.Pk_RubricaEstruturaCustos _
                                                                               And f.Ano = ano)

        If l IsNot Nothing AndAlso l.ClassificacaoEconomica IsNot Nothing AndAlso l.ClassificacaoEconomica.Trim <> "" Then 'não devia ser preciso o IsNot Nothing mas esta propriedade está a null pq acho que sinc da problema... #CantAccessColumn
            Return l.ClassificacaoEconomica
        End If

        Return ClassificacaoEconomicaBaseDe(tipo)
    End Function


    ''' <summary>
    ''' Fixed fallback per type, where Bolsa, Alimentacao, Alojamento and OutrosEncargos share
    ''' 02.02.25B. Any other value throws, so a new TipoDocumento needs a case here and in
    ''' RubricaBaseDe.
    ''' </summary>
    Private Shared Function ClassificacaoEconomicaBaseDe(tipo As TipoDocumento) As String
        Select Case tipo
            Case TipoDocumento.Bolsa
                Return "02.02.25B"
            Case TipoDocumento.Alimentacao
                Return "02.02.25B"
            Case TipoDocumento.Transportes
                Return "02.02.10B"

            Case TipoDocumento.Material
                Return "02.01.21"

            Case TipoDocumento.Alojamento
                Return "02.02.25B"
            Case TipoDocumento.OutrosEncargos
                Return "02.02.25B"
            Case Else
                Throw New ArgumentOutOfRangeException("Tipo desconhecido! " & tipo)
        End Select
    End Function

    ''' <summary>
    ''' Gives the Rubrica code that GetClassificacaoEconomica looks up, covering the same six types
    ''' as ClassificacaoEconomicaBaseDe.
    ''' </summary>
    Private Shared Function RubricaBaseDe(tipo As TipoDocumento) As String
        Select Case tipo
            Case TipoDocumento.Bolsa
                Return "1.2"
            Case TipoDocumento.Alimentacao
                Return "1.5"
            Case TipoDocumento.Transportes
                Return "1.6"

            Case TipoDocumento.Material
                Return "1.1"

            Case TipoDocumento.Alojamento
                Return "1.7"
            Case TipoDocumento.OutrosEncargos
                Return "1.8"
            Case Else
                Throw New ArgumentOutOfRangeException("Tipo desconhecido!" & tipo)
        End Select
    End Function
#Region "Metodos de Dominio"
    ''' <summary>
    ''' Newest first, ordered by DataInicio descending.
    ''' </summary>
    Public Function GetProjectos(idMedida As Integer) As List(Of Projecto)

        Dim projectos As List(Of Projecto) = DB.Select() _
            .From(Projecto.Schema) _
            .Where(Projecto.Columns.Fk_Medida).IsEqualTo(idMedida) _
            .OrderDesc(Projecto.Columns.DataInicio) _
            .ExecuteAsCollection(Of ProjectoCollection)() _
            .GetList()

        Return projectos
    End Function

    ''' <summary>
    ''' Returns the first project of the measure whose Activo is not zero, or Nothing when there is
    ''' none. The query sets no order, so when several projects are active, which one comes back is
    ''' not fixed here.
    ''' </summary>
    Public Function GetProjectoActivo(MedidaActiva As Medida) As Projecto
        Dim ProjectoActivo As Projecto = DB.Select.From(Projecto.Schema) _
            .Where(Projecto.Columns.Fk_Medida).IsEqualTo(MedidaActiva.Pk_Medida) _
            .And(Projecto.Columns.Activo).IsNotEqualTo(0) _
            .ExecuteAsCollection(Of ProjectoCollection) _
            .FirstOrDefault

        Return ProjectoActivo
    End Function

    ''' <summary>
    ''' Sets the flag on this project only. Other projects of the same measure keep theirs, so
    ''' GetProjectoActivo may afterwards find more than one.
    ''' </summary>
    Public Sub ActivarProjecto(projecto As Projecto)
        projecto.Activo = True
        projecto.Save()
    End Sub

    ''' <summary>
    ''' Every dependent set is loaded before any delete. The action keys are gathered first, so the
    ''' discipline, trainee and trainer link rows can still be found by Fk_Accao.
    ''' </summary>
    Public Sub DeleteProjecto(Pk_Projecto As Integer)
        Dim resumos As ResumoMontantesRubricaCollection = New ResumoMontantesRubricaCollection() _
            .Where(ResumoMontantesRubrica.Columns.Fk_Projecto, Pk_Projecto) _
            .Load()

        Dim pagamentos As MontantesRecebidosCollection = New MontantesRecebidosCollection() _
            .Where(MontantesRecebidos.Columns.Fk_PRojecto, Pk_Projecto) _
            .Load()

        Dim MEFFS As MEFFCollection = New MEFFCollection() _
            .Where(MEFF.Columns.Fk_Projecto, Pk_Projecto) _
            .Load()

        Dim documentos As DocumentosProjectoFSECollection = New DocumentosProjectoFSECollection() _
            .Where(DocumentosProjectoFSE.Columns.Fk_Projecto, Pk_Projecto) _
            .Load()

        Dim Cambios As DataSincronizacaoCollection = New DataSincronizacaoCollection() _
            .Where(DataSincronizacao.Columns.Fk_Projecto, Pk_Projecto) _
            .Load()

        Dim acoes As AccaoCollection = New AccaoCollection() _
            .Where(Accao.Columns.Fk_Projecto, Pk_Projecto) _
            .Load()

        Dim ids As IEnumerable(Of Integer) = acoes.Distinct(Accao.Columns.Pk_Accao)

        Dim discsAccoes As DisciplinaDaAccaoCollection = DB.Select().From(DisciplinaDaAccao.Schema) _
            .Where(DisciplinaDaAccao.Columns.Fk_Accao).In(ids) _
            .ExecuteAsCollection(Of DisciplinaDaAccaoCollection)()

        Dim aForms As FormandoEmAccaoCollection = DB.Select().From(FormandoEmAccao.Schema) _
            .Where(FormandoEmAccao.Columns.Fk_Accao).In(ids) _
            .ExecuteAsCollection(Of FormandoEmAccaoCollection)()

        Dim aFores As FormadorEmAccaoCollection = DB.Select().From(FormadorEmAccao.Schema) _
        .Where(FormadorEmAccao.Columns.Fk_Accao).In(ids) _
        .ExecuteAsCollection(Of FormadorEmAccaoCollection)()

        ' Summaries, payments, MEFFs, project documents and sync records point straight at the
        ' project, so they go before it.
        For Each r As ResumoMontantesRubrica In resumos
            ResumoMontantesRubrica.Delete(r.Pk_ResumoMontantesRubrica)
        Next

        For Each p As MontantesRecebidos In pagamentos
            MontantesRecebidos.Delete(p.Pk_MontantesRecebidos)
        Next

        For Each m As MEFF In MEFFS
            MEFF.Delete(m.Pk_MEFF)
        Next

        For Each d As DocumentosProjectoFSE In documentos
            DocumentosProjectoFSE.Delete(d.Pk_DocumentosProjectoFSE)
        Next

        For Each d As DataSincronizacao In Cambios
            DataSincronizacao.Delete(d.Pk_DataSincronizacao)
        Next


        ' Link rows go before the actions they reference, and the actions before the project, so
        ' at each step no remaining loaded row refers to a key already deleted.
        For Each x As DisciplinaDaAccao In discsAccoes
            DisciplinaDaAccao.Delete(x.Pk_DisciplinaDaAccao)
        Next

        For Each x As FormandoEmAccao In aForms
            FormandoEmAccao.Delete(x.Pk_FormandoEmAccao)
        Next

        For Each x As FormadorEmAccao In aFores
            FormadorEmAccao.Delete(x.Pk_FormadorEmAccao)
        Next

        For Each a As Accao In acoes
            Accao.Delete(a.Pk_Accao)
        Next

        Projecto.Delete(Pk_Projecto)
    End Sub
#End Region

#Region "Check Profissional..."
    ''' <summary>
    ''' Probes the Profissional connection: True when the D_Versao query runs, False on any
    ''' exception. The returned data is never read.
    ''' </summary>
    Public Function CheckExisteProfissional() As Boolean
        Dim query As String = "SELECT * FROM D_Versao"
        Dim versaoProf As DataSet
        Try
            versaoProf = UtilService.GetDataSet(SubsonicProviderHelpers.Profissional, query)
        Catch e As Exception
            Return False
        End Try

        Return True
    End Function

    ''' <summary>
    ''' Same probe against the Basico connection.
    ''' </summary>
    Public Function CheckExisteBasico() As Boolean
        Dim query As String = "SELECT * FROM D_Versao"
        Dim versaoProf As DataSet
        Try
            versaoProf = UtilService.GetDataSet(SubsonicProviderHelpers.Basico, query)
        Catch e As Exception
            Return False
        End Try

        Return True
    End Function

    ''' <summary>
    ''' Same probe against the Efa connection.
    ''' </summary>
    Public Function CheckExisteEFA() As Boolean
        Dim query As String = "SELECT * FROM D_Versao"
        Dim versaoProf As DataSet
        Try
            versaoProf = UtilService.GetDataSet(SubsonicProviderHelpers.Efa, query)
        Catch e As Exception
            Return False
        End Try

        Return True
    End Function

    ''' <summary>
    ''' Probes the Pessoal connection by querying its Pessoal table.
    ''' </summary>
    Public Function CheckExisteGalmelioPessoal() As Boolean
        Dim query As String = "SELECT * FROM Pessoal"
        Dim versaoProf As DataSet
        Try
            versaoProf = UtilService.GetDataSet(SubsonicProviderHelpers.Pessoal, query)
        Catch e As Exception
            Return False
        End Try

        Return True
    End Function

    ''' <summary>
    ''' Probes the contabilidade provider by querying M_Encargo. Resolving the provider's connection
    ''' string happens inside the Try, so a failure there also yields False.
    ''' </summary>
    Public Function CheckExisteGalmelioContabilidade() As Boolean
        Dim query As String = "SELECT * FROM M_Encargo"
        Dim versaoProf As DataSet
        Try
            versaoProf = UtilService.GetDataSet(DataService.GetInstance("SubSonicProviderContabilidade").DefaultConnectionString, query)
        Catch e As Exception
            Return False
        End Try

        Return True
    End Function
    ''' <summary>
    ''' Uses the same filter as GetProjectoActivo but returns every active project of the measure,
    ''' in no set order.
    ''' </summary>
    Public Shared Function GetListaProjetosAtivosNaMedida(idMedida As Integer) As List(Of Projecto)
        Return DB.Select().From(Projecto.Schema).Where(Projecto.Columns.Fk_Medida).IsEqualTo(idMedida).And(Projecto.Columns.Activo).IsNotEqualTo(0).ExecuteAsCollection(Of ProjectoCollection)().ToList()
    End Function
#End Region

End Class

End Namespace
