' These private steps bring the ProjectosFSE database schema and reference data forward, one step
' per method, inside the partial ActualizacoesService class that inherits SubSonicService. Most
' steps first ask VerificaExisteCampoTabela or VerificaExisteTabela whether a marker column or
' table exists, and make their changes only when it is missing, so running a step again does
' nothing. Others run fixed UPDATE statements every time; these only write constant values, so
' repeating them gives the same result. Statements go through ExecuteSQL with
' ConnStrings.ProjectosFSE, or through SQL.X and SQL.Q with DbLigFSE or BD.PROJECTSFSE. A helper
' at the end reads a whole file into a byte array.
Imports System.Data
Imports System.Data.SqlClient
Imports System.Data.SqlDbType
Imports System.Xml.Serialization
Imports System.IO
Imports System.Net.Mail
Imports System.Configuration.ConfigurationManager
Imports System.ServiceModel
Imports System.ServiceModel.Description
Imports SubSonic
Imports ProjectosFSE.DAL
Imports MilaLia.Core
Imports MilaLia.Core.Extensions
Imports MilaLia.Core.Extensions.Data
Imports MilaLia.Core.Extensions.Collections
Imports MilaLia.Core.Extensions.Enum_Extensions

Namespace DAL

    Partial Public Class ActualizacoesService
        Inherits SubSonicService


        ''' <summary>
        ''' Adds the nullable FK_MEFF column to DocumentoImputacao, fills its NULLs with 0, then
        ''' creates the _NomeBdFsEuropeu table through CriaTabela.
        ''' </summary>
        Private Sub Actualiza_2012_10_01()

            If Not VerificaExisteCampoTabela("DocumentoImputacao", "FK_MEFF") Then
                ExecuteSQL(ConnStrings.ProjectosFSE, "ALTER TABLE DocumentoImputacao ADD FK_MEFF INT NULL; ")

            End If

            ' This check is separate from the first one rather than an Else branch. So the
            ' NULL-to-0 backfill runs on every call, including when the column already existed but
            ' still had NULL rows.
            If VerificaExisteCampoTabela("DocumentoImputacao", "FK_MEFF") Then
                ExecuteSQL(ConnStrings.ProjectosFSE, "UPDATE DocumentoImputacao SET FK_MEFF = 0 WHERE FK_MEFF IS NULL")
            End If

            ' Na tabela configuração adicionar nome BD do FSEuropeu
            CriaTabela("_NomeBdFsEuropeu")


        End Sub

        ''' <summary>
        ''' Creates the two salary tables and adds two integer columns. The Projecto column is given
        ''' a starting value only on the run that adds it.
        ''' </summary>
        Private Sub Actualiza_2012_11_28()

            ' Vencimentos
            CriaTabela("VencimentosFormador")
            CriaTabela("DocumentosVencimentosFormador")

            If Not VerificaExisteCampoTabela("Formando", "ContribuicaoSegSocial") Then
                ExecuteSQL(ConnStrings.ProjectosFSE, "ALTER TABLE Formando ADD ContribuicaoSegSocial INT NULL; ")
            End If

            If Not VerificaExisteCampoTabela("Projecto", "NumeroMesesParaVencimento") Then
                ExecuteSQL(ConnStrings.ProjectosFSE, "ALTER TABLE Projecto ADD NumeroMesesParaVencimento INT NULL; ")
                ' This UPDATE has no WHERE, so every existing Projecto row gets 14. It sits inside
                ' the guard so that values users change later are not reset. Moved outside the
                ' guard, it would overwrite them on every run.
                ExecuteSQL(ConnStrings.ProjectosFSE, "UPDATE Projecto SET NumeroMesesParaVencimento = 14; ")
            End If

        End Sub

        ''' <summary>
        ''' Only creates the ValoresMEFF table through CriaTabela.
        ''' </summary>
        Private Sub Actualiza_2012_12_3()

            ' M.E.F.F
            CriaTabela("ValoresMEFF")

        End Sub

        ''' <summary>
        ''' Changes five hour and day-count columns to FLOAT. No existence guard appears in this
        ''' method, so every call repeats the type change.
        ''' </summary>
        Private Sub Actualiza_2013_03_27()

            'Alterar tamanho dos campos para aceitar decimais
            AlterarTamanhoCampoNaTabela("DocumentosVencimentosFormador", "HorasSemanais", "FLOAT")
            AlterarTamanhoCampoNaTabela("DocumentosVencimentosFormador", "HorasLectivas", "FLOAT")
            AlterarTamanhoCampoNaTabela("DocumentosVencimentosFormador", "HorasNaoLectivas", "FLOAT")
            AlterarTamanhoCampoNaTabela("DocumentosVencimentosFormador", "TotalHoras", "FLOAT")
            AlterarTamanhoCampoNaTabela("DocumentosVencimentosFormador", "NDiasRefeicao", "FLOAT")

        End Sub

        ''' <summary>
        ''' The type text passed to AlterarTamanhoCampoNaTabela includes nullability, for example
        ''' "BIT NULL". Each Formador column therefore ends up both retyped and nullable.
        ''' </summary>
        Private Sub Actualiza_2013_04_03()

            'Formador
            AlterarTamanhoCampoNaTabela("Formador", "Independente", "BIT NULL")
            AlterarTamanhoCampoNaTabela("Formador", "NumeroCAP", "VARCHAR(500) NULL")
            AlterarTamanhoCampoNaTabela("Formador", "ValidadeCAP", "VARCHAR(500) NULL")
            AlterarTamanhoCampoNaTabela("Formador", "Morada", "VARCHAR(500) NULL")
            AlterarTamanhoCampoNaTabela("Formador", "CodigoPostal", "VARCHAR(500) NULL")
            AlterarTamanhoCampoNaTabela("Formador", "Telefone", "VARCHAR(500) NULL")
            AlterarTamanhoCampoNaTabela("Formador", "Pais", "VARCHAR(500) NULL")
            AlterarTamanhoCampoNaTabela("Formador", "Email", "VARCHAR(500) NULL")

        End Sub

        Private Sub Actualiza_2013_05_06()

            ' Creates the D_Log table; this step does nothing else.
            CriaTabela("D_Log")

        End Sub

        Private Sub Actualiza_2014_01_13()

            ' Adds a nullable Email column to Formando only when it is absent; existing rows are
            ' left NULL.
            If Not VerificaExisteCampoTabela("Formando", "Email") Then
                ExecuteSQL(ConnStrings.ProjectosFSE, "ALTER TABLE Formando ADD Email VARCHAR(250) NULL; ")
            End If

        End Sub

        ''' <summary>
        ''' The column is new when the UPDATE runs, so the WHERE matches every Configuracao row.
        ''' Each row starts with SincHorasNaoLectivas = 0 instead of NULL.
        ''' </summary>
        Private Sub Actualiza_2014_05_21()

            ' Configurações
            If Not VerificaExisteCampoTabela("Configuracao", "SincHorasNaoLectivas") Then
                ExecuteSQL(ConnStrings.ProjectosFSE, "ALTER TABLE Configuracao ADD SincHorasNaoLectivas BIT NULL; ")
                ExecuteSQL(ConnStrings.ProjectosFSE, "UPDATE Configuracao SET SincHorasNaoLectivas = 0 WHERE SincHorasNaoLectivas IS NULL;")
            End If

        End Sub

        Private Sub Actualiza_2014_05_29()

            ' Delegates the whole step to CriaTabelaImagens.
            CriaTabelaImagens()

        End Sub

        ''' <summary>
        ''' Reassigns Formador.Fk_Professor from a deleted professor to its replacement. The lookup
        ''' reads the SubSonicProvider default connection, and the updates go to ProjectosFSE. A
        ''' Formador row is remapped only when both its Fk_Professor and its nif match a row there.
        ''' </summary>
        Private Sub Actualiza_2014_09_23()
            ' Any exception from the lookup or the update batch is rethrown, so a failure ends
            ' this step with the error reaching the caller.
            Try
                ' Builds the lookup once: each row pairs a replacement FK_Professor with the
                ' deleted key FK_Professor_Deleted and the NumeroContribuinte from P_Professor.
                ' Rows without a deleted key are filtered out.
                Dim dt As DataTable = SQL.Q(DataService.GetInstance("SubSonicProvider").DefaultConnectionString, "select distinct FK_Professor, FK_Professor_Deleted, NumeroContribuinte from M_ProfessorTurno join P_Professor on FK_Professor_Deleted = PK_Professor where FK_Professor_Deleted is not null")
                Dim commands As New List(Of String)
                ' Every Formador row is tested against the in-memory lookup, so each row costs no
                ' extra database round trip.
                For Each dr As DataRow In SQL.Q(ConnStrings.ProjectosFSE, "SELECT Pk_Formador, Fk_Professor, nif FROM Formador").Rows
                    Dim pkFormador = dr.Try("Pk_Formador", 0)
                    Dim prof = dr.Try("Fk_Professor", 0)
                    Dim nif = dr.Try("nif", 0)
                    ' The DataTable.Select filter is built by string concatenation, with both
                    ' values unquoted. For example, prof 40 and nif 500 give "FK_Professor_Deleted
                    ' = 40 and NumeroContribuinte = 500".
                    Dim profs() = dt.Select("FK_Professor_Deleted = " & prof & " and NumeroContribuinte = " & nif)
                    ' A Formador with no matching deleted professor keeps its current Fk_Professor
                    ' and adds no command.
                    If profs.Length = 0 Then
                        Continue For
                    End If
                    ' When several lookup rows match, only the first one's FK_Professor is used.
                    ' It is read as a String and placed directly into the SQL text.
                    Dim pkProfNovo As String = profs(0).Try("FK_Professor")
                    ' Continuing the example, if Pk_Formador is 12 and the match has FK_Professor
                    ' 77, the command is "update formador set fk_professor = 77 where
                    ' Pk_Formador=12".
                    commands.Add("update formador set fk_professor = " & pkProfNovo & " where Pk_Formador=" & pkFormador)
                Next
                ' All updates are joined with ";" and sent in a single SQL.X batch rather than one
                ' call per row.
                Dim cs = String.Join(";", commands)
                SQL.X(ConnStrings.ProjectosFSE, cs, SQL.EmptyParam)
            Catch ex As Exception
                Throw

            End Try
        End Sub

        ''' <summary>
        ''' Adds two Projecto rate columns. Only TaxaEscalaoA is checked, on the assumption that
        ''' both columns are always added together.
        ''' </summary>
        Private Sub Actualiza_2014_12_04()
            Dim check = VerificaExisteCampoTabela("Projecto", "TaxaEscalaoA")
            If check = False Then 'primeira vez
                Dim str As String = ""
                str += "alter table Projecto add TaxaEscalaoA float;"
                str += "alter table Projecto add TaxaEscalaoB float;"
                ExecuteSQL(ConnStrings.ProjectosFSE, str)

                ' The UPDATE is sent as a separate batch after the ALTERs. SQL Server rejects a
                ' batch that refers to columns added earlier in that same batch. On this first
                ' run, every Projecto row gets TaxaEscalaoA = 163 and TaxaEscalaoB = 81.50.
                str = "update projecto set taxaescalaoa = 163; update projecto set taxaescalaob = 81.50"
                ExecuteSQL(ConnStrings.ProjectosFSE, str)
            End If
        End Sub

        ''' <summary>
        ''' Adds the bit column with no default, so existing Configuracao rows keep NULL in
        ''' IncluirFaltasRecuperadas.
        ''' </summary>
        Private Sub Actualiza_2015_05_05()
            Dim check = VerificaExisteCampoTabela("Configuracao", "IncluirFaltasRecuperadas")
            If check = False Then
                Dim str As String = ""
                str += "alter table Configuracao add IncluirFaltasRecuperadas bit;"
                ExecuteSQL(ConnStrings.ProjectosFSE, str)
            End If
        End Sub

        ''' <summary>
        ''' Adds NovaMedida2016 to Medida, sets its values and inserts one new Medida row. All of
        ''' this happens only on the run that creates the column, so the insert is never duplicated.
        ''' </summary>
        Private Sub Actualiza_2015_12_21()
            Dim check = VerificaExisteCampoTabela("Medida", "NovaMedida2016")
            If check = False Then
                Dim str As String = ""
                str = "alter table Medida add NovaMedida2016 varchar(50);"
                ExecuteSQL(ConnStrings.ProjectosFSE, str)
                ' Blank-filling before the mapping means every row other than codigo '1.2' ends up
                ' with '' rather than NULL. The mapping then overwrites only the '1.2' rows with
                ' '1.6'.
                str = "update Medida set NovaMedida2016 = '' where NovaMedida2016 is null"
                ExecuteSQL(ConnStrings.ProjectosFSE, str)
                str = "update Medida set NovaMedida2016 = '1.6' where codigo = '1.2'"
                ExecuteSQL(ConnStrings.ProjectosFSE, str)
                ' The new "Vocacional" row gets an empty codigo and an empty NovaMedida2016, so
                ' the '1.2' mapping above does not touch it.
                str = "insert into Medida (designacao, abreviatura, codigo, NovaMedida2016) values ('Vocacional', 'VOC', '', '')"
                ExecuteSQL(ConnStrings.ProjectosFSE, str)
            End If

            ' This check is independent of the Medida one, so NumPOCH is added even when
            ' NovaMedida2016 already existed.
            check = VerificaExisteCampoTabela("Projecto", "NumPOCH")
            If check = False Then
                Dim str As String = ""
                str = "alter table Projecto add NumPOCH varchar(150);"
                ExecuteSQL(ConnStrings.ProjectosFSE, str)
            End If
        End Sub

        ''' <summary>
        ''' Adds EnderecoSIGE to Configuracao; existing rows keep NULL.
        ''' </summary>
        Private Sub Actualiza_2016_1_21()
            Dim check = VerificaExisteCampoTabela("Configuracao", "EnderecoSIGE")
            If check = False Then
                Dim str = "alter table Configuracao add EnderecoSIGE varchar(1000);"
                ExecuteSQL(ConnStrings.ProjectosFSE, str)
            End If
        End Sub

        ''' <summary>
        ''' Adds NumMinParaCalculos. It is set to 50 in a separate batch, and only for rows still
        ''' NULL, which on this first run is every Projecto row.
        ''' </summary>
        Private Sub Actualiza_2016_2_8()
            Dim check = VerificaExisteCampoTabela("Projecto", "NumMinParaCalculos")
            If check = False Then
                Dim str = "alter table Projecto add NumMinParaCalculos float;"
                ExecuteSQL(ConnStrings.ProjectosFSE, str)
                str = "update Projecto set NumMinParaCalculos = 50 where NumMinParaCalculos is null;"
                ExecuteSQL(ConnStrings.ProjectosFSE, str)
            End If
        End Sub
        ''' <summary>
        ''' Runs through SQL.X on BD.PROJECTSFSE rather than ExecuteSQL. The new bit column gets no
        ''' backfill.
        ''' </summary>
        Private Sub Actualiza_2016_10_19()
            Dim check = VerificaExisteCampoTabela("Projecto", "ProjetoPT2020")
            If check = False Then
                Dim str = "alter table Projecto add ProjetoPT2020 bit null;"
                SQL.X(BD.PROJECTSFSE, str, SQL.EmptyParam)
            End If
        End Sub
        ''' <summary>
        ''' Adds NISS to Formando through DbLigFSE only when the column is missing.
        ''' </summary>
        Private Sub Actualiza_2017_02_02()
            If VerificaExisteCampoTabela("Formando", "NISS") = False Then
                SQL.X(DbLigFSE, "alter table Formando add NISS varchar(250) null;", SQL.EmptyParam)
            End If
        End Sub
        ''' <summary>
        ''' Renames the cost rubrics with primary keys 9 to 14 and runs on every call. It depends on
        ''' those fixed key values; rows with other keys are never renamed.
        ''' </summary>
        Private Sub Actualiza_2017_02_10()
            '31-1-2017 Comparticipação das verbas na Formação em Competências Transversais
            Dim str = "update rubricaestruturacustos set designacao = 'Internos permanentes de nível 1 a 4' where pk_rubricaestruturacustos =9 ;update rubricaestruturacustos set designacao = 'Internos permanentes de nível 5 a 8' where pk_rubricaestruturacustos =10 ;update rubricaestruturacustos set designacao = 'Internos eventuais de nível 1 a 4' where pk_rubricaestruturacustos =11 ;update rubricaestruturacustos set designacao = 'Internos eventuais de nível 5 a 8' where pk_rubricaestruturacustos =12 ;update rubricaestruturacustos set designacao = 'Externos de nível 1 a 4' where pk_rubricaestruturacustos =13 ;update rubricaestruturacustos set designacao = 'Externos de nível 5 a 8' where pk_rubricaestruturacustos =14 ;"
            SQL.X(DbLigFSE, str, SQL.EmptyParam)
        End Sub
        ''' <summary>
        ''' Adds Ano and fills it from the start year of the related project. A project with
        ''' DataInicio in 2016 gives its rows Ano = 2016.
        ''' </summary>
        Private Sub Actualiza_2017_02_28()
            If Not VerificaExisteCampoTabela("ResumoMontantesRubrica", "Ano") Then
                SQL.X(DbLigFSE, "alter table ResumoMontantesRubrica add Ano int null;", SQL.EmptyParam)
                ' The inner join leaves NULL in Ano for any ResumoMontantesRubrica row whose
                ' Fk_Projecto has no matching Projecto.
                SQL.X(DbLigFSE, "update ResumoMontantesRubrica set Ano = year(datainicio) from ResumoMontantesRubrica join Projecto on Fk_Projecto = Pk_Projecto where ano is null", SQL.EmptyParam)
            End If
        End Sub
        ''' <summary>
        ''' Sets CodigoFSE by exact Designacao text in one batch. A nationality spelled differently
        ''' in the table, such as with other accents, matches nothing and is skipped without an
        ''' error.
        ''' </summary>
        Private Sub Actualiza_2017_06_06()
            'Atualização da nacionalidade
            Dim str = "update Nacionalidade set CodigoFSE = 73 where Designacao = 'França'; update Nacionalidade set CodigoFSE = 93 where Designacao = 'Holanda'; update Nacionalidade set CodigoFSE = 4 where Designacao = 'Alemanha'; update Nacionalidade set CodigoFSE = 131 where Designacao = 'Itália'; update Nacionalidade set CodigoFSE = 79 where Designacao = 'Reino Unido'; update Nacionalidade set CodigoFSE = 128 where Designacao = 'Irlanda'; update Nacionalidade set CodigoFSE = 55 where Designacao = 'Dinamarca'; update Nacionalidade set CodigoFSE = 81 where Designacao = 'Grécia'; update Nacionalidade set CodigoFSE = 191 where Designacao = 'Portugal'; update Nacionalidade set CodigoFSE = 65 where Designacao = 'Espanha'; update Nacionalidade set CodigoFSE = 24 where Designacao = 'Bélgica'; update Nacionalidade set CodigoFSE = 148 where Designacao = 'Luxemburgo'; update Nacionalidade set CodigoFSE = 219 where Designacao = 'Suécia'; update Nacionalidade set CodigoFSE = 72 where Designacao = 'Finlândia'; update Nacionalidade set CodigoFSE = 17 where Designacao = 'Áustria'; update Nacionalidade set CodigoFSE = 220 where Designacao = 'Suíça'; update Nacionalidade set CodigoFSE = 156 where Designacao = 'Malta'; update Nacionalidade set CodigoFSE = 235 where Designacao = 'Turquia'; update Nacionalidade set CodigoFSE = 67 where Designacao = 'Estónia'; update Nacionalidade set CodigoFSE = 147 where Designacao = 'Lituânia'; update Nacionalidade set CodigoFSE = 189 where Designacao = 'Polónia'; update Nacionalidade set CodigoFSE = 196 where Designacao = 'República Checa'; update Nacionalidade set CodigoFSE = 63 where Designacao = 'Eslováquia'; update Nacionalidade set CodigoFSE = 96 where Designacao = 'Hungria'; update Nacionalidade set CodigoFSE = 197 where Designacao = 'Roménia'; update Nacionalidade set CodigoFSE = 33 where Designacao = 'Bulgária'; update Nacionalidade set CodigoFSE = 69 where Designacao = 'Rússia'; update Nacionalidade set CodigoFSE = 64 where Designacao = 'Eslovénia'; update Nacionalidade set CodigoFSE = 212 where Designacao = 'União da Sérvia e do Montenegro'; update Nacionalidade set CodigoFSE = 157 where Designacao = 'Marrocos'; update Nacionalidade set CodigoFSE = 233 where Designacao = 'Tunísia'; update Nacionalidade set CodigoFSE = 58 where Designacao = 'Egipto'; update Nacionalidade set CodigoFSE = 37 where Designacao = 'Cabo Verde'; update Nacionalidade set CodigoFSE = 91 where Designacao = 'Guiné-Bissau'; update Nacionalidade set CodigoFSE = 176 where Designacao = 'Nigéria'; update Nacionalidade set CodigoFSE = 209 where Designacao = 'São Tomé e Príncipe'; update Nacionalidade set CodigoFSE = 6 where Designacao = 'Angola'; update Nacionalidade set CodigoFSE = 164 where Designacao = 'Moçambique'; update Nacionalidade set CodigoFSE = 2 where Designacao = 'África do Sul'; update Nacionalidade set CodigoFSE = 66 where Designacao = 'Estados Unidos da América'; update Nacionalidade set CodigoFSE = 40 where Designacao = 'Canadá'; update Nacionalidade set CodigoFSE = 162 where Designacao = 'México'; update Nacionalidade set CodigoFSE = 54 where Designacao = 'Cuba'; update Nacionalidade set CodigoFSE = 47 where Designacao = 'Colômbia'; update Nacionalidade set CodigoFSE = 243 where Designacao = 'Venezuela'; update Nacionalidade set CodigoFSE = 187 where Designacao = 'Perú'; update Nacionalidade set CodigoFSE = 31 where Designacao = 'Brasil'; update Nacionalidade set CodigoFSE = 239 where Designacao = 'Uruguai'; update Nacionalidade set CodigoFSE = 45 where Designacao = 'Chipre'; update Nacionalidade set CodigoFSE = 127 where Designacao = 'Iraque'; update Nacionalidade set CodigoFSE = 126 where Designacao = 'Irão'; update Nacionalidade set CodigoFSE = 185 where Designacao = 'Paquistão'; update Nacionalidade set CodigoFSE = 124 where Designacao = 'Índia'; update Nacionalidade set CodigoFSE = 223 where Designacao = 'Tailândia'; update Nacionalidade set CodigoFSE = 44 where Designacao = 'China'; update Nacionalidade set CodigoFSE = 50 where Designacao = 'Coreia do Sul'; update Nacionalidade set CodigoFSE = 133 where Designacao = 'Japão'; update Nacionalidade set CodigoFSE = 16 where Designacao = 'Austrália'"
            SQL.X(DbLigFSE, str, SQL.EmptyParam)


            'Atualização da situação de emprego
            str = "update SituacaoEmprego set CodigoFSE = 1 where Designacao = 'Empregados por conta de outrém - Internos'; update SituacaoEmprego set CodigoFSE = 2 where Designacao = 'Empregados por conta de outrém - Externos'; update SituacaoEmprego set CodigoFSE = 3 where Designacao = 'Empregados por conta própria'; update SituacaoEmprego set CodigoFSE = 5 where Designacao = 'Desempregados à procura do 1º emprego'; update SituacaoEmprego set CodigoFSE = 6 where Designacao = 'Desempregados à procura de novo emprego - DLD'; update SituacaoEmprego set CodigoFSE = 7 where Designacao = 'Desempregados à procura de novo emprego - Não DLD'; update SituacaoEmprego set CodigoFSE = 8 where Designacao = 'Inactivos - A frequentarem acções de educação ou formação'; update SituacaoEmprego set CodigoFSE = 9 where Designacao = 'Inactivos - Outros'"
            ' Employment situations are matched the same way, by exact Designacao. The codes set
            ' here are 1–3 and 5–9; no row is given code 4 by this step.
            SQL.X(DbLigFSE, str, SQL.EmptyParam)
        End Sub

        ''' <summary>
        ''' Creates BancoDeHoras through CriaTabela, then adds TaxaEscalaoC under its own guard, so
        ''' one part can run without the other.
        ''' </summary>
        Private Sub Actualiza_2018_03_08()
            CriaTabela("BancoDeHoras")
            If Not VerificaExisteCampoTabela("Projecto", "TaxaEscalaoC") Then
                ExecuteSQL(ConnStrings.ProjectosFSE, "ALTER TABLE Projecto ADD TaxaEscalaoC FLOAT NULL; ")
            End If

        End Sub

        ''' <summary>
        ''' The guard checks only FormadorEmAccao.HorasSala4Semestre, yet the block adds eight
        ''' columns across three tables. It treats the presence of that single column as proof that
        ''' all eight exist.
        ''' </summary>
        Private Sub Actualiza_2018_06_04()
            Dim check = VerificaExisteCampoTabela("FormadorEmAccao", "HorasSala4Semestre")
            If check = False Then
                'FormadorEmAccao
                SQL.X(DbLigFSE, "alter table FormadorEmAccao add HorasSala4Semestre float null;", SQL.EmptyParam)
                SQL.X(DbLigFSE, "alter table FormadorEmAccao add HorasFCT4Semestre float null;", SQL.EmptyParam)
                'FormandoEmAccao
                SQL.X(DbLigFSE, "alter table FormandoEmAccao add HorasSala4Semestre float null;", SQL.EmptyParam)
                SQL.X(DbLigFSE, "alter table FormandoEmAccao add HorasFCT4Semestre float null;", SQL.EmptyParam)
                SQL.X(DbLigFSE, "alter table FormandoEmAccao add DiasSala4Semestre float null;", SQL.EmptyParam)
                SQL.X(DbLigFSE, "alter table FormandoEmAccao add DiasFCT4Semestre float null;", SQL.EmptyParam)
                'DisciplinaDaAccao
                SQL.X(DbLigFSE, "alter table DisciplinaDaAccao add Normal4Semestre float null;", SQL.EmptyParam)
                SQL.X(DbLigFSE, "alter table DisciplinaDaAccao add Desdobrado4Semestre float null;", SQL.EmptyParam)
            End If

        End Sub

        ''' <summary>
        ''' Renames two cost rubrics by matching their old text. It runs every time, but after the
        ''' first rename the WHERE clauses match nothing. Actualiza_2021_04_23 changes these same
        ''' two designations back.
        ''' </summary>
        Private Sub Actualiza_2019_05_20()
            Dim str = "update RubricaEstruturaCustos set Designacao = 'Encargos com a alimentação' where Designacao = 'Encargos com alimentação';"
            SQL.X(DbLigFSE, str, SQL.EmptyParam)

            str = "update RubricaEstruturaCustos set Designacao = 'Encargos directos com preparação, desenvolvimento, acompanhamento e avaliação' where Designacao = 'Encargos directos com a preparação, desenvolvimento, acompanhamento e avaliação';"
            SQL.X(DbLigFSE, str, SQL.EmptyParam)
        End Sub
        ''' <summary>
        ''' Keeps exactly one RubricaEstruturaCustos row with Rubrica '9': it inserts one when none
        ''' exists and deletes the extras when there are several.
        ''' </summary>
        Private Sub Actualiza_2019_08_27()
            Dim dt As DataTable = SQL.Q(DbLigFSE, "select * from RubricaEstruturaCustos where [Rubrica] = '9'", SQL.EmptyParam)
            If dt.Rows.Count = 0 Then
                SQL.X(DbLigFSE, "insert into RubricaEstruturaCustos ([Rubrica],[Designacao]) values ('9', 'Custos Operacionais de Funcionamento')", SQL.EmptyParam)
            Else
                ' Collects the distinct primary keys of the '9' rows for the duplicate check
                ' below.
                Dim pksRubrica9 As List(Of Integer) = dt.Distinct(Of Integer)(RubricaEstruturaCustos.Columns.Pk_RubricaEstruturaCustos)
                If pksRubrica9.Count > 1 Then
                    ' Keeps the first key in the list and deletes the rest through the IN list
                    ' built by ToCsv. For example, keys 31, 45 and 60 lead to "delete ... in
                    ' (45,60)", and 31 survives.
                    pksRubrica9.Remove(pksRubrica9.First)
                    SQL.Q(DbLigFSE, "delete from RubricaEstruturaCustos where Pk_RubricaEstruturaCustos in (" & pksRubrica9.ToCsv & ")")
                End If
            End If
        End Sub

        ''' <summary>
        ''' The guard is on the DocumentoFormandoOutro table. So the Formando and Configuracao
        ''' columns below are added only on the run that creates that table.
        ''' </summary>
        Private Sub Actualiza_2021_04_09()

            If Not VerificaExisteTabela("DocumentoFormandoOutro") Then
                SQL.X(DbLigFSE, "CREATE TABLE [dbo].[DocumentoFormandoOutro]([Pk_DocumentoFormandoOutro] [int] IDENTITY(1,1) NOT NULL,[Fk_Formando] [int] NOT NULL,[Fk_Documento] [int] NOT NULL,[Especie] [bit] NULL,[DataInicio] [nvarchar](50) NULL,[DataFim] [nvarchar](50) NULL,[Total] [float] NULL,CONSTRAINT [Pk_DocumentoFormandoOutro] PRIMARY KEY CLUSTERED ([Pk_DocumentoFormandoOutro] ASC)WITH (PAD_INDEX = OFF, STATISTICS_NORECOMPUTE = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS = ON, ALLOW_PAGE_LOCKS = ON) ON [PRIMARY]) ON [PRIMARY];", SQL.EmptyParam)

                SQL.X(DbLigFSE, "alter table Formando add DataMatricula datetime null;", SQL.EmptyParam)
                SQL.X(DbLigFSE, "alter table Configuracao add IncluirSumariosFCT bit null;", SQL.EmptyParam)
                SQL.X(DbLigFSE, "alter table Configuracao add RecuperacaoPelaDataDaFalta bit null;", SQL.EmptyParam)
                ' Right after the column is added, every Configuracao row gets
                ' RecuperacaoPelaDataDaFalta = 1, so the option starts switched on.
                SQL.X(DbLigFSE, "update Configuracao set RecuperacaoPelaDataDaFalta = 1;", SQL.EmptyParam)
            End If
        End Sub

        ''' <summary>
        ''' Renames the situations with CodigoFSE 1 and 2 on every call; the result is the same each
        ''' time.
        ''' </summary>
        Private Sub Actualiza_2021_04_22()
            SQL.X(DbLigFSE, "update SituacaoFormando set Designacao = 'Selecionado' where CodigoFSE = 1;", SQL.EmptyParam)
            SQL.X(DbLigFSE, "update SituacaoFormando set Designacao = 'Em Formação' where CodigoFSE = 2;", SQL.EmptyParam)
        End Sub

        ''' <summary>
        ''' Besides adding MEFF.Submetido, puts back the two rubric designations that
        ''' Actualiza_2019_05_20 changed. The restore happens only on the run that first adds
        ''' Submetido.
        ''' </summary>
        Private Sub Actualiza_2021_04_23()
            If Not VerificaExisteCampoTabela("MEFF", "Submetido") Then
                SQL.X(DbLigFSE, "alter table MEFF add Submetido bit null;", SQL.EmptyParam)
                SQL.X(DbLigFSE, "update RubricaEstruturaCustos set Designacao = 'Encargos com alimentação' where Designacao = 'Encargos com a alimentação';", SQL.EmptyParam)
                SQL.X(DbLigFSE, "update RubricaEstruturaCustos set Designacao = 'Encargos directos com a preparação, desenvolvimento, acompanhamento e avaliação' where Designacao = 'Encargos directos com preparação, desenvolvimento, acompanhamento e avaliação';", SQL.EmptyParam)
            End If
        End Sub

        ''' <summary>
        ''' One guard on formando.NumPessoasAgregado covers all eight new columns in Formando,
        ''' Configuracao and Accao. None of them gets a default value.
        ''' </summary>
        Private Sub Actualiza_2021_04_30()
            If Not VerificaExisteCampoTabela("formando", "NumPessoasAgregado") Then
                SQL.X(DbLigFSE, "alter table formando add NumPessoasAgregado int null;", SQL.EmptyParam)
                SQL.X(DbLigFSE, "alter table Configuracao add ConfigExportacao varchar(max) null;", SQL.EmptyParam)
                SQL.X(DbLigFSE, "alter table Configuracao add NumeroPessoasInativasAgregado bit null;", SQL.EmptyParam)

                SQL.X(DbLigFSE, "alter table Accao add Inicio datetime null;", SQL.EmptyParam)
                SQL.X(DbLigFSE, "alter table Accao add Fim datetime null;", SQL.EmptyParam)
                SQL.X(DbLigFSE, "alter table Accao add DataInicioCiclo datetime null;", SQL.EmptyParam)
                SQL.X(DbLigFSE, "alter table Accao add DataFimCiclo datetime null;", SQL.EmptyParam)
                SQL.X(DbLigFSE, "alter table Formando add DataSituacao datetime null;", SQL.EmptyParam)
            End If
        End Sub
        ''' <summary>
        ''' Creates the IAS table with an identity key and audit columns. The vbTab pieces only add
        ''' whitespace to the SQL text.
        ''' </summary>
        Private Sub Actualiza_2022_04_26()
            If Not VerificaExisteTabela("IAS") Then
                SQL.X(DbLigFSE, "CREATE TABLE [dbo].[IAS](" & vbTab & "[Pk_IAS] [int] IDENTITY(1,1) NOT NULL," & vbTab & "[Ano] [int] NULL," & vbTab & "[ValorIAS] [float] NULL," & vbTab & "[CreatedOn] [datetime] NULL," & vbTab & "[ModifiedOn] [datetime] NULL," & vbTab & "[CreatedBy] [varchar](250) NULL," & vbTab & "[ModifiedBy] [varchar](250) NULL, CONSTRAINT [PK_IAS] PRIMARY KEY CLUSTERED (" & vbTab & "[Pk_IAS] ASC)WITH (PAD_INDEX = OFF, STATISTICS_NORECOMPUTE = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS = ON, ALLOW_PAGE_LOCKS = ON) ON [PRIMARY]) ON [PRIMARY]", SQL.EmptyParam)


                ' Both seed rows are inserted inside the guard, so the years 2021 and 2022 are
                ' added only once, with CreatedBy and ModifiedBy set to 'Update'.
                SQL.X(DbLigFSE, "INSERT [dbo].[IAS] ([Ano], [ValorIAS], [CreatedOn], [ModifiedOn], [CreatedBy], [ModifiedBy]) VALUES (2021, 43.881, CAST(N'2022-04-26T01:00:00.000' AS DateTime), CAST(N'2022-04-26T01:00:00.000' AS DateTime), N'Update', N'Update')", SQL.EmptyParam)
                SQL.X(DbLigFSE, "INSERT [dbo].[IAS] ([Ano], [ValorIAS], [CreatedOn], [ModifiedOn], [CreatedBy], [ModifiedBy]) VALUES (2022, 44.320, CAST(N'2022-04-26T01:00:00.000' AS DateTime), CAST(N'2022-04-26T01:00:00.000' AS DateTime), N'Update', N'Update')", SQL.EmptyParam)

            End If
        End Sub
        ''' <summary>
        ''' Adds Value4Semanas as varchar(max) to formando only when it is missing.
        ''' </summary>
        Private Sub Actualiza_2023_03_29()
            If Not VerificaExisteCampoTabela("formando", "Value4Semanas") Then
                SQL.X(DbLigFSE, "alter table formando add Value4Semanas varchar(max) null;", SQL.EmptyParam)

            End If
        End Sub
        ''' <summary>
        ''' Only IBAN is checked, but six Configuracao columns are added together, each in its own
        ''' SQL.X call.
        ''' </summary>
        Private Sub Actualiza_2023_10_23()
            If Not VerificaExisteCampoTabela("Configuracao", "IBAN") Then
                SQL.X(DbLigFSE, "alter table Configuracao add IBAN varchar(1000) null;", SQL.EmptyParam)

                SQL.X(DbLigFSE, "alter table Configuracao add BICSWIFT varchar(1000) null;", SQL.EmptyParam)
                SQL.X(DbLigFSE, "alter table Configuracao add ReferenciaEscola varchar(1000) null;", SQL.EmptyParam)
                SQL.X(DbLigFSE, "alter table Configuracao add DataParaTransferencia datetime null;", SQL.EmptyParam)
                SQL.X(DbLigFSE, "alter table Configuracao add CodigoDGT varchar(1000) null;", SQL.EmptyParam)
                SQL.X(DbLigFSE, "alter table Configuracao add NumeroFicheiro varchar(1000) null;", SQL.EmptyParam)
            End If
        End Sub

        ''' <summary>
        ''' Reads the whole file at strFilePath into a byte array. A missing path makes the
        ''' FileStream constructor throw. A file longer than Int32.MaxValue bytes makes CInt
        ''' overflow.
        ''' </summary>
        Private Function CarregaImagemPeloPath(ByVal strFilePath As String) As Byte()

            Dim fStream As New FileStream _
            (strFilePath, FileMode.Open, FileAccess.Read)

            ' Create a file information object that's associated with the picture.
            Dim fInfo As New FileInfo(strFilePath)
            ' Create a variable to contain the 
            ' number of bytes in the file.
            Dim numBytes As Long = fInfo.Length
            ' Create a reader to open and read the image.
            Dim binReader As BinaryReader
            ' Create a byte array that is large enough
            ' to contain the data within the image file.
            Dim imageBytes(CInt(numBytes)) As Byte

            ' The array declared earlier is replaced by the array that ReadBytes returns, so the
            ' result's length is the number of bytes actually read. Closing fStream afterwards
            ' releases the file handle.
            binReader = New BinaryReader(fStream)
            imageBytes = binReader.ReadBytes(CInt(numBytes))
            fStream.Close()

            Return imageBytes
        End Function


    End Class


End Namespace
