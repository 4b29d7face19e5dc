Imports System.IO
Imports Xunit

''' <summary>
''' The OrmLite class generator, called by hand as its developers call it, against SQL Server's
''' stand-in served over TDS on a fresh FSE database.
''' </summary>
Public Class GeradorClassesOrmLiteTests

    <Fact>
    Public Sub OGeradorEscreveAClasseDeCadaTabelaERecusaUmaBaseDeDadosQueNaoTem()
        Ambiente.NovoArranque()
        Dim pasta = SqlServer.SqlServerFactory.DataFolder
        SqlServer.SqlServerFactory.EnsureDatabase("Database=ProjectosFSE")
        Dim servidor = SqlServerTds.Program.Listen(0, pasta)
        Dim ligacao = "Data Source=127.0.0.1," & DirectCast(servidor.LocalEndpoint, Net.IPEndPoint).Port & ";User Id=sa;Password=x;Encrypt=false;Database="
        ' Run as the README runs it, without Mono's mapping of Windows paths, which the tests' runner has.
        Dim gerador As New ProcessStartInfo("csharp", "-r:" & GetType(ProjectosFSE.Domain.OrmLiteClassGenerator.Program).Assembly.Location &
            " -e 'ProjectosFSE.Domain.OrmLiteClassGenerator.Program.Main(""" & ligacao & "ProjectosFse"");'") With {.WorkingDirectory = pasta, .UseShellExecute = False}
        gerador.EnvironmentVariables.Remove("MONO_IOMAP")
        ' The refused call makes its folder before it connects: here, in the test's own folder.
        Dim actual = Directory.GetCurrentDirectory()
        Directory.SetCurrentDirectory(pasta)
        Try
            Process.Start(gerador).WaitForExit()
            Assert.Throws(Of SqlClient.SqlException)(Sub() ProjectosFSE.Domain.OrmLiteClassGenerator.Program.Main(ligacao & "Nenhuma"))
        Finally
            Directory.SetCurrentDirectory(actual)
            servidor.Stop()
        End Try

        ' Its folder's name holds backslashes, which the runner's mapping would turn into separators: read the file past it.
        Dim ficheiro = New Mono.Unix.UnixFileInfo(pasta & "/C:\Code\galnevex.FSE\ProjectosFSE.Domain\/Models/Accao.cs")
        Dim linhas As String()
        Using leitor As New StreamReader(ficheiro.OpenRead())
            linhas = leitor.ReadToEnd().Split({Environment.NewLine}, StringSplitOptions.None)
        End Using
        Assert.Equal("[Alias(""Accao"")]", linhas(3))
        Assert.Equal({"    [PrimaryKey]", "    [AutoIncrement]", "    public int Pk_Accao { get; set; }"}, linhas.Skip(6).Take(3))
        Assert.Contains("    public DateTime? Inicio { get; set; }", linhas)
        Dim colunas As New List(Of String)
        Using cn = SqlServer.SqlServerFactory.Instance.CreateConnection()
            cn.ConnectionString = "Database=ProjectosFSE"
            cn.Open()
            Using cmd = cn.CreateCommand()
                cmd.CommandText = "SELECT name FROM pragma_table_info('Accao')"
                Using r = cmd.ExecuteReader()
                    While r.Read()
                        colunas.Add(r.GetString(0))
                    End While
                End Using
            End Using
        End Using
        Assert.Equal(colunas, linhas.Where(Function(l) l.EndsWith("{ get; set; }")).Select(Function(l) l.Split(" "c)(6)))
    End Sub

End Class
