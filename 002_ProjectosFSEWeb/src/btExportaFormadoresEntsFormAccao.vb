' Exports trainer hours per action to an Excel workbook built from an embedded template. A click
' opens a year-choice dialog, and the dialog's PassaSeleccao event routes to one of two builders:
' one for the session's selected Accao, the other for every action of the active project. Each
' builder loads the FormadorEmAccao links and then the distinct trainers they point to, and
' validates required numbers and NIFs. It then fills a DataTable with one row per link and hands
' it to CriaDoc. CriaDoc turns every cell into text, fills the template and downloads the file
' through a hidden JPrint.
Imports System
Imports System.Collections.Generic
Imports System.Data
Imports Gizmox.WebGUI.Forms
Imports MilaLia.Core
Imports MilaLia.Core.Shared
Imports MilaLia.Core.Extensions.Collections
Imports MilaLia.Core.Web
Imports MilaLia.Recaptcha.WebGui
Imports JDS
Imports ManageExcel
Imports ProjectosFSE.DAL
Imports SubSonic

Partial Public Class btExportaFormadoresEntsFormAccao
    Inherits UserControlBase
    Implements IAmReportButton

    Private Sub btExelFormadores_Click(sender As Object, e As EventArgs) Handles btExelFormadores.Click
        ' The whole flow runs only when this flag is False; otherwise the click does nothing,
        ' including when triggered through Print.
        If UserSession.GetFromSession.TipoUtilizadorProgramaInovar = False Then
            ' The selection is read again in PassaDados after the dialog answers, so this check
            ' only guards opening the dialog.
            If ReportingHelper.Reporting_Turma_Selecionada_Para_Excel Is Nothing Then
                MyMsg.W("Tem que selecionar uma turma!")
                Exit Sub
            End If

            Dim j As New JEscolheAnoExportacao
            j.PopulateForm()
            ' The handler is attached to each new dialog instance and detached in PassaDados, so
            ' no subscription outlives one answer.
            AddHandler j.PassaSeleccao, AddressOf PassaDados
            j.ShowDialog()
        End If
    End Sub

    Private Sub PassaDados(sender As JEscolheAnoExportacao, val As Integer, txtAno As String, todas As Boolean)
        ' Detaching first means later raises of PassaSeleccao on the same dialog no longer reach
        ' this method.
        RemoveHandler sender.PassaSeleccao, AddressOf PassaDados

        ' todas picks the scope; val travels on as idAno and selects which semester's hours are
        ' exported.
        If todas = True Then
            GeraDadosParaExcelAll(val, txtAno)
        Else
            GeraDadosParaExcel(ReportingHelper.Reporting_Turma_Selecionada_Para_Excel, val, txtAno)
        End If
    End Sub

    Private Sub GeraDadosParaExcel(val As Accao, idAno As Integer, txtAno As String)
        Dim mFormadorEmAccao = (New FormadorEmAccaoCollection).Where(FormadorEmAccao.Columns.Fk_Accao, val.Pk_Accao).Load.GetList
        Dim idsFormadores As New List(Of Integer)
        ' Distinct gives each trainer id once for the IN query, but mFormadorEmAccao keeps every
        ' link, so a trainer linked twice still yields two rows.
        idsFormadores.AddRange(mFormadorEmAccao.Distinct(Of Integer)(FormadorEmAccao.Columns.Fk_Formador))

        If idsFormadores.Count = 0 Then
            MyMsg.W("Não existem formadores nesta turma.")
            Exit Sub
        End If

        Dim mFormadores = DB.Select().From(Formador.Schema).Where(Formador.Columns.Pk_Formador).In(idsFormadores).ExecuteAsCollection(Of FormadorCollection).GetList

        ' The single action is wrapped in a one-item list so both export paths share the same
        ' validation.
        If VerificacoesExcelOK(mFormadores, {val}.ToList) Then
            Dim DT As New DataTable
            ' CriaDoc emits cells in this column order, so reordering or inserting columns shifts
            ' values between spreadsheet columns.
            DT.Columns.Add("Modo", GetType(String))

            'IDENTIFICAÇÃO DO CURSO
            DT.Columns.Add("Curso", GetType(Integer))
            'IDENTIFICAÇÃO DA ACÇÃO
            DT.Columns.Add("Acção", GetType(Integer))

            'IDENTIFICAÇÃO DO FORMADOR
            DT.Columns.Add("NIF", GetType(String))
            DT.Columns.Add("NIF Entidade Formadora", GetType(String))
            'IDENTIFICAÇÃO DA INTERVENÇÃO DO FORMADOR
            DT.Columns.Add("Ano Realização", GetType(String))
            DT.Columns.Add("Horas Form Sala", GetType(Double))
            DT.Columns.Add("Horas Form PCT", GetType(Double))
            DT.Columns.Add("Horas Consultadoria", GetType(Double))

            DT.Columns.Add("Horas de Formação (Horário laboral)", GetType(Double))
            DT.Columns.Add("Horas de Formação (Horário Pós - laboral)", GetType(Double))
            'CRITÉRIOS DE FORMAÇÃO À DISTÂNCIA
            DT.Columns.Add("Horas Form Sinc", GetType(Double))
            DT.Columns.Add("Horas Form Assinc", GetType(Double))
            DT.Columns.Add("Horas Form PS", GetType(Double))

            DT.AcceptChanges()

            Dim mFornecedores = (New FornecedorCollection).Load.GetList
            For Each Fa As FormadorEmAccao In mFormadorEmAccao
                Dim Fk = Fa.Fk_Formador
                ' A link whose trainer was not returned by the query is skipped and produces no
                ' row.
                Dim F = mFormadores.Find(Function(x) x.Pk_Formador = Fk)
                If F IsNot Nothing Then
                    Dim HorasSala As Double = 0
                    Dim HorasFCT As Double = 0
                    ' With Fk_Medida = 1, the IsIn tests pair ids 1 and 3 with the first-semester
                    ' fields and ids 2 and 4 with the second; any other id leaves both hours at 0.
                    If SessionData.ProjectoActivo.Fk_Medida = 1 Then
                        If IsIn(idAno, 1, 3) Then
                            HorasSala = Fa.HorasSala1Semestre
                            HorasFCT = Fa.HorasFCT1Semestre
                        ElseIf IsIn(idAno, 2, 4) Then
                            HorasSala = Fa.HorasSala2Semestre
                            HorasFCT = Fa.HorasFCT2Semestre
                        End If
                    Else
                        ' Outside that measure each id 1 to 4 takes its own semester's fields; any
                        ' other id, e.g. 5, falls back to the second-semester fields.
                        If idAno = 1 Then
                            HorasSala = Fa.HorasSala1Semestre
                            HorasFCT = Fa.HorasFCT1Semestre
                        ElseIf idAno = 2 Then
                            HorasSala = Fa.HorasSala2Semestre
                            HorasFCT = Fa.HorasFCT2Semestre
                        ElseIf idAno = 3 Then
                            HorasSala = Fa.HorasSala3Semestre
                            HorasFCT = Fa.HorasFCT3Semestre
                        ElseIf idAno = 4 Then
                            HorasSala = Fa.HorasSala4Semestre
                            HorasFCT = Fa.HorasFCT4Semestre
                        Else
                            HorasSala = Fa.HorasSala2Semestre
                            HorasFCT = Fa.HorasFCT2Semestre
                        End If
                    End If
                    ' Values are positional: Modo is fixed to "I - Criar", both NIFs default to ""
                    ' through TryGetValue, both hours are rounded by ArredondaParaExcelPOPH, and
                    ' six zeros fill Consultadoria through PS.
                    DT.Rows.Add(
                     "I - Criar", val.NumeroCurso, val.NumeroAccao, TryGetValue(Of String)(F.NIF, ""), TryGetValue(Of String)(ApplicationHelper.GetFromApplication.EscolaNIF, ""), txtAno, UtilService.ArredondaParaExcelPOPH(HorasSala), UtilService.ArredondaParaExcelPOPH(HorasFCT), 0, 0, 0, 0, 0, 0)
                End If
            Next

            ' Rows can still be zero here when every link's trainer was missing from mFormadores.
            If DT.Rows.Count = 0 Then
                MyMsg.W("Não existem dados para imprimir.")
                Exit Sub
            End If

            ' CriaDoc appends ".xlsx" to this name.
            CriaDoc("Formadores - " & val.DesignacaoTurma, DT)
        End If
    End Sub

    Private Sub GeraDadosParaExcelAll(idAno As Integer, txtAno As String)
        'GET PROJECTO ACTIVO
        Dim mProjecto As Projecto = SessionData.ProjectoActivo

        ' Every action of the active project is loaded; its ids drive the link query, and the rows
        ' are looked up again per link below.
        Dim valAll = (New AccaoCollection).Where(Accao.Columns.Fk_Projecto, mProjecto.Pk_Projecto).Load
        Dim mFormadorEmAccao = (New FormadorEmAccaoCollection).Where(FormadorEmAccao.Columns.Fk_Accao, Comparison.In, valAll.Select(Function(x) x.Pk_Accao).ToList).Load.GetList
        Dim idsFormadores As New List(Of Integer)
        idsFormadores.AddRange(mFormadorEmAccao.Distinct(Of Integer)(FormadorEmAccao.Columns.Fk_Formador))

        If idsFormadores.Count = 0 Then
            MyMsg.W("Não existem formadores nesta turma.")
            Exit Sub
        End If

        Dim mFormadores = DB.Select().From(Formador.Schema).Where(Formador.Columns.Pk_Formador).In(idsFormadores).ExecuteAsCollection(Of FormadorCollection).GetList

        ' Validation covers all loaded actions, not just those with trainers, so an action with
        ' NumeroAccao 0 and no trainers still blocks this export.
        If VerificacoesExcelOK(mFormadores, valAll.ToList) Then
            Dim DT As New DataTable
            DT.Columns.Add("Modo", GetType(String))

            'IDENTIFICAÇÃO DO CURSO
            DT.Columns.Add("Curso", GetType(Integer))
            'IDENTIFICAÇÃO DA ACÇÃO
            DT.Columns.Add("Acção", GetType(Integer))

            'IDENTIFICAÇÃO DO FORMADOR
            DT.Columns.Add("NIF", GetType(String))
            DT.Columns.Add("NIF Entidade Formadora", GetType(String))
            'IDENTIFICAÇÃO DA INTERVENÇÃO DO FORMADOR
            DT.Columns.Add("Ano Realização", GetType(String))
            ' Hour columns are String-typed here but Double in the single-action table; CriaDoc
            ' calls ToString on every cell either way.
            DT.Columns.Add("Horas Form Sala", GetType(String))
            DT.Columns.Add("Horas Form PCT", GetType(String))
            DT.Columns.Add("Horas Consultadoria", GetType(String))

            DT.Columns.Add("Horas de Formação (Horário laboral)", GetType(String))
            DT.Columns.Add("Horas de Formação (Horário Pós - laboral)", GetType(String))
            'CRITÉRIOS DE FORMAÇÃO À DISTÂNCIA
            DT.Columns.Add("Horas Form Sinc", GetType(String))
            DT.Columns.Add("Horas Form Assinc", GetType(String))
            DT.Columns.Add("Horas Form PS", GetType(String))

            DT.AcceptChanges()

            Dim mFornecedores = (New FornecedorCollection).Load.GetList
            For Each Fa As FormadorEmAccao In mFormadorEmAccao
                Dim Fk = Fa.Fk_Formador
                Dim F = mFormadores.Find(Function(x) x.Pk_Formador = Fk)
                If F IsNot Nothing Then
                    Dim HorasSala As Double = 0
                    Dim HorasFCT As Double = 0
                    If SessionData.ProjectoActivo.Fk_Medida = 1 Then
                        If IsIn(idAno, 1, 3) Then
                            HorasSala = Fa.HorasSala1Semestre
                            HorasFCT = Fa.HorasFCT1Semestre
                        ElseIf IsIn(idAno, 2, 4) Then
                            HorasSala = Fa.HorasSala2Semestre
                            HorasFCT = Fa.HorasFCT2Semestre
                        End If
                    Else
                        If idAno = 1 Then
                            HorasSala = Fa.HorasSala1Semestre
                            HorasFCT = Fa.HorasFCT1Semestre
                        ElseIf idAno = 2 Then
                            HorasSala = Fa.HorasSala2Semestre
                            HorasFCT = Fa.HorasFCT2Semestre
                        ElseIf idAno = 3 Then
                            HorasSala = Fa.HorasSala3Semestre
                            HorasFCT = Fa.HorasFCT3Semestre
                        ElseIf idAno = 4 Then
                            HorasSala = Fa.HorasSala4Semestre
                            HorasFCT = Fa.HorasFCT4Semestre
                        Else
                            HorasSala = Fa.HorasSala2Semestre
                            HorasFCT = Fa.HorasFCT2Semestre
                        End If
                    End If
                    ' Links were loaded by these same action ids, so each link is expected to find
                    ' its action and supply its own course and action numbers.
                    Dim aid = valAll.FirstOrDefault(Function(x) x.Pk_Accao = Fa.Fk_Accao)
                    DT.Rows.Add(
                     "I - Criar", aid.NumeroCurso, aid.NumeroAccao, TryGetValue(Of String)(F.NIF, ""), TryGetValue(Of String)(ApplicationHelper.GetFromApplication.EscolaNIF, ""), txtAno, UtilService.ArredondaParaExcelPOPH(HorasSala), UtilService.ArredondaParaExcelPOPH(HorasFCT), 0, 0, 0, 0, 0, 0)
                End If
            Next

            If DT.Rows.Count = 0 Then
                MyMsg.W("Não existem dados para imprimir.")
                Exit Sub
            End If

            ' The project-wide export always uses this fixed file name.
            CriaDoc("Monitoragem", DT)
        End If
    End Sub

    Private Sub CriaDoc(NomeFicheiro As String, DT As DataTable)
        ' The template bytes are loaded on each call and only read into the MemoryStream;
        ' FillExcel returns a new byte array.
        Dim B() As Byte = EmbeddedResourceLoader.LoadEmbeddedBytes("SIIFSE_MONITORAGEM_TEMPLATE.xlsx")
        Dim MS As New System.IO.MemoryStream(B)

        Dim CellsList As New List(Of List(Of Object))
        For Each row As DataRow In DT.Rows
            Dim NewRowOfObjects As New List(Of Object)
            For Each column As DataColumn In DT.Columns
                ' A DBNull cell is not Nothing and takes the ToString branch, where DBNull yields
                ' an empty string.
                If row(column.ColumnName) Is Nothing Then
                    NewRowOfObjects.Add("")
                Else
                    ' Every cell becomes text here, so numbers reach FillExcel as strings such as
                    ' "12.5" formatted by the current culture.
                    NewRowOfObjects.Add(row(column.ColumnName).ToString)
                End If
            Next
            CellsList.Add(NewRowOfObjects)
        Next

        Dim bytesToPrint As Byte() = ManageExcel.Utils.FillExcel(CellsList, MS)

        ' Earlier hidden emitters are removed and disposed so repeated exports do not pile up
        ' controls; ToList snapshots the set because the loop changes Controls.
        For Each EmissorAnterior In Controls.OfType(Of JPrint)().ToList()
            Controls.Remove(EmissorAnterior)
            EmissorAnterior.Dispose()
        Next

        Dim Emissor As New JPrint
        Emissor.Visible = False
        Controls.Add(Emissor)

        Emissor.Print(bytesToPrint, NomeFicheiro & ".xlsx", DownloadContentType.Excel)
    End Sub

    ''' <summary>
    ''' Problems are collected into one message with one line each, shown together, and the export
    ''' proceeds only when none were found.
    ''' </summary>
    Private Function VerificacoesExcelOK(Formadores As List(Of Formador), Accao As List(Of Accao)) As Boolean
        Dim msg As String = ""

        'Validar NIFS
        If ApplicationHelper.GetFromApplication.EscolaNIF = "" Then
            ' VB string "=" treats Nothing as equal to "", so an unset school NIF is caught here
            ' too.
            msg += vbNewLine + "Não indicou o NIF da escola"
        End If

        If Accao.Any(Function(x) x.NumeroAccao = 0) Then
            msg += vbNewLine + "Não indcou o numero da acção."
        End If

        If Accao.Any(Function(x) x.NumeroCurso = 0) Then
            msg += vbNewLine + "Não indicou o numero do curso."
        End If

        ' "0" counts as missing alongside empty; with VB's "=" a Nothing NIF also matches "".
        For Each F As Formador In Formadores.Where(Function(i) i.NIF = "" Or i.NIF = "0")
            msg += vbNewLine + "Não indicou o NIF do formador " + F.Nome
        Next

        If msg <> "" Then
            Utils.AdaptedWarnings(msg, "AVISO")
        End If

        ' For example, two trainers without NIF add two lines, the warning is shown, and False
        ' stops the export.
        Return msg = ""
    End Function

#Region "Contrato do Controlo No Form Principal"

    Public ReadOnly Property NomeExtensoRelatorio As String Implements IAmReportButton.NomeExtensoRelatorio
        Get
            ' The long report name is whatever tooltip text is set on the button.
            Return ToolTip1.GetToolTip(btExelFormadores)
        End Get
    End Property

    Public ReadOnly Property NomeReduzidoRelatorio As String Implements IAmReportButton.NomeReduzidoRelatorio
        Get
            Return btExelFormadores.Text
        End Get
    End Property

    ''' <summary>
    ''' Serve para este controlo dizer ao form principal  que é preciso fazer print
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub Print() Implements IAmReportButton.Print
        ' PerformClick runs the same click handler, so the flag and class-selection checks apply
        ' to host-triggered prints.
        btExelFormadores.PerformClick()
    End Sub

#End Region
End Class
