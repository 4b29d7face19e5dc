' Copies classes, teachers, students and taught hours from the adult education database into FSE
' project records. SincronizaProfissional and SincronizaEscolar run first. For each class whose
' dates fall inside the project range, they create or update an Accao, the Formador and Formando
' records, and the FormadorEmAccao and FormandoEmAccao links. They then build the action's
' DisciplinaDaAccao rows and return the actions they touched. That list feeds the formandos,
' formadores and caracterização steps, which load link and subject rows by action id, so those
' rows have to exist already, as the first step makes them. The hour helpers split the project
' range into calendar-year windows, query S_Sumario rows per window and class, and turn start and
' end times into hours per student, teacher or subject; the class keeps no state between calls.
Imports InovarDal
Imports InovarDal.DALPESSOAL
Imports InovarDal.DALEducacaoFormacaoAdultos
Imports InovarDal.DALIDENT
Imports ProjectosFSE.Dto
Imports Gizmox.WebGUI.Forms
Imports SubSonic
Imports System.Web
Imports System.Configuration
Imports System.Web.Caching
Imports MilaLia.Core.Extensions
Imports MilaLia.Core.Extensions.Collections
Imports MilaLia.Core.Extensions.Data
Imports InovarDal.DALMISI
Imports System.Data.SqlClient
Imports InovarServices.DALDTOs

Namespace DAL

  ''' <summary>
  ''' Public entry points come in profissional and escolar pairs. The profissional ones pass True
  ''' down to the query helpers, which then merge summaries of UFCD modules (TipoModulo
  ''' 'Profissional') with the escolar ones. The escolar ones pass False and read escolar summaries
  ''' alone.
  ''' </summary>
  Public Class SincronizacaoEFAService

#Region "Cria Disciplinas por Turma"

    ''' <summary>
    ''' Upserts the DisciplinaDaAccao rows of action Pk_Curso, which callers pass as the action's
    ''' Pk_Accao, for the subjects of class Pk_Turma. Rows are matched on Fk_Disciplina against the
    ''' action's existing rows, so a rerun updates them instead of adding duplicates. Hours per
    ''' calendar year come from GetHorasPorDisciplina and land in Normal1Semestre to Normal4Semestre
    ''' by year order. With EProfissional an extra row for subject 3000 is added. Nothing is written
    ''' until the single BatchSave at the end.
    ''' </summary>
    Private Sub CriaDisciplinasPorTurma(ByVal Pk_Turma As Integer, ByVal Pk_Curso As Integer, ByVal EProfissional As Boolean)
      Dim CursoService As New InovarProfissionalDAL.DAL.TurmaService
      Dim DisciplinasDaAccaoColl As New DisciplinaDaAccaoCollection

      ' Existing subject rows of the action are loaded once; the Find calls below match against
      ' this list, and a row found here is reused and overwritten.
      Dim DisciplinasDVAccaoColl As List(Of DisciplinaDaAccao) = (From c As DisciplinaDaAccao In (New DisciplinaDaAccaoCollection).Where(DisciplinaDaAccao.Columns.Fk_Accao, Pk_Curso).Load).ToList
      'Criar as disciplinas
      Dim Turma As New InovarDal.DALEducacaoFormacaoAdultos.Turma(Pk_Turma)
      'vai buscar as UFCDs ou Disciplinas dos níveis da turma
      Dim Anos As New List(Of Integer)

      ' The years come from the class's own start and end dates, not the project's range. Once
      ' four years are stored, Continue For keeps looping without adding, because a subject row
      ' has four slots. A class running from 2021 to 2025 yields 2021, 2022, 2023 and 2024.
      For Ano = Turma.Inicio.Year To Turma.Fim.Year
        If Anos.Count = 4 Then
          Continue For
        End If
        Anos.Add(Ano)
      Next
      ' Keys look like "15#2023" (subject id, hash, year) and map to hours summed from the class's
      ' summaries.
      Dim listaDeHoras As Dictionary(Of String, Double) = GetHorasPorDisciplina(Pk_Turma, Anos)

      ' Subjects of the class as returned by EFAService.DaDisciplinasPorTurma; each one gets a row
      ' below whether or not it has summaries.
      Dim ListaAdicionaDisciplinas As List(Of DTODisciplinasEFA) = (New InovarServices.EducacaoFormacaoAdultos.EFAService).DaDisciplinasPorTurma(Pk_Turma, 0)
      For Each rowDisc In ListaAdicionaDisciplinas
        Dim disciplinaAccao As DisciplinaDaAccao = DisciplinasDVAccaoColl.Find(Function(x) x.Fk_Disciplina = rowDisc.Pk_Disciplina)

        If disciplinaAccao Is Nothing Then
          disciplinaAccao = New DisciplinaDaAccao
        End If


        'Adiciona os totais

        disciplinaAccao.Fk_Accao = Pk_Curso
        disciplinaAccao.Fk_Disciplina = rowDisc.Pk_Disciplina
        disciplinaAccao.Fk_OfertaCurricular = 0
        disciplinaAccao.Oficial = True
        disciplinaAccao.NomeExtenso = rowDisc.Disciplina

        ' Semestre counts the position of the year in Anos, so slot n gets the nth year. Example:
        ' Anos = {2022, 2023} and subject 15 give Normal1Semestre = hours at "15#2022" and
        ' Normal2Semestre = hours at "15#2023". Slots 3 and 4 are not assigned, so a reused row
        ' keeps whatever it held there. A key missing from listaDeHoras falls back to 0 through
        ' Try.
        Dim Semestre = 1
        For Each Ano In Anos
          If Semestre = 1 Then
            disciplinaAccao.Normal1Semestre = listaDeHoras.Try(rowDisc.Pk_Disciplina & "#" & Ano, 0)
          End If
          If Semestre = 2 Then
            disciplinaAccao.Normal2Semestre = listaDeHoras.Try(rowDisc.Pk_Disciplina & "#" & Ano, 0)
          End If
          If Semestre = 3 Then
            disciplinaAccao.Normal3Semestre = listaDeHoras.Try(rowDisc.Pk_Disciplina & "#" & Ano, 0)
          End If
          If Semestre = 4 Then
            disciplinaAccao.Normal4Semestre = listaDeHoras.Try(rowDisc.Pk_Disciplina & "#" & Ano, 0)
          End If
          Semestre += 1
        Next
        ' TotalNormal sums the four slots as they stand after the loop, including any untouched
        ' slots of a reused row.
        disciplinaAccao.TotalNormal = disciplinaAccao.Normal1Semestre + disciplinaAccao.Normal2Semestre + disciplinaAccao.Normal3Semestre + disciplinaAccao.Normal4Semestre
        ' Reused and new rows alike go into the collection, which is saved in one batch after both
        ' loops.
        DisciplinasDaAccaoColl.Add(disciplinaAccao)
      Next

      ' Profissional actions also get a row for subject 3000 named "Formação Tecnológica". 3000 is
      ' the same id DaDataSetComDadosCaracterizacao gives to UFCD summaries without a subject, so
      ' the caracterização step later finds this row by Fk_Disciplina.
      If EProfissional Then

        Dim Formacao As DisciplinaDaAccao = DisciplinasDVAccaoColl.Find(Function(x) x.Fk_Disciplina = 3000)
        If Formacao Is Nothing Then
          Formacao = New DisciplinaDaAccao
        End If

        Formacao.Fk_Accao = Pk_Curso
        Formacao.Fk_Disciplina = 3000
        Formacao.Fk_OfertaCurricular = 0
        Formacao.Oficial = True
        Formacao.NomeExtenso = "Formação Tecnológica"
        Dim Semestre = 1
        ' Same year-to-slot mapping as for the subjects above, but the hours are read under
        ' subject id -1. Only summaries whose Fk_Disciplina is -1 contribute; with none, the
        ' reached slots get the 0 fallback.
        For Each Ano In Anos
          If Semestre = 1 Then
            Formacao.Normal1Semestre = listaDeHoras.Try("-1#" & Ano, 0)
          End If
          If Semestre = 2 Then
            Formacao.Normal2Semestre = listaDeHoras.Try("-1#" & Ano, 0)
          End If
          If Semestre = 3 Then
            Formacao.Normal3Semestre = listaDeHoras.Try("-1#" & Ano, 0)
          End If
          If Semestre = 4 Then
            Formacao.Normal4Semestre = listaDeHoras.Try("-1#" & Ano, 0)
          End If
          Semestre += 1
        Next
        Formacao.TotalNormal = Formacao.Normal1Semestre + Formacao.Normal2Semestre + Formacao.Normal3Semestre + Formacao.Normal4Semestre
        DisciplinasDaAccaoColl.Add(Formacao)

      End If
      ' One batch saves both the reused rows and the new ones; up to here the method has only read
      ' from the database.
      DisciplinasDaAccaoColl.BatchSave()

    End Sub
    ''' <summary>
    ''' Devolve Duração das UFCD por turma
    ''' </summary>
    ''' <param name="fkTurma"></param>
    ''' <param name="lAnos"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function GetHorasPorDisciplina(fkTurma As Integer, ByVal lAnos As List(Of Integer)) As Dictionary(Of String, Double)

      ' Reads the class's summaries with no date filter. For each distinct subject in them and
      ' each year in lAnos, it sums end time minus start time of that subject's summaries dated in
      ' that year. Each subject and year pair gets an entry, 0 when no summary matches. A subject
      ' whose summaries all fall outside lAnos still gets zero entries for the requested years.
      Dim LSumarios As List(Of Sumario) = (New SumarioCollection).Where(Sumario.Columns.Fk_Turma, fkTurma).Load.GetList
      Dim d As New Dictionary(Of String, Double)

      For Each id As Integer In (From x As InovarDal.DALEducacaoFormacaoAdultos.Sumario In LSumarios Select x.Fk_Disciplina).Distinct


        For Each ano In lAnos
          Dim sumariosAno As IEnumerable(Of Sumario) = From ss As Sumario In LSumarios Where ss.Fk_Disciplina = id And ss.Data.Year = ano

          Dim horasTotais As Double = 0
          For Each rowSumario In sumariosAno
            Dim horaIniSumario() As String = Split(rowSumario.HoraInicio, ":")
            Dim horaFinSumario() As String = Split(rowSumario.HoraFim, ":")
            ' HoraInicio and HoraFim are "h:mm" strings; Split gives the hour and minute parts,
            ' which VB converts to Integer for the TimeSpan constructor. Example: 09:00 to 10:30
            ' adds 1.5 hours to horasTotais.
            Dim tsIni As TimeSpan = New TimeSpan(horaIniSumario(0), horaIniSumario(1), 0)
            Dim tsFim As TimeSpan = New TimeSpan(horaFinSumario(0), horaFinSumario(1), 0)
            Dim tsTotal As TimeSpan = tsFim - tsIni
            horasTotais += tsTotal.TotalHours
          Next

          ' The key is built exactly as CriaDisciplinasPorTurma builds its lookup key (subject id,
          ' "#", year), so both sides have to keep this format together.
          d.Item(id & "#" & ano) = horasTotais
        Next


      Next

      Return d

    End Function

    ''' <summary>
    ''' Returns the Morada of the Pessoal record whose NumeroIdentificacao equals BI, or an empty
    ''' string when no saved record is found (a new object or key 0).
    ''' </summary>
    Private Function DaMoradaFormador(ByVal BI As String) As String
      Dim Pessoal As New Pessoal(Pessoal.Columns.NumeroIdentificacao, BI)
      If Pessoal IsNot Nothing AndAlso Not Pessoal.IsNew AndAlso Pessoal.Pk_Pessoal <> 0 Then
        Return Pessoal.Morada
      Else
        Return ""
      End If

    End Function

    ''' <summary>
    ''' Builds a postcode line for the Pessoal record with identification BI, or "" when that record
    ''' is missing. The profissional branch writes "Codigo - CP3 Localidade" with spaces around the
    ''' dash. The other branch writes "Codigo-CP3 Localidade" and returns "" when the MISI postcode
    ''' row is missing. The callers in this class pass False.
    ''' </summary>
    Private Function DaCodigoPostal(ByVal BI As String, ByVal EProfissional As Boolean) As String
      Dim Pessoal As New Pessoal(Pessoal.Columns.NumeroIdentificacao, BI)
      If Pessoal IsNot Nothing AndAlso Not Pessoal.IsNew AndAlso Pessoal.Pk_Pessoal <> 0 Then
        If EProfissional Then
          Dim CodPostal As New InovarProfissionalDAL.DAL.T_Codigos_Postai(Pessoal.Id_CodPostal)
          Return CodPostal.Codigo & If(CodPostal.CP3 = "", "", " - " & CodPostal.CP3) & " " & CodPostal.Localidade
        Else
          Dim CodPosta As New InovarDal.DALMISI.T_Codigos_Postai(InovarDal.DALMISI.T_Codigos_Postai.Columns.Id, Pessoal.Id_CodPostal)
          If CodPosta IsNot Nothing AndAlso Not CodPosta.IsNew AndAlso CodPosta.Id <> 0 Then
            Dim codigo As String = ""
            Dim cp3 As String = ""
            Dim localidade As String = ""

            codigo = CodPosta.Codigo
            cp3 = CodPosta.CP3
            localidade = CodPosta.Localidade

            ' Example: Codigo "1000", CP3 "001" and Localidade "X" give "1000-001 X"; an empty CP3
            ' gives "1000 X".
            Return codigo & If(cp3 = "", "", "-" & cp3) & " " & localidade
          Else
            Return ""
          End If
        End If
      Else
        Return ""
      End If

    End Function

    ''' <summary>
    ''' Turns a duration into hours with the minutes scaled to hundredths, written as
    ''' "hours,hundredths" and parsed by UtilService.CDouble. Example: 36 h 45 min gives
    ''' Floor(TotalHours) = 36 and 45 * 100 / 60 = 75, so "36,75" and 36.75. 1 h 05 min gives 8.33,
    ''' rounded to 8 and padded to "1,08". Seconds are dropped, and 59 minutes gives 98, so the
    ''' fraction stays below 100. Whole days count through TotalHours.
    ''' </summary>
    Private Function CHoursToDecimal(ByVal Data As TimeSpan) As Double
      Dim horas As Integer = CInt(Math.Floor(Data.TotalHours))
      Dim minutos As Integer = Data.Minutes
      Dim minToHour As Double = ((minutos * 100) / 60)
      Dim roundedDouble As Double = Math.Round(minToHour)

      Return UtilService.CDouble(horas & "," & roundedDouble.ToString("00"))
    End Function


#End Region

#Region "1 Sincronizar Turmas/Cursos"

    ''' <summary>
    ''' Returns one row per combination of class, teacher and enrolment for profissional classes.
    ''' These are classes lying wholly inside the range, with CodigoReferenciaUFCD &lt;&gt; 0 and
    ''' Financiamento = 1. The first query takes teachers from UFCD modules and the second from
    ''' ordinary modules. Both use outer joins, so a class without teachers or enrolments still
    ''' appears with nulls in those columns. The SQL reads the date strings with style 105,
    ''' day-month-year, so the caller's short date format has to put the day first.
    ''' </summary>
    Private Function DaDataSetComDadosTurmasProfissional(ByVal dataInicio As String, ByVal dataFim As String) As DataTable
      Dim sqlSt As String
      '##### UFCD 
      Dim dt As DataTable

      sqlSt = "SELECT M_Turma.Pk_Turma, M_Turma.Designacao, M_Turma.Nome, M_ProfessorUfcd.Fk_Professor, M_Matricula.Fk_Aluno, M_Matricula.Fk_Situacao, M_Matricula.Data, M_Matricula.DataSituacao "
      sqlSt &= "FROM M_ProfessorUfcd RIGHT OUTER JOIN "
      sqlSt &= "M_ModuloUfcdTurma ON M_ProfessorUfcd.Fk_ModuloUfcdTurma = M_ModuloUfcdTurma.Pk_ModuloUfcdTurma RIGHT OUTER JOIN "
      sqlSt &= "M_Turma ON M_ModuloUfcdTurma.Fk_Turma = M_Turma.Pk_Turma LEFT OUTER JOIN "
      sqlSt &= "M_Matricula ON M_Turma.Pk_Turma = M_Matricula.Fk_Turma "
      sqlSt &= "WHERE M_Turma.Inicio >= CONVERT(DATETIME, '" & dataInicio & "', 105) AND M_Turma.Fim <= CONVERT(DATETIME, '" & dataFim & "', 105) AND M_Turma.CodigoReferenciaUFCD <> 0 AND M_Turma.Financiamento = 1"

      dt = UtilService.GetDataSet(System.Configuration.ConfigurationManager.AppSettings.Get("EducacaoFormacaoAdultosCnnStr"), sqlSt).Tables(0)


      '##### Disciplinas
      Dim dt2 As DataTable

      sqlSt = "SELECT M_Turma.Pk_Turma, M_Turma.Designacao, M_Turma.Nome, M_ProfessorModulo.Fk_Professor, M_Matricula.Fk_Aluno, M_Matricula.Fk_Situacao, M_Matricula.Data, M_Matricula.DataSituacao "
      sqlSt &= "FROM M_Matricula RIGHT OUTER JOIN "
      sqlSt &= "M_Turma ON M_Matricula.Fk_Turma = M_Turma.Pk_Turma LEFT OUTER JOIN "
      sqlSt &= "M_ProfessorModulo RIGHT OUTER JOIN "
      sqlSt &= "M_ModuloTurma ON M_ProfessorModulo.Fk_ModuloTurma = M_ModuloTurma.Pk_ModuloTurma ON M_Turma.Pk_Turma = M_ModuloTurma.Fk_Turma "
      sqlSt &= "WHERE M_Turma.Inicio >= CONVERT(DATETIME, '" & dataInicio & "', 105) AND M_Turma.Fim <= CONVERT(DATETIME, '" & dataFim & "', 105) AND M_Turma.CodigoReferenciaUFCD <> 0 AND M_Turma.Financiamento = 1"

      dt2 = UtilService.GetDataSet(System.Configuration.ConfigurationManager.AppSettings.Get("EducacaoFormacaoAdultosCnnStr"), sqlSt).Tables(0)

      ' The tables have no primary key, so Merge appends the second query's rows. A class and
      ' student pair can appear several times, once per teacher row, and the caller copes with
      ' that through Distinct and Find.
      dt.Merge(dt2)

      Return dt


    End Function

    ''' <summary>
    ''' Creates or updates, for each profissional class in the project range, an Accao plus its
    ''' teachers, students and the links between them, then builds the subject rows. New entities
    ''' are saved on the spot so their keys exist for the links, and every touched entity also goes
    ''' into a project collection saved in batches at the end. Returns Nothing, not an empty list,
    ''' when the query has no rows. Otherwise it returns the actions touched, which the later
    ''' synchronisation steps take as input.
    ''' </summary>
    Public Function SincronizaProfissional(ProjectoActivo As Projecto, TemGestContEsc As Boolean) As List(Of Accao)

      Dim dt As DataTable = DaDataSetComDadosTurmasProfissional(ProjectoActivo.DataInicio.ToShortDateString, ProjectoActivo.DataFim.ToShortDateString)
      If dt.Rows.Count = 0 Then
        Return Nothing
      End If
      ' Called before the loop below, which converts teacher and student ids with CInt and treats
      ' a teacher id of 0 as no teacher.
      dt.UnNullify()

      Dim listaTurmas As List(Of Integer) = dt.Distinct(Of Integer)(Turma.Columns.Pk_Turma)
      Dim DicNomeTurmas As New Dictionary(Of Integer, String)
      Dim DicDesignacao As New Dictionary(Of Integer, String)

      ' All rows of a class carry the same M_Turma name and designation, so keeping the first
      ' value seen per class loses nothing.
      For Each row As DataRow In dt.Rows
        If Not DicNomeTurmas.ContainsKey(row.Item(Turma.Columns.Pk_Turma)) Then
          DicNomeTurmas.Add(row.Item(Turma.Columns.Pk_Turma), row.Item(Turma.Columns.Nome))
        End If
        If Not DicDesignacao.ContainsKey(row.Item(Turma.Columns.Pk_Turma)) Then
          DicDesignacao.Add(row.Item(Turma.Columns.Pk_Turma), row.Item(Turma.Columns.Designacao))
        End If
      Next

      Dim colProfs As List(Of Integer) = dt.Distinct(Of Integer)("FK_Professor").ToList()


      Dim ColAlunos As List(Of Integer) = dt.Distinct(Of Integer)(Matricula.Columns.Fk_Aluno)

      ' Identity data for all enrolled students is fetched in one query; the per-row loop searches
      ' this list instead of querying per student.
      Dim ColIdentAlunos As List(Of IdentAluno) = InovarDal.DALIDENT.DB.Select().From(IdentAluno.Schema).Where(IdentAluno.Columns.Pk_IdentAluno).In(ColAlunos).ExecuteAsCollection(Of IdentAlunoCollection)().GetList()

      Dim ColCodPostais As IEnumerable(Of Integer) = ColIdentAlunos.Distinct(Of Integer)(IdentAluno.Columns.Id_Codigo_Postal)
      ' Postcodes of those students are read in one query on the MISI connection; rows are later
      ' picked by ID and read by column position.
      Dim StSqlCP As String = "SELECT * FROM T_CODIGOS_POSTAIS WHERE ID IN " & UtilService.BuildIN(ColCodPostais, "")
      Dim DsCodPostais As DataSet = UtilService.GetDataSet(SubSonic.DataService.GetInstance("SubSonicProviderMISI").DefaultConnectionString, StSqlCP)


      ' Formadores for these teachers in this project, or with no project at all, are candidates
      ' for reuse; a reused one ends up in this project because Fk_Projecto is assigned below.
      Dim ColFormadores As List(Of Formador) = DB.Select().From(Formador.Schema).Where(Formador.Columns.Fk_Professor).In(colProfs).And(Formador.Columns.Fk_Projecto).IsEqualTo(ProjectoActivo.Pk_Projecto).Or(Formador.Columns.Fk_Projecto).IsNull().ExecuteAsCollection(Of FormadorCollection)().GetList()
      Dim ColFormadoresDoProjecto As New FormadorCollection
      Dim ColFormandos As List(Of Formando) = DB.Select().From(Formando.Schema).Where(Formando.Columns.Fk_Aluno).In(ColAlunos).ExecuteAsCollection(Of FormandoCollection)().GetList()
      Dim ColFormandosDoProjecto As New FormandoCollection

      ' Existing actions are matched by Fk_Turma within this project. A class synced under another
      ' project gets its own action here.
      Dim ColAcções As List(Of Accao) = DB.Select().From(Accao.Schema).Where(Accao.Columns.Fk_Turma).In(listaTurmas).And(Accao.Columns.Fk_Projecto).IsEqualTo(ProjectoActivo.Pk_Projecto).ExecuteAsCollection(Of AccaoCollection)().GetList()
      Dim ColAcçoesDoProjecto As New AccaoCollection
      ' Link rows are loaded only for actions that already existed, so a class that gets a new
      ' Accao in this run has all its links created new.
      Dim ColAcçoesParaSinc As IEnumerable(Of Integer) = (ColAcções).Distinct(Accao.Columns.Pk_Accao)

      Dim ColFormadoresEmAcção As List(Of FormadorEmAccao) = DB.Select().From(FormadorEmAccao.Schema).Where(FormadorEmAccao.Columns.Fk_Accao).In(ColAcçoesParaSinc).ExecuteAsCollection(Of FormadorEmAccaoCollection)().GetList()
      Dim ColFormadoresEmAcçãoDoProjecto As New FormadorEmAccaoCollection
      Dim ColForEmAccao As List(Of FormandoEmAccao) = DB.Select().From(FormandoEmAccao.Schema).Where(FormandoEmAccao.Columns.Fk_Accao).In(ColAcçoesParaSinc).ExecuteAsCollection(Of FormandoEmAccaoCollection)().GetList()
      Dim ColFormandosEmAccaoDoProjecto As New FormandoEmAccaoCollection

      ' All professors are loaded once and searched per row by Pk_Professor.
      Dim ColProfessores As List(Of Professor) = (New ProfessorCollection).Load.GetList

      For Each pkTurma In listaTurmas
        'Cria e actualiza Turmas
        Dim accaoTurma As Accao = ColAcções.Find(Function(c) c.Fk_Turma = pkTurma)

        If accaoTurma Is Nothing Then
          accaoTurma = New Accao
        End If
        ' The Turma record supplies start and end dates; Ano takes the start year.
        Dim objTurma As New Turma(pkTurma)
        accaoTurma.Designacao = DicDesignacao(pkTurma)
        accaoTurma.Fk_Turma = pkTurma

        accaoTurma.DesignacaoTurma = DicNomeTurmas(pkTurma)
        accaoTurma.Fk_Projecto = ProjectoActivo.Pk_Projecto
        accaoTurma.Ano = objTurma.Inicio.Year
        accaoTurma.Inicio = objTurma.Inicio
        accaoTurma.Fim = objTurma.Fim
        accaoTurma.DataInicioCiclo = objTurma.Inicio
        accaoTurma.DataFimCiclo = objTurma.Fim

        ' A new action is saved at once so Pk_Accao exists for the links made below. Existing
        ' actions wait for the batch save at the end, after NumeroAlunosRealizado is set.
        If accaoTurma.IsNew Then
          accaoTurma.Save()
        End If

        ' Holds the distinct Pk_FormandoFSE values of the students processed for this class, and
        ' its count becomes NumeroAlunosRealizado. A student appears on one row per teacher, which
        ' is why duplicates are checked.
        Dim ListIDAlunosTurma As New List(Of Integer)
        ' Rows of this class only, selected with a filter expression such as "Pk_Turma = 12".
        For Each rowDadosTurma In dt.Select(Turma.Columns.Pk_Turma & " = " & pkTurma)

          Dim FkAluno As Integer = 0


          Dim IdForm As Integer = CInt(rowDadosTurma.Item("Fk_Professor"))

          Dim objProfessor As Professor = Nothing
          If IdForm <> 0 Then
            objProfessor = ColProfessores.Find(Function(d) d.Pk_Professor = IdForm)
          End If
          ' A missing teacher, or one with no NIF, only skips the teacher part. The student on
          ' this row is still processed below.
          If objProfessor IsNot Nothing AndAlso Not String.IsNullOrEmpty(objProfessor.NumeroContribuinte) Then
            ' A Formador is matched on both teacher id and NIF, so a teacher whose NIF has changed
            ' gets a new Formador instead of an update to the old one.
            Dim Formador As Formador = ColFormadores.Find(Function(f) f.Fk_Professor = IdForm And f.NIF = objProfessor.NumeroContribuinte)

            If Formador Is Nothing Then
              Formador = New Formador
            End If

            Formador.Fk_Professor = IdForm
            Formador.Nome = objProfessor.Nome
            Formador.NIF = objProfessor.NumeroContribuinte
            Formador.Email = If(objProfessor.Email Is Nothing, "", objProfessor.Email)

            ' An empty NumID leaves any document number already stored on a reused Formador.
            If objProfessor.NumID IsNot Nothing AndAlso objProfessor.NumID <> "" Then
              Formador.NumeroDocumentoIdentificacao = objProfessor.NumID
            End If

            Dim Tlm As String = objProfessor.Telefone


            ' Removes slashes, backslashes and hyphens and keeps the first nine characters.
            ' Example: "912-345/678" becomes "912345678"; spaces stay, so "912 345 678" becomes
            ' "912 345 6".
            If Tlm <> "" Then
              Dim Tlm2 As String = Tlm.Replace("/", "")
              Dim Tlm3 As String = Tlm2.Replace("\", "")
              Dim Tlm4 As String = Tlm3.Replace("-", "")
              Tlm = Mid(Tlm4, 1, 9)
            End If


            Formador.Telefone = Tlm
            Formador.Tipo = TipoFormador.Pedagógico
            ' Fk_Vinculo is defaulted only when unset, so a value given earlier to a reused
            ' Formador survives reruns; Independente is reset to False in that same case.
            If Formador.Fk_Vinculo = 0 Then
              Formador.Fk_Vinculo = Financiamento.SemFinanciamento
              Formador.Independente = False
            End If

            Formador.Pais = "Portugal"
            Formador.Fk_Projecto = ProjectoActivo.Pk_Projecto
            ' With TemGestContEsc, address and postcode come from the Pessoal record matched by
            ' NumID and are overwritten with "" when no record matches.
            If TemGestContEsc Then

              Formador.Morada = DaMoradaFormador(objProfessor.NumID)
              Formador.CodigoPostal = DaCodigoPostal(objProfessor.NumID, False)

            End If

            ' A new Formador is saved so Pk_Formador exists for the link. It is then added to
            ' ColFormadores, so the next rows of the same teacher in this run reuse it instead of
            ' creating another.
            If Formador.IsNew Then
              Formador.Save()
              ColFormadores.Add(Formador)
            End If
            ColFormadoresDoProjecto.Add(Formador)

            'Cria e actualiza Formador em acção
            Dim FormadorEmAccao As FormadorEmAccao = ColFormadoresEmAcção.Find(Function(f) f.Fk_Formador = Formador.Pk_Formador And f.Fk_Accao = accaoTurma.Pk_Accao)
            ' The link is matched on formador and action; a new one is saved and added to the list
            ' so later rows for the same pair reuse it.
            If FormadorEmAccao Is Nothing Then
              FormadorEmAccao = New FormadorEmAccao
            End If

            FormadorEmAccao.Fk_Formador = Formador.Pk_Formador
            FormadorEmAccao.Fk_Accao = accaoTurma.Pk_Accao
            If FormadorEmAccao.IsNew Then
              FormadorEmAccao.Save()
              ColFormadoresEmAcção.Add(FormadorEmAccao)
            End If
            ColFormadoresEmAcçãoDoProjecto.Add(FormadorEmAccao)
          End If

          FkAluno = CInt(rowDadosTurma.Item(Matricula.Columns.Fk_Aluno))

          Dim iAluno As IdentAluno = ColIdentAlunos.Find(Function(a) a.Pk_IdentAluno = FkAluno)

          ' A student without an IdentAluno record skips the rest of this row only; the teacher
          ' part above has already been applied.
          If iAluno Is Nothing Then
            Continue For
          End If
          ' Postcode rows for the student's Id_Codigo_Postal; an empty result leaves CodigoPostal
          ' as it was.
          Dim dadosCodPostais As List(Of DataRow) = DsCodPostais.Tables(0).Select("ID = " & iAluno.Id_Codigo_Postal).ToList

          ' Formando is matched on Fk_Aluno alone, with no project filter, so one Formando record
          ' can be shared by several projects and classes.
          Dim Formando As Formando = ColFormandos.Find(Function(f) f.Fk_Aluno = FkAluno)

          If Formando Is Nothing Then
            Formando = New Formando
          End If
          ' Missing enrolment or status dates fall back to 1 January 1900 through Try.
          Formando.DataMatricula = rowDadosTurma.Try(Of Date)(Matricula.Columns.Data, New Date(1900, 1, 1))
          Formando.DataSituacao = rowDadosTurma.Try(Of Date)(Matricula.Columns.DataSituacao, New Date(1900, 1, 1))
          Formando.Processo = iAluno.NumeroProcesso
          Formando.NIF = iAluno.NFiscal
          Formando.Nome = iAluno.Nome
          Formando.Fk_Aluno = iAluno.Pk_IdentAluno
          Formando.Fk_SituacaoMatricula = rowDadosTurma.Item(Matricula.Columns.Fk_Situacao)
          '1= BI, 2= CC, 3= Cartão de refugiado, 4= Comprovativo de pedido de asilo , 5= Comprovativo de AIMA com indicação do serviço de acolhimento ISS, 
          '6= Passaporte Título de residência, 7= Outro, 8= Cartão de Cidadão, 9= Cartão de Beneficiário da Segurança Social
          '1 = Bilhete de Identidade, 2 = Cartão de Cidadão, 3 = Cartão de Refugiado, 4 = Comprovativo de Pedido de Asilo, 5 = Comprovativo ADIMA, 6 = Passaporte Título de Residência, 7 = Outro
          Select Case iAluno.Id_TipoDocIdent
            ' Ids not listed here leave Fk_TipoDocumentoIdentificacao untouched: a new Formando
            ' keeps its default and a reused one keeps its previous type. Ids 1, 2 and 4 all map
            ' to BI.
            Case 1
              Formando.Fk_TipoDocumentoIdentificacao = TipoDocumentoIdentificacao.BI
            Case 2
              Formando.Fk_TipoDocumentoIdentificacao = TipoDocumentoIdentificacao.BI
            Case 3
              Formando.Fk_TipoDocumentoIdentificacao = TipoDocumentoIdentificacao.CartaoRefugiado
            Case 4
              Formando.Fk_TipoDocumentoIdentificacao = TipoDocumentoIdentificacao.BI
            Case 5
              Formando.Fk_TipoDocumentoIdentificacao = TipoDocumentoIdentificacao.CRRIFE
            Case 9
              Formando.Fk_TipoDocumentoIdentificacao = TipoDocumentoIdentificacao.PassaporteRES
          End Select

          ' The profissional sync takes the document number from Bi, while SincronizaEscolar takes
          ' it from OutroDocIdent.
          Formando.NumeroDocumentoIdentificacao = iAluno.Bi
          Formando.DataNascimento = iAluno.Nascimento
          Formando.Sexo = iAluno.Sexo

          ' Nationality is translated by FormandosServices.GetNacionalidadeFSELigacao, one call
          ' per row.
          Formando.Fk_Nacionalidade = (New FormandosServices).GetNacionalidadeFSELigacao(iAluno.Id_Nacionalidade)
          Formando.Fk_EscalaoRendimento = EscalaoRendimento.Sem_Informacao
          Formando.AbrangidoASE = False
          Formando.Residencia = iAluno.Residencia


          Formando.Email = iAluno.Email

          Formando.NumPessoasAgregado = iAluno.NElementosAgregado
          If dadosCodPostais.Count <> 0 Then
            Dim cp1 As String = ""
            Dim cp2 As String = ""
            Dim cp3 As String = ""


            ' Columns 2, 3 and 4 of the SELECT * result are read by position, so the result
            ' depends on the column order of T_CODIGOS_POSTAIS, and null parts become empty
            ' strings. Example: "1000", "001" and "X" give "1000-001 X", and an empty second part
            ' gives "1000 X".
            If dadosCodPostais.Item(0)(2) IsNot DBNull.Value Then
              cp1 = dadosCodPostais.Item(0)(2)
            End If
            If dadosCodPostais.Item(0)(3) IsNot DBNull.Value Then
              cp2 = dadosCodPostais.Item(0)(3)
            End If

            If dadosCodPostais.Item(0)(4) IsNot DBNull.Value Then
              cp3 = dadosCodPostais.Item(0)(4)
            End If

            Formando.CodigoPostal = cp1 & If(cp2 = "", "", "-" & cp2) & " " & cp3
          End If
          Formando.Fk_Habilitacoes = 4
          Formando.Fk_SituacaoFormando = SituacoesFormando.Inscrito
          Formando.Telefone = iAluno.TELEFONE1
          ' A new Formando is saved first because the count and the link below need
          ' Pk_FormandoFSE. It is then added to ColFormandos so the student's other rows reuse it.
          If Formando.IsNew Then
            Formando.Save()
            ColFormandos.Add(Formando)
          End If
          ColFormandosDoProjecto.Add(Formando)

          If Not ListIDAlunosTurma.Contains(Formando.Pk_FormandoFSE) Then
            ListIDAlunosTurma.Add(Formando.Pk_FormandoFSE)
          End If

          ' The link is matched on formando and action; EscalaoASE is reset to "" on each run.
          Dim FormandoEmAccao As FormandoEmAccao = ColForEmAccao.Find(Function(f) f.Fk_Formando = Formando.Pk_FormandoFSE And f.Fk_Accao = accaoTurma.Pk_Accao)
          If FormandoEmAccao Is Nothing Then
            FormandoEmAccao = New FormandoEmAccao
          End If
          FormandoEmAccao.Fk_Formando = Formando.Pk_FormandoFSE
          FormandoEmAccao.Fk_Accao = accaoTurma.Pk_Accao
          FormandoEmAccao.EscalaoASE = ""
          If FormandoEmAccao.IsNew Then
            FormandoEmAccao.Save()
            ColForEmAccao.Add(FormandoEmAccao)
          End If
          ColFormandosEmAccaoDoProjecto.Add(FormandoEmAccao)
        Next

        ' The count covers students that passed the IdentAluno check; the value reaches the
        ' database with the batch save of the actions.
        accaoTurma.NumeroAlunosRealizado = ListIDAlunosTurma.Count
        ' True adds the subject-3000 row. This needs Pk_Accao, which exists because new actions
        ' were saved above.
        CriaDisciplinasPorTurma(pkTurma, accaoTurma.Pk_Accao, True)

        ColAcçoesDoProjecto.Add(accaoTurma)
      Next
      ' These batch saves persist the updates to existing rows. New rows were already inserted
      ' above, so their keys were in place before the links pointing to them were made.
      ColFormadoresDoProjecto.BatchSave()
      ColFormandosDoProjecto.BatchSave()
      ColFormadoresEmAcçãoDoProjecto.BatchSave()
      ColFormandosEmAccaoDoProjecto.BatchSave()
      ColAcçoesDoProjecto.BatchSave()

      ' The returned actions are the input of the formandos, formadores and caracterização steps.
      Return ColAcçoesDoProjecto.GetList
    End Function

#End Region

#Region "3 Sincronizar Formandos"

#Region "Profissional"

    ''' <summary>
    ''' Fills the hours and days of the existing FormandoEmAccao rows of the given actions from
    ''' summaries and absences in the project's date range. It then sets each action's
    ''' VolumeRealizado to the sum of its students' TotalHoras. Links whose Formando is not among
    ''' the students with computed hours are skipped.
    ''' </summary>
    Public Sub SincronizaFormandosProfissional(ByVal Lista As List(Of Accao), projecto As Projecto)
      Dim ListaTurmas As List(Of Integer) = Lista.Distinct(Of Integer)(Accao.Columns.Fk_Turma).ToList

      ' Hours for all classes of the actions, computed over the project's range with UFCD
      ' summaries included.
      Dim ListaHoras As List(Of ProjectosFSE.Dto.DTOAlunosParaFSE) = DaHorasAlunos(ListaTurmas, projecto.DataInicio, projecto.DataFim, True)


      Dim ListaAlunos As IEnumerable(Of Integer) = ListaHoras.Distinct(Of Integer)("Pk_Aluno")
      Dim ListaFormandosNoSistema As List(Of Formando) = DB.Select().From(Formando.Schema).Where(Formando.Columns.Fk_Aluno).In(ListaAlunos).ExecuteAsCollection(Of FormandoCollection)().ToList
      Dim ListaAccoes As IEnumerable(Of Integer) = Lista.Distinct(Of Integer)(Accao.Columns.Pk_Accao)
      Dim ListaForEmAccao As List(Of FormandoEmAccao) = DB.Select().From(FormandoEmAccao.Schema).Where(FormandoEmAccao.Columns.Fk_Accao).In(ListaAccoes).ExecuteAsCollection(Of FormandoEmAccaoCollection)().ToList
      Dim ListaFormandosEmAccaoInk As New FormandoEmAccaoCollection

      For Each Accao In Lista
        ' Links of this action only, taken from the list loaded once for all actions.
        Dim ListaForEmAccaoNaAccao As List(Of FormandoEmAccao) = ListaForEmAccao.FindAll(Function(x) x.Fk_Accao = Accao.Pk_Accao)
        '' projecto fse 2.0
        Dim TotalHoras As Double = 0

        For Each ForEmAccao As FormandoEmAccao In ListaForEmAccaoNaAccao

          Dim Fk_Aluno As Integer = 0
          Dim chaveAluno = ForEmAccao.Fk_Formando
          Fk_Aluno = 0

          Dim iFormando As Formando = ListaFormandosNoSistema.Find(Function(f) f.Pk_FormandoFSE = chaveAluno)

          If iFormando Is Nothing Then
            Continue For
          End If

          Fk_Aluno = iFormando.Fk_Aluno

          ' ListaHoras holds the entries of all classes in Lista, and Find returns the first one
          ' for this student id.
          Dim HorasAluno As DTOAlunosParaFSE = ListaHoras.Find(Function(x) x.Pk_Aluno = Fk_Aluno)

          'periodo fct
          ForEmAccao.HorasFCT1Semestre = HorasAluno.HorasFCT1Ano
          ForEmAccao.HorasFCT2Semestre = HorasAluno.HorasFCT2Ano
          ForEmAccao.HorasFCT3Semestre = HorasAluno.HorasFCT3Ano
          ForEmAccao.DiasFCT1Semestre = HorasAluno.DiasFCT1Ano
          ForEmAccao.DiasFCT2Semestre = HorasAluno.DiasFCT2Ano
          ForEmAccao.DiasFCT3Semestre = HorasAluno.DiasFCT3Ano


          'Sala
          ForEmAccao.HorasSala1Semestre = HorasAluno.HorasSala1Ano
          ForEmAccao.HorasSala2Semestre = HorasAluno.HorasSala2Ano
          ForEmAccao.HorasSala3Semestre = HorasAluno.HorasSala3Ano
          ForEmAccao.DiasSala1Semestre = HorasAluno.DiasSala1Ano
          ForEmAccao.DiasSala2Semestre = HorasAluno.DiasSala2Ano
          ForEmAccao.DiasSala3Semestre = HorasAluno.DiasSala3Ano

          'totais
          ForEmAccao.TotalDias = HorasAluno.TotalDias
          ForEmAccao.TotalHoras = HorasAluno.TotalHoras

          ListaFormandosEmAccaoInk.Add(ForEmAccao)

          TotalHoras += ForEmAccao.TotalHoras


        Next

        'Actualiza total de horas formandos em accão
        Accao.VolumeRealizado = TotalHoras
        ' Each action is saved on its own here, while the link rows are saved in one batch after
        ' the loop.
        Accao.Save()

      Next
      ListaFormandosEmAccaoInk.BatchSave()

    End Sub

#End Region

#End Region

#Region "4 Sincronizar Formadores"

#Region "Profissional"

    ''' <summary>
    ''' Fills the per-year hours of the FormadorEmAccao links of the given actions from summary
    ''' times in the project range. Formadores are looked up in this project only, so the ones step
    ''' 1 created or moved into the project are found. Teachers without hours in the action's class
    ''' are skipped.
    ''' </summary>
    Public Sub sincronizaFormadoresProfissional(ByVal lista As List(Of Accao), projecto As Projecto)

      Dim ListTurmas As List(Of Integer) = lista.Distinct(Of Integer)(Accao.Columns.Fk_Turma).ToList
      ' DaHorasProfs stores an entry for each class id in ListTurmas, and ListTurmas comes from
      ' lista, so the lookup by objAccao.Fk_Turma below finds a key for each action.
      Dim HorasPorTurma As Dictionary(Of Integer, List(Of DTOProfessoresParaFSE)) = DaHorasProfs(ListTurmas, projecto.DataInicio, projecto.DataFim, True)
      Dim ListaHoras As List(Of ProjectosFSE.Dto.DTOProfessoresParaFSE) = HorasPorTurma.Values.SelectMany(Function(l) l).ToList
      Dim ListaProfessores As IEnumerable(Of Integer) = ListaHoras.Distinct(Of Integer)("Pk_professor")
      Dim ListaFormadoresNoSistema As List(Of Formador) = DB.Select().From(Formador.Schema).Where(Formador.Columns.Fk_Professor).In(ListaProfessores).And(Formador.Columns.Fk_Projecto).IsEqualTo(projecto.Pk_Projecto).ExecuteAsCollection(Of FormadorCollection)().ToList
      Dim ListaFormadores As IEnumerable(Of Integer) = ListaFormadoresNoSistema.Distinct(Of Integer)(Formador.Columns.Pk_Formador)
      ' Links are loaded by formador for any action and narrowed to the current action inside the
      ' loop.
      Dim ListaFormadorEmAccao As List(Of FormadorEmAccao) = DB.Select().From(FormadorEmAccao.Schema).Where(FormadorEmAccao.Columns.Fk_Formador).In(ListaFormadores).ExecuteAsCollection(Of FormadorEmAccaoCollection)().ToList
      Dim ListaFormadorEmAccaoInk As New FormadorEmAccaoCollection

      For Each objAccao In lista
        Dim ListaHorasDaTurma As List(Of DTOProfessoresParaFSE) = HorasPorTurma(objAccao.Fk_Turma)

        Dim ListaFormadorEmAccaoNaAccao As List(Of FormadorEmAccao) = ListaFormadorEmAccao.FindAll(Function(c) c.Fk_Accao = objAccao.Pk_Accao)

        For Each objFormadorEmAccao In ListaFormadorEmAccaoNaAccao
          Dim idFormador As Integer = objFormadorEmAccao.Fk_Formador
          Dim Fk_Professor As Integer = 0
          Dim iFormador As Formador = ListaFormadoresNoSistema.Find(Function(f) f.Pk_Formador = idFormador)
          Fk_Professor = iFormador.Fk_Professor
          ' ListaHorasDaTurma holds the entries of this action's class only.
          Dim HorasProf As DTOProfessoresParaFSE = ListaHorasDaTurma.Find(Function(x) x.Pk_Professor = Fk_Professor)
          If HorasProf Is Nothing Then
            Continue For
          End If

          ' The profissional variant copies four year slots; the escolar one copies three.
          objFormadorEmAccao.HorasFCT1Semestre = HorasProf.HorasFCT1Ano
          objFormadorEmAccao.HorasFCT2Semestre = HorasProf.HorasFCT2Ano
          objFormadorEmAccao.HorasSala1Semestre = HorasProf.HorasSala1Ano
          objFormadorEmAccao.HorasSala2Semestre = HorasProf.HorasSala2Ano
          objFormadorEmAccao.HorasFCT3Semestre = HorasProf.HorasFCT3Ano
          objFormadorEmAccao.HorasSala3Semestre = HorasProf.HorasSala3Ano
          objFormadorEmAccao.HorasFCT4Semestre = HorasProf.HorasFCT4Ano
          objFormadorEmAccao.HorasSala4Semestre = HorasProf.HorasSala4Ano
          objFormadorEmAccao.TotalFCT = HorasProf.HorasFCTTotal
          objFormadorEmAccao.TotalSala = HorasProf.HorasSalaTotal

          ListaFormadorEmAccaoInk.Add(objFormadorEmAccao)

        Next


      Next
      ListaFormadorEmAccaoInk.BatchSave()


    End Sub

#End Region

#End Region

#Region "5 Sincronizar Caracterização"

#Region "Profissional"

    ''' <summary>
    ''' Recomputes the hours of each action's DisciplinaDaAccao rows from summary times in the
    ''' project range and stores the action's HorasRealizado. An action without subject rows is
    ''' skipped and keeps its previous HorasRealizado, so the rows from step 1 have to exist first.
    ''' Subject rows with no matching figures keep their values but add nothing to the total.
    ''' </summary>
    Public Sub SincronizaCaracterizacaoProfissional(ByVal Lista As List(Of Accao), Projecto As Projecto)
      Dim Disciplinas As DisciplinaDaAccaoCollection = New DisciplinaDaAccaoCollection
      For Each objAccao In Lista
        Dim CaracDisciplinas As DisciplinaDaAccaoCollection = New DisciplinaDaAccaoCollection().Where(DisciplinaDaAccao.Columns.Fk_Accao, objAccao.Pk_Accao).Load

        If CaracDisciplinas.Count = 0 Then
          Continue For
        End If

        Dim TotalHorasAccao As Double = 0

        ' One set of window queries per action, for its own class.
        Dim listaHorasDaTurma As List(Of DTOFSEAccoesCaracterizacao) = DaDadosCaracterizacaoParaSinc(objAccao.Fk_Turma, Projecto.DataInicio, Projecto.DataFim, True)
        For Each caracDisciplina In CaracDisciplinas
          ' listaHorasDaTurma holds the entries of this action's class only.
          Dim dadosDisc As DTOFSEAccoesCaracterizacao = listaHorasDaTurma.Find(Function(x) x.Pk_Disciplina = caracDisciplina.Fk_Disciplina)

          If dadosDisc Is Nothing Then
            Continue For
          End If
          ' These values replace the ones CriaDisciplinasPorTurma wrote. Those came from the
          ' class's calendar years; these come from the project range's year windows, expressed
          ' with CHoursToDecimal.
          caracDisciplina.Normal1Semestre = dadosDisc.NormalAno1
          caracDisciplina.Desdobrado1Semestre = dadosDisc.DesdobradoAno1
          caracDisciplina.Normal2Semestre = dadosDisc.NormalAno2
          caracDisciplina.Desdobrado2Semestre = dadosDisc.DesdobradoAno2
          caracDisciplina.Normal3Semestre = dadosDisc.NormalAno3
          caracDisciplina.Desdobrado3Semestre = dadosDisc.DesdobradoAno3
          caracDisciplina.Normal4Semestre = dadosDisc.NormalAno4

          ' TotalNormal adds four years and TotalDesd three, matching the three split-hour slots.
          caracDisciplina.TotalNormal = dadosDisc.NormalAno1 + dadosDisc.NormalAno2 + dadosDisc.NormalAno3 + dadosDisc.NormalAno4
          caracDisciplina.TotalDesd = dadosDisc.DesdobradoAno1 + dadosDisc.DesdobradoAno2 + dadosDisc.DesdobradoAno3
          Disciplinas.Add(caracDisciplina)

          'Actualiza total de horas realizadas da acção
          If caracDisciplina.Normal1Semestre >= caracDisciplina.Desdobrado1Semestre Then
            TotalHorasAccao += caracDisciplina.Normal1Semestre
          Else
            TotalHorasAccao += caracDisciplina.Desdobrado1Semestre
          End If
          If caracDisciplina.Normal2Semestre >= caracDisciplina.Desdobrado2Semestre Then
            TotalHorasAccao += caracDisciplina.Normal2Semestre
          Else
            TotalHorasAccao += caracDisciplina.Desdobrado2Semestre
          End If
          If caracDisciplina.Normal3Semestre >= caracDisciplina.Desdobrado3Semestre Then
            TotalHorasAccao += caracDisciplina.Normal3Semestre
          Else
            TotalHorasAccao += caracDisciplina.Desdobrado3Semestre
          End If
          ' A fourth year has normal hours alone.
          TotalHorasAccao += caracDisciplina.Normal4Semestre

        Next
        ' HorasRealizado counts years 1 to 4, taking the larger of normal and split hours
        ' for each of the first three. Split hours are always 0 from
        ' ConstroiDTOCaracterizacaoParaRetornar, so in practice this adds Normal1 to Normal4.
        objAccao.HorasRealizado = TotalHorasAccao
        objAccao.Save()

      Next
      ' Updated subject rows are saved together after all actions; the actions themselves were
      ' saved one by one above.
      Disciplinas.BatchSave()

    End Sub

#End Region

#End Region

#Region "1 Sincronizar Turmas/Cursos"

    ''' <summary>
    ''' Returns one row per class, teacher and enrolment for escolar classes, those with
    ''' CodigoReferenciaUFCD = 0. That is the complement of the profissional query's &lt;&gt; 0, so
    ''' a class falls under at most one of the two syncs. ProfessorModulo is inner-joined to
    ''' ModuloTurma before the outer join to M_Turma. As a result, modules without a teacher add no
    ''' rows, while a class with no teacher rows still appears with a null teacher.
    ''' </summary>
    Private Function DaDataSetComDadosTurmasEscolar(ByVal dataInicio As String, ByVal dataFim As String) As DataTable

      Dim sqlSt As String
      sqlSt = "SELECT M_Turma.Pk_Turma, M_Turma.Designacao, M_Turma.Nome, M_ProfessorModulo.Fk_Professor, M_Matricula.Fk_Aluno, M_Matricula.Fk_Situacao, M_Matricula.Data, M_Matricula.DataSituacao "
      sqlSt &= "FROM M_Matricula RIGHT OUTER JOIN "
      sqlSt &= "M_Turma ON M_Matricula.Fk_Turma = M_Turma.Pk_Turma LEFT OUTER JOIN "
      sqlSt &= "M_ProfessorModulo INNER JOIN "
      sqlSt &= "M_ModuloTurma ON M_ProfessorModulo.Fk_ModuloTurma = M_ModuloTurma.Pk_ModuloTurma ON M_Turma.Pk_Turma = M_ModuloTurma.Fk_Turma "
      sqlSt &= "WHERE M_Turma.Inicio >= CONVERT(DATETIME, '" & dataInicio & "', 105) AND M_Turma.Fim <= CONVERT(DATETIME, '" & dataFim & "', 105) AND M_Turma.CodigoReferenciaUFCD = 0 AND M_Turma.Financiamento = 1"

      Dim dt As DataTable = UtilService.GetDataSet(System.Configuration.ConfigurationManager.AppSettings.Get("EducacaoFormacaoAdultosCnnStr"), sqlSt).Tables(0)

      Return dt

    End Function

    ''' <summary>
    ''' Escolar counterpart of SincronizaProfissional, with the same flow and return contract. It
    ''' differs in four ways: Designacao is cleared, the teacher e-mail is copied without an
    ''' empty-string fallback, the document number comes from OutroDocIdent, and no subject-3000 row
    ''' is added.
    ''' </summary>
    Public Function SincronizaEscolar(ProjectoActivo As Projecto, temContab As Boolean) As List(Of Accao)

      Dim dt As DataTable = DaDataSetComDadosTurmasEscolar(ProjectoActivo.DataInicio.ToShortDateString, ProjectoActivo.DataFim.ToShortDateString)
      If dt.Rows.Count = 0 Then
        Return Nothing
      End If
      dt.UnNullify()

      Dim listaTurmas As List(Of Integer) = dt.Distinct(Of Integer)(Turma.Columns.Pk_Turma)
      Dim DicNomeTurmas As New Dictionary(Of Integer, String)

      For Each row As DataRow In dt.Rows
        If Not DicNomeTurmas.ContainsKey(row.Item(Turma.Columns.Pk_Turma)) Then
          DicNomeTurmas.Add(row.Item(Turma.Columns.Pk_Turma), row.Item(Turma.Columns.Nome))
        End If

      Next

      Dim colProfs As List(Of Integer) = dt.Distinct(Of Integer)("FK_Professor")
      Dim ColAlunos As List(Of Integer) = dt.Distinct(Of Integer)(Matricula.Columns.Fk_Aluno)
      Dim ColIdentAlunos As List(Of IdentAluno) = InovarDal.DALIDENT.DB.Select().From(IdentAluno.Schema).Where(IdentAluno.Columns.Pk_IdentAluno).In(ColAlunos).ExecuteAsCollection(Of IdentAlunoCollection)().GetList()

      Dim ColCodPostais As IEnumerable(Of Integer) = ColIdentAlunos.Distinct(Of Integer)(IdentAluno.Columns.Id_Codigo_Postal)
      Dim StSqlCP As String = "SELECT * FROM T_CODIGOS_POSTAIS WHERE ID IN " & UtilService.BuildIN(ColCodPostais, "")
      Dim DsCodPostais As DataSet = UtilService.GetDataSet(SubSonic.DataService.GetInstance("SubSonicProviderMISI").DefaultConnectionString, StSqlCP)

      Dim ColFormadores As List(Of Formador) = DB.Select().From(Formador.Schema).Where(Formador.Columns.Fk_Professor).In(colProfs).And(Formador.Columns.Fk_Projecto).IsEqualTo(ProjectoActivo.Pk_Projecto).Or(Formador.Columns.Fk_Projecto).IsNull().ExecuteAsCollection(Of FormadorCollection)().GetList()
      Dim ColFormadoresDoProjecto As New FormadorCollection
      Dim ColFormandos As List(Of Formando) = DB.Select().From(Formando.Schema).Where(Formando.Columns.Fk_Aluno).In(ColAlunos).ExecuteAsCollection(Of FormandoCollection)().GetList()
      Dim ColFormandosDoProjecto As New FormandoCollection
      Dim ColAcções As List(Of Accao) = DB.Select().From(Accao.Schema).Where(Accao.Columns.Fk_Turma).In(listaTurmas).And(Accao.Columns.Fk_Projecto).IsEqualTo(ProjectoActivo.Pk_Projecto).ExecuteAsCollection(Of AccaoCollection)().GetList()
      Dim ColAcçoesDoProjecto As New AccaoCollection
      Dim ColAcçoesParaSinc As IEnumerable(Of Integer) = (ColAcções).Distinct(Accao.Columns.Pk_Accao)
      Dim ColFormadoresEmAcção As List(Of FormadorEmAccao) = DB.Select().From(FormadorEmAccao.Schema).Where(FormadorEmAccao.Columns.Fk_Accao).In(ColAcçoesParaSinc).ExecuteAsCollection(Of FormadorEmAccaoCollection)().GetList()
      Dim ColFormadoresEmAcçãoDoProjecto As New FormadorEmAccaoCollection
      Dim ColForEmAccao As List(Of FormandoEmAccao) = DB.Select().From(FormandoEmAccao.Schema).Where(FormandoEmAccao.Columns.Fk_Accao).In(ColAcçoesParaSinc).ExecuteAsCollection(Of FormandoEmAccaoCollection)().GetList()
      Dim ColFormandosEmAcaoDoProjecto As New FormandoEmAccaoCollection

      Dim ColProfessores As List(Of Professor) = (New ProfessorCollection).Load.GetList

      For Each pkTurma In listaTurmas

        'Cria e actualiza Turmas
        Dim objTurma As New Turma(pkTurma)
        Dim accaoTurma As Accao = ColAcções.Find(Function(c) c.Fk_Turma = pkTurma)


        If accaoTurma Is Nothing Then
          accaoTurma = New Accao
        End If

        accaoTurma.Designacao = ""
        accaoTurma.Fk_Turma = pkTurma
        accaoTurma.Inicio = objTurma.Inicio
        accaoTurma.Fim = objTurma.Fim
        accaoTurma.DataInicioCiclo = objTurma.Inicio
        accaoTurma.DataFimCiclo = objTurma.Fim
        accaoTurma.DesignacaoTurma = DicNomeTurmas(pkTurma)
        accaoTurma.Fk_Projecto = ProjectoActivo.Pk_Projecto
        accaoTurma.Ano = objTurma.Inicio.Year

        If accaoTurma.IsNew Then
          accaoTurma.Save()
        End If

        Dim ListIDAlunosTurma As New List(Of Integer)
        For Each rowDadosTurma In dt.Select(Turma.Columns.Pk_Turma & " = " & pkTurma)

          Dim FkAluno As Integer = 0

          Dim IdForm As Integer = CInt(rowDadosTurma.Item("FK_Professor"))

          Dim objProfessor As Professor = Nothing
          If IdForm <> 0 Then
            objProfessor = ColProfessores.Find(Function(d) d.Pk_Professor = IdForm)
          End If
          ' As in the profissional sync, a missing teacher or NIF only skips the teacher part.
          If objProfessor IsNot Nothing AndAlso Not String.IsNullOrEmpty(objProfessor.NumeroContribuinte) Then
            Dim Formador As Formador = ColFormadores.Find(Function(f) f.Fk_Professor = IdForm And f.NIF = objProfessor.NumeroContribuinte)

            If Formador Is Nothing Then
              Formador = New Formador
            End If

            Formador.Fk_Professor = IdForm
            Formador.Nome = objProfessor.Nome
            Formador.NIF = objProfessor.NumeroContribuinte
            Formador.Email = objProfessor.Email

            If objProfessor.NumID IsNot Nothing AndAlso objProfessor.NumID <> "" Then
              Formador.NumeroDocumentoIdentificacao = objProfessor.NumID
            End If

            Formador.Fk_Projecto = ProjectoActivo.Pk_Projecto

            Dim Tlm As String = objProfessor.Telefone


            If Tlm <> "" Then
              Dim Tlm2 As String = Tlm.Replace("/", "")
              Dim Tlm3 As String = Tlm2.Replace("\", "")
              Dim Tlm4 As String = Tlm3.Replace("-", "")
              Tlm = Mid(Tlm4, 1, 9)

            End If

            Formador.Telefone = Tlm
            Formador.Tipo = TipoFormador.Pedagógico
            ' Only Fk_Vinculo depends on this check here; Independente is set to False a few lines
            ' below in either case.
            If Formador.Fk_Vinculo = 0 Then
              Formador.Fk_Vinculo = Financiamento.SemFinanciamento
              Formador.Independente = False
            End If


            Formador.Independente = False

            Formador.Pais = "Portugal"
            ' temContab plays the role TemGestContEsc plays in the profissional sync: it decides
            ' whether address and postcode are refreshed from Pessoal.
            If temContab Then

              Formador.Morada = DaMoradaFormador(objProfessor.NumID)
              Formador.CodigoPostal = DaCodigoPostal(objProfessor.NumID, False)

            End If

            If Formador.IsNew Then
              Formador.Save()
              ColFormadores.Add(Formador)
            End If
            ColFormadoresDoProjecto.Add(Formador)

            'Cria e actualiza Formador em acção
            Dim FormadorEmAccao As FormadorEmAccao = ColFormadoresEmAcção.Find(Function(f) f.Fk_Formador = Formador.Pk_Formador And f.Fk_Accao = accaoTurma.Pk_Accao)
            If FormadorEmAccao Is Nothing Then
              FormadorEmAccao = New FormadorEmAccao
            End If

            FormadorEmAccao.Fk_Formador = Formador.Pk_Formador
            FormadorEmAccao.Fk_Accao = accaoTurma.Pk_Accao
            If FormadorEmAccao.IsNew Then
              FormadorEmAccao.Save()
              ColFormadoresEmAcção.Add(FormadorEmAccao)
            End If
            ColFormadoresEmAcçãoDoProjecto.Add(FormadorEmAccao)
          End If

          FkAluno = CInt(rowDadosTurma.Item(Matricula.Columns.Fk_Aluno))
          Dim iAluno As IdentAluno = ColIdentAlunos.Find(Function(a) a.Pk_IdentAluno = FkAluno)

          ' As in the profissional sync, a student without an IdentAluno record skips the rest of
          ' the row.
          If iAluno Is Nothing Then
            Continue For
          End If

          Dim dadosCodPostais As List(Of DataRow) = DsCodPostais.Tables(0).Select("ID = " & iAluno.Id_Codigo_Postal).ToList

          Dim Formando As Formando = ColFormandos.Find(Function(f) f.Fk_Aluno = FkAluno)
          If Formando Is Nothing Then
            Formando = New Formando
          End If

          Formando.DataMatricula = rowDadosTurma.Try(Of Date)(Matricula.Columns.Data, New Date(1900, 1, 1))
          Formando.DataSituacao = rowDadosTurma.Try(Of Date)(Matricula.Columns.DataSituacao, New Date(1900, 1, 1))
          Formando.Processo = iAluno.NumeroProcesso
          Formando.NIF = iAluno.NFiscal
          Formando.Nome = iAluno.Nome
          Formando.Fk_Aluno = iAluno.Pk_IdentAluno
          Formando.Fk_SituacaoMatricula = rowDadosTurma.Item(Matricula.Columns.Fk_Situacao)
          Formando.Email = iAluno.Email

          '1 = Bilhete de Identidade, 2 = Cartão de Cidadão, 3 = Cartão de Refugiado, 4 = Comprovativo de Pedido de Asilo, 5 = Comprovativo ADIMA, 6 = Passaporte Título de Residência, 7 = Outro
          Select Case iAluno.Id_TipoDocIdent
            Case 1
              Formando.Fk_TipoDocumentoIdentificacao = TipoDocumentoIdentificacao.BI
            Case 2
              Formando.Fk_TipoDocumentoIdentificacao = TipoDocumentoIdentificacao.BI
            Case 3
              Formando.Fk_TipoDocumentoIdentificacao = TipoDocumentoIdentificacao.CartaoRefugiado
            Case 4
              Formando.Fk_TipoDocumentoIdentificacao = TipoDocumentoIdentificacao.BI
            Case 5
              Formando.Fk_TipoDocumentoIdentificacao = TipoDocumentoIdentificacao.CRRIFE
            Case 9
              Formando.Fk_TipoDocumentoIdentificacao = TipoDocumentoIdentificacao.PassaporteRES
          End Select
          Formando.NumeroDocumentoIdentificacao = iAluno.OutroDocIdent
          Formando.DataNascimento = iAluno.Nascimento
          Formando.Sexo = iAluno.Sexo

          Formando.Fk_Nacionalidade = (New FormandosServices).GetNacionalidadeFSELigacao(iAluno.Id_Nacionalidade)
          Formando.Fk_EscalaoRendimento = EscalaoRendimento.Sem_Informacao
          Formando.AbrangidoASE = False
          Formando.Residencia = iAluno.Residencia

          Formando.NumPessoasAgregado = iAluno.NElementosAgregado

          If dadosCodPostais.Count <> 0 Then
            Dim cp1 As String = ""
            Dim cp2 As String = ""
            Dim cp3 As String = ""


            If dadosCodPostais.Item(0)(2) IsNot DBNull.Value Then
              cp1 = dadosCodPostais.Item(0)(2)
            End If
            If dadosCodPostais.Item(0)(3) IsNot DBNull.Value Then
              cp2 = dadosCodPostais.Item(0)(3)
            End If

            If dadosCodPostais.Item(0)(4) IsNot DBNull.Value Then
              cp3 = dadosCodPostais.Item(0)(4)
            End If

            Formando.CodigoPostal = cp1 & If(cp2 = "", "", "-" & cp2) & " " & cp3

          End If

          Formando.Fk_Habilitacoes = 4
          Formando.Fk_SituacaoFormando = SituacoesFormando.Inscrito


          Formando.Telefone = iAluno.TELEFONE1
          If Formando.IsNew Then
            Formando.Save()
            ColFormandos.Add(Formando)
          End If
          ColFormandosDoProjecto.Add(Formando)


          If Not ListIDAlunosTurma.Contains(Formando.Pk_FormandoFSE) Then
            ListIDAlunosTurma.Add(Formando.Pk_FormandoFSE)
          End If


          Dim FormandoEmAccao As FormandoEmAccao = ColForEmAccao.Find(Function(f) f.Fk_Formando = Formando.Pk_FormandoFSE And f.Fk_Accao = accaoTurma.Pk_Accao)
          If FormandoEmAccao Is Nothing Then
            FormandoEmAccao = New FormandoEmAccao
          End If
          FormandoEmAccao.Fk_Formando = Formando.Pk_FormandoFSE
          FormandoEmAccao.Fk_Accao = accaoTurma.Pk_Accao
          FormandoEmAccao.EscalaoASE = ""
          If FormandoEmAccao.IsNew Then
            FormandoEmAccao.Save()
            ColForEmAccao.Add(FormandoEmAccao)
          End If
          ColFormandosEmAcaoDoProjecto.Add(FormandoEmAccao)

        Next
        accaoTurma.NumeroAlunosRealizado = ListIDAlunosTurma.Count

        ' False leaves out the subject-3000 row that profissional actions get.
        CriaDisciplinasPorTurma(pkTurma, accaoTurma.Pk_Accao, False)
        ColAcçoesDoProjecto.Add(accaoTurma)
      Next

      ' Same save order as the profissional sync; new rows were inserted above, so these calls
      ' write the updates.
      ColFormadoresDoProjecto.BatchSave()
      ColFormandosDoProjecto.BatchSave()
      ColFormadoresEmAcçãoDoProjecto.BatchSave()
      ColFormandosEmAcaoDoProjecto.BatchSave()
      ColAcçoesDoProjecto.BatchSave()
      Return ColAcçoesDoProjecto.GetList

    End Function

#End Region

#Region "3 Sincronizar Formandos"
#Region ""

    ''' <summary>
    ''' Escolar counterpart of SincronizaFormandosProfissional. Hours come from escolar summaries
    ''' alone, and VolumeRealizado is the sum of the linked students' TotalHoras.
    ''' </summary>
    Public Sub SincronizaFormandosEscolar(ByVal Lista As List(Of Accao), projecto As Projecto)

      Dim ListaTurmas As List(Of Integer) = Lista.Distinct(Of Integer)(Accao.Columns.Fk_Turma).ToList
      Dim ListaHoras As List(Of ProjectosFSE.Dto.DTOAlunosParaFSE) = DaHorasAlunos(ListaTurmas, projecto.DataInicio, projecto.DataFim, False)
      Dim ListaAlunos As IEnumerable(Of Integer) = ListaHoras.Distinct(Of Integer)("pk_aluno")
      Dim ListaFormandosNoSistema As List(Of Formando) = DB.Select().From(Formando.Schema).Where(Formando.Columns.Fk_Aluno).In(ListaAlunos).ExecuteAsCollection(Of FormandoCollection)().ToList
      Dim ListaAccoes As IEnumerable(Of Integer) = Lista.Distinct(Of Integer)(Accao.Columns.Pk_Accao)
      Dim ListaForEmAccao As List(Of FormandoEmAccao) = DB.Select().From(FormandoEmAccao.Schema).Where(FormandoEmAccao.Columns.Fk_Accao).In(ListaAccoes).ExecuteAsCollection(Of FormandoEmAccaoCollection)().ToList
      Dim ListaFormandosEmAccaoInk As New FormandoEmAccaoCollection

      For Each Accao In Lista
        Dim ListaForEmAccaoNaAccao As List(Of FormandoEmAccao) = ListaForEmAccao.FindAll(Function(x) x.Fk_Accao = Accao.Pk_Accao)

        '' projecto fse 2.0
        Dim TotalHoras As Double = 0

        For Each ForEmAccao As FormandoEmAccao In ListaForEmAccaoNaAccao

          Dim Fk_Aluno As Integer = 0
          Dim chaveAluno = ForEmAccao.Fk_Formando
          Fk_Aluno = 0

          Dim iFormando As Formando = ListaFormandosNoSistema.Find(Function(f) f.Pk_FormandoFSE = chaveAluno)

          If iFormando Is Nothing Then
            Continue For
          End If

          Fk_Aluno = iFormando.Fk_Aluno

          ' As in the profissional variant, the first entry for the student across the listed
          ' classes is used.
          Dim HorasAluno As DTOAlunosParaFSE = ListaHoras.Find(Function(x) x.Pk_Aluno = Fk_Aluno)

          'periodo fct
          ForEmAccao.HorasFCT1Semestre = HorasAluno.HorasFCT1Ano
          ForEmAccao.HorasFCT2Semestre = HorasAluno.HorasFCT2Ano
          ForEmAccao.HorasFCT3Semestre = HorasAluno.HorasFCT3Ano
          ForEmAccao.DiasFCT1Semestre = HorasAluno.DiasFCT1Ano
          ForEmAccao.DiasFCT2Semestre = HorasAluno.DiasFCT2Ano
          ForEmAccao.DiasFCT3Semestre = HorasAluno.DiasFCT3Ano

          'Sala
          ForEmAccao.HorasSala1Semestre = HorasAluno.HorasSala1Ano
          ForEmAccao.HorasSala2Semestre = HorasAluno.HorasSala2Ano
          ForEmAccao.HorasSala3Semestre = HorasAluno.HorasSala3Ano
          ForEmAccao.DiasSala1Semestre = HorasAluno.DiasSala1Ano
          ForEmAccao.DiasSala2Semestre = HorasAluno.DiasSala2Ano
          ForEmAccao.DiasSala3Semestre = HorasAluno.DiasSala3Ano

          'totais
          ForEmAccao.TotalDias = HorasAluno.TotalDias
          ForEmAccao.TotalHoras = HorasAluno.TotalHoras

          ListaFormandosEmAccaoInk.Add(ForEmAccao)

          TotalHoras += ForEmAccao.TotalHoras

        Next

        'Actualiza total de horas formandos em accão
        Accao.VolumeRealizado = TotalHoras
        Accao.Save()

      Next
      ListaFormandosEmAccaoInk.BatchSave()


    End Sub

#End Region
#End Region

#Region "4 Sincronizar Formadores"
    ''' <summary>
    ''' Escolar counterpart of sincronizaFormadoresProfissional, reading escolar summaries alone and
    ''' filling three year slots.
    ''' </summary>
    Public Sub sincronizaFormadoresEscolar(ByVal lista As List(Of Accao), projecto As Projecto)

      Dim ListTurmas As IEnumerable(Of Integer) = lista.Distinct(Of Integer)(Accao.Columns.Fk_Turma)
      Dim HorasPorTurma As Dictionary(Of Integer, List(Of DTOProfessoresParaFSE)) = DaHorasProfs(ListTurmas.ToList, projecto.DataInicio, projecto.DataFim, False)
      Dim ListaHoras As List(Of DTOProfessoresParaFSE) = HorasPorTurma.Values.SelectMany(Function(l) l).ToList

      Dim ListaProfessores As IEnumerable(Of Integer) = ListaHoras.Distinct(Of Integer)("Pk_Professor")
      Dim ListaFormadoresNoSistema As List(Of Formador) = DB.Select().From(Formador.Schema).Where(Formador.Columns.Fk_Professor).In(ListaProfessores).And(Formador.Columns.Fk_Projecto).In(projecto.Pk_Projecto).ExecuteAsCollection(Of FormadorCollection)().ToList

      Dim ListaFormadores As IEnumerable(Of Integer) = ListaFormadoresNoSistema.Distinct(Of Integer)(Formador.Columns.Pk_Formador)

      Dim ListaFormadorEmAccao As List(Of FormadorEmAccao) = DB.Select().From(FormadorEmAccao.Schema).Where(FormadorEmAccao.Columns.Fk_Formador).In(ListaFormadores).ExecuteAsCollection(Of FormadorEmAccaoCollection)().ToList
      Dim ListaFormadorEmAccaoInk As New FormadorEmAccaoCollection
      For Each objAccao In lista
        ' Each action's class id is a key of HorasPorTurma, because the dictionary was built from
        ' the same list.
        Dim ListaHorasDaTurma As List(Of DTOProfessoresParaFSE) = HorasPorTurma(objAccao.Fk_Turma)

        Dim ListaFormadorEmAccaoNaAccao As List(Of FormadorEmAccao) = ListaFormadorEmAccao.FindAll(Function(c) c.Fk_Accao = objAccao.Pk_Accao)

        For Each objFormadorEmAccao In ListaFormadorEmAccaoNaAccao
          Dim idFormador As Integer = objFormadorEmAccao.Fk_Formador
          Dim Fk_Professor As Integer = 0

          Dim iFormador As Formador = ListaFormadoresNoSistema.Find(Function(f) f.Pk_Formador = idFormador)
          Fk_Professor = iFormador.Fk_Professor
          ' ListaHorasDaTurma holds the entries of this action's class only.
          Dim HorasProf As DTOProfessoresParaFSE = ListaHorasDaTurma.Find(Function(x) x.Pk_Professor = Fk_Professor)
          If HorasProf Is Nothing Then
            Continue For
          End If

          objFormadorEmAccao.HorasFCT1Semestre = HorasProf.HorasFCT1Ano
          objFormadorEmAccao.HorasFCT2Semestre = HorasProf.HorasFCT2Ano
          objFormadorEmAccao.HorasFCT3Semestre = HorasProf.HorasFCT3Ano
          objFormadorEmAccao.HorasSala1Semestre = HorasProf.HorasSala1Ano
          objFormadorEmAccao.HorasSala2Semestre = HorasProf.HorasSala2Ano
          objFormadorEmAccao.HorasSala3Semestre = HorasProf.HorasSala3Ano
          objFormadorEmAccao.TotalFCT = HorasProf.HorasFCTTotal
          objFormadorEmAccao.TotalSala = HorasProf.HorasSalaTotal


          ListaFormadorEmAccaoInk.Add(objFormadorEmAccao)

        Next
      Next
      ListaFormadorEmAccaoInk.BatchSave()


    End Sub

#End Region

#Region "5 Sincronizar Caracterização"

#Region "Escolar"

    ''' <summary>
    ''' Escolar counterpart of SincronizaCaracterizacaoProfissional, with figures from escolar
    ''' summaries alone.
    ''' </summary>
    Public Sub SincronizaCaracterizacaoEscolar(ByVal Lista As List(Of Accao), Projecto As Projecto)
      Dim Disciplinas As DisciplinaDaAccaoCollection = New DisciplinaDaAccaoCollection

      For Each objAccao In Lista
        Dim CaracDisciplinas As DisciplinaDaAccaoCollection = New DisciplinaDaAccaoCollection().Where(DisciplinaDaAccao.Columns.Fk_Accao, objAccao.Pk_Accao).Load

        If CaracDisciplinas.Count = 0 Then
          Continue For
        End If

        Dim TotalHorasAccao As Double = 0

        Dim listaHorasDaTurma As List(Of DTOFSEAccoesCaracterizacao) = DaDadosCaracterizacaoParaSinc(objAccao.Fk_Turma, Projecto.DataInicio, Projecto.DataFim, False)
        For Each caracDisciplina In CaracDisciplinas
          ' Escolar rows are matched on Fk_Disciplina, like the profissional variant, in this
          ' action's class only.
          Dim dadosDisc As DTOFSEAccoesCaracterizacao = listaHorasDaTurma.Find(Function(x) x.Pk_Disciplina = caracDisciplina.Fk_Disciplina)

          If dadosDisc Is Nothing Then
            Continue For
          End If

          caracDisciplina.Normal1Semestre = dadosDisc.NormalAno1
          caracDisciplina.Desdobrado1Semestre = dadosDisc.DesdobradoAno1
          caracDisciplina.Normal2Semestre = dadosDisc.NormalAno2
          caracDisciplina.Desdobrado2Semestre = dadosDisc.DesdobradoAno2
          caracDisciplina.Normal3Semestre = dadosDisc.NormalAno3
          caracDisciplina.Desdobrado3Semestre = dadosDisc.DesdobradoAno3
          caracDisciplina.Normal4Semestre = dadosDisc.NormalAno4

          caracDisciplina.TotalNormal = dadosDisc.NormalAno1 + dadosDisc.NormalAno2 + dadosDisc.NormalAno3 + dadosDisc.NormalAno4
          caracDisciplina.TotalDesd = dadosDisc.DesdobradoAno1 + dadosDisc.DesdobradoAno2 + dadosDisc.DesdobradoAno3
          Disciplinas.Add(caracDisciplina)

          'Actualiza total de horas realizadas da acção
          If caracDisciplina.Normal1Semestre >= caracDisciplina.Desdobrado1Semestre Then
            TotalHorasAccao += caracDisciplina.Normal1Semestre
          Else
            TotalHorasAccao += caracDisciplina.Desdobrado1Semestre
          End If
          If caracDisciplina.Normal2Semestre >= caracDisciplina.Desdobrado2Semestre Then
            TotalHorasAccao += caracDisciplina.Normal2Semestre
          Else
            TotalHorasAccao += caracDisciplina.Desdobrado2Semestre
          End If
          If caracDisciplina.Normal3Semestre >= caracDisciplina.Desdobrado3Semestre Then
            TotalHorasAccao += caracDisciplina.Normal3Semestre
          Else
            TotalHorasAccao += caracDisciplina.Desdobrado3Semestre
          End If
          ' A fourth year has normal hours alone.
          TotalHorasAccao += caracDisciplina.Normal4Semestre

        Next
        ' Same rule as the profissional variant: years 1 to 4, and the larger of normal and split
        ' hours for each of the first three.
        objAccao.HorasRealizado = TotalHorasAccao
        objAccao.Save()

      Next
      Disciplinas.BatchSave()

    End Sub

#End Region

#End Region

#Region "Métodos para Caracterização"
    ''' <summary>
    ''' Splits the project range into calendar-year windows as d-m-yyyy strings, which the SQL reads
    ''' with style 105. Example: 15-09-2022 to 30-06-2024 gives 15-9-2022..31-12-2022, then
    ''' 1-1-2023..31-12-2023, then 1-1-2024..30-6-2024. A range within one year is one window.
    ''' </summary>
    Private Function DaDadosCaracterizacaoParaSinc(ByVal Fk_Turma As Integer, ByVal DataInicio As Date, ByVal DataFim As Date, ByVal EProfissional As Boolean) As List(Of DTOFSEAccoesCaracterizacao)

      Dim listaDTOCaracterizacao As New List(Of DTOFSEAccoesCaracterizacao)

      Dim AnoInicio As Integer = DataInicio.Year
      Dim AnoFim As Integer = DataFim.Year
      Dim listaAnos As New List(Of Integer)
      ' Only the number of calendar years touched by the range is used, to pick a Select Case
      ' branch.
      For ano = AnoInicio To AnoFim
        listaAnos.Add(ano)
      Next
      'ano1
      Dim ano1_data1 As String = ""
      Dim ano1_data2 As String = ""
      ''ano2
      Dim ano2_data1 As String = ""
      Dim ano2_data2 As String = ""
      ''ano3
      Dim ano3_data1 As String = ""
      Dim ano3_data2 As String = ""
      ''ano4
      Dim ano4_data1 As String = ""
      Dim ano4_data2 As String = ""

      ' Ranges of 1 to 4 years are handled here. Any other year count returns an empty list.
      Select Case listaAnos.Count
        Case 1
          ' A single-year range is one window from DataInicio to DataFim.
          ano1_data1 = DataInicio.Day & "-" & DataInicio.Month & "-" & DataInicio.Year
          ano1_data2 = DataFim.Day & "-" & DataFim.Month & "-" & DataFim.Year

          Dim dtAno1 As DataTable = DaDataSetComDadosCaracterizacao(Fk_Turma, ano1_data1, ano1_data2, EProfissional)
          ' No summaries in the window means no subjects, so the empty list is returned.
          If dtAno1.Rows.Count = 0 Then
            Return listaDTOCaracterizacao
          End If
          ' Passing Nothing as the second table makes ConstroiDTOCaracterizacaoParaRetornar fill
          ' year 1 alone.
          listaDTOCaracterizacao = ConstroiDTOCaracterizacaoParaRetornar(CriaEstruturaCaracterizacaoParaDevolver(Fk_Turma, dtAno1), Nothing)

        Case 2


          ano1_data1 = DataInicio.Day & "-" & DataInicio.Month & "-" & DataInicio.Year
          ano1_data2 = "31-12-" & DataInicio.Year

          ano2_data1 = "1-1-" & DataFim.Year
          ano2_data2 = DataFim.Day & "-" & DataFim.Month & "-" & DataFim.Year

          Dim dtAno1 As DataTable = DaDataSetComDadosCaracterizacao(Fk_Turma, ano1_data1, ano1_data2, EProfissional)
          Dim dtAno2 As DataTable = DaDataSetComDadosCaracterizacao(Fk_Turma, ano2_data1, ano2_data2, EProfissional)
          ' The class returns nothing only when no window has summaries.
          If dtAno1.Rows.Count = 0 AndAlso dtAno2.Rows.Count = 0 Then
            Return listaDTOCaracterizacao
          End If
          ' A window with no summaries still goes through CriaEstruturaCaracterizacaoParaDevolver
          ' and yields an empty table, so its lookups find nothing and its year stays 0.
          Dim dtAno1Devolver As DataTable = CriaEstruturaCaracterizacaoParaDevolver(Fk_Turma, dtAno1)
          Dim dtAno2Devolver As DataTable = CriaEstruturaCaracterizacaoParaDevolver(Fk_Turma, dtAno2)
          listaDTOCaracterizacao = ConstroiDTOCaracterizacaoParaRetornar(dtAno1Devolver, dtAno2Devolver)

        Case 3
          ano1_data1 = DataInicio.Day & "-" & DataInicio.Month & "-" & DataInicio.Year
          ano1_data2 = "31-12-" & DataInicio.Year

          ' With three calendar years the middle window is the whole year after the start, and the
          ' last one starts on 1 January of DataFim's year.
          ano2_data1 = "1-1-" & DataInicio.Year + 1
          ano2_data2 = "31-12-" & DataInicio.Year + 1

          ano3_data1 = "1-1-" & DataFim.Year
          ano3_data2 = DataFim.Day & "-" & DataFim.Month & "-" & DataFim.Year


          Dim dtAno1 As DataTable = DaDataSetComDadosCaracterizacao(Fk_Turma, ano1_data1, ano1_data2, EProfissional)
          Dim dtAno2 As DataTable = DaDataSetComDadosCaracterizacao(Fk_Turma, ano2_data1, ano2_data2, EProfissional)
          Dim dtAno3 As DataTable = DaDataSetComDadosCaracterizacao(Fk_Turma, ano3_data1, ano3_data2, EProfissional)
          If dtAno1.Rows.Count = 0 AndAlso dtAno2.Rows.Count = 0 AndAlso dtAno3.Rows.Count = 0 Then
            Return listaDTOCaracterizacao
          End If
          Dim dtAno1Devolver As DataTable = CriaEstruturaCaracterizacaoParaDevolver(Fk_Turma, dtAno1)
          Dim dtAno2Devolver As DataTable = CriaEstruturaCaracterizacaoParaDevolver(Fk_Turma, dtAno2)
          Dim dtAno3Devolver As DataTable = CriaEstruturaCaracterizacaoParaDevolver(Fk_Turma, dtAno3)

          listaDTOCaracterizacao = ConstroiDTOCaracterizacaoParaRetornar(dtAno1Devolver, dtAno2Devolver, dtAno3Devolver)

        Case 4
          ano1_data1 = DataInicio.Day & "-" & DataInicio.Month & "-" & DataInicio.Year
          ano1_data2 = "31-12-" & DataInicio.Year

          ano2_data1 = "1-1-" & DataInicio.Year + 1
          ano2_data2 = "31-12-" & DataInicio.Year + 1

          ano3_data1 = "1-1-" & DataInicio.Year + 2
          ano3_data2 = "31-12-" & DataInicio.Year + 2

          ano4_data1 = "1-1-" & DataFim.Year
          ano4_data2 = DataFim.Day & "-" & DataFim.Month & "-" & DataFim.Year

          Dim dtAno1 As DataTable = DaDataSetComDadosCaracterizacao(Fk_Turma, ano1_data1, ano1_data2, EProfissional)
          Dim dtAno2 As DataTable = DaDataSetComDadosCaracterizacao(Fk_Turma, ano2_data1, ano2_data2, EProfissional)
          Dim dtAno3 As DataTable = DaDataSetComDadosCaracterizacao(Fk_Turma, ano3_data1, ano3_data2, EProfissional)
          Dim dtAno4 As DataTable = DaDataSetComDadosCaracterizacao(Fk_Turma, ano4_data1, ano4_data2, EProfissional)
          If dtAno1.Rows.Count = 0 AndAlso dtAno2.Rows.Count = 0 AndAlso dtAno3.Rows.Count = 0 AndAlso dtAno4.Rows.Count = 0 Then
            Return listaDTOCaracterizacao
          End If
          ' The four structured tables are passed in year order; the fourth feeds NormalAno4.
          listaDTOCaracterizacao = ConstroiDTOCaracterizacaoParaRetornar(CriaEstruturaCaracterizacaoParaDevolver(Fk_Turma, dtAno1), CriaEstruturaCaracterizacaoParaDevolver(Fk_Turma, dtAno2),
                                                                         CriaEstruturaCaracterizacaoParaDevolver(Fk_Turma, dtAno3), CriaEstruturaCaracterizacaoParaDevolver(Fk_Turma, dtAno4))
      End Select

      ' Ranges of five or more years, or an end year before the start year, reach here with the
      ' empty list. The caracterização step then leaves the subject rows unchanged and sets
      ' HorasRealizado to 0.
      Return listaDTOCaracterizacao

    End Function

    ''' <summary>
    ''' Desdobrado1..3 are never given a value here, so every DTO carries 0 split hours. The year-1
    ''' table, completed with subjects seen only in later years, drives the list, and Item(1) of the
    ''' later tables is Tempo. A fourth year carries normal hours alone.
    ''' </summary>
    Private Function ConstroiDTOCaracterizacaoParaRetornar(dtAno1 As DataTable, dtAno2 As DataTable, Optional dtAno3 As DataTable = Nothing, Optional dtAno4 As DataTable = Nothing) As List(Of DTOFSEAccoesCaracterizacao)

      Dim listaDTOCaracterizacao As New List(Of DTOFSEAccoesCaracterizacao)
      ' Subjects with summaries only in later years are added to the year-1 table with 0 hours.
      AcrescentaChavesDosOutrosAnos(dtAno1, "Pk_Disciplina", dtAno2, dtAno3, dtAno4)
      ' Builds one DTO per row of the completed year-1 table. Its Tempo gives year 1, and later
      ' years are looked up by subject, 0 when absent.
      For Each rowAno1 As DataRow In dtAno1.Rows
        Dim Fk_Disciplina As Integer = rowAno1.Item("Pk_Disciplina")
        Dim Normal1 As Double = UtilService.CDouble(rowAno1.Item("Tempo"))
        Dim Normal2 As Double = 0
        Dim Desdobrado1 As Double = 0
        Dim Desdobrado2 As Double = 0
        Dim Normal3 As Double = 0
        Dim Desdobrado3 As Double = 0
        Dim Normal4 As Double = 0

        If dtAno2 IsNot Nothing AndAlso dtAno2.Rows.Count <> 0 Then
          ' The filter "Pk_Disciplina = 15" returns the subject's row;
          ' CriaEstruturaCaracterizacaoParaDevolver writes one row per subject, so Rows(0) is the
          ' single match.
          Dim Rows = dtAno2.Select("Pk_Disciplina = " & Fk_Disciplina)
          If Not Rows.Length = 0 Then
            Normal2 = UtilService.CDouble(Rows(0).Item(1))
          End If
        End If

        If dtAno3 IsNot Nothing AndAlso dtAno3.Rows.Count <> 0 Then
          Dim Rows = dtAno3.Select("Pk_Disciplina = " & Fk_Disciplina)
          If Not Rows.Length = 0 Then
            Normal3 = UtilService.CDouble(Rows(0).Item(1))
          End If
        End If

        If dtAno4 IsNot Nothing AndAlso dtAno4.Rows.Count <> 0 Then
          Dim Rows = dtAno4.Select("Pk_Disciplina = " & Fk_Disciplina)
          If Not Rows.Length = 0 Then
            Normal4 = UtilService.CDouble(Rows(0).Item(1))
          End If
        End If

        ' NormalAno4 is set through an object initializer because the constructor takes three
        ' years of normal and split hours.
        listaDTOCaracterizacao.Add(New DTOFSEAccoesCaracterizacao(Fk_Disciplina, Normal1, Desdobrado1, Normal2, Desdobrado2, Normal3, Desdobrado3) With {.NormalAno4 = Normal4})
      Next

      Return listaDTOCaracterizacao
    End Function

    ''' <summary>
    ''' Constroi table sem nulos e cada row com numero de turmas vs tempo de leccionação
    ''' </summary>
    ''' <param name="Fk_Turma">Fk_Turma</param>
    ''' <param name="dtDados">DataTable com os dados do modulo duma dada turma</param>
    ''' <returns>DataTable</returns>
    ''' <remarks></remarks>
    Private Function CriaEstruturaCaracterizacaoParaDevolver(ByVal Fk_Turma As Integer, ByVal dtDados As DataTable) As DataTable
      ' Sums summary durations per subject and converts each total with CHoursToDecimal, giving a
      ' two-column table of Pk_Disciplina and Tempo. The column order matters:
      ' AcrescentaChavesDosOutrosAnos adds rows as (key, 0), and
      ' ConstroiDTOCaracterizacaoParaRetornar reads Item(1) as Tempo.
      Dim ListaOfertas As List(Of Integer) = dtDados.Distinct(Of Integer)(InovarDal.DALEducacaoFormacaoAdultos.Disciplina.Columns.Pk_Disciplina)
      Dim dtDevolver As New DataTable
      dtDevolver.Columns.Add("Pk_Disciplina", GetType(Integer))
      dtDevolver.Columns.Add("Tempo", GetType(Double))
      dtDevolver.AcceptChanges()

      For Each fkOferta As Integer In ListaOfertas

        Dim fkDisciplina As Integer = fkOferta

        Dim Tempo As New TimeSpan(0, 0, 0)

        Dim rowS = dtDados.Select(InovarDal.DALEducacaoFormacaoAdultos.Disciplina.Columns.Pk_Disciplina & " = " & fkDisciplina).ToList

        For Each rowSumario As DataRow In rowS
          Dim horaIniSumario() As String = Split(rowSumario.Item(InovarDal.DALEducacaoFormacaoAdultos.Sumario.Columns.HoraInicio), ":")
          Dim horaFinSumario() As String = Split(rowSumario.Item(InovarDal.DALEducacaoFormacaoAdultos.Sumario.Columns.HoraFim), ":")
          Dim tsIni As TimeSpan = New TimeSpan(horaIniSumario(0), horaIniSumario(1), 0)
          Dim tsFim As TimeSpan = New TimeSpan(horaFinSumario(0), horaFinSumario(1), 0)
          Dim tsTotal As TimeSpan = tsFim - tsIni
          ' An end before the start is read as crossing midnight when the difference has a
          ' negative hour part. Example: 22:30 to 01:00 gives -21:30, with Hours = -21 and Minutes
          ' = -30, so the new span is 3 h minus 30 min = 2:30.
          If tsTotal.Hours < 0 Then
            Dim novasHoras As Integer = 24 + tsTotal.Hours
            Dim negativo As New TimeSpan(novasHoras, tsTotal.Minutes, 0)
            tsTotal = negativo
          End If
          Tempo += tsTotal
        Next
        ' Example: summaries of 2:30 and 1:45 sum to 4:15, which CHoursToDecimal turns into 4.25.
        Dim totalDeHoras As Double = CHoursToDecimal(Tempo)
        dtDevolver.Rows.Add(fkOferta, totalDeHoras)

      Next

      Return dtDevolver
    End Function

    ''' <summary>
    ''' Returns the class's summaries in the window with subject id and start and end times. The
    ''' escolar query reaches summaries through ModuloTurma. With EProfissional, a second query
    ''' reaches them through ModuloUfcdTurma and merges its rows in. BETWEEN includes both window
    ''' dates.
    ''' </summary>
    Private Function DaDataSetComDadosCaracterizacao(ByVal Fk_Turma As Integer, ByVal DataInicio As String, ByVal DataFim As String, ByVal EProfissional As Boolean) As DataTable
      Dim Sql_St As String

      Sql_St = InovarDal.DALEducacaoFormacaoAdultos.DB.Select(Turma.Columns.Pk_Turma, Disciplina.Columns.Pk_Disciplina, Sumario.Columns.HoraInicio, Sumario.Columns.HoraFim).From(Disciplina.Schema).InnerJoin(Modulo.Fk_DisciplinaColumn, Disciplina.Pk_DisciplinaColumn).InnerJoin(ModuloTurma.Fk_ModuloColumn, Modulo.Pk_ModuloColumn).InnerJoin(Turma.Pk_TurmaColumn, ModuloTurma.Fk_TurmaColumn).InnerJoin(Sumario.Fk_ModuloColumn, ModuloTurma.Pk_ModuloTurmaColumn).BuildSqlStatement

      Sql_St &= " WHERE M_Turma.Pk_Turma = " & Fk_Turma & " AND S_Sumario.Data BETWEEN CONVERT(DATETIME, '" & DataInicio & "', 105) AND CONVERT(DATETIME, '" & DataFim & "', 105) AND S_Sumario.TipoModulo = 'Escolar'"
      Dim dtEscolar As DataTable = UtilService.GetDataSet(DataService.GetInstance("SubSonicProviderEFA").DefaultConnectionString, Sql_St).Tables(0)

      If Not EProfissional Then
        Return dtEscolar
      End If

      ' The right outer join keeps ModuloUfcdTurma rows with no matching module and subject. The
      ' CASE gives those rows subject id 3000, the id of the row CriaDisciplinasPorTurma adds for
      ' profissional actions.
      Sql_St = InovarDal.DALEducacaoFormacaoAdultos.DB.Select(Turma.Columns.Pk_Turma,
                             "CASE WHEN (" & Disciplina.Columns.Pk_Disciplina & " IS NULL) THEN 3000 ELSE Pk_Disciplina END AS Pk_Disciplina",
                             Sumario.Columns.Pk_Sumario,
                             Sumario.Columns.HoraInicio,
                             Sumario.Columns.HoraFim
                             ).From(Disciplina.Schema).InnerJoin(Modulo.Fk_DisciplinaColumn, Disciplina.Pk_DisciplinaColumn).RightOuterJoin(ModuloUfcdTurma.Fk_ModuloColumn, Modulo.Pk_ModuloColumn).InnerJoin(Turma.Pk_TurmaColumn, ModuloUfcdTurma.Fk_TurmaColumn).InnerJoin(Sumario.Fk_ModuloColumn, ModuloUfcdTurma.Pk_ModuloUfcdTurmaColumn).BuildSqlStatement


      Sql_St &= " WHERE M_Turma.Pk_Turma = " & Fk_Turma & " AND S_Sumario.Data BETWEEN CONVERT(DATETIME, '" & DataInicio & "', 105) AND CONVERT(DATETIME, '" & DataFim & "', 105) AND S_Sumario.TipoModulo = 'Profissional'"


      Dim dtProfissional As DataTable = UtilService.GetDataSet(DataService.GetInstance("SubSonicProviderEFA").DefaultConnectionString, Sql_St).Tables(0)

      ' The profissional table also has Pk_Sumario, a column the escolar one lacks; Merge adds
      ' that column by default, and later code reads Pk_Disciplina and the times by name.
      dtEscolar.Merge(dtProfissional)

      Return dtEscolar
    End Function

#End Region

#Region "Métodos para formadores"
    ''' <summary>
    ''' Devolve horas de leccionação de cada um dos professores pertencentes à turma, por turma
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function DaHorasProfs(ByVal listaTurmas As List(Of Integer), ByVal DataInicio As Date, ByVal DataFim As Date, ByVal EProfissional As Boolean) As Dictionary(Of Integer, List(Of DTOProfessoresParaFSE))

      ' Builds per-class teacher hours, storing an entry for each class id given, even when its
      ' list is empty, so callers can index the dictionary by any of those classes.
      Dim HorasPorTurma As New Dictionary(Of Integer, List(Of DTOProfessoresParaFSE))

      For Each Fk_Turma In listaTurmas

        Dim ListaHorasDoProfessor As List(Of DTOProfessoresParaFSE) = DaHorasFormacaoProfessores(Fk_Turma, DataInicio, DataFim, EProfissional)

        HorasPorTurma(Fk_Turma) = ListaHorasDoProfessor

      Next

      Return HorasPorTurma
    End Function

    Private Function DaHorasFormacaoProfessores(ByVal Fk_Turma As Integer, ByVal DataInicio As Date, ByVal DataFim As Date, ByVal EProfissional As Boolean) As List(Of DTOProfessoresParaFSE)


      ' Splits the range into calendar-year windows and turns each window's summaries into hours
      ' per teacher. Windows go to DaDataSetComHorasSumariosTurma as d-m-yyyy strings, and the
      ' per-window teacher tables are combined by ControiDTOParaRetornar.
      Dim AnoDataInicio As Integer = DataInicio.Year
      Dim AnoDataFim As Integer = DataFim.Year
      Dim listaAnos As New List(Of Integer)
      For ano = AnoDataInicio To AnoDataFim
        listaAnos.Add(ano)
      Next
      'ano1
      Dim ano1_data1 As String = ""
      Dim ano1_data2 As String = ""
      ''ano2
      Dim ano2_data1 As String = ""
      Dim ano2_data2 As String = ""
      ''ano3
      Dim ano3_data1 As String = ""
      Dim ano3_data2 As String = ""
      ''ano4
      Dim ano4_data1 As String = ""
      Dim ano4_data2 As String = ""

      Dim listaAnos1e2Devolver As New List(Of DTOProfessoresParaFSE)


      Select Case listaAnos.Count
        Case 2
          ' A range touching two calendar years is split at 31 December: 1-10-2022 to 31-7-2023
          ' gives 1-10-2022..31-12-2022 and 1-1-2023..31-7-2023.
          ano1_data1 = DataInicio.Day & "-" & DataInicio.Month & "-" & DataInicio.Year
          ano1_data2 = "31-12-" & DataInicio.Year

          ano2_data1 = "1-1-" & DataFim.Year
          ano2_data2 = DataFim.Day & "-" & DataFim.Month & "-" & DataFim.Year

          Dim dtAno1 As DataTable = DaDataSetComHorasSumariosTurma(Fk_Turma, ano1_data1, ano1_data2, EProfissional)
          Dim dtAno2 As DataTable = DaDataSetComHorasSumariosTurma(Fk_Turma, ano2_data1, ano2_data2, EProfissional)
          ' Both windows empty means no teachers to report, so the empty list is returned.
          If dtAno1.Rows.Count = 0 AndAlso dtAno2.Rows.Count = 0 Then
            Return listaAnos1e2Devolver
          End If
          Dim dtAno1Devolver As DataTable = CriaEstruturaParaDevolver(Fk_Turma, dtAno1)
          Dim dtAno2Devolver As DataTable = CriaEstruturaParaDevolver(Fk_Turma, dtAno2)
          listaAnos1e2Devolver = ControiDTOParaRetornar(dtAno1Devolver, dtAno2Devolver)
          Return listaAnos1e2Devolver
        ' Unlike the other cases, this one has no early return for empty windows.
        Case 4
          ano1_data1 = DataInicio.Day & "-" & DataInicio.Month & "-" & DataInicio.Year
          ano1_data2 = "31-12-" & DataInicio.Year

          ano2_data1 = "1-1-" & DataInicio.Year + 1
          ano2_data2 = "31-12-" & DataInicio.Year + 1

          ano3_data1 = "1-1-" & DataInicio.Year + 2
          ano3_data2 = "31-12-" & DataInicio.Year + 2

          ano4_data1 = "1-1-" & DataFim.Year
          ano4_data2 = DataFim.Day & "-" & DataFim.Month & "-" & DataFim.Year

          Dim dtAno1 As DataTable = DaDataSetComHorasSumariosTurma(Fk_Turma, ano1_data1, ano1_data2, EProfissional)
          Dim dtAno2 As DataTable = DaDataSetComHorasSumariosTurma(Fk_Turma, ano2_data1, ano2_data2, EProfissional)
          Dim dtAno3 As DataTable = DaDataSetComHorasSumariosTurma(Fk_Turma, ano3_data1, ano3_data2, EProfissional)
          Dim dtAno4 As DataTable = DaDataSetComHorasSumariosTurma(Fk_Turma, ano4_data1, ano4_data2, EProfissional)
          Dim dtAno1Devolver As DataTable = CriaEstruturaParaDevolver(Fk_Turma, dtAno1)
          Dim dtAno2Devolver As DataTable = CriaEstruturaParaDevolver(Fk_Turma, dtAno2)
          Dim dtAno3Devolver As DataTable = CriaEstruturaParaDevolver(Fk_Turma, dtAno3)
          Dim dtAno4Devolver As DataTable = CriaEstruturaParaDevolver(Fk_Turma, dtAno4)
          listaAnos1e2Devolver = ControiDTOParaRetornar(dtAno1Devolver, dtAno2Devolver, dtAno3Devolver, dtAno4Devolver)
          Return listaAnos1e2Devolver

        ' Case Else is reached for every count other than 2 and 4, not only 3. Its windows are
        ' Year, Year + 1, and Year + 2 through DataFim. For a single-year range the later windows
        ' lie after DataFim.
        Case Else
          ano1_data1 = DataInicio.Day & "-" & DataInicio.Month & "-" & DataInicio.Year
          ano1_data2 = "31-12-" & DataInicio.Year

          ano2_data1 = "1-1-" & DataInicio.Year + 1
          ano2_data2 = "31-12-" & DataInicio.Year + 1

          ano3_data1 = "1-1-" & DataInicio.Year + 2
          ano3_data2 = DataFim.Day & "-" & DataFim.Month & "-" & DataFim.Year

          Dim dtAno1 As DataTable = DaDataSetComHorasSumariosTurma(Fk_Turma, ano1_data1, ano1_data2, EProfissional)
          Dim dtAno2 As DataTable = DaDataSetComHorasSumariosTurma(Fk_Turma, ano2_data1, ano2_data2, EProfissional)
          Dim dtAno3 As DataTable = DaDataSetComHorasSumariosTurma(Fk_Turma, ano3_data1, ano3_data2, EProfissional)
          If dtAno1.Rows.Count = 0 AndAlso dtAno2.Rows.Count = 0 AndAlso dtAno3.Rows.Count = 0 Then
            Return listaAnos1e2Devolver
          End If

          Dim dtAno1Devolver As DataTable = CriaEstruturaParaDevolver(Fk_Turma, dtAno1)
          Dim dtAno2Devolver As DataTable = CriaEstruturaParaDevolver(Fk_Turma, dtAno2)
          Dim dtAno3Devolver As DataTable = CriaEstruturaParaDevolver(Fk_Turma, dtAno3)

          listaAnos1e2Devolver = ControiDTOParaRetornar(dtAno1Devolver, dtAno2Devolver, dtAno3Devolver)
          Return listaAnos1e2Devolver

      End Select

      Return listaAnos1e2Devolver

    End Function

    ''' <summary>
    ''' Adds to the year-1 table, with 0 hours, each key of the later tables that it lacks. A later
    ''' table that is Nothing is skipped.
    ''' </summary>
    Private Shared Sub AcrescentaChavesDosOutrosAnos(dtAno1 As DataTable, coluna As String, ParamArray outros As DataTable())
      For Each dtOutro As DataTable In outros
        If dtOutro Is Nothing Then
          Continue For
        End If
        For Each rowOutro As DataRow In dtOutro.Rows
          ' The filter compares the key as an integer. Rows.Add(key, 0) expects a two-column table
          ' with the key first, which both structure builders create. A key found in several later
          ' tables is added once, since the next check finds it.
          If dtAno1.Select(coluna & " = " & CInt(rowOutro.Item(coluna))).Length = 0 Then
            dtAno1.Rows.Add(rowOutro.Item(coluna), 0)
          End If
        Next
      Next
    End Sub

    ''' <summary>
    ''' The year-1 table, completed with professors seen only in later windows, drives the result.
    ''' Item(1) of the later tables is the Duracao column.
    ''' </summary>
    Private Function ControiDTOParaRetornar(ByVal DTAno1 As DataTable, Optional ByVal DTAno2 As DataTable = Nothing, Optional ByVal DTAno3 As DataTable = Nothing, Optional ByVal DTAno4 As DataTable = Nothing) As List(Of DTOProfessoresParaFSE)

      Dim ListaProfs As New List(Of DTOProfessoresParaFSE)
      ' Professors with summaries only in later windows are added to the year-1 table with 0 hours.
      AcrescentaChavesDosOutrosAnos(DTAno1, "Pk_Professor", DTAno2, DTAno3, DTAno4)
      For Each rowAno1 As DataRow In DTAno1.Rows
        Dim Fk_Professor As Integer = rowAno1.Item("Pk_Professor")
        Dim Normal1 As Double = UtilService.CDouble(rowAno1.Item("Duracao"))
        Dim Normal2 As Double = 0
        Dim Normal3 As Double = 0
        Dim Normal4 As Double = 0

        If DTAno2 IsNot Nothing AndAlso DTAno2.Rows.Count <> 0 Then
          Dim Rows = DTAno2.Select("Pk_Professor = " & Fk_Professor)
          If Not Rows.Length = 0 Then
            Normal2 = UtilService.CDouble(Rows(0).Item(1))


          End If
        End If
        If DTAno3 IsNot Nothing AndAlso DTAno3.Rows.Count <> 0 Then
          Dim Rows = DTAno3.Select("Pk_Professor = " & Fk_Professor)
          If Not Rows.Length = 0 Then
            Normal3 = UtilService.CDouble(Rows(0).Item(1))

          End If
        End If
        If DTAno4 IsNot Nothing AndAlso DTAno4.Rows.Count <> 0 Then
          Dim Rows = DTAno4.Select("Pk_Professor = " & Fk_Professor)
          If Not Rows.Length = 0 Then
            Normal4 = UtilService.CDouble(Rows(0).Item(1))

          End If
        End If

        ' Example: 40 h in year 1, 35.5 h in year 2 and nothing later give horasTotais = 75.5.
        Dim horasTotais As Double = Normal1 + Normal2 + Normal3 + Normal4

        ListaProfs.Add(New DTOProfessoresParaFSE(Fk_Professor, Normal1, Normal2, Normal3, 0, 0, 0, horasTotais, 0, Normal4, 0))

      Next


      Return ListaProfs

    End Function

    ''' <summary>
    ''' Constroi table sem nulos e cada row com numero de horas vs professor e respectivo total de horas de leccionação
    ''' </summary>
    ''' <param name="pkTurma"></param>
    ''' <param name="dt"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function CriaEstruturaParaDevolver(ByVal pkTurma As Integer, ByVal dt As DataTable) As DataTable
      ' Groups the window's summaries by teacher and sums their durations, giving Pk_Professor and
      ' Duracao as plain TotalHours. No CHoursToDecimal rounding is applied here, unlike in the
      ' subject table: 1 h 05 min gives 1.0833 here but 1.08 there.
      Dim listaProfs As List(Of Integer) = dt.Distinct(Of Integer)(ProfessorModulo.Columns.Fk_Professor)
      Dim totalTurma As New TimeSpan(0, 0, 0)
      Dim dtDevolver As New DataTable
      dtDevolver.Columns.Add("Pk_Professor", GetType(Integer))
      dtDevolver.Columns.Add("Duracao", GetType(Double))
      dtDevolver.AcceptChanges()
      dt.UnNullify()
      For Each Fk_Prof As Integer In listaProfs
        Dim fkProfessor As Integer = Fk_Prof
        Dim rows() = dt.Select(ProfessorModulo.Columns.Fk_Professor & " = " & fkProfessor)
        Dim tsTotal As New TimeSpan(0, 0, 0)
        For Each row As DataRow In rows

          Dim arrHorFinal() As String = Split(row.Item(InovarDal.DALEducacaoFormacaoAdultos.Sumario.Columns.HoraFim), ":")
          Dim arrHorIni() As String = Split(row.Item(InovarDal.DALEducacaoFormacaoAdultos.Sumario.Columns.HoraInicio), ":")
          Dim horaFim As New TimeSpan(arrHorFinal(0), arrHorFinal(1), 0)
          Dim horaIni As New TimeSpan(arrHorIni(0), arrHorIni(1), 0)
          Dim TsSumario As New TimeSpan(0, 0, 0)
          Dim dur As TimeSpan = horaFim - horaIni
          ' Same midnight rule as for subjects: 23:00 to 02:00 gives -21:00, which becomes 3:00.
          If dur.Hours < 0 Then
            Dim novahora = 24 + dur.Hours
            Dim negativo As New TimeSpan(novahora, dur.Minutes, 0)
            dur = negativo
          End If

          tsTotal += dur

        Next
        Dim totalProfessor As Double = tsTotal.TotalHours
        dtDevolver.Rows.Add(Fk_Prof, totalProfessor)
        totalTurma += tsTotal

      Next
      Return dtDevolver

    End Function

    ''' <summary>
    ''' DataTable com dados de todos os professores pertencendo à turma
    ''' </summary>
    ''' <returns>DataTable</returns>
    ''' <remarks>Devolve dt profissional + dt escolar</remarks>
    Private Function DaDataSetComHorasSumariosTurma(ByVal Fk_Turma As Integer, ByVal DataInicio As String, ByVal DataFim As String, ByVal EProfissional As Boolean) As DataTable

      ' Teacher ids come from the summary's own Fk_Professor column. The inner join through
      ' ProfessorModulo requires the module to have a teacher assignment and repeats each summary
      ' per assignment. DISTINCT over the selected summary columns collapses those repeats, so a
      ' summary counts once per window.
      Dim SqlSt As String = InovarDal.DALEducacaoFormacaoAdultos.DB.Select("DISTINCT " & Turma.Columns.Pk_Turma, Sumario.Fk_ProfessorColumn.QualifiedName, Sumario.Columns.Pk_Sumario, Sumario.Columns.HoraFim, Sumario.Columns.HoraInicio, Sumario.Columns.Data).From(Turma.Schema).InnerJoin(ModuloTurma.Fk_TurmaColumn, Turma.Pk_TurmaColumn).InnerJoin(ProfessorModulo.Fk_ModuloTurmaColumn, ModuloTurma.Pk_ModuloTurmaColumn).InnerJoin(Sumario.Fk_ModuloColumn, ModuloTurma.Pk_ModuloTurmaColumn).BuildSqlStatement()

      SqlSt &= " WHERE (M_Turma.Pk_Turma = " & Fk_Turma & ") AND (S_Sumario.Data BETWEEN CONVERT(DATETIME, '" & DataInicio & "', 105) AND CONVERT(DATETIME, '" & DataFim & "', 105)) AND (S_Sumario.TipoModulo = 'Escolar')"

      Dim dtEscolar As DataTable = UtilService.GetDataSet(DataService.GetInstance("SubSonicProviderEFA").DefaultConnectionString, SqlSt).Tables(0)

      If Not EProfissional Then
        Return dtEscolar
      End If

      ' The profissional part follows the same pattern through ModuloUfcdTurma and ProfessorUfcd,
      ' and its rows are merged into the escolar table.
      SqlSt = InovarDal.DALEducacaoFormacaoAdultos.DB.Select("DISTINCT " & Turma.Columns.Pk_Turma, Sumario.Fk_ProfessorColumn.QualifiedName, Sumario.Columns.Pk_Sumario, Sumario.Columns.HoraFim, Sumario.Columns.HoraInicio, Sumario.Columns.Data).From(Turma.Schema).InnerJoin(ModuloUfcdTurma.Fk_TurmaColumn, Turma.Pk_TurmaColumn).InnerJoin(ProfessorUfcd.Fk_ModuloUfcdTurmaColumn, ModuloUfcdTurma.Pk_ModuloUfcdTurmaColumn).InnerJoin(Sumario.Fk_ModuloColumn, ModuloUfcdTurma.Pk_ModuloUfcdTurmaColumn).BuildSqlStatement()

      SqlSt &= " WHERE (M_Turma.Pk_Turma = " & Fk_Turma & ") AND (S_Sumario.Data BETWEEN CONVERT(DATETIME, '" & DataInicio & "', 105) AND CONVERT(DATETIME, '" & DataFim & "', 105)) AND (S_Sumario.TipoModulo = 'Profissional')"

      Dim dtProfissional As DataTable = UtilService.GetDataSet(DataService.GetInstance("SubSonicProviderEFA").DefaultConnectionString, SqlSt).Tables(0)


      dtEscolar.Merge(dtProfissional)

      Return dtEscolar

    End Function

#End Region

#Region "Métodos para formandos"

    'esta para os dois - Formação Contínua - FCT e HABITUAIS e Escolar
    Private Function DaHorasAlunos(ByVal listaTurmas As List(Of Integer), ByVal DataInicio As Date, ByVal DataFim As Date, ByVal EProfissional As Boolean) As List(Of DTOAlunosParaFSE)
      ' Concatenates the per-class student lists; a student enrolled in two of the classes gets
      ' two entries, and the callers' Find picks the first.
      Dim DtoAlunoFSEBD As New List(Of DTOAlunosParaFSE)

      For Each Fk_Turma In listaTurmas
        Dim ListaDadosAlunoTurma As List(Of DTOAlunosParaFSE) = DaDadosAlunosParaSinc(Fk_Turma, DataInicio, DataFim, EProfissional)

        DtoAlunoFSEBD.AddRange(ListaDadosAlunoTurma)
      Next
      Return DtoAlunoFSEBD
    End Function


    Private Function DaDadosAlunosParaSinc(ByVal Fk_Turma As Integer, ByVal DataInicio As Date, ByVal DataFim As Date, ByVal EProfissional As Boolean) As List(Of DTOAlunosParaFSE)

      ' Splits the range into year windows the way DaHorasFormacaoProfessores does, Case Else
      ' included, and builds each window's per-student table. Case 4 has no early return when all
      ' windows are empty. Its tables then hold the class's students with 0 hours and 0 days.
      Dim DtoAluno As New List(Of DTOAlunosParaFSE)

      Dim AnoDataInicio As Integer = DataInicio.Year
      Dim AnoDataFim As Integer = DataFim.Year
      Dim listaAnos As New List(Of Integer)
      For ano = AnoDataInicio To AnoDataFim
        listaAnos.Add(ano)
      Next
      'ano1
      Dim ano1_data1 As String = ""
      Dim ano1_data2 As String = ""
      ''ano2
      Dim ano2_data1 As String = ""
      Dim ano2_data2 As String = ""
      ''ano3
      Dim ano3_data1 As String = ""
      Dim ano3_data2 As String = ""
      ''ano4
      Dim ano4_data1 As String = ""
      Dim ano4_data2 As String = ""

      Select Case listaAnos.Count
        Case 2

          ano1_data1 = DataInicio.Day & "-" & DataInicio.Month & "-" & DataInicio.Year
          ano1_data2 = "31-12-" & DataInicio.Year

          ano2_data1 = "1-1-" & DataFim.Year
          ano2_data2 = DataFim.Day & "-" & DataFim.Month & "-" & DataFim.Year
          Dim dt1 As DataTable = DaDataSetComSumariosDaTurma(Fk_Turma, ano1_data1, ano1_data2, EProfissional)
          Dim dt2 As DataTable = DaDataSetComSumariosDaTurma(Fk_Turma, ano2_data1, ano2_data2, EProfissional)
          If dt1.Rows.Count = 0 AndAlso dt2.Rows.Count = 0 Then
            Return DtoAluno
          End If
          Dim Ano1 As DataTable = CriaEstruturaAlunoParaDevolver(Fk_Turma, dt1)
          Dim Ano2 As DataTable = CriaEstruturaAlunoParaDevolver(Fk_Turma, dt2)
          DtoAluno = ControiDTOAlunosParaRetornar(Ano1, Ano2)

        Case 4
          ano1_data1 = DataInicio.Day & "-" & DataInicio.Month & "-" & DataInicio.Year
          ano1_data2 = "31-12-" & DataInicio.Year

          ano2_data1 = "1-1-" & DataInicio.Year + 1
          ano2_data2 = "31-12-" & DataInicio.Year + 1

          ano3_data1 = "1-1-" & DataInicio.Year + 2
          ano3_data2 = "31-12-" & DataInicio.Year + 2

          ano4_data1 = "1-1-" & DataFim.Year
          ano4_data2 = DataFim.Day & "-" & DataFim.Month & "-" & DataFim.Year
          Dim dt1 As DataTable = DaDataSetComSumariosDaTurma(Fk_Turma, ano1_data1, ano1_data2, EProfissional)
          Dim dt2 As DataTable = DaDataSetComSumariosDaTurma(Fk_Turma, ano2_data1, ano2_data2, EProfissional)
          Dim dt3 As DataTable = DaDataSetComSumariosDaTurma(Fk_Turma, ano3_data1, ano3_data2, EProfissional)
          Dim dt4 As DataTable = DaDataSetComSumariosDaTurma(Fk_Turma, ano4_data1, ano4_data2, EProfissional)
          Dim Ano1 As DataTable = CriaEstruturaAlunoParaDevolver(Fk_Turma, dt1)
          Dim Ano2 As DataTable = CriaEstruturaAlunoParaDevolver(Fk_Turma, dt2)
          Dim Ano3 As DataTable = CriaEstruturaAlunoParaDevolver(Fk_Turma, dt3)
          Dim Ano4 As DataTable = CriaEstruturaAlunoParaDevolver(Fk_Turma, dt4)
          DtoAluno = ControiDTOAlunosParaRetornar(Ano1, Ano2, Ano3, Ano4)

        Case Else
          ano1_data1 = DataInicio.Day & "-" & DataInicio.Month & "-" & DataInicio.Year
          ano1_data2 = "31-12-" & DataInicio.Year

          ano2_data1 = "1-1-" & DataInicio.Year + 1
          ano2_data2 = "31-12-" & DataInicio.Year + 1

          ano3_data1 = "1-1-" & DataInicio.Year + 2
          ano3_data2 = DataFim.Day & "-" & DataFim.Month & "-" & DataFim.Year
          Dim dt1 As DataTable = DaDataSetComSumariosDaTurma(Fk_Turma, ano1_data1, ano1_data2, EProfissional)
          Dim dt2 As DataTable = DaDataSetComSumariosDaTurma(Fk_Turma, ano2_data1, ano2_data2, EProfissional)
          Dim dt3 As DataTable = DaDataSetComSumariosDaTurma(Fk_Turma, ano3_data1, ano3_data2, EProfissional)

          If dt1.Rows.Count = 0 AndAlso dt2.Rows.Count = 0 AndAlso dt3.Rows.Count = 0 Then
            Return DtoAluno
          End If

          Dim Ano1 As DataTable = CriaEstruturaAlunoParaDevolver(Fk_Turma, dt1)
          Dim Ano2 As DataTable = CriaEstruturaAlunoParaDevolver(Fk_Turma, dt2)
          Dim Ano3 As DataTable = CriaEstruturaAlunoParaDevolver(Fk_Turma, dt3)
          DtoAluno = ControiDTOAlunosParaRetornar(Ano1, Ano2, Ano3)

      End Select


      Return DtoAluno

    End Function

    Private Function ControiDTOAlunosParaRetornar(ByVal dtAno1 As DataTable, Optional ByVal dtAno2 As DataTable = Nothing, Optional ByVal dtAno3 As DataTable = Nothing, Optional ByVal dtAno4 As DataTable = Nothing) As List(Of DTOAlunosParaFSE)

      ' Combines the per-window student tables, driven by the year-1 table. Each table is built
      ' from the same EFAService.DaAlunos call for the class, so a student in year 1 is expected
      ' in the later tables too; Item(2) there is TempoDeAula. Hours and days per year go into the
      ' DTO and are also summed into the totals.
      Dim ListAlunos As New List(Of DTOAlunosParaFSE)
      For Each rowAno1 As DataRow In dtAno1.Rows
        Dim Fk_Aluno As Integer = rowAno1.Item("Fk_Aluno")
        Dim Normal1 As Double = UtilService.CDouble(rowAno1.Item("TempoDeAula"))
        Dim Normal2 As Double = 0
        Dim Normal3 As Double = 0
        Dim Normal4 As Double = 0

        Dim ndias1 As Integer = rowAno1.Item("NDias")
        Dim ndias2 As Integer = 0
        Dim ndias3 As Integer = 0
        Dim ndias4 As Integer = 0

        If dtAno2 IsNot Nothing AndAlso dtAno2.Rows.Count <> 0 Then
          Dim Rows = dtAno2.Select("Fk_Aluno = " & Fk_Aluno)
          Normal2 = UtilService.CDouble(Rows(0).Item(2))
          ndias2 = Rows(0).Item("NDias")
        End If
        If dtAno3 IsNot Nothing AndAlso dtAno3.Rows.Count <> 0 Then
          Dim Rows = dtAno3.Select("Fk_Aluno = " & Fk_Aluno)
          Normal3 = UtilService.CDouble(Rows(0).Item(2))
          ndias3 = Rows(0).Item("NDias")
        End If
        If dtAno4 IsNot Nothing AndAlso dtAno4.Rows.Count <> 0 Then
          Dim Rows = dtAno4.Select("Fk_Aluno = " & Fk_Aluno)
          Normal4 = UtilService.CDouble(Rows(0).Item(2))
          ndias4 = Rows(0).Item("NDias")
        End If

        Dim horasTotais As Double = Normal1 + Normal2 + Normal3 + Normal4

        ' Example: 120.5 and 98 hours over 40 and 33 days in two windows give horasTotais = 218.5
        ' and diasTotais = 73.
        Dim diasTotais As Integer = ndias1 + ndias2 + ndias3 + ndias4
        ListAlunos.Add(New DTOAlunosParaFSE(Fk_Aluno, Normal1, Normal2, Normal3, 0, 0, 0, ndias1, ndias2, ndias3, 0, 0, 0, horasTotais, diasTotais, Normal4, 0, ndias4, 0))

      Next


      Return ListAlunos

    End Function
    Private Function CriaEstruturaAlunoParaDevolver(ByVal Fk_Turma As Integer, ByVal dtDados As DataTable) As DataTable
      ' Builds one row per enrolled student with the class's taught hours in the window minus the
      ' student's absence hours. It also counts the teaching days left once absences are applied.
      ' Hours are summed per calendar date, so two summaries on one day make a single teaching
      ' day.
      Dim ListadeSumarios As List(Of Integer) = dtDados.Distinct(Of Integer)(Sumario.Columns.Pk_Sumario)
      ' Absences are loaded for this window's summaries only, so each absence met below has its
      ' summary in DiciSumaData.
      Dim ListaAusencias As List(Of Ausencia) = InovarDal.DALEducacaoFormacaoAdultos.DB.Select().From(Ausencia.Schema).Where(Ausencia.Columns.Fk_Sumario).In(ListadeSumarios).ExecuteAsCollection(Of AusenciaCollection)().GetList()
      ' DiciSumaHoras maps each date to the total hours of its summaries; DiciSumaData maps each
      ' summary id to its date, which is how an absence finds its day.
      Dim DiciSumaHoras As New Dictionary(Of Date, Double)
      Dim DiciSumaData As New Dictionary(Of Integer, Date)

      dtDados.UnNullify()
      For Each rowSumario As DataRow In dtDados.Rows
        Dim horaIniSumario() As String = Split(rowSumario.Item(Sumario.Columns.HoraInicio), ":")
        Dim horaFinSumario() As String = Split(rowSumario.Item(Sumario.Columns.HoraFim), ":")
        Dim tsIni As New TimeSpan(horaIniSumario(0), horaIniSumario(1), 0)
        Dim tsFim As New TimeSpan(horaFinSumario(0), horaFinSumario(1), 0)
        Dim tsTotal As TimeSpan = tsFim - tsIni
        ' Midnight rule as in the other structure builders: a negative hour part gets 24 added.
        If tsTotal.Hours < 0 Then
          Dim novasHoras As Integer = 24 + tsTotal.Hours
          Dim negativo As New TimeSpan(novasHoras, tsTotal.Minutes, 0)
          tsTotal = negativo
        End If
        Dim dataDoSumario As Date = rowSumario.Item(Sumario.Columns.Data)

        DiciSumaData(rowSumario.Try(Sumario.Columns.Pk_Sumario, 0)) = dataDoSumario

        If DiciSumaHoras.ContainsKey(dataDoSumario) Then
          DiciSumaHoras(dataDoSumario) += tsTotal.TotalHours
        Else
          DiciSumaHoras(dataDoSumario) = tsTotal.TotalHours
        End If


      Next

      ' Students come from EFAService.DaAlunos for the class; rows are added for them even when
      ' the window has no summaries, with 0 hours and 0 days.
      Dim listaAlunos As List(Of DTOAlunosMatricula) = (New InovarServices.EducacaoFormacaoAdultos.EFAService).DaAlunos(Fk_Turma, True, False)
      Dim dtDevolver As New DataTable
      dtDevolver.Columns.Add("Pk_Matricula", GetType(Integer))
      dtDevolver.Columns.Add("Fk_Aluno", GetType(Integer))
      dtDevolver.Columns.Add("TempoDeAula", GetType(Double))
      dtDevolver.Columns.Add("NDias", GetType(Integer))
      dtDevolver.AcceptChanges()


      For Each rowAluno In listaAlunos
        Dim ausenciasDoAluno As List(Of Ausencia) = ListaAusencias.FindAll(Function(x) x.Fk_Aluno = rowAluno.idAluno)

        ' Each student starts from the full class total and the full count of dates; absences then
        ' reduce both for that student alone.
        Dim totalTempoLec As Double = DiciSumaHoras.Sum(Function(x) x.Value)
        Dim numeroAulas As Integer = DiciSumaHoras.Count
        Dim restoPorDia As New Dictionary(Of Date, Double)
        Dim diasRetirados As New List(Of Date)
        For Each item In ausenciasDoAluno
          ' An absence with an empty HorasAusencia reduces neither the hours nor the days.
          If item.HorasAusencia = "" Then
            Continue For
          End If

          Dim dataAusencia As Date = DiciSumaData(item.Fk_Sumario)
          Dim horasSumario As Double = DiciSumaHoras(dataAusencia)
          Dim hsNegociosSumario() As String = Split(item.HorasAusencia, ":")
          Dim tsNegocios As New TimeSpan(hsNegociosSumario(0), hsNegociosSumario(1), 0)
          ' HorasAusencia is read as "h:mm", so "01:30" removes 1.5 hours from totalTempoLec.
          totalTempoLec -= tsNegocios.TotalHours
          Dim resto As Double = If(restoPorDia.ContainsKey(dataAusencia), restoPorDia(dataAusencia), horasSumario) - tsNegocios.TotalHours
          restoPorDia(dataAusencia) = resto
          ' A day stops counting once the hours left after this absence fall below 3. Example: a
          ' day with 09:00-12:00 and 13:00-16:00 holds 6 h, and an absence of "04:00" leaves 2 h,
          ' so that day is removed. Absences on the same day are taken off the hours left by the
          ' earlier ones, and a day is removed at most once.
          If resto < 3 AndAlso Not diasRetirados.Contains(dataAusencia) Then
            numeroAulas -= 1
            diasRetirados.Add(dataAusencia)
          End If
        Next


        ' TempoDeAula is rounded to two decimals. Example: 30 h taught over 5 days and one 04:00
        ' absence on a 6-hour day give 26 and 4.
        dtDevolver.Rows.Add(rowAluno.Pk_Matricula, rowAluno.idAluno, Math.Round(totalTempoLec, 2), numeroAulas)
      Next

      Return dtDevolver

    End Function


    ''' <summary>
    ''' Returns the class's summaries in the window with date and times. Escolar summaries come
    ''' through ModuloTurma; with EProfissional, UFCD summaries through ModuloUfcdTurma are merged
    ''' in. Unlike the teacher query, there is no teacher join and no DISTINCT.
    ''' </summary>
    Private Function DaDataSetComSumariosDaTurma(ByVal Fk_Turma As Integer, ByVal DataInicio As String, ByVal DataFim As String, ByVal EProfissional As Boolean) As DataTable

      Dim Sql As String

      Sql = InovarDal.DALEducacaoFormacaoAdultos.DB.Select(Turma.Columns.Pk_Turma, Sumario.Columns.Pk_Sumario, Sumario.Columns.HoraInicio, Sumario.Columns.HoraFim, Sumario.Columns.Data).From(Turma.Schema).InnerJoin(ModuloTurma.Fk_TurmaColumn, Turma.Pk_TurmaColumn).InnerJoin(Sumario.Fk_ModuloColumn, ModuloTurma.Pk_ModuloTurmaColumn).BuildSqlStatement()

      Sql &= " WHERE M_Turma.Pk_Turma = " & Fk_Turma & " AND S_Sumario.Data BETWEEN CONVERT(DATETIME, '" & DataInicio & "', 105) AND CONVERT(DATETIME, '" & DataFim & "', 105) AND S_Sumario.TipoModulo = 'Escolar'"

      Dim DTEscolar As DataTable = UtilService.GetDataSet(DataService.GetInstance("SubSonicProviderEFA").DefaultConnectionString, Sql).Tables(0)
      If Not EProfissional Then
        Return DTEscolar
      End If
      Sql = InovarDal.DALEducacaoFormacaoAdultos.DB.Select(Turma.Columns.Pk_Turma, Sumario.Columns.Pk_Sumario, Sumario.Columns.HoraInicio, Sumario.Columns.HoraFim, Sumario.Columns.Data).From(Turma.Schema).InnerJoin(ModuloUfcdTurma.Fk_TurmaColumn, Turma.Pk_TurmaColumn).InnerJoin(Sumario.Fk_ModuloColumn, ModuloUfcdTurma.Pk_ModuloUfcdTurmaColumn).BuildSqlStatement()

      Sql &= " WHERE M_Turma.Pk_Turma = " & Fk_Turma & " AND S_Sumario.Data BETWEEN CONVERT(DATETIME, '" & DataInicio & "', 105) AND CONVERT(DATETIME, '" & DataFim & "', 105) AND S_Sumario.TipoModulo = 'Profissional'"

      Dim DTProfissional As DataTable = UtilService.GetDataSet(DataService.GetInstance("SubSonicProviderEFA").DefaultConnectionString, Sql).Tables(0)
      DTEscolar.Merge(DTProfissional)

      Return DTEscolar

    End Function


#End Region
  End Class
End Namespace
