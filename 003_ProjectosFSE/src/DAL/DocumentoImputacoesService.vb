' Loads, builds and saves the imputation documents that tie a trainer's salary costs to a project
' month. Read methods load DocumentoImputacao rows for one ImputacaoVencimento and turn each into
' an ImputacoesView DTO. The workload queries count or sum each teacher's sumários for a month
' from three separate databases. The save methods do the reverse: each DTO becomes a new Documento
' plus a DocumentoImputacao pointing to it through Fk_Documento. The delete methods remove both
' records of each pair. SaveDocumentosImputacao first finds or creates the project/year/month
' ImputacaoVencimento and deletes its existing pairs, so the list it receives replaces what was
' stored.
Imports FSE
Imports InovarDal.DALENSINOBASICO
Imports InovarDal
Imports ProjectosFSE.DAL
Imports ProjectosFSE.DAL.GestaoProjectos
Imports System.Math
Imports Instituto.DAL
Imports InovarProfissionalDAL.DAL
Imports InovarServices
Imports InovarServices.GLOBAL_
Imports MilaLia.Core.Extensions.Collections
Imports Gizmox.WebGUI.Forms
Namespace DAL
Public Class DocumentoImputacoesService


    ''' <summary>
    ''' Loads every DocumentoImputacao row that references the trainer and returns True when at
    ''' least one comes back.
    ''' </summary>
    Public Function VerificaFormadorComDocumentos(Fk_Formador As Int32) As Boolean
        Dim _Coll = New DocumentoImputacaoCollection().Where(DocumentoImputacao.Columns.Fk_Formador, Fk_Formador).Load
        Return _Coll.Count > 0
    End Function

    ''' <summary>
    ''' Builds one DTO per document of the given ImputacaoVencimento, creating a Formador from each
    ''' row's Fk_Formador to supply the name and NIF. The sub-rubric text is fixed at "2.1.1". An
    ''' empty collection yields an empty list. GetDocumentosImputacoes produces the same shape from
    ''' just the key.
    ''' </summary>
    Public Function GetDocumentosBaseDadosFSE(ImputacaoVencimento As ImputacaoVencimento) As List(Of Dto.ImputacoesView)
        Dim _Coll = New DocumentoImputacaoCollection().Where(DocumentoImputacao.Columns.Fk_ImputacaoVencimento, ImputacaoVencimento.Pk_ImputacaoVencimento).Load
        Dim listadtOs = New List(Of Dto.ImputacoesView)
        For Each Reg As DocumentoImputacao In _Coll
            With Reg
                Dim _Formador = New Formador(.Fk_Formador)
                Dim NomeF = _Formador.Nome
                Dim NIF = _Formador.NIF
                listadtOs.Add(New Dto.ImputacoesView(NomeF, .TotalRemuneracaoEfectiva, .RemuneracaoHora, .TotalProjecto, .NHorasProjecto, .TotalImputado, .PercentagemImputado, .NHorasImputado, .RemHora, "2.1.1", .Observacoes,
                             .NFVencimentoImputado, .TotalAbonosImputado, .Pk_DocumentoImputacao, .Fk_Formador, NIF, .VencimentoMensal, .TaxaSSCGA, .ValorSSCGA, .SubDiaRefeicao, .NumDiasUteisRefeicao, .TotalRefeicao,
                  .HorasSemanais, .CustoHoraPOPH, .HorasMensaisLectivas, .HorasMensaisNaoLectivas, .TotalHorasMensais, .TotalValorImputado, .TotalCursoReal, .RemanescenteDaCPN, .FK_MEFF, ""))
            End With
        Next
        Return listadtOs
    End Function
    Public Function GetFormadorDocImputacoes(Fk_Documento As Int32) As Formador
        ' The lookup matches Fk_Documento, the linked general Documento key, not the
        ' DocumentoImputacao primary key.
        Dim _DocI = New DocumentoImputacao(DocumentoImputacao.Columns.Fk_Documento, Fk_Documento)
        Return New Formador(_DocI.Fk_Formador)
    End Function
    Public Function GetImputacaoVencimento(Fk_Projecto As Int32, Ano As Int32, Fk_Mes As Int32) As ImputacaoVencimento
        ' Matches year, month and project together. Callers such as DeleteTodosDocumentos and
        ' SaveDocumentosImputacao test the result for Nothing to tell whether the month has a
        ' record yet.
        Return DB.Select().From(ImputacaoVencimento.Schema).Where(ImputacaoVencimento.Columns.Ano).IsEqualTo(Ano) _
            .And(ImputacaoVencimento.Columns.Fk_Mes).IsEqualTo(Fk_Mes).And(ImputacaoVencimento.Columns.Fk_Projecto).IsEqualTo(Fk_Projecto).ExecuteSingle(Of ImputacaoVencimento)()
    End Function
    Public Function GetMesesBloqueadosDoProjecto(Pk_Projecto As Int32) As MesesImputacaoCollection
        ' Filters on the project only; no condition on Bloqueado is applied.
        Return New MesesImputacaoCollection().Where(MesesImputacao.Columns.Fk_Projecto, Pk_Projecto).Load
    End Function
    Public Function GetMesesNaoBloqueadosDoProjecto(Pk_Projecto As Int32) As MesesImputacaoCollection
        ' Adds a Bloqueado = False condition to the project filter, so only months still open are
        ' loaded.
        Return New MesesImputacaoCollection().Where(MesesImputacao.Columns.Fk_Projecto, Pk_Projecto).Where(MesesImputacao.Columns.Bloqueado, False).Load
    End Function
    Public Function GetDocumento(Pk_Documento As Int32) As DocumentoImputacao
        ' The argument is compared with the Fk_Documento column, so this finds the imputation
        ' record linked to a given general Documento.
        Return New DocumentoImputacao(DocumentoImputacao.Columns.Fk_Documento, Pk_Documento)
    End Function
    Public Function GetDocumentosImputacoes(Fk_ImputacaoVencimento As Int32) As List(Of Dto.ImputacoesView)
        Dim _Coll = New DocumentoImputacaoCollection().Where(DocumentoImputacao.Columns.Fk_ImputacaoVencimento, Fk_ImputacaoVencimento).Load
        Dim listadtOs = New List(Of Dto.ImputacoesView)
        For Each Reg As DocumentoImputacao In _Coll
            ' Here the trainer comes from FormadoresServices.GetFormador rather than a new
            ' Formador instance; the DTO fields are otherwise filled exactly as in
            ' GetDocumentosBaseDadosFSE.
            Dim _Formador = (New FormadoresServices).GetFormador(Reg.Fk_Formador)
            With Reg
                listadtOs.Add(New Dto.ImputacoesView(_Formador.Nome, .TotalRemuneracaoEfectiva, .RemuneracaoHora, .TotalProjecto, .NHorasProjecto, .TotalImputado, .PercentagemImputado, .NHorasImputado, .RemHora, "2.1.1", .Observacoes,
                             .NFVencimentoImputado, .TotalAbonosImputado, .Pk_DocumentoImputacao, .Fk_Formador, _Formador.NIF, .VencimentoMensal, .TaxaSSCGA, .ValorSSCGA, .SubDiaRefeicao, .NumDiasUteisRefeicao, .TotalRefeicao,
                  .HorasSemanais, .CustoHoraPOPH, .HorasMensaisLectivas, .HorasMensaisNaoLectivas, .TotalHorasMensais, .TotalValorImputado, .TotalCursoReal, .RemanescenteDaCPN, .FK_MEFF, ""))
            End With
        Next
        Return listadtOs
    End Function
    Public Function GetCargasHorariasIdent(ListaPkProf As IEnumerable(Of Int32), Ano As Int32, Mes As Int32, ListafkTurma As List(Of Integer)) As System.Data.DataTable
        Dim _UtilServices = New InovarServices.GLOBAL_.UtilService()
        Dim _AnoTurma = Ano
        If Lists.IsIn(Mes, 1, 2, 3, 4, 5, 6, 7, 8) Then _AnoTurma = Ano - 1
        Dim _str As String = UtilService.BuildIN(ListaPkProf, "")
        ' TotalHoras is a row count: each ProfessorSumario in the month counts as one hour per
        ' teacher. Rows are filtered by the teacher list, the year and month of DataSumario, the
        ' turma list, and a fixed set of Fk_Ano values. The SELECT, FROM and JOIN come from the
        ' query builder; WHERE and GROUP BY are appended as text. Teachers with no matching rows
        ' are absent from the result.
        Dim _Sql As String = InovarDal.DALENSINOBASICO.DB.Select(InovarDal.DALENSINOBASICO.ProfessorSumario.Columns.Fk_Professor, "COUNT(" & InovarDal.DALENSINOBASICO.ProfessorSumario.Columns.Pk_ProfessorSumario & ") AS TotalHoras").From(InovarDal.DALENSINOBASICO.ProfessorSumario.Schema) _
                        .InnerJoin(InovarDal.DALENSINOBASICO.Turma.Pk_TurmaColumn, InovarDal.DALENSINOBASICO.ProfessorSumario.Fk_TurmaColumn).BuildSqlStatement _
                        & "WHERE (" & InovarDal.DALENSINOBASICO.ProfessorSumario.Columns.Fk_Professor & " IN " & _str & ") AND (YEAR(" & InovarDal.DALENSINOBASICO.ProfessorSumario.Columns.DataSumario & ") = " & Ano & ") AND (MONTH(" & InovarDal.DALENSINOBASICO.ProfessorSumario.Columns.DataSumario & ") = " & Mes & ") AND " & InovarDal.DALENSINOBASICO.Turma.Columns.Pk_Turma & " IN " & UtilService.BuildIN(ListafkTurma, "") & " AND " & InovarDal.DALENSINOBASICO.Turma.Columns.Fk_Ano & " IN (18, 19, 20, 21, 22, 23, 42, 43, 44, 45) GROUP BY " & InovarDal.DALENSINOBASICO.ProfessorSumario.Columns.Fk_Professor
        Return MilaLia.Core.SQL.Q(MilaLia.Core.Shared.BdItem.GalmeLioBasico, _Sql)
    End Function
    Public Function GetCargasHorariasEFA(ListaPkProf As IEnumerable(Of Int32), Ano As Int32, Mes As Int32, listaFkTurma As List(Of Integer)) As System.Data.DataTable
        Dim _str As String = UtilService.BuildIN(ListaPkProf, "")
        ' The first query takes start and end times of sumários reached through module-turma
        ' assignments.
        Dim _sql As String = "SELECT M_ProfessorModulo.Fk_Professor, S_Sumario.HoraInicio, S_Sumario.HoraFim "
        _sql &= "FROM M_ModuloTurma INNER JOIN "
        _sql &= "M_ProfessorModulo ON M_ModuloTurma.Pk_ModuloTurma = M_ProfessorModulo.Fk_ModuloTurma INNER JOIN "
        _sql &= "S_Sumario ON M_ModuloTurma.Pk_ModuloTurma = S_Sumario.Fk_Modulo "
        _sql &= "WHERE (FK_Professor IN " & _str & ") AND (YEAR(S_Sumario.Data) = " & Ano & ") AND (MONTH(S_Sumario.Data) = " & Mes & ") AND M_ModuloTurma.Fk_Turma IN " & UtilService.BuildIN(listaFkTurma, "") & " "
        Dim res As System.Data.DataTable = MilaLia.Core.SQL.Q(MilaLia.Core.Shared.BdItem.ProjectosFSE, _sql)
        ' The second query takes the same three columns through UFCD-turma assignments, so both
        ' result sets share one layout.
        _sql = "SELECT M_ProfessorUfcd.Fk_Professor, S_Sumario.HoraInicio, S_Sumario.HoraFim "
        _sql &= "FROM M_ProfessorUfcd INNER JOIN "
        _sql &= "M_ModuloUfcdTurma ON M_ProfessorUfcd.Fk_ModuloUfcdTurma = M_ModuloUfcdTurma.Pk_ModuloUfcdTurma INNER JOIN "
        _sql &= "S_Sumario ON M_ModuloUfcdTurma.Pk_ModuloUfcdTurma = S_Sumario.Fk_Modulo "
        _sql &= "WHERE (FK_Professor IN " & _str & ") AND (YEAR(S_Sumario.Data) = " & Ano & ") AND (MONTH(S_Sumario.Data) = " & Mes & ") AND M_ModuloUfcdTurma.Fk_Turma IN " & UtilService.BuildIN(listaFkTurma, "") & " "
        Dim res2 As System.Data.DataTable = MilaLia.Core.SQL.Q(MilaLia.Core.Shared.BdItem.ProjectosFSE, _sql)
        ' Merge appends the UFCD rows into res, so the per-teacher filter below sees sumários from
        ' both sources together.
        res.Merge(res2)
        Dim _Dt = New DataTable()
        _Dt.Columns.Add("Fk_Professor", GetType(Int32))
        _Dt.Columns.Add("TotalHoras", GetType(Double))
        _Dt.AcceptChanges()
        ' Produces exactly one output row per entry of ListaPkProf. A teacher without sumários
        ' still gets a row with 0 hours, since _SomaHoras starts as Nothing, which is
        ' TimeSpan.Zero. A key repeated in the list yields a repeated row.
        For Each fk As Int32 In ListaPkProf
            Dim _dtProf As DataTable = UtilService.SelectToDT(res, "Fk_Professor = " & fk)
            Dim _SomaHoras As TimeSpan = Nothing
            For Each row As DataRow In _dtProf.Rows
                ' HoraInicio and HoraFim are read as "HH:mm" text. The split parts are converted
                ' implicitly to hours and minutes, so a value without ':' fails at _split(1).
                Dim _split() As String = Split(row("HoraInicio"), ":")
                Dim _Inicio = New TimeSpan(_split(0), _split(1), 0)
                _split = Split(row("HoraFim"), ":")
                Dim _fim = New TimeSpan(_split(0), _split(1), 0)
                Dim _Total = _fim - _Inicio
                ' A session that crosses midnight gives a negative difference, which is wrapped by
                ' adding 24 to the hours. For example, 23:00 to 01:00 gives -22 hours, so Temp = 2
                ' and the session counts as 2 hours.
                If _Total.Hours < 0 Then
                    Dim Temp As Int32 = 24 + _Total.Hours
                    _Total = New TimeSpan(Temp, _Total.Minutes, 0)
                End If
                _SomaHoras = _SomaHoras + _Total
            Next
            ' TotalHours returns fractional hours; for example, 90 minutes of sessions is stored
            ' as 1.5.
            _Dt.Rows.Add(fk, _SomaHoras.TotalHours)
        Next
        Return _Dt
    End Function
    Public Function GetDadosProfissional(ListaPkProf As IEnumerable(Of Int32), Ano As Int32, Mes As Int32, listFkTurmas As List(Of Integer)) As DataTable
        Dim _UtilServices = New InovarProfissionalDAL.DAL.UtilService()
        Dim _Escola = New InovarProfissionalDAL.DAL.Escola(1)
        Dim fkEscola = _Escola.Pk_Escola
        Dim _str As String = UtilService.BuildIN(ListaPkProf, "")
        ' Counts P_ProfessorSumario rows per teacher in the professional database for the month
        ' and turmas given. Each row counts as one hour, and teachers with no rows are absent from
        ' the result.
        Dim _sql As String = "SELECT FK_Professor, CASE WHEN (COUNT(PK_ProfessorSumario) IS NULL) THEN 0 ELSE COUNT(PK_ProfessorSumario) END AS TotalHoras "
        _sql &= "FROM P_ProfessorSumario "
        _sql &= "WHERE (FK_Professor IN " & _str & ") AND (YEAR(DataSumario) = " & Ano & ") AND (MONTH(DataSumario) = " & Mes & ") AND Fk_Turma IN " & UtilService.BuildIN(listFkTurmas, "") & " "
        _sql &= "GROUP BY FK_Professor"
        Return MilaLia.Core.SQL.Q(MilaLia.Core.Shared.BdItem.Profissional, _sql)
    End Function
    Public Sub DeleteDocumento(id As Integer)
        Dim idDoc As Int32 = 0
        Dim _DocImput = New DocumentoImputacao(id)
        ' Fk_Documento is read before any delete because the imputation record is gone afterwards.
        ' The general Documento is then deleted by that key.
        idDoc = _DocImput.Fk_Documento
        ActiveRecord(Of DocumentoImputacao).Delete(id)
        ActiveRecord(Of Documento).Delete(idDoc)
    End Sub
    Public Sub DeleteTodosDocumentos(Fk_Projecto As Int32, Ano As Int32, Fk_Mes As Int32)
        Dim _Imput = (New DocumentoImputacoesService).GetImputacaoVencimento(Fk_Projecto, Ano, Fk_Mes)
        ' When the month has no ImputacaoVencimento there is nothing to remove. Otherwise each
        ' imputation record and its linked Documento are deleted, while the ImputacaoVencimento
        ' itself is kept.
        If _Imput Is Nothing Then Return
        Dim _Coll = New DocumentoImputacaoCollection().Where(DocumentoImputacao.Columns.Fk_ImputacaoVencimento, _Imput.Pk_ImputacaoVencimento).Load
        For Each Reg As DocumentoImputacao In _Coll
            ActiveRecord(Of DocumentoImputacao).Delete(Reg.Pk_DocumentoImputacao)
            ActiveRecord(Of Documento).Delete(Reg.Fk_Documento)
        Next
    End Sub
    Public Sub SaveNovoValorTotalImputacao(Dto As Dto.ImputacoesView)
        ' A DTO with IdDocumento 0 has no stored record, for example copies made by
        ' ReplicaDocumentosComDiferencas. It is ignored, and only TotalImputado is updated on
        ' stored ones.
        If Dto.IdDocumento = 0 Then Return
        Dim _DocI = New DocumentoImputacao(Dto.IdDocumento)
        _DocI.TotalImputado = Dto.TotalImputacao
        _DocI.Save()
    End Sub
    Public Function SaveImputacaoVencimentos(Fk_Projecto As Int32, Pk_ImputacaoVencimento As Int32, Ano As Int32, Fk_Mes As Int32, DataPagamento As String, ValorRubrica As Double) As ImputacaoVencimento
        ' Loads the record by its key and overwrites all five fields before saving, so every
        ' caller must pass each value, not just the changed ones.
        Dim _Imputacao = New ImputacaoVencimento(Pk_ImputacaoVencimento)
        _Imputacao.Ano = Ano
        _Imputacao.Fk_Mes = Fk_Mes
        _Imputacao.DataPagamento = DataPagamento
        _Imputacao.Fk_Projecto = Fk_Projecto
        _Imputacao.ValorRubrica = ValorRubrica
        _Imputacao.Save()
        Return _Imputacao
    End Function
    Public Function SaveDocumento(Pk_Documento As Int32, Fk_Formador As Int32, TotalRemuneracao As Double, RemHora As Double, NHorasProj As Double, TotalProj As Double, TotalImp As Double, NHorasImp As Double, RemHorasImp As Double, PercentagemImp As Double, NFVencimento As Double, TotalAbonoImp As Double, Fk_SubRubrica As Int32, Obs As String, NIF As String, DataPagamento As String, Fk_Projecto As Int32, Fk_Imputacao As Int32, GravaDocGeral As Boolean, MEFFActivo As Integer) As DocumentoImputacao
        Dim idDocGeral = 0
        ' The general Documento is created only when GravaDocGeral is set. Otherwise the
        ' DocumentoImputacao keeps whatever Fk_Documento it was loaded with.
        If GravaDocGeral Then
            Dim _DocG = New Documento()
            _DocG.NumeroDocGeral = "FV " & NFVencimento
            _DocG.NumeroDocDespesa = "FV " & NFVencimento
            _DocG.NumeroDocPagamento = NFVencimento
            _DocG.Fk_SubRubrica = Fk_SubRubrica
            _DocG.DescricaoDespesa = "Imputação Vencimentos"
            ' The rate is TotalImp as a percentage of TotalAbonoImp; for example, 250 * 100 / 1000
            ' gives 25. Double division by zero yields Infinity or NaN rather than an error, so
            ' the next line resets the rate to 0 when either value is zero.
            Dim _TxImputacao = (TotalImp * 100 / TotalAbonoImp)
            If TotalImp = 0 Or TotalAbonoImp = 0 Then _TxImputacao = 0
            _DocG.TaxaImputacao = Math.Round(_TxImputacao, 2)
            _DocG.TipoDocDespesa = 6
            _DocG.TipoDocPagamento = 3
            _DocG.NIPCFornecedor = NIF
            _DocG.NumeroContaContabGeral = ""
            _DocG.ValorImputado = TotalImp
            _DocG.Fk_MEFF = MEFFActivo
            _DocG.Fk_Projecto = Fk_Projecto
            ' An empty DataPagamento clears all three dates through their HasValue flags.
            ' Otherwise the same string is assigned to the general, expense and payment dates.
            If DataPagamento = "" Then
                _DocG.DataDocGeralHasValue = False
                _DocG.DataDocDespesaHasValue = False
                _DocG.DataDocPagamentoHasValue = False
            Else
                _DocG.DataDocGeral = DataPagamento
                _DocG.DataDocDespesa = DataPagamento
                _DocG.DataDocPagamento = DataPagamento
            End If
            _DocG.Save()
            idDocGeral = _DocG.Pk_Documento
        End If

        ' The Pk_Documento argument is used here as the DocumentoImputacao key, not the general
        ' Documento key.
        Dim _DocI = New DocumentoImputacao(Pk_Documento)
        _DocI.Fk_Formador = Fk_Formador
        _DocI.TotalRemuneracaoEfectiva = TotalRemuneracao
        _DocI.RemuneracaoHora = RemHora
        _DocI.NHorasProjecto = NHorasProj
        _DocI.TotalProjecto = TotalProj
        _DocI.TotalImputado = TotalImp
        _DocI.NHorasImputado = NHorasImp
        _DocI.RemHora = RemHorasImp
        _DocI.PercentagemImputado = PercentagemImp
        _DocI.NFVencimentoImputado = NFVencimento
        _DocI.TotalAbonosImputado = TotalAbonoImp
        _DocI.Fk_Rubrica = Fk_SubRubrica
        _DocI.Observacoes = Obs
        If GravaDocGeral = True Then _DocI.Fk_Documento = idDocGeral

        _DocI.Fk_ImputacaoVencimento = Fk_Imputacao
        _DocI.Save()
        Return _DocI
    End Function
    Public Sub SaveDocumentosImputacao(Lista As List(Of Dto.ImputacoesView), Fk_Projecto As Int32, DataPagamento As String, Ano As Int32, Fk_Mes As Int32, ValorRubrica As Double, ValorDaImputacao As Double, TotalCustoReal As Double)
        'Ver se já existe na mesma Imputação Vencimento
        Dim _Imputacao = GetImputacaoVencimento(Fk_Projecto, Ano, Fk_Mes)
        ' With no record for the month, a new ImputacaoVencimento is created with all five values.
        ' An existing one only gets ValorRubrica and DataPagamento updated on a freshly loaded
        ' copy, since year, month and project already match. All of its document pairs are then
        ' deleted so the list below fully replaces them.
        If _Imputacao Is Nothing Then
            _Imputacao = New ImputacaoVencimento()
            _Imputacao.Ano = Ano
            _Imputacao.Fk_Mes = Fk_Mes
            _Imputacao.Fk_Projecto = Fk_Projecto
            _Imputacao.ValorRubrica = ValorRubrica
            _Imputacao.DataPagamento = DataPagamento
            ' Saving assigns Pk_ImputacaoVencimento, which each new DocumentoImputacao below uses
            ' as its parent key.
            _Imputacao.Save()
        Else
            Dim NewImputacao As New ImputacaoVencimento(_Imputacao.Pk_ImputacaoVencimento)
            NewImputacao.ValorRubrica = ValorRubrica
            NewImputacao.DataPagamento = DataPagamento
            NewImputacao.Save()
            Dim _CollDI = New DocumentoImputacaoCollection().Where(DocumentoImputacao.Columns.Fk_ImputacaoVencimento, _Imputacao.Pk_ImputacaoVencimento).Load
            For Each Reg As DocumentoImputacao In _CollDI
                ActiveRecord(Of DocumentoImputacao).Delete(Reg.Pk_DocumentoImputacao)
                ActiveRecord(Of Documento).Delete(Reg.Fk_Documento)
            Next
        End If

        For Each _Dto In Lista
            Dim fkDocGeral As Int32 = 0
            ' Entries with TotalValorImputado = 0 create no records at all. Because the old pairs
            ' were already deleted, such trainers disappear from the stored month.
            If _Dto.TotalValorImputado = 0 Then
            Else
                Dim _Formador = New Formador(_Dto.Fk_Formador)
                Dim _DocG = New Documento()
                ' A folha number of "" or "0" leaves the three document numbers empty. Otherwise
                ' "FV " is prefixed; for example, "123" becomes "FV 123".
                _DocG.NumeroDocGeral = If(_Dto.NumeroFolhaVencimento = "" Or _Dto.NumeroFolhaVencimento = "0", "", "FV " & _Dto.NumeroFolhaVencimento)
                _DocG.NumeroDocDespesa = If(_Dto.NumeroFolhaVencimento = "" Or _Dto.NumeroFolhaVencimento = "0", "", "FV " & _Dto.NumeroFolhaVencimento)
                _DocG.NumeroDocPagamento = If(_Dto.NumeroFolhaVencimento = "" Or _Dto.NumeroFolhaVencimento = "0", "", "FV " & _Dto.NumeroFolhaVencimento)
                _DocG.NumeroContaContabGeral = _Dto.ClassificacaoEconomica
                _DocG.Fk_SubRubrica = 9
                _DocG.DescricaoDespesa = "Imputação Vencimentos"
                _DocG.ValorImputado = _Dto.TotalValorImputado
                _DocG.Fk_MEFF = _Dto.FK_MEFF
                ' ValorDocumento is the monthly salary plus the SS value plus the meal total,
                ' rounded to 2 places; for example, 1000 + 237.5 + 100 = 1337.5.
                _DocG.ValorDocumento = Math.Round(_Dto.VencimentoMensal + _Dto.ValorSSCGA + _Dto.TotalRefeicao, 2)
                ' The rate is the imputed value as a percentage of ValorDocumento; for example,
                ' 668.75 * 100 / 1337.5 = 50. The check below forces 0 when either operand is
                ' zero, avoiding Infinity or NaN.
                Dim _xTemp = _Dto.TotalValorImputado * 100
                Dim _TxImputacao = (_xTemp / _DocG.ValorDocumento)
                If _xTemp = 0 Or _DocG.ValorDocumento = 0 Then _TxImputacao = 0
                _DocG.TaxaImputacao = UtilService.CDouble(Math.Round(_TxImputacao, 2))
                _DocG.TipoDocPagamento = 3
                _DocG.TipoDocDespesa = 6
                _DocG.NIPCFornecedor = _Formador.NIF
                _DocG.Fk_MEFF = _Dto.FK_MEFF
                _DocG.Fk_Projecto = Fk_Projecto
                _DocG.ValorImputado = _Dto.TotalValorImputado
                If DataPagamento = "" Then
                    _DocG.DataDocGeralHasValue = False
                    _DocG.DataDocDespesaHasValue = False
                    _DocG.DataDocPagamentoHasValue = False
                Else
                    _DocG.DataDocGeral = DataPagamento
                    _DocG.DataDocDespesa = DataPagamento
                    _DocG.DataDocPagamento = DataPagamento
                End If
                _DocG.Save()
                ' The key assigned by Save links the DocumentoImputacao built next to this
                ' Documento.
                fkDocGeral = _DocG.Pk_Documento
                ' The imputation record copies the DTO figures. Fk_Rubrica is set to 9, the same
                ' value given to the Documento's Fk_SubRubrica. The folha number text is converted
                ' to a number through CDouble.
                Dim _DocI = New DocumentoImputacao()
                _DocI.Fk_Formador = _Dto.Fk_Formador
                _DocI.TotalRemuneracaoEfectiva = _Dto.TotalRemuneracao
                _DocI.RemuneracaoHora = _Dto.RemuneracaoHoras
                _DocI.NHorasProjecto = _Dto.NumeroHorasProjecto
                _DocI.TotalProjecto = _Dto.TotalProjecto
                _DocI.TotalImputado = _Dto.TotalImputacao
                _DocI.NHorasImputado = _Dto.NumeroHorasImputacao
                _DocI.RemHora = _Dto.RendimentoHorasImputado
                _DocI.PercentagemImputado = _Dto.PercentagemImputacao
                _DocI.NFVencimentoImputado = UtilService.CDouble(_Dto.NumeroFolhaVencimento)
                _DocI.TotalAbonosImputado = _Dto.TotalAbonos
                _DocI.Fk_Rubrica = 9
                _DocI.Observacoes = _Dto.Observacoes
                _DocI.Fk_Documento = fkDocGeral
                _DocI.Fk_ImputacaoVencimento = _Imputacao.Pk_ImputacaoVencimento
                _DocI.VencimentoMensal = _Dto.VencimentoMensal
                _DocI.TaxaSSCGA = _Dto.TaxaSSCGA
                _DocI.ValorSSCGA = _Dto.ValorSSCGA
                _DocI.SubDiaRefeicao = _Dto.SubDiaRefeicao
                _DocI.NumDiasUteisRefeicao = _Dto.NumDiasRefeicao
                _DocI.TotalRefeicao = _Dto.TotalRefeicao
                _DocI.HorasSemanais = _Dto.HorasSemanais
                _DocI.CustoHoraPOPH = _Dto.CustoHoraPOPH
                _DocI.TotalCursoReal = _Dto.TotalCustoReal
                _DocI.HorasMensaisLectivas = _Dto.HorasMensaisLectivas
                _DocI.HorasMensaisNaoLectivas = _Dto.HorasMensaisNaoLectivas
                _DocI.TotalHorasMensais = _Dto.TotalHorasMensais
                _DocI.TotalValorImputado = _Dto.TotalValorImputado
                _DocI.RemanescenteDaCPN = _Dto.RemanescenteDaCPN
                _DocI.FK_MEFF = _Dto.FK_MEFF
                _DocI.Save()
            End If
        Next
    End Sub
    ''' <summary>
    ''' Returns copies of only the DTOs whose TotalCustoReal differs from the imputed amount.
    ''' TotalValorImputado is used as that amount, or TotalImputacao when the former is 0. For
    ''' example, a cost of 500 with 0 and 400 gives a difference of 100, so the entry is copied.
    ''' Each copy gets document key 0 and idMEFF as FK_MEFF.
    ''' </summary>
    Public Function ReplicaDocumentosComDiferencas(Lista As List(Of Dto.ImputacoesView), idMEFF As Int32) As List(Of Dto.ImputacoesView)
        Dim _LstOD = New List(Of Dto.ImputacoesView)
        For Each _OD In Lista
            Dim xValor = _OD.TotalValorImputado
            If xValor = 0 Then xValor = _OD.TotalImputacao
            Dim valor = _OD.TotalCustoReal - xValor
            If valor = 0 Then
            Else
                Dim _OD2 = New Dto.ImputacoesView(_OD.Nome, _OD.TotalRemuneracao, _OD.RemuneracaoHoras, _OD.TotalProjecto, _OD.NumeroHorasProjecto, _OD.TotalImputacao, _OD.PercentagemImputacao, _OD.NumeroHorasImputacao, _OD.RendimentoHorasImputado, _OD.SubRubrica, _OD.Observacoes, _OD.NumeroFolhaVencimento, _OD.TotalAbonos,
                                       0, _OD.Fk_Formador, _OD.NIF, _OD.VencimentoMensal, _OD.TaxaSSCGA, _OD.ValorSSCGA, _OD.SubDiaRefeicao, _OD.NumDiasRefeicao, _OD.TotalRefeicao,
                  _OD.HorasSemanais, _OD.CustoHoraPOPH, _OD.HorasMensaisLectivas, _OD.HorasMensaisNaoLectivas, _OD.TotalHorasMensais, _OD.TotalValorImputado, _OD.TotalCustoReal, _OD.RemanescenteDaCPN, idMEFF, "")
                _LstOD.Add(_OD2)
            End If
        Next
        Return _LstOD
    End Function


    'Calcula o Custo hora para o POPH
    Private Function CalculaCustoHoraPOPH(VMensal As Double, Valor As Double, totalRefeicao As Double, horasSemanais As Double) As Double
        ' The cost per hour is ((VMensal + Valor) * 14 + totalRefeicao * 11) / (horasSemanais *
        ' 48), rounded to 2 places. For example, 1000, 200, 100 and 35 give 17900 / 1680 = 10.65.
        ' A zero numerator or denominator returns 0.
        Dim xTempX = VMensal + Valor
        Dim xTempY = totalRefeicao * 11
        Dim xTempsm = horasSemanais * 48
        Dim xTempsmx = xTempX * 14
        Dim xTotalSup = xTempsmx + xTempY
        Dim custoH = xTotalSup / xTempsm
        If xTotalSup = 0 Or xTempsm = 0 Then custoH = 0
        Return Math.Round(custoH, 2)
    End Function
    Private Function AddFormadoresCasoNaoEncontradoNosVencimentos(listaFormadores As List(Of Formador), listaDTOs As List(Of Dto.ImputacoesView), dtProf As List(Of DataRow), dtVencimento As DataTable, valorImputado As Double) As List(Of Dto.ImputacoesView)
        ' For each trainer that has no DTO yet, computes figures and appends a new DTO. listaDTOs
        ' is changed in place and also returned.
        For Each _Form In listaFormadores
            Dim fk = _Form.Pk_Formador
            ' Trainers already present, matched by Fk_Formador, are left as they are.
            Dim _Dtos = listaDTOs.FindAll(Function(x) x.Fk_Formador = fk)
            If _Dtos.Count > 0 Then
                Continue For
            End If
            Dim NIF = _Form.NIF
            Dim fkProf As Int32 = _Form.Fk_Professor
            ' Finds the workload row whose first column equals the trainer's Fk_Professor. Its
            ' TotalHoras is rounded up, so 12.25 becomes 13. No matching row leaves 0 hours.
            Dim rowAux As DataRow = dtProf.Find(Function(p) UtilService.CDouble(CStr(p(0))) = fkProf)
            Dim qtHoras As Double = 0
            If rowAux IsNot Nothing Then qtHoras = Math.Ceiling(rowAux("TotalHoras"))
            '************************************************ CPN **********************************************
            Dim VencimentoMes As Double = 0
            Dim SubsidioDia As Double = 0
            Dim DiasUteis As Double = 0
            Dim Total As Double = 0
            Dim HorasSemanais As Double = 0
            Dim TotalAbonos As Double = 0
            Dim TaxaSSCGA As Double = 0
            Dim ValorSSCGA As Double = 0
            ' Salary data comes from dtVencimento when it has rows, matched by NIF; on that path
            ' TaxaSSCGA and ValorSSCGA stay 0. Otherwise TabelaDeImportacaoDados is read by
            ' NContribuinte. There the meal total is SubsidioDia * DiasUteis, and ValorSSCGA is
            ' TaxaSSCGA * VencimentoMes / 100; for example, 23.75 and 1000 give 237.5.
            If dtVencimento IsNot Nothing AndAlso dtVencimento.Rows.Count > 0 Then
                Dim _dtTemp As DataTable = UtilService.SelectToDT(dtVencimento, "NIF = " & _Form.NIF)
                If _dtTemp.Rows.Count <> 0 Then
                    VencimentoMes = UtilService.CDouble(_dtTemp.Rows(0).Item("VencimentoMes"))
                    SubsidioDia = UtilService.CDouble(_dtTemp.Rows(0).Item("SubsidioDia"))
                    DiasUteis = UtilService.CDouble(_dtTemp.Rows(0).Item("DiasUteis"))
                    Total = UtilService.CDouble(_dtTemp.Rows(0).Item("Total"))
                    HorasSemanais = UtilService.CDouble(_dtTemp.Rows(0).Item("HorasSemanais"))
                    TotalAbonos = UtilService.CDouble(_dtTemp.Rows(0).Item("TotalAbonos"))
                End If
            Else
                Dim _TabelaDeImportacaoDados = New TabelaDeImportacaoDados(TabelaDeImportacaoDados.Columns.NContribuinte, _Form.NIF)
                If _TabelaDeImportacaoDados IsNot Nothing Then
                    VencimentoMes = _TabelaDeImportacaoDados.VancimentoBase
                    SubsidioDia = _TabelaDeImportacaoDados.SubDiaRefeicao
                    DiasUteis = _TabelaDeImportacaoDados.NDiasFereicao
                    Total = Math.Round(SubsidioDia * DiasUteis, 2)
                    HorasSemanais = _TabelaDeImportacaoDados.HorasSemanais
                    TaxaSSCGA = _TabelaDeImportacaoDados.TaxaSSCGA
                    Dim _x = TaxaSSCGA * VencimentoMes
                    ValorSSCGA = Math.Round(_x / 100, 2)
                End If
            End If
            ' Uses the same formula as CalculaCustoHoraPOPH, with the SS value added to the
            ' salary. Here the division is rounded before the zero check replaces it with 0.
            Dim _xVMensal = (VencimentoMes + ValorSSCGA) * 14
            Dim _xRefeicao = Total * 11
            Dim _xTotalHoras = 48 * HorasSemanais
            Dim _xTotalvencimento = _xVMensal + _xRefeicao
            Dim _xCustoHorax = Math.Round(_xTotalvencimento / _xTotalHoras, 2)
            If _xTotalvencimento = 0 Or _xTotalHoras = 0 Then _xCustoHorax = 0
            ' HorasMesLectivas is cost per hour times hours; for example, 10.65 * 13 = 138.45. It
            ' is 0 when either factor is 0.
            Dim HorasMesLectivas = Math.Round(_xCustoHorax * qtHoras, 2)
            If _xCustoHorax = 0 Or qtHoras = 0 Then HorasMesLectivas = 0
            Dim TotalHorasMensalx = _xCustoHorax * HorasMesLectivas
            Dim ValorDaImputacao = valorImputado
            ' TotalImputacaoMensal is forced to 0 when the divisor or valorImputado is 0, so a
            ' zero divisor never produces Infinity or NaN.
            Dim TotalImputacaoMensal = ValorDaImputacao / TotalHorasMensalx
            If TotalHorasMensalx = 0 Or valorImputado = 0 Then
                TotalImputacaoMensal = 0
            End If
            Dim HorasMensais = _xCustoHorax * HorasMesLectivas
            Dim TotalCustoReal = Math.Round(TotalImputacaoMensal * HorasMensais, 2)
            ' The remaining CPN amount is salary plus meal total minus the imputed value; for
            ' example, 1000 + 100 - 800 = 300.
            Dim remanescenteCPN = Math.Round(VencimentoMes + Total - valorImputado, 2)
            ' qtHoras fills the project hours, monthly teaching hours and total monthly hours
            ' slots. valorImputado goes to TotalValorImputado and TotalHorasMensalx to the
            ' real-cost slot. The document key 0 and FK_MEFF 0 mark the DTO as not yet stored.
            Dim Dto = New Dto.ImputacoesView(_Form.Nome, 0, 0, 0, qtHoras, 0, 0, 0, 0, "", "", "", 0, 0, _Form.Pk_Formador, _Form.NIF, VencimentoMes, TaxaSSCGA, ValorSSCGA, SubsidioDia, DiasUteis, Total, HorasSemanais, _xCustoHorax, qtHoras, 0, qtHoras, valorImputado, TotalHorasMensalx, remanescenteCPN, 0, "")
            listaDTOs.Add(Dto)
        Next
        Return listaDTOs
    End Function
End Class
End Namespace
