' Schema-upgrade helpers for the ProjectosFSE database, plus a small store for export settings.
' Each CriarEstrutura routine creates a lookup table and its fixed rows only when
' VerificaExisteTabela finds no such table, so running an upgrade again is harmless.
' CriaEstruturaUtilizadores works on a separate users database and chains CriaAplicacao,
' CriaPerfilNaAplicacao and CriaAdministrador, each feeding its key to the next. Every database
' call goes through GetDataSet for reads and ExecuteSQL for writes. ConfigExportacoesService keeps
' a list of Config objects as JSON in one Configuracao record.
Imports System.Data
Imports System.Data.SqlClient
Imports ProjectosFSE.SubsonicHelper.ConnStrings
Imports SubSonic
Imports System.Web.UI
Imports System.Configuration
Imports System.IO
Imports Gizmox.WebGUI.Common.Resources
Imports Gizmox.WebGUI.Forms
Imports Gizmox.WebGUI.Common
Imports System.Globalization
Imports Gizmox.WebGUI.Common.Interfaces
Imports MilaLia.Core
Imports MilaLia.Core.Interfaces
Imports ClosedXML.Excel
Imports System.Web.HttpServerUtility
Imports System.Security.Cryptography
Imports System.DirectoryServices
Imports System.Globalization.CultureInfo

Namespace DAL
Partial Public Class ActualizacoesService

    ''' <summary>
    ''' Creation and seeding run only when the table is missing. If the CREATE succeeds but the
    ''' inserts fail, a later run sees the table and skips the seed rows, leaving it empty.
    ''' </summary>
    Private Sub CriarEstruturaTipoDocumento()
        If Not VerificaExisteTabela("TipoDocumentoIdentificacao") Then

            Dim sqlTabela As String
            sqlTabela = "CREATE TABLE [dbo].[TipoDocumentoIdentificacao](" &
                "[Pk_TipoDocumentoIdentificacao] [int] IDENTITY(1,1) NOT NULL, " &
                "[CodigoFSE] [int] NOT NULL, " &
                "[Designacao] [varchar](250) COLLATE SQL_Latin1_General_CP1_CI_AS NOT NULL, " &
                "CONSTRAINT [PK_TipoDocumentoIdentificacao] PRIMARY KEY CLUSTERED " &
                "([Pk_TipoDocumentoIdentificacao] ASC) ON [PRIMARY]) ON [PRIMARY]"

            ExecuteSQL(ProjectosFSE.SubsonicHelper.ConnStrings.SubsonicHelper.ProjectosFSE, sqlTabela)

            ' The key is an IDENTITY column, so IDENTITY_INSERT must be on for the explicit keys
            ' to be accepted. The keys stay fixed while CodigoFSE differs from them, e.g.
            ' Passaporte has key 2 but code 4.
            sqlTabela = "SET IDENTITY_INSERT [dbo].[TipoDocumentoIdentificacao] ON"
            sqlTabela &= " INSERT INTO [dbo].[TipoDocumentoIdentificacao] ([Pk_TipoDocumentoIdentificacao], [CodigoFSE], [Designacao]) VALUES (1, 1, N'BI')"
            sqlTabela &= " INSERT INTO [dbo].[TipoDocumentoIdentificacao] ([Pk_TipoDocumentoIdentificacao], [CodigoFSE], [Designacao]) VALUES (2, 4, N'Passaporte')"
            sqlTabela &= " INSERT INTO [dbo].[TipoDocumentoIdentificacao] ([Pk_TipoDocumentoIdentificacao], [CodigoFSE], [Designacao]) VALUES (3, 3, N'BI Estrangeiro')"
            sqlTabela &= " INSERT INTO [dbo].[TipoDocumentoIdentificacao] ([Pk_TipoDocumentoIdentificacao], [CodigoFSE], [Designacao]) VALUES (4, 5, N'Cartão de Cidadão')"
            sqlTabela &= " INSERT INTO [dbo].[TipoDocumentoIdentificacao] ([Pk_TipoDocumentoIdentificacao], [CodigoFSE], [Designacao]) VALUES (5, 2, N'Outro')"
            sqlTabela &= " SET IDENTITY_INSERT [dbo].[TipoDocumentoIdentificacao] OFF"

            ExecuteSQL(ProjectosFSE.SubsonicHelper.ConnStrings.SubsonicHelper.ProjectosFSE, sqlTabela)

        End If
    End Sub

    ''' <summary>
    ''' Same pattern as the document-type table, but Pk_Vinculo is a plain int with no IDENTITY. The
    ''' seed rows therefore insert their keys directly, and any later row must supply its own key.
    ''' </summary>
    Private Sub CriarEstruturaVinculo()
        If Not VerificaExisteTabela("Vinculo") Then

            Dim sqlTabela As String
            sqlTabela = "CREATE TABLE [dbo].[Vinculo](" &
                "[Pk_Vinculo] [int] NOT NULL, " &
                "[CodigoFSE] [int] NOT NULL, " &
                "[Designacao] [varchar](250) COLLATE SQL_Latin1_General_CP1_CI_AS NOT NULL, " &
                "CONSTRAINT [PK_Vinculo] PRIMARY KEY CLUSTERED " &
                "([Pk_Vinculo] ASC) ON [PRIMARY]) ON [PRIMARY]"

            ExecuteSQL(ProjectosFSE.SubsonicHelper.ConnStrings.SubsonicHelper.ProjectosFSE, sqlTabela)

            sqlTabela = "INSERT INTO [dbo].[Vinculo] ([Pk_Vinculo], [CodigoFSE], [Designacao]) VALUES (1, 1, N'Interno Permanente')"
            sqlTabela &= " INSERT INTO [dbo].[Vinculo] ([Pk_Vinculo], [CodigoFSE], [Designacao]) VALUES (2, 2, N'Interno Eventual')"
            sqlTabela &= " INSERT INTO [dbo].[Vinculo] ([Pk_Vinculo], [CodigoFSE], [Designacao]) VALUES (3, 3, N'Externo')"

            ExecuteSQL(ProjectosFSE.SubsonicHelper.ConnStrings.SubsonicHelper.ProjectosFSE, sqlTabela)

        End If
    End Sub
    Private Sub CriarEstruturaEscalaoRendimento()
        If Not VerificaExisteTabela("EscalaoRendimento") Then

            Dim sqlTabela As String
            sqlTabela = "CREATE TABLE [dbo].[EscalaoRendimento](" &
                "[Pk_EscalaoRendimento] [int] IDENTITY(1,1) NOT NULL, " &
                "[CodigoFSE] [int] NOT NULL, " &
                "[Designacao] [varchar](250) COLLATE SQL_Latin1_General_CP1_CI_AS NOT NULL, " &
                "CONSTRAINT [PK_EscalaoRendimento] PRIMARY KEY CLUSTERED " &
                "([Pk_EscalaoRendimento] ASC) ON [PRIMARY]) ON [PRIMARY]"

            ExecuteSQL(ProjectosFSE.SubsonicHelper.ConnStrings.SubsonicHelper.ProjectosFSE, sqlTabela)

            ' The explicit keys run from 32 to 37 rather than starting at 1. After IDENTITY_INSERT
            ' with keys above the current identity, SQL Server moves the identity to the highest
            ' inserted value, so the next automatic row gets 38.
            sqlTabela = "SET IDENTITY_INSERT [dbo].[EscalaoRendimento] ON"
            sqlTabela &= " INSERT INTO [dbo].[EscalaoRendimento] ([Pk_EscalaoRendimento], [CodigoFSE], [Designacao]) VALUES (32, 1, N'1.º - Rendimentos iguais ou inferiores a 0,5 x IAS x 14')"
            sqlTabela &= " INSERT INTO [dbo].[EscalaoRendimento] ([Pk_EscalaoRendimento], [CodigoFSE], [Designacao]) VALUES (33, 2, N'2.º - Rendimentos superiores a 0,5 x IAS x 14 e iguais ou inferiores a 1 x IAS x 14')"
            sqlTabela &= " INSERT INTO [dbo].[EscalaoRendimento] ([Pk_EscalaoRendimento], [CodigoFSE], [Designacao]) VALUES (34, 3, N'3.º - Rendimentos superiores a 1 x IAS x 14 e iguais ou inferiores a 1,5 x IAS x 14')"
            sqlTabela &= " INSERT INTO [dbo].[EscalaoRendimento] ([Pk_EscalaoRendimento], [CodigoFSE], [Designacao]) VALUES (35, 4, N'4.º - Rendimentos superiores a 1,5 x IAS x 14 e iguais ou inferiores a 2,5 x IAS x 14')"
            sqlTabela &= " INSERT INTO [dbo].[EscalaoRendimento] ([Pk_EscalaoRendimento], [CodigoFSE], [Designacao]) VALUES (36, 5, N'5.º - Rendimentos superiores a 2,5 x IAS x 14 e iguais ou inferiores a 5 x IAS x 14')"
            sqlTabela &= " INSERT INTO [dbo].[EscalaoRendimento] ([Pk_EscalaoRendimento], [CodigoFSE], [Designacao]) VALUES (37, 6, N'Não aplicável')"
            sqlTabela &= " SET IDENTITY_INSERT [dbo].[EscalaoRendimento] OFF"

            ExecuteSQL(ProjectosFSE.SubsonicHelper.ConnStrings.SubsonicHelper.ProjectosFSE, sqlTabela)

        End If
    End Sub



    ''' <summary>
    ''' The order is required: the application key is needed to find or create the profile, and the
    ''' profile key is needed to attach the administrator. If the ConexaoUtilizadores setting is
    ''' absent, AppSettings yields Nothing and the first query fails.
    ''' </summary>
    Public Sub CriaEstruturaUtilizadores()
        Dim conn As String = System.Configuration.ConfigurationManager.AppSettings("ConexaoUtilizadores")

        Dim Pk_Aplicacao As Integer = CriaAplicacao(conn)

        Dim Pk = CriaPerfilNaAplicacao(conn, Pk_Aplicacao)

        CriaAdministrador(conn, Pk)

    End Sub


    ''' <summary>
    ''' Verifica se o Campo é do TamanhoDefinido, se não, modifica.
    ''' </summary>
    ''' <param name="nomeTabela"></param>
    ''' <param name="nomeCampo"></param>
    ''' <param name="tamanho"></param>
    ''' <remarks></remarks>
    Private Sub AlterarTamanhoCampoNaTabela(nomeTabela As String, nomeCampo As String, tamanho As String)


        ' A column that does not exist is left alone rather than created.
        If Not VerificaExisteCampoTabela(nomeTabela, nomeCampo) Then
            Exit Sub
        End If

        ' The comparison is case-insensitive through upper-casing on both sides, e.g. a column
        ' reported as VARCHAR(250) matches the argument "varchar(250)", and no ALTER is issued.
        If DaTipoColuna(nomeTabela, nomeCampo) = tamanho.ToUpper() Then Exit Sub

        Dim sql As String
        ' The argument is used as the full new type definition, for example "varchar(500)". The
        ' names and type are concatenated without quoting, so they must be plain identifiers.
        sql = "ALTER TABLE " & nomeTabela & " ALTER COLUMN " & nomeCampo & " " & tamanho

        ExecuteSQL(ProjectosFSE.SubsonicHelper.ConnStrings.SubsonicHelper.ProjectosFSE, sql)


    End Sub

    ''' <summary>
    ''' Builds a type string in the same shape as the argument AlterarTamanhoCampoNaTabela receives.
    ''' A varchar of 250 gives "VARCHAR(250)", while an int has a NULL length and gives just "INT".
    ''' A missing column returns an empty string.
    ''' </summary>
    Private Function DaTipoColuna(tabela As String, coluna As String) As String
        If Not VerificaExisteCampoTabela(tabela, coluna) Then Return ""

        Dim str As String
        str = "SELECT data_type 'Tipo', character_maximum_length 'Maximum Length' FROM information_schema.columns WHERE table_name = '" & Replace(tabela, "'", "''") & "' AND column_name = '" & Replace(coluna, "'", "''") & "'"

        Dim dt As DataTable = GetDataSet(ProjectosFSE.SubsonicHelper.ConnStrings.SubsonicHelper.ProjectosFSE, str).Tables(0)

        If dt.Rows.Count = 0 Then Return ""
        Dim row As DataRow
        row = dt.Rows(0)

        Dim valor As String = row("Tipo")
        If Not row("Maximum Length") Is DBNull.Value Then valor &= "(" & CStr(row("Maximum Length")) & ")"

        Return valor.ToUpper()
    End Function

    Private Function CriaPerfilNaAplicacao(conn As String, Pk_Aplicacao As Integer) As Integer
        Dim Pk_Perfil As Integer
        Dim sql As String
        ' Both profile names are selected, but only the Supervisor row is used. The first column
        ' is read as the key and the second as the name, so the code relies on the table's column
        ' order.
        sql = "SELECT * FROM PerfilDaAplicacao WHERE (FK_Aplicacao = " & Pk_Aplicacao & " AND Nome = 'Supervisor') OR (FK_Aplicacao = " & Pk_Aplicacao & " AND Nome = 'Pessoal Administrativo')"
        Dim ds As DataSet = GetDataSet(conn, sql)
        If ds.Tables(0).Rows.Count <> 0 Then
            'Verifica se existe o perfil na aplicação, senão cria e fica com o Pk
            For Each dr As DataRow In ds.Tables(0).Rows
                If CStr(dr(1)) = "Supervisor" Then
                    Pk_Perfil = dr(0)
                    Return Pk_Perfil
                End If
            Next
        End If
        ' The two INSERTs and the original SELECT run as one batch. The inserts return no result
        ' set, so Tables(0) is the SELECT's result, which now includes the new rows.
        Dim str_Perfil As String = "INSERT INTO PerfilDaAplicacao (Nome, Fk_Aplicacao) VALUES ('Supervisor', " & Pk_Aplicacao & ") "
        str_Perfil += "INSERT INTO PerfilDaAplicacao (Nome, Fk_Aplicacao) VALUES ('Pessoal Administrativo', " & Pk_Aplicacao & ") "
        str_Perfil += sql
        Dim dt As DataSet = GetDataSet(conn, str_Perfil)
        For Each dr As DataRow In dt.Tables(0).Rows
            If CStr(dr(1)) = "Supervisor" Then
                Pk_Perfil = dr(0)
                Return Pk_Perfil
            End If
        Next
        ' Reached only if no Supervisor row is found even after inserting; the Integer default of
        ' 0 is then returned.
        Return Pk_Perfil
    End Function

    Private Function CriaAdministrador(conn As String, Fk_Perfis As Integer) As Integer

        'Se não existir Utilizador Admin, cria e fica com o Pk
        Dim sql As String
        sql = ""
        Dim str As String
        ' Any user with PodeApagar = 0 counts as the administrator, and the first such row's first
        ' column is taken as its key.
        str = "SELECT * FROM Utilizador WHERE PodeApagar = 0"
        Dim dt As DataSet = GetDataSet(conn, str)
        Dim Pk_Utilizador = 0

        If dt.Tables(0).Rows.Count = 0 Then
            'Cria Utilizador Admin
            sql = "INSERT INTO Utilizador (Login, Email, SaltedHash, EscolaSede, PodeApagar) VALUES ('admin', '1', 'sha1:64000:18:/imdcxUzOPxxr4L5zuu2w+5vXSzLNxUb:XdTqPEPbkQRG6mmxOBKZjOZk', 1, 0) "
            ' Appending the SELECT to the INSERT batch returns the newly created row in Tables(0),
            ' which gives its key without a second query.
            sql &= str
            Dim dtUser As DataSet = GetDataSet(conn, sql)
            Pk_Utilizador = dtUser.Tables(0).Rows(0)(0)
        Else
            Pk_Utilizador = dt.Tables(0).Rows(0)(0)
        End If

        'Adicionar Utilizador ao perfil com o Pk na Aplicação se não Existir
        sql = "SELECT * FROM  UtilizadorNoPerfil WHERE FK_Utilizador = " & Pk_Utilizador & " AND FK_PerfilDaAplicacao = " & Fk_Perfis
        Dim dtPerfil As DataSet = GetDataSet(conn, sql)

        If dtPerfil.Tables(0).Rows.Count = 0 Then
            sql = "INSERT INTO UtilizadorNoPerfil (FK_Utilizador, Fk_PerfilDaAplicacao, PodeApagar) VALUES (" & Pk_Utilizador & ", " & Fk_Perfis & ", 0)"
            ExecuteSQL(conn, sql)
        End If


        sql = "SELECT * FROM  NomesUtilizadores WHERE FK_Utilizador = " & Pk_Utilizador
        Dim dtNomes As DataSet = GetDataSet(conn, sql)
        If dtNomes.Tables(0).Rows.Count = 0 Then
            ' The date is written as yyyyMMdd with the invariant culture, a form SQL Server reads
            ' the same way whatever the server language setting.
            sql = "INSERT INTO NomesUtilizadores (FK_Utilizador, Nome, CreatedOn, CreatedBy) VALUES (" & Pk_Utilizador & ", 'admin', '" & Now().Date.ToString("yyyyMMdd", System.Globalization.CultureInfo.InvariantCulture) & "', 'Galmelio+AZ')"
            ExecuteSQL(conn, sql)
        End If
    End Function


    ''' <summary>
    ''' Looks the application up by name and creates it if absent. The INSERT and the SELECT are
    ''' sent together so that the new row's key comes back in the same call. The key is the first
    ''' column of the first row.
    ''' </summary>
    Private Function CriaAplicacao(conn As String) As Integer

        Dim sql As String = "SELECT * FROM Aplicacao WHERE Nome = 'Fundo Social Europeu'"
        Dim dt As DataSet = GetDataSet(conn, sql)

        If dt.Tables(0).Rows.Count <> 0 Then
            Return dt.Tables(0).Rows(0)(0)
        Else
            Dim strCriarAplicacao As String = "INSERT INTO Aplicacao (Nome) VALUES ('Fundo Social Europeu') "
            strCriarAplicacao += sql
            Dim dt2 As DataSet = GetDataSet(conn, strCriarAplicacao)
            Return dt2.Tables(0).Rows(0)(0)

        End If

    End Function


    ''' <summary>
    ''' Indica se uma Tabela tem determinado Campo
    ''' </summary>
    ''' <param name="nomeTabela">Nome da Tabela</param>
    ''' <param name="Campo">Nome do Campo</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function VerificaExisteCampoTabela(nomeTabela As String, Campo As String) As Boolean
        Dim sqlTabelas As String
        sqlTabelas = "SELECT * "
        sqlTabelas &= "FROM INFORMATION_SCHEMA.COLUMNS "
        sqlTabelas &= "WHERE (TABLE_NAME = '" & Replace(nomeTabela, "'", "''") & "') AND (COLUMN_NAME = '" & Replace(Campo, "'", "''") & "') "

        Try
            If GetDataSet(ProjectosFSE.SubsonicHelper.ConnStrings.SubsonicHelper.ProjectosFSE, sqlTabelas).Tables(0).Rows.Count = 0 Then
                Return False
            Else
                Return True
            End If
        Catch ex As Exception
            ' A failed metadata query is reported as "column exists". Callers such as
            ' AlterarTamanhoCampoNaTabela then go on to their ALTER or rename instead of stopping.
            Return True
        End Try
    End Function

    Public Sub AlteraNomeCampoNaTabela(NomeTabela As String, NomeCampoAntigo As String, NomeCampoNovo As String)


        ' Errors are logged through EscreveLogErro and not rethrown, so one failed rename does not
        ' stop the rest of an upgrade run.
        Try

            If VerificaExisteCampoTabela(NomeTabela, NomeCampoAntigo) Then
                Dim str As String
                str = "EXEC sp_rename '" & Replace(NomeTabela, "'", "''") & "." & Replace(NomeCampoAntigo, "'", "''") & "', '" & Replace(NomeCampoNovo, "'", "''") & "', 'COLUMN'"
                ExecuteSQL(ProjectosFSE.SubsonicHelper.ConnStrings.SubsonicHelper.ProjectosFSE, str)
            End If

        Catch ex As Exception
            EscreveLogErro("Alterar Nome Campos", ex.Message)
        End Try

    End Sub

    Private Sub AlteraSeedTabela(NomeTabela As String, Campo As String, Seed As Integer)

        Dim sql As String
        ' GROUP BY makes the SELECT return one row per distinct value at or above Seed. Zero rows
        ' means no existing key would collide with the new seed.
        sql = "SELECT " & Campo & " FROM " & NomeTabela & " WHERE (" & Campo & " >= " & Seed & ") GROUP BY " & Campo & ""
        Dim dt As DataSet = GetDataSet(ProjectosFSE.SubsonicHelper.ConnStrings.SubsonicHelper.ProjectosFSE, sql)
        If (dt.Tables(0).Rows.Count = 0) Then
            ' Reseeding only happens when no value reaches Seed. For example, with Seed 1000 and a
            ' highest key of 950, the table is reseeded, and in a table that has had rows the next
            ' insert gets 1001.
            sql = "dbcc checkident(" & NomeTabela & ", reseed, " & Seed & ")"
            ExecuteSQL(ProjectosFSE.SubsonicHelper.ConnStrings.SubsonicHelper.ProjectosFSE, sql)
        End If

    End Sub

    Private Function CarregaImagemPeloCaminho(strFilePath As String) As Byte()

        Dim _ImageBytes As Byte()
        Using fs As New FileStream(strFilePath, FileMode.Open, FileAccess.Read)
            Dim fi As New FileInfo(strFilePath)

            ' This allocation is replaced by the ReadBytes result on the next lines. A file longer
            ' than Integer.MaxValue bytes makes CInt throw an OverflowException.
            _ImageBytes = New Byte(CInt(fi.Length)) {}
            Using br As New BinaryReader(fs)
                _ImageBytes = br.ReadBytes(CInt(fi.Length))
            End Using
            fs.Close()
        End Using
        Return _ImageBytes

    End Function

    Public Function DaVersaoBaseDados(IDEscola As Integer) As Integer
        Dim sql As String

        ' Dots are stripped before the cast, so a version "1.2.3" is compared as the integer 123.
        ' An aggregate without GROUP BY always returns one row, and the CASE turns the NULL from a
        ' school with no versions into 0.
        sql = "SELECT CASE WHEN (MAX(Versao) IS NULL) THEN 0 ELSE MAX(CAST(REPLACE(Versao, '.', '') AS INT)) END AS Versao "
        sql &= "FROM D_Versao "
        sql &= "WHERE FK_Escola = " & IDEscola

        Dim dt As DataSet = GetDataSet(ProjectosFSE.SubsonicHelper.ConnStrings.SubsonicHelper.ProjectosFSE, sql)
        If (dt.Tables(0).Rows.Count = 0) Then Return 0
        Return dt.Tables(0).Rows(0)(0)
    End Function

    Public Function GetDataSet(ByVal connectionString As String, ByVal query As String) As DataSet
        Return UtilService.GetDataSet(connectionString, query)
    End Function

    Public Function VerificaExisteTabela(nomeTabela As String) As Boolean
        Dim sqlTabelas As String
        sqlTabelas = "SELECT * "
        sqlTabelas &= "FROM INFORMATION_SCHEMA.TABLES "
        sqlTabelas &= "WHERE (TABLE_TYPE = 'BASE TABLE') AND (TABLE_NAME = '" & Replace(nomeTabela, "'", "''") & "') "
        sqlTabelas &= "ORDER BY TABLE_TYPE "

        If GetDataSet(ProjectosFSE.SubsonicHelper.ConnStrings.SubsonicHelper.ProjectosFSE, sqlTabelas).Tables(0).Rows.Count = 0 Then
            Return False
        Else
            Return True
        End If
    End Function

    Public Function VerificaExisteTabelaImagens(nomeTabela As String) As Boolean
        Dim sqlTabelas As String
        sqlTabelas = "SELECT * "
        sqlTabelas &= "FROM INFORMATION_SCHEMA.TABLES "
        sqlTabelas &= "WHERE (TABLE_TYPE = 'BASE TABLE') AND (TABLE_NAME = '" & Replace(nomeTabela, "'", "''") & "') "
        sqlTabelas &= "ORDER BY TABLE_TYPE "

        ' Same test as VerificaExisteTabela, but against the connection string of the SubSonic
        ' provider named SubSonicProviderImagens rather than the main ProjectosFSE database.
        If GetDataSet(SubSonic.DataService.GetInstance("SubSonicProviderImagens").DefaultConnectionString, sqlTabelas).Tables(0).Rows.Count = 0 Then
            Return False
        Else
            Return True
        End If
    End Function

    ''' <summary>
    ''' Each error goes to two places: the Windows event log under the source FSE, and a multi-line
    ''' copy in ListaErrosActualizacaoWeb. Both are timestamped with Now in the current culture's
    ''' format.
    ''' </summary>
    Private Sub EscreveLogErro(Tipo As String, Erro As String)
        Dim msg As String = ""
        msg = Now & " // " & Tipo & " // " & Erro
        Dim msgWEB As String = Now & " » FSE - " & Tipo & vbCrLf & vbCrLf & Erro

        WriteToEventLog(msg, "FSE", EventLogEntryType.Error)
        ListaErrosActualizacaoWeb.Add(msgWEB)
    End Sub

    Public Function WriteToEventLog(Entry As String, _
                       Optional AppName As String = "VB.NET Application", _
                       Optional EventType As EventLogEntryType = EventLogEntryType.Error, _
                       Optional LogName As String = "Application") As Boolean

        Dim objEventLog As New System.Diagnostics.EventLog

        Try
            'Register the App as an Event Source
            If Not EventLog.SourceExists(AppName) Then

                EventLog.CreateEventSource(AppName, LogName)

            End If

            objEventLog.Source = AppName

            objEventLog.WriteEntry(Entry, EventType)

            Return True
        Catch Ex As Exception

            Return False

        End Try

    End Function


    ''' <summary>
    ''' A new connection is opened for each call, and the Using blocks dispose it even when the
    ''' command throws. Errors propagate to the caller, and a string with several statements runs as
    ''' one batch.
    ''' </summary>
    Public Sub ExecuteSQL(connectionString As String, query As String)
        Using SQLconnection As New SqlConnection(connectionString)
        Using command As New SqlCommand(query, SQLconnection)

        SQLconnection.Open()
        command.ExecuteNonQuery()
        SQLconnection.Close()
        End Using
        End Using
    End Sub

End Class

Public Class ConfigExportacoesService
    ''' <summary>
    ''' These members are stored inside the JSON that Save writes. Renaming or renumbering them can
    ''' stop earlier saved settings from reading back.
    ''' </summary>
    Public Enum Campos
        Agregado = 0
        Dependente = 1
        Desempregada = 2
        DataInicioCicloEducativo = 3
        DataFimCicloEducativo = 4
        PessoasInativasAgregado = 5
    End Enum

    Public Class Config
        Public Property Campo As Campos
        Public Property Substituir As Boolean
        Public Property Valor As String
    End Class


    ''' <summary>
    ''' Serializes the whole list into the ConfigExportacao field of the Configuracao built with 1,
    ''' replacing the previous content. GetConfigs reads from the same record.
    ''' </summary>
    Public Shared Sub Save(lC As List(Of Config))
        Dim c As New Configuracao(1)
        c.ConfigExportacao = ServiceStack.StringExtensions.ToJson(lC)
        c.Save()
    End Sub

    Public Shared Function GetConfigs() As List(Of Config)
        Dim c As New Configuracao(1)

        Dim l = ServiceStack.StringExtensions.FromJson(Of List(Of Config))(c.ConfigExportacao)
        ' An empty or missing stored value gives Nothing from FromJson, so callers receive an
        ' empty list instead of Nothing.
        If l Is Nothing Then Return New List(Of Config)
        Return l
    End Function

End Class

End Namespace
