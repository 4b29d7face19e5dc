' Schema updates for the projects database, one private step per date-like label, that create
' tables, add or widen columns, seed logo images and re-point document rows. Most steps first ask
' VerificaExisteTabela or VerificaExisteCampoTabela whether their first object already exists, so
' a step can be called again and skip its work. That check covers only the first table or column
' of a batch. Most DDL goes through ExecuteSQL on the ProjectosFSE connection string, while logo
' tables and nationality sources use other SubSonic providers or BdItem.ProfissionalFSE. Failures
' inside a Try are written with EscreveLogErro and swallowed; steps without a Try let exceptions
' reach their caller.
Imports System.Data.SqlClient
Imports InovarProfissionalDAL
Imports SubSonic
Imports Gizmox.WebGUI.Forms
Imports MilaLia.Core
Imports MilaLia.Core.Shared

Namespace DAL
  Partial Public Class ActualizacoesService


    ''' <summary>
    ''' Left-pads the decimal text of Valor with zeros to three characters: 7 gives "007" and 42
    ''' gives "042". Values such as 123 or 1234 match no Case and come back unchanged from CStr.
    ''' </summary>
    Private Function ConstroiMinor(ByVal Valor As Integer) As String
      Select Case CStr(Valor).Length

        Case 1
          Return "00" & Valor
        Case 2
          Return "0" & Valor

      End Select
      Return CStr(Valor)

    End Function
#Region "Actualizacao 2010_01"

    ''' <summary>
    ''' Builds the base schema in a fixed order: the images table first, then each named table
    ''' through CriaTabela, then the lookup structures. There is no Try here, so a failure in any
    ''' helper stops the remaining calls and reaches the caller.
    ''' </summary>
    Private Sub Actualizacao_2010_01()
      CriaTabelaImagens()
      ' crio cada tabela
      CriaTabela("DataRefeicaoDocumento")
      CriaTabela("MontantesRecebidos")
      CriaTabela("ResumoMontantesRubrica")
      CriaTabela("Configuracao")
      CriaTabela("Accao")
      CriaTabela("DisciplinaDaAccao")
      CriaTabela("Documento")
      CriaTabela("DocumentoDaAccao")

      CriaTabela("DocumentoFormandoAlojamento")
      CriaTabela("DocumentoFormandoTransportes")
      CriaTabela("DocumentoFormandoAlimentacao")
      CriaTabela("DocumentoFormandoBolsa")
      CriaTabela("DocumentoFormandoMaterialEstudo")


      CriaTabela("DocumentoFormandoAlojamentoEspecie")
      CriaTabela("DocumentoFormandoTransporteEspecie")
      CriaTabela("DocumentoFormandoAlimentacaoEspecie")


      CriaTabela("Formador")
      CriaTabela("FormadorEmAccao")
      CriaTabela("Formando")

      CriaTabela("FormandoEmAccao")

      CriaTabela("Fornecedor")

      CriaTabela("Projecto")


      CriaTabela("MEFF")

      CriaTabela("MesesImputacao")
      CriaTabela("DocumentoImputacao")
      CriaTabela("ImputacaoVencimento")


      '' estruturas
      CriaEstruturaDataSincronizacao()
      CriaEstruturaMedida()
      CriaEstruturaHabilitacoes()
      CriaEstruturaNacionalidade()
      CriaEstruturaSituacaoEmprego()
      CriarEstruturaSituacaoFormando()
      CriarEstruturaTipoDocumento()
      CriarEstruturaVinculo()
      CriarEstruturaEscalaoRendimento()
      CriaEstruturaRubricaEstruturaCustos()

    End Sub
#End Region

#Region "Actualizacao 2010_02"
    ''' <summary>
    ''' Runs only for installations flagged by _temProfissional, and only while
    ''' LigacaoNacionalidades is absent. That table is the only marker that this step, or the
    ''' matching 2010_05 step, has already run.
    ''' </summary>
    Private Sub Actualizacao_2010_02()
      ' sincronizar as nacionalidades
      If Not _temProfissional Then Exit Sub
      If VerificaExisteTabela("LigacaoNacionalidades") Then Exit Sub


      Try

        Dim stSql As String

        stSql = "CREATE TABLE [dbo].[LigacaoNacionalidades](" & _
       "[Pk_LigacaoNacionalidades] [int] IDENTITY(1,1) NOT NULL, " & _
       "[Fk_NacionalidadesMISI] [int] NOT NULL, " & _
       "[Fk_NacionalidadeFSE] [int] NOT NULL, " & _
        "CONSTRAINT [Pk_LigacaoNacionalidades] PRIMARY KEY CLUSTERED " & _
        "([Pk_LigacaoNacionalidades] ASC) " & _
       "ON [PRIMARY]) ON [PRIMARY]"

        ' The link table is created before the two nationality lists are read, all inside one Try.
        ' If the reads or SincronizaNacionalidades throw, the table already exists and the guard
        ' above skips this step on later calls.
        ExecuteSQL(SubsonicHelper.ConnStrings.SubsonicHelper.ProjectosFSE, stSql)




        stSql = "SELECT * FROM Nacionalidade"
        Dim dt As DataTable = GetDataSet(SubsonicHelper.ConnStrings.SubsonicHelper.ProjectosFSE, stSql).Tables(0)
        ' dt holds this database's Nacionalidade rows; dt1 comes from the Nacionalidade_MISI table
        ' reached through BdItem.ProfissionalFSE.
        Dim dt1 As DataTable = SQL.Q(BdItem.ProfissionalFSE, "SELECT * FROM Nacionalidade_MISI")

        ' The MISI list is passed first and the local list second, the same argument order used in
        ' 2010_05.
        SincronizaNacionalidades(dt1, dt)

      Catch ex As Exception
        EscreveLogErro("Actualização 2010_02 - Nacionalidades Profissional", ex.Message)
      End Try

    End Sub
#End Region

#Region "Actualizacao 2010_03"

    Private Sub Actualizacao_2010_03()
      ' adiciona a tabela do projecto a alimentação em espécie, transporte e alojamento

      If Not VerificaExisteTabela("Projecto") Then Exit Sub
      ' Only AlimentacaoEspecie is checked; AlojamentoEspecie and TransporteEspecie are added in
      ' the same batch, so all three appear together or the batch fails.
      If VerificaExisteCampoTabela("Projecto", "AlimentacaoEspecie") Then Exit Sub
      Try
        Dim stSql As String
        stSql = "ALTER TABLE Projecto ADD AlimentacaoEspecie BIT NULL; "
        stSql &= "ALTER TABLE Projecto ADD AlojamentoEspecie BIT NULL; "
        stSql &= "ALTER TABLE Projecto ADD TransporteEspecie BIT NULL; "
        ExecuteSQL(SubsonicHelper.ConnStrings.SubsonicHelper.ProjectosFSE, stSql)

      Catch ex As Exception
        EscreveLogErro("Actualização 2010_03 - Adiciona AlimentacaoEspecie, etc ao projecto", ex.Message)
      End Try
    End Sub
#End Region

#Region "Actualizacao 2010_04"
    Private Sub Actualizacao_2010_04()
      If Not VerificaExisteTabela("Projecto") Then Exit Sub
      ' Only NumAlunosProjecto is checked; the other four FLOAT columns ride in the same batch.
      If VerificaExisteCampoTabela("Projecto", "NumAlunosProjecto") Then Exit Sub
      Try
        Dim stSql As String
        stSql = "ALTER TABLE Projecto ADD NumAlunosProjecto FLOAT NULL; "
        stSql &= "ALTER TABLE Projecto ADD NumTotalAlunosProjecto FLOAT NULL; "
        stSql &= "ALTER TABLE Projecto ADD NumTurmasProjecto FLOAT NULL; "
        stSql &= "ALTER TABLE Projecto ADD NumTotalTurmasProjecto FLOAT NULL; "
        stSql &= "ALTER TABLE Projecto ADD TaxaImputacao FLOAT NULL; "
        ExecuteSQL(SubsonicHelper.ConnStrings.SubsonicHelper.ProjectosFSE, stSql)

      Catch ex As Exception
        EscreveLogErro("Actualização 2010_04 - Adiciona algumas colunas a table projecto", ex.Message)
      End Try
    End Sub

#End Region

#Region "Actualizacao 2010_05"
    ''' <summary>
    ''' Same link-table build as 2010_02, but for _temCEF installations. Both steps share the
    ''' LigacaoNacionalidades guard, so when both flags are set, whichever step runs second exits
    ''' without syncing.
    ''' </summary>
    Private Sub Actualizacao_2010_05()
      ' sincronizar as nacionalidades
      If Not _temCEF Then Exit Sub
      If VerificaExisteTabela("LigacaoNacionalidades") Then Exit Sub


      Try

        Dim stSql As String

        stSql = "CREATE TABLE [dbo].[LigacaoNacionalidades](" & _
       "[Pk_LigacaoNacionalidades] [int] IDENTITY(1,1) NOT NULL, " & _
       "[Fk_NacionalidadesMISI] [int] NOT NULL, " & _
       "[Fk_NacionalidadeFSE] [int] NOT NULL, " & _
        "CONSTRAINT [Pk_LigacaoNacionalidades] PRIMARY KEY CLUSTERED " & _
        "([Pk_LigacaoNacionalidades] ASC) " & _
       "ON [PRIMARY]) ON [PRIMARY]"

        ExecuteSQL(SubsonicHelper.ConnStrings.SubsonicHelper.ProjectosFSE, stSql)


        stSql = "SELECT * FROM Nacionalidade"
        Dim dt As DataTable = GetDataSet(SubsonicHelper.ConnStrings.SubsonicHelper.ProjectosFSE, stSql).Tables(0)
        stSql = "SELECT * FROM Nacionalidade_MISI"


        ' Unlike 2010_02, the MISI rows are fetched with GetDataSet on the default connection
        ' string of the SubSonicProviderMISI provider.
        Dim dt1 As DataTable = GetDataSet(DataService.GetInstance("SubSonicProviderMISI").DefaultConnectionString, stSql).Tables(0)

        SincronizaNacionalidades(dt1, dt)
      Catch ex As Exception
        EscreveLogErro("Actualização 2010_05 - Nacionalidades MISI", ex.Message)
      End Try

    End Sub

#End Region

#Region "Actualizacao 2010_06"
    ''' <summary>
    ''' Works on the database of the SubSonicProviderImagens provider, not ProjectosFSE. It creates
    ''' LogotiposRelatoriosProfissional once, then makes sure the current school (fkEscola) has a
    ''' logo row.
    ''' </summary>
    Private Sub Actualizacao_2010_06()
      Dim stSql As String = ""
      Try
        If Not VerificaExisteTabelaImagens("LogotiposRelatoriosProfissional") Then
          stSql = "CREATE TABLE [dbo].[LogotiposRelatoriosProfissional] "
          stSql &= "(PK_LogotipoRelatorioProfissional INT IDENTITY PRIMARY KEY, "
          stSql &= "FK_Escola INT NULL, "
          stSql &= "LogotipoEscola IMAGE NULL, "
          stSql &= "LogotipoMinisterio IMAGE NULL, "
          stSql &= "LogotipoMinisterioTrabalho IMAGE NULL, "
          stSql &= "LogotipoFundoSocialEuropeu IMAGE NULL, "
          stSql &= "LogotipoEscolaDireita BIT NULL, "
          stSql &= "CreatedOn DATETIME NULL, "
          stSql &= "CreatedBy VARCHAR(50) NULL, "
          stSql &= "ModifiedOn DATETIME NULL, "
          stSql &= "ModifiedBy VARCHAR(50) NULL)"

          ExecuteSQL(SubSonic.DataService.GetInstance("SubSonicProviderImagens").DefaultConnectionString, stSql)
        End If


        ' This lookup runs on every call, even when the table already existed, so a school without
        ' a row gets one and a school with any row is left alone.
        stSql = "SELECT * FROM LogotiposRelatoriosProfissional WHERE FK_Escola = " & fkEscola
        Dim ds1 As DataSet = GetDataSet(SubSonic.DataService.GetInstance("SubSonicProviderImagens").DefaultConnectionString, stSql)

        If ds1.Tables(0).Rows.Count = 0 Then

          ' A Nothing control is passed to GetPhysicalPath, which resolves each image file under
          ' Resources\Images.
          Dim c As Control = Nothing
          Try
            Dim pathEDU As String = UtilService.GetPhysicalPath(c, "Resources\Images", "\MinisterioEducacao.jpg", Nothing)
            Dim pathTR As String = UtilService.GetPhysicalPath(c, "Resources\Images", "\MinisterioTrabalho.jpg", Nothing)
            Dim pathFSE As String = UtilService.GetPhysicalPath(c, "Resources\Images", "\FundoSocialEuropeu.png", Nothing)

            Dim bytMinisEducacao As Byte() = CarregaImagemPeloPath(pathEDU)
            Dim bytMinisTrabalho As Byte() = CarregaImagemPeloPath(pathTR)
            Dim bytFSE As Byte() = CarregaImagemPeloPath(pathFSE)


            Using connection As New SqlConnection(SubSonic.DataService.GetInstance("SubSonicProviderImagens").DefaultConnectionString)
            connection.Open()
            ' Image bytes and the timestamp go in as parameters, while fkEscola is concatenated
            ' into the text. LogotipoEscola and LogotipoEscolaDireita are not set, so they stay
            ' NULL. CreatedOn takes the application server's clock through Date.Now.
            Dim command As New SqlCommand("INSERT INTO LogotiposRelatoriosProfissional " & _
                                          "(Fk_Escola, " & _
                                          "LogotipoMinisterio, " & _
                                          "LogotipoMinisterioTrabalho, " & _
                                          "LogotipoFundoSocialEuropeu, " & _
                                          "CreatedOn, " & _
                                          "CreatedBy) " & _
                                          "VALUES (" & fkEscola & ", " & _
                                          "@ministerio, " & _
                                          "@ministeriotrabalho, " & _
                                          "@fse, " & _
                                          "@createdon, " & _
                                          "'Inovar+AZ')", _
                                          connection)

            command.Parameters.AddWithValue("@ministerio", bytMinisEducacao)
            command.Parameters.AddWithValue("@ministeriotrabalho", bytMinisTrabalho)
            command.Parameters.AddWithValue("@fse", bytFSE)
            command.Parameters.AddWithValue("@createdon", Date.Now)
            command.ExecuteNonQuery()
            End Using

          Catch exLogo As Exception
            EscreveLogErro("Actualização 2010_06 - Insere logotipos para os reports", exLogo.Message)
            ' A logo failure is logged under its own message and ends the step; the outer Catch
            ' only sees failures of table creation or the lookup query.
            Exit Sub
          End Try

        End If


      Catch ex As Exception
        EscreveLogErro("Actualização 2010_06 - Cria table de imagem para os reports", ex.Message)
      End Try
    End Sub

#End Region

#Region "Actualizacao 2010_07"
    ''' <summary>
    ''' The DROP batch sits outside the Try, so a failure there propagates to the caller instead of
    ''' being logged.
    ''' </summary>
    Private Sub Actualizacao_2010_07()
      Dim stSql As String = ""

      If VerificaExisteTabela("DocumentoFormEvent") Then
        ' DocumentoFormEvent is dropped before FormEvent in the same batch, and FormEvent is
        ' dropped only when DocumentoFormEvent exists.
        stSql = "DROP TABLE DocumentoFormEvent "
        stSql &= "DROP TABLE FormEvent"
        ExecuteSQL(SubsonicHelper.ConnStrings.SubsonicHelper.ProjectosFSE, stSql)
      End If


      ' The guard looks only at DocumentoFormadorEventual, so FormadorEventual is created only in
      ' the same call that creates that table.
      If VerificaExisteTabela("DocumentoFormadorEventual") Then Exit Sub

      Try


        stSql = "CREATE TABLE [dbo].[DocumentoFormadorEventual](" & _
"[Pk_DocumentoFormadorEventual] [int] IDENTITY(1,1) NOT NULL, " & _
"[Fk_Formador] [int] NOT NULL, " & _
"[Fk_Rubrica] [int] NOT NULL, " & _
"[Fk_Documento] [int] NOT NULL, " & _
"[Fk_FormandoEventual] [int] NOT NULL, " & _
"[TotalRemuneracaoEfectiva] [float] NULL, " & _
"[RemuneracaoHora] [float] NULL, " & _
"[NHorasProjecto] [float] NULL, " & _
"[TotalProjecto] [float] NULL, " & _
"[TotalImputado] [float] NULL, " & _
"[NHorasImputado] [float] NULL, " & _
"[RemHora] [float] NULL, " & _
"[PercentagemImputado] [float] NULL, " & _
"[NFVencimentoImputado] [float] NULL, " & _
"[TotalAbonosImputado] [float] NULL, " & _
"[Observacoes] [nvarchar](200) COLLATE SQL_Latin1_General_CP1_CI_AS NULL," & _
" CONSTRAINT [PK_DocumentoFormadorEventual] PRIMARY KEY CLUSTERED " & _
"([Pk_DocumentoFormadorEventual] Asc)" & _
" ON [PRIMARY]" & _
") ON [PRIMARY]"
        ExecuteSQL(SubsonicHelper.ConnStrings.SubsonicHelper.ProjectosFSE, stSql)

        ' FormadorEventual requires Fk_Projecto, Fk_Mes and Ano, and stores DataPagamento as
        ' nvarchar text rather than a date type.
        stSql = "CREATE TABLE [dbo].[FormadorEventual](" & _
         "[Pk_FormadorEventual] [int] IDENTITY(1,1) NOT NULL, " & _
         "[Fk_Projecto] [int] NOT NULL, " & _
         "[Fk_Mes] [int] NOT NULL, " & _
         "[Ano] [int] NOT NULL, " & _
         "[DataPagamento] [nvarchar](50) COLLATE SQL_Latin1_General_CP1_CI_AS NULL," & _
         " CONSTRAINT [PK_FormadorEventual] PRIMARY KEY CLUSTERED " & _
         "([Pk_FormadorEventual] Asc)" & _
         " ON [PRIMARY]" & _
         ") ON [PRIMARY]"
        ExecuteSQL(SubsonicHelper.ConnStrings.SubsonicHelper.ProjectosFSE, stSql)


      Catch ex As Exception
        EscreveLogErro("Actualização 2010_07 - Cria Documento Formando Eventual", ex.Message)

      End Try
    End Sub
#End Region

#Region "Actualizacao 2010_08"
    Private Sub Actualizacao_2010_08()
      If VerificaExisteCampoTabela("ResumoMontantesRubrica", "ClassificacaoEconomica") Then Exit Sub
      Try
        Dim stSql As String
        stSql = "ALTER TABLE ResumoMontantesRubrica ADD ClassificacaoEconomica nvarchar(50) NULL"
        ExecuteSQL(SubsonicHelper.ConnStrings.SubsonicHelper.ProjectosFSE, stSql)
      Catch ex As Exception
        EscreveLogErro("Actualização 2010_08 - Adiciona ClassificacaoEconomica a tabela ResumoMontantesRubrica", ex.Message)
      End Try
    End Sub
#End Region

#Region "Actualizacao 2010_09"
    ''' <summary>
    ''' Repeats the CriaEstruturaSituacaoEmprego call that 2010_01 makes. Here it is wrapped, so a
    ''' failure is logged instead of propagated.
    ''' </summary>
    Private Sub Actualizacao_2010_09()
      Try
        CriaEstruturaSituacaoEmprego()
      Catch ex As Exception
        EscreveLogErro("Actualização 2010_09 - Cria estrutura situaÃ§Ã£o emprego", ex.Message)
      End Try
    End Sub
#End Region

#Region "Actualizacao 2010_10"
    ''' <summary>
    ''' Unlike 2010_06, this logo table lives in the ProjectosFSE database and has no per-school
    ''' lookup. The logo row is inserted only in the call that creates the table, using the fkEscola
    ''' current at that moment.
    ''' </summary>
    Private Sub Actualizacao_2010_10()


      Try
        If VerificaExisteTabela("LogotipoRelatorioFSE") Then Exit Sub
        Dim stSql As String = "CREATE TABLE [dbo].[LogotipoRelatorioFSE](" & _
"[PK_LogotipoRelatorioFSE] [int] IDENTITY(1,1) NOT NULL, " & _
"[FK_Escola] [int] NULL, " & _
"[LogotipoMinisterio] [image] NULL, " & _
"[LogotipoMinisterioTrabalho] [image] NULL, " & _
"[LogotipoFundoSocialEuropeu] [image] NULL, " & _
"[CreatedOn] [datetime] NULL, " & _
"[CreatedBy] [varchar](50) COLLATE SQL_Latin1_General_CP1_CI_AS NULL, " & _
"[ModifiedOn] [datetime] NULL, " & _
"[ModifiedBy] [varchar](50) COLLATE SQL_Latin1_General_CP1_CI_AS NULL, " & _
 "CONSTRAINT [PK_LogotipoRelatorioFSE] PRIMARY KEY CLUSTERED " & _
"([PK_LogotipoRelatorioFSE] Asc)" & _
" ON [PRIMARY]" & _
") ON [PRIMARY] TEXTIMAGE_ON [PRIMARY]"
        ExecuteSQL(SubsonicHelper.ConnStrings.SubsonicHelper.ProjectosFSE, stSql)


        Dim c As Control = Nothing
        ' The result of GetPhysicalWebPath is joined directly to "Resources\Images", and each file
        ' name below supplies its own leading backslash.
        Dim path As String = UtilService.GetPhysicalWebPath(c)
        Dim pathImages As String = path & "Resources\Images"
        Dim pathEDU As String = pathImages & "\MinisterioEducacao.jpg"
        Dim pathTR As String = pathImages & "\MinisterioTrabalho.jpg"
        Dim pathFSE As String = pathImages & "\FundoSocialEuropeu.png"


        ' Images are read here with CarregaImagemPeloCaminho, while 2010_06 uses
        ' CarregaImagemPeloPath.
        Dim BytMinisEducacao As Byte() = CarregaImagemPeloCaminho(pathEDU)
        Dim bytMinisTrabalho As Byte() = CarregaImagemPeloCaminho(pathTR)

        Dim bytFSE As Byte() = CarregaImagemPeloCaminho(pathFSE)

        Dim comm As SqlCommand
        Using conn As New SqlConnection(SubsonicHelper.ConnStrings.SubsonicHelper.ProjectosFSE)
        conn.Open()

        ' CreatedOn comes from GETDATE() on the database server, not from the application clock as
        ' in 2010_06.
        comm = New SqlCommand("INSERT INTO LogotipoRelatorioFSE " & _
                              "(Fk_Escola, " & _
                              "LogotipoMinisterio, " & _
                              "LogotipoMinisterioTrabalho, " & _
                              "LogotipoFundoSocialEuropeu, " & _
                              "CreatedOn, " & _
                              "CreatedBy) " & _
                              "VALUES (" & fkEscola & ", " & _
                              "@ministerio, " & _
                              "@ministeriotrabalho, " & _
                              "@fse, " & _
                              "GETDATE(), " & _
                              "'Inovar+AZ')", _
                              conn)

        comm.Parameters.AddWithValue("@ministerio", BytMinisEducacao)
        comm.Parameters.AddWithValue("@ministeriotrabalho", bytMinisTrabalho)

        comm.Parameters.AddWithValue("@fse", bytFSE)

        comm.ExecuteNonQuery()
        ' The command is detached and the connection closed explicitly; the Using block still
        ' disposes the connection when it ends.
        comm.Connection = Nothing
        conn.Close()
        End Using

      Catch ex As Exception
        EscreveLogErro("Cria tabela imagens FSE", ex.Message)
      End Try

    End Sub

#End Region

#Region "Actualizacao 2010_011"

    Private Sub Actualizacao_2010_011()
      Try
        ' The guard checks only DocumentoFormandoTransportes; DocumentoFormandoTransporteEspecie
        ' gets its ValorEspecie column in the same batch.
        If VerificaExisteCampoTabela("DocumentoFormandoTransportes", "ValorEspecie") Then Exit Sub
        Dim stSql As String = "ALTER TABLE DocumentoFormandoTransportes ADD ValorEspecie Float; "
        stSql &= "ALTER TABLE DocumentoFormandoTransporteEspecie ADD ValorEspecie Float"
        ExecuteSQL(SubsonicHelper.ConnStrings.SubsonicHelper.ProjectosFSE, stSql)
      Catch ex As Exception
        EscreveLogErro("Cria columa especie tabela transportes", ex.Message)
      End Try
    End Sub

#End Region

#Region "Actualizacao 2010_012"
    Private Sub Actualizacao_2010_012()
      ' adicionamos novas colunas para suportar novos projectos com 3 semestre
      Try
        ' Exit Try here leaves only this Try block. If FormandoEmAccao already has the column,
        ' the FormadorEmAccao and DisciplinaDaAccao blocks below still run their own checks.
        If VerificaExisteCampoTabela("FormandoEmAccao", "HorasFCT3Semestre") Then Exit Try
        ' The four ALTER statements are separated only by spaces and go to SQL Server as one
        ' batch. The check above looks at HorasFCT3Semestre, the second column added.
        Dim stSql As String = "ALTER TABLE FormandoEmAccao ADD HorasSala3Semestre Float NULL "
        stSql &= "ALTER TABLE FormandoEmAccao ADD HorasFCT3Semestre Float NULL "
        stSql &= "ALTER TABLE FormandoEmAccao ADD DiasSala3Semestre Float NULL "
        stSql &= "ALTER TABLE FormandoEmAccao ADD DiasFCT3Semestre Float NULL "


        ExecuteSQL(SubsonicHelper.ConnStrings.SubsonicHelper.ProjectosFSE, stSql)

      Catch ex As Exception
        EscreveLogErro("Cria Colunas para projectos com 3 anos formando em accao.", ex.Message)
      End Try

      Try
        ' This Exit Try leaves only this block, so the DisciplinaDaAccao block runs its own check.
        If VerificaExisteCampoTabela("FormadorEmAccao", "HorasSala3Semestre") Then Exit Try
        ' Both columns are added together, but only HorasSala3Semestre is checked.
        Dim stSql As String = "ALTER TABLE FormadorEmAccao ADD HorasSala3Semestre Float NULL "
        stSql &= "ALTER TABLE FormadorEmAccao ADD HorasFCT3Semestre Float NULL "

        ExecuteSQL(SubsonicHelper.ConnStrings.SubsonicHelper.ProjectosFSE, stSql)
      Catch ex As Exception
        EscreveLogErro("Cria Colunas para projectos com 3 anos formador em accao.", ex.Message)
      End Try

      Try
        ' Exit Sub has the same effect as Exit Try here, because this is the last block of the
        ' method.
        If VerificaExisteCampoTabela("DisciplinaDaAccao", "Normal3Semestre") Then Exit Sub
        Dim stSql As String = "ALTER TABLE DisciplinaDaAccao ADD Normal3Semestre Float NULL "
        stSql &= "ALTER TABLE DisciplinaDaAccao ADD Desdobrado3Semestre Float NULL "

        ExecuteSQL(SubsonicHelper.ConnStrings.SubsonicHelper.ProjectosFSE, stSql)
      Catch ex As Exception
        EscreveLogErro("Cria Colunas para projectos com 3 anos disciplina na accao", ex.Message)
      End Try

    End Sub
#End Region

#Region "Actualizacao 2011_013"
    ''' <summary>
    ''' The guard is inverted: the widening runs only when NIPCFornecedor exists, and it runs again
    ''' on each call while it does, since nothing records that it already ran.
    ''' </summary>
    Private Sub Actualizacao_2011_013()
      Try
        If Not VerificaExisteCampoTabela("Documento", "NIPCFornecedor") Then Exit Sub
        Dim stSql As String = "ALTER TABLE Documento ALTER COLUMN NIPCFornecedor varchar(50) "
        ' The Formador and Formando NIF columns are widened in the same batch without their own
        ' existence checks.
        stSql &= "ALTER TABLE Formador ALTER COLUMN NIF VARCHAR(50) "
        stSql &= "ALTER TABLE Formando ALTER COLUMN NIF VARCHAR(50) "
        ExecuteSQL(SubsonicHelper.ConnStrings.SubsonicHelper.ProjectosFSE, stSql)
      Catch ex As Exception
        EscreveLogErro("Altera tipo de colunas do NIF do formando e documento", ex.Message)
      End Try
    End Sub
#End Region

#Region "Actualizacao 2011_014"
    Private Sub Actualizacao_2011_014()
      Try
        ' Fk_Projecto is nullable, so existing Formador rows keep NULL until something sets them.
        If VerificaExisteCampoTabela("Formador", "Fk_Projecto") Then Exit Sub
        Dim stSql As String = "ALTER TABLE Formador ADD Fk_Projecto Int NULL"
        ExecuteSQL(SubsonicHelper.ConnStrings.SubsonicHelper.ProjectosFSE, stSql)

      Catch ex As Exception
        EscreveLogErro("Cria coluna para identificar o formador por projecto.", ex.Message)
      End Try
    End Sub

#End Region

#Region "Actualizacao 2011_015"
    Private Sub Actualizacao_2011_015()

      Try
        ' One check on VencimentoMensal guards a single batch of 26 ALTERs. Twelve are on
        ' DocumentoFormadorEventual and fourteen on DocumentoImputacao, which gets TotalCursoReal,
        ' TotalValorImputado and RemanescenteDaCPN in place of TotalImputadoCandidatura.
        If VerificaExisteCampoTabela("DocumentoFormadorEventual", "VencimentoMensal") Then Exit Sub
        Dim stSql As String = "ALTER TABLE DocumentoFormadorEventual ADD VencimentoMensal float NULL; "
        stSql &= "ALTER TABLE DocumentoFormadorEventual ADD TaxaSSCGA float NULL; "
        stSql &= "ALTER TABLE DocumentoFormadorEventual ADD ValorSSCGA float NULL; "
        stSql &= "ALTER TABLE DocumentoFormadorEventual ADD SubDiaRefeicao float NULL; "
        stSql &= "ALTER TABLE DocumentoFormadorEventual ADD NumDiasUteisRefeicao float NULL; "
        stSql &= "ALTER TABLE DocumentoFormadorEventual ADD TotalRefeicao float NULL; "
        stSql &= "ALTER TABLE DocumentoFormadorEventual ADD HorasSemanais float NULL; "
        stSql &= "ALTER TABLE DocumentoFormadorEventual ADD CustoHoraPOPH float NULL; "
        stSql &= "ALTER TABLE DocumentoFormadorEventual ADD HorasMensaisLectivas float NULL; "
        stSql &= "ALTER TABLE DocumentoFormadorEventual ADD HorasMensaisNaoLectivas float NULL; "
        stSql &= "ALTER TABLE DocumentoFormadorEventual ADD TotalHorasMensais float NULL; "
        stSql &= "ALTER TABLE DocumentoFormadorEventual ADD TotalImputadoCandidatura float NULL; "

        stSql &= "ALTER TABLE DocumentoImputacao ADD VencimentoMensal float NULL; "
        stSql &= "ALTER TABLE DocumentoImputacao ADD TaxaSSCGA float NULL; "
        stSql &= "ALTER TABLE DocumentoImputacao ADD ValorSSCGA float NULL; "
        stSql &= "ALTER TABLE DocumentoImputacao ADD SubDiaRefeicao float NULL; "
        stSql &= "ALTER TABLE DocumentoImputacao ADD NumDiasUteisRefeicao float NULL; "
        stSql &= "ALTER TABLE DocumentoImputacao ADD TotalRefeicao float NULL; "
        stSql &= "ALTER TABLE DocumentoImputacao ADD HorasSemanais float NULL; "
        stSql &= "ALTER TABLE DocumentoImputacao ADD CustoHoraPOPH float NULL; "
        stSql &= "ALTER TABLE DocumentoImputacao ADD TotalCursoReal float NULL; "
        stSql &= "ALTER TABLE DocumentoImputacao ADD HorasMensaisLectivas float NULL; "
        stSql &= "ALTER TABLE DocumentoImputacao ADD HorasMensaisNaoLectivas float NULL; "
        stSql &= "ALTER TABLE DocumentoImputacao ADD TotalHorasMensais float NULL; "
        stSql &= "ALTER TABLE DocumentoImputacao ADD TotalValorImputado float NULL; "
        stSql &= "ALTER TABLE DocumentoImputacao ADD RemanescenteDaCPN float NULL; "

        ExecuteSQL(SubsonicHelper.ConnStrings.SubsonicHelper.ProjectosFSE, stSql)

      Catch ex As Exception
        EscreveLogErro("Cria novas colunas em DocumentoFormadorEventual", ex.Message)
      End Try
    End Sub

#End Region

#Region "Actualizacao 2011_016"
    Private Sub Actualizacao_2011_016()
      ' No Try here, so a failure in either statement reaches the caller.
      If Not VerificaExisteCampoTabela("Formando", "Financiado") Then
        Dim stSql As String = "ALTER TABLE Formando ADD Financiado BIT NULL"
        ExecuteSQL(SubsonicHelper.ConnStrings.SubsonicHelper.ProjectosFSE, stSql)

        ' The UPDATE is a separate batch because SQL Server compiles a whole batch before running
        ' it and would reject a reference to a column added earlier in that same batch. Every
        ' existing Formando row becomes Financiado = 1; rows inserted later get NULL unless a
        ' value is given.
        stSql = "UPDATE Formando SET Financiado = 1"
        ExecuteSQL(SubsonicHelper.ConnStrings.SubsonicHelper.ProjectosFSE, stSql)
      End If
    End Sub

#End Region

#Region "Actualizacao_2011_023"

    Private Sub Actualizacao_2011_023()
      ' No backfill follows, so existing Configuracao rows keep SenhasMarcadas NULL.
      If Not VerificaExisteCampoTabela("Configuracao", "SenhasMarcadas") Then
        ExecuteSQL(SubsonicHelper.ConnStrings.SubsonicHelper.ProjectosFSE, "ALTER TABLE Configuracao ADD SenhasMarcadas BIT NULL")
      End If
    End Sub


#End Region

#Region "Actualizacao 2011_25"
    Private Sub Actualizacao_2011_25()
      If Not VerificaExisteCampoTabela("Fornecedor", "NIF") Then
        ExecuteSQL(SubsonicHelper.ConnStrings.SubsonicHelper.ProjectosFSE, "ALTER TABLE Fornecedor ADD NIF VARCHAR(20) NULL")
      End If
      ' Runs on every call, whatever the NIF check above found.
      CriaTabela("TabelaEscalaoPreco")

    End Sub


#End Region

#Region "Actualizacao 11/12/2"
    Private Sub Actualizacao_2011_12_2()
      If Not VerificaExisteCampoTabela("Formando", "Fk_SituacaoMatricula") Then
        ExecuteSQL(SubsonicHelper.ConnStrings.SubsonicHelper.ProjectosFSE, "ALTER TABLE Formando ADD Fk_SituacaoMatricula INT NULL")
      End If
    End Sub

#End Region

#Region "Actualizacao 2012_03_10"


    Private Sub Actualizacao_2012_03_10()
      ' Only LEGeral is checked; LEGeral and LEEspecifica are added in one batch.
      If VerificaExisteCampoTabela("DisciplinaDaAccao", "LEGeral") Then Exit Sub
      Dim stSql As String
        stSql = "ALTER TABLE DisciplinaDaAccao ADD LEGeral BIT NULL; " & _
              "ALTER TABLE DisciplinaDaAccao ADD LEEspecifica BIT NULL;"
        ExecuteSQL(SubsonicHelper.ConnStrings.SubsonicHelper.ProjectosFSE, stSql)

        ' A second batch for the same reason as in 2011_016. Setting every row to 0 leaves no
        ' NULLs in rows that existed before the step.
        stSql = "UPDATE DisciplinaDaAccao SET LEGeral = 0; " & _
    "UPDATE DisciplinaDaAccao SET LEEspecifica = 0; "
        ExecuteSQL(SubsonicHelper.ConnStrings.SubsonicHelper.ProjectosFSE, stSql)


    End Sub


#End Region

#Region "Actualizacao 2012_05_3"
    Private Sub Actualizacao_2012_05_3()
      CriaTabela("TabelaDeImportacaoDados")


    End Sub

#End Region

#Region "Actualizacao 2012_06_18"
    Private Sub Actualizacao_2012_06_18()
      If VerificaExisteCampoTabela("Configuracao", "UsaContabPessoal") Then Exit Sub

      Dim stSQL As String = "ALTER TABLE Configuracao ADD UsaContabPessoal BIT NULL; "
      ExecuteSQL(SubsonicHelper.ConnStrings.SubsonicHelper.ProjectosFSE, stSQL)

      ' Existing rows get 0. The UPDATE is in its own batch so the new column exists when it
      ' compiles.
      stSQL = "UPDATE Configuracao SET UsaContabPessoal = 0; "
      ExecuteSQL(SubsonicHelper.ConnStrings.SubsonicHelper.ProjectosFSE, stSQL)
    End Sub

#End Region

#Region "Actualizacao 2012_06_25"
    Private Sub Actualizacao_2012_06_25()
      If VerificaExisteCampoTabela("Configuracao", "JaImportouGestContEscContab") Then Exit Sub

      Dim stSQL As String = "ALTER TABLE Configuracao ADD JaImportouGestContEscContab BIT NULL; "
      ExecuteSQL(SubsonicHelper.ConnStrings.SubsonicHelper.ProjectosFSE, stSQL)


      ' Same two-batch pattern: the column is added first, then every existing row starts at 0.
      stSQL = "UPDATE Configuracao SET JaImportouGestContEscContab = 0"
      ExecuteSQL(SubsonicHelper.ConnStrings.SubsonicHelper.ProjectosFSE, stSQL)

    End Sub

#End Region

#Region "Actualizacao_2012_08_09"
    ''' <summary>
    ''' Takes a one-time copy of pk_documento and fk_rdf for documents whose MEFF Designacao ends in
    ''' 2010 or 2011, then clears FK_RDF on those documents. SELECT INTO runs only while
    ''' BackupDocumentoGestContEsc is absent, so the copy keeps the values from before the first
    ''' update and later calls never overwrite it.
    ''' </summary>
    Private Sub Actualiza_2012_08_09()
      If Not VerificaExisteTabela("BackupDocumentoGestContEsc") Then
        ExecuteSQL(SubsonicHelper.ConnStrings.SubsonicHelper.ProjectosFSE, "select pk_documento, fk_rdf into BackupDocumentoGestContEsc from Documento join MEFF on Fk_MEFF = Pk_MEFF where Designacao like '%2010' or Designacao like '%2011'")
      End If
      ' The UPDATE has no guard and runs on every call, and rows already at 0 stay 0. LIKE '%2010'
      ' matches text ending in 2010, so "MEFF 2010" matches and "2010 MEFF" does not.
      ExecuteSQL(SubsonicHelper.ConnStrings.SubsonicHelper.ProjectosFSE, "update Documento set FK_RDF = 0 where Pk_Documento in (select Pk_Documento from Documento join MEFF on Fk_MEFF = Pk_MEFF where Designacao like '%2010' or Designacao like '%2011')")
    End Sub

#End Region

  End Class
End Namespace
