' Creates missing SQL Server tables for the projects application and fills its lookup tables with
' fixed rows. Each routine asks whether its table exists, runs a CREATE TABLE through ExecuteSQL
' and, for lookup tables, sends one batch that switches IDENTITY_INSERT on, inserts rows with
' explicit keys and switches it off again. The documents and access-control tables are created
' over the connection string of the SubSonic provider named SubSonicProviderImagens. All the other
' tables use the ProjectosFSE connection string. The routines share no state and do not call one
' another, so their order does not matter, and repeated runs leave existing tables alone.
Imports System.Data.SqlClient
Imports SubSonic

Namespace DAL
Partial Public Class ActualizacoesService


    ''' <summary>
    ''' Checks each of its two tables separately, so a database that already holds one of them gets
    ''' only the other one created. Existence is tested with VerificaExisteTabelaImagens rather than
    ''' the VerificaExisteTabela used by the other routines, paired with the images provider's
    ''' connection string instead of the ProjectosFSE one.
    ''' </summary>
    Private Sub CriaTabelaImagens()

        If Not VerificaExisteTabelaImagens("DocumentosProjectoFSE") Then

            ' Documento uses the image type for the file's bytes, and TEXTIMAGE_ON [PRIMARY] puts
            ' that large-object data on the PRIMARY filegroup with the rows. Every column is NOT
            ' NULL, so each insert must supply project key, designation, bytes and file name.
            ' Fk_Projecto has no foreign key constraint, so the database does not check that the
            ' project exists.
            Dim sqlCriaTabelaUtilizadoresAD As String = "CREATE TABLE [dbo].[DocumentosProjectoFSE]([Pk_DocumentosProjectoFSE] [int] IDENTITY(1,1) NOT NULL, [Fk_Projecto] [int] NOT NULL, [Designacao] [nvarchar](500) COLLATE SQL_Latin1_General_CP1_CI_AS NOT NULL, [Documento] [image] NOT NULL, [NomeFicheiro] [nvarchar](500) COLLATE SQL_Latin1_General_CP1_CI_AS NOT NULL, CONSTRAINT [PK_DocumentosProjectoFSE] PRIMARY KEY CLUSTERED ([Pk_DocumentosProjectoFSE] Asc) ON [PRIMARY]) ON [PRIMARY] TEXTIMAGE_ON [PRIMARY]"

            ' GetInstance looks the provider up by name, so this string must match a SubSonic
            ' provider configured for the application. Its DefaultConnectionString decides which
            ' database receives the table.
            ExecuteSQL(SubSonic.DataService.GetInstance("SubSonicProviderImagens").DefaultConnectionString, sqlCriaTabelaUtilizadoresAD)

        End If

        If Not VerificaExisteTabelaImagens("ControloAcessosFSE") Then

            ' Every column except the key is nullable, and no collation or filegroup is given, so
            ' the text columns take the database's default collation. IDENTITY without arguments
            ' starts at 1 and steps by 1. The unnamed PRIMARY KEY gets a name generated by SQL
            ' Server, so scripts that alter or drop that constraint cannot rely on a fixed name.
            Dim sqlCriaTabelaUtilizadoresAD As String = "CREATE TABLE [dbo].[ControloAcessosFSE] (PK_ControloAcessosFSE INT IDENTITY PRIMARY KEY, FK_Utilizador INT NULL, TipoUtilizador VARCHAR(255) NULL, EnderecoIP VARCHAR(255) NULL, DataEntrada DATETIME NULL, DataSaida DATETIME NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(100) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(100) NULL, DeletedOn DATETIME NULL, DeletedBy VARCHAR(100) NULL)"

            ' Uses the same connection as the documents table, so both tables end up in the
            ' database behind the images provider.
            ExecuteSQL(SubSonic.DataService.GetInstance("SubSonicProviderImagens").DefaultConnectionString, sqlCriaTabelaUtilizadoresAD)

        End If

    End Sub

    ''' <summary>
    ''' Creates an empty synchronisation table; no rows are seeded here.
    ''' </summary>
    Private Sub CriaEstruturaDataSincronizacao()

        ' The early exit makes the routine do nothing once the table exists, even if its columns
        ' differ from the definition below, so editing the CREATE statement does not change
        ' databases that already have the table.
        If VerificaExisteTabela("DataSincronizacao") Then Exit Sub
        Dim sqlEstrutura As String = ""

        ' Data is nvarchar(50), so dates are stored as text and any comparison or ORDER BY on it
        ' is textual, not chronological. Every column is NOT NULL, and Fk_Projecto is not backed
        ' by a foreign key constraint.
        sqlEstrutura = "CREATE TABLE [dbo].[DataSincronizacao]([Pk_DataSincronizacao] [int] IDENTITY(1,1) NOT NULL, [Data] [nvarchar](50) COLLATE SQL_Latin1_General_CP1_CI_AS NOT NULL, [Localizacao] [nvarchar](100) COLLATE SQL_Latin1_General_CP1_CI_AS NOT NULL, [Fk_Projecto] [int] NOT NULL, CONSTRAINT [PK_DataSincronizacao] PRIMARY KEY CLUSTERED ([Pk_DataSincronizacao] ASC) ON [PRIMARY]) ON [PRIMARY]"

        ' ExecuteSQL takes a connection string and a statement. Here it targets the ProjectosFSE
        ' database, as do all the routines below.
        ExecuteSQL(ProjectosFSE.SubsonicHelper.ConnStrings.SubsonicHelper.ProjectosFSE, sqlEstrutura)

    End Sub

    ''' <summary>
    ''' Creates the cost-heading lookup and fills it with 21 fixed rows. Creating and seeding are
    ''' two separate ExecuteSQL calls, and both sit behind the single existence check. If the CREATE
    ''' succeeds and the seeding batch then fails, later runs find the table and exit, and it stays
    ''' empty.
    ''' </summary>
    Private Sub CriaEstruturaRubricaEstruturaCustos()
        If VerificaExisteTabela("RubricaEstruturaCustos") Then Exit Sub
        Dim sqlEstrutura As String = ""

        ' Rubrica holds the heading code as text, such as 1.1 or 2.1.3, so ordering by it is a
        ' string sort: 2.1.1 falls after 2.1 and before 2.2, but a code 10 would sort before 2.
        ' The columns are varchar with a Latin1 collation, so the N'...' literals are converted to
        ' code page 1252, which includes the Portuguese accented letters used.
        sqlEstrutura = "CREATE TABLE [dbo].[RubricaEstruturaCustos]([Pk_RubricaEstruturaCustos] [int] IDENTITY(1,1) NOT NULL, [Rubrica] [varchar](50) COLLATE SQL_Latin1_General_CP1_CI_AS NOT NULL, [Designacao] [varchar](400) COLLATE SQL_Latin1_General_CP1_CI_AS NOT NULL, CONSTRAINT [PK_RubricaEstruturaCustos] PRIMARY KEY CLUSTERED ([Pk_RubricaEstruturaCustos] ASC) ON [PRIMARY]) ON [PRIMARY]"

        ExecuteSQL(ProjectosFSE.SubsonicHelper.ConnStrings.SubsonicHelper.ProjectosFSE, sqlEstrutura)

        ' SQL Server accepts explicit values in an identity column only while IDENTITY_INSERT is
        ' ON, so without this each INSERT naming Pk_RubricaEstruturaCustos would fail. All
        ' statements go in one string so that this session setting covers every INSERT. Only one
        ' table per session may have it ON, which is one reason each batch switches it OFF at the
        ' end.
        sqlEstrutura = "SET IDENTITY_INSERT [dbo].[RubricaEstruturaCustos] ON"
        ' Each appended piece starts with a space so the joined statements stay apart; without it
        ' the batch would read ...ONINSERT INTO... and fail to parse.
        sqlEstrutura += " INSERT INTO [dbo].[RubricaEstruturaCustos] ([Pk_RubricaEstruturaCustos], [Rubrica], [Designacao]) VALUES (1, N'1.1', N'Bolsas para material de estudo')"
        sqlEstrutura += " INSERT INTO [dbo].[RubricaEstruturaCustos] ([Pk_RubricaEstruturaCustos], [Rubrica], [Designacao]) VALUES (2, N'1.2', N'Bolsas de profissionalização')"
        sqlEstrutura += " INSERT INTO [dbo].[RubricaEstruturaCustos] ([Pk_RubricaEstruturaCustos], [Rubrica], [Designacao]) VALUES (3, N'1.3', N'Bolsas de formação')"
        sqlEstrutura += " INSERT INTO [dbo].[RubricaEstruturaCustos] ([Pk_RubricaEstruturaCustos], [Rubrica], [Designacao]) VALUES (4, N'1.4', N'Encargos Salariais dos activos em formação')"
        sqlEstrutura += " INSERT INTO [dbo].[RubricaEstruturaCustos] ([Pk_RubricaEstruturaCustos], [Rubrica], [Designacao]) VALUES (5, N'1.5', N'Encargos com a alimentação')"
        sqlEstrutura += " INSERT INTO [dbo].[RubricaEstruturaCustos] ([Pk_RubricaEstruturaCustos], [Rubrica], [Designacao]) VALUES (6, N'1.6', N'Encargos com transportes')"
        sqlEstrutura += " INSERT INTO [dbo].[RubricaEstruturaCustos] ([Pk_RubricaEstruturaCustos], [Rubrica], [Designacao]) VALUES (7, N'1.7', N'Encargos com alojamento')"
        sqlEstrutura += " INSERT INTO [dbo].[RubricaEstruturaCustos] ([Pk_RubricaEstruturaCustos], [Rubrica], [Designacao]) VALUES (8, N'1.8', N'Outros encargos')"
        ' The three-level codes 2.1.1 to 2.1.6 take keys 9 to 14, and 2.2 follows as key 15, so a
        ' key does not reveal a heading's level.
        sqlEstrutura += " INSERT INTO [dbo].[RubricaEstruturaCustos] ([Pk_RubricaEstruturaCustos], [Rubrica], [Designacao]) VALUES (9, N'2.1.1', N'Internos permanentes de nível 1 a 3')"
        sqlEstrutura += " INSERT INTO [dbo].[RubricaEstruturaCustos] ([Pk_RubricaEstruturaCustos], [Rubrica], [Designacao]) VALUES (10, N'2.1.2', N'Internos permanentes de nível 4 a 5')"
        sqlEstrutura += " INSERT INTO [dbo].[RubricaEstruturaCustos] ([Pk_RubricaEstruturaCustos], [Rubrica], [Designacao]) VALUES (11, N'2.1.3', N'Internos eventuais de nível 1 a 3')"
        sqlEstrutura += " INSERT INTO [dbo].[RubricaEstruturaCustos] ([Pk_RubricaEstruturaCustos], [Rubrica], [Designacao]) VALUES (12, N'2.1.4', N'Internos eventuais de nível 4 a 5')"
        sqlEstrutura += " INSERT INTO [dbo].[RubricaEstruturaCustos] ([Pk_RubricaEstruturaCustos], [Rubrica], [Designacao]) VALUES (13, N'2.1.5', N'Externos de nível 1 a 3')"
        sqlEstrutura += " INSERT INTO [dbo].[RubricaEstruturaCustos] ([Pk_RubricaEstruturaCustos], [Rubrica], [Designacao]) VALUES (14, N'2.1.6', N'Externos de nível 4 a 5')"
        ' The designation Outros encargos appears twice, for 1.8 (key 8) and 2.2 (key 15), so the
        ' designation alone cannot identify a heading; use the key or Rubrica.
        sqlEstrutura += " INSERT INTO [dbo].[RubricaEstruturaCustos] ([Pk_RubricaEstruturaCustos], [Rubrica], [Designacao]) VALUES (15, N'2.2', N'Outros encargos')"
        sqlEstrutura += " INSERT INTO [dbo].[RubricaEstruturaCustos] ([Pk_RubricaEstruturaCustos], [Rubrica], [Designacao]) VALUES (16, N'3', N'Encargos com outro pessoal afecto ao projecto')"
        sqlEstrutura += " INSERT INTO [dbo].[RubricaEstruturaCustos] ([Pk_RubricaEstruturaCustos], [Rubrica], [Designacao]) VALUES (17, N'4', N'Rendas, Alugueres e Amortizações')"
        sqlEstrutura += " INSERT INTO [dbo].[RubricaEstruturaCustos] ([Pk_RubricaEstruturaCustos], [Rubrica], [Designacao]) VALUES (18, N'5', N'Encargos directos com preparação, desenvolvimento, acompanhamento e avaliação')"
        sqlEstrutura += " INSERT INTO [dbo].[RubricaEstruturaCustos] ([Pk_RubricaEstruturaCustos], [Rubrica], [Designacao]) VALUES (19, N'6', N'Encargos gerais do projecto')"
        sqlEstrutura += " INSERT INTO [dbo].[RubricaEstruturaCustos] ([Pk_RubricaEstruturaCustos], [Rubrica], [Designacao]) VALUES (20, N'7', N'Encargos com a promoção e coordenação da CIF')"
        sqlEstrutura += " INSERT INTO [dbo].[RubricaEstruturaCustos] ([Pk_RubricaEstruturaCustos], [Rubrica], [Designacao]) VALUES (21, N'8', N'Despesas com a transnacionalidade')"
        ' After OFF the identity carries on from the highest key inserted, so the next ordinary
        ' insert into this table receives key 22.
        sqlEstrutura += " SET IDENTITY_INSERT [dbo].[RubricaEstruturaCustos] OFF"

        ExecuteSQL(ProjectosFSE.SubsonicHelper.ConnStrings.SubsonicHelper.ProjectosFSE, sqlEstrutura)

    End Sub

    ''' <summary>
    ''' Creates the training-measure lookup with six rows. Keys run 1 to 4 and then jump to 9 and
    ''' 10, leaving 5 to 8 unused. Afterwards the identity carries on from 10, so the next ordinary
    ''' insert gets key 11.
    ''' </summary>
    Private Sub CriaEstruturaMedida()
        If VerificaExisteTabela("Medida") Then Exit Sub
        Dim sqlEstrutura As String = ""

        ' Codigo is not declared unique, and the seed data relies on that, because two rows share
        ' code 2.2.
        sqlEstrutura = "CREATE TABLE [dbo].[Medida]([Pk_Medida] [int] IDENTITY(1,1) NOT NULL, [Designacao] [varchar](500) COLLATE SQL_Latin1_General_CP1_CI_AS NOT NULL, [Abreviatura] [varchar](50) COLLATE SQL_Latin1_General_CP1_CI_AS NOT NULL, [Codigo] [varchar](50) COLLATE SQL_Latin1_General_CP1_CI_AS NOT NULL, CONSTRAINT [PK_Medida] PRIMARY KEY CLUSTERED ([Pk_Medida] ASC) ON [PRIMARY]) ON [PRIMARY]"

        ExecuteSQL(ProjectosFSE.SubsonicHelper.ConnStrings.SubsonicHelper.ProjectosFSE, sqlEstrutura)

        ' Explicit keys are essential here: after key 4 the identity would hand out 5 and 6, not
        ' the 9 and 10 listed.
        sqlEstrutura = "SET IDENTITY_INSERT [dbo].[Medida] ON"
        sqlEstrutura += " INSERT INTO [dbo].[Medida] ([Pk_Medida], [Designacao], [Abreviatura], [Codigo]) VALUES (1, N'Ensino Profissional', N'EP', N'1.2')"
        sqlEstrutura += " INSERT INTO [dbo].[Medida] ([Pk_Medida], [Designacao], [Abreviatura], [Codigo]) VALUES (2, N'Cursos de Educação e Formação de Jovens', N'CEF', N'1.3')"
        sqlEstrutura += " INSERT INTO [dbo].[Medida] ([Pk_Medida], [Designacao], [Abreviatura], [Codigo]) VALUES (3, N'Reconhecimento e Validação de Competências', N'RVC', N'2.1')"
        sqlEstrutura += " INSERT INTO [dbo].[Medida] ([Pk_Medida], [Designacao], [Abreviatura], [Codigo]) VALUES (4, N'Educação e Formação de Adultos (Escolar)', N'EFA-E', N'2.2')"
        ' Shares Codigo 2.2 with key 4. The two rows are told apart by Abreviatura (EFA-E versus
        ' EFA-P) or by key, not by Codigo.
        sqlEstrutura += " INSERT INTO [dbo].[Medida] ([Pk_Medida], [Designacao], [Abreviatura], [Codigo]) VALUES (9, N'Educação e Formação de Adultos (Profissional)', N'EFA-P', N'2.2')"
        sqlEstrutura += " INSERT INTO [dbo].[Medida] ([Pk_Medida], [Designacao], [Abreviatura], [Codigo]) VALUES (10, N'Formações Modulares Certificadas', N'FM', N'2.3')"
        sqlEstrutura += " SET IDENTITY_INSERT [dbo].[Medida] OFF"

        ExecuteSQL(ProjectosFSE.SubsonicHelper.ConnStrings.SubsonicHelper.ProjectosFSE, sqlEstrutura)

    End Sub

    ''' <summary>
    ''' Creates the nationality lookup with 59 rows. For keys 1 to 58 the key and CodigoFSE are
    ''' equal, but the last row breaks that pattern. Any code that maps between a stored key and its
    ''' code must therefore read CodigoFSE rather than assume it equals the key.
    ''' </summary>
    Private Sub CriaEstruturaNacionalidade()
        If VerificaExisteTabela("Nacionalidade") Then Exit Sub
        Dim sqlEstrutura As String = ""

        ' CodigoFSE is a separate int column with no uniqueness constraint, so the database will
        ' not reject two rows with the same code.
        sqlEstrutura = "CREATE TABLE [dbo].[Nacionalidade]([Pk_Nacionalidade] [int] IDENTITY(1,1) NOT NULL, [CodigoFSE] [int] NOT NULL, [Designacao] [varchar](350) COLLATE SQL_Latin1_General_CP1_CI_AS NOT NULL, CONSTRAINT [PK_Nacionalidade] PRIMARY KEY CLUSTERED ([Pk_Nacionalidade] ASC) ON [PRIMARY]) ON [PRIMARY]"

        ExecuteSQL(ProjectosFSE.SubsonicHelper.ConnStrings.SubsonicHelper.ProjectosFSE, sqlEstrutura)

        ' With explicit keys the values written are exactly those listed, whatever the table's
        ' current identity value.
        sqlEstrutura = "SET IDENTITY_INSERT [dbo].[Nacionalidade] ON"
        sqlEstrutura += " INSERT INTO [dbo].[Nacionalidade] ([Pk_Nacionalidade], [CodigoFSE], [Designacao]) VALUES (1, 1, N'França')"
        sqlEstrutura += " INSERT INTO [dbo].[Nacionalidade] ([Pk_Nacionalidade], [CodigoFSE], [Designacao]) VALUES (2, 2, N'Holanda')"
        sqlEstrutura += " INSERT INTO [dbo].[Nacionalidade] ([Pk_Nacionalidade], [CodigoFSE], [Designacao]) VALUES (3, 3, N'Alemanha')"
        sqlEstrutura += " INSERT INTO [dbo].[Nacionalidade] ([Pk_Nacionalidade], [CodigoFSE], [Designacao]) VALUES (4, 4, N'Itália')"
        sqlEstrutura += " INSERT INTO [dbo].[Nacionalidade] ([Pk_Nacionalidade], [CodigoFSE], [Designacao]) VALUES (5, 5, N'Reino Unido')"
        sqlEstrutura += " INSERT INTO [dbo].[Nacionalidade] ([Pk_Nacionalidade], [CodigoFSE], [Designacao]) VALUES (6, 6, N'Irlanda')"
        sqlEstrutura += " INSERT INTO [dbo].[Nacionalidade] ([Pk_Nacionalidade], [CodigoFSE], [Designacao]) VALUES (7, 7, N'Dinamarca')"
        sqlEstrutura += " INSERT INTO [dbo].[Nacionalidade] ([Pk_Nacionalidade], [CodigoFSE], [Designacao]) VALUES (8, 8, N'Grécia')"
        sqlEstrutura += " INSERT INTO [dbo].[Nacionalidade] ([Pk_Nacionalidade], [CodigoFSE], [Designacao]) VALUES (9, 9, N'Portugal')"
        sqlEstrutura += " INSERT INTO [dbo].[Nacionalidade] ([Pk_Nacionalidade], [CodigoFSE], [Designacao]) VALUES (10, 10, N'Espanha')"
        sqlEstrutura += " INSERT INTO [dbo].[Nacionalidade] ([Pk_Nacionalidade], [CodigoFSE], [Designacao]) VALUES (11, 11, N'Bélgica')"
        sqlEstrutura += " INSERT INTO [dbo].[Nacionalidade] ([Pk_Nacionalidade], [CodigoFSE], [Designacao]) VALUES (12, 12, N'Luxemburgo')"
        sqlEstrutura += " INSERT INTO [dbo].[Nacionalidade] ([Pk_Nacionalidade], [CodigoFSE], [Designacao]) VALUES (13, 13, N'Suécia')"
        sqlEstrutura += " INSERT INTO [dbo].[Nacionalidade] ([Pk_Nacionalidade], [CodigoFSE], [Designacao]) VALUES (14, 14, N'Finlândia')"
        sqlEstrutura += " INSERT INTO [dbo].[Nacionalidade] ([Pk_Nacionalidade], [CodigoFSE], [Designacao]) VALUES (15, 15, N'Áustria')"
        sqlEstrutura += " INSERT INTO [dbo].[Nacionalidade] ([Pk_Nacionalidade], [CodigoFSE], [Designacao]) VALUES (16, 16, N'Suíça')"
        sqlEstrutura += " INSERT INTO [dbo].[Nacionalidade] ([Pk_Nacionalidade], [CodigoFSE], [Designacao]) VALUES (17, 17, N'Malta')"
        sqlEstrutura += " INSERT INTO [dbo].[Nacionalidade] ([Pk_Nacionalidade], [CodigoFSE], [Designacao]) VALUES (18, 18, N'Turquia')"
        sqlEstrutura += " INSERT INTO [dbo].[Nacionalidade] ([Pk_Nacionalidade], [CodigoFSE], [Designacao]) VALUES (19, 19, N'Estónia')"
        sqlEstrutura += " INSERT INTO [dbo].[Nacionalidade] ([Pk_Nacionalidade], [CodigoFSE], [Designacao]) VALUES (20, 20, N'Lituânia')"
        sqlEstrutura += " INSERT INTO [dbo].[Nacionalidade] ([Pk_Nacionalidade], [CodigoFSE], [Designacao]) VALUES (21, 21, N'Polónia')"
        sqlEstrutura += " INSERT INTO [dbo].[Nacionalidade] ([Pk_Nacionalidade], [CodigoFSE], [Designacao]) VALUES (22, 22, N'República Checa')"
        sqlEstrutura += " INSERT INTO [dbo].[Nacionalidade] ([Pk_Nacionalidade], [CodigoFSE], [Designacao]) VALUES (23, 23, N'Eslováquia')"
        sqlEstrutura += " INSERT INTO [dbo].[Nacionalidade] ([Pk_Nacionalidade], [CodigoFSE], [Designacao]) VALUES (24, 24, N'Hungria')"
        sqlEstrutura += " INSERT INTO [dbo].[Nacionalidade] ([Pk_Nacionalidade], [CodigoFSE], [Designacao]) VALUES (25, 25, N'Roménia')"
        sqlEstrutura += " INSERT INTO [dbo].[Nacionalidade] ([Pk_Nacionalidade], [CodigoFSE], [Designacao]) VALUES (26, 26, N'Bulgária')"
        sqlEstrutura += " INSERT INTO [dbo].[Nacionalidade] ([Pk_Nacionalidade], [CodigoFSE], [Designacao]) VALUES (27, 27, N'Rússia')"
        sqlEstrutura += " INSERT INTO [dbo].[Nacionalidade] ([Pk_Nacionalidade], [CodigoFSE], [Designacao]) VALUES (28, 28, N'Eslovénia')"
        sqlEstrutura += " INSERT INTO [dbo].[Nacionalidade] ([Pk_Nacionalidade], [CodigoFSE], [Designacao]) VALUES (29, 29, N'União da Sérvia e do Montenegro')"
        sqlEstrutura += " INSERT INTO [dbo].[Nacionalidade] ([Pk_Nacionalidade], [CodigoFSE], [Designacao]) VALUES (30, 30, N'Marrocos')"
        sqlEstrutura += " INSERT INTO [dbo].[Nacionalidade] ([Pk_Nacionalidade], [CodigoFSE], [Designacao]) VALUES (31, 31, N'Tunísia')"
        sqlEstrutura += " INSERT INTO [dbo].[Nacionalidade] ([Pk_Nacionalidade], [CodigoFSE], [Designacao]) VALUES (32, 32, N'Egipto')"
        sqlEstrutura += " INSERT INTO [dbo].[Nacionalidade] ([Pk_Nacionalidade], [CodigoFSE], [Designacao]) VALUES (33, 33, N'Cabo Verde')"
        sqlEstrutura += " INSERT INTO [dbo].[Nacionalidade] ([Pk_Nacionalidade], [CodigoFSE], [Designacao]) VALUES (34, 34, N'Guiné-Bissau')"
        sqlEstrutura += " INSERT INTO [dbo].[Nacionalidade] ([Pk_Nacionalidade], [CodigoFSE], [Designacao]) VALUES (35, 35, N'Nigéria')"
        sqlEstrutura += " INSERT INTO [dbo].[Nacionalidade] ([Pk_Nacionalidade], [CodigoFSE], [Designacao]) VALUES (36, 36, N'São Tomé e Príncipe')"
        sqlEstrutura += " INSERT INTO [dbo].[Nacionalidade] ([Pk_Nacionalidade], [CodigoFSE], [Designacao]) VALUES (37, 37, N'Angola')"
        sqlEstrutura += " INSERT INTO [dbo].[Nacionalidade] ([Pk_Nacionalidade], [CodigoFSE], [Designacao]) VALUES (38, 38, N'Moçambique')"
        sqlEstrutura += " INSERT INTO [dbo].[Nacionalidade] ([Pk_Nacionalidade], [CodigoFSE], [Designacao]) VALUES (39, 39, N'África do Sul')"
        sqlEstrutura += " INSERT INTO [dbo].[Nacionalidade] ([Pk_Nacionalidade], [CodigoFSE], [Designacao]) VALUES (40, 40, N'Estados Unidos da América')"
        sqlEstrutura += " INSERT INTO [dbo].[Nacionalidade] ([Pk_Nacionalidade], [CodigoFSE], [Designacao]) VALUES (41, 41, N'Canadá')"
        sqlEstrutura += " INSERT INTO [dbo].[Nacionalidade] ([Pk_Nacionalidade], [CodigoFSE], [Designacao]) VALUES (42, 42, N'México')"
        sqlEstrutura += " INSERT INTO [dbo].[Nacionalidade] ([Pk_Nacionalidade], [CodigoFSE], [Designacao]) VALUES (43, 43, N'Cuba')"
        sqlEstrutura += " INSERT INTO [dbo].[Nacionalidade] ([Pk_Nacionalidade], [CodigoFSE], [Designacao]) VALUES (44, 44, N'Colômbia')"
        sqlEstrutura += " INSERT INTO [dbo].[Nacionalidade] ([Pk_Nacionalidade], [CodigoFSE], [Designacao]) VALUES (45, 45, N'Venezuela')"
        sqlEstrutura += " INSERT INTO [dbo].[Nacionalidade] ([Pk_Nacionalidade], [CodigoFSE], [Designacao]) VALUES (46, 46, N'Perú')"
        sqlEstrutura += " INSERT INTO [dbo].[Nacionalidade] ([Pk_Nacionalidade], [CodigoFSE], [Designacao]) VALUES (47, 47, N'Brasil')"
        sqlEstrutura += " INSERT INTO [dbo].[Nacionalidade] ([Pk_Nacionalidade], [CodigoFSE], [Designacao]) VALUES (48, 48, N'Uruguai')"
        sqlEstrutura += " INSERT INTO [dbo].[Nacionalidade] ([Pk_Nacionalidade], [CodigoFSE], [Designacao]) VALUES (49, 49, N'Chipre')"
        sqlEstrutura += " INSERT INTO [dbo].[Nacionalidade] ([Pk_Nacionalidade], [CodigoFSE], [Designacao]) VALUES (50, 50, N'Iraque')"
        sqlEstrutura += " INSERT INTO [dbo].[Nacionalidade] ([Pk_Nacionalidade], [CodigoFSE], [Designacao]) VALUES (51, 51, N'Irão')"
        sqlEstrutura += " INSERT INTO [dbo].[Nacionalidade] ([Pk_Nacionalidade], [CodigoFSE], [Designacao]) VALUES (52, 52, N'Paquistão')"
        sqlEstrutura += " INSERT INTO [dbo].[Nacionalidade] ([Pk_Nacionalidade], [CodigoFSE], [Designacao]) VALUES (53, 53, N'Índia')"
        sqlEstrutura += " INSERT INTO [dbo].[Nacionalidade] ([Pk_Nacionalidade], [CodigoFSE], [Designacao]) VALUES (54, 54, N'Tailândia')"
        sqlEstrutura += " INSERT INTO [dbo].[Nacionalidade] ([Pk_Nacionalidade], [CodigoFSE], [Designacao]) VALUES (55, 55, N'China')"
        sqlEstrutura += " INSERT INTO [dbo].[Nacionalidade] ([Pk_Nacionalidade], [CodigoFSE], [Designacao]) VALUES (56, 56, N'Coreia do Sul')"
        sqlEstrutura += " INSERT INTO [dbo].[Nacionalidade] ([Pk_Nacionalidade], [CodigoFSE], [Designacao]) VALUES (57, 57, N'Japão')"
        sqlEstrutura += " INSERT INTO [dbo].[Nacionalidade] ([Pk_Nacionalidade], [CodigoFSE], [Designacao]) VALUES (58, 58, N'Austrália')"
        ' Key 59 carries CodigoFSE 99. A lookup by code 59 finds nothing, and code 99 returns key
        ' 59.
        sqlEstrutura += " INSERT INTO [dbo].[Nacionalidade] ([Pk_Nacionalidade], [CodigoFSE], [Designacao]) VALUES (59, 99, N'Outra')"
        sqlEstrutura += " SET IDENTITY_INSERT [dbo].[Nacionalidade] OFF"

        ExecuteSQL(ProjectosFSE.SubsonicHelper.ConnStrings.SubsonicHelper.ProjectosFSE, sqlEstrutura)
    End Sub

    ''' <summary>
    ''' Creates the qualifications lookup with 11 rows. Keys 1 to 7 equal their CodigoFSE, after
    ''' which the codes skip: key 8 has code 9, key 9 has code 10, key 10 has code 12 and key 11 has
    ''' code 13. Codes 8 and 11 are therefore absent.
    ''' </summary>
    Private Sub CriaEstruturaHabilitacoes()
        If VerificaExisteTabela("Habilitacoes") Then Exit Sub
        Dim sqlEstrutura As String = ""

        ' The º ordinal marks in the seed text exist in code page 1252, so they survive the
        ' conversion from the N'...' literals to this varchar column.
        sqlEstrutura = "CREATE TABLE [dbo].[Habilitacoes]([Pk_Habilitacoes] [int] IDENTITY(1,1) NOT NULL, [CodigoFSE] [int] NOT NULL, [Designacao] [varchar](250) COLLATE SQL_Latin1_General_CP1_CI_AS NOT NULL, CONSTRAINT [PK_Habilitacoes] PRIMARY KEY CLUSTERED ([Pk_Habilitacoes] ASC) ON [PRIMARY]) ON [PRIMARY]"

        ExecuteSQL(ProjectosFSE.SubsonicHelper.ConnStrings.SubsonicHelper.ProjectosFSE, sqlEstrutura)

        sqlEstrutura = "SET IDENTITY_INSERT [dbo].[Habilitacoes] ON"
        sqlEstrutura += " INSERT INTO [dbo].[Habilitacoes] ([Pk_Habilitacoes], [CodigoFSE], [Designacao]) VALUES (1, 1, N'Pré-escolar')"
        sqlEstrutura += " INSERT INTO [dbo].[Habilitacoes] ([Pk_Habilitacoes], [CodigoFSE], [Designacao]) VALUES (2, 2, N'1º ciclo (4º ano)')"
        sqlEstrutura += " INSERT INTO [dbo].[Habilitacoes] ([Pk_Habilitacoes], [CodigoFSE], [Designacao]) VALUES (3, 3, N'2º ciclo (6º ano)')"
        sqlEstrutura += " INSERT INTO [dbo].[Habilitacoes] ([Pk_Habilitacoes], [CodigoFSE], [Designacao]) VALUES (4, 4, N'3º ciclo (9º ano)')"
        sqlEstrutura += " INSERT INTO [dbo].[Habilitacoes] ([Pk_Habilitacoes], [CodigoFSE], [Designacao]) VALUES (5, 5, N'Ensino Secundário')"
        sqlEstrutura += " INSERT INTO [dbo].[Habilitacoes] ([Pk_Habilitacoes], [CodigoFSE], [Designacao]) VALUES (6, 6, N'Bacharelato e Licenciatura')"
        sqlEstrutura += " INSERT INTO [dbo].[Habilitacoes] ([Pk_Habilitacoes], [CodigoFSE], [Designacao]) VALUES (7, 7, N'Mestrado')"
        ' From this row on, key and code differ: Doutoramento is stored with key 8 but has
        ' CodigoFSE 9, so converting between them requires reading the row.
        sqlEstrutura += " INSERT INTO [dbo].[Habilitacoes] ([Pk_Habilitacoes], [CodigoFSE], [Designacao]) VALUES (8, 9, N'Doutoramento')"
        sqlEstrutura += " INSERT INTO [dbo].[Habilitacoes] ([Pk_Habilitacoes], [CodigoFSE], [Designacao]) VALUES (9, 10, N'Pós-Doutorado')"
        sqlEstrutura += " INSERT INTO [dbo].[Habilitacoes] ([Pk_Habilitacoes], [CodigoFSE], [Designacao]) VALUES (10, 12, N'Mestrado Integrado')"
        sqlEstrutura += " INSERT INTO [dbo].[Habilitacoes] ([Pk_Habilitacoes], [CodigoFSE], [Designacao]) VALUES (11, 13, N'Pós-Graduação')"
        sqlEstrutura += " SET IDENTITY_INSERT [dbo].[Habilitacoes] OFF"

        ExecuteSQL(ProjectosFSE.SubsonicHelper.ConnStrings.SubsonicHelper.ProjectosFSE, sqlEstrutura)

    End Sub

    ''' <summary>
    ''' Unlike the other routines, this one decides whether to seed by counting rows instead of
    ''' exiting when the table exists. A table that exists but is empty is filled on any run. A
    ''' table holding at least one row, even a row not in the list, is left as it is.
    ''' </summary>
    Private Sub CriaEstruturaSituacaoEmprego()
        Dim sqlEstrutura As String = ""
        Dim sqlCmd As String = ""
        ' Only the CREATE is conditional. The query that follows always runs, so the table must
        ' exist by then, either from before or from this block.
        If Not VerificaExisteTabela("SituacaoEmprego") Then
            sqlEstrutura = "CREATE TABLE [dbo].[SituacaoEmprego]([Pk_SituacaoEmprego] [int] IDENTITY(1,1) NOT NULL, [CodigoFSE] [int] NOT NULL, [Designacao] [varchar](150) COLLATE SQL_Latin1_General_CP1_CI_AS NOT NULL, CONSTRAINT [PK_SituacaoEmprego] PRIMARY KEY CLUSTERED ([Pk_SituacaoEmprego] ASC) ON [PRIMARY]) ON [PRIMARY]"

            ExecuteSQL(ProjectosFSE.SubsonicHelper.ConnStrings.SubsonicHelper.ProjectosFSE, sqlEstrutura)
        End If

        ' Every row is read only to learn whether any exists; the result is used solely through
        ' its row count.
        sqlCmd = "SELECT * FROM SituacaoEmprego"

        ' GetDataSet runs the query on the same ProjectosFSE connection string, and Tables(0)
        ' assumes the returned DataSet holds the query's result table.
        Dim ds As DataSet = GetDataSet(ProjectosFSE.SubsonicHelper.ConnStrings.SubsonicHelper.ProjectosFSE, sqlCmd)

        ' Zero rows means seeding is due. The batch uses fixed keys 1 to 8, so running it on a
        ' table that already held those keys would fail on the primary key; this check prevents
        ' that.
        If ds.Tables(0).Rows.Count = 0 Then

            ' Keys run 1 to 8 while CodigoFSE takes the non-contiguous values 10 to 31. For
            ' example, key 4 stores code 20 and key 8 stores code 31.
            sqlEstrutura = "SET IDENTITY_INSERT [dbo].[SituacaoEmprego] ON"
            sqlEstrutura += " INSERT INTO [dbo].[SituacaoEmprego] ([Pk_SituacaoEmprego], [CodigoFSE], [Designacao]) VALUES (1, 10, N'Empregados por conta de outrém - Internos')"
            sqlEstrutura += " INSERT INTO [dbo].[SituacaoEmprego] ([Pk_SituacaoEmprego], [CodigoFSE], [Designacao]) VALUES (2, 11, N'Empregados por conta de outrém - Externos')"
            sqlEstrutura += " INSERT INTO [dbo].[SituacaoEmprego] ([Pk_SituacaoEmprego], [CodigoFSE], [Designacao]) VALUES (3, 12, N'Empregados por conta própria')"
            sqlEstrutura += " INSERT INTO [dbo].[SituacaoEmprego] ([Pk_SituacaoEmprego], [CodigoFSE], [Designacao]) VALUES (4, 20, N'Desempregados à procura do 1º emprego')"
            sqlEstrutura += " INSERT INTO [dbo].[SituacaoEmprego] ([Pk_SituacaoEmprego], [CodigoFSE], [Designacao]) VALUES (5, 21, N'Desempregados à procura de novo emprego - DLD')"
            sqlEstrutura += " INSERT INTO [dbo].[SituacaoEmprego] ([Pk_SituacaoEmprego], [CodigoFSE], [Designacao]) VALUES (6, 22, N'Desempregados à procura de novo emprego - Não DLD')"
            sqlEstrutura += " INSERT INTO [dbo].[SituacaoEmprego] ([Pk_SituacaoEmprego], [CodigoFSE], [Designacao]) VALUES (7, 30, N'Inactivos - A frequentarem acções de educação ou formação')"
            sqlEstrutura += " INSERT INTO [dbo].[SituacaoEmprego] ([Pk_SituacaoEmprego], [CodigoFSE], [Designacao]) VALUES (8, 31, N'Inactivos - Outros')"
            sqlEstrutura += " SET IDENTITY_INSERT [dbo].[SituacaoEmprego] OFF"

            ExecuteSQL(ProjectosFSE.SubsonicHelper.ConnStrings.SubsonicHelper.ProjectosFSE, sqlEstrutura)

        End If


    End Sub

    ''' <summary>
    ''' Creates the trainee-status lookup with seven rows whose keys equal their CodigoFSE, 1 to 7.
    ''' Like most routines here it returns at once if the table exists, so, unlike
    ''' CriaEstruturaSituacaoEmprego, it does not seed an existing empty table.
    ''' </summary>
    Private Sub CriarEstruturaSituacaoFormando()
        If VerificaExisteTabela("SituacaoFormando") Then Exit Sub
        Dim sqlEstrutura As String = ""

        ' Designacao is limited to 100 characters, and CodigoFSE is a plain int with no uniqueness
        ' constraint.
        sqlEstrutura = "CREATE TABLE [dbo].[SituacaoFormando]([Pk_SituacaoFormando] [int] IDENTITY(1,1) NOT NULL, [CodigoFSE] [int] NOT NULL, [Designacao] [varchar](100) COLLATE SQL_Latin1_General_CP1_CI_AS NOT NULL, CONSTRAINT [PK_SituacaoFormando] PRIMARY KEY CLUSTERED ([Pk_SituacaoFormando] ASC) ON [PRIMARY]) ON [PRIMARY]"

        ExecuteSQL(ProjectosFSE.SubsonicHelper.ConnStrings.SubsonicHelper.ProjectosFSE, sqlEstrutura)

        ' Uses the same ON, explicit-key inserts, OFF batch as above. Afterwards the identity
        ' continues from 7, so the next ordinary insert receives key 8.
        sqlEstrutura = "SET IDENTITY_INSERT [dbo].[SituacaoFormando] ON"
        sqlEstrutura += " INSERT INTO [dbo].[SituacaoFormando] ([Pk_SituacaoFormando], [CodigoFSE], [Designacao]) VALUES (1, 1, N'Seleccionado')"
        sqlEstrutura += " INSERT INTO [dbo].[SituacaoFormando] ([Pk_SituacaoFormando], [CodigoFSE], [Designacao]) VALUES (2, 2, N'Em formação')"
        sqlEstrutura += " INSERT INTO [dbo].[SituacaoFormando] ([Pk_SituacaoFormando], [CodigoFSE], [Designacao]) VALUES (3, 3, N'Transitou de ano curricular')"
        sqlEstrutura += " INSERT INTO [dbo].[SituacaoFormando] ([Pk_SituacaoFormando], [CodigoFSE], [Designacao]) VALUES (4, 4, N'Retido no ano curricular')"
        sqlEstrutura += " INSERT INTO [dbo].[SituacaoFormando] ([Pk_SituacaoFormando], [CodigoFSE], [Designacao]) VALUES (5, 5, N'Desistente')"
        sqlEstrutura += " INSERT INTO [dbo].[SituacaoFormando] ([Pk_SituacaoFormando], [CodigoFSE], [Designacao]) VALUES (6, 6, N'Reprovado')"
        sqlEstrutura += " INSERT INTO [dbo].[SituacaoFormando] ([Pk_SituacaoFormando], [CodigoFSE], [Designacao]) VALUES (7, 7, N'Aprovado')"
        sqlEstrutura += " SET IDENTITY_INSERT [dbo].[SituacaoFormando] OFF"

        ExecuteSQL(ProjectosFSE.SubsonicHelper.ConnStrings.SubsonicHelper.ProjectosFSE, sqlEstrutura)

    End Sub

End Class
End Namespace
