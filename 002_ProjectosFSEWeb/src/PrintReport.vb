' Builds a per-student expense PDF from one source document. The document's sub-rubric picks which
' student-link table holds its student and start date. GetData then gathers that student's
' documents in the active project from all six link tables, either all of them or only those
' matching the start date's month or day, and each found document becomes one table row holding a
' rubric label and a value. Both public methods read the active project and current measure from
' SessionData, so both must be set before either is called.
Imports MilaLia.Core.Extensions.Data
Imports MilaLia.Core.Extensions.Collections
Imports MilaLia.Core.SQL
Imports MilaLia.Core.Extensions.Dates
Imports ProjectosFSE.DAL
Imports ProjectosFSE.Domain.Factorys
Imports Relatorios.FSE
Imports MilaLia.Reporting

''' <summary>
''' Stateless: each public call reads the database and session afresh and returns a new PDF byte
''' array.
''' </summary>
Public Class PrintReport

    ''' <summary>
    ''' Returns the PDF bytes for the student linked to doc, or Nothing when no student is found.
    ''' With doMes true, the rows cover the whole month of the link's start date. With doMes false
    ''' and eGlobal false, they cover only that exact date. With doMes false and eGlobal true, they
    ''' cover every date.
    ''' </summary>
    Public Function GetDocs(doc As DAL.Documento, doMes As Boolean, eGlobal As Boolean) As Byte()

        Dim data As DateTime = Date.Now
        Dim idFormando As Integer = 0

        ' Each IsIn check pairs sub-rubric values with one link table. The first match loads the
        ' link row for this document and takes its student id and start date from it. If nothing
        ' matches, idFormando stays 0 and data stays at the current time.
        If doc.Fk_SubRubrica.IsIn(1, 24) Then
            Dim dmat = New DocumentoFormandoMaterialEstudo(DocumentoFormandoMaterialEstudo.Columns.Fk_Documento, doc.Pk_Documento)
            idFormando = dmat.Fk_Formando
            data = dmat.DataInicio
        ElseIf doc.Fk_SubRubrica.IsIn(2, 25) Then
            Dim dmat = New DocumentoFormandoBolsa(DocumentoFormandoBolsa.Columns.Fk_Documento, doc.Pk_Documento)
            idFormando = dmat.Fk_Formando
            data = dmat.DataInicio
        ElseIf doc.Fk_SubRubrica.IsIn(5, 26) Then
            Dim dmat = New DocumentoFormandoAlimentacao(DocumentoFormandoAlimentacao.Columns.Fk_Documento, doc.Pk_Documento)
            idFormando = dmat.Fk_Formando
            data = dmat.DataInicio
        ElseIf doc.Fk_SubRubrica.IsIn(6, 27) Then
            Dim dmat = New DocumentoFormandoTransportes(DocumentoFormandoTransportes.Columns.Fk_Documento, doc.Pk_Documento)
            idFormando = dmat.Fk_Formando
            data = dmat.DataInicio
        ElseIf doc.Fk_SubRubrica.IsIn(7, 28) Then
            Dim dmat = New DocumentoFormandoAlojamento(DocumentoFormandoAlojamento.Columns.Fk_Documento, doc.Pk_Documento)
            idFormando = dmat.Fk_Formando
            data = dmat.DataInicio
        ElseIf doc.Fk_SubRubrica.IsIn(8) Then
            Dim dmat = New DocumentoFormandoOutro(DocumentoFormandoOutro.Columns.Fk_Documento, doc.Pk_Documento)
            idFormando = dmat.Fk_Formando
            data = dmat.DataInicio
        End If

        ' Covers both an unmatched sub-rubric and a link row whose Fk_Formando is 0. The caller
        ' must handle Nothing instead of an empty PDF.
        If idFormando = 0 Then
            Return Nothing
        End If

        ' The start date of this one link row sets the month or day filter for every document
        ' collected.
        Dim docs As List(Of Documento) = GetData(data, idFormando, doMes, eGlobal)

        Dim formando = FormandoFactory.GetById(idFormando)

        'não sei que raio de formando é este!!!!
        Dim accao = New FormandosServices().GetAccaoDoFormando(idFormando, SessionData.ProjectoActivo.Pk_Projecto)
        Dim ffa = DB.Select().From(FormandoEmAccao.Schema).Where(FormandoEmAccao.Columns.Fk_Accao).IsEqualTo(accao.Pk_Accao).And(FormandoEmAccao.Columns.Fk_Formando).IsEqualTo(formando.Id).ExecuteSingle(Of FormandoEmAccao)()
        ' The IBAN comes from a separate identity record keyed by the student's Fk_Aluno, not by
        ' the student id itself.
        Dim ia = New InovarDal.DALIDENT.IdentAluno(InovarDal.DALIDENT.IdentAluno.Columns.Pk_IdentAluno, formando.Fk_Aluno)
        Dim rubrica = New RubricaEstruturaCustos(doc.Fk_SubRubrica)

        Dim rpt = New Relatorios.FSE.DespesaPorAluno.Dados()
        rpt.Aluno = formando.Nome & " (" & formando.Processo & ")"
        rpt.AnoTurma = accao.DesignacaoTurma
        rpt.Curso = SessionData.MedidaCorrente.Designacao
        ' Keeps the text before the first dot of the measure code, so a code "4.2.1" yields "4". A
        ' code without a dot is used whole.
        rpt.Eixo = Split(SessionData.MedidaCorrente.Codigo, ".")(0)
        ' The month named in the header is always the start date's month, even when eGlobal lists
        ' documents from other months.
        rpt.Mes = UtilService.NomeDoMes(data.Month)
        rpt.NIB = ia.Iban
        rpt.NIF = formando.NIF
        ' Keeps the text before the first slash, so "123/2" yields "123".
        rpt.NumeroProjeto = Split(SessionData.ProjectoActivo.Numero, "/")(0)
        rpt.TipoIntervencao = SessionData.MedidaCorrente.Codigo

        rpt.DadosTabela = New List(Of Relatorios.FSE.DespesaPorAluno.Dados.Tabela)
        ' One row per collected document: the rubric code and designation of that document's own
        ' sub-rubric, then its value. Rows follow the order in which the collection was loaded.
        For Each d In docs
            Dim t = New Relatorios.FSE.DespesaPorAluno.Dados.Tabela()
            Dim rec = New RubricaEstruturaCustos(d.Fk_SubRubrica)
            t.Col1 = rec.Rubrica & " - " & rec.Designacao
            t.Col2 = d.ValorDocumento
            rpt.DadosTabela.Add(t)
        Next

        ' DespesaPorAluno renders the filled data object; ToPDF returns the finished file as
        ' bytes.
        Dim r = New DespesaPorAluno(rpt)
        Return r.ToPDF()
    End Function

    ''' <summary>
    ''' Runs six similar queries, one per student-link table. Each joins Documento to that table and
    ''' keeps rows of the active project and the given student, with an optional date filter. The
    ''' matching document ids are merged, and the full documents are then loaded in one final query.
    ''' </summary>
    Private Function GetData(d As DateTime, idFormando As Integer, doMes As Boolean, eGlobal As Boolean) As List(Of DAL.Documento)


        Dim dd As DateTime = d
        ' The day filter accepts both separators because DataInicio is compared as text and may be
        ' stored either way.
        Dim dateformat1 = d.To_ddmmyyyy_ZeroPadded()
        Dim dateformat2 = dateformat1.Replace("-", "/")

        ' Month patterns are the zero-padded month, a separator and the year. Month 3 gives "03-"
        ' or "03/" followed by the four-digit year.
        Dim dateFormatMes1 = d.Month.ToString().PadLeft(2, "0"c) & "-" & d.Year.ToString()
        Dim dateFormatMes2 = d.Month.ToString().PadLeft(2, "0"c) & "/" & d.Year.ToString()

        Dim lista As New List(Of Integer)

        ' Only this first query selects just the document key. The later ones select every column,
        ' so their use through Q depends on what Q takes from each row.
        Dim sql = DB.Select(New String() {Documento.Columns.Pk_Documento}).
            From(Documento.Schema).
            InnerJoin(DocumentoFormandoMaterialEstudo.Fk_DocumentoColumn, Documento.Pk_DocumentoColumn).
        BuildSqlStatement()
        ' The project and student values are concatenated straight into the SQL text. The same
        ' pattern repeats for each table below.
        sql &= " Where " & Documento.Columns.Fk_Projecto & " = " & SessionData.ProjectoActivo.Pk_Projecto & " and " & DocumentoFormandoMaterialEstudo.Columns.Fk_Formando & " = " & idFormando

        ' Years of 1900 or earlier add no date filter, so every document of the student in the
        ' project is kept whatever doMes and eGlobal say.
        If dd.Year > 1900 Then
            If doMes Then
                ' The leading wildcard matches any day, so a stored date ending in the month and
                ' year text is selected with either separator.
                sql &= " And (" & DocumentoFormandoMaterialEstudo.Columns.DataInicio & " like '%" & dateFormatMes1 & "' " & vbCrLf & "or " &
                    DocumentoFormandoMaterialEstudo.Columns.DataInicio & " like '%" & dateFormatMes2 & "')"
            ElseIf Not eGlobal Then
                ' Exact text match on the full date in either separator form. When eGlobal is true
                ' and doMes is false, neither branch runs and no date filter is added.
                sql &= " And " & DocumentoFormandoMaterialEstudo.Columns.DataInicio & " in ('" & dateformat1 & "', '" & dateformat2 & "')"
            End If
        End If

        ' Distinct removes repeats only within this query's results. Repeats across tables are
        ' harmless because the final load filters by membership.
        lista.AddRange(Q(sql).Distinct())

        ' Same filters as above, applied to the next link table. Only the joined table changes.
        sql = DB.Select().
            From(Documento.Schema).
            InnerJoin(DocumentoFormandoBolsa.Fk_DocumentoColumn, Documento.Pk_DocumentoColumn).
        BuildSqlStatement()

        sql &= " Where " & Documento.Columns.Fk_Projecto & " = " & SessionData.ProjectoActivo.Pk_Projecto & " and " & DocumentoFormandoBolsa.Columns.Fk_Formando & " = " & idFormando

        If dd.Year > 1900 Then
            If doMes Then
                sql &= " And (" & DocumentoFormandoBolsa.Columns.DataInicio & " like '%" & dateFormatMes1 & "' " & vbCrLf & "or " &
                    DocumentoFormandoBolsa.Columns.DataInicio & " like '%" & dateFormatMes2 & "')"
            ElseIf Not eGlobal Then
                sql &= " And " & DocumentoFormandoBolsa.Columns.DataInicio & " in ('" & dateformat1 & "', '" & dateformat2 & "')"
            End If
        End If

        lista.AddRange(Q(sql).Distinct())

        sql = DB.Select().
            From(Documento.Schema).
            InnerJoin(DocumentoFormandoAlimentacao.Fk_DocumentoColumn, Documento.Pk_DocumentoColumn).
        BuildSqlStatement()

        sql &= " Where " & Documento.Columns.Fk_Projecto & " = " & SessionData.ProjectoActivo.Pk_Projecto & " and " & DocumentoFormandoAlimentacao.Columns.Fk_Formando & " = " & idFormando

        If dd.Year > 1900 Then
            If doMes Then
                sql &= " And (" & DocumentoFormandoAlimentacao.Columns.DataInicio & " like '%" & dateFormatMes1 & "' " & vbCrLf & "or " &
                    DocumentoFormandoAlimentacao.Columns.DataInicio & " like '%" & dateFormatMes2 & "')"
            ElseIf Not eGlobal Then
                sql &= " And " & DocumentoFormandoAlimentacao.Columns.DataInicio & " in ('" & dateformat1 & "', '" & dateformat2 & "')"
            End If
        End If

        lista.AddRange(Q(sql).Distinct())

        sql = DB.Select().
            From(Documento.Schema).
            InnerJoin(DocumentoFormandoTransportes.Fk_DocumentoColumn, Documento.Pk_DocumentoColumn).
        BuildSqlStatement()

        sql &= " Where " & Documento.Columns.Fk_Projecto & " = " & SessionData.ProjectoActivo.Pk_Projecto & " and " & DocumentoFormandoTransportes.Columns.Fk_Formando & " = " & idFormando

        If dd.Year > 1900 Then

            If doMes Then
                sql &= " And (" & DocumentoFormandoTransportes.Columns.DataInicio & " like '%" & dateFormatMes1 & "' " & vbCrLf & "or " &
                    DocumentoFormandoTransportes.Columns.DataInicio & " like '%" & dateFormatMes2 & "')"
            ElseIf Not eGlobal Then
                sql &= " And " & DocumentoFormandoTransportes.Columns.DataInicio & " in ('" & dateformat1 & "', '" & dateformat2 & "')"
            End If
        End If

        lista.AddRange(Q(sql).Distinct())

        sql = DB.Select().
            From(Documento.Schema).
            InnerJoin(DocumentoFormandoAlojamento.Fk_DocumentoColumn, Documento.Pk_DocumentoColumn).
        BuildSqlStatement()

        sql &= " Where " & Documento.Columns.Fk_Projecto & " = " & SessionData.ProjectoActivo.Pk_Projecto & " and " & DocumentoFormandoAlojamento.Columns.Fk_Formando & " = " & idFormando

        If dd.Year > 1900 Then

            If doMes Then
                sql &= " And (" & DocumentoFormandoAlojamento.Columns.DataInicio & " like '%" & dateFormatMes1 & "' " & vbCrLf & "or " &
                    DocumentoFormandoAlojamento.Columns.DataInicio & " like '%" & dateFormatMes2 & "')"
            ElseIf Not eGlobal Then
                sql &= " And " & DocumentoFormandoAlojamento.Columns.DataInicio & " in ('" & dateformat1 & "', '" & dateformat2 & "')"
            End If
        End If

        lista.AddRange(Q(sql).Distinct())


        sql = DB.Select().
            From(Documento.Schema).
            InnerJoin(DocumentoFormandoOutro.Fk_DocumentoColumn, Documento.Pk_DocumentoColumn).
        BuildSqlStatement()

        sql &= " Where " & Documento.Columns.Fk_Projecto & " = " & SessionData.ProjectoActivo.Pk_Projecto & " and " & DocumentoFormandoOutro.Columns.Fk_Formando & " = " & idFormando

        If dd.Year > 1900 Then

            If doMes Then
                sql &= " And (" & DocumentoFormandoOutro.Columns.DataInicio & " like '%" & dateFormatMes1 & "' " & vbCrLf & "or " &
                    DocumentoFormandoOutro.Columns.DataInicio & " like '%" & dateFormatMes2 & "')"
            ElseIf Not eGlobal Then
                sql &= " And " & DocumentoFormandoOutro.Columns.DataInicio & " in ('" & dateformat1 & "', '" & dateformat2 & "')"
            End If
        End If

        lista.AddRange(Q(sql).Distinct())


        ' Returning early avoids building an In condition over an empty list. The caller then
        ' prints a report with no rows.
        If Not lista.Any() Then
            Return New List(Of Documento)
        End If

        ' Loads each listed id once, whichever link tables it came from.
        Dim ret = New DocumentoCollection().Where(Documento.Columns.Pk_Documento, SubSonic.Comparison.In, lista).Load()

        Return ret.GetList


    End Function

    ''' <summary>
    ''' Builds the same report through the same steps as GetDocs: sub-rubric lookup, GetData with
    ''' the same doMes and eGlobal meaning, the same header fields and one row per document. It also
    ''' returns Nothing when no student is found.
    ''' </summary>
    Public Function GetDocsTurmaPorRubrica(doc As DAL.Documento, doMes As Boolean, eGlobal As Boolean) As Byte()
        Dim data As DateTime = Date.Now
        Dim idFormando As Integer = 0

        If doc.Fk_SubRubrica.IsIn(1, 24) Then
            Dim dmat = New DocumentoFormandoMaterialEstudo(DocumentoFormandoMaterialEstudo.Columns.Fk_Documento, doc.Pk_Documento)
            idFormando = dmat.Fk_Formando
            data = dmat.DataInicio
        ElseIf doc.Fk_SubRubrica.IsIn(2, 25) Then
            Dim dmat = New DocumentoFormandoBolsa(DocumentoFormandoBolsa.Columns.Fk_Documento, doc.Pk_Documento)
            idFormando = dmat.Fk_Formando
            data = dmat.DataInicio
        ElseIf doc.Fk_SubRubrica.IsIn(5, 26) Then
            Dim dmat = New DocumentoFormandoAlimentacao(DocumentoFormandoAlimentacao.Columns.Fk_Documento, doc.Pk_Documento)
            idFormando = dmat.Fk_Formando
            data = dmat.DataInicio
        ElseIf doc.Fk_SubRubrica.IsIn(6, 27) Then
            Dim dmat = New DocumentoFormandoTransportes(DocumentoFormandoTransportes.Columns.Fk_Documento, doc.Pk_Documento)
            idFormando = dmat.Fk_Formando
            data = dmat.DataInicio
        ElseIf doc.Fk_SubRubrica.IsIn(7, 28) Then
            Dim dmat = New DocumentoFormandoAlojamento(DocumentoFormandoAlojamento.Columns.Fk_Documento, doc.Pk_Documento)
            idFormando = dmat.Fk_Formando
            data = dmat.DataInicio
        ElseIf doc.Fk_SubRubrica.IsIn(8) Then
            Dim dmat = New DocumentoFormandoOutro(DocumentoFormandoOutro.Columns.Fk_Documento, doc.Pk_Documento)
            idFormando = dmat.Fk_Formando
            data = dmat.DataInicio
        End If

        If idFormando = 0 Then
            Return Nothing
        End If

        ' The student's start date drives the filter here too, so the rows cover that one student,
        ' not a whole class.
        Dim docs As List(Of Documento) = GetData(data, idFormando, doMes, eGlobal)

        Dim formando = FormandoFactory.GetById(idFormando)

        'não sei que raio de formando é este!!!!
        Dim accao = New FormandosServices().GetAccaoDoFormando(idFormando, SessionData.ProjectoActivo.Pk_Projecto)
        Dim ffa = DB.Select().From(FormandoEmAccao.Schema).Where(FormandoEmAccao.Columns.Fk_Accao).IsEqualTo(accao.Pk_Accao).And(FormandoEmAccao.Columns.Fk_Formando).IsEqualTo(formando.Id).ExecuteSingle(Of FormandoEmAccao)()
        Dim ia = New InovarDal.DALIDENT.IdentAluno(InovarDal.DALIDENT.IdentAluno.Columns.Pk_IdentAluno, formando.Fk_Aluno)
        Dim rubrica = New RubricaEstruturaCustos(doc.Fk_SubRubrica)

        Dim rpt = New Relatorios.FSE.DespesaPorAluno.Dados()
        rpt.Aluno = formando.Nome & " (" & formando.Processo & ")"
        rpt.AnoTurma = accao.DesignacaoTurma
        rpt.Curso = SessionData.MedidaCorrente.Designacao
        rpt.Eixo = Split(SessionData.MedidaCorrente.Codigo, ".")(0)
        rpt.Mes = UtilService.NomeDoMes(data.Month)
        rpt.NIB = ia.Iban
        rpt.NIF = formando.NIF
        rpt.NumeroProjeto = Split(SessionData.ProjectoActivo.Numero, "/")(0)
        rpt.TipoIntervencao = SessionData.MedidaCorrente.Codigo

        rpt.DadosTabela = New List(Of Relatorios.FSE.DespesaPorAluno.Dados.Tabela)
        For Each d In docs
            Dim t = New Relatorios.FSE.DespesaPorAluno.Dados.Tabela()
            Dim rec = New RubricaEstruturaCustos(d.Fk_SubRubrica)
            t.Col1 = rec.Rubrica & " - " & rec.Designacao
            t.Col2 = d.ValorDocumento
            rpt.DadosTabela.Add(t)
        Next

        Dim r = New DespesaPorAluno(rpt)
        ' Returns the PDF bytes produced by the report built from rpt.
        Return r.ToPDF()
    End Function

End Class
