' Stands in for the school-management suite's other services (InovarServices): adult-education (EFA)
' lookups, school data and postal codes, non-teaching time and the canteen token.
Imports InovarDal
Imports InovarDal.SubSonicHelper.ConnString
Imports InovarServices.DALDTOs
Imports MilaLia.Core.Shared

Namespace InovarServices.EducacaoFormacaoAdultos
    Public Class EFAService

        ''' <summary>The subjects of the class's modules.</summary>
        Public Function DaDisciplinasPorTurma(ByVal idTurma As Integer, ByVal tipo As Integer) As List(Of DTODisciplinasEFA)
            Dim dt As DataTable = Tabela(SubsonicProviderHelpers.Efa,
                "SELECT DISTINCT d.Pk_Disciplina, d.Nome FROM M_ModuloTurma mt JOIN C_Modulo m ON mt.Fk_Modulo = m.Pk_Modulo " &
                "JOIN C_Disciplina d ON m.Fk_Disciplina = d.Pk_Disciplina WHERE mt.Fk_Turma = @p0 ORDER BY d.Nome", idTurma)
            Return dt.Rows.Cast(Of DataRow).Select(Function(r) New DTODisciplinasEFA With {.Pk_Disciplina = CInt(r(0)), .Disciplina = CStr(r(1))}).ToList()
        End Function

        ''' <summary>The enrolments of the class; with soActivos only those in situation 1 (enrolled).</summary>
        Public Function DaAlunos(ByVal idTurma As Integer, ByVal soActivos As Boolean, ByVal incluirAnulados As Boolean) As List(Of DTOAlunosMatricula)
            Dim dt As DataTable = Tabela(SubsonicProviderHelpers.Efa,
                "SELECT Pk_Matricula, Fk_Aluno FROM M_Matricula WHERE Fk_Turma = @p0" & If(soActivos, " AND Fk_Situacao = 1", ""), idTurma)
            Return dt.Rows.Cast(Of DataRow).Select(Function(r) New DTOAlunosMatricula With {.Pk_Matricula = CInt(r(0)), .idAluno = CInt(r(1))}).ToList()
        End Function

    End Class
End Namespace

Namespace InovarServices.GLOBAL_
    Public Class EscolaService
        ''' <summary>The school's record, or Nothing when there is none.</summary>
        Public Function TryGetDadosEscola(ByVal idEscola As Integer) As InovarProfissionalDAL.DAL.Escola
            Dim e As New InovarProfissionalDAL.DAL.Escola(idEscola)
            Return If(e.IsNew, Nothing, e)
        End Function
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

Namespace InovarServices.GLOBAL_.MISI
    Public Class CodigoPostalService

        Public Class CodigoPostal
            Public Property Codigo4Dig As String
            Public Property Codigo3Dig As String
            Public Property Localidade As String
        End Class

        Public Function GetCodigoPostal(ByVal id As Integer) As CodigoPostal
            Dim cp As New InovarDal.DALMISI.T_Codigos_Postai(id)
            Return New CodigoPostal With {.Codigo4Dig = cp.Codigo, .Codigo3Dig = cp.CP3, .Localidade = cp.Localidade}
        End Function

    End Class
End Namespace

Namespace InovarServices
    Public Class CorrespondenciaAtividadesNaoLetivaService
        ''' <summary>
        ''' Hours of non-teaching activities counted as teaching, per teacher NIF, between the dates
        ''' and in the given classes (CEF classes: the basic-education database).
        ''' </summary>
        Public Function GetTotalTemposAtividadesNaoLetivas(ByVal nifs As List(Of String), ByVal inicio As Date, ByVal fim As Date, ByVal app As AppItem, ByVal turmas As List(Of Integer)) As Dictionary(Of Integer, Double)
            Dim dt As DataTable = Tabela(SubsonicProviderHelpers.Basico, "SELECT NIF, SUM(Horas) FROM CorrespondenciaNaoLetiva WHERE NIF IN " & BuildIN(InovarProfissionalDAL.DAL.FSEService.NumerosDe(nifs), "") &
                                             " AND Fk_Turma IN " & BuildIN(If(turmas, New List(Of Integer)), "") & " AND Data >= @p0 AND Data <= @p1 GROUP BY NIF",
                                         inicio.Date, fim.Date.AddDays(1).AddSeconds(-1))
            Dim res As New Dictionary(Of Integer, Double)
            For Each r As DataRow In dt.Rows
                res(CInt(r(0))) = InovarProfissionalDAL.DAL.FSEService.Num(r(1))
            Next
            Return res
        End Function
    End Class

    ''' <summary>The token the canteen web service (SIGE3) expects in its "token" header.</summary>
    Public Class SigeAutentication
        ''' <summary>"login:ticks:signature", the signature an HMAC-SHA256 of login and ticks keyed by the password.</summary>
        Public Shared Function GenerateToken(ByVal login As String, ByVal password As String) As String
            Dim ticks As String = DateTime.UtcNow.Ticks.ToString()
            Using h As New System.Security.Cryptography.HMACSHA256(Text.Encoding.UTF8.GetBytes(password))
                Dim assinatura As String = Convert.ToBase64String(h.ComputeHash(Text.Encoding.UTF8.GetBytes(login & ":" & ticks)))
                Return Convert.ToBase64String(Text.Encoding.UTF8.GetBytes(login & ":" & ticks & ":" & assinatura))
            End Using
        End Function
    End Class
End Namespace
