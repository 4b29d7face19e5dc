' Copies school data into FSE project records. FazSincronizacaoMenosViagensBaseDados reads the
' turmas, teachers and enrolments chosen by DaDataSetDadosParaSincronizar. It creates or updates
' one Accao per turma with its Formador, Formando, link rows and DisciplinaDaAccao rows, deletes
' formadores whose teacher left the data, and returns the actions. SincronizaFormandos,
' SincronizaFormadores and SincronizaCaracterizacao take such a list of actions and write
' attendance and hour totals onto existing link rows, disciplines and actions. DaProfsInvalidos
' reports teachers of exported turmas lacking an ID number or NIF. The class keeps no fields: each
' method loads what it needs, and the main sync saves new records at once to get their keys and
' batches the rest at the end.
Imports SubSonic
Imports InovarDal
Imports InovarDal.DALIDENT
Imports InovarDal.DALMISI
Imports InovarDal.IdentOrmModel
Imports InovarDal.DataStructRegular
Imports InovarServices
Imports InovarServices.Semestres
Imports MilaLia.Core.Shared
Imports MilaLia.Core
Imports MilaLia.Core.Extensions.Data
Imports MilaLia.Core.Extensions.Collections
Imports InovarProfissionalDAL.DAL
Imports InovarProfissionalDAL.DALDTOs
Imports InovarProfissionalDAL
Imports ProjectosFSE.DAL
Imports ProjectosFSE.Dto

Public Class SincProfissionalService

    ''' <summary>
    ''' Returns one Portuguese message for each teacher of AnoLectivo turmas marked for FSE export
    ''' whose NumID or NumeroContribuinte is Nothing or empty. Teachers with both fields filled
    ''' produce no message, so an empty list means no gaps were found.
    ''' </summary>
    Public Function DaProfsInvalidos(ByVal AnoLectivo As Integer) As List(Of String)
        ' The SELECT is built through the DAL, and the joins and filters are appended as text. The
        ' left joins walk turma, oferta curricular, oferta turno and professor turno to reach the
        ' teacher ids.
        Dim query As String = InovarProfissionalDAL.DAL.DB.Select("DISTINCT M_ProfessorTurno.FK_Professor").From("M_Turma").BuildSqlStatement()
        query &= " LEFT OUTER JOIN M_OfertaCurricular ON FK_Turma = PK_Turma "
        query &= " LEFT OUTER JOIN M_OfertaTurno ON PK_OfertaCurricular = M_OfertaTurno.FK_OfertaCurricular "
        query &= " LEFT OUTER JOIN M_ProfessorTurno ON PK_OfertaTurno = M_ProfessorTurno.FK_OfertaTurno "
        query &= " WHERE " & Turma.Columns.AnoLectivo & " = " & AnoLectivo
        query &= " AND " & Turma.Columns.ExportarFSE & " <> 0 "
        Dim q As New QueryCommand(query, "SubSonicProvider")
        Dim ds As DataSet = DataService.GetDataSet(q)
        ' Teacher ids from the first result table feed one IN query, which loads all Professor
        ' records at once.
        Dim listaIds As List(Of Integer) = DataTables.Distinct(ds.Tables(0), "FK_Professor")
        Dim q3 As ProfessorCollection = New ProfessorCollection().Where(Professor.Columns.Pk_Professor, SubSonic.Comparison.In, listaIds).Load()
        Dim listaProfsInvalidos As List(Of String) = New List(Of String)()
        For Each p As Professor In q3
            Dim NumID As String = p.NumID
            Dim NumeroContribuinte As String = p.NumeroContribuinte
            Dim NumIDNuloVazio As Boolean = (NumID Is Nothing OrElse NumID = "")
            Dim NifNuloVazio As Boolean = (NumeroContribuinte Is Nothing OrElse NumeroContribuinte = "")
            If Not NumIDNuloVazio AndAlso Not NifNuloVazio Then
            Else
                ' Example: with both fields empty the message is "O professor 'X' não tem nº
                ' identificação e NIF preenchido."; with only the NIF empty it reads "O professor
                ' 'X' não tem NIF preenchido."
                listaProfsInvalidos.Add("O professor '" & p.Nome & "' não tem " & If(NumIDNuloVazio, "nº identificação", "") & If(NumIDNuloVazio AndAlso NifNuloVazio, " e ", "") & If(NifNuloVazio, "NIF", "") & " preenchido.")
            End If
        Next
        Return listaProfsInvalidos
    End Function

    ''' <summary>
    ''' Returns one row per combination of turma, teacher and enrolment line to synchronise, or
    ''' Nothing when there is nothing to select. With projetop2020 the turmas are chosen by course
    ''' offer number rather than by year, so later years of an offer started in AnoLectivo are
    ''' included.
    ''' </summary>
    Private Function DaDataSetDadosParaSincronizar(AnoLectivo As Integer, projetop2020 As Boolean) As DataTable
        ' AnoLectivo 2016 is served by a separate query, which ignores projetop2020.
        If AnoLectivo = 2016 Then
            Return DaDataSetDadosParaSincronizarMarteloPara2016(AnoLectivo)
        End If
        ' Reads the offer numbers of turmas with FK_Ano 14, the value the Select Case in
        ' FazSincronizacaoMenosViagensBaseDados labels "1(10)" and starts a cycle with. Example: a
        ' 2020 turma with FK_Ano 14 and offer 7 makes every turma with offer 7, whatever its year,
        ' eligible.
        Dim dt As DataTable = SQL.Q(AppItem.Idt, "select NumeroOfertaCurso from M_Turma where AnoLectivo = " & AnoLectivo & " and FK_Ano = 14")
        Dim ofertasjatratadas As List(Of Integer) = DataTables.Distinct(dt, "NumeroOfertaCurso")
        ' An empty offer list cannot go into the IN clause, so the project case returns Nothing.
        ' Without projetop2020 the list is not used and the year filter applies instead.
        If ofertasjatratadas.Count = 0 AndAlso projetop2020 Then
            Return Nothing
        End If
        ' Collects enrolments with at least one line in FK_SituacaoMatricula 6 within the same
        ' turma scope. The main query then excludes these enrolments entirely, not just their
        ' lines in situation 6.
        Dim lListaMatriculasjaSincronizadas As List(Of Integer) = DataTables.Distinct(SQL.Q(AppItem.Idt, "select distinct PK_Matricula from m_linhamatricula join m_ofertaturno on fk_ofertaturno =pk_ofertaturno join m_ofertacurricular on fk_ofertacurricular = pk_ofertacurricular join m_turma on fk_turma =pk_turma join m_matricula on fk_matricula = pk_matricula " & If(projetop2020, " WHERE " & Turma.Columns.NumeroOfertaCurso & " in (" & String.Join(", ", ofertasjatratadas) & ")", " WHERE " & Turma.Columns.AnoLectivo & " = " & AnoLectivo) & " and FK_SituacaoMatricula = 6"), "PK_Matricula")


        ' Left joins run from course through curriculum and offers to enrolment lines and teacher
        ' turnos. A turma therefore repeats once per teacher and enrolment line, and a row can
        ' carry no teacher. Expr1 carries the course name used for the action designation.
        Dim queryString As String = InovarProfissionalDAL.DAL.DB.Select("M_Turma.PK_Turma", "M_Turma.AnoLectivo", "M_Turma.Designacao", "M_Turma.FK_Ano", "M_ProfessorTurno.FK_Professor", "C_Curso.PK_Curso", "C_Curso.Nome AS Expr1", "M_Matricula.FK_Aluno", "M_Matricula.EscalaoAse", "M_Matricula.EscalaoAbonoFamilia", "M_Matricula.Pk_Matricula", "M_Matricula.DataMatricula").From("C_Curso").BuildSqlStatement()
        queryString &= " LEFT OUTER JOIN C_MatrizCurricular ON PK_Curso = C_MatrizCurricular.FK_Curso "
        queryString &= " LEFT OUTER JOIN C_DistribuicaoCurricular ON PK_MatrizCurricular = C_DistribuicaoCurricular.FK_MatrizCurricular "
        queryString &= " LEFT OUTER JOIN M_OfertaCurricular ON PK_DistribuicaoCurricular = M_OfertaCurricular.FK_DistribuicaoCurricular "
        queryString &= " LEFT OUTER JOIN M_OfertaTurno ON PK_OfertaCurricular = M_OfertaTurno.FK_OfertaCurricular "
        queryString &= " LEFT OUTER JOIN M_LinhaMatricula ON PK_OfertaTurno = M_LinhaMatricula.FK_OfertaTurno "
        queryString &= " LEFT OUTER JOIN M_ProfessorTurno ON PK_OfertaTurno = M_ProfessorTurno.FK_OfertaTurno "
        queryString &= " INNER JOIN M_Turma ON M_OfertaCurricular.FK_Turma = PK_Turma "
        queryString &= " LEFT OUTER JOIN  M_Matricula ON M_LinhaMatricula.FK_Matricula = PK_Matricula "
        If projetop2020 Then
            queryString &= " WHERE " & Turma.Columns.NumeroOfertaCurso & " in (" & String.Join(", ", ofertasjatratadas) & ")"
        Else
            queryString &= " WHERE " & Turma.Columns.AnoLectivo & " = " & AnoLectivo
        End If
        ' A NULL compared with <> 6 is not true in SQL, so this filter also drops rows that
        ' reached no enrolment line.
        queryString &= " AND " & LinhaMatricula.Columns.Fk_SituacaoMatricula & " <> 6"
        ' A row is kept only when both export flags are non-zero.
        queryString &= " AND " & Turma.Columns.ExportarFSE & " <> 0 "
        queryString &= " AND ExportarParaFSE <> 0"
        ' The NOT IN is added only when the list has items, so an empty list never produces an
        ' empty IN clause.
        If lListaMatriculasjaSincronizadas.Any Then
            queryString &= " AND M_Matricula.Pk_Matricula NOT IN (" & Lists.ToCsv(lListaMatriculasjaSincronizadas) & ")"
        End If
        Return SQL.Q(AppItem.Idt, queryString)
    End Function


    ''' <summary>
    ''' Variant for AnoLectivo 2016. It takes the offer numbers of every turma of that year, not
    ''' only FK_Ano 14 ones, and keeps turmas of that year or later. It selects no DataMatricula
    ''' column and excludes only lines in situation 6, not whole enrolments. It returns Nothing when
    ''' the year has no turmas.
    ''' </summary>
    Private Function DaDataSetDadosParaSincronizarMarteloPara2016(AnoLectivo As Integer) As DataTable
        Dim dt As DataTable = SQL.Q(AppItem.Idt, "select NumeroOfertaCurso from M_Turma where AnoLectivo = " & AnoLectivo)
        Dim ofertasjatratadas As List(Of Integer) = DataTables.Distinct(dt, "NumeroOfertaCurso")
        If ofertasjatratadas.Count = 0 Then
            Return Nothing
        End If
        Dim queryString As String = InovarProfissionalDAL.DAL.DB.Select("M_Turma.PK_Turma", "M_Turma.AnoLectivo", "M_Turma.Designacao", "M_Turma.FK_Ano", "M_ProfessorTurno.FK_Professor", "C_Curso.PK_Curso", "C_Curso.Nome AS Expr1", "M_Matricula.FK_Aluno", "M_Matricula.EscalaoAse", "M_Matricula.EscalaoAbonoFamilia", "M_Matricula.Pk_Matricula").From("C_Curso").BuildSqlStatement()
        queryString &= " LEFT OUTER JOIN C_MatrizCurricular ON PK_Curso = C_MatrizCurricular.FK_Curso "
        queryString &= " LEFT OUTER JOIN C_DistribuicaoCurricular ON PK_MatrizCurricular = C_DistribuicaoCurricular.FK_MatrizCurricular "
        queryString &= " LEFT OUTER JOIN M_OfertaCurricular ON PK_DistribuicaoCurricular = M_OfertaCurricular.FK_DistribuicaoCurricular "
        queryString &= " LEFT OUTER JOIN M_OfertaTurno ON PK_OfertaCurricular = M_OfertaTurno.FK_OfertaCurricular "
        queryString &= " LEFT OUTER JOIN M_LinhaMatricula ON PK_OfertaTurno = M_LinhaMatricula.FK_OfertaTurno "
        queryString &= " LEFT OUTER JOIN M_ProfessorTurno ON PK_OfertaTurno = M_ProfessorTurno.FK_OfertaTurno "
        queryString &= " INNER JOIN M_Turma ON M_OfertaCurricular.FK_Turma = PK_Turma "
        queryString &= " LEFT OUTER JOIN  M_Matricula ON M_LinhaMatricula.FK_Matricula = PK_Matricula "
        queryString &= " WHERE " & Turma.Columns.NumeroOfertaCurso & " in (" & String.Join(", ", ofertasjatratadas) & ")"
        queryString &= " AND " & LinhaMatricula.Columns.Fk_SituacaoMatricula & " <> 6"
        queryString &= " AND " & Turma.Columns.ExportarFSE & " <> 0 "
        queryString &= " AND ExportarParaFSE <> 0"
        ' Example: for 2016 with offers 3 and 4, only turmas of offer 3 or 4 whose AnoLectivo is
        ' 2016 or later are kept.
        queryString &= " AND AnoLectivo >= " & AnoLectivo
        Return SQL.Q(AppItem.Idt, queryString)
    End Function

    ''' <summary>
    ''' Cria as acções se ainda não existirem.
    ''' </summary>
    ''' <param name="AnoLectivo"></param>
    ''' <param name="ProjectoActivo"></param>
    ''' <returns>devolve a lista de todas as Accões</returns>
    Public Function FazSincronizacaoMenosViagensBaseDados(ByVal AnoLectivo As Integer, ByVal ProjectoActivo As Projecto, temContab As Boolean) As List(Of Accao)
        ' Rows of every eligible turma. Nothing means the project has no offer to sync, and an
        ' empty action list is returned with no further database work.
        Dim dsTurmas As DataTable = DaDataSetDadosParaSincronizar(AnoLectivo, ProjectoActivo.ProjetoPT2020)
        If dsTurmas Is Nothing Then
            Return New List(Of Accao)
        End If
        ' Outer-joined columns such as FK_Professor can be null. The loop below casts them
        ' directly to Integer and treats professor 0 as no teacher.
        DataTables.UnNullify(dsTurmas)
        'Listas de turmas, professores, matrículas e alunos
        Dim lTurmasId As List(Of Integer) = DataTables.Distinct(dsTurmas, Turma.Columns.Pk_Turma)
        Dim lProfsId As List(Of Integer) = DataTables.Distinct(dsTurmas, ProfessorTurno.Columns.Fk_Professor)
        Dim lMatriculasId As List(Of Integer) = DataTables.Distinct(dsTurmas, Matricula.Columns.Pk_Matricula)
        Dim lAlunosId As List(Of Integer) = DataTables.Distinct(dsTurmas, Matricula.Columns.Fk_Aluno)
        Dim DesignacaoTurmas As Dictionary(Of Integer, String) = New Dictionary(Of Integer, String)
        Dim Cursos As Dictionary(Of Integer, String) = New Dictionary(Of Integer, String)
        Dim DesignacoesEAnos As Dictionary(Of Integer, String) = New Dictionary(Of Integer, String)
        Dim DicFKAnos As Dictionary(Of Integer, Integer) = New Dictionary(Of Integer, Integer)
        ' Per-turma lookups filled from the rows, where later rows of the same turma overwrite
        ' earlier ones. Cursos keeps the course name up to the first "(", so "Técnico de
        ' Informática (Nível 4)" gives "Técnico de Informática " with its trailing space.
        For Each dr As DataRow In dsTurmas.Rows
            DesignacaoTurmas(dr.Try(Turma.Columns.Pk_Turma, 0)) = dr.Try(Turma.Columns.Designacao)
            ' DesignacoesEAnos holds the turma's AnoLectivo, later stored as Accao.Ano.
            DesignacoesEAnos(dr.Try(Turma.Columns.Pk_Turma, 0)) = dr.Try(Turma.Columns.AnoLectivo)
            Cursos(dr.Try(Turma.Columns.Pk_Turma, 0)) = Split(dr("Expr1"), "(")(0)
            DicFKAnos(dr.Try(Turma.Columns.Pk_Turma, 0)) = dr.Try(Turma.Columns.Fk_Ano, 0)
        Next

        Dim lProfessores As List(Of Professor) = New ProfessorCollection().Where(Professor.Columns.Pk_Professor, Comparison.In, lProfsId).Load.GetList
        ' Student identity data comes from the AppItem.Mis connection, not AppItem.Idt.
        ' DefaultIfEmpty(-1) turns an empty id list into "in (-1)", so the SQL stays valid.
        Dim dtMoradaIdent As DataTable = SQL.Q(AppItem.Mis, "select PK_IdentAluno, ID_Codigo_Postal, NumeroProcesso, NFiscal, NOME, ID_TipoDocIdent, OutroDocIdent, SEXO, ID_Nacionalidade, TELEFONE1, Telemovel, Nascimento, Residencia, SubsidioNumero, NElementosAgregado, Email, EmailInstitucional from I_IdentAluno where pk_identaluno in (" & String.Join(",", lAlunosId.DefaultIfEmpty(-1)) & ")")

        ' Gets a situation code per student from one query covering all students; the list
        ' overload of DaSituacaoAlunoProfissional does the mapping.
        Dim dicSituacaoAluno = DaSituacaoAlunoProfissional(lAlunosId, AnoLectivo)


        ' Postal code ids of students. Teacher ids are added below so that a single query loads
        ' every postal code needed.
        Dim listaFkCodigopostalInova As List(Of Integer) = DataTables.Distinct(Of Integer)(dtMoradaIdent, IdentAluno.Columns.Id_Codigo_Postal)
        Dim listaNIFformador = lProfessores.Distinct(Of String)(Professor.Columns.NumeroContribuinte).ToList()
        Dim dicMoradaAndCodPostId As Dictionary(Of String, String) = New Dictionary(Of String, String)()

        ' Teacher addresses are fetched only when temContab is set; otherwise the formadores'
        ' Morada and CodigoPostal are left as stored.
        If temContab Then
            dicMoradaAndCodPostId = DaMoradasFormadores(listaNIFformador)
            For Each kv In dicMoradaAndCodPostId
                Dim LocalCodPostId = kv.Value.Split("#"c)
                ' An address containing "#" splits into more than two parts; the postal id is
                ' always the last part.
                If LocalCodPostId.Count >= 2 AndAlso Not listaFkCodigopostalInova.Contains(LocalCodPostId.Last()) Then
                    listaFkCodigopostalInova.Add(LocalCodPostId.Last())
                End If
            Next
        End If

        Dim listaCodPostal As List(Of T_Codigos_Postai) = New T_Codigos_PostaiCollection().Where(T_Codigos_Postai.Columns.Id, Comparison.In, listaFkCodigopostalInova).Load.GetList

        ' The condition reads (professor in list AND project = active) OR project is null.
        ' Formadores with no project are therefore returned for any professor, and when matched
        ' below they receive the active project.
        Dim lFormadores As List(Of DAL.Formador) = DAL.DB.Select().From(DAL.Formador.Schema).Where(DAL.Formador.Columns.Fk_Professor).In(lProfsId).And(DAL.Formador.Columns.Fk_Projecto).IsEqualTo(ProjectoActivo.Pk_Projecto).Or(DAL.Formador.Columns.Fk_Projecto).IsNull.ExecuteAsCollection(Of FormadorCollection).GetList
        Dim lFormadoresTodos As New FormadorCollection
        Dim lFormandos As List(Of Formando) = New FormandoCollection().Where(Formando.Columns.Fk_Aluno, Comparison.In, lAlunosId).Load.GetList
        Dim lFormandosTodos As New FormandoCollection
        ' Loads the project's actions for these turmas. Find below takes the first action per
        ' turma, so one action per turma within a project is expected.
        Dim lAccoes As List(Of Accao) = DAL.DB.Select().From(Accao.Schema).Where(Accao.Columns.Fk_Turma).In(lTurmasId).And(Accao.Columns.Fk_Projecto).IsEqualTo(ProjectoActivo.Pk_Projecto).ExecuteAsCollection(Of AccaoCollection).GetList
        Dim lAccoesTodas As New AccaoCollection
        Dim lAccoesIds = lAccoes.Distinct(Accao.Columns.Pk_Accao)
        Dim lFormadoresEmAccao As List(Of FormadorEmAccao) = New FormadorEmAccaoCollection().Where(FormadorEmAccao.Columns.Fk_Accao, Comparison.In, lAccoesIds).Load.GetList
        Dim lFormadoresEmAccaoTodos As New FormadorEmAccaoCollection
        Dim lFormandosEmAccao As List(Of FormandoEmAccao) = New FormandoEmAccaoCollection().Where(FormandoEmAccao.Columns.Fk_Accao, Comparison.In, lAccoesIds).Load.GetList
        Dim lFormandosEmAccaoTodos As New FormandoEmAccaoCollection
        Dim lligacoes As List(Of LigacaoNacionalidades) = New LigacaoNacionalidadesCollection().Load().GetList()
        ' Maps each matrícula id to its enrolment situation. It is read with the dictionary
        ' indexer, so an id missing from the result raises KeyNotFoundException.
        Dim dicMatriculaEstado As Dictionary(Of Integer, Integer) = New MatriculaService().GetSituacaoMatriculaAlunos(lMatriculasId)
        ' For each turma: reuse the project's action or create one, and set its dates, names and
        ' cycle. Then process the turma's rows for teachers and students.
        For Each tid As Integer In lTurmasId
            Dim sTurmaId As Integer = tid
            Dim sAccao As Accao = lAccoes.Find(Function(c) c.Fk_Turma = sTurmaId)
            If sAccao Is Nothing Then
                sAccao = New Accao()
            End If
            ' Semester turmas take the start of the period with PeriodoClassico 1 and the end of
            ' the one with PeriodoClassico 3. Both periods must exist, or the property access on
            ' Nothing throws.
            If MomentosAvaliacaoHelper.VerificaTurmaUsaSemestres(sTurmaId, AppItem.Idt) Then
                Dim configSemestres = DadosExtraTurmaFactory.GetService(AppItem.Idt).Get(Of ConfigTurmaAvaliacaoSemestres)(tid)
                Dim PeriodoInicio As OrganizacaoPeriodo = configSemestres.Periodos.FirstOrDefault(Function(x) x.PeriodoClassico = 1)
                Dim PeriodoFim As OrganizacaoPeriodo = configSemestres.Periodos.FirstOrDefault(Function(x) x.PeriodoClassico = 3)
                sAccao.Inicio = PeriodoInicio.Inicio
                sAccao.Fim = PeriodoFim.Fim
            Else
                ' Other turmas use the start of the first term and the end of the third term from
                ' ConfigTurmaAvaliacao.
                Dim configTurmaAvaliacao = DadosExtraTurmaFactory.GetService(AppItem.Idt).Get(Of ConfigTurmaAvaliacao)(tid)
                sAccao.Inicio = configTurmaAvaliacao.Inicio1P
                sAccao.Fim = configTurmaAvaliacao.Fim3P
            End If
            sAccao.Designacao = Cursos.Item(tid)
            sAccao.Fk_Turma = tid
            sAccao.Ano = CInt(DesignacoesEAnos.Item(tid))
            Dim dkey = DicFKAnos(tid)
            Dim dresult = ""
            ' FK_Ano picks the year label and the three-year cycle window. Example: AnoLectivo
            ' 2021 with FK_Ano 15 gives "2(11)" and a cycle from 1 Sep 2020 to 31 Aug 2023. Any
            ' other FK_Ano leaves the label empty and the cycle dates unchanged.
            Select Case dkey
                Case 14
                    dresult = "1(10)"
                    sAccao.DataInicioCiclo = New Date(AnoLectivo, 9, 1)
                    sAccao.DataFimCiclo = New Date(AnoLectivo + 3, 8, 31)
                Case 15
                    dresult = "2(11)"
                    sAccao.DataInicioCiclo = New Date(AnoLectivo - 1, 9, 1)
                    sAccao.DataFimCiclo = New Date(AnoLectivo + 2, 8, 31)
                Case 16
                    dresult = "3(12)"
                    sAccao.DataInicioCiclo = New Date(AnoLectivo - 2, 9, 1)
                    sAccao.DataFimCiclo = New Date(AnoLectivo + 1, 8, 31)
            End Select
            ' Example: label "1(10)" and designation "A" give "1(10) - A"; with no label the
            ' result is " - A".
            sAccao.DesignacaoTurma = dresult & " - " & DesignacaoTurmas.Item(tid)
            sAccao.Fk_Projecto = ProjectoActivo.Pk_Projecto
            ' Only a new action is saved here, to obtain Pk_Accao for the link rows. Every action,
            ' new or existing, is saved again by the batch after the loop, which also stores
            ' NumeroAlunosRealizado.
            If sAccao.IsNew() Then
                sAccao.Save()
            End If

            ' Collects the distinct Pk_FormandoFSE values seen in this turma; their count becomes
            ' NumeroAlunosRealizado.
            Dim lAlunosIdSincronizadosNestaAccao As List(Of Integer) = New List(Of Integer)()
            ' Each row is one teacher and enrolment-line pair, so teachers and students repeat;
            ' the Find lookups and the Contains test keep one record per teacher and per student.
            ' Students are handled in the same iteration, so a row is skipped for its student too
            ' when its teacher is 0, not loaded, or has no NIF.
            For Each mrow As DataRow In dsTurmas.Select(Turma.Columns.Pk_Turma & " = " & tid)
                Dim sProfId As Integer = mrow(ProfessorTurno.Columns.Fk_Professor)
                If sProfId = 0 Then
                    Continue For
                End If
                Dim sProfessor As Professor = lProfessores.Find(Function(x) x.Pk_Professor = sProfId)
                If sProfessor Is Nothing Then
                    Continue For
                End If
                Dim NumID As String = sProfessor.NumID
                If sProfessor Is Nothing OrElse sProfessor.NumeroContribuinte Is Nothing Then
                    Continue For
                End If
                ' An existing formador is matched on both professor and NIF, so a professor whose
                ' NIF changed gets a new formador.
                Dim sFormador As DAL.Formador = lFormadores.Find(Function(f) f.Fk_Professor = sProfId And f.NIF = sProfessor.NumeroContribuinte)
                If sFormador Is Nothing Then
                    sFormador = New DAL.Formador()
                End If
                sFormador.Fk_Professor = mrow.Try(ProfessorTurno.Columns.Fk_Professor, 0)
                sFormador.Nome = sProfessor.Nome
                sFormador.NIF = sProfessor.NumeroContribuinte
                sFormador.Email = sProfessor.Email
                ' An empty NumID keeps any document number already stored on the formador.
                If String.IsNullOrEmpty(sProfessor.NumID) = False Then
                    sFormador.NumeroDocumentoIdentificacao = sProfessor.NumID
                End If
                sFormador.Fk_Projecto = ProjectoActivo.Pk_Projecto
                sFormador.NumeroCAP = ""
                ' Removes "/", "\" and "-" and keeps at most 9 characters. Example: "21-123-4567"
                ' becomes "211234567", while "912 345 678" becomes "912 345 6" because spaces
                ' stay.
                Dim TeleFone As String = sProfessor.Telefone
                ' In VB a Nothing string compares equal to "", so a missing phone skips the
                ' clean-up and is stored as Nothing.
                If TeleFone <> "" Then
                    Dim ReplaceBarraEsquerda = TeleFone.Replace("/", "")
                    Dim ReplaceBarraDireita = ReplaceBarraEsquerda.Replace("\", "")
                    Dim ReplaceTeleFone = ReplaceBarraDireita.Replace("-", "")
                    TeleFone = Mid(ReplaceTeleFone, 1, 9)
                End If

                sFormador.Telefone = TeleFone
                sFormador.Pais = "Portugal"
                sFormador.Tipo = 1

                ' Fk_Vinculo 0 means not yet set: such a formador gets 1 and Independente False. A
                ' formador with a value already set keeps both fields.
                If sFormador.Fk_Vinculo = 0 Then
                    sFormador.Fk_Vinculo = 1
                    sFormador.Independente = False
                End If

                If temContab Then

                    ' Every teacher NIF was looked up in DaMoradasFormadores, which stores "#0"
                    ' when no staff record exists. The last part is the postal id in that case,
                    ' and id 0 matches no postal code.
                    Dim sFKCodigopostalInova = dicMoradaAndCodPostId.Try(sProfessor.NumeroContribuinte, "").Split("#"c)
                    ' Rejoins every part except the last, so an address that itself contains "#"
                    ' survives: "Rua#B#45" gives morada "Rua#B" and postal id 45. A NIF absent
                    ' from the dictionary yields "", which is one part, an empty morada and postal
                    ' id 0.
                    Dim sMoradaFormador As String = String.Join("#", sFKCodigopostalInova, 0, Math.Max(sFKCodigopostalInova.Length - 1, 1))

                    ' An empty morada leaves the stored address unchanged.
                    If sMoradaFormador <> "" Then
                        sFormador.Morada = sMoradaFormador
                    End If
                    Dim sFKCodPost = If(sFKCodigopostalInova.Length > 1, CInt(sFKCodigopostalInova.Last()), 0)

                    Dim sCodPostalFormador As T_Codigos_Postai = listaCodPostal.Find(Function(x) x.Id = sFKCodPost)
                    If sCodPostalFormador IsNot Nothing Then
                        ' Uses the format "Codigo - CP3 Localidade" and drops the dash part when
                        ' CP3 is empty. Example: 4700, 123 and Braga give "4700 - 123 Braga".
                        sFormador.CodigoPostal = sCodPostalFormador.Codigo & If(sCodPostalFormador.CP3 = "", "", " - " & sCodPostalFormador.CP3) & " " & sCodPostalFormador.Localidade
                    End If
                End If
                ' New formadores are saved now for their Pk_Formador and added to lFormadores, so
                ' later rows of the same professor find them. Existing formadores go to the batch.
                If sFormador.IsNew Then
                    sFormador.Save()
                    lFormadores.Add(sFormador)
                Else
                    lFormadoresTodos.Add(sFormador)
                End If
                ' Reuses the formador-action link when it exists. The link goes into the batch
                ' collection whether it is new or not.
                Dim sFormadorEmAccao As FormadorEmAccao = lFormadoresEmAccao.Find(Function(f) f.Fk_Formador = sFormador.Pk_Formador And f.Fk_Accao = sAccao.Pk_Accao)
                If sFormadorEmAccao Is Nothing Then
                    sFormadorEmAccao = New FormadorEmAccao()
                End If
                sFormadorEmAccao.Fk_Formador = sFormador.Pk_Formador
                sFormadorEmAccao.Fk_Accao = sAccao.Pk_Accao
                If sFormadorEmAccao.IsNew Then
                    sFormadorEmAccao.Save()
                    lFormadoresEmAccao.Add(sFormadorEmAccao)
                End If
                lFormadoresEmAccaoTodos.Add(sFormadorEmAccao)

                ' Casts the outer-joined aluno and matrícula columns directly.
                Dim sAlunoId As Integer = mrow(Matricula.Columns.Fk_Aluno)
                ' a linha de matricula em causa ...
                Dim sMatriculaId As Integer = mrow(Matricula.Columns.Pk_Matricula)
                ' O Formando na Inova
                Dim sAlunoInova As DataRow = dtMoradaIdent.Select("Pk_IdentAluno = " & sAlunoId).FirstOrDefault()
                If sAlunoInova Is Nothing Then
                    Continue For
                End If

                Dim FKCodigopostalInova As Integer = sAlunoInova.Try(IdentAluno.Columns.Id_Codigo_Postal, 0)
                Dim CodigoPostal As String = ""
                Dim RestoCodigoPostal As String = ""
                Dim NomeLocalidade As String = ""

                ' When the postal id is not in listaCodPostal, the three parts stay empty and
                ' CodigoPostal is stored as "".
                Dim sCodPostalAluno As T_Codigos_Postai = listaCodPostal.Find(Function(x) x.Id = FKCodigopostalInova)
                If sCodPostalAluno IsNot Nothing Then
                    CodigoPostal = sCodPostalAluno.Codigo
                    RestoCodigoPostal = sCodPostalAluno.CP3
                    NomeLocalidade = sCodPostalAluno.Localidade
                End If
                ' Formando is matched by aluno id only, with no project or action filter.
                Dim sFormando As Formando = lFormandos.Find(Function(f) f.Fk_Aluno = sAlunoId)
                If sFormando Is Nothing Then
                    sFormando = New Formando()
                End If

                'Data Situação 
                sFormando.DataSituacao = SQL.Q(AppItem.Idt, "select isnull(max(datasituacao), '19000101') X from m_linhamatricula where FK_SituacaoMatricula <> 5 and FK_Matricula = " & sMatriculaId).Rows(0).Try(Of Date)("X", New Date(1900, 1, 1))

                sFormando.Fk_SituacaoMatricula = dicMatriculaEstado(sMatriculaId)
                sFormando.DataMatricula = mrow.Try(Of Date)(Matricula.Columns.DataMatricula, New Date(1900, 1, 1))


                sFormando.Processo = sAlunoInova.Try(IdentAluno.Columns.NumeroProcesso, 0)
                sFormando.NIF = sAlunoInova.Try(IdentAluno.Columns.NFiscal, 0)
                sFormando.Nome = sAlunoInova.Try(IdentAluno.Columns.Nome)
                sFormando.Fk_Aluno = sAlunoInova.Try(IdentAluno.Columns.Pk_IdentAluno, 0)
                ' Financiado is set only for a new formando, so a value changed later is not
                ' overwritten.
                If sFormando.IsNew Then
                    sFormando.Financiado = True
                End If

                ' Maps the identity document type: 1 to 1, 3 to 2, 5 to 4, and any other value,
                ' including 0 for a missing one, to 5.
                Select Case sAlunoInova.Try(IdentAluno.Columns.Id_TipoDocIdent, 0)
                    Case 1
                        sFormando.Fk_TipoDocumentoIdentificacao = 1
                    Case 3
                        sFormando.Fk_TipoDocumentoIdentificacao = 2
                    Case 5
                        sFormando.Fk_TipoDocumentoIdentificacao = 4
                    Case Else
                        sFormando.Fk_TipoDocumentoIdentificacao = 5
                End Select
                ' The income band and ASE flag come from EscalaoAbonoFamilia: 1 and 2 keep their
                ' value and set AbrangidoASE, while any other value gives band 6 without ASE.
                ' EscalaoAse is stored separately on the link row.
                Dim escalao = mrow.Try("EscalaoAbonoFamilia", 0)
                Select Case escalao
                    Case 1
                        sFormando.Fk_EscalaoRendimento = 1
                        sFormando.AbrangidoASE = True
                    Case 2
                        sFormando.Fk_EscalaoRendimento = 2
                        sFormando.AbrangidoASE = True
                    Case Else
                        sFormando.Fk_EscalaoRendimento = 6
                        sFormando.AbrangidoASE = False
                End Select

                sFormando.NumeroDocumentoIdentificacao = sAlunoInova.Try(IdentAluno.Columns.OutroDocIdent)
                sFormando.DataNascimento = sAlunoInova.Try(IdentAluno.Columns.Nascimento)
                sFormando.Sexo = sAlunoInova.Try(IdentAluno.Columns.Sexo)
                Dim sFkNacionalidade As Integer = sAlunoInova.Try(IdentAluno.Columns.Id_Nacionalidade, 0)
                ' Nationality is translated through LigacaoNacionalidades; with no mapping the
                ' formando keeps its previous Fk_Nacionalidade.
                Dim sNac As LigacaoNacionalidades = lligacoes.Find(Function(x) x.Fk_NacionalidadesMISI = sFkNacionalidade)
                If sNac IsNot Nothing Then
                    sFormando.Fk_Nacionalidade = sNac.Fk_NacionalidadeFSE
                End If
                sFormando.Residencia = Trim(sAlunoInova.Try(IdentAluno.Columns.Residencia))
                ' Example: 4700, 123 and Braga give "4700 - 123 Braga"; no postal code gives "".
                sFormando.CodigoPostal = If(CodigoPostal = "", "", CodigoPostal & " - " & RestoCodigoPostal & " " & NomeLocalidade)
                ' These fixed values are written on every sync and overwrite any edited value.
                sFormando.Fk_Habilitacoes = 4
                sFormando.Fk_SituacaoEmprego = 7
                Dim TelemovelFormando As String = sAlunoInova.Try(IdentAluno.Columns.TELEFONE1)
                Dim Telemovel As String = sAlunoInova.Try(IdentAluno.Columns.Telemovel)
                Dim EmailFormando As String = sAlunoInova.Try(IdentAluno.Columns.Email)
                Dim EmailInstitucional As String = sAlunoInova.Try(IdentAluno.Columns.EmailInstitucional)

                ' TELEFONE1 is preferred and Telemovel used only when it is empty; the
                ' institutional email likewise wins over the personal one.
                sFormando.Telefone = If(String.IsNullOrEmpty(TelemovelFormando), Telemovel, TelemovelFormando)
                sFormando.NISS = sAlunoInova.Try(IdentAluno.Columns.SubsidioNumero)
                sFormando.Email = If(String.IsNullOrEmpty(EmailInstitucional), EmailFormando, EmailInstitucional)
                sFormando.NumPessoasAgregado = sAlunoInova.Try(IdentAluno.Columns.NElementosAgregado, 0)

                ' sAlunoId comes from the same column lAlunosId was built from, so it was among
                ' the ids passed to DaSituacaoAlunoProfissional.
                sFormando.Fk_SituacaoFormando = dicSituacaoAluno(sAlunoId)
                ' Existing formandos are not saved here but go to the batch below; new ones are
                ' saved to get their Pk_FormandoFSE.
                If sFormando.IsNew Then
                    sFormando.Save()
                    lFormandos.Add(sFormando)
                End If
                lFormandosTodos.Add(sFormando)
                If Not lAlunosIdSincronizadosNestaAccao.Contains(sFormando.Pk_FormandoFSE) Then
                    lAlunosIdSincronizadosNestaAccao.Add(sFormando.Pk_FormandoFSE)
                End If
                ' A student on several rows of the turma, one per teacher, reuses the link found
                ' or added on an earlier row.
                Dim sFormandoEmAccao As FormandoEmAccao = lFormandosEmAccao.Find(Function(f) f.Fk_Formando = sFormando.Pk_FormandoFSE And f.Fk_Accao = sAccao.Pk_Accao)

                If sFormandoEmAccao Is Nothing Then
                    sFormandoEmAccao = New FormandoEmAccao()
                End If
                sFormandoEmAccao.Fk_Formando = sFormando.Pk_FormandoFSE
                sFormandoEmAccao.Fk_Accao = sAccao.Pk_Accao
                ' EscalaoASE is copied straight from the row on every sync.
                sFormandoEmAccao.EscalaoASE = mrow(Matricula.Columns.EscalaoAse)
                If sFormandoEmAccao.IsNew Then
                    sFormandoEmAccao.Save()
                    lFormandosEmAccao.Add(sFormandoEmAccao)
                End If
                lFormandosEmAccaoTodos.Add(sFormandoEmAccao)
            Next


            ' Counts the distinct formandos of this turma that passed every skip above.
            sAccao.NumeroAlunosRealizado = lAlunosIdSincronizadosNestaAccao.Count
            ' The action key goes in as the second argument, which CriaDisciplinasPorTurma writes
            ' as Fk_Accao.
            CriaDisciplinasPorTurma(tid, sAccao.Pk_Accao)
            lAccoesTodas.Add(sAccao)
        Next

        ' Every record in these collections already has its key, because new ones were saved
        ' inside the loop.
        lFormadoresTodos.BatchSave()

        lFormandosTodos.BatchSave()
        lFormadoresEmAccaoTodos.BatchSave()
        lFormandosEmAccaoTodos.BatchSave()
        lAccoesTodas.BatchSave()
        ' Runs after the saves and deletes the project's formadores whose professor no longer
        ' appears in dsTurmas, together with their links.
        ApagaFormadores(dsTurmas, ProjectoActivo, False)
        Return lAccoesTodas.GetList
    End Function


    ''' <summary>
    ''' Pk_Curso receives an action key and is written as Fk_Accao. Creates or updates one
    ''' DisciplinaDaAccao per discipline of the turma, marks each Oficial, and saves them in one
    ''' batch. Rows for disciplines no longer in the turma are left as they are.
    ''' </summary>
    Private Sub CriaDisciplinasPorTurma(Pk_Turma As Integer, Pk_Curso As Integer)
        Dim ts = New TurmaService()
        Dim ldax = New DAL.DisciplinaDaAccaoCollection
        ' Loads the action's existing rows, which the loop matches by discipline id.
        Dim LDA = New DAL.DisciplinaDaAccaoCollection().Where(DAL.DisciplinaDaAccao.Columns.Fk_Accao, Pk_Curso).Load.ToList
        For Each d As DTODisciplinasTurma In ts.DaListaDisciplinasTurma(Pk_Turma, 0, False)
            Dim sDisciplinaId As Integer = d.Pk_Disciplina
            Dim sDA As DisciplinaDaAccao = LDA.Find(Function(x) x.Fk_Disciplina = sDisciplinaId)
            If sDA Is Nothing Then
                sDA = New DisciplinaDaAccao
            End If
            sDA.Fk_Accao = Pk_Curso
            sDA.Fk_Disciplina = d.Pk_Disciplina
            sDA.Fk_OfertaCurricular = d.Pk_OfertaCurricular
            sDA.Oficial = True
            sDA.NomeExtenso = d.NomeExtenso
            ldax.Add(sDA)
        Next
        ldax.BatchSave()
    End Sub

    Public Sub SincronizaFormandos(Lista As List(Of Accao), dataAte As Date, incluirFaltasRecuperadas As Boolean, incluirFCT As Boolean, recuperacaoPelaDataDaFalta As Boolean)
        ' Turma ids of the actions feed DadosSinc. Its result is keyed by turma id and holds
        ' per-student DTOs with days and hours per half year.
        Dim lTurmasIds As IEnumerable(Of Integer) = Lista.Distinct(Of Integer)(Accao.Columns.Fk_Turma)

        Dim lFormandos = (New FormandosServices()).DadosSinc(lTurmasIds, dataAte, incluirFaltasRecuperadas, incluirFCT, recuperacaoPelaDataDaFalta)


        ' Loads in one query the Formando records of every student returned for any turma.
        Dim lIdsalunos = lFormandos.SelectMany(Function(x As KeyValuePair(Of Integer, List(Of DTOFSEAccoesFormandos))) x.Value).Distinct(Of Integer)("FK_Aluno")
        Dim lFormandosFSE As List(Of Formando) = DAL.DB.Select().From(Formando.Schema).Where(Formando.Columns.Fk_Aluno).In(lIdsalunos).ExecuteAsCollection(Of FormandoCollection).ToList()

        Dim lAccoesIds = Lista.Distinct(Of Integer)(Accao.Columns.Pk_Accao)
        ' Loads the existing links of all actions. This method only updates links and never
        ' creates them.
        Dim lFormandosEmAccao As List(Of FormandoEmAccao) = DAL.DB.Select().From(FormandoEmAccao.Schema).Where(FormandoEmAccao.Columns.Fk_Accao).In(lAccoesIds).ExecuteAsCollection(Of FormandoEmAccaoCollection).ToList()
        Dim lFormandosEmAccaoTodos As New FormandoEmAccaoCollection
        For Each sAccao As Accao In Lista
            Dim sAccaoId As Integer = sAccao.Pk_Accao
            Dim schedules As List(Of FormandoEmAccao) = lFormandosEmAccao.FindAll(Function(c) c.Fk_Accao = sAccaoId)
            Dim DicdisciplinasTP As Dictionary(Of Integer, Integer) = DaListaDisciplinasAccaoTP(sAccaoId)


            Dim Volume As Double = 0

            For Each fa As FormandoEmAccao In schedules
                Dim sFormandoEmAccaoId As Integer = fa.Fk_Formando
                ' A link whose formando is not among the loaded students is treated as a student
                ' who left the turma. The formando and all of its links, in every action, are
                ' deleted.
                Dim sFormando As Formando = lFormandosFSE.Find(Function(f) f.Pk_FormandoFSE = sFormandoEmAccaoId)
                If sFormando Is Nothing Then
                    ApagaFormandoQueJaNaoFazParteDaTurma(sFormandoEmAccaoId)
                    Continue For
                End If
                Dim sidAluno As Integer = sFormando.Fk_Aluno
                ' Expects DadosSinc to hold an entry for this turma that contains the student. A
                ' missing turma key throws KeyNotFoundException, and a missing student leaves
                ' itens Nothing, which fails on the next line.
                Dim itens = lFormandos(sAccao.Fk_Turma).Find(Function(x) x.FK_Aluno = sidAluno)

                fa.Situacao = itens.Situacao_Aluno
                fa.HorasFCT1Semestre = itens.HorasFCT_SetDez
                fa.HorasFCT2Semestre = itens.HorasFCT_JanJul
                fa.DiasFCT1Semestre = itens.DiasFCT_SetDez
                fa.DiasFCT2Semestre = itens.DiasFCT_JanJul
                fa.HorasSala1Semestre = itens.HorasSala_SetDez
                fa.HorasSala2Semestre = itens.HorasSala_JanJul
                fa.DiasSala1Semestre = itens.DiasSala_SetDez
                fa.DiasSala2Semestre = itens.DiasSala_JanJul
                fa.TotalDias = itens.Total_Dias
                fa.TotalHoras = itens.Total_Horas
                lFormandosEmAccaoTodos.Add(fa)
                ' Volume sums TotalHoras of the action's formandos and is rounded half away from
                ' zero, so 1234.5 hours gives 1235.
                Volume += fa.TotalHoras
            Next

            sAccao.VolumeRealizado = CInt(Math.Round(Volume, 0, MidpointRounding.AwayFromZero))
            ' Each action is saved as soon as its volume is known; the links are saved together at
            ' the end.
            sAccao.Save()
        Next
        lFormandosEmAccaoTodos.BatchSave()
    End Sub

    ''' <summary>
    ''' Maps oferta curricular id to TP for the action's disciplines; a repeated oferta keeps the
    ''' last TP read.
    ''' </summary>
    Private Function DaListaDisciplinasAccaoTP(idAccao As Integer) As Dictionary(Of Integer, Integer)
        Dim LDC = New DisciplinaDaAccaoCollection().Where(DisciplinaDaAccao.Columns.Fk_Accao, idAccao).Load

        Dim Dic As New Dictionary(Of Integer, Integer)
        For Each ldc1 As DisciplinaDaAccao In LDC
            Dic.Item(ldc1.Fk_OfertaCurricular) = ldc1.TP
        Next
        Return Dic
    End Function


    ''' <summary>
    ''' The argument is a Formando key, taken from FormandoEmAccao.Fk_Formando. The check on 0 stops
    ''' the deletes when the key loaded no record.
    ''' </summary>
    Private Sub ApagaFormandoQueJaNaoFazParteDaTurma(IdAluno As Integer)
        Dim form As New Formando(IdAluno)
        If form.Pk_FormandoFSE = 0 Then
            Exit Sub
        End If
        ' Links are deleted first, so no FormandoEmAccao is left pointing at a deleted formando.
        ActiveRecord(Of FormandoEmAccao).Delete(FormandoEmAccao.Columns.Fk_Formando, IdAluno)
        ActiveRecord(Of Formando).Delete(IdAluno)
    End Sub

    Public Sub SincronizaFormadores(Lista As List(Of Accao), Projecto As Projecto, dataAte As Date)

        Dim lTurmasId As IEnumerable(Of Integer) = Lista.Distinct(Of Integer)(Accao.Columns.Fk_Turma)
        ' Passes half-year bounds to DadosSinc: project start to 31 Dec of its start year, then 1
        ' Jan of its end year to the project end. Example: a project from 1 Sep 2020 to 31 Aug
        ' 2023 gives "31-12-2020" and "01-01-2023".
        Dim listaF As List(Of DTOFormadoresSincronizacao) = (New FormadoresServices()).DadosSinc(lTurmasId, Projecto.DataInicio, "31-12-" & Projecto.DataInicio.Year, "01-01-" & Projecto.DataFim.Year, Projecto.DataFim, dataAte)

        Dim lIdsProfs = listaF.Distinct(Of Integer)("FK_Professor")
        ' Only formadores of this project are loaded, and their links are loaded by formador id.
        ' Every link in schedules therefore has its formador in lFormadores, and the Find below
        ' returns it.
        Dim lFormadores As List(Of DAL.Formador) = DAL.DB.Select().From(DAL.Formador.Schema).Where(DAL.Formador.Columns.Fk_Professor).In(lIdsProfs).And(DAL.Formador.Columns.Fk_Projecto).IsEqualTo(Projecto.Pk_Projecto).ExecuteAsCollection(Of FormadorCollection).ToList()

        Dim lIdsFormadores = lFormadores.Distinct(Of Integer)(DAL.Formador.Columns.Pk_Formador)
        Dim lFormadoresEmAccao As List(Of FormadorEmAccao) = DAL.DB.Select().From(FormadorEmAccao.Schema).Where(FormadorEmAccao.Columns.Fk_Formador).In(lIdsFormadores).ExecuteAsCollection(Of FormadorEmAccaoCollection).ToList()
        Dim lFormadoresEmAccaoTodos As New FormadorEmAccaoCollection
        For Each sAccao As Accao In Lista
            Dim sAccaoId As Integer = sAccao.Pk_Accao
            Dim sTurmaId As Integer = sAccao.Fk_Turma
            Dim schedules As List(Of FormadorEmAccao) = lFormadoresEmAccao.FindAll(Function(c) c.Fk_Accao = sAccaoId)
            For Each fa As FormadorEmAccao In schedules
                Dim idFormadorEmAccao As Integer = fa.Fk_Formador
                Dim IdProfessor As Integer = 0
                Dim f As DAL.Formador = lFormadores.Find(Function(x) x.Pk_Formador = idFormadorEmAccao)
                IdProfessor = f.Fk_Professor

                ' Hours are matched by professor and turma; a link with no matching DTO is left
                ' unchanged and not saved.
                Dim itens As DTOFormadoresSincronizacao = listaF.Find(Function(x) x.Fk_Professor = IdProfessor And x.Fk_Turma = sTurmaId)
                If itens Is Nothing Then
                    Continue For
                End If
                fa.HorasFCT1Semestre = itens.HorasFCT_SetDez
                fa.HorasFCT2Semestre = itens.HorasFCT_JanJul
                fa.HorasSala1Semestre = itens.HorasSala_SetDez
                fa.HorasSala2Semestre = itens.HorasSala_JanJul
                fa.TotalFCT = itens.TotalHoras_FCT
                fa.TotalSala = itens.TotalHoras_Sala
                lFormadoresEmAccaoTodos.Add(fa)
            Next
        Next
        lFormadoresEmAccaoTodos.BatchSave()
    End Sub


    Public Sub SincronizaCaracterizacao(Lista As List(Of Accao), Projecto As Projecto, dataAte As Date)
        Dim lTurmasIds As IEnumerable(Of Integer) = Lista.Distinct(Of Integer)(Accao.Columns.Fk_Turma)
        ' Loads hours per oferta curricular for all turmas of the actions. Here the second half
        ' year ends on 31 July of the project's end year, not on DataFim.
        Dim listaDaProf = (New AccoesServices()).GetAllProf(lTurmasIds, Projecto.DataInicio, "31-12-" & Projecto.DataInicio.Year, "01-01-" & Projecto.DataFim.Year, "31-07-" & Projecto.DataFim.Year, dataAte)

        Dim lDisciplinasAcc As New DisciplinaDaAccaoCollection()
        For Each sAccao As Accao In Lista
            Dim lDA As DisciplinaDaAccaoCollection = New DisciplinaDaAccaoCollection().Where(DisciplinaDaAccao.Columns.Fk_Accao, sAccao.Pk_Accao).Load
            Dim HorasFCT As Double = 0
            ' LE_FormacaoGeral entries are not summed per discipline. Instead the largest of their
            ' normal and split hours per half year is taken over every such entry in listaDaProf,
            ' or 0 when there are none.
            Dim leGeral = listaDaProf.FindAll(Function(x) x.LE_FormacaoGeral)
            ' Example: normal hours 30 and 40 with split hours 45 give 45.
            Dim HoraLEgeral1Semestre As Double = leGeral.Select(Function(x) x.SetDez_Normal).Union(leGeral.Select(Function(x) x.SetDez_Desd)).DefaultIfEmpty(0).Max()
            Dim HoraLEgeral2Semestre As Double = leGeral.Select(Function(x) x.JanJul_Normal).Union(leGeral.Select(Function(x) x.JanJul_Desd)).DefaultIfEmpty(0).Max()
            ' Each discipline of the action is updated from the entry with the same oferta
            ' curricular. Disciplines without an entry keep their values and are not saved.
            For Each da As DisciplinaDaAccao In lDA
                Dim OfertaCurricular As Integer = da.Fk_OfertaCurricular
                Dim Realizado = listaDaProf.Find(Function(x) x.FK_OfertaCurricular = OfertaCurricular)
                If Realizado Is Nothing Then
                    Continue For
                End If
                ' TP and the approved hours are overwritten only with non-empty or non-zero
                ' values, so a stored value survives a sync without data. The remaining fields are
                ' overwritten unconditionally.
                If Realizado.Valor_TP <> "" Then
                    da.TP = Realizado.Valor_TP
                End If
                If Realizado.Aprovado_Desd <> 0 Then
                    da.DesdobradoAprovado = Realizado.Aprovado_Desd
                End If
                If Realizado.Aprovado_Normal <> 0 Then
                    da.NormalAprovado = Realizado.Aprovado_Normal
                End If
                da.NormalInseridoProfissional = Realizado.Profissional_Normal
                da.DesdobradoInseridoProfissional = Realizado.Realizado_Desd
                da.Normal1Semestre = Realizado.SetDez_Normal
                da.Desdobrado1Semestre = Realizado.SetDez_Desd
                da.Normal2Semestre = Realizado.JanJul_Normal
                da.Desdobrado2Semestre = Realizado.JanJul_Desd
                da.TotalDesd = Realizado.Realizado_Desd
                da.TotalNormal = Realizado.Realizado_Normal
                da.LEEspecifica = Realizado.LE_FormacaoTecnica
                da.LEGeral = Realizado.LE_FormacaoGeral

                lDisciplinasAcc.Add(da)
                ' LE_FormacaoGeral disciplines are counted once through the two maxima above, so
                ' they are saved but not added here.
                If da.LEGeral Then
                    Continue For
                End If
                ' For each half year the larger of normal and split hours counts. Example: normal
                ' 20 and 30 with split 25 and 10 add 25 + 30 = 55; with maxima 40 and 35 from
                ' LE_FormacaoGeral the action gets 130.
                If da.Normal1Semestre >= da.Desdobrado1Semestre Then
                    HorasFCT += da.Normal1Semestre
                Else
                    HorasFCT += da.Desdobrado1Semestre
                End If
                If da.Normal2Semestre >= da.Desdobrado2Semestre Then
                    HorasFCT += da.Normal2Semestre
                Else
                    HorasFCT += da.Desdobrado2Semestre
                End If
            Next
            HorasFCT += HoraLEgeral1Semestre
            HorasFCT += HoraLEgeral2Semestre
            ' HorasFCT is rounded half away from zero to an integer.
            sAccao.HorasRealizado = CInt(Math.Round(HorasFCT, 0, MidpointRounding.AwayFromZero))
            sAccao.Save()
        Next
        ' All updated disciplines of all actions are saved in one batch after the actions.
        lDisciplinasAcc.BatchSave()
    End Sub


    ''' <summary>
    ''' Single-student form of the situation mapping. No enrolment line in that year gives 2, and an
    ''' enrolment situation of 2, 3, 4 or 6 on the first row gives 5. Otherwise FK_Averbamento 1, 2,
    ''' 3 and 4 map to 3, 4, 7 and 6, and anything else to 2.
    ''' </summary>
    Private Function DaSituacaoAlunoProfissional(idAluno As Integer, anoLectivo As Integer) As Integer

        Dim sQuery As String = "select distinct FK_SituacaoMatricula, FK_Averbamento "
        sQuery &= "from m_matricula "
        sQuery &= "join M_LinhaMatricula on PK_Matricula = FK_Matricula "
        sQuery &= "join M_OfertaTurno on FK_OfertaTurno = PK_OfertaTurno "
        sQuery &= "join M_OfertaCurricular on FK_OfertaCurricular = PK_OfertaCurricular "
        sQuery &= "join M_Turma on FK_Turma = PK_Turma "
        sQuery &= "where FK_Aluno = " & idAluno & " And anoLectivo = " & anoLectivo
        Dim q As New QueryCommand(sQuery, "SubSonicProvider")
        Dim dt As DataTable = DataService.GetDataSet(q).Tables(0)
        If dt.Rows.Count = 0 Then
            Return 2
        End If
        Dim FK_SituacaoMatricula = dt.FirstCell(Of Integer)(0)
        If Lists.IsIn(FK_SituacaoMatricula, 2, 3, 4, 6) Then
            Return 5
        End If
        Select Case dt.Rows(0).Try("FK_Averbamento", 0)
            Case 1
                Return 3
            Case 2
                Return 4
            Case 3
                Return 7
            Case 4
                Return 6
            Case Else
                Return 2
        End Select
    End Function

    ''' <summary>
    ''' Applies the same mapping to a list, with one query and per-student filtering in memory.
    ''' Every id in lIdAluno gets an entry, so the caller can index the dictionary directly.
    ''' Example: student 42 with situation 1 and averbamento 2 gets 4.
    ''' </summary>
    Private Function DaSituacaoAlunoProfissional(lIdAluno As List(Of Integer), anoLectivo As Integer) As Dictionary(Of Integer, Integer)
        Dim sQuery As String = "select distinct FK_Aluno, FK_SituacaoMatricula, FK_Averbamento "
        sQuery &= "from m_matricula "
        sQuery &= "join M_LinhaMatricula on PK_Matricula = FK_Matricula "
        sQuery &= "join M_OfertaTurno on FK_OfertaTurno = PK_OfertaTurno "
        sQuery &= "join M_OfertaCurricular on FK_OfertaCurricular = PK_OfertaCurricular "
        sQuery &= "join M_Turma on FK_Turma = PK_Turma "
        sQuery &= "where FK_Aluno in (-1, " & Lists.ToCsv(lIdAluno) & ") And anoLectivo = " & anoLectivo
        Dim q As New QueryCommand(sQuery, "SubSonicProvider")
        Dim dt As DataTable = DataService.GetDataSet(q).Tables(0)
        Dim dicRet As New Dictionary(Of Integer, Integer)
        For Each idAluno As Integer In lIdAluno
            ' Only the student's first row is read when it has several.
            Dim rows As DataRow() = dt.Select("FK_Aluno = " & idAluno)
            If rows.Count = 0 Then
                dicRet.Item(idAluno) = 2
            Else
                Dim FK_SituacaoMatricula = rows.First().Try("FK_SituacaoMatricula", 0)
                If Lists.IsIn(FK_SituacaoMatricula, 2, 3, 4, 6) Then
                    dicRet.Item(idAluno) = 5
                Else
                    Select Case rows.First().Try("FK_Averbamento", 0)
                        Case 1
                            dicRet.Item(idAluno) = 3
                        Case 2
                            dicRet.Item(idAluno) = 4
                        Case 3
                            dicRet.Item(idAluno) = 7
                        Case 4
                            dicRet.Item(idAluno) = 6
                        Case Else
                            dicRet.Item(idAluno) = 2
                    End Select
                End If
            End If

        Next
        Return dicRet
    End Function

    ''' <summary>
    ''' Deletes the project's formadores whose professor appears in no row of dt, together with all
    ''' their links.
    ''' </summary>
    Private Sub ApagaFormadores(dt As DataTable, Projecto As Projecto, SincCEF As Boolean)
        Dim lTurmasIdsAApagar As New List(Of Integer)
        ' All actions of the project are considered. A professor found in any row of dt keeps
        ' every link, including links in turmas where he no longer teaches.
        Dim lAccoes As AccaoCollection = New AccaoCollection().Where(Accao.Columns.Fk_Projecto, Projecto.Pk_Projecto).Load
        Dim lAccoesIds As IEnumerable(Of Integer) = lAccoes.Distinct(Of Integer)(Accao.Columns.Pk_Accao)
        Dim lFormadoresEmAccao As List(Of FormadorEmAccao) = DAL.DB.Select().From(FormadorEmAccao.Schema).Where(FormadorEmAccao.Columns.Fk_Accao).In(lAccoesIds).ExecuteAsCollection(Of FormadorEmAccaoCollection).GetList()

        Dim lFormadoresIds As IEnumerable(Of Integer) = lFormadoresEmAccao.Distinct(Of Integer)(FormadorEmAccao.Columns.Fk_Formador)
        Dim lFormadores As List(Of DAL.Formador) = DAL.DB.Select().From(DAL.Formador.Schema).Where(DAL.Formador.Columns.Pk_Formador).In(lFormadoresIds).ExecuteAsCollection(Of FormadorCollection).GetList()

        Dim lProfessores = lFormadores.Distinct(Of Integer)(DAL.Formador.Columns.Fk_Professor).ToList()

        ' Each row removes its professor id; the list is distinct, so one removal per id is
        ' enough.
        For Each r As DataRow In dt.Rows
            lProfessores.Remove(r.Try("Fk_Professor", 0))
        Next
        If lProfessores.Count = 0 Then
            Exit Sub
        End If

        For Each idProfessor As Integer In lProfessores
            Dim sidProfessor As Integer = idProfessor
            ' Only the first formador found for each such professor is deleted.
            Dim sF As DAL.Formador = lFormadores.Find(Function(c) c.Fk_Professor = sidProfessor)
            If sF Is Nothing Then
                Continue For
            End If
            Dim AFS As List(Of FormadorEmAccao) = lFormadoresEmAccao.FindAll(Function(c) c.Fk_Formador = sF.Pk_Formador)
            If AFS Is Nothing Then
                Continue For
            End If
            For Each x As FormadorEmAccao In AFS
                ' Links are deleted before the formador they refer to.
                ActiveRecord(Of FormadorEmAccao).Delete(x.Pk_FormadorEmAccao)
            Next
            ActiveRecord(Of DAL.Formador).Delete(sF.Pk_Formador)
        Next
    End Sub


    ''' <summary>
    ''' Values have the form "address#postal-code-id", a null address as "" and a null postal code
    ''' as 0. A NIF with no non-deleted staff record gets "#0".
    ''' </summary>
    Private Function DaMoradasFormadores(lNIFs As List(Of String)) As Dictionary(Of String, String)
        ' One query covers all NIFs and ignores staff marked deleted. Morada and postal id are
        ' cast to VARCHAR(255) and joined with "#" in SQL.
        Dim dt = DALPESSOAL.DB.Select(DALPESSOAL.Pessoal.Columns.Cf, "ISNULL(CAST(" & DALPESSOAL.Pessoal.Columns.Morada & " AS VARCHAR(255)), '') + '#' + ISNULL(CAST(" & DALPESSOAL.Pessoal.Columns.Id_CodPostal & " AS VARCHAR(255)), '0') AS MoradaCP").From(DALPESSOAL.Pessoal.Schema).Where(DALPESSOAL.Pessoal.Columns.Cf).In(lNIFs).And(DALPESSOAL.Pessoal.Columns.Deleted).IsEqualTo(0).ExecuteDataSet().Tables(0)
        Dim dicRet As New Dictionary(Of String, String)
        ' Loops over distinct NIFs; Nothing is skipped, so no key is created for it.
        For Each nif As String In lNIFs.Distinct
            If nif Is Nothing Then
                Continue For
            End If
            ' Single quotes are doubled for the DataTable filter expression; with several staff
            ' rows for one NIF the first is used.
            Dim rows As DataRow() = dt.Select(DALPESSOAL.Pessoal.Columns.Cf & " = '" & nif.Replace("'", "''") & "'")
            If rows.Length = 0 Then
                dicRet(nif) = "#0"
                Continue For
            End If
            dicRet(nif) = rows.First().Try("MoradaCP")
        Next
        Return dicRet
    End Function

End Class
