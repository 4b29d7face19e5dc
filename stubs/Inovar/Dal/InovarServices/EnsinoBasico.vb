' Stands in for the school-management suite's basic-education services (InovarServices.EnsinoBasico):
' lookups on its EnsinoBasico, Identificacao and Imagens databases. Trainee and subject hours of CEF
' classes are read from the stand-in's tables FSE_AccoesFormandos and FSE_AccoesCaracterizacao;
' teacher hours are counted from the lesson summaries.
Imports InovarDal
Imports InovarDal.SubSonicHelper.ConnString
Imports InovarServices.DALDTOs

Namespace InovarServices.EnsinoBasico

    Public Class FSEService

        Public Function FSE_Accoes_Formandos(ByVal idTurma As Integer) As List(Of DTOFSEAccoesFormandos)
            Dim lista As New List(Of DTOFSEAccoesFormandos)
            For Each r As DataRow In Tabela(SubsonicProviderHelpers.Basico, "SELECT * FROM FSE_AccoesFormandos WHERE Fk_Turma = @p0", idTurma).Rows
                lista.Add(New DTOFSEAccoesFormandos With {
                    .FK_Aluno = CInt(r("FK_Aluno")), .Situacao_Aluno = CInt(Num(r("Situacao_Aluno"))),
                    .HorasFCT_SetDez = Num(r("HorasFCT_SetDez")), .HorasFCT_JanJul = Num(r("HorasFCT_JanJul")),
                    .DiasFCT_SetDez = Num(r("DiasFCT_SetDez")), .DiasFCT_JanJul = Num(r("DiasFCT_JanJul")),
                    .HorasSala_SetDez = Num(r("HorasSala_SetDez")), .HorasSala_JanJul = Num(r("HorasSala_JanJul")),
                    .DiasSala_SetDez = Num(r("DiasSala_SetDez")), .DiasSala_JanJul = Num(r("DiasSala_JanJul")),
                    .Total_Dias = Num(r("Total_Dias")), .Total_Horas = Num(r("Total_Horas"))})
            Next
            Return lista
        End Function

        Public Function FSE_Accoes_Caracterizacao(ByVal idTurma As Integer, ByVal inicio1 As Date, ByVal fim1 As Date, ByVal inicio2 As Date, ByVal fim2 As Date) As List(Of DTOFSEAccoesCaracterizacao)
            Dim lista As New List(Of DTOFSEAccoesCaracterizacao)
            For Each p In InovarProfissionalDAL.DAL.FSEService.LeCaracterizacao(SubsonicProviderHelpers.Basico, idTurma)
                lista.Add(New DTOFSEAccoesCaracterizacao With {
                    .FK_OfertaCurricular = p.FK_OfertaCurricular, .Valor_TP = p.Valor_TP, .Aprovado_Normal = p.Aprovado_Normal,
                    .Aprovado_Desd = p.Aprovado_Desd, .Profissional_Normal = p.Profissional_Normal, .Realizado_Normal = p.Realizado_Normal,
                    .Realizado_Desd = p.Realizado_Desd, .SetDez_Normal = p.SetDez_Normal, .SetDez_Desd = p.SetDez_Desd,
                    .JanJul_Normal = p.JanJul_Normal, .JanJul_Desd = p.JanJul_Desd})
            Next
            Return lista
        End Function

        ''' <summary>
        ''' The teachers of the class's offers; each lesson summary counts one lesson of the class's
        ''' length (50 minutes without configuration). CEF classes have no placement hours here.
        ''' </summary>
        Public Function FSE_Accoes_Formadores(ByVal idTurma As Integer, ByVal inicio1 As Date, ByVal fim1 As Date, ByVal inicio2 As Date, ByVal fim2 As Date) As List(Of DTOFSEAccoesFormadores)
            Dim cs As String = SubsonicProviderHelpers.Basico
            Dim cfg As InovarDal.DataStructRegular.ConfigTurmaSumario = New DadosExtraTurmaService().Get(Of InovarDal.DataStructRegular.ConfigTurmaSumario)(idTurma)
            Dim minutos As Double = If(cfg Is Nothing, 50, cfg.MinutosTempoLectivo)
            Dim profs As DataTable = Tabela(cs, "SELECT DISTINCT op.Fk_Professor FROM M_OfertaProfessor op JOIN M_OfertaTurno ot ON op.Fk_OfertaTurno = ot.Pk_OfertaTurno " &
                                                "JOIN M_OfertaCurricular oc ON ot.Fk_OfertaCurricular = oc.Pk_OfertaCurricular WHERE oc.Fk_Turma = @p0", idTurma)
            Dim sumarios As DataTable = Tabela(cs, "SELECT Fk_Professor, DataSumario FROM P_ProfessorSumario WHERE Fk_Turma = @p0", idTurma)
            Dim lista As New List(Of DTOFSEAccoesFormadores)
            For Each p As DataRow In profs.Rows
                Dim idProf As Integer = CInt(p(0))
                Dim d As New DTOFSEAccoesFormadores With {.Pk_Turma = idTurma, .FK_Professor = idProf, .Nome_Professor = New InovarDal.DALIDENT.Professor(idProf).Nome}
                For Each s As DataRow In sumarios.Select("Fk_Professor = " & idProf)
                    Dim dia As Date = CDate(s("DataSumario"))
                    If InovarProfissionalDAL.DAL.FSEService.NoPeriodo(dia, inicio1, fim1, Date.MaxValue) Then d.HorasSala_SetDez += minutos / 60
                    If InovarProfissionalDAL.DAL.FSEService.NoPeriodo(dia, inicio2, fim2, Date.MaxValue) Then d.HorasSala_JanJul += minutos / 60
                Next
                d.TotalHoras_Sala = d.HorasSala_SetDez + d.HorasSala_JanJul
                lista.Add(d)
            Next
            Return lista
        End Function

        Private Shared Function Num(ByVal v As Object) As Double
            Return InovarProfissionalDAL.DAL.FSEService.Num(v)
        End Function

    End Class

    Public Class TurmaService

        Public Class DisciplinaTurma
            Public Property PK_Disciplina As Integer
            Public Property FK_OfertaCurricular As Integer
            Public Property Disciplina As String
        End Class

        ''' <summary>The subjects offered to the class, with the offer each comes through.</summary>
        Public Function DaListaDisciplinasTurma(ByVal idTurma As Integer, ByVal incluirNaoAvaliadas As Boolean) As List(Of DisciplinaTurma)
            Dim dt As DataTable = Tabela(SubsonicProviderHelpers.Basico,
                "SELECT d.Pk_Disciplina, oc.Pk_OfertaCurricular, d.Nome FROM M_OfertaCurricular oc JOIN C_Disciplina d ON oc.Fk_Disciplina = d.Pk_Disciplina " &
                "WHERE oc.Fk_Turma = @p0 ORDER BY d.Nome", idTurma)
            Dim lista As New List(Of DisciplinaTurma)
            For Each r As DataRow In dt.Rows
                lista.Add(New DisciplinaTurma With {.PK_Disciplina = CInt(r(0)), .FK_OfertaCurricular = CInt(r(1)), .Disciplina = CStr(r(2))})
            Next
            Return lista
        End Function

    End Class

    Public Class ProfessorService

        Public Class ContagemSumariosNaoLectivos
            Public Property NIF As Integer
            Public Property Quantidade As Integer
        End Class

        ''' <summary>The non-teaching summaries of each teacher (by NIF) between the dates.</summary>
        Public Function DaContagemSumariosNaoLectivosDoCEFDoDocente(ByVal nifs As IEnumerable(Of String), ByVal inicio As Date, ByVal fim As Date) As List(Of ContagemSumariosNaoLectivos)
            Dim dt As DataTable = Tabela(SubsonicProviderHelpers.Basico,
                "SELECT NIF, COUNT(*) FROM SumarioNaoLectivo WHERE NIF IN " & BuildIN(InovarProfissionalDAL.DAL.FSEService.NumerosDe(nifs), "") &
                " AND DataSumario >= @p0 AND DataSumario <= @p1 GROUP BY NIF", inicio.Date, fim.Date.AddDays(1).AddSeconds(-1))
            Dim lista As New List(Of ContagemSumariosNaoLectivos)
            For Each r As DataRow In dt.Rows
                lista.Add(New ContagemSumariosNaoLectivos With {.NIF = CInt(r(0)), .Quantidade = CInt(r(1))})
            Next
            Return lista
        End Function

    End Class

    Public Class AlunoService
        ''' <summary>The student's id in the identification database, 0 when the process number is unknown.</summary>
        Public Function DaIDAlunoPeloProcesso(ByVal numeroProcesso As Integer, ByVal idEscola As Integer) As Integer
            Return New InovarDal.DALIDENT.IdentAluno(InovarDal.DALIDENT.IdentAluno.Columns.NumeroProcesso, numeroProcesso).Pk_IdentAluno
        End Function
    End Class

    Public Class ImagensService

        Public Class LogotiposRelatorios
            Public Property Logotipo_Escola As Byte()
            Public Property LogotipoEscolaNaImpressao As Boolean
            Public Property LogotipoEscola_Posicao As String
            Public Property Logotipo_ME As Byte()
            Public Property LogotipoMinisterioNaImpressao As Boolean
            Public Property Logotipo_ME_Posicao As String
            Public Property Logotipo_FundoSocialEuropeu As Byte()
            Public Property LogotipoFundoSocialEuropeuNaImpressao As Boolean
            Public Property Logotipo_FundoSocialEuropeu_Posicao As String
        End Class

        ''' <summary>The school's report logos and where each goes ("E", "C" or "D").</summary>
        Public Function DaLogotiposRelatoriosByte(ByVal idEscola As Integer) As LogotiposRelatorios
            Dim l As New InovarDal.DALIMAGENS.LogotiposRelatoriosEnsinoBasico(InovarDal.DALIMAGENS.LogotiposRelatoriosEnsinoBasico.Columns.Fk_Escola, idEscola)
            Return New LogotiposRelatorios With {
                .Logotipo_Escola = l.LogotipoEscola, .LogotipoEscolaNaImpressao = l.LogotipoEscolaNaImpressao, .LogotipoEscola_Posicao = l.LogotipoEscolaPosicao,
                .Logotipo_ME = l.LogotipoMinisterio, .LogotipoMinisterioNaImpressao = l.LogotipoMinisterioNaImpressao, .Logotipo_ME_Posicao = l.LogotipoMinisterioPosicao,
                .Logotipo_FundoSocialEuropeu = l.LogotipoFundoSocialEuropeu, .LogotipoFundoSocialEuropeuNaImpressao = l.LogotipoFundoSocialEuropeuNaImpressao,
                .Logotipo_FundoSocialEuropeu_Posicao = l.LogotipoFundoSocialEuropeuPosicao}
        End Function

    End Class

    ''' <summary>The suite's operation log of a user at an address.</summary>
    Public Class LogService
        Private ReadOnly _utilizador As String
        Private ReadOnly _ip As String

        Public Sub New(ByVal utilizador As String, ByVal ip As String)
            _utilizador = utilizador
            _ip = ip
        End Sub
    End Class

End Namespace
