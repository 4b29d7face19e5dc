' Stands in for the school-management suite's class extra-data services (InovarServices): assessment
' periods, semesters and lesson length of a class, read from the ConfigTurma tables of the
' vocational (AppItem.Idt) or the basic-education database.
Imports InovarDal
Imports InovarDal.DataStructRegular
Imports InovarDal.SubSonicHelper.ConnString
Imports MilaLia.Core.Shared

Namespace InovarServices

    Public Interface IDadosExtraTurmaService
        Function [Get](Of T)(ByVal idTurma As Integer) As T
    End Interface

    Public Class DadosExtraTurmaService
        Implements IDadosExtraTurmaService

        Private ReadOnly _cs As String

        ''' <summary>On the basic-education database.</summary>
        Public Sub New()
            Me.New(SubsonicProviderHelpers.Basico)
        End Sub

        Friend Sub New(ByVal connectionString As String)
            _cs = connectionString
        End Sub

        ''' <summary>
        ''' ConfigTurmaAvaliacao, ConfigTurmaAvaliacaoSemestres or ConfigTurmaSumario of the class;
        ''' Nothing when the class has no configuration.
        ''' </summary>
        Public Function [Get](Of T)(ByVal idTurma As Integer) As T Implements IDadosExtraTurmaService.Get
            Dim cfg As DataTable = Tabela(_cs, "SELECT * FROM ConfigTurma WHERE Fk_Turma = @p0", idTurma)
            Dim periodos As New List(Of OrganizacaoPeriodo)
            For Each r As DataRow In Tabela(_cs, "SELECT * FROM ConfigTurmaPeriodo WHERE Fk_Turma = @p0 ORDER BY PeriodoClassico", idTurma).Rows
                periodos.Add(New OrganizacaoPeriodo With {.PeriodoClassico = CInt(r("PeriodoClassico")), .Inicio = CDate(r("Inicio")), .Fim = CDate(r("Fim"))})
            Next
            Dim res As Object = Nothing
            If GetType(T) Is GetType(ConfigTurmaSumario) Then
                If cfg.Rows.Count > 0 Then res = New ConfigTurmaSumario With {.MinutosTempoLectivo = CInt(cfg.Rows(0)("MinutosTempoLectivo"))}
            ElseIf GetType(T) Is GetType(ConfigTurmaAvaliacaoSemestres) Then
                If periodos.Count > 0 Then res = New ConfigTurmaAvaliacaoSemestres With {.Periodos = periodos}
            ElseIf GetType(T) Is GetType(ConfigTurmaAvaliacao) Then
                Dim p1 = periodos.Find(Function(p) p.PeriodoClassico = 1)
                Dim p3 = periodos.Find(Function(p) p.PeriodoClassico = 3)
                If p1 IsNot Nothing AndAlso p3 IsNot Nothing Then res = New ConfigTurmaAvaliacao With {.Inicio1P = p1.Inicio, .Fim3P = p3.Fim}
            End If
            Return CType(res, T)
        End Function

        Friend Function UsaSemestres(ByVal idTurma As Integer) As Boolean
            Dim cfg As DataTable = Tabela(_cs, "SELECT UsaSemestres FROM ConfigTurma WHERE Fk_Turma = @p0", idTurma)
            Return cfg.Rows.Count > 0 AndAlso Not TypeOf cfg.Rows(0)(0) Is DBNull AndAlso CInt(cfg.Rows(0)(0)) <> 0
        End Function

    End Class

    Public Class DadosExtraTurmaFactory
        ''' <summary>The service on the vocational database for AppItem.Idt, on the basic-education one otherwise.</summary>
        Public Shared Function GetService(ByVal app As AppItem) As IDadosExtraTurmaService
            Return Servico(app)
        End Function

        Friend Shared Function Servico(ByVal app As AppItem) As DadosExtraTurmaService
            Return New DadosExtraTurmaService(If(app = AppItem.Idt, SubsonicProviderHelpers.Profissional, SubsonicProviderHelpers.Basico))
        End Function
    End Class

End Namespace

Namespace InovarServices.Semestres
    Public Class MomentosAvaliacaoHelper
        ''' <summary>True when the class is organised in semesters.</summary>
        Public Shared Function VerificaTurmaUsaSemestres(ByVal idTurma As Integer, Optional ByVal app As AppItem = AppItem.Basico) As Boolean
            Return DadosExtraTurmaFactory.Servico(app).UsaSemestres(idTurma)
        End Function
    End Class
End Namespace
