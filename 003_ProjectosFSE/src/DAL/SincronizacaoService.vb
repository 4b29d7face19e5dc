' Copies school data into a project's training records. FazSincronizacao picks a branch by measure
' id. Each branch first builds or refreshes the actions (Accao), trainers (Formador), trainees
' (Formando) and their links to actions from the school databases. It then fills hours and
' subjects into those records and finally stamps the project's sync date. The build methods load
' everything with a few bulk queries and match rows in memory. They insert new entities at once so
' their generated keys can be used in links, and queue the rest for batch saves. The Sincroniza*
' methods only update actions, subject rows and links that already exist, so they must run after a
' build.
Imports MilaLia.Core
Imports MilaLia.Core.Extensions
Imports MilaLia.Core.Extensions.Data
Imports MilaLia.Core.Extensions.Collections.Lists
Imports InovarServices

Namespace DAL
''' <summary>
''' Holds no fields, so every call builds its own queries and collections and nothing is shared
''' between calls or instances.
''' </summary>
Public Class SincronizacaoService

    ''' <summary>
    ''' Finds a live person by NIF in the personnel table and formats that person's postal code.
    ''' Returns "" when no person matches, or when the MISI postal row is not found. The
    ''' professional branch puts " - " before CP3 while the other branch uses "-", and an empty CP3
    ''' drops that part in both. For example, code 1000, CP3 100 and a locality give "1000 - 100
    ''' Localidade" or "1000-100 Localidade".
    ''' </summary>
    Private Function DaCodigoPostal(NIF As String, EProfissional As Boolean) As String
        Dim p As New InovarDal.DALPESSOAL.Pessoal(InovarDal.DALPESSOAL.Pessoal.Columns.Cf, NIF)
        ' Pk_Pessoal is used as a Boolean here, so any non-zero key passes and a key of 0 is
        ' treated as not found.
        If Not p Is Nothing AndAlso Not p.IsNew AndAlso p.Pk_Pessoal
            If EProfissional Then
                Dim cp As New InovarProfissionalDAL.DAL.T_Codigos_Postai(p.Id_CodPostal)
                Dim cps As String
                ' Built in two steps: code plus optional " - CP3", then a space and the locality.
                cps = cp.Codigo & If(cp.CP3 = "", "", " - " & cp.CP3)
                cps = cps & " " & cp.Localidade
                Return cps
            Else
                Dim cp As New InovarDal.DALMISI.T_Codigos_Postai(p.Id_CodPostal)
                ' Same guard as for the person: an object that exists, is not new, and has a
                ' non-zero Id.
                If Not cp Is Nothing AndAlso Not cp.IsNew AndAlso cp.Id Then
                    Dim codigo As String = cp.Codigo
                    Dim cp3 As String = cp.CP3
                    Dim localiade As String = cp.Localidade
                    Return codigo & If(cp3 = "", "", "-" & cp3) & " " & localiade
                End If
            End If
        End If
        Return ""
    End Function
    ''' <summary>
    ''' Same person lookup by NIF as DaCodigoPostal, but returns the stored address, or "" when no
    ''' live person has this NIF. Used by the CEF and vocational builds once per trainer row when
    ''' accounting is on.
    ''' </summary>
    Private Function DaMoradaFormador(NIF As String) As String
        Dim p As New InovarDal.DALPESSOAL.Pessoal(InovarDal.DALPESSOAL.Pessoal.Columns.Cf, NIF)
        If Not p Is Nothing AndAlso Not p.IsNew AndAlso p.Pk_Pessoal
            Return p.Morada
        End If
        Return ""
    End Function
    ''' <summary>
    ''' One query for all NIFs instead of one per trainer. Each value is "Morada#Id_CodPostal", with
    ''' both columns cast and joined in SQL, a null address as "" and a null postal code as 0; only
    ''' rows with Deleted = 0 are considered.
    ''' </summary>
    Private Function DaMoradasFormadores(lNIFs As List(Of String)) As Dictionary(Of String, String)

        ' The select returns the NIF column plus one computed text column, so the whole result
        ' fits in a single string per person that the caller splits on '#'.
        Dim qr = InovarDal.DALPESSOAL.DB.Select(InovarDal.DALPESSOAL.Pessoal.Columns.Cf, _
                                 "ISNULL(CAST(" & InovarDal.DALPESSOAL.Pessoal.Columns.Morada & " AS VARCHAR(255)), '') + '#' + ISNULL(CAST(" & _
                                 InovarDal.DALPESSOAL.Pessoal.Columns.Id_CodPostal & " AS VARCHAR(255)), '0') AS MoradaCP") _
                            .From(InovarDal.DALPESSOAL.Pessoal.Schema) _
                            .Where(InovarDal.DALPESSOAL.Pessoal.Columns.Cf).In(lNIFs) _
                            .And(InovarDal.DALPESSOAL.Pessoal.Columns.Deleted).IsEqualTo(0)
        Dim dt = qr.ExecuteDataSet.Tables(0)
        Dim res As New Dictionary(Of String, String)
        ' Distinct means a NIF repeated in the input is filled once. Every requested NIF gets an
        ' entry, even when the database has no match, so callers can read any NIF they passed in.
        For Each NIF In lNIFs.Distinct

            ' Filters the already fetched table in memory instead of running one query per NIF.
            Dim pps() As DataRow = dt.Select(InovarDal.DALPESSOAL.Pessoal.Columns.Cf & " = " & NIF)
            If pps.Length = 0 Then
                ' No live person for this NIF: the value is an empty address and postal id 0, so
                ' splitting still yields two parts.
                res(NIF) = "#0"
            Else
                ' When several live rows share a NIF, only the first returned row is used.
                res(NIF) = pps.First.Try("MoradaCP")
            End If
        Next

        Return res
    End Function

    ''' <summary>
    ''' Deletes trainer links and trainers of this project whose professor no longer appears in the
    ''' freshly read rows. It gathers every action of the project, their FormadorEmAccao rows and
    ''' the Formador records those rows point to. It then removes from the trainers' professor ids
    ''' every id present in dt. Whatever remains is stale and is deleted, links first.
    ''' </summary>
    Private Sub ApagaFormadores(dt As DataTable, Projecto As Projecto, SincCEF As Boolean)

        Dim lIDTurma As New List(Of Integer)

        ' Covers all actions of the project, not only the classes in dt, so trainers linked to
        ' actions of classes absent from dt can also be removed.
        Dim accoesDoProjecto = New AccaoCollection().Where(Accao.Columns.Fk_Projecto, Projecto.Pk_Projecto)
        accoesDoProjecto.Load()
        Dim lIdAcoes = accoesDoProjecto.Distinct(Of Integer)(Accao.Columns.Pk_Accao)

        'Lista de formadores em accao
        Dim lFemAccao = DB.Select() _
                          .From(FormadorEmAccao.Schema) _
                          .Where(FormadorEmAccao.Columns.Fk_Accao).In(lIdAcoes) _
                          .ExecuteAsCollection(Of FormadorEmAccaoCollection).GetList
        'lista de formadores associados
        Dim lIDFEA = lFemAccao.Distinct(Of Integer)(FormadorEmAccao.Columns.Fk_Formador)
        Dim lFormador = DB.Select() _
                          .From(Formador.Schema) _
                          .Where(Formador.Columns.Pk_Formador).In(lIDFEA) _
                          .ExecuteAsCollection(Of FormadorCollection).GetList

        ' Distinct professor ids of the current trainers; this list becomes the set of stale
        ' professors once ids seen in dt are taken out.
        Dim lttAntigos = lFormador.Distinct(Of Integer)(Formador.Columns.Fk_Professor).ToList

        'para todos os formadores da accao, ver se naoa estao nas turmas:
        For Each Row As DataRow In dt.Rows
            ' A missing professor cell gives 0. List.Remove drops only the first occurrence, which
            ' is enough because the list was built distinct.
            lttAntigos.Remove(Row.Try("Fk_Professor", 0))
        Next

        ' Every trainer's professor is still present, so nothing is deleted.
        If lttAntigos.Count = 0 Then Exit Sub

        For Each IDAntigo As Integer In lttAntigos
            ' Find returns the first trainer with this professor; if several trainers share the
            ' id, only that one is handled in this pass.
            Dim forAntigo = lFormador.Find(Function(x) x.Fk_Professor = IDAntigo)
            If forAntigo Is Nothing Then Continue For
            'Apagar fea
            Dim l = lFemAccao.FindAll(Function(x) x.Fk_Formador = forAntigo.Pk_Formador)
            If l Is Nothing Then
                Continue For
            Else
                ' Links are deleted before the trainer, so no FormadorEmAccao row is left pointing
                ' at a removed Formador.
                For Each fea As FormadorEmAccao In l
                    FormadorEmAccao.Delete(fea.Pk_FormadorEmAccao)
                Next
            End If
            'apagar formador
            Formador.Delete(forAntigo.Pk_Formador)
        Next

    End Sub

    ''' <summary>
    ''' Entry point of a sync run. Each branch builds the action list when lTurmas is Nothing, then
    ''' refreshes characterisation (subject hours), trainers and trainees, in that order. The later
    ''' steps read the DisciplinaDaAccao and link rows that the build writes. Passing a prepared
    ''' lTurmas skips the build and only refreshes the figures. Every path, including unknown ids,
    ''' ends by recording today's date for the project and returning it as text.
    ''' </summary>
    Public Function FazSincronizacao(idMedida As Integer, projecto As Projecto, ano As Integer, temContab As Boolean,
                                     lTurmas As List(Of Accao), dataAte As Date, incluirFaltasRecuperadas As Boolean,
                                     incluirFCT As Boolean, recuperacaoPelaDataDaFalta As Boolean) As String

        ' Only branches 4 and 9 use this service, but it is created on every call.
        Dim sinc = New SincronizacaoEFAService()

        Select Case idMedida
            Case 1
                ' From the threshold year on, SincProfissionalService does the build and the 2017
                ' variants split the actions per school year with their own period dates. Earlier
                ' years use this class's build and one project-wide period taken from the project
                ' dates.
                If ano >= 2016 Then
                    Dim sincServ = New SincProfissionalService
                    If lTurmas Is Nothing Then
                        lTurmas = sincServ.FazSincronizacaoMenosViagensBaseDados(ano, projecto, temContab)
                    End If
                    SincronizaCaracterizacao2017(lTurmas, projecto, dataAte)
                    SincronizaFormadores2017(lTurmas, projecto, dataAte)
                    ' The trainee step is the same for both year ranges and receives the absence
                    ' and FCT options unchanged.
                    SincronizaFormandos(lTurmas, dataAte, incluirFaltasRecuperadas, incluirFCT, recuperacaoPelaDataDaFalta)
                Else
                    If lTurmas Is Nothing Then
                        lTurmas = FazSincronizacaoMenosViagensBaseDados(ano, projecto, temContab)
                    End If
                    SincronizaCaracterizacao(lTurmas, projecto, dataAte)
                    SincronizaFormadores(lTurmas, projecto, dataAte)
                    SincronizaFormandos(lTurmas, dataAte, incluirFaltasRecuperadas, incluirFCT, recuperacaoPelaDataDaFalta)
                End If
                Exit Select
            ' Measure 2: the build covers course levels 14 to 17, with its own subject list and
            ' its own trainee and trainer data sources.
            Case 2
                If lTurmas Is Nothing Then
                    lTurmas = FazSincronizacaoMenosViagensBaseDadosCEF(ano, projecto, temContab)
                End If
                SincronizaCaracterizacaoCEF(lTurmas, projecto)
                sincronizaFormadoresCEF(lTurmas, projecto)
                SincronizaFormandosCEF(lTurmas)
                Exit Select
            ' Measures 4 and 9 delegate build and refresh to SincronizacaoEFAService with the same
            ' three-step order.
            Case 4
                If lTurmas Is Nothing Then
                    lTurmas = sinc.SincronizaEscolar(projecto, temContab)
                End If

                sinc.SincronizaCaracterizacaoEscolar(lTurmas, projecto)
                sinc.sincronizaFormadoresEscolar(lTurmas, projecto)
                sinc.SincronizaFormandosEscolar(lTurmas, projecto)
                Exit Select
            Case 9
                If lTurmas Is Nothing Then
                    lTurmas = sinc.SincronizaProfissional(projecto, temContab)
                End If

                sinc.SincronizaCaracterizacaoProfissional(lTurmas, projecto)
                sinc.sincronizaFormadoresProfissional(lTurmas, projecto)
                sinc.SincronizaFormandosProfissional(lTurmas, projecto)
                Exit Select
            ' Measure 11 mirrors measure 2 but covers the vocational course levels.
            Case 11
                If lTurmas Is Nothing Then
                    lTurmas = FazSincronizacaoMenosViagensBaseDadosVoc(ano, projecto, temContab)
                End If
                SincronizaCaracterizacaoVoc(lTurmas, projecto)
                sincronizaFormadoresVoc(lTurmas, projecto)
                SincronizaFormandosVoc(lTurmas)
                Exit Select
            ' Measure 3 and any unlisted id run no sync and go straight to recording the date.
            Case 3  'Sincronizacao AVLC esta no serviço AVLC
            Case Else

        End Select


        ' Loads the project's sync record by Fk_Projecto, or starts an empty one when none
        ' matches, so each project keeps a single record that is overwritten each run.
        Dim qrDataSync = New DataSincronizacao(DataSincronizacao.Columns.Fk_Projecto, projecto.Pk_Projecto)

        qrDataSync.Data = Now.Date.ToString
        ' Needed for a new record, which the lookup constructor does not fill; for an existing one
        ' it is the same value.
        qrDataSync.Fk_Projecto = projecto.Pk_Projecto
        ' The location field is cleared on every sync.
        qrDataSync.Localizacao = ""
        qrDataSync.Save()

        ' Now.Date drops the time of day before formatting, so the returned text always shows
        ' midnight.
        Return Now.Date.To_ddmmyyyyhhmmss

    End Function


    ''' <summary>
    ''' Lists professors of exported classes in a school year who lack an ID number, a NIF, or both.
    ''' The SQL starts from a SubSonic select of the professor column on the class table. Left joins
    ''' are then appended as text: class, curricular offer, shift offer, professor per shift. The
    ''' professor ids are read distinct, those professors are loaded, and one Portuguese message is
    ''' produced for each incomplete professor.
    ''' </summary>
    Public Function DaProfsInvalidos(AnoLectivo As Integer) As List(Of String)
        Dim lSelect As String = _
            DB.Select(InovarProfissionalDAL.DAL.ProfessorTurno.Columns.Fk_Professor) _
            .From(InovarProfissionalDAL.DAL.Turma.Schema) _
            .BuildSqlStatement
        ' The builder only produced the SELECT ... FROM part, so the joins are concatenated by
        ' hand. Their order matters, since each ON clause refers to the table joined just before
        ' it.
        lSelect &= " LEFT OUTER JOIN " & _
        InovarProfissionalDAL.DAL.OfertaCurricular.Schema.Name & " ON " & _
           InovarProfissionalDAL.DAL.Turma.Schema.Name & "." & InovarProfissionalDAL.DAL.Turma.Columns.Pk_Turma & _
           " = " & InovarProfissionalDAL.DAL.OfertaCurricular.Schema.Name & "." & _
           InovarProfissionalDAL.DAL.OfertaCurricular.Columns.Fk_Turma & " "
        lSelect &= " LEFT OUTER JOIN " & _
            InovarProfissionalDAL.DAL.OfertaTurno.Schema.Name & " ON " & _
            InovarProfissionalDAL.DAL.OfertaCurricular.Schema.Name & "." & _
            InovarProfissionalDAL.DAL.OfertaCurricular.Columns.Pk_OfertaCurricular & _
            " = " & InovarProfissionalDAL.DAL.OfertaTurno.Schema.Name & "." & _
            InovarProfissionalDAL.DAL.OfertaTurno.Columns.Fk_OfertaCurricular & " "
        lSelect &= " LEFT OUTER JOIN " & _
            InovarProfissionalDAL.DAL.ProfessorTurno.Schema.Name & " ON " & _
            InovarProfissionalDAL.DAL.OfertaTurno.Schema.Name & "." & _
            InovarProfissionalDAL.DAL.OfertaTurno.Columns.Pk_OfertaTurno & _
            " = " & InovarProfissionalDAL.DAL.ProfessorTurno.Schema.Name & "." & _
            InovarProfissionalDAL.DAL.ProfessorTurno.Columns.Fk_OfertaTurno & " "
        lSelect &= " WHERE " & InovarProfissionalDAL.DAL.Turma.Columns.AnoLectivo & " = " & AnoLectivo
        ' Only classes flagged for FSE export are checked.
        lSelect &= " AND " & InovarProfissionalDAL.DAL.Turma.Columns.ExportarFSE & " <> 0 "
        Dim Cmd As New SubSonic.QueryCommand(lSelect, "SubSonicProvider")
        Dim dtDados As DataSet = SubSonic.DataService.GetDataSet(Cmd)
        Dim lProfs = dtDados.Tables(0).Distinct(Of Integer)("FK_Professor").ToList
        Dim profsProf As InovarDal.DALIDENT.ProfessorCollection = New InovarDal.DALIDENT.ProfessorCollection()
        profsProf = profsProf.Where(InovarDal.DALIDENT.Professor.Columns.Pk_Professor, SubSonic.Comparison.In, lProfs)
        profsProf.Load()
        Dim lRes As New List(Of String)
        For Each Prof In profsProf
            Dim NumId As String = Prof.NumID
            Dim NumContribuinte As String = Prof.NumeroContribuinte
            ' Nothing and "" both count as missing.
            Dim bIdInvalido As Boolean = NumId Is Nothing OrElse Not NumId Is Nothing AndAlso NumId = ""
            Dim bNifInvalido As Boolean = NumContribuinte Is Nothing OrElse Not NumContribuinte Is Nothing AndAlso NumContribuinte = ""
            If Not bIdInvalido AndAlso Not bNifInvalido Then Continue For
            ' Missing both gives "O professor 'X' não tem nº identificação e NIF preenchido.";
            ' missing only the NIF gives "O professor 'X' não tem NIF preenchido.".
            lRes.Add("O professor '" & Prof.Nome & "' não tem " & If(bIdInvalido, "nº identificação", "") & If(bIdInvalido AndAlso bNifInvalido, " e ", "") & If(bNifInvalido, "NIF", "") & " preenchido.")
        Next

        Return lRes
    End Function
    'Get all data to be used in SincronizaFormandos(), SincronizaFormadores() and SincronizaCaracterizacao()
    Private Function DaDataSetDadosParaSincronizar(AnoLectivo As Integer) As DataTable

        ' One row per combination of class, enrolment line and teaching professor on the same
        ' shift, so students and professors repeat across rows. The course name is aliased Expr1,
        ' which the build splits on '('.
        Dim lSelect As String = _
            InovarProfissionalDAL.DAL.DB.Select("M_Turma.PK_Turma", "M_Turma.AnoLectivo", "M_Turma.Designacao", "M_Turma.FK_Ano", "M_ProfessorTurno.FK_Professor", "C_Curso.PK_Curso", "C_Curso.Nome AS Expr1", "M_Matricula.FK_Aluno", "M_Matricula.EscalaoAse", "M_Matricula.EscalaoAbonoFamilia", "M_Matricula.Pk_Matricula") _
            .From("C_Curso") _
            .BuildSqlStatement

        lSelect &= " LEFT OUTER JOIN "
        lSelect &= "C_MatrizCurricular ON PK_Curso = C_MatrizCurricular.FK_Curso "

        lSelect &= " LEFT OUTER JOIN "
        lSelect &= "C_DistribuicaoCurricular ON PK_MatrizCurricular = C_DistribuicaoCurricular.FK_MatrizCurricular "

        lSelect &= " LEFT OUTER JOIN "
        lSelect &= "M_OfertaCurricular ON PK_DistribuicaoCurricular = M_OfertaCurricular.FK_DistribuicaoCurricular "

        lSelect &= " LEFT OUTER JOIN "
        lSelect &= "M_OfertaTurno ON PK_OfertaCurricular = M_OfertaTurno.FK_OfertaCurricular "

        lSelect &= " LEFT OUTER JOIN "
        lSelect &= "M_LinhaMatricula ON PK_OfertaTurno = M_LinhaMatricula.FK_OfertaTurno "

        lSelect &= " LEFT OUTER JOIN "
        lSelect &= "M_ProfessorTurno ON PK_OfertaTurno = M_ProfessorTurno.FK_OfertaTurno "

        ' The inner join on M_OfertaCurricular.FK_Turma drops every course chain that never
        ' reaches a class. Rows from the left joins above survive only when a curricular offer
        ' with a class exists.
        lSelect &= " INNER JOIN "
        lSelect &= "M_Turma ON M_OfertaCurricular.FK_Turma = PK_Turma "

        lSelect &= " LEFT OUTER JOIN " & _
           " M_Matricula ON M_LinhaMatricula.FK_Matricula = PK_Matricula "

        lSelect &= " WHERE " & InovarProfissionalDAL.DAL.Turma.Columns.AnoLectivo & " = " & AnoLectivo
        ' Excludes enrolment lines in situation 6. Because this test sits in WHERE, rows where the
        ' M_LinhaMatricula left join found nothing are also dropped, since a NULL compared with <>
        ' is not true.
        lSelect &= " AND " & InovarProfissionalDAL.DAL.LinhaMatricula.Columns.Fk_SituacaoMatricula & " <> 6"
        lSelect &= " AND " & InovarProfissionalDAL.DAL.Turma.Columns.ExportarFSE & " <> 0 "
        ' Besides the class export flag, this unqualified column must also be non-zero; the name
        ' has to exist in exactly one joined table.
        lSelect &= " AND ExportarParaFSE <> 0"

        Return Q(MilaLia.Core.Shared.BdItem.CentroFormacao, lSelect)

    End Function

    ''' <summary>
    ''' Builds or refreshes the professional-course records for one school year from the single row
    ''' set of DaDataSetDadosParaSincronizar. It preloads professors, students, postal codes,
    ''' trainers, trainees, actions and link rows with bulk queries. It then walks each class,
    ''' upserting its Accao, and for each row the Formador, FormadorEmAccao, Formando and
    ''' FormandoEmAccao. New entities are inserted immediately so their keys can be used in links,
    ''' and the rest go to batch saves at the end. ApagaFormadores runs last, and the saved actions
    ''' are returned.
    ''' </summary>
    Public Function FazSincronizacaoMenosViagensBaseDados(AnoLectivo As Integer, ProjectoActivo As Projecto, temContab As Boolean) As List(Of Accao)
        'Get all turmas

        Dim dt As DataTable = DaDataSetDadosParaSincronizar(AnoLectivo)
        dt.UnNullify()
        ' Class ids drive the main loop; every id here also keys the four dictionaries filled
        ' next.
        Dim lIDTurmas = dt.Distinct(Of Integer)(InovarProfissionalDAL.DAL.Turma.Columns.Pk_Turma)


        'The following will be used to add entries to M_Accao
        Dim dTurma As New Dictionary(Of Integer, String)
        Dim dCurso As New Dictionary(Of Integer, String)
        Dim dAnoLectivo As New Dictionary(Of Integer, String)
        Dim dAno As New Dictionary(Of Integer, Integer)

        ' Each dictionary keeps the first row's value per class and ignores later rows of the same
        ' class.
        For Each Row As DataRow In dt.Rows
            If Not dTurma.ContainsKey(CType(Row(InovarProfissionalDAL.DAL.Turma.Columns.Pk_Turma), Integer)) Then dTurma.Add(CType(Row(InovarProfissionalDAL.DAL.Turma.Columns.Pk_Turma), Integer), CType(Row(InovarProfissionalDAL.DAL.Turma.Columns.Designacao), String))
            If Not dAnoLectivo.ContainsKey(CType(Row(InovarProfissionalDAL.DAL.Turma.Columns.Pk_Turma), Integer)) Then dAnoLectivo.Add(CType(Row(InovarProfissionalDAL.DAL.Turma.Columns.Pk_Turma), Integer), CType(Row(InovarProfissionalDAL.DAL.Turma.Columns.AnoLectivo), String))
            If Not dCurso.ContainsKey(CType(Row(InovarProfissionalDAL.DAL.Turma.Columns.Pk_Turma), Integer)) Then
                ' The course name is cut at the first '(': "Técnico de Informática (Nível 4)"
                ' gives "Técnico de Informática " with its trailing space kept, and a name without
                ' '(' is kept whole.
                Dim lIdT = Split(CType(Row("Expr1"), String), "(")
                Dim tp = lIdT(0)
                dCurso.Add(CType(Row(InovarProfissionalDAL.DAL.Turma.Columns.Pk_Turma), Integer), tp)
            End If
            If Not dAno.ContainsKey(CType(Row(InovarProfissionalDAL.DAL.Turma.Columns.Pk_Turma), Integer)) Then dAno.Add(CType(Row(InovarProfissionalDAL.DAL.Turma.Columns.Pk_Turma), Integer), CType(Row(InovarProfissionalDAL.DAL.Turma.Columns.Fk_Ano), Integer))
        Next

        'Get all profs in turmas
        Dim lIDPT = dt.Distinct(Of Integer)(InovarProfissionalDAL.DAL.ProfessorTurno.Columns.Fk_Professor)

        'Get all alunos
        Dim lIDFormando = dt.Distinct(Of Integer)(InovarProfissionalDAL.DAL.Matricula.Columns.Pk_Matricula)

        'Get all info about professors
        Dim lProfs = New InovarDal.DALIDENT.ProfessorCollection() _
                  .Where(InovarDal.DALIDENT.Professor.Columns.Pk_Professor, SubSonic.Comparison.In, lIDPT) _
                  .Load() _
                  .GetList


        ' Get all alunos on the MISI db
        Dim lIdAlunos = dt.Distinct(Of Integer)(InovarProfissionalDAL.DAL.Matricula.Columns.Fk_Aluno)

        Dim lAlunos = New InovarDal.DALIDENT.IdentAlunoCollection() _
                  .Where(InovarDal.DALIDENT.IdentAluno.Columns.Pk_IdentAluno, SubSonic.Comparison.In, lIdAlunos) _
                  .Load() _
                  .GetList

        ' Postal ids of the students. When accounting is on, the trainers' postal ids are added
        ' below so one query loads both sets.
        Dim lIDCP = lAlunos.Distinct(Of Integer)(InovarDal.DALIDENT.IdentAluno.Columns.Id_Codigo_Postal).ToList
        Dim lNIF = lProfs.Distinct(Of String)(InovarDal.DALIDENT.Professor.Columns.NumeroContribuinte).ToList
        Dim dMoradas As New Dictionary(Of String, String)
        ' Addresses are fetched only for accounting-enabled runs; otherwise dMoradas stays empty
        ' and the trainer address block below is skipped.
        If temContab Then
            dMoradas = DaMoradasFormadores(lNIF)
            For Each kvp In dMoradas
                Dim partes() As String = kvp.Value.Split("#")
                ' Each value carries exactly one '#' from the SQL, so it has two parts unless the
                ' address itself contains '#'. In that case the entry is ignored here, and its
                ' postal id is not loaded.
                If partes.Count = 2 AndAlso Not lIDCP.Contains(CInt(partes(1))) Then lIDCP.Add(CInt(partes(1)))
            Next
        End If

        ' List overload: one query gives a situation code per student id, used when filling
        ' trainees.
        Dim dSituacao = DaSituacaoAlunoProfissional(lIdAlunos, AnoLectivo)
        Dim lCps = New InovarProfissionalDAL.DAL.T_Codigos_PostaiCollection() _
                  .Where(InovarProfissionalDAL.DAL.T_Codigos_Postai.Columns.Id, SubSonic.Comparison.In, lIDCP) _
                  .Load() _
                  .GetList

        ' Candidate trainers for these professors in this project or with no project. They are
        ' matched later by professor and NIF, and a match is assigned to this project when it is
        ' filled.
        Dim lFormador = DB.Select() _
                         .From(Formador.Schema) _
                         .Where(Formador.Columns.Fk_Professor).In(lIDPT) _
                         .And(Formador.Columns.Fk_Projecto).IsEqualTo(ProjectoActivo.Pk_Projecto).Or(Formador.Columns.Fk_Projecto).IsNull _
                         .ExecuteAsCollection(Of FormadorCollection).GetList

        ' Receives only trainers that already existed; new trainers are inserted on the spot
        ' instead.
        Dim qrFormador As New FormadorCollection

        Dim lFormando = DB.Select() _
                          .From(Formando.Schema) _
                          .Where(Formando.Columns.Fk_Aluno).In(lIdAlunos) _
                          .ExecuteAsCollection(Of FormandoCollection).GetList

        Dim qrFormando As New FormandoCollection

        ' Existing actions of this project for these classes. Find later takes the first action
        ' per class, so one action per class and project is expected.
        Dim lAcao = DB.Select() _
                      .From(Accao.Schema) _
                      .Where(Accao.Columns.Fk_Turma).In(lIDTurmas) _
                      .And(Accao.Columns.Fk_Projecto).IsEqualTo(ProjectoActivo.Pk_Projecto) _
                     .ExecuteAsCollection(Of AccaoCollection).GetList

        Dim qrAccao As New AccaoCollection

        Dim lIdACao = lAcao.Distinct(Of Integer)(Accao.Columns.Pk_Accao)

        Dim lFAA = DB.Select() _
                          .From(FormadorEmAccao.Schema) _
                          .Where(FormadorEmAccao.Columns.Fk_Accao).In(lIdACao) _
                          .ExecuteAsCollection(Of FormadorEmAccaoCollection).GetList

        Dim qrFAA As New FormadorEmAccaoCollection

        Dim lFormandoAccao = DB.Select() _
                               .From(FormandoEmAccao.Schema) _
                               .Where(FormandoEmAccao.Columns.Fk_Accao).In(lIdACao) _
                               .ExecuteAsCollection(Of FormandoEmAccaoCollection).GetList

        Dim qrFormandoAccao As New FormandoEmAccaoCollection

        ' The nationality mapping is loaded once and searched in memory for every trainee.
        Dim lLN = DB.Select() _
                               .From(LigacaoNacionalidades.Schema) _
                               .ExecuteAsCollection(Of LigacaoNacionalidadesCollection).GetList

        ' Enrolment situation per Pk_Matricula, read later with Item for every row that yields a
        ' trainee.
        Dim dSituacaoMatricula = New InovarProfissionalDAL.DAL.MatriculaService().GetSituacaoMatriculaAlunos(lIDFormando)

        For Each Pk_Turma In lIDTurmas
            'Insert into M_Accao
            Dim Accao As Accao = lAcao.Find(Function(x) x.Fk_Turma = Pk_Turma)
            If Accao Is Nothing Then
                Accao = New Accao
            End If

            Accao.Designacao = dCurso.Item(Pk_Turma)

            Accao.Fk_Turma = Pk_Turma
            ' The school year was stored as text in the dictionary and is converted back here.
            Accao.Ano = CInt(dAnoLectivo.Item(Pk_Turma))

            Dim AnoCurso As Integer = dAno.Item(Pk_Turma)
            Dim strAno As String = ""

            ' FK_Ano 14, 15 and 16 give the prefixes "1(10)", "2(11)" and "3(12)". Any other value
            ' leaves the prefix empty, so the label becomes " - " plus the class name.
            Select Case AnoCurso
                Case 14 : strAno = "1(10)"
                Case 15 : strAno = "2(11)"
                Case 16 : strAno = "3(12)"
            End Select
            Accao.DesignacaoTurma = strAno & " - " & dTurma.Item(Pk_Turma)
            Accao.Fk_Projecto = ProjectoActivo.Pk_Projecto
            ' New actions are inserted now so Pk_Accao exists for the links built below; every
            ' action, new or existing, is queued for the final batch save.
            If Accao.IsNew Then Accao.Save()

            Dim lAlunosTurma As New List(Of Integer)

            ' All rows of this class. The same professor and student recur across rows and are
            ' deduplicated through the Find calls on the preloaded lists.
            Dim rows() As DataRow = dt.Select(InovarProfissionalDAL.DAL.Turma.Columns.Pk_Turma & " = " & Pk_Turma)
            For Each Row As DataRow In rows

                Dim Pk_Professor As Integer = CType(Row(InovarProfissionalDAL.DAL.ProfessorTurno.Columns.Fk_Professor), Integer)
                ' A row without a professor is skipped whole, so a student who appears only in
                ' such rows never becomes a trainee of this action.
                If Pk_Professor = 0 Then Continue For

                Dim Professor As InovarDal.DALIDENT.Professor = lProfs.Find(Function(x) x.Pk_Professor = Pk_Professor)
                ' Only a Nothing NIF skips the row here; an empty NIF still goes on, while the CEF
                ' and vocational builds also skip empty ones.
                If Professor Is Nothing OrElse
                   Professor.NumeroContribuinte Is Nothing Then Continue For

                ' Inserir Formador
                Dim Formador As Formador = lFormador.Find(Function(x) x.Fk_Professor = Pk_Professor And x.NIF = Professor.NumeroContribuinte)
                If Formador Is Nothing Then Formador = New Formador        'Caso nao o encontre cria um novo

                'Actualizar Info do formador
                Formador.Fk_Professor = Row.Try(InovarProfissionalDAL.DAL.ProfessorTurno.Columns.Fk_Professor, 0)
                Formador.Nome = Professor.Nome
                Formador.NIF = Professor.NumeroContribuinte
                Formador.Email = Professor.Email
                ' An empty ID number keeps whatever document number the trainer already had.
                If Not String.IsNullOrEmpty(Professor.NumID) Then Formador.NumeroDocumentoIdentificacao = Professor.NumID
                Formador.Fk_Projecto = ProjectoActivo.Pk_Projecto
                ' The CAP number is cleared on every sync.
                Formador.NumeroCAP = ""

                Dim telefone As String = Professor.Telefone
                ' In VB, Nothing = "" is True, so a Nothing phone is treated like an empty one and
                ' passed through unchanged.
                If Not telefone = "" Then
                    Dim t1 As String = telefone.Replace("/", "")
                    Dim t2 As String = t1.Replace("\", "")
                    Dim t3 As String = t2.Replace("-", "")

                    ' Slashes, backslashes and dashes are removed and at most 9 characters are
                    ' kept: "21-123/4567" becomes "211234567", while "+351211234567" becomes
                    ' "+35121123".
                    telefone = Mid(t3, 1, 9)
                End If

                Formador.Telefone = telefone
                Formador.Pais = "Portugal"

                'Verificar estes dois
                Formador.Tipo = 1
                ' Bond type and independence get defaults only when no bond is set, so values set
                ' later by hand survive later syncs.
                If Formador.Fk_Vinculo = 0 Then
                    Formador.Fk_Vinculo = 1
                    Formador.Independente = False
                End If

                If temContab Then
                    ' Every professor NIF was requested from DaMoradasFormadores, which returns an
                    ' entry for each request, so this finds a "Morada#Id" value.
                    Dim moradaCP = MilaLia.Core.Extensions.Collections.Dictionaries.Try(dMoradas, Professor.NumeroContribuinte, "")
                    Dim arr() As String = moradaCP.Split("#")

                    ' An empty address keeps the trainer's current address.
                    If Not arr(0) = "" Then Formador.Morada = arr(0)
                    Dim codPostalID As Integer = CInt(arr(1))

                    Dim codPostalFormador = lCps.Find(Function(x) x.Id = codPostalID)

                    ' Same layout as DaCodigoPostal's professional branch; a postal id not in lCps
                    ' leaves the current value.
                    If Not codPostalFormador Is Nothing Then Formador.CodigoPostal = codPostalFormador.Codigo & If(codPostalFormador.CP3 = "", "", " - " & codPostalFormador.CP3) & " " & codPostalFormador.Localidade
                End If 'Código Postal Profissional

                ' New trainers are inserted now to get Pk_Formador, and added to lFormador so
                ' later rows of the same professor reuse them rather than inserting again.
                If Formador.IsNew Then
                    Formador.Save()
                    lFormador.Add(Formador)
                Else
                    qrFormador.Add(Formador)
                End If

                'Inserir Formador em Acção
                Dim FAA As FormadorEmAccao = lFAA.Find(Function(x) x.Fk_Formador = Formador.Pk_Formador And x.Fk_Accao = Accao.Pk_Accao)
                If FAA Is Nothing Then FAA = New FormadorEmAccao

                FAA.Fk_Formador = Formador.Pk_Formador
                FAA.Fk_Accao = Accao.Pk_Accao
                If FAA.IsNew Then
                    FAA.Save()
                    lFAA.Add(FAA)
                End If
                ' Every link, new or old, is queued for the batch save after the loop.
                qrFAA.Add(FAA)


                'Insert Formandos
                Dim Pk_Aluno As Integer = CType(Row(InovarProfissionalDAL.DAL.Matricula.Columns.Fk_Aluno), Integer)
                Dim PkMatricula As Integer = CType(Row(InovarProfissionalDAL.DAL.Matricula.Columns.Pk_Matricula), Integer)
                Dim daAluno = lAlunos.Find(Function(x) x.Pk_IdentAluno = Pk_Aluno)
                ' The student is not in the identity database: the trainer work for this row is
                ' kept, but no trainee is created.
                If daAluno Is Nothing Then Continue For
                ' Inserir Formando

                Dim codigo As String = ""
                Dim cp3 As String = ""
                Dim localidade As String = ""

                ' Postal parts default to "" when the student's postal id was not loaded.
                Dim codPostal = lCps.Find(Function(x) x.Id = daAluno.Id_Codigo_Postal)

                If Not codPostal Is Nothing Then
                    codigo = codPostal.Codigo
                    cp3 = codPostal.CP3
                    localidade = codPostal.Localidade
                End If

                Dim Formando = lFormando.Find(Function(x) x.Fk_Aluno = Pk_Aluno)
                If Formando Is Nothing Then Formando = New Formando

                ' Requires dSituacaoMatricula to hold every Pk_Matricula in dt, since Item throws
                ' KeyNotFoundException for a missing key.
                Formando.Fk_SituacaoMatricula = dSituacaoMatricula.Item(PkMatricula)
                Formando.Processo = daAluno.NumeroProcesso


                Formando.NIF = daAluno.NFiscal
                Formando.Nome = daAluno.Nome
                Formando.Fk_Aluno = daAluno.Pk_IdentAluno
                ' Financiado is set only on creation, so a later manual change is kept.
                If Formando.IsNew Then
                    Formando.Financiado = True
                End If


                ' Identity document types 1, 2 and 4 map to 1, 3 to 2, 5 to 4 and 9 to 5; any
                ' other type leaves the field as it was.
                Select Case daAluno.Id_TipoDocIdent
                    Case 1, 2, 4 : Formando.Fk_TipoDocumentoIdentificacao = 1
                    Case 3 : Formando.Fk_TipoDocumentoIdentificacao = 2
                    Case 5 : Formando.Fk_TipoDocumentoIdentificacao = 4
                    Case 9 : Formando.Fk_TipoDocumentoIdentificacao = 5
                End Select

                ' Only family-allowance brackets 1 and 2 set ASE coverage. A missing cell reads as
                ' 0 and, like any other bracket, gives 6 with no coverage.
                Select Case Row.Try("EscalaoAbonoFamilia", 0)
                    Case 1 : Formando.Fk_EscalaoRendimento = 1 : Formando.AbrangidoASE = True
                    Case 2 : Formando.Fk_EscalaoRendimento = 2 : Formando.AbrangidoASE = True
                    Case Else : Formando.Fk_EscalaoRendimento = 6 : Formando.AbrangidoASE = False

                End Select

                Formando.NumeroDocumentoIdentificacao = daAluno.OutroDocIdent
                Formando.DataNascimento = daAluno.Nascimento
                Formando.Sexo = daAluno.Sexo
                ' LINQ over the nationality links; when no link matches, FirstOrDefault yields the
                ' default value of the FSE nationality field.
                Formando.Fk_Nacionalidade = (From x As LigacaoNacionalidades In lLN Where x.Fk_NacionalidadesMISI = daAluno.Id_Nacionalidade Select x.Fk_NacionalidadeFSE).FirstOrDefault
                Formando.Residencia = Trim(daAluno.Residencia)
                ' Example: code "1000", CP3 "100" and a locality give "1000 - 100 Localidade";
                ' without a code the field becomes "".
                Formando.CodigoPostal = IIf(codigo = "", "", codigo & " - " & cp3 & " " & localidade)

                Formando.Fk_Habilitacoes = 4
                Formando.Fk_SituacaoEmprego = 7
                Formando.Telefone = daAluno.TELEFONE1
                Formando.NISS = daAluno.SubsidioNumero
                Formando.Email = daAluno.Email
                Formando.NumPessoasAgregado = daAluno.NElementosAgregado
                ' Situation from DaSituacaoAlunoProfissional; every student id in dt has an entry
                ' there, defaulting to 2.
                Formando.Fk_SituacaoFormando = dSituacao.Item(Pk_Aluno)

                If Formando.IsNew Then
                    Formando.Save()
                    lFormando.Add(Formando)
                End If
                qrFormando.Add(Formando)

                ' Each trainee is counted once per action, however many rows they appear in.
                If Not lAlunosTurma.Contains(Formando.Pk_FormandoFSE) Then lAlunosTurma.Add(Formando.Pk_FormandoFSE)

                Dim FAcc As FormandoEmAccao
                FAcc = lFormandoAccao.Find(Function(f) f.Fk_Formando = Formando.Pk_FormandoFSE And f.Fk_Accao = Accao.Pk_Accao)
                If FAcc Is Nothing Then FAcc = New FormandoEmAccao
                FAcc.Fk_Formando = Formando.Pk_FormandoFSE
                FAcc.Fk_Accao = Accao.Pk_Accao
                ' The ASE bracket is stored per link, so the same student can carry different
                ' brackets in different actions.
                FAcc.EscalaoASE = CType(Row(InovarProfissionalDAL.DAL.Matricula.Columns.EscalaoAse), String)
                If FAcc.IsNew Then
                    FAcc.Save()
                    lFormandoAccao.Add(FAcc)
                End If
                qrFormandoAccao.Add(FAcc)
            Next

            ' Count of distinct trainees linked in this pass, not of enrolment rows.
            Accao.NumeroAlunosRealizado = lAlunosTurma.Count
            ' Receives the action key as its second argument; subject rows are stored per action.
            CriaDisciplinasPorTurma(Pk_Turma, Accao.Pk_Accao)
            qrAccao.Add(Accao)
        Next

        ' The batch saves run after the loop, when every new key is already assigned: trainers,
        ' trainees, trainer links, trainee links, then actions.
        qrFormador.BatchSave()
        qrFormando.BatchSave()
        qrFAA.BatchSave()
        qrFormandoAccao.BatchSave()
        qrAccao.BatchSave()

        ' Removes trainers whose professor is absent from this year's rows, across all of the
        ' project's actions.
        ApagaFormadores(dt, ProjectoActivo, False)

        Return qrAccao.GetList()
    End Function
    ''' <summary>
    ''' Upserts one DisciplinaDaAccao per subject that the professional TurmaService returns for the
    ''' class, matched by discipline id within the action's existing rows. Each row gets the offer,
    ''' the full name and Oficial = True, and all are written in one batch. Subjects no longer
    ''' returned are left untouched.
    ''' </summary>
    Private Sub CriaDisciplinasPorTurma(Pk_Turma As Integer, Pk_Curso As Integer)

        Dim dbFacade = New InovarProfissionalDAL.DAL.TurmaService

        'Get List of all DisciplinaDaAccao
        Dim qrDA = New DisciplinaDaAccaoCollection()
        ' Existing subject rows of this action; the second argument holds the action key despite
        ' its name.
        Dim lDA As List(Of DisciplinaDaAccao) = New DisciplinaDaAccaoCollection().Where(DisciplinaDaAccao.Columns.Fk_Accao, Pk_Curso).Load().ToList

        For Each dto As InovarProfissionalDAL.DALDTOs.DTODisciplinasTurma In dbFacade.DaListaDisciplinasTurma(Pk_Turma, 0.0, False)
            Dim da As DisciplinaDaAccao = lDA.Find(Function(x) x.Fk_Disciplina = dto.Pk_Disciplina)
            If da Is Nothing Then da = New DisciplinaDaAccao

            da.Fk_Accao = Pk_Curso
            da.Fk_Disciplina = dto.Pk_Disciplina
            da.Fk_OfertaCurricular = dto.Pk_OfertaCurricular
            da.Oficial = True
            da.NomeExtenso = dto.NomeExtenso
            qrDA.Add(da)
        Next

        qrDA.BatchSave()
    End Sub
    ''' <summary>
    ''' Second pass over actions that already exist. It fetches attendance DTOs per class up to
    ''' dataAte with the absence and FCT options. It copies each trainee's hours and days into the
    ''' trainee's FormandoEmAccao, sums TotalHoras into the action's VolumeRealizado, and saves each
    ''' action. The links are written in one batch at the end.
    ''' </summary>
    Public Sub SincronizaFormandos(Lista As List(Of Accao), dataAte As Date,
                                   incluirFaltasRecuperadas As Boolean, incluirFCT As Boolean, recuperacaoPelaDataDaFalta As Boolean)

        Dim lIDTurma = Lista.Distinct(Of Integer)(Accao.Columns.Fk_Turma)
        'get list of all dto sincronizacao
        Dim dBD = New FormandosServices
        Dim dDadosSinc As Dictionary(Of Integer, List(Of InovarProfissionalDAL.DALDTOs.DTOFSEAccoesFormandos)) = dBD.DadosSinc(lIDTurma, dataAte, incluirFaltasRecuperadas, incluirFCT, recuperacaoPelaDataDaFalta)

        ' Flattens every class's DTO list to collect the student ids once.
        Dim lIDAluno = dDadosSinc.SelectMany(Function(x) x.Value).Distinct(Of Integer)("FK_Aluno")

        Dim lFormandos = DB.Select() _
                       .From(Formando.Schema) _
                       .Where(Formando.Columns.Fk_Aluno).In(lIDAluno).ExecuteAsCollection(Of FormandoCollection).ToList

        Dim lIDAcao = Lista.Distinct(Of Integer)(Accao.Columns.Pk_Accao)

        Dim lFAA = DB.Select() _
                  .From(FormandoEmAccao.Schema) _
                  .Where(FormandoEmAccao.Columns.Fk_Accao).In(lIDAcao) _
                  .ExecuteAsCollection(Of FormandoEmAccaoCollection).ToList

        Dim qrFAA As New FormandoEmAccaoCollection

        For Each Turma In Lista 'Get list of all 'FAA'
            Dim lFAAT = lFAA.FindAll(Function(x) x.Fk_Accao = Turma.Pk_Accao)
            Dim dOC = DaListaDisciplinasAccaoTP(Turma.Pk_Accao)
            Dim volume As Double = 0

            For Each FAA In lFAAT
                Dim pkF = FAA.Fk_Formando
                Dim dda As Formando = lFormandos.Find(Function(f) f.Pk_FormandoFSE = pkF)
                ' The link points at a trainee that is not among the DTO students: the trainee and
                ' all its links are deleted.
                If dda Is Nothing Then
                    ApagaFormandoQueJaNaoFazParteDaTurma(pkF)
                    Continue For
                End If
                Dim IDAluno = dda.Fk_Aluno
                ' The dictionary is indexed by class, so it must hold an entry for every class in
                ' Lista.
                Dim dso As InovarProfissionalDAL.DALDTOs.DTOFSEAccoesFormandos = dDadosSinc(Turma.Fk_Turma).Find(Function(x) x.FK_Aluno = IDAluno)
                ' No DTO for this student: the link keeps its old figures and adds nothing to the
                ' volume.
                If dso Is Nothing Then Continue For

                FAA.Situacao = dso.Situacao_Aluno
                FAA.HorasFCT1Semestre = dso.HorasFCT_SetDez
                FAA.HorasFCT2Semestre = dso.HorasFCT_JanJul
                FAA.DiasFCT1Semestre = dso.DiasFCT_SetDez
                FAA.DiasFCT2Semestre = dso.DiasFCT_JanJul
                FAA.HorasSala1Semestre = dso.HorasSala_SetDez
                FAA.HorasSala2Semestre = dso.HorasSala_JanJul
                FAA.DiasSala1Semestre = dso.DiasSala_SetDez
                FAA.DiasSala2Semestre = dso.DiasSala_JanJul
                FAA.TotalDias = dso.Total_Dias
                FAA.TotalHoras = dso.Total_Horas

                qrFAA.Add(FAA)

                volume += FAA.TotalHoras
            Next

            ' Example: 120.5 plus 80.25 gives 200.75, stored as 201; AwayFromZero turns 200.5 into
            ' 201 where banker's rounding would give 200.
            Turma.VolumeRealizado = Math.Round(volume, MidpointRounding.AwayFromZero)
            Turma.Save()

        Next

        qrFAA.BatchSave()
    End Sub
    ''' <summary>
    ''' Maps curricular offer to TP for one action; a later row with the same offer overwrites an
    ''' earlier one, and CType converts TP to Integer.
    ''' </summary>
    Private Function DaListaDisciplinasAccaoTP(idAccao As Integer) As Dictionary(Of Integer, Integer)
        Dim qr As New DisciplinaDaAccaoCollection
        qr = qr.Where(DisciplinaDaAccao.Columns.Fk_Accao, idAccao).Load
        Dim d As New Dictionary(Of Integer, Integer)
        For Each o As DisciplinaDaAccao In qr
            d(o.Fk_OfertaCurricular) = CType(o.TP, Integer)
        Next
        Return d
    End Function
    ''' <summary>
    ''' Receives a trainee key, which is the link's Fk_Formando. It loads that trainee and returns
    ''' when none exists, otherwise deletes all its action links and then the trainee, so no link
    ''' outlives its trainee.
    ''' </summary>
    Private Sub ApagaFormandoQueJaNaoFazParteDaTurma(IdAluno As Integer)

        Dim f As New Formando(IdAluno)
        ' A key of 0 after loading means no row matched.
        If f.Pk_FormandoFSE = 0 Then
            Exit Sub
        End If

        FormandoEmAccao.Delete(FormandoEmAccao.Columns.Fk_Formando, IdAluno)
        Formando.Delete(IdAluno)

    End Sub


    ''' <summary>
    ''' Refreshes trainer hours per school year. For each distinct Ano in the list it fetches
    ''' FormadoresServices data for that year's classes, loads this project's trainers and their
    ''' links, and copies FCT and classroom hours into every link whose DTO matches both professor
    ''' and class. Links are batch-saved once per year.
    ''' </summary>
    Public Sub SincronizaFormadores2017(Lista As List(Of Accao), Projecto As Projecto, dataAte As Date)

        For Each ano In (From x As Accao In Lista Select anoAccao = x.Ano).Distinct

            Dim daBD = (From x In Lista Where x.Ano = ano)
            Dim lIDTurma = (From x As Accao In daBD Select x.Fk_Turma).Distinct.ToList
            ' For year N the halves are September–December N and January–August N+1, passed as
            ' day-month-year strings parsed by CDate in the current culture, together with the
            ' cut-off dataAte.
            Dim dDadosSincGeral = (New FormadoresServices).DadosSinc(lIDTurma, CDate("01-09-" & ano), CDate("31-12-" & ano), CDate("01-01-" & ano + 1), CDate("31-08-" & ano + 1), dataAte)


            Dim lIDPRofessor = dDadosSincGeral.Distinct(Of Integer)("FK_Professor")
            'GEt all formadores
            Dim lFormadores = DB.Select() _
                                .From(Formador.Schema) _
                                .Where(Formador.Columns.Fk_Professor).In(lIDPRofessor) _
                                .And(Formador.Columns.Fk_Projecto).IsEqualTo(Projecto.Pk_Projecto) _
                                .ExecuteAsCollection(Of FormadorCollection).ToList

            Dim lIdForm = lFormadores.Distinct(Of Integer)(Formador.Columns.Pk_Formador)

            'Get all formadores em accao
            Dim lFormadorAccao = DB.Select() _
                                   .From(FormadorEmAccao.Schema) _
                                   .Where(FormadorEmAccao.Columns.Fk_Formador).In(lIdForm) _
                                   .ExecuteAsCollection(Of FormadorEmAccaoCollection).ToList


            Dim qrFormadorAccao As New FormadorEmAccaoCollection

            ' daBD is a deferred LINQ query that is evaluated again each time it is enumerated.
            For Each Accao In daBD
                'get list of all 'FAA'
                Dim IDTurma = Accao.Fk_Turma
                Dim IDAccao = Accao.Pk_Accao

                Dim daFAA = lFormadorAccao.FindAll(Function(x) x.Fk_Accao = IDAccao)

                'Loop for sincronizaçao of all FAA
                For Each FAA In daFAA
                    ' The link's trainer is expected in lFormadores, since the links were loaded
                    ' for exactly those trainer keys.
                    Dim daFormador = lFormadores.Find(Function(x) x.Pk_Formador = FAA.Fk_Formador)
                    Dim IDFor As Integer = 0
                    IDFor = daFormador.Fk_Professor
                    ' The DTO must match both professor and class, so a professor teaching several
                    ' classes gets separate figures per action.
                    Dim dSinc = dDadosSincGeral.Find(Function(x) x.Fk_Professor = IDFor AndAlso x.Fk_Turma = Accao.Fk_Turma)
                    If dSinc Is Nothing Then Continue For

                    FAA.HorasFCT1Semestre = dSinc.HorasFCT_SetDez
                    FAA.HorasFCT2Semestre = dSinc.HorasFCT_JanJul
                    FAA.HorasSala1Semestre = dSinc.HorasSala_SetDez
                    FAA.HorasSala2Semestre = dSinc.HorasSala_JanJul
                    FAA.TotalFCT = dSinc.TotalHoras_FCT
                    FAA.TotalSala = dSinc.TotalHoras_Sala
                    qrFormadorAccao.Add(FAA)
                Next
            Next

            ' One batch write per school year.
            qrFormadorAccao.BatchSave()
        Next

    End Sub
    ''' <summary>
    ''' Same trainer-hours refresh as SincronizaFormadores2017 but for the whole project at once.
    ''' The first half runs from DataInicio to 31 December of its year, the second from 1 January of
    ''' DataFim's year to DataFim, both capped by dataAte.
    ''' </summary>
    Public Sub SincronizaFormadores(Lista As List(Of Accao), Projecto As Projecto, dataAte As Date)

        Dim lIDTurma = Lista.Distinct(Of Integer)(Accao.Columns.Fk_Turma)
        'get list of all dto sincronizacao
        Dim dBD = New FormadoresServices
        Dim dDadosSinc = dBD.DadosSinc(lIDTurma, Projecto.DataInicio, CDate("31-12-" & Projecto.DataInicio.Year), CDate("01-01-" & Projecto.DataFim.Year), Projecto.DataFim, dataAte)

        Dim lIDPRofessor = dDadosSinc.Distinct(Of Integer)("FK_Professor")
        'GEt all formadores
        Dim lFormadores = DB.Select() _
                            .From(Formador.Schema) _
                            .Where(Formador.Columns.Fk_Professor).In(lIDPRofessor) _
                            .And(Formador.Columns.Fk_Projecto).IsEqualTo(Projecto.Pk_Projecto) _
                            .ExecuteAsCollection(Of FormadorCollection).ToList

        Dim lIdForm = lFormadores.Distinct(Of Integer)(Formador.Columns.Pk_Formador)

        'Get all formadores em accao
        Dim lFormadorAccao = DB.Select() _
                               .From(FormadorEmAccao.Schema) _
                               .Where(FormadorEmAccao.Columns.Fk_Formador).In(lIdForm) _
                               .ExecuteAsCollection(Of FormadorEmAccaoCollection).ToList


        Dim qrFormadorAccao As New FormadorEmAccaoCollection

        For Each Accao In Lista
            'get list of all 'FAA'
            Dim IDTurma = Accao.Fk_Turma
            Dim IDAccao = Accao.Pk_Accao

            Dim daFAA = lFormadorAccao.FindAll(Function(x) x.Fk_Accao = IDAccao)

            'Loop for sincronizaçao of all FAA
            For Each FAA In daFAA
                Dim daFormador = lFormadores.Find(Function(x) x.Pk_Formador = FAA.Fk_Formador)
                Dim IDFor As Integer = 0
                IDFor = daFormador.Fk_Professor
                Dim dSinc = dDadosSinc.Find(Function(x) x.Fk_Professor = IDFor AndAlso x.Fk_Turma = Accao.Fk_Turma)
                If dSinc Is Nothing Then Continue For

                FAA.HorasFCT1Semestre = dSinc.HorasFCT_SetDez
                FAA.HorasFCT2Semestre = dSinc.HorasFCT_JanJul
                FAA.HorasSala1Semestre = dSinc.HorasSala_SetDez
                FAA.HorasSala2Semestre = dSinc.HorasSala_JanJul
                FAA.TotalFCT = dSinc.TotalHoras_FCT
                FAA.TotalSala = dSinc.TotalHoras_Sala

                qrFormadorAccao.Add(FAA)
            Next

        Next

        qrFormadorAccao.BatchSave()

    End Sub
    ''' <summary>
    ''' Refreshes subject hours per school year. It fetches per-offer data for each year's classes,
    ''' copies it into the actions' DisciplinaDaAccao rows and recomputes each action's
    ''' HorasRealizado. Subjects outside general formation add the larger of normal and split hours
    ''' per half; general formation adds only the maxima over the year. Subject rows are batch-saved
    ''' once per year, actions one by one.
    ''' </summary>
    Public Sub SincronizaCaracterizacao2017(Lista As List(Of Accao), Projecto As Projecto, dataAte As Date)

        For Each ano In (From x As Accao In Lista Select anoAccao = x.Ano).Distinct


            Dim daLista = (From x In Lista Where x.Ano = ano)
            Dim lIDTurma = (From x In daLista Select x.Fk_Turma).Distinct.ToList
            Dim dDadosSincGeral = (New AccoesServices).GetAllProf(lIDTurma, CDate("01-09-" & ano), CDate("31-12-" & ano), CDate("01-01-" & ano + 1), CDate("31-08-" & ano + 1), dataAte)


            Dim qrDA = New DisciplinaDaAccaoCollection()
            For Each Accao In daLista
                Dim lDisciplinasAcao As DisciplinaDaAccaoCollection = New DisciplinaDaAccaoCollection().Where(DisciplinaDaAccao.Columns.Fk_Accao, Accao.Pk_Accao).Load()
                Dim horasRealizado As Double = 0

                'Teorica 
                Dim dado18Teorica = dDadosSincGeral.FindAll(Function(x) x.LE_FormacaoGeral = True).DefaultIfEmpty(New InovarProfissionalDAL.DALDTOs.DTOFSEAccoesCaracterizacao)


                ' These maxima are taken over the whole year's data, not only over this action's
                ' subjects. Every action of the year therefore adds the same two values, 0 when
                ' no subject is general formation.
                Dim rOption1 = dado18Teorica.Max(Function(x) x.SetDez_Normal)
                ' Split-hour maximum for the first half over the same general-formation rows.
                Dim rOption2 = dado18Teorica.Max(Function(x) x.SetDez_Desd)
                Dim lOption As Double = Math.Max(rOption1, rOption2)
                Dim rOption3 = dado18Teorica.Max(Function(x) x.JanJul_Normal)
                Dim rOption4 = dado18Teorica.Max(Function(x) x.JanJul_Desd)
                ' The second half gets its own maximum, taken independently of the first.
                Dim lOption2 As Double = Math.Max(rOption3, rOption4)

                ' Subject rows without a DTO for their offer are skipped and keep their stored
                ' figures.
                For Each DA In lDisciplinasAcao
                    ' Matched by offer only; the first DTO for that offer in the year's data wins.
                    Dim dSinc = dDadosSincGeral.Find(Function(x) x.FK_OfertaCurricular = DA.Fk_OfertaCurricular)
                    If dSinc Is Nothing Then Continue For
                    ' TP and the approved values are overwritten only when the source has a value;
                    ' realised figures are always overwritten, even with 0.
                    If Not dSinc.Valor_TP = "" Then DA.TP = dSinc.Valor_TP
                    If Not dSinc.Aprovado_Desd = 0.0 Then DA.DesdobradoAprovado = dSinc.Aprovado_Desd
                    If Not dSinc.Aprovado_Normal = 0.0 Then DA.NormalAprovado = dSinc.Aprovado_Normal
                    DA.NormalInseridoProfissional = dSinc.Profissional_Normal
                    DA.DesdobradoInseridoProfissional = dSinc.Realizado_Desd
                    DA.Normal1Semestre = dSinc.SetDez_Normal
                    DA.Desdobrado1Semestre = dSinc.SetDez_Desd
                    DA.Normal2Semestre = dSinc.JanJul_Normal
                    DA.Desdobrado2Semestre = dSinc.JanJul_Desd
                    DA.TotalDesd = dSinc.Realizado_Desd
                    DA.TotalNormal = dSinc.Realizado_Normal
                    DA.LEEspecifica = dSinc.LE_FormacaoTecnica
                    DA.LEGeral = dSinc.LE_FormacaoGeral
                    qrDA.Add(DA)

                    ' General-formation subjects are left out of the per-subject sum; their hours
                    ' enter once through the maxima added after the loop.
                    If DA.LEGeral Then Continue For

                    ' Per half, the larger of normal and split hours counts: 30 normal and 36
                    ' split in the first half plus 40 and 20 in the second add 36 + 40 = 76.
                    If DA.Normal1Semestre >= DA.Desdobrado1Semestre Then
                        horasRealizado += DA.Normal1Semestre
                    Else
                        horasRealizado += DA.Desdobrado1Semestre
                    End If
                    If DA.Normal2Semestre >= DA.Desdobrado2Semestre Then
                        horasRealizado += DA.Normal2Semestre
                    Else
                        horasRealizado += DA.Desdobrado2Semestre
                    End If
                Next

                ' The general-formation maxima are added once per action, after all subjects.
                horasRealizado += lOption
                horasRealizado += lOption2

                ' Rounded to whole hours, with .5 going up.
                Accao.HorasRealizado = Math.Round(horasRealizado, 0, MidpointRounding.AwayFromZero)
                Accao.Save()
            Next
            qrDA.BatchSave()
        Next
    End Sub
    ''' <summary>
    ''' Project-wide version of SincronizaCaracterizacao2017. The first half runs from DataInicio to
    ''' 31 December of its year. The second half runs from 1 January to 31 July of DataFim's year,
    ''' not to DataFim itself. Everything else, including the general-formation maxima and the
    ''' per-subject sum, is the same.
    ''' </summary>
    Public Sub SincronizaCaracterizacao(Lista As List(Of Accao), Projecto As Projecto, dataAte As Date)

        Dim lIDTurma = Lista.Distinct(Of Integer)(Accao.Columns.Fk_Turma)

        Dim dDadosSincGeral = (New AccoesServices()).GetAllProf(lIDTurma, Projecto.DataInicio, CDate("31-12-" & Projecto.DataInicio.Year), CDate("01-01-" & Projecto.DataFim.Year), CDate("31-07-" & Projecto.DataFim.Year), dataAte)

        Dim qrDA = New DisciplinaDaAccaoCollection()

        For Each Accao In Lista
            Dim lDisciplinasAcao As DisciplinaDaAccaoCollection = New DisciplinaDaAccaoCollection().Where(DisciplinaDaAccao.Columns.Fk_Accao, Accao.Pk_Accao).Load()
            Dim horasRealizado As Double = 0

            'Teorica 18
            Dim daTeorica = dDadosSincGeral.FindAll(Function(x) x.LE_FormacaoGeral = True).DefaultIfEmpty(New InovarProfissionalDAL.DALDTOs.DTOFSEAccoesCaracterizacao)


            ' The maxima come from all fetched rows flagged as general formation, so every action
            ' in the list adds the same two values, or 0 when no such row exists.
            Dim rOption1 = daTeorica.Max(Function(x) x.SetDez_Normal)
            Dim rOption2 = daTeorica.Max(Function(x) x.SetDez_Desd)
            Dim lOption As Double = Math.Max(rOption1, rOption2)
            Dim rOption3 = daTeorica.Max(Function(x) x.JanJul_Normal)
            Dim rOption4 = daTeorica.Max(Function(x) x.JanJul_Desd)
            Dim lOption2 As Double = Math.Max(rOption3, rOption4)

            For Each DA In lDisciplinasAcao


                Dim dSinc = dDadosSincGeral.Find(Function(x) x.FK_OfertaCurricular = DA.Fk_OfertaCurricular)
                ' Offers without data leave the subject row unchanged and do not add to the hours.
                If dSinc Is Nothing Then Continue For
                If Not dSinc.Valor_TP = "" Then DA.TP = dSinc.Valor_TP
                If Not dSinc.Aprovado_Desd = 0.0 Then DA.DesdobradoAprovado = dSinc.Aprovado_Desd
                If Not dSinc.Aprovado_Normal = 0.0 Then DA.NormalAprovado = dSinc.Aprovado_Normal
                DA.NormalInseridoProfissional = dSinc.Profissional_Normal
                DA.DesdobradoInseridoProfissional = dSinc.Realizado_Desd
                DA.Normal1Semestre = dSinc.SetDez_Normal
                DA.Desdobrado1Semestre = dSinc.SetDez_Desd
                DA.Normal2Semestre = dSinc.JanJul_Normal
                DA.Desdobrado2Semestre = dSinc.JanJul_Desd
                DA.TotalDesd = dSinc.Realizado_Desd
                DA.TotalNormal = dSinc.Realizado_Normal
                DA.LEEspecifica = dSinc.LE_FormacaoTecnica
                DA.LEGeral = dSinc.LE_FormacaoGeral
                qrDA.Add(DA)
                ' Queued before this check, so general-formation rows are still saved with their
                ' new figures.
                If DA.LEGeral Then Continue For

                If DA.Normal1Semestre >= DA.Desdobrado1Semestre Then
                    horasRealizado += DA.Normal1Semestre
                Else
                    horasRealizado += DA.Desdobrado1Semestre
                End If
                If DA.Normal2Semestre >= DA.Desdobrado2Semestre Then
                    horasRealizado += DA.Normal2Semestre
                Else
                    horasRealizado += DA.Desdobrado2Semestre
                End If
            Next

            horasRealizado += lOption
            horasRealizado += lOption2

            ' Stored rounded to whole hours, with .5 going up.
            Accao.HorasRealizado = Math.Round(horasRealizado, 0, MidpointRounding.AwayFromZero)
            Accao.Save()
        Next
        qrDA.BatchSave()
    End Sub
    ''' <summary>
    ''' Single-student form of the situation mapping. It returns 2 when the student has no enrolment
    ''' in the year, and 5 when the first row's enrolment situation is 2, 3, 4 or 6. Otherwise it
    ''' maps the first row's averbamento: 1 to 3, 2 to 4, 3 to 7, 4 to 6, and anything else to 2.
    ''' </summary>
    Private Function DaSituacaoAlunoProfissional(idAluno As Integer, anoLectivo As Integer) As Integer
        'Calcular a situação de matricula para ser inserida posteriormente no F_Formando
        Dim situacao = "select distinct FK_SituacaoMatricula, FK_Averbamento "
        situacao &= "from m_matricula "
        situacao &= "join M_LinhaMatricula on PK_Matricula = FK_Matricula "
        situacao &= "join M_OfertaTurno on FK_OfertaTurno = PK_OfertaTurno "
        situacao &= "join M_OfertaCurricular on FK_OfertaCurricular = PK_OfertaCurricular "
        situacao &= "join M_Turma on FK_Turma = PK_Turma "
        situacao &= "where FK_Aluno = " & idAluno & " And anoLectivo = " & anoLectivo
        Dim Cmd As New SubSonic.QueryCommand(situacao, "SubSonicProvider")
        Dim dtDados As DataSet = SubSonic.DataService.GetDataSet(Cmd)
        Dim dt = dtDados.Tables(0)

        ' No enrolment for this student and year gives the default 2.
        If dt.Rows.Count = 0 Then Return 2

        ' 8	Desistência do Curso	3	Despedimento por justa causa
        ' 12	Anulação da Inscrição	4	Extinção do posto de trabalho
        ' 13	Morte	7	Fim do contrato a termo
        ' 18	Recusa do Subsidio de Integração
        Dim SituacaoMatricula = dt.FirstCell(Of Integer)(0)

        ' The enrolment situation is checked before averbamento, so a matching situation wins
        ' whatever averbamento holds.
        If SituacaoMatricula.IsIn(2, 3, 4, 6) Then Return 5 'onfocados em desemprego

        ' Only the first row's averbamento is used; a missing value reads as 0 and falls to the
        ' default.
        Dim averbamento = dt.Rows(0).Try("FK_Averbamento", 0)

        Select Case averbamento
            Case 1 : Return 3
            Case 2 : Return 4
            Case 3 : Return 7
            Case 4 : Return 6 'Morte
            Case Else
                Return 2
        End Select

    End Function
    ''' <summary>
    ''' List form used by the professional build: one query for all students, then the same mapping
    ''' per id. Every requested id gets an entry, so callers can index any of them.
    ''' </summary>
    Private Function DaSituacaoAlunoProfissional(lIdAluno As List(Of Integer), anoLectivo As Integer) As Dictionary(Of Integer, Integer)
        'Calcular a situação de matricula para ser inserida posteriormente no F_Formando
        Dim situacao = "select distinct FK_Aluno, FK_SituacaoMatricula, FK_Averbamento "
        situacao &= "from m_matricula "
        situacao &= "join M_LinhaMatricula on PK_Matricula = FK_Matricula "
        situacao &= "join M_OfertaTurno on FK_OfertaTurno = PK_OfertaTurno "
        situacao &= "join M_OfertaCurricular on FK_OfertaCurricular = PK_OfertaCurricular "
        situacao &= "join M_Turma on FK_Turma = PK_Turma "
        ' The literal -1 is placed first in the IN list, ahead of the requested ids.
        situacao &= "where FK_Aluno in (-1, " & lIdAluno.ToCsv() & ") And anoLectivo = " & anoLectivo
        Dim dt = Q(1, situacao)

        ' 8	Desistência do Curso	3	Despedimento por justa causa
        ' 12	Anulação da Inscrição	4	Extinção do posto de trabalho
        ' 13	Morte	7	Fim do contrato a termo
        ' 18	Recusa do Subsidio de Integração
        Dim d As New Dictionary(Of Integer, Integer)
        For Each idAluno In lIdAluno
            ' Filters the fetched rows in memory per student instead of querying each one.
            Dim rows() As DataRow = dt.Select("FK_Aluno = " & idAluno)

            If rows.Count = 0 Then
                ' A student with no enrolment row in the year defaults to 2.
                d(idAluno) = 2
            Else
                ' With several distinct pairs for a student, the first row the query returned
                ' decides.
                Dim SituacaoMatricula = rows.First.Try("FK_SituacaoMatricula", 0)
                If SituacaoMatricula.IsIn(2, 3, 4, 6) Then
                    d(idAluno) = 5
                Else
                    Dim averbamento = rows.First.Try("FK_Averbamento", 0)
                    ' Example: situation 1 with averbamento 3 gives 7; situation 4 gives 5
                    ' whatever the averbamento.
                    Select Case averbamento
                        Case 1 : d(idAluno) = 3
                        Case 2 : d(idAluno) = 4
                        Case 3 : d(idAluno) = 7
                        Case 4 : d(idAluno) = 6 'Morte
                        Case Else : d(idAluno) = 2
                    End Select
                End If
            End If
        Next

        Return d


    End Function


    ''' <summary>
    ''' Row set for the CEF build. Nested join syntax attaches course, curricular offer, shift offer
    ''' and professor under M_Turma as one left-joined group: each ON clause follows the nested
    ''' joins it closes. Enrolments are inner-joined straight to the class, not through enrolment
    ''' lines. Every enrolment of a class therefore pairs with every professor of every offer of
    ''' that class.
    ''' </summary>
    Private Function DaDataSetDadosParaSincronizarCFE(AnoLectivo As Integer) As DataTable

        Dim lSelect As String = "SELECT M_Turma.PK_Turma, "
        lSelect &= "M_Turma.AnoLectivo, "
        lSelect &= "M_Turma.Designacao, "
        lSelect &= "M_Turma.FK_Ano, "
        lSelect &= "M_OfertaProfessor.FK_Professor, "
        lSelect &= "C_Curso.PK_Curso, "
        lSelect &= "C_Curso.Nome, "
        lSelect &= "M_Matricula.FK_Aluno, "
        lSelect &= "M_Matricula.EscalaoAse, "
        lSelect &= "M_Matricula.EscalaoAbonoFamilia, "
        lSelect &= "M_Matricula.FK_SituacaoDaMatricula, "
        lSelect &= "M_Matricula.DataMatricula, "
        lSelect &= "datasituacaodamatricula "
        lSelect &= "FROM M_Turma LEFT OUTER JOIN "
        lSelect &= "C_MatrizCurricular LEFT OUTER JOIN "
        lSelect &= "C_Curso ON C_MatrizCurricular.FK_Curso = C_Curso.PK_Curso LEFT OUTER JOIN "
        lSelect &= "M_OfertaCurricular LEFT OUTER JOIN "
        lSelect &= "M_OfertaTurno ON M_OfertaCurricular.PK_OfertaCurricular = M_OfertaTurno.FK_OfertaCurricular ON "
        lSelect &= "C_MatrizCurricular.PK_MatrizCurricular = M_OfertaCurricular.FK_MatrizCurricular LEFT OUTER JOIN "
        lSelect &= "M_OfertaProfessor ON M_OfertaTurno.PK_OfertaTurno = M_OfertaProfessor.FK_OfertaTurno ON "
        lSelect &= "M_Turma.PK_Turma = M_OfertaCurricular.FK_Turma INNER JOIN "
        lSelect &= "M_Matricula ON M_Turma.PK_Turma = M_Matricula.FK_Turma "
        ' The course-level filter in WHERE also removes classes whose left-joined course is
        ' missing.
        lSelect &= "WHERE (M_Turma.AnoLectivo = " & AnoLectivo & ") AND (C_Curso.FK_NivelEnsino IN (14, 15, 16, 17))"

        Return Q(2, lSelect)
    End Function
    ''' <summary>
    ''' CEF form of the professional build, with several differences. Action start and end come from
    ''' the class's evaluation config, and cycle dates come from FK_Ano. Addresses and postal codes
    ''' are looked up per trainer. Student postal codes come from a raw query on the MISI
    ''' connection. Every trainer is queued for the batch save, and a trainee's situation is derived
    ''' directly from the enrolment situation. ApagaFormadores runs last, as in the professional
    ''' build.
    ''' </summary>
    Public Function FazSincronizacaoMenosViagensBaseDadosCEF(AnoLectivo As Integer, ProjectoActivo As Projecto, temContab As Boolean) As List(Of Accao)
        'Get all turmas

        Dim dt As DataTable = DaDataSetDadosParaSincronizarCFE(AnoLectivo)
        dt.UnNullify()
        Dim lIDTurmas = dt.Distinct(Of Integer)(InovarDal.DALENSINOBASICO.Turma.Columns.Pk_Turma)


        'The following will be used to add entries to M_Accao
        Dim dTurma As New Dictionary(Of Integer, String)
        Dim dCurso As New Dictionary(Of Integer, String)
        Dim dAnoLectivo As New Dictionary(Of Integer, String)
        Dim dAno As New Dictionary(Of Integer, Integer)

        For Each Row As DataRow In dt.Rows
            If Not dTurma.ContainsKey(CType(Row(InovarDal.DALENSINOBASICO.Turma.Columns.Pk_Turma), Integer)) Then dTurma.Add(CType(Row(InovarDal.DALENSINOBASICO.Turma.Columns.Pk_Turma), Integer), CType(Row(InovarDal.DALENSINOBASICO.Turma.Columns.Designacao), String))
            If Not dAnoLectivo.ContainsKey(CType(Row(InovarDal.DALENSINOBASICO.Turma.Columns.Pk_Turma), Integer)) Then dAnoLectivo.Add(CType(Row(InovarDal.DALENSINOBASICO.Turma.Columns.Pk_Turma), Integer), CType(Row(InovarDal.DALENSINOBASICO.Turma.Columns.AnoLectivo), String))
            ' The full course name is used, with no split on '('.
            If Not dCurso.ContainsKey(CType(Row(InovarDal.DALENSINOBASICO.Turma.Columns.Pk_Turma), Integer)) Then dCurso.Add(CType(Row(InovarDal.DALENSINOBASICO.Turma.Columns.Pk_Turma), Integer), CType(Row(InovarDal.DALENSINOBASICO.Curso.Columns.Nome), String))
            If Not dAno.ContainsKey(CType(Row(InovarDal.DALENSINOBASICO.Turma.Columns.Pk_Turma), Integer)) Then dAno.Add(CType(Row(InovarDal.DALENSINOBASICO.Turma.Columns.Pk_Turma), Integer), CType(Row(InovarDal.DALENSINOBASICO.Turma.Columns.Fk_Ano), Integer))
        Next

        'Get all profs in turmas
        Dim lIDPT = dt.Distinct(Of Integer)(InovarDal.DALENSINOBASICO.OfertaProfessor.Columns.Fk_Professor)

        'Get all alunos
        Dim lIDFormando = dt.Distinct(Of Integer)(InovarDal.DALENSINOBASICO.Matricula.Columns.Fk_Aluno)

        ' Get all data from the MISI db
        Dim lAlunos = InovarDal.DALIDENT.DB.Select() _
                      .From(InovarDal.DALIDENT.IdentAluno.Schema) _
                      .Where(InovarDal.DALIDENT.IdentAluno.Columns.Pk_IdentAluno).In(lIDFormando) _
                      .ExecuteAsCollection(Of InovarDal.DALIDENT.IdentAlunoCollection).GetList

        'Get all cps on the MISI db
        Dim lIDCP = lAlunos.Distinct(Of Integer)(InovarDal.DALIDENT.IdentAluno.Columns.Id_Codigo_Postal)
        ' Raw query over the MISI connection; its columns are later read by position, so the
        ' table's column order matters.
        Dim query As String = "SELECT * FROM T_CODIGOS_POSTAIS WHERE ID IN " & UtilService.BuildIN(lIDCP, "")
        Dim ds As DataSet = UtilService.GetDataSet(SubSonic.DataService.GetInstance("SubSonicProviderMISI").DefaultConnectionString, query)

        Dim lFormador = DB.Select() _
                         .From(Formador.Schema) _
                         .Where(Formador.Columns.Fk_Professor).In(lIDPT) _
                         .And(Formador.Columns.Fk_Projecto).IsEqualTo(ProjectoActivo.Pk_Projecto).Or(Formador.Columns.Fk_Projecto).IsNull _
                         .ExecuteAsCollection(Of FormadorCollection).GetList

        Dim qrFormador As New FormadorCollection

        Dim lFormando = DB.Select() _
                          .From(Formando.Schema) _
                          .Where(Formando.Columns.Fk_Aluno).In(lIDFormando) _
                          .ExecuteAsCollection(Of FormandoCollection).GetList

        Dim qrFormando As New FormandoCollection

        Dim lAcao = DB.Select() _
                      .From(Accao.Schema) _
                      .Where(Accao.Columns.Fk_Turma).In(lIDTurmas) _
                      .And(Accao.Columns.Fk_Projecto).IsEqualTo(ProjectoActivo.Pk_Projecto) _
                     .ExecuteAsCollection(Of AccaoCollection).GetList

        Dim qrAccao As New AccaoCollection

        Dim lIdACao = lAcao.Distinct(Of Integer)(Accao.Columns.Pk_Accao)

        Dim lFAA = DB.Select() _
                          .From(FormadorEmAccao.Schema) _
                          .Where(FormadorEmAccao.Columns.Fk_Accao).In(lIdACao) _
                          .ExecuteAsCollection(Of FormadorEmAccaoCollection).GetList

        Dim qrFAA As New FormadorEmAccaoCollection

        Dim lFormandoAccao = DB.Select() _
                               .From(FormandoEmAccao.Schema) _
                               .Where(FormandoEmAccao.Columns.Fk_Accao).In(lIdACao) _
                               .ExecuteAsCollection(Of FormandoEmAccaoCollection).GetList


        ' Loads the whole professor table, not only the ids in lIDPT.
        Dim lProfs = New InovarDal.DALIDENT.ProfessorCollection() _
                         .Load() _
                         .GetList
        Dim qrFormandoAccao As New FormandoEmAccaoCollection


        For Each Pk_Turma In lIDTurmas

            Dim lAlunosTurma As New List(Of Integer)
            'Insert into M_Accao
            Dim Accao As Accao = lAcao.Find(Function(x) x.Fk_Turma = Pk_Turma)
            If Accao Is Nothing Then
                Accao = New Accao
            End If

            Accao.Designacao = dCurso.Item(Pk_Turma)
            Accao.Fk_Turma = Pk_Turma
            Accao.Ano = CInt(dAnoLectivo.Item(Pk_Turma))

            Dim AnoCurso As Integer = dAno.Item(Pk_Turma)

            ' Classes that use semesters take the start of the period with PeriodoClassico 1 and
            ' the end of the period with PeriodoClassico 3. The others read Inicio1P and Fim3P.
            If InovarServices.Semestres.MomentosAvaliacaoHelper.VerificaTurmaUsaSemestres(Pk_Turma) Then
                Dim configSemestres = InovarServices.DadosExtraTurmaFactory.GetService(2).Get(Of InovarDal.DataStructRegular.ConfigTurmaAvaliacaoSemestres)(Pk_Turma)
                Dim primeiroPeriodo = configSemestres.Periodos.FirstOrDefault(Function(x) x.PeriodoClassico = 1)
                Dim terceiroPeriodo = configSemestres.Periodos.FirstOrDefault(Function(x) x.PeriodoClassico = 3)
                Accao.Inicio = primeiroPeriodo.Inicio
                Accao.Fim = terceiroPeriodo.Fim
            Else
                Dim configPeriodos = InovarServices.DadosExtraTurmaFactory.GetService(2).Get(Of InovarDal.DataStructRegular.ConfigTurmaAvaliacao)(Pk_Turma)
                Accao.Inicio = configPeriodos.Inicio1P
                Accao.Fim = configPeriodos.Fim3P
            End If

            Dim strAno As String = ""
            ' For school year N, FK_Ano 18 and 21 give a cycle from September N to August N+2, and
            ' 19 and 22 one from September N-1 to August N+1. Other values keep the stored cycle
            ' dates and an empty prefix.
            Select Case AnoCurso
                Case 18 : strAno = "1 " : Accao.DataInicioCiclo = New Date(AnoLectivo, 9, 1) : Accao.DataFimCiclo = New Date(AnoLectivo + 2, 8, 31)
                Case 19 : strAno = "2 " : Accao.DataInicioCiclo = New Date(AnoLectivo - 1, 9, 1) : Accao.DataFimCiclo = New Date(AnoLectivo + 1, 8, 31)
                Case 21 : strAno = "1 " : Accao.DataInicioCiclo = New Date(AnoLectivo, 9, 1) : Accao.DataFimCiclo = New Date(AnoLectivo + 2, 8, 31)
                Case 22 : strAno = "2 " : Accao.DataInicioCiclo = New Date(AnoLectivo - 1, 9, 1) : Accao.DataFimCiclo = New Date(AnoLectivo + 1, 8, 31)
            End Select
            ' The prefix ends with a space, so FK_Ano 18 and class "A" give "1  - A".
            Accao.DesignacaoTurma = strAno & " - " & dTurma.Item(Pk_Turma)
            Accao.Fk_Projecto = ProjectoActivo.Pk_Projecto
            If Accao.IsNew Then Accao.Save()
            Dim rows() As DataRow = dt.Select(InovarDal.DALENSINOBASICO.Turma.Columns.Pk_Turma & " = " & Pk_Turma)
            For Each Row As DataRow In rows

                Dim Pk_Professor As Integer = CType(Row(InovarDal.DALENSINOBASICO.OfertaProfessor.Columns.Fk_Professor), Integer)
                If Pk_Professor = 0 Then Continue For

                Dim Professor As InovarDal.DALIDENT.Professor = lProfs.Find(Function(x) x.Pk_Professor = Pk_Professor)
                ' Both a Nothing and an empty NIF skip the row.
                If Professor Is Nothing OrElse
                   Professor IsNot Nothing AndAlso String.IsNullOrEmpty(Professor.NumeroContribuinte) Then Continue For

                ' Inserir Formador
                Dim Formador As Formador = lFormador.Find(Function(x) x.Fk_Professor = Pk_Professor And x.NIF = Professor.NumeroContribuinte)
                If Formador Is Nothing Then Formador = New Formador        'Caso nao o encontre cria um novo

                'Actualizar Info do formador
                Formador.Fk_Professor = Pk_Professor
                Formador.Nome = Professor.Nome
                Formador.NIF = Professor.NumeroContribuinte
                Formador.Email = Professor.Email
                If Not String.IsNullOrEmpty(Professor.NumID) Then Formador.NumeroDocumentoIdentificacao = Professor.NumID
                Formador.Fk_Projecto = ProjectoActivo.Pk_Projecto

                Dim telefone As String = Professor.Telefone
                If Not telefone = "" Then
                    Dim t1 As String = telefone.Replace("/", "")
                    Dim t2 As String = t1.Replace("\", "")
                    Dim t3 As String = t2.Replace("-", "")

                    telefone = Mid(t3, 1, 9)
                End If

                Formador.Telefone = telefone

                'Verificar estes dois
                Formador.Tipo = 1
                If Formador.Fk_Vinculo = 0 Then
                    Formador.Fk_Vinculo = 1
                    Formador.Independente = False
                End If
                ' Country is fixed on every sync.
                Formador.Pais = "Portugal"

                ' Two personnel lookups per trainer row, address then postal code, repeated each
                ' time the professor reappears in the class rows.
                If temContab Then
                    Dim morada = DaMoradaFormador(Professor.NumeroContribuinte)
                    If Not morada = "" Then Formador.Morada = morada
                    Dim codPostalFormador As String = DaCodigoPostal(Professor.NumeroContribuinte, False)
                    If Not codPostalFormador = "" Then Formador.CodigoPostal = codPostalFormador
                End If


                ' Unlike the professional build, every trainer, new or existing, is queued for the
                ' batch save.
                If Formador.IsNew Then
                    Formador.Save()
                    lFormador.Add(Formador)
                End If
                qrFormador.Add(Formador)

                'Inserir Formador em Acção
                Dim FAA As FormadorEmAccao = lFAA.Find(Function(x) x.Fk_Formador = Formador.Pk_Formador And x.Fk_Accao = Accao.Pk_Accao)
                If FAA Is Nothing Then FAA = New FormadorEmAccao

                FAA.Fk_Formador = Formador.Pk_Formador
                FAA.Fk_Accao = Accao.Pk_Accao
                If FAA.IsNew Then
                    FAA.Save()
                    lFAA.Add(FAA)
                End If
                qrFAA.Add(FAA)

                'Insert Formandos
                Dim Pk_Aluno As Integer = CType(Row(InovarDal.DALENSINOBASICO.Matricula.Columns.Fk_Aluno), Integer)
                ' The enrolment situation comes straight from the row and also decides the trainee
                ' situation below.
                Dim SitMatri As Integer = CType(Row(InovarDal.DALENSINOBASICO.Matricula.Columns.Fk_SituacaoDaMatricula), Integer)
                ' Get all aluno related info from MISI db
                Dim daAluno = lAlunos.Find(Function(x) x.Pk_IdentAluno = Pk_Aluno)
                If daAluno Is Nothing Then Continue For
                ' Postal rows for the student's code as a list; empty when that code was not
                ' loaded.
                Dim codPostal = ds.Tables(0).Select("ID = " & daAluno.Id_Codigo_Postal).ToList

                ' Inserir Formando
                Dim Formando = lFormando.Find(Function(x) x.Fk_Aluno = Pk_Aluno)
                If Formando Is Nothing Then Formando = New Formando

                'Inserir Situacao da Matricula
                Formando.DataMatricula = Row.Try(InovarDal.DALENSINOBASICO.Matricula.Columns.DataMatricula, New Date(1900, 1, 1))
                Formando.DataSituacao = Row.Try(InovarDal.DALENSINOBASICO.Matricula.Columns.DataSituacaoDaMatricula, New Date(1900, 1, 1))

                'Actualizar Info Formando
                Formando.Processo = daAluno.NumeroProcesso
                Formando.NIF = daAluno.NFiscal
                Formando.Nome = daAluno.Nome
                Formando.Fk_Aluno = daAluno.Pk_IdentAluno
                ' Overwritten on every sync from the enrolment row.
                Formando.Fk_SituacaoMatricula = SitMatri

                Formando.Email = daAluno.Email

                'Verificar
                Select Case daAluno.Id_TipoDocIdent
                    ' Document types 1, 2 and 4 map to 1, 3 to 2, 5 to 4 and 9 to 5; others leave
                    ' the field unchanged.
                    Case 1 : Formando.Fk_TipoDocumentoIdentificacao = 1
                    Case 2 : Formando.Fk_TipoDocumentoIdentificacao = 1
                    Case 3 : Formando.Fk_TipoDocumentoIdentificacao = 2
                    Case 4 : Formando.Fk_TipoDocumentoIdentificacao = 1
                    Case 5 : Formando.Fk_TipoDocumentoIdentificacao = 4
                    Case 9 : Formando.Fk_TipoDocumentoIdentificacao = 5
                End Select

                Formando.NumeroDocumentoIdentificacao = daAluno.OutroDocIdent
                Formando.DataNascimento = daAluno.Nascimento
                Formando.Sexo = daAluno.Sexo

                ' One service call per trainee row, instead of the preloaded mapping used by the
                ' professional build.
                Formando.Fk_Nacionalidade = New FormandosServices().GetNacionalidadeFSELigacao(daAluno.Id_Nacionalidade)

                Formando.NumPessoasAgregado = daAluno.NElementosAgregado

                'Verificar

                If ({2, 3, 4}).Contains(SitMatri) Then Formando.Fk_SituacaoFormando = 5 Else Formando.Fk_SituacaoFormando = 2


                ' Brackets 1 and 2 mean ASE coverage; any other value maps to 6 without coverage.
                Select Case CInt(Row("EscalaoAbonoFamilia"))
                    Case 1 : Formando.Fk_EscalaoRendimento = 1 : Formando.AbrangidoASE = True
                    Case 2 : Formando.Fk_EscalaoRendimento = 2 : Formando.AbrangidoASE = True
                    Case Else : Formando.Fk_EscalaoRendimento = 6 : Formando.AbrangidoASE = False

                End Select

                Formando.Residencia = daAluno.Residencia

                ' CodigoPostal is overwritten only when a postal row exists. Columns 2 to 4 hold
                ' code, CP3 and locality, and DBNull parts become "", so "1000", "100" and a
                ' locality give "1000-100 Localidade".
                If codPostal.Count <> 0 Then
                    Dim codigo As String = ""
                    Dim cp3 As String = ""
                    Dim localidade As String = ""

                    If TypeOf (codPostal(0)(2)) IsNot DBNull Then codigo = CType(codPostal(0)(2), String)
                    If TypeOf (codPostal(0)(3)) IsNot DBNull Then cp3 = CType(codPostal(0)(3), String)
                    If TypeOf (codPostal(0)(4)) IsNot DBNull Then localidade = CType(codPostal(0)(4), String)
                    Formando.CodigoPostal = codigo & "-" & cp3 & " " & localidade
                End If

                Formando.Fk_Habilitacoes = 4
                Formando.Fk_SituacaoEmprego = 7
                Formando.Telefone = daAluno.TELEFONE1
                ' Financiado is forced to True on every sync, unlike the professional build, which
                ' sets it only on creation.
                Formando.Financiado = True

                If Formando.IsNew Then
                    Formando.Save()
                    lFormando.Add(Formando)
                End If
                qrFormando.Add(Formando)

                ' Distinct trainee keys for this action, used for NumeroAlunosRealizado.
                If Not lAlunosTurma.Contains(Formando.Pk_FormandoFSE) Then lAlunosTurma.Add(Formando.Pk_FormandoFSE)

                Dim FAcc As FormandoEmAccao
                FAcc = lFormandoAccao.Find(Function(f) f.Fk_Formando = Formando.Pk_FormandoFSE And f.Fk_Accao = Accao.Pk_Accao)
                If FAcc Is Nothing Then FAcc = New FormandoEmAccao
                FAcc.Fk_Formando = Formando.Pk_FormandoFSE
                FAcc.Fk_Accao = Accao.Pk_Accao
                FAcc.EscalaoASE = CType(Row(InovarDal.DALENSINOBASICO.Matricula.Columns.EscalaoAse), String)
                If FAcc.IsNew Then
                    FAcc.Save()
                    lFormandoAccao.Add(FAcc)
                End If
                qrFormandoAccao.Add(FAcc)
            Next

            Accao.NumeroAlunosRealizado = lAlunosTurma.Count
            ' Subject rows come from the basic-education subject list of the class and are stored
            ' under this action's key.
            CriaDisciplinasPorTurmaCEF(Pk_Turma, Accao.Pk_Accao)
            qrAccao.Add(Accao)
        Next

        qrFormador.BatchSave()
        qrFormando.BatchSave()
        qrFAA.BatchSave()
        qrFormandoAccao.BatchSave()
        qrAccao.BatchSave()

        ' Stale trainers are removed after all batch saves, so newly linked trainers are already
        ' in place.
        ApagaFormadores(dt, ProjectoActivo, True)

        ' Assigning to the function name sets its return value.
        FazSincronizacaoMenosViagensBaseDadosCEF = qrAccao.GetList()
    End Function
    ''' <summary>
    ''' Upserts the action's subject rows from the basic-education TurmaService list of the class,
    ''' matched by discipline id. Each row gets the offer, the subject name and Oficial = True, and
    ''' all are written in one batch. Rows for subjects no longer listed stay as they are.
    ''' </summary>
    Private Sub CriaDisciplinasPorTurmaCEF(Pk_Turma As Integer, Pk_Curso As Integer)

        Dim dbFacadoProfissional = New InovarProfissionalDAL.DAL.TurmaService
        Dim dbFacadoEnsinoBasico = New InovarServices.EnsinoBasico.TurmaService
        'Get List of all DisciplinaDaAccao

        Dim qrDA = New DisciplinaDaAccaoCollection()
        Dim lDA As New List(Of DisciplinaDaAccao)
        ' Existing subject rows of the action whose key arrives in Pk_Curso.
        lDA = New DisciplinaDaAccaoCollection().Where(DisciplinaDaAccao.Columns.Fk_Accao, Pk_Curso).Load().ToList

        For Each dto As InovarServices.EnsinoBasico.TurmaService.DisciplinaTurma In dbFacadoEnsinoBasico.DaListaDisciplinasTurma(Pk_Turma, False)
            Dim da As DisciplinaDaAccao = lDA.Find(Function(x) x.Fk_Disciplina = dto.PK_Disciplina)
            If da Is Nothing Then da = New DisciplinaDaAccao

            da.Fk_Accao = Pk_Curso
            da.Fk_Disciplina = dto.PK_Disciplina
            da.Fk_OfertaCurricular = dto.FK_OfertaCurricular
            da.Oficial = True
            da.NomeExtenso = dto.Disciplina
            qrDA.Add(da)
        Next

        qrDA.BatchSave()
    End Sub
    ''' <summary>
    ''' Copies trainee figures from DadosSincCEF into each action's trainee links and sets
    ''' VolumeRealizado from the summed TotalHoras. The DTOs form one flat list across all classes
    ''' and are searched by student only. A student in two listed classes therefore gets the first
    ''' DTO found for both.
    ''' </summary>
    Public Sub SincronizaFormandosCEF(Lista As List(Of Accao))

        Dim lIDTurma = Lista.Distinct(Of Integer)(Accao.Columns.Fk_Turma)
        'get list of all dto sincronizacao
        Dim dBD = New FormandosServices
        Dim dDadosSinc = dBD.DadosSincCEF(lIDTurma)

        Dim lIDAluno = dDadosSinc.Distinct(Of Integer)("FK_Aluno")

        Dim lFormandos = DB.Select() _
                       .From(Formando.Schema) _
                       .Where(Formando.Columns.Fk_Aluno).In(lIDAluno).ExecuteAsCollection(Of FormandoCollection).ToList

        Dim lIDAcao = Lista.Distinct(Of Integer)(Accao.Columns.Pk_Accao)

        Dim lFAA = DB.Select() _
                  .From(FormandoEmAccao.Schema) _
                  .Where(FormandoEmAccao.Columns.Fk_Accao).In(lIDAcao) _
                  .ExecuteAsCollection(Of FormandoEmAccaoCollection).ToList

        Dim qrFAA As New FormandoEmAccaoCollection

        For Each Turma In Lista 'Get list of all 'FAA'
            Dim lFAAT = lFAA.FindAll(Function(x) x.Fk_Accao = Turma.Pk_Accao)
            Dim volume As Double = 0

            For Each FAA In lFAAT
                Dim pkF = FAA.Fk_Formando
                Dim dda As Formando = lFormandos.Find(Function(f) f.Pk_FormandoFSE = pkF)
                ' Links whose trainee is not among the DTO students are skipped here, not deleted
                ' as in SincronizaFormandos.
                If dda Is Nothing Then Continue For
                Dim IDAluno = dda.Fk_Aluno
                Dim dso As InovarServices.DALDTOs.DTOFSEAccoesFormandos = dDadosSinc.Find(Function(x) x.FK_Aluno = IDAluno)


                FAA.Situacao = dso.Situacao_Aluno

                FAA.HorasFCT1Semestre = dso.HorasFCT_SetDez
                FAA.HorasFCT2Semestre = dso.HorasFCT_JanJul
                FAA.DiasFCT1Semestre = dso.DiasFCT_SetDez
                FAA.DiasFCT2Semestre = dso.DiasFCT_JanJul
                FAA.HorasSala1Semestre = dso.HorasSala_SetDez
                FAA.HorasSala2Semestre = dso.HorasSala_JanJul
                FAA.DiasSala1Semestre = dso.DiasSala_SetDez
                FAA.DiasSala2Semestre = dso.DiasSala_JanJul
                FAA.TotalDias = dso.Total_Dias
                FAA.TotalHoras = dso.Total_Horas

                qrFAA.Add(FAA)

                volume += FAA.TotalHoras
            Next

            ' CInt rounds .5 to the nearest even number: 200.5 gives 200 and 201.5 gives 202,
            ' unlike the AwayFromZero rounding in SincronizaFormandos.
            Turma.VolumeRealizado = CInt(volume)
            Turma.Save()
        Next

        qrFAA.BatchSave()
    End Sub

    ''' <summary>
    ''' CEF trainer-hours refresh. The first half runs from DataInicio to 31 December of its year,
    ''' the second from 1 January of DataFim's year to DataFim, with no dataAte cut-off. DTOs are
    ''' matched on professor and class through Pk_Turma.
    ''' </summary>
    Public Sub sincronizaFormadoresCEF(lista As List(Of Accao), projecto As Projecto)
        Dim lIDTurma = lista.Distinct(Of Integer)(Accao.Columns.Fk_Turma)
        'get list of all dto sincronizacao
        Dim dBD = New FormadoresServices
        Dim dDadosSinc = dBD.DadosSincCEF(lIDTurma, projecto.DataInicio, CDate("31-12-" & projecto.DataInicio.Year), CDate("01-01-" & projecto.DataFim.Year), projecto.DataFim)

        Dim lIDPRofessor = dDadosSinc.Distinct(Of Integer)("fk_professor")
        'GEt all formadores
        Dim lFormadores = DB.Select() _
                            .From(Formador.Schema) _
                            .Where(Formador.Columns.Fk_Professor).In(lIDPRofessor) _
                            .And(Formador.Columns.Fk_Projecto).IsEqualTo(projecto.Pk_Projecto) _
                            .ExecuteAsCollection(Of FormadorCollection).ToList

        Dim lIdForm = lFormadores.Distinct(Of Integer)(Formador.Columns.Pk_Formador)

        'Get all formadores em accao
        Dim lFormadorAccao = DB.Select() _
                               .From(FormadorEmAccao.Schema) _
                               .Where(FormadorEmAccao.Columns.Fk_Formador).In(lIdForm) _
                               .ExecuteAsCollection(Of FormadorEmAccaoCollection).ToList


        Dim qrFormadorAccao As New FormadorEmAccaoCollection

        For Each Accao In lista
            'get list of all 'FAA'
            Dim IDTurma = Accao.Fk_Turma
            Dim IDAccao = Accao.Pk_Accao

            Dim daFAA = lFormadorAccao.FindAll(Function(x) x.Fk_Accao = IDAccao)

            'Loop for sincronizaçao of all FAA
            For Each FAA In daFAA
                Dim daFormador = lFormadores.Find(Function(x) x.Pk_Formador = FAA.Fk_Formador)
                Dim IDFor As Integer = 0
                IDFor = daFormador.Fk_Professor
                ' The match needs both professor and class; trainers without data for this class
                ' keep their stored hours.
                Dim dSinc = dDadosSinc.Find(Function(x) x.FK_Professor = IDFor AndAlso x.Pk_Turma = IDTurma)
                If dSinc Is Nothing Then Continue For

                FAA.HorasFCT1Semestre = dSinc.HorasFCT_SetDez
                FAA.HorasFCT2Semestre = dSinc.HorasFCT_JanJul
                FAA.HorasSala1Semestre = dSinc.HorasSala_SetDez
                FAA.HorasSala2Semestre = dSinc.HorasSala_JanJul
                FAA.TotalFCT = dSinc.TotalHoras_FCT
                FAA.TotalSala = dSinc.TotalHoras_Sala

                qrFormadorAccao.Add(FAA)
            Next

        Next

        ' All actions' links are written in a single batch.
        qrFormadorAccao.BatchSave()
    End Sub
    ''' <summary>
    ''' CEF subject-hours refresh over the project period, with the second half ending on 31 July of
    ''' DataFim's year. There is no general-formation adjustment: every matched subject adds the
    ''' larger of normal and split hours per half. Actions without subject rows are skipped and keep
    ''' their previous HorasRealizado.
    ''' </summary>
    Public Sub SincronizaCaracterizacaoCEF(Lista As List(Of Accao), Projecto As Projecto)

        Dim lIDTurma = Lista.Distinct(Of Integer)(Accao.Columns.Fk_Turma)

        Dim dDadosSincGeral = (New AccoesServices()).GetAllCEF(lIDTurma, Projecto.DataInicio, CDate("31-12-" & Projecto.DataInicio.Year), CDate("01-01-" & Projecto.DataFim.Year), CDate("31-07-" & Projecto.DataFim.Year))

        Dim qrDA = New DisciplinaDaAccaoCollection()


        For Each Accao In Lista
            Dim lDisciplinasAcao As DisciplinaDaAccaoCollection = New DisciplinaDaAccaoCollection().Where(DisciplinaDaAccao.Columns.Fk_Accao, Accao.Pk_Accao).Load()
            Dim horasRealizado As Double = 0
            ' No subject rows: the action is not touched or saved.
            If lDisciplinasAcao.Count = 0 Then Continue For
            For Each DA In lDisciplinasAcao
                Dim dSinc = dDadosSincGeral.Find(Function(x) x.FK_OfertaCurricular = DA.Fk_OfertaCurricular)
                If dSinc Is Nothing Then Continue For

                ' Only TP and approved values are guarded against empty or zero source values; the
                ' realised figures always follow the source.
                If Not dSinc.Valor_TP = "" Then DA.TP = dSinc.Valor_TP
                If Not dSinc.Aprovado_Desd = 0.0 Then DA.DesdobradoAprovado = dSinc.Aprovado_Desd
                If Not dSinc.Aprovado_Normal = 0.0 Then DA.NormalAprovado = dSinc.Aprovado_Normal
                DA.NormalInseridoProfissional = dSinc.Profissional_Normal
                DA.DesdobradoInseridoProfissional = dSinc.Realizado_Desd
                DA.Normal1Semestre = dSinc.SetDez_Normal
                DA.Desdobrado1Semestre = dSinc.SetDez_Desd
                DA.Normal2Semestre = dSinc.JanJul_Normal
                DA.Desdobrado2Semestre = dSinc.JanJul_Desd
                DA.TotalDesd = dSinc.Realizado_Desd
                DA.TotalNormal = dSinc.Realizado_Normal
                qrDA.Add(DA)

                If DA.Normal1Semestre >= DA.Desdobrado1Semestre Then
                    horasRealizado += DA.Normal1Semestre
                Else
                    horasRealizado += DA.Desdobrado1Semestre
                End If
                If DA.Normal2Semestre >= DA.Desdobrado2Semestre Then
                    horasRealizado += DA.Normal2Semestre
                Else
                    horasRealizado += DA.Desdobrado2Semestre
                End If
            Next

            ' CInt uses banker's rounding, so 75.5 hours becomes 76 and 74.5 becomes 74.
            Accao.HorasRealizado = CInt(horasRealizado)
            Accao.Save()
        Next
        qrDA.BatchSave()
    End Sub

    ''' <summary>
    ''' Same row set as the CEF query, with the same nested joins and pairing of every enrolment
    ''' with every professor of the class. Only the course-level filter differs, covering levels 28
    ''' to 35.
    ''' </summary>
    Private Function DaDataSetDadosParaSincronizarVoc(AnoLectivo As Integer) As DataTable

        Dim lSelect As String = "SELECT M_Turma.PK_Turma, "
        lSelect &= "M_Turma.AnoLectivo, "
        lSelect &= "M_Turma.Designacao, "
        lSelect &= "M_Turma.FK_Ano, "
        lSelect &= "M_OfertaProfessor.FK_Professor, "
        lSelect &= "C_Curso.PK_Curso, "
        lSelect &= "C_Curso.Nome, "
        lSelect &= "M_Matricula.FK_Aluno, "
        lSelect &= "M_Matricula.EscalaoAse, "
        lSelect &= "M_Matricula.EscalaoAbonoFamilia, "
        lSelect &= "M_Matricula.FK_SituacaoDaMatricula, "
        lSelect &= "M_Matricula.DataMatricula, "
        lSelect &= "M_Matricula.datasituacaodamatricula "
        lSelect &= "FROM M_Turma LEFT OUTER JOIN "
        lSelect &= "C_MatrizCurricular LEFT OUTER JOIN "
        lSelect &= "C_Curso ON C_MatrizCurricular.FK_Curso = C_Curso.PK_Curso LEFT OUTER JOIN "
        lSelect &= "M_OfertaCurricular LEFT OUTER JOIN "
        lSelect &= "M_OfertaTurno ON M_OfertaCurricular.PK_OfertaCurricular = M_OfertaTurno.FK_OfertaCurricular ON "
        lSelect &= "C_MatrizCurricular.PK_MatrizCurricular = M_OfertaCurricular.FK_MatrizCurricular LEFT OUTER JOIN "
        lSelect &= "M_OfertaProfessor ON M_OfertaTurno.PK_OfertaTurno = M_OfertaProfessor.FK_OfertaTurno ON "
        lSelect &= "M_Turma.PK_Turma = M_OfertaCurricular.FK_Turma INNER JOIN "
        lSelect &= "M_Matricula ON M_Turma.PK_Turma = M_Matricula.FK_Turma "
        ' As in the CEF query, the course filter in WHERE also drops classes with no matching
        ' course.
        lSelect &= "WHERE (M_Turma.AnoLectivo = " & AnoLectivo & ") AND (C_Curso.FK_NivelEnsino IN (28,29,30,31,32,33,34,35))"

        Return Q(2, lSelect)
    End Function
    ''' <summary>
    ''' Vocational build with the same field values and upsert rules as the CEF build: config-based
    ''' action dates, cycle dates from FK_Ano, per-trainer address lookups when accounting is on,
    ''' and positional postal columns. It differs only in the source row set and in using
    ''' CriaDisciplinasPorTurmaVoc for subjects. It returns the actions that were saved.
    ''' </summary>
    Public Function FazSincronizacaoMenosViagensBaseDadosVoc(AnoLectivo As Integer, ProjectoActivo As Projecto, temContab As Boolean) As List(Of Accao)
        'Get all turmas

        Dim dt As DataTable = DaDataSetDadosParaSincronizarVoc(AnoLectivo)
        dt.UnNullify()
        Dim lIDTurmas = dt.Distinct(Of Integer)(InovarDal.DALENSINOBASICO.Turma.Columns.Pk_Turma)


        'The following will be used to add entries to M_Accao
        Dim dTurma As New Dictionary(Of Integer, String)
        Dim dCurso As New Dictionary(Of Integer, String)
        Dim dAnoLectivo As New Dictionary(Of Integer, String)
        Dim dAno As New Dictionary(Of Integer, Integer)

        For Each Row As DataRow In dt.Rows
            If Not dTurma.ContainsKey(CType(Row(InovarDal.DALENSINOBASICO.Turma.Columns.Pk_Turma), Integer)) Then dTurma.Add(CType(Row(InovarDal.DALENSINOBASICO.Turma.Columns.Pk_Turma), Integer), CType(Row(InovarDal.DALENSINOBASICO.Turma.Columns.Designacao), String))
            If Not dAnoLectivo.ContainsKey(CType(Row(InovarDal.DALENSINOBASICO.Turma.Columns.Pk_Turma), Integer)) Then dAnoLectivo.Add(CType(Row(InovarDal.DALENSINOBASICO.Turma.Columns.Pk_Turma), Integer), CType(Row(InovarDal.DALENSINOBASICO.Turma.Columns.AnoLectivo), String))
            ' Course name kept whole, as in the CEF build.
            If Not dCurso.ContainsKey(CType(Row(InovarDal.DALENSINOBASICO.Turma.Columns.Pk_Turma), Integer)) Then dCurso.Add(CType(Row(InovarDal.DALENSINOBASICO.Turma.Columns.Pk_Turma), Integer), CType(Row(InovarDal.DALENSINOBASICO.Curso.Columns.Nome), String))
            If Not dAno.ContainsKey(CType(Row(InovarDal.DALENSINOBASICO.Turma.Columns.Pk_Turma), Integer)) Then dAno.Add(CType(Row(InovarDal.DALENSINOBASICO.Turma.Columns.Pk_Turma), Integer), CType(Row(InovarDal.DALENSINOBASICO.Turma.Columns.Fk_Ano), Integer))
        Next

        'Get all profs in turmas
        Dim lIDPT = dt.Distinct(Of Integer)(InovarDal.DALENSINOBASICO.OfertaProfessor.Columns.Fk_Professor)

        'Get all alunos
        Dim lIDFormando = dt.Distinct(Of Integer)(InovarDal.DALENSINOBASICO.Matricula.Columns.Fk_Aluno)

        ' Get all data from the MISI db
        Dim lAlunos = InovarDal.DALIDENT.DB.Select() _
                      .From(InovarDal.DALIDENT.IdentAluno.Schema) _
                      .Where(InovarDal.DALIDENT.IdentAluno.Columns.Pk_IdentAluno).In(lIDFormando) _
                      .ExecuteAsCollection(Of InovarDal.DALIDENT.IdentAlunoCollection).GetList

        'Get all cps on the MISI db
        Dim lIDCP = lAlunos.Distinct(Of Integer)(InovarDal.DALIDENT.IdentAluno.Columns.Id_Codigo_Postal)
        Dim query As String = "SELECT * FROM T_CODIGOS_POSTAIS WHERE ID IN " & UtilService.BuildIN(lIDCP, "")
        Dim ds As DataSet = UtilService.GetDataSet(SubSonic.DataService.GetInstance("SubSonicProviderMISI").DefaultConnectionString, query)

        Dim lFormador = DB.Select() _
                         .From(Formador.Schema) _
                         .Where(Formador.Columns.Fk_Professor).In(lIDPT) _
                         .And(Formador.Columns.Fk_Projecto).IsEqualTo(ProjectoActivo.Pk_Projecto).Or(Formador.Columns.Fk_Projecto).IsNull _
                         .ExecuteAsCollection(Of FormadorCollection).GetList

        Dim qrFormador As New FormadorCollection

        Dim lFormando = DB.Select() _
                          .From(Formando.Schema) _
                          .Where(Formando.Columns.Fk_Aluno).In(lIDFormando) _
                          .ExecuteAsCollection(Of FormandoCollection).GetList

        Dim qrFormando As New FormandoCollection

        Dim lAcao = DB.Select() _
                      .From(Accao.Schema) _
                      .Where(Accao.Columns.Fk_Turma).In(lIDTurmas) _
                      .And(Accao.Columns.Fk_Projecto).IsEqualTo(ProjectoActivo.Pk_Projecto) _
                     .ExecuteAsCollection(Of AccaoCollection).GetList

        Dim qrAccao As New AccaoCollection

        Dim lIdACao = lAcao.Distinct(Of Integer)(Accao.Columns.Pk_Accao)

        Dim lFAA = DB.Select() _
                          .From(FormadorEmAccao.Schema) _
                          .Where(FormadorEmAccao.Columns.Fk_Accao).In(lIdACao) _
                          .ExecuteAsCollection(Of FormadorEmAccaoCollection).GetList

        Dim qrFAA As New FormadorEmAccaoCollection

        Dim lFormandoAccao = DB.Select() _
                               .From(FormandoEmAccao.Schema) _
                               .Where(FormandoEmAccao.Columns.Fk_Accao).In(lIdACao) _
                               .ExecuteAsCollection(Of FormandoEmAccaoCollection).GetList


        ' Loads every professor, since lookups are by Pk_Professor from the rows.
        Dim lProfs = New InovarDal.DALIDENT.ProfessorCollection() _
                         .Load() _
                         .GetList
        Dim qrFormandoAccao As New FormandoEmAccaoCollection


        For Each Pk_Turma In lIDTurmas

            Dim lAlunosTurma As New List(Of Integer)
            'Insert into M_Accao
            Dim Accao As Accao = lAcao.Find(Function(x) x.Fk_Turma = Pk_Turma)
            If Accao Is Nothing Then
                Accao = New Accao
            End If

            Accao.Designacao = dCurso.Item(Pk_Turma)
            Accao.Fk_Turma = Pk_Turma
            Accao.Ano = CInt(dAnoLectivo.Item(Pk_Turma))

            Dim AnoCurso As Integer = dAno.Item(Pk_Turma)

            ' Action dates follow the class's evaluation periods: semesters use periods 1 and 3,
            ' otherwise the first-period start and third-period end.
            If InovarServices.Semestres.MomentosAvaliacaoHelper.VerificaTurmaUsaSemestres(Pk_Turma) Then
                Dim configSemestres = InovarServices.DadosExtraTurmaFactory.GetService(2).Get(Of InovarDal.DataStructRegular.ConfigTurmaAvaliacaoSemestres)(Pk_Turma)
                Dim primeiroPeriodo = configSemestres.Periodos.FirstOrDefault(Function(x) x.PeriodoClassico = 1)
                Dim terceiroPeriodo = configSemestres.Periodos.FirstOrDefault(Function(x) x.PeriodoClassico = 3)
                Accao.Inicio = primeiroPeriodo.Inicio
                Accao.Fim = terceiroPeriodo.Fim
            Else
                Dim configPeriodos = InovarServices.DadosExtraTurmaFactory.GetService(2).Get(Of InovarDal.DataStructRegular.ConfigTurmaAvaliacao)(Pk_Turma)
                Accao.Inicio = configPeriodos.Inicio1P
                Accao.Fim = configPeriodos.Fim3P
            End If

            Dim strAno As String = ""
            ' Same FK_Ano mapping as the CEF build: 18 and 21 begin the cycle this year, 19 and 22
            ' began it the year before.
            Select Case AnoCurso
                Case 18 : strAno = "1 " : Accao.DataInicioCiclo = New Date(AnoLectivo, 9, 1) : Accao.DataFimCiclo = New Date(AnoLectivo + 2, 8, 31)
                Case 19 : strAno = "2 " : Accao.DataInicioCiclo = New Date(AnoLectivo - 1, 9, 1) : Accao.DataFimCiclo = New Date(AnoLectivo + 1, 8, 31)
                Case 21 : strAno = "1 " : Accao.DataInicioCiclo = New Date(AnoLectivo, 9, 1) : Accao.DataFimCiclo = New Date(AnoLectivo + 2, 8, 31)
                Case 22 : strAno = "2 " : Accao.DataInicioCiclo = New Date(AnoLectivo - 1, 9, 1) : Accao.DataFimCiclo = New Date(AnoLectivo + 1, 8, 31)
            End Select
            Accao.DesignacaoTurma = strAno & " - " & dTurma.Item(Pk_Turma)
            Accao.Fk_Projecto = ProjectoActivo.Pk_Projecto
            If Accao.IsNew Then Accao.Save()
            Dim rows() As DataRow = dt.Select(InovarDal.DALENSINOBASICO.Turma.Columns.Pk_Turma & " = " & Pk_Turma)
            For Each Row As DataRow In rows

                Dim Pk_Professor As Integer = CType(Row(InovarDal.DALENSINOBASICO.OfertaProfessor.Columns.Fk_Professor), Integer)
                If Pk_Professor = 0 Then Continue For

                Dim Professor As InovarDal.DALIDENT.Professor = lProfs.Find(Function(x) x.Pk_Professor = Pk_Professor)
                ' Professors without a NIF are skipped, so they never become trainers or links.
                If Professor Is Nothing OrElse
                   Professor IsNot Nothing AndAlso String.IsNullOrEmpty(Professor.NumeroContribuinte) Then Continue For

                ' Inserir Formador
                Dim Formador As Formador = lFormador.Find(Function(x) x.Fk_Professor = Pk_Professor And x.NIF = Professor.NumeroContribuinte)
                If Formador Is Nothing Then Formador = New Formador        'Caso nao o encontre cria um novo

                'Actualizar Info do formador
                Formador.Fk_Professor = Pk_Professor
                Formador.Nome = Professor.Nome
                Formador.NIF = Professor.NumeroContribuinte
                Formador.Email = Professor.Email
                If Not String.IsNullOrEmpty(Professor.NumID) Then Formador.NumeroDocumentoIdentificacao = Professor.NumID
                Formador.Fk_Projecto = ProjectoActivo.Pk_Projecto

                Dim telefone As String = Professor.Telefone
                If Not telefone = "" Then
                    Dim t1 As String = telefone.Replace("/", "")
                    Dim t2 As String = t1.Replace("\", "")
                    Dim t3 As String = t2.Replace("-", "")

                    telefone = Mid(t3, 1, 9)
                End If

                Formador.Telefone = telefone

                'Verificar estes dois
                Formador.Tipo = 1
                If Formador.Fk_Vinculo = 0 Then
                    Formador.Fk_Vinculo = 1
                    Formador.Independente = False
                End If
                Formador.Pais = "Portugal"

                ' Address and postal code are overwritten only when the personnel lookup returns a
                ' non-empty value.
                If temContab Then
                    Dim morada = DaMoradaFormador(Professor.NumeroContribuinte)
                    If Not morada = "" Then Formador.Morada = morada
                    Dim codPostalFormador As String = DaCodigoPostal(Professor.NumeroContribuinte, False)
                    If Not codPostalFormador = "" Then Formador.CodigoPostal = codPostalFormador
                End If


                If Formador.IsNew Then
                    Formador.Save()
                    lFormador.Add(Formador)
                End If
                qrFormador.Add(Formador)

                'Inserir Formador em Acção
                Dim FAA As FormadorEmAccao = lFAA.Find(Function(x) x.Fk_Formador = Formador.Pk_Formador And x.Fk_Accao = Accao.Pk_Accao)
                If FAA Is Nothing Then FAA = New FormadorEmAccao

                FAA.Fk_Formador = Formador.Pk_Formador
                FAA.Fk_Accao = Accao.Pk_Accao
                If FAA.IsNew Then
                    FAA.Save()
                    lFAA.Add(FAA)
                End If
                qrFAA.Add(FAA)

                'Insert Formandos
                Dim Pk_Aluno As Integer = CType(Row(InovarDal.DALENSINOBASICO.Matricula.Columns.Fk_Aluno), Integer)
                ' Raw enrolment situation, stored on the trainee and used for its trainee
                ' situation.
                Dim SitMatri As Integer = CType(Row(InovarDal.DALENSINOBASICO.Matricula.Columns.Fk_SituacaoDaMatricula), Integer)
                ' Get all aluno related info from MISI db
                Dim daAluno = lAlunos.Find(Function(x) x.Pk_IdentAluno = Pk_Aluno)
                If daAluno Is Nothing Then Continue For
                Dim codPostal = ds.Tables(0).Select("ID = " & daAluno.Id_Codigo_Postal).ToList

                ' Inserir Formando
                Dim Formando = lFormando.Find(Function(x) x.Fk_Aluno = Pk_Aluno)
                If Formando Is Nothing Then Formando = New Formando

                'Inserir Situacao da Matricula
                Formando.DataMatricula = Row.Try(InovarDal.DALENSINOBASICO.Matricula.Columns.DataMatricula, New Date(1900, 1, 1))
                Formando.DataSituacao = Row.Try(InovarDal.DALENSINOBASICO.Matricula.Columns.DataSituacaoDaMatricula, New Date(1900, 1, 1))

                'Actualizar Info Formando
                Formando.Processo = daAluno.NumeroProcesso
                Formando.NIF = daAluno.NFiscal
                Formando.Nome = daAluno.Nome
                Formando.Fk_Aluno = daAluno.Pk_IdentAluno
                Formando.Fk_SituacaoMatricula = SitMatri

                Formando.Email = daAluno.Email
                ' Household size is copied on every sync, as in the CEF build.
                Formando.NumPessoasAgregado = daAluno.NElementosAgregado

                'Verificar
                Select Case daAluno.Id_TipoDocIdent
                    Case 1 : Formando.Fk_TipoDocumentoIdentificacao = 1
                    Case 2 : Formando.Fk_TipoDocumentoIdentificacao = 1
                    Case 3 : Formando.Fk_TipoDocumentoIdentificacao = 2
                    Case 4 : Formando.Fk_TipoDocumentoIdentificacao = 1
                    Case 5 : Formando.Fk_TipoDocumentoIdentificacao = 4
                    Case 9 : Formando.Fk_TipoDocumentoIdentificacao = 5
                End Select

                Formando.NumeroDocumentoIdentificacao = daAluno.OutroDocIdent
                Formando.DataNascimento = daAluno.Nascimento
                Formando.Sexo = daAluno.Sexo

                Formando.Fk_Nacionalidade = New FormandosServices().GetNacionalidadeFSELigacao(daAluno.Id_Nacionalidade)

                'Verificar

                If ({2, 3, 4}).Contains(SitMatri) Then Formando.Fk_SituacaoFormando = 5 Else Formando.Fk_SituacaoFormando = 2


                Select Case CInt(Row("EscalaoAbonoFamilia"))
                    Case 1 : Formando.Fk_EscalaoRendimento = 1 : Formando.AbrangidoASE = True
                    Case 2 : Formando.Fk_EscalaoRendimento = 2 : Formando.AbrangidoASE = True
                    Case Else : Formando.Fk_EscalaoRendimento = 6 : Formando.AbrangidoASE = False

                End Select

                Formando.Residencia = daAluno.Residencia

                ' An absent postal row keeps the trainee's previous CodigoPostal.
                If codPostal.Count <> 0 Then
                    Dim codigo As String = ""
                    Dim cp3 As String = ""
                    Dim localidade As String = ""

                    If TypeOf (codPostal(0)(2)) IsNot DBNull Then codigo = CType(codPostal(0)(2), String)
                    If TypeOf (codPostal(0)(3)) IsNot DBNull Then cp3 = CType(codPostal(0)(3), String)
                    If TypeOf (codPostal(0)(4)) IsNot DBNull Then localidade = CType(codPostal(0)(4), String)
                    Formando.CodigoPostal = codigo & "-" & cp3 & " " & localidade
                End If

                Formando.Fk_Habilitacoes = 4
                Formando.Fk_SituacaoEmprego = 7
                Formando.Telefone = daAluno.TELEFONE1
                Formando.Financiado = True

                If Formando.IsNew Then
                    Formando.Save()
                    lFormando.Add(Formando)
                End If
                qrFormando.Add(Formando)

                ' Counts each trainee once per action, whatever number of professor rows they
                ' appear in.
                If Not lAlunosTurma.Contains(Formando.Pk_FormandoFSE) Then lAlunosTurma.Add(Formando.Pk_FormandoFSE)

                Dim FAcc As FormandoEmAccao
                FAcc = lFormandoAccao.Find(Function(f) f.Fk_Formando = Formando.Pk_FormandoFSE And f.Fk_Accao = Accao.Pk_Accao)
                If FAcc Is Nothing Then FAcc = New FormandoEmAccao
                FAcc.Fk_Formando = Formando.Pk_FormandoFSE
                FAcc.Fk_Accao = Accao.Pk_Accao
                FAcc.EscalaoASE = CType(Row(InovarDal.DALENSINOBASICO.Matricula.Columns.EscalaoAse), String)
                If FAcc.IsNew Then
                    FAcc.Save()
                    lFormandoAccao.Add(FAcc)
                End If
                qrFormandoAccao.Add(FAcc)
            Next

            Accao.NumeroAlunosRealizado = lAlunosTurma.Count
            ' Subject rows come from the basic-education list for this class.
            CriaDisciplinasPorTurmaVoc(Pk_Turma, Accao.Pk_Accao)
            qrAccao.Add(Accao)
        Next

        qrFormador.BatchSave()
        qrFormando.BatchSave()
        qrFAA.BatchSave()
        qrFormandoAccao.BatchSave()
        qrAccao.BatchSave()

        ' Same cleanup as the other builds, across all of the project's actions.
        ApagaFormadores(dt, ProjectoActivo, True)

        FazSincronizacaoMenosViagensBaseDadosVoc = qrAccao.GetList()
    End Function
    ''' <summary>
    ''' Same subject upsert as CriaDisciplinasPorTurmaCEF: subject rows of the action matched by
    ''' discipline id, filled from the basic-education list and written in one batch.
    ''' </summary>
    Private Sub CriaDisciplinasPorTurmaVoc(Pk_Turma As Integer, Pk_Curso As Integer)

        Dim dbFacadoProfissional = New InovarProfissionalDAL.DAL.TurmaService
        Dim dbFacadoEnsinoBasico = New InovarServices.EnsinoBasico.TurmaService
        'Get List of all DisciplinaDaAccao

        Dim qrDA = New DisciplinaDaAccaoCollection()
        Dim lDA As New List(Of DisciplinaDaAccao)
        lDA = New DisciplinaDaAccaoCollection().Where(DisciplinaDaAccao.Columns.Fk_Accao, Pk_Curso).Load().ToList

        For Each dto As InovarServices.EnsinoBasico.TurmaService.DisciplinaTurma In dbFacadoEnsinoBasico.DaListaDisciplinasTurma(Pk_Turma, False)
            Dim da As DisciplinaDaAccao = lDA.Find(Function(x) x.Fk_Disciplina = dto.PK_Disciplina)
            If da Is Nothing Then da = New DisciplinaDaAccao

            da.Fk_Accao = Pk_Curso
            da.Fk_Disciplina = dto.PK_Disciplina
            da.Fk_OfertaCurricular = dto.FK_OfertaCurricular
            da.Oficial = True
            da.NomeExtenso = dto.Disciplina
            qrDA.Add(da)
        Next

        qrDA.BatchSave()
    End Sub
    ''' <summary>
    ''' Vocational trainee refresh using the same DadosSincCEF source and rules as
    ''' SincronizaFormandosCEF. DTOs are searched by student across all classes, missing trainees
    ''' are skipped, and the volume is rounded with CInt.
    ''' </summary>
    Public Sub SincronizaFormandosVoc(Lista As List(Of Accao))

        Dim lIDTurma = Lista.Distinct(Of Integer)(Accao.Columns.Fk_Turma)
        'get list of all dto sincronizacao
        Dim dBD = New FormandosServices
        Dim dDadosSinc = dBD.DadosSincCEF(lIDTurma)

        Dim lIDAluno = dDadosSinc.Distinct(Of Integer)("FK_Aluno")

        Dim lFormandos = DB.Select() _
                       .From(Formando.Schema) _
                       .Where(Formando.Columns.Fk_Aluno).In(lIDAluno).ExecuteAsCollection(Of FormandoCollection).ToList

        Dim lIDAcao = Lista.Distinct(Of Integer)(Accao.Columns.Pk_Accao)

        Dim lFAA = DB.Select() _
                  .From(FormandoEmAccao.Schema) _
                  .Where(FormandoEmAccao.Columns.Fk_Accao).In(lIDAcao) _
                  .ExecuteAsCollection(Of FormandoEmAccaoCollection).ToList

        Dim qrFAA As New FormandoEmAccaoCollection

        For Each Turma In Lista 'Get list of all 'FAA'
            Dim lFAAT = lFAA.FindAll(Function(x) x.Fk_Accao = Turma.Pk_Accao)
            Dim volume As Double = 0

            For Each FAA In lFAAT
                Dim pkF = FAA.Fk_Formando
                Dim dda As Formando = lFormandos.Find(Function(f) f.Pk_FormandoFSE = pkF)
                ' Unmatched trainee keys are skipped without deleting anything.
                If dda Is Nothing Then Continue For
                Dim IDAluno = dda.Fk_Aluno
                Dim dso As InovarServices.DALDTOs.DTOFSEAccoesFormandos = dDadosSinc.Find(Function(x) x.FK_Aluno = IDAluno)


                FAA.Situacao = dso.Situacao_Aluno

                FAA.HorasFCT1Semestre = dso.HorasFCT_SetDez
                FAA.HorasFCT2Semestre = dso.HorasFCT_JanJul
                FAA.DiasFCT1Semestre = dso.DiasFCT_SetDez
                FAA.DiasFCT2Semestre = dso.DiasFCT_JanJul
                FAA.HorasSala1Semestre = dso.HorasSala_SetDez
                FAA.HorasSala2Semestre = dso.HorasSala_JanJul
                FAA.DiasSala1Semestre = dso.DiasSala_SetDez
                FAA.DiasSala2Semestre = dso.DiasSala_JanJul
                FAA.TotalDias = dso.Total_Dias
                FAA.TotalHoras = dso.Total_Horas

                qrFAA.Add(FAA)

                volume += FAA.TotalHoras
            Next

            ' Banker's rounding through CInt, as in the CEF path.
            Turma.VolumeRealizado = CInt(volume)
            Turma.Save()
        Next

        qrFAA.BatchSave()
    End Sub

    ''' <summary>
    ''' Vocational trainer-hours refresh with the same period split as sincronizaFormadoresCEF and
    ''' no dataAte cut-off. Links are matched by professor and class, and all are batch-saved at the
    ''' end.
    ''' </summary>
    Public Sub sincronizaFormadoresVoc(lista As List(Of Accao), projecto As Projecto)
        Dim lIDTurma = lista.Distinct(Of Integer)(Accao.Columns.Fk_Turma)
        'get list of all dto sincronizacao
        Dim dBD = New FormadoresServices
        Dim dDadosSinc = dBD.DadosSincCEF(lIDTurma, projecto.DataInicio, CDate("31-12-" & projecto.DataInicio.Year), CDate("01-01-" & projecto.DataFim.Year), projecto.DataFim)

        Dim lIDPRofessor = dDadosSinc.Distinct(Of Integer)("fk_professor")
        'GEt all formadores
        Dim lFormadores = DB.Select() _
                            .From(Formador.Schema) _
                            .Where(Formador.Columns.Fk_Professor).In(lIDPRofessor) _
                            .And(Formador.Columns.Fk_Projecto).IsEqualTo(projecto.Pk_Projecto) _
                            .ExecuteAsCollection(Of FormadorCollection).ToList

        Dim lIdForm = lFormadores.Distinct(Of Integer)(Formador.Columns.Pk_Formador)

        'Get all formadores em accao
        Dim lFormadorAccao = DB.Select() _
                               .From(FormadorEmAccao.Schema) _
                               .Where(FormadorEmAccao.Columns.Fk_Formador).In(lIdForm) _
                               .ExecuteAsCollection(Of FormadorEmAccaoCollection).ToList


        Dim qrFormadorAccao As New FormadorEmAccaoCollection

        For Each Accao In lista
            'get list of all 'FAA'
            Dim IDTurma = Accao.Fk_Turma
            Dim IDAccao = Accao.Pk_Accao

            Dim daFAA = lFormadorAccao.FindAll(Function(x) x.Fk_Accao = IDAccao)

            'Loop for sincronizaçao of all FAA
            For Each FAA In daFAA
                Dim daFormador = lFormadores.Find(Function(x) x.Pk_Formador = FAA.Fk_Formador)
                Dim IDFor As Integer = 0
                IDFor = daFormador.Fk_Professor
                ' The DTO must carry both this professor and this class's Pk_Turma.
                Dim dSinc = dDadosSinc.Find(Function(x) x.FK_Professor = IDFor AndAlso x.Pk_Turma = IDTurma)
                If dSinc Is Nothing Then Continue For

                FAA.HorasFCT1Semestre = dSinc.HorasFCT_SetDez
                FAA.HorasFCT2Semestre = dSinc.HorasFCT_JanJul
                FAA.HorasSala1Semestre = dSinc.HorasSala_SetDez
                FAA.HorasSala2Semestre = dSinc.HorasSala_JanJul
                FAA.TotalFCT = dSinc.TotalHoras_FCT
                FAA.TotalSala = dSinc.TotalHoras_Sala

                qrFormadorAccao.Add(FAA)
            Next

        Next

        qrFormadorAccao.BatchSave()
    End Sub
    ''' <summary>
    ''' Vocational subject-hours refresh: the same GetAllCEF source, period and rules as
    ''' SincronizaCaracterizacaoCEF. Actions without subject rows are skipped, and each matched
    ''' subject adds the larger of normal and split hours per half.
    ''' </summary>
    Public Sub SincronizaCaracterizacaoVoc(Lista As List(Of Accao), Projecto As Projecto)

        Dim lIDTurma = Lista.Distinct(Of Integer)(Accao.Columns.Fk_Turma)

        Dim dDadosSincGeral = (New AccoesServices()).GetAllCEF(lIDTurma, Projecto.DataInicio, CDate("31-12-" & Projecto.DataInicio.Year), CDate("01-01-" & Projecto.DataFim.Year), CDate("31-07-" & Projecto.DataFim.Year))

        Dim qrDA = New DisciplinaDaAccaoCollection()


        For Each Accao In Lista
            Dim lDisciplinasAcao As DisciplinaDaAccaoCollection = New DisciplinaDaAccaoCollection().Where(DisciplinaDaAccao.Columns.Fk_Accao, Accao.Pk_Accao).Load()
            Dim horasRealizado As Double = 0
            ' Actions with no subject rows keep their previous hours and are not saved.
            If lDisciplinasAcao.Count = 0 Then Continue For
            For Each DA In lDisciplinasAcao
                Dim dSinc = dDadosSincGeral.Find(Function(x) x.FK_OfertaCurricular = DA.Fk_OfertaCurricular)
                If dSinc Is Nothing Then Continue For

                If Not dSinc.Valor_TP = "" Then DA.TP = dSinc.Valor_TP
                If Not dSinc.Aprovado_Desd = 0.0 Then DA.DesdobradoAprovado = dSinc.Aprovado_Desd
                If Not dSinc.Aprovado_Normal = 0.0 Then DA.NormalAprovado = dSinc.Aprovado_Normal
                DA.NormalInseridoProfissional = dSinc.Profissional_Normal
                DA.DesdobradoInseridoProfissional = dSinc.Realizado_Desd
                DA.Normal1Semestre = dSinc.SetDez_Normal
                DA.Desdobrado1Semestre = dSinc.SetDez_Desd
                DA.Normal2Semestre = dSinc.JanJul_Normal
                DA.Desdobrado2Semestre = dSinc.JanJul_Desd
                DA.TotalDesd = dSinc.Realizado_Desd
                DA.TotalNormal = dSinc.Realizado_Normal
                qrDA.Add(DA)

                ' Example: 20 normal and 24 split in the first half plus 30 and 30 in the second
                ' add 24 + 30 = 54.
                If DA.Normal1Semestre >= DA.Desdobrado1Semestre Then
                    horasRealizado += DA.Normal1Semestre
                Else
                    horasRealizado += DA.Desdobrado1Semestre
                End If
                If DA.Normal2Semestre >= DA.Desdobrado2Semestre Then
                    horasRealizado += DA.Normal2Semestre
                Else
                    horasRealizado += DA.Desdobrado2Semestre
                End If
            Next

            ' Stored through CInt, so a total of 54.5 becomes 54.
            Accao.HorasRealizado = CInt(horasRealizado)
            Accao.Save()
        Next
        ' Subject rows of all actions are written in one batch after the action saves.
        qrDA.BatchSave()
    End Sub
End Class

End Namespace
