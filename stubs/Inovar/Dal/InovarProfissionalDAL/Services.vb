' Stands in for the school-management suite's vocational-course services (InovarProfissionalDAL.DAL):
' lookups on its Profissional database. Where the suite computes trainee hours and subject hours from
' timetables and absences, the result is read from the stand-in's tables FSE_AccoesFormandos and
' FSE_AccoesCaracterizacao; teacher hours are counted from the lesson and placement summaries.
Imports InovarDal
Imports InovarDal.SubSonicHelper.ConnString
Imports InovarProfissionalDAL.DALDTOs

Namespace InovarProfissionalDAL.DAL

    Public Class TemposAtividadeNaoLetivas_FSE
        Public Property _NIFDocente As Integer
        Public Property _TotalTempos As Double
    End Class

    Public Class FSEService

        ''' <summary>
        ''' Per trainee of the class, the latest figures recorded up to dataAte. Without incluirFCT the
        ''' placement hours and days are left out of the figures and the totals.
        ''' </summary>
        Public Function FSE_Accoes_Formandos(ByVal idTurma As Integer, ByVal dataAte As Date, ByVal incluirFaltasRecuperadas As Boolean, ByVal utilizador As String, ByVal incluirFCT As Boolean, ByVal recuperacaoPelaDataDaFalta As Boolean) As List(Of DTOFSEAccoesFormandos)
            Dim dt As DataTable = Tabela(SubsonicProviderHelpers.Profissional,
                "SELECT f.* FROM FSE_AccoesFormandos f WHERE f.Fk_Turma = @p0 AND f.DataAte = " &
                "(SELECT MAX(g.DataAte) FROM FSE_AccoesFormandos g WHERE g.Fk_Turma = f.Fk_Turma AND g.FK_Aluno = f.FK_Aluno AND g.DataAte <= @p1)", idTurma, dataAte)
            Dim lista As New List(Of DTOFSEAccoesFormandos)
            For Each r As DataRow In dt.Rows
                Dim d As New DTOFSEAccoesFormandos With {
                    .FK_Aluno = CInt(r("FK_Aluno")), .Situacao_Aluno = CInt(Num(r("Situacao_Aluno"))),
                    .HorasFCT_SetDez = Num(r("HorasFCT_SetDez")), .HorasFCT_JanJul = Num(r("HorasFCT_JanJul")),
                    .DiasFCT_SetDez = Num(r("DiasFCT_SetDez")), .DiasFCT_JanJul = Num(r("DiasFCT_JanJul")),
                    .HorasSala_SetDez = Num(r("HorasSala_SetDez")), .HorasSala_JanJul = Num(r("HorasSala_JanJul")),
                    .DiasSala_SetDez = Num(r("DiasSala_SetDez")), .DiasSala_JanJul = Num(r("DiasSala_JanJul")),
                    .Total_Dias = Num(r("Total_Dias")), .Total_Horas = Num(r("Total_Horas"))}
                If Not incluirFCT Then
                    d.Total_Horas -= d.HorasFCT_SetDez + d.HorasFCT_JanJul
                    d.Total_Dias -= d.DiasFCT_SetDez + d.DiasFCT_JanJul
                    d.HorasFCT_SetDez = 0 : d.HorasFCT_JanJul = 0 : d.DiasFCT_SetDez = 0 : d.DiasFCT_JanJul = 0
                End If
                lista.Add(d)
            Next
            Return lista
        End Function

        ''' <summary>The approved and given hours of each subject offer of the class.</summary>
        Public Function FSE_Accoes_Caracterizacao(ByVal idTurma As Integer, ByVal inicio1 As Date, ByVal fim1 As Date, ByVal inicio2 As Date, ByVal fim2 As Date, ByVal dataAte As Date, ByVal utilizador As String, ByVal incluirFCT As Boolean) As List(Of DTOFSEAccoesCaracterizacao)
            Return LeCaracterizacao(SubsonicProviderHelpers.Profissional, idTurma)
        End Function

        Friend Shared Function LeCaracterizacao(ByVal cs As String, ByVal idTurma As Integer) As List(Of DTOFSEAccoesCaracterizacao)
            Dim lista As New List(Of DTOFSEAccoesCaracterizacao)
            For Each r As DataRow In Tabela(cs, "SELECT * FROM FSE_AccoesCaracterizacao WHERE Fk_Turma = @p0", idTurma).Rows
                lista.Add(New DTOFSEAccoesCaracterizacao With {
                    .FK_OfertaCurricular = CInt(r("FK_OfertaCurricular")), .Valor_TP = If(TypeOf r("Valor_TP") Is DBNull, "", CStr(r("Valor_TP"))),
                    .Aprovado_Normal = Num(r("Aprovado_Normal")), .Aprovado_Desd = Num(r("Aprovado_Desd")),
                    .Profissional_Normal = Num(r("Profissional_Normal")), .Realizado_Normal = Num(r("Realizado_Normal")),
                    .Realizado_Desd = Num(r("Realizado_Desd")), .SetDez_Normal = Num(r("SetDez_Normal")), .SetDez_Desd = Num(r("SetDez_Desd")),
                    .JanJul_Normal = Num(r("JanJul_Normal")), .JanJul_Desd = Num(r("JanJul_Desd")),
                    .LE_FormacaoGeral = Num(r("LE_FormacaoGeral")) <> 0, .LE_FormacaoTecnica = Num(r("LE_FormacaoTecnica")) <> 0})
            Next
            Return lista
        End Function

        ''' <summary>
        ''' The teachers of the class's offers with their hours: each lesson summary counts one lesson
        ''' of the school's length, each placement (FCT) summary its own duration; Sep-Dec is
        ''' inicio1..fim1 and Jan-Jul inicio2..fim2, both cut at dataAte.
        ''' </summary>
        Public Function FSE_Accoes_Formadores(ByVal idTurma As Integer, ByVal inicio1 As Date, ByVal fim1 As Date, ByVal inicio2 As Date, ByVal fim2 As Date, ByVal dataAte As Date, ByVal utilizador As String) As List(Of DTOFSEAccoesFormadores)
            Dim cs As String = SubsonicProviderHelpers.Profissional
            Dim minutos As Double = GetMinutosTempoLetivo(1, inicio1.Year, inicio1.Month)
            Dim profs As DataTable = Tabela(cs, "SELECT DISTINCT pt.Fk_Professor FROM M_ProfessorTurno pt JOIN M_OfertaTurno ot ON pt.Fk_OfertaTurno = ot.Pk_OfertaTurno " &
                                                "JOIN M_OfertaCurricular oc ON ot.Fk_OfertaCurricular = oc.Pk_OfertaCurricular WHERE oc.Fk_Turma = @p0", idTurma)
            Dim sumarios As DataTable = Tabela(cs, "SELECT Fk_Professor, DataSumario FROM P_ProfessorSumario WHERE Fk_Turma = @p0", idTurma)
            Dim fct As DataTable = Tabela(cs, "SELECT e.Fk_ProfessorOrientador, s.DataSumario, s.HoraInicioSumario, s.HoraFimSumario FROM M_SumarioOrientadorAluno s " &
                                              "JOIN M_MatriculaAlunoFCT m ON s.Fk_MatriculaAlunoFCT = m.Pk_MatriculaAlunoFCT " &
                                              "JOIN M_MatriculaAlunoFCTEstagio e ON e.Fk_MatriculaAlunoFCT = m.Pk_MatriculaAlunoFCT WHERE m.Fk_Turma = @p0", idTurma)
            Dim lista As New List(Of DTOFSEAccoesFormadores)
            For Each p As DataRow In profs.Rows
                Dim idProf As Integer = CInt(p(0))
                Dim d As New DTOFSEAccoesFormadores With {.FK_Professor = idProf, .Nome_Professor = New InovarDal.DALIDENT.Professor(idProf).Nome}
                For Each s As DataRow In sumarios.Select("Fk_Professor = " & idProf)
                    Dim dia As Date = CDate(s("DataSumario"))
                    If NoPeriodo(dia, inicio1, fim1, dataAte) Then d.HorasSala_SetDez += minutos / 60
                    If NoPeriodo(dia, inicio2, fim2, dataAte) Then d.HorasSala_JanJul += minutos / 60
                Next
                For Each s As DataRow In fct.Select("Fk_ProfessorOrientador = " & idProf)
                    Dim dia As Date = CDate(s("DataSumario"))
                    Dim horas As Double = Duracao(CStr(s("HoraInicioSumario")), CStr(s("HoraFimSumario")))
                    If NoPeriodo(dia, inicio1, fim1, dataAte) Then d.HorasFCT_SetDez += horas
                    If NoPeriodo(dia, inicio2, fim2, dataAte) Then d.HorasFCT_JanJul += horas
                Next
                d.TotalHoras_Sala = d.HorasSala_SetDez + d.HorasSala_JanJul
                d.TotalHoras_FCT = d.HorasFCT_SetDez + d.HorasFCT_JanJul
                lista.Add(d)
            Next
            Return lista
        End Function

        ''' <summary>The length of one lesson, in minutes, in the school's configuration.</summary>
        Public Function GetMinutosTempoLetivo(ByVal idEscola As Integer, ByVal ano As Integer, ByVal mes As Integer) As Double
            Dim cfg As New Configuracao(idEscola)
            If cfg.IsNew Then cfg = New Configuracao(1)
            Return If(cfg.NumMinutosUmTempo = 0, 50, cfg.NumMinutosUmTempo)
        End Function

        ''' <summary>Non-teaching lessons recorded for each NIF between the dates (inclusive).</summary>
        Public Function GetTotalTemposAtividadesNaoLetivas(ByVal nifs As List(Of String), ByVal incluirCargos As Boolean, ByVal incluirApoios As Boolean, ByVal inicio As Date, ByVal fim As Date) As List(Of TemposAtividadeNaoLetivas_FSE)
            Dim dt As DataTable = Tabela(SubsonicProviderHelpers.Profissional,
                "SELECT NIFDocente, SUM(Tempos) AS Tempos FROM FSE_TemposNaoLetivos WHERE NIFDocente IN " & BuildIN(NumerosDe(nifs), "") &
                " AND Data >= @p0 AND Data <= @p1 GROUP BY NIFDocente", inicio.Date, fim.Date.AddDays(1).AddSeconds(-1))
            Dim lista As New List(Of TemposAtividadeNaoLetivas_FSE)
            For Each r As DataRow In dt.Rows
                lista.Add(New TemposAtividadeNaoLetivas_FSE With {._NIFDocente = CInt(r("NIFDocente")), ._TotalTempos = Num(r("Tempos"))})
            Next
            Return lista
        End Function

        ''' <summary>
        ''' One row per trainee of the class with identification and the hours of the year: the table
        ''' the physical-execution workbook is filled from.
        ''' </summary>
        Public Function PreencheInformacaoExcelDadosExecucaoFisica(ByVal idTurma As Integer, ByVal anoTurma As Integer, ByVal ano As Integer, ByVal inicio As Date, ByVal fim As Date,
                                                                  ByVal numMinutosUmTempo As Integer, ByVal utilizador As String, ByVal incluirFaltasRecuperadas As Boolean,
                                                                  ByVal sumariosPorHoraInicioFim As Boolean, ByVal codigoEscola As String, ByVal incluirFCT As Boolean,
                                                                  ByVal nomeEscola As String, ByVal localidade As String, ByVal nifEscola As String) As DataTable
            Dim dt As New DataTable()
            For Each c As String In {"Número Candidatura", "Tipo Registo", "Tipologia", "Código Entidade", "Entidade", "Número Curso", "Designação Curso",
                                     "Número Ação", "Designação Ação", "NIF Entidade", "Localidade", "Número Processo Interno", "Nome", "NIF",
                                     "Data Nascimento", "Sexo", "Horas Sala", "Horas PCT", "Horas presencial", "Dias Sala", "Dias PCT", "Dias Presencial"}
                dt.Columns.Add(c, GetType(Object))
            Next
            Dim formandos As List(Of DTOFSEAccoesFormandos) = FSE_Accoes_Formandos(idTurma, fim, False, utilizador, incluirFCT, False)
            If formandos.Count = 0 Then Return dt
            Dim alunos As List(Of InovarDal.DALIDENT.IdentAluno) = New InovarDal.DALIDENT.IdentAlunoCollection().Where(InovarDal.DALIDENT.IdentAluno.Columns.Pk_IdentAluno, SubSonic.Comparison.In, formandos.Select(Function(x) x.FK_Aluno).ToList()).Load().GetList()
            For Each f In formandos
                Dim a = alunos.Find(Function(x) x.Pk_IdentAluno = f.FK_Aluno)
                If a Is Nothing Then Continue For
                Dim horasSala As Double = f.HorasSala_SetDez + f.HorasSala_JanJul
                Dim horasPCT As Double = f.HorasFCT_SetDez + f.HorasFCT_JanJul
                Dim diasSala As Double = f.DiasSala_SetDez + f.DiasSala_JanJul
                Dim diasPCT As Double = f.DiasFCT_SetDez + f.DiasFCT_JanJul
                dt.Rows.Add("", "", "", codigoEscola, nomeEscola, "", "", "", "", nifEscola, localidade, CStr(a.NumeroProcesso), a.Nome, a.NFiscal,
                            a.Nascimento.ToString("dd-MM-yyyy"), a.Sexo, horasSala, horasPCT, horasSala + horasPCT, diasSala, diasPCT, diasSala + diasPCT)
            Next
            Return dt
        End Function

        Friend Shared Function Num(ByVal v As Object) As Double
            If v Is Nothing OrElse TypeOf v Is DBNull Then Return 0
            Return Convert.ToDouble(v, Globalization.CultureInfo.InvariantCulture)
        End Function

        Friend Shared Function NoPeriodo(ByVal dia As Date, ByVal inicio As Date, ByVal fim As Date, ByVal ate As Date) As Boolean
            Return dia.Date >= inicio.Date AndAlso dia.Date <= fim.Date AndAlso dia.Date <= ate.Date
        End Function

        ''' <summary>Hours between two "HH:mm" times; a session past midnight ends the next day.</summary>
        Friend Shared Function Duracao(ByVal inicio As String, ByVal fim As String) As Double
            Dim i As TimeSpan = TimeSpan.Parse(inicio), f As TimeSpan = TimeSpan.Parse(fim)
            If f < i Then f = f.Add(TimeSpan.FromDays(1))
            Return (f - i).TotalHours
        End Function

        Friend Shared Function NumerosDe(ByVal nifs As IEnumerable(Of String)) As List(Of Long)
            Dim l As New List(Of Long)
            For Each n In nifs
                Dim v As Long
                If Long.TryParse(n, v) Then l.Add(v)
            Next
            Return l
        End Function

    End Class

    Public Class TurmaService

        ''' <summary>The subjects offered to the class, with the offer each comes through.</summary>
        Public Function DaListaDisciplinasTurma(ByVal idTurma As Integer, ByVal cargaMinima As Double, ByVal incluirNaoAvaliadas As Boolean) As List(Of DTODisciplinasTurma)
            Dim dt As DataTable = Tabela(SubsonicProviderHelpers.Profissional,
                "SELECT d.Pk_Disciplina, oc.Pk_OfertaCurricular, d.NomeExtenso FROM M_OfertaCurricular oc " &
                "JOIN C_DistribuicaoCurricular dc ON oc.Fk_DistribuicaoCurricular = dc.Pk_DistribuicaoCurricular " &
                "JOIN C_Disciplina d ON dc.Fk_Disciplina = d.Pk_Disciplina WHERE oc.Fk_Turma = @p0 ORDER BY d.NomeExtenso", idTurma)
            Dim lista As New List(Of DTODisciplinasTurma)
            For Each r As DataRow In dt.Rows
                lista.Add(New DTODisciplinasTurma With {.Pk_Disciplina = CInt(r(0)), .Pk_OfertaCurricular = CInt(r(1)), .NomeExtenso = CStr(r(2))})
            Next
            Return lista
        End Function

    End Class

    Public Class MatriculaService

        ''' <summary>The situation of each enrolment: that of its most recent enrolment line (0 without lines).</summary>
        Public Function GetSituacaoMatriculaAlunos(ByVal idsMatricula As List(Of Integer)) As Dictionary(Of Integer, Integer)
            Dim dt As DataTable = Tabela(SubsonicProviderHelpers.Profissional,
                "SELECT Fk_Matricula, Fk_SituacaoMatricula FROM M_LinhaMatricula WHERE Fk_Matricula IN " & BuildIN(idsMatricula, "") &
                " ORDER BY Fk_Matricula, DataSituacao, Pk_LinhaMatricula")
            Dim res As New Dictionary(Of Integer, Integer)
            For Each id In idsMatricula
                res(id) = 0
            Next
            For Each r As DataRow In dt.Rows
                res(CInt(r(0))) = CInt(FSEService.Num(r(1)))
            Next
            Return res
        End Function

    End Class

    Public Class FCTService

        ''' <summary>
        ''' The student's placement (FCT) attendance in the classes between the dates, one tuple per
        ''' month ("MM/yyyy", hours, days).
        ''' </summary>
        Public Function DaTotalHorasDiasFrequentadasFCTAluno(ByVal idAluno As Integer, ByVal turmas As List(Of Integer), ByVal inicio As Date, ByVal fim As Date, ByVal idEstagio As Integer) As List(Of Tuple(Of String, Double, Integer))
            Dim dt As DataTable = Tabela(SubsonicProviderHelpers.Profissional,
                "SELECT s.DataSumario, s.HoraInicioSumario, s.HoraFimSumario FROM M_SumarioOrientadorAluno s " &
                "JOIN M_MatriculaAlunoFCT m ON s.Fk_MatriculaAlunoFCT = m.Pk_MatriculaAlunoFCT " &
                "WHERE m.Fk_Aluno = @p0 AND m.Fk_Turma IN " & BuildIN(turmas, "") & " AND s.DataSumario >= @p1 AND s.DataSumario <= @p2 ORDER BY s.DataSumario",
                idAluno, inicio.Date, fim.Date.AddDays(1).AddSeconds(-1))
            Dim meses As New List(Of String)
            Dim horas As New Dictionary(Of String, Double)
            Dim dias As New Dictionary(Of String, HashSet(Of Date))
            For Each r As DataRow In dt.Rows
                Dim dia As Date = CDate(r(0))
                Dim mes As String = dia.ToString("MM/yyyy")
                If Not horas.ContainsKey(mes) Then
                    meses.Add(mes) : horas(mes) = 0 : dias(mes) = New HashSet(Of Date)
                End If
                horas(mes) += FSEService.Duracao(CStr(r(1)), CStr(r(2)))
                dias(mes).Add(dia.Date)
            Next
            Return meses.Select(Function(m) Tuple.Create(m, horas(m), dias(m).Count)).ToList()
        End Function

    End Class

    ''' <summary>The suite's schema-update service; the stand-in's schema is already current.</summary>
    Public Class ActualizacaoService
    End Class

    ''' <summary>
    ''' The suite's utility service; its callers only create it. In a module so that, where a file
    ''' imports this namespace and the FSE application's DAL, the unqualified name is the application's.
    ''' </summary>
    Public Module Utilitarios
        Public Class UtilService
        End Class
    End Module

End Namespace
