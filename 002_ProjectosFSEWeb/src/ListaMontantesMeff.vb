' Shows, for the session's active project, an amounts grid with one column per rubric row and one
' dynamic column per MEFF, a list of project documents, and a combo whose chosen MEFF drives the
' expense total and its FSE split. PopulateForm is the full rebuild: it recreates the MEFF
' columns, then fills the documents, the amounts and the combo, in that order. The totals read
' cells from the columns and rows built just before. At load the control registers on the
' weak-reference bus, and most messages trigger a full rebuild. The JaPreencheuCombo flag, shared
' by the combo binding and its change handler, stops totals being computed while the combo is
' rebound.
Imports Gizmox.WebGUI.Forms
Imports ProjectosFSE.DAL
Imports ProjectosFSE.Dto
Imports InovarDal.DALIMAGENS
Imports MilaLia.Core.Bus
Imports MilaLia.Core.Extensions

Public Class ListaMontantesMeff
    Inherits MilaLia.Core.Web.UserControlBase
    Implements MilaLia.Core.Bus.IHandle(Of Message.DocumentoSaved),
IHandle(Of Message.DocumentoFormandoApagado),
IHandle(Of Message.DocumentoAlunoSaved),
IHandle(Of Message.DocumentoApagado),
IHandle(Of Message.ProjectoChanged),
IHandle(Of Message.DocumentoImputacaoSaved)
    ''' <summary>
    ''' Project MEFFs, reloaded from the data layer by both PopulateForm and PreencheMEFFs, so
    ''' neither relies on the other's copy.
    ''' </summary>
    Dim _listaMEFFs As MEFFCollection
    ''' <summary>
    ''' Set by PreencheMEFFs to the last MEFF in the list, which is also the one preselected in the
    ''' combo.
    ''' </summary>
    Dim _meffSelecionado As MEFF

    Public Sub PopulateForm()
        MilaLia.Core.Web.Style.Styler.ForceApply(Me)

        Dim p = SessionData.ProjectoActivo
        ' Without an active project, the buttons that need a project id are disabled and both
        ' grids are emptied, so no later step dereferences a missing project.
        If p Is Nothing Then
            CmdAdicionarDocumento.Enabled = False
            CmdAdicionarMeff.Enabled = False
            CmdRemoverDocumento.Enabled = False

            DGDocumentos.Clear()
            DGMontantesMeff.Clear()
            Exit Sub
        End If
        CmdAdicionarDocumento.Enabled = True
        CmdAdicionarMeff.Enabled = True
        CmdRemoverDocumento.Enabled = True

        ' Para limpar o focus sobre a linha.
        DGMontantesMeff.CurrentCell = Nothing

        _listaMEFFs = New DAL.DocumentosServices().GetMEFFsDoProjecto(p.Pk_Projecto)

        lblPercentFSE.Text = p.PercentagemFSE & "%"
        ' The second label shows the non-FSE share. For example, PercentagemFSE 85 gives "85%" and
        ' "15%".
        lblDifPercent.Text = (100 - p.PercentagemFSE) & "%"

        _listaMEFFs = _listaMEFFs.OrderByAsc(MEFF.Columns.Pk_MEFF)

        ' The dynamic columns are collected first and removed afterwards, because removing them
        ' while enumerating Columns would change the collection being iterated.
        Dim columnsToRemove As New List(Of DataGridViewColumn)
        For Each column As DataGridViewColumn In DGMontantesMeff.Columns
            ' Only columns carrying the "MEFF_" prefix are dropped, so the designer columns, such
            ' as the rubric column, survive every rebuild.
            If column.Name.StartsWith("MEFF_") Then
                columnsToRemove.Add(column)
            End If
        Next

        columnsToRemove.ForEach(Sub(x) DGMontantesMeff.Columns.Remove(x))
        For Each item In _listaMEFFs
            Dim dataGridViewCellStyleDefault As New DataGridViewCellStyle
            dataGridViewCellStyleDefault.Alignment = DataGridViewContentAlignment.MiddleRight
            dataGridViewCellStyleDefault.ForeColor = Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
            dataGridViewCellStyleDefault.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
            dataGridViewCellStyleDefault.SelectionBackColor = Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(181, Byte), Integer))

            Dim col As New DataGridViewTextBoxColumn
            col.DefaultCellStyle = dataGridViewCellStyleDefault
            col.DefaultHeaderCellType = GetType(DataGridViewColumnHeaderCell)
            col.Frozen = False
            col.HeaderText = item.Designacao
            col.MinimumWidth = 70
            ' The name embeds the key, e.g. Pk_MEFF 7 gives "MEFF_7", which the prefix test above
            ' relies on. Totals lookup matches on HeaderText instead.
            col.Name = "MEFF_" & item.Pk_MEFF
            col.ReadOnly = True
            col.Resizable = DataGridViewTriState.[True]
            col.SortMode = DataGridViewColumnSortMode.NotSortable
            col.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            col.Width = 70
            DGMontantesMeff.Columns.Add(col)
        Next
        ' The rubric column takes half the grid width, while each MEFF column is 70 wide.
        DGMontantesMeff.Columns(0).Width = DGMontantesMeff.Width / 2
        ' The amounts grid must be filled after the columns exist, and the combo after that,
        ' because PreencheMenuTotaisMEFF sums cells from this grid.
        FillDGDocumentos()
        FillDGMontantesMeff()
        PreencheMEFFs()
    End Sub

    Private Sub PreencheMEFFs()
        _listaMEFFs = New DAL.DocumentosServices().GetMEFFsDoProjecto(SessionData.ProjectoActivo.Pk_Projecto)

        ' With no MEFFs the combo and the totals boxes are emptied.
        If _listaMEFFs.Count = 0 Then
            ' The flag is reset here too, so a combo change cannot compute totals against an empty
            ' list.
            JaPreencheuCombo = False
            cmbMEFF.DataSource = Nothing
            txtTotalDesp.Text = ""
            txtPercentagem.Text = ""
            txtDifPercent.Text = ""
            MyMsg.W("Não existem MEFF's para este projecto!")
            Exit Sub
        End If
        Dim dtMeffs As New DataTable
        With dtMeffs
            .Columns.Add("Key", GetType(Integer))
            .Columns.Add("Value", GetType(String))
            .AcceptChanges()
        End With
        Dim currentMeff As Integer = 0
        Dim count As Integer = 0
        For Each itemMeff As MEFF In _listaMEFFs
            count += 1
            dtMeffs.Rows.Add(itemMeff.Pk_MEFF, itemMeff.Designacao)
            dtMeffs.AcceptChanges()
            ' The count test marks the last item, so the final MEFF of the list ends up selected.
            ' With three MEFFs, only the third sets currentMeff.
            If count = _listaMEFFs.Count Then
                _meffSelecionado = itemMeff
                currentMeff = itemMeff.Pk_MEFF
            End If
        Next

        ' Binding the DataSource raises SelectedValueChanged. With the flag off, that handler
        ' exits instead of computing totals mid-binding.
        JaPreencheuCombo = False
        cmbMEFF.DisplayMember = "Value"
        cmbMEFF.ValueMember = "Key"
        cmbMEFF.DataSource = dtMeffs
        JaPreencheuCombo = True


        cmbMEFF.SelectedValue = currentMeff
        ' Totals are computed explicitly here, whatever the combo event did.
        PreencheMenuTotaisMEFF()
    End Sub

    Private Sub FillDGDocumentos()
        DGDocumentos.CurrentCell = Nothing
        DGDocumentos.Clear()
        For Each m In New MEFFService().GetDocumentosProjectosFSE(SessionData.ProjectoActivo.Pk_Projecto)
            ' Column 1 holds the "D" cell that DGDocumentos_CellClick treats as the download
            ' action. The row Tag keeps the whole DocumentosProjectoFSE for later handlers.
            DGDocumentos.Rows.Add(m.Designacao, "D")
            DGDocumentos.LastRow.Tag = m
        Next
    End Sub

    Private Sub FillDGMontantesMeff()
        DGMontantesMeff.Clear()
        'MEFFService getResultadosMeff por Meff da session
        Dim result = New DAL.MEFFService().GetResultadosMEFF(SessionData.ProjectoActivo)
        For Each item As MEFFView In result
            Dim row As New List(Of String)
            row.Add(item.Rubrica)
            ' Cells after the rubric follow the order of lMeffs, with each value passed through
            ' Truncate(2).
            item.lMeffs.ForEach(Sub(x) row.Add(x.Valor.Truncate(2)))
            DGMontantesMeff.Rows.Add(row.ToArray)
            DGMontantesMeff.LastRow.Tag = item
        Next

        ' Totais do projecto
        Dim meffsIDs = result.SelectMany(Function(x) x.lMeffs.Select(Function(f) f.ID)).Distinct()
        Dim totaisProjecto As New List(Of String)
        totaisProjecto.Add("Total")
        For Each idMeff In meffsIDs
            ' Each cell sums that id's values over every rubric. For example, values 10 and 1.5
            ' for id 3 give 11.5, before Truncate(2).
            totaisProjecto.Add(result.SelectMany(Function(x) x.lMeffs.Where(Function(f) f.ID = idMeff)).Sum(Function(t) t.Valor).Truncate(2))
        Next
        ' PreencheMenuTotaisMEFF skips this row by its "Total" label, so the label must stay in
        ' the first cell.
        DGMontantesMeff.Rows.Add(totaisProjecto.ToArray)
    End Sub

    Public Sub CmdRemoverDocumento_Click(sender As System.Object, e As System.EventArgs) Handles CmdRemoverDocumento.Click
        If DGDocumentos.CurrentRow Is Nothing Then
            MyMsg.W("Tem que selecionar uma comonicação de a apagar!")
            Exit Sub
        Else
            Dim DocPOPHService = New DAL.DocumentosServices()
            Dim row = DGDocumentos.CurrentRow
            Dim m = CType(row.Tag, DocumentosProjectoFSE)

            ' Deletion goes through the data layer by primary key. Then only the grid row is
            ' removed, without reloading the list.
            DocPOPHService.DeleteDocumentosImagens(m.Pk_DocumentosProjectoFSE)
            DGDocumentos.Rows.Remove(row)
        End If
    End Sub
    Private Sub CmdAdicionarDocumento_Click(sender As System.Object, e As System.EventArgs) Handles CmdAdicionarDocumento.Click
        Dim frm As New J_DocumentoProjecto
        frm.PopulateForm(SessionData.ProjectoActivo.Pk_Projecto)
        ' The list is refilled only when the dialog raises Guardado. Cancelling leaves it
        ' unchanged.
        AddHandler frm.Guardado, AddressOf FillDGDocumentos
        frm.ShowDialog()
    End Sub

    Private Sub ListaMontantesMeff_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' One registration per handled message type. Each React overload below answers the
        ' matching one.
        WeakReferenceBus.Instance().Register(Of Message.DocumentoSaved)(Me)
        WeakReferenceBus.Instance().Register(Of Message.DocumentoFormandoApagado)(Me)
        WeakReferenceBus.Instance().Register(Of Message.DocumentoAlunoSaved)(Me)
        WeakReferenceBus.Instance().Register(Of Message.DocumentoApagado)(Me)
        WeakReferenceBus.Instance().Register(Of Message.ProjectoChanged)(Me)
        WeakReferenceBus.Instance().Register(Of Message.DocumentoImputacaoSaved)(Me)
    End Sub

    Private Sub DGDocumentos_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGDocumentos.CellClick
        ' Only the "D" column starts a download. Clicks on the name column do nothing here.
        If (e.ColumnIndex = 1) Then
            Dim doc = CType(DGDocumentos.CurrentRow.Tag, DocumentosProjectoFSE)
            ' Earlier hidden JPrint controls are removed and disposed before a new one is added,
            ' so at most one stays on the control.
            For Each anterior In Controls.OfType(Of JPrint)().ToList()
                Controls.Remove(anterior)
                anterior.Dispose()
            Next
            Dim p As New JPrint() With {.Visible = False}
            Controls.Add(p)
            p.Print(doc.Documento, doc.NomeFicheiro, MilaLia.Core.[Shared].DownloadContentType.Attachment)
        End If
    End Sub

    Private Sub DGDocumentos_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGDocumentos.CellDoubleClick
        If DGDocumentos.CurrentRow IsNot Nothing Then
            Dim doc = CType(DGDocumentos.CurrentRow.Tag, DocumentosProjectoFSE)
            Dim frm As New J_DocumentoProjecto
            frm.PopulateToEdit(doc.Pk_DocumentosProjectoFSE, SessionData.ProjectoActivo.Pk_Projecto)
            ' The list is refreshed on any close, saved or not.
            AddHandler frm.FormClosed, Sub() FillDGDocumentos()
            frm.ShowDialog()
        End If
    End Sub

    Private Sub CmdAdicionarMeff_Click(sender As System.Object, e As System.EventArgs) Handles CmdAdicionarMeff.Click
        Dim frm As New J_InsereMEFF
        frm.PopulateForm(SessionData.ProjectoActivo)
        ' A full PopulateForm is needed because adding a MEFF changes the dynamic columns, not
        ' only the values.
        AddHandler frm.FormClosed, Sub() PopulateForm()
        frm.ShowDialog()
    End Sub

    Private Sub btnApagar_Click(sender As System.Object, e As System.EventArgs) Handles btnApagar.Click

        ' The service returns an empty string on success. Any other text is shown as a warning and
        ' the form is left as is.
        Dim msg = New MEFFService().DeleteMEFF(SessionData.ProjectoActivo.Pk_Projecto)

        If msg <> "" Then
            MyMsg.W(msg)
            Exit Sub
        Else
            PopulateForm()
        End If

    End Sub

    Public ReadOnly Property Identity As String Implements MilaLia.Core.Bus.IHandle(Of Message.DocumentoSaved).Identity,
        MilaLia.Core.Bus.IHandle(Of Message.DocumentoAlunoSaved).Identity,
        MilaLia.Core.Bus.IHandle(Of Message.DocumentoApagado).Identity,
        MilaLia.Core.Bus.IHandle(Of Message.DocumentoFormandoApagado).Identity,
        MilaLia.Core.Bus.IHandle(Of Message.DocumentoImputacaoSaved).Identity,
        MilaLia.Core.Bus.IHandle(Of Message.ProjectoChanged).Identity
        Get
            ' All six handler interfaces report the same SessionId as their identity.
            Return SessionId
        End Get
    End Property


    Public Sub React(msg As Message.DocumentoSaved) Implements MilaLia.Core.Bus.IHandle(Of Message.DocumentoSaved).React
        ' Only the amounts grid and the totals box are refilled. The columns and the document list
        ' are left as they are.
        Me.FillDGMontantesMeff()
        If JaPreencheuCombo Then
            PreencheMenuTotaisMEFF()
        End If
    End Sub

    ''' <summary>
    ''' Every message other than DocumentoSaved rebuilds columns, documents, amounts and combo.
    ''' </summary>
    Public Sub React(msg As Message.DocumentoFormandoApagado) Implements MilaLia.Core.Bus.IHandle(Of Message.DocumentoFormandoApagado).React
        PopulateForm()
    End Sub

    Public Sub React(msg As Message.DocumentoAlunoSaved) Implements MilaLia.Core.Bus.IHandle(Of Message.DocumentoAlunoSaved).React
        PopulateForm()
    End Sub

    Public Sub React(msg As Message.DocumentoApagado) Implements MilaLia.Core.Bus.IHandle(Of Message.DocumentoApagado).React
        PopulateForm()
    End Sub

    Public Sub React(msg As Message.ProjectoChanged) Implements MilaLia.Core.Bus.IHandle(Of Message.ProjectoChanged).React
        PopulateForm()
    End Sub

    Public Sub React(msg As Message.DocumentoImputacaoSaved) Implements MilaLia.Core.Bus.IHandle(Of Message.DocumentoImputacaoSaved).React
        PopulateForm()
    End Sub

    ''' <summary>
    ''' Gate between PreencheMEFFs and cmbMEFF_SelectedValueChanged. It is True only once the combo
    ''' is fully bound.
    ''' </summary>
    Dim JaPreencheuCombo = False
    Private Sub cmbMEFF_SelectedValueChanged(sender As System.Object, e As System.EventArgs) Handles cmbMEFF.SelectedValueChanged

        If Not JaPreencheuCombo Then
            Exit Sub
        End If

        PreencheMenuTotaisMEFF()

    End Sub

    Private Sub PreencheMenuTotaisMEFF()
        ' If no column header matches the selected item, this fresh unnamed column stays in use.
        Dim resumo As New DataGridViewTextBoxColumn
        Dim result As ResumoMontantesRubricaCollection = DB.Select.From(DAL.ResumoMontantesRubrica.Schema).Where(DAL.ResumoMontantesRubrica.Columns.EmUso).IsNotEqualTo(0).And(DAL.ResumoMontantesRubrica.Columns.FSE).IsEqualTo(0).And(DAL.ResumoMontantesRubrica.Columns.Fk_Projecto).IsEqualTo(SessionData.ProjectoActivo.Pk_Projecto).ExecuteAsCollection(Of ResumoMontantesRubricaCollection)()
        Dim resultFSE As ResumoMontantesRubricaCollection = DB.Select.From(DAL.ResumoMontantesRubrica.Schema).Where(DAL.ResumoMontantesRubrica.Columns.FSE).IsNotEqualTo(0).And(DAL.ResumoMontantesRubrica.Columns.Fk_Projecto).IsEqualTo(SessionData.ProjectoActivo.Pk_Projecto).ExecuteAsCollection(Of ResumoMontantesRubricaCollection)()

        MilaLia.Core.Extensions.Collections.Lists.Distinct(Of DAL.ResumoMontantesRubrica, Integer)(result, DAL.ResumoMontantesRubrica.Columns.Pk_ResumoMontantesRubrica)
        MilaLia.Core.Extensions.Collections.Lists.Distinct(Of DAL.ResumoMontantesRubrica, Integer)(resultFSE, DAL.ResumoMontantesRubrica.Columns.Pk_ResumoMontantesRubrica)

        For Each col As DataGridViewColumn In DGMontantesMeff.Columns
            ' The match is on header text, i.e. the MEFF's Designacao. If two MEFFs share a
            ' designation, the last matching column wins, because the loop does not stop.
            If col.HeaderText = cmbMEFF.GetItemText(cmbMEFF.SelectedItem) Then
                resumo = col
            End If
        Next

        Dim percentagemFSE = SessionData.ProjectoActivo.PercentagemFSE
        Dim totalDespesa As Double = 0

        For Each row As DataGridViewRow In DGMontantesMeff.Rows
            ' col1 is the rubric column. Its "Total" row is excluded so the totals are not counted
            ' twice.
            If row.Cells(col1.Index).Value <> "Total" Then
                totalDespesa += UtilService.CDouble(row.Cells(resumo.Name).Value)
            End If
        Next

        txtTotalDesp.Text = Format(Math.Round(totalDespesa, 2), "0.00")
        ' The total is split by the project's FSE percentage. For example, 1000 with 85 gives
        ' 850.00 and 150.00.
        txtPercentagem.Text = Format(Math.Round(totalDespesa * percentagemFSE / 100, 2), "0.00")
        txtDifPercent.Text = Format(Math.Round(totalDespesa * (100 - percentagemFSE) / 100, 2), "0.00")

    End Sub

    Private Sub btEditar_Click(sender As System.Object, e As System.EventArgs) Handles btEditar.Click
        Dim frm As New J_MEFFBloqueio
        ' Nothing on this control is refreshed after this dialog closes.
        frm.Populate()
        frm.ShowDialog()
    End Sub
End Class
