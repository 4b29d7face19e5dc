' Shows a form where the user picks one of the active project's unsubmitted MEFFs and fills in
' complementary document data, then hands that data to whoever listens to MeffEscolhido.
' PopulateForm fills the combos. The Load handler wires the shared dirtyWarning to the save button
' and the form's controls. btnGuardar_Click checks the entries, builds an
' InfoComplementarDocGeral, closes the form and raises the event.
Imports ProjectosFSE.DAL
Imports ProjectosFSE.DAL.DocumentosFormandoServices
Public Class J_EscolheMEFFParaGuardarSemContabilidade
    Inherits MilaLia.Core.Web.FormBase

    Public Event MeffEscolhido(ByVal info As InfoComplementarDocGeral)

    ''' <summary>
    ''' Callers must call this to fill the combos. The payment document type defaults to bank
    ''' transfer.
    ''' </summary>
    Sub PopulateForm()
        PreencheComboComMEFFs()
        cmbTipoDocumentoPagamento.FillWithTipoDocumentoPagamento()
        cmbTipoDocumentoPagamento.SelectedValue = TipoDocPagamento.TransferênciaBancária
    End Sub

    Private Sub PreencheComboComMEFFs()
        Dim pkProjecto As Integer = SessionData.ProjectoActivo.Pk_Projecto

        'Tratar o recálculo do Dirty ao programar
        dirtyWarning.SetWarningsToEnableTo(False)
        ' Warnings are turned off while the combo is filled in code, so that programmatic changes
        ' are not counted as user edits. They are turned back on at the end.
        dirtyWarning.SetOriginalWarningControlTemplate()


        'TABELA COM KEYS DA TABELA DE MEFFS E DESCRICAO
        Dim meffs = New DocumentosServices().GetMEFFsDoProjecto(pkProjecto)

        ' The key/val table is the combo's data source. It gets rows only for MEFFs whose
        ' Submetido is False.
        Dim dtMEFFs = New DataTable
        dtMEFFs.Columns.Add("key", GetType(Integer))
        dtMEFFs.Columns.Add("val", GetType(String))
        dtMEFFs.AcceptChanges()

        'Apenas se adiciona se m.Submetido = False
        For Each m As MEFF In meffs
            If m.Submetido = False Then
                dtMEFFs.Rows.Add(m.Pk_MEFF, m.Designacao)
            End If
        Next

        cmbMEFF.DataSource = dtMEFFs.DefaultView
        cmbMEFF.DisplayMember = "val"
        cmbMEFF.ValueMember = "key"

        ''SELECCIONAR O MEFF PARA O QUAL SE QUER EXPORTAR
        Dim m1 As MEFF = New MEFFService().GetMEFFUltimoMEFFDoProjecto(pkProjecto)
        ' Preselects the project's last MEFF. If that MEFF is already submitted, it has no row in
        ' the table.
        cmbMEFF.SelectedValue = m1.Pk_MEFF

        'Tratar o recálculo do Dirty ao programar
        dirtyWarning.SetWarningsToEnableTo(True)

    End Sub

    Private Sub btnGuardar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGuardar.Click
        Dim listaErros = New System.Collections.Generic.List(Of String)

        ' Validações

        ' MEFF 
        If cmbMEFF.SelectedValue Is Nothing Then
            ' Each check exits on its first failure, so the message list never holds more than one
            ' entry.
            listaErros.Add("MEFF inválido.")
            MyMsg.W(String.Join(Environment.NewLine, listaErros.ToArray()))
            Exit Sub
        End If

        ' Data de lançamento
        If txtDataLancamento.Text.Trim() <> "-  -" Then
            ' Text equal to "-  -" is treated as an empty date and skipped, so only filled-in
            ' dates are checked.
            If IsDate(txtDataLancamento.Text) = False Then
                listaErros.Add("Data de lançamento inválida.")
                MyMsg.W(String.Join(Environment.NewLine, listaErros.ToArray()))
                Exit Sub
            End If
        End If

        ' Data do documento de despesa
        If txtDataDocumentoDespesa.Text.Trim() <> "-  -" Then
            If IsDate(txtDataDocumentoDespesa.Text) = False Then
                listaErros.Add("Data de doc. despesa inválida.")
                MyMsg.W(String.Join(Environment.NewLine, listaErros.ToArray()))
                Exit Sub
            End If
        End If

        ' Data do documento de pagamento
        If txtDataDocumentoPagamento.Text.Trim() <> "-  -" Then
            If IsDate(txtDataDocumentoPagamento.Text) = False Then
                listaErros.Add("Data de doc. pagamento inválida.")
                MyMsg.W(String.Join(Environment.NewLine, listaErros.ToArray()))
                Exit Sub
            End If
        End If

        Dim info As New InfoComplementarDocGeral

        ' SelectedValue comes from the "key" column, so it holds Pk_MEFF.
        info.IdMEFF = cmbMEFF.SelectedValue

        ' Dates are copied only when they parse, so empty dates leave the info fields unset.
        If IsDate(txtDataLancamento.Text) Then
            info.DataLancamento = txtDataLancamento.Text
        End If
        info.NDocRDF = txtRDF.Text.Trim()
        info.NDocDespesa = txtNumeroDocumentoDespesa.Text.Trim()
        info.NDocPagamento = txtNumeroDocumentoPagamento.Text
        info.TipoDocPagamento = cmbTipoDocumentoPagamento.SelectedValue
        If IsDate(txtDataDocumentoDespesa.Text) Then
            info.DataDocDespesa = txtDataDocumentoDespesa.Text
        End If
        If IsDate(txtDataDocumentoPagamento.Text) Then
            info.DataDocPagamento = txtDataDocumentoPagamento.Text
        End If

        ' The form is closed and disposed before the event is raised, so handlers get all their
        ' data from info.
        Me.Close()
        Me.Dispose()

        RaiseEvent MeffEscolhido(info)
    End Sub

    ''' <summary>
    ''' Shared by the Load handler and PopulateForm.
    ''' </summary>
    Private dirtyWarning As New WarningOnDirty

    Private Sub J_EscolheMEFFParaGuardar_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The warning is attached to the save button and to every control on this form.
        dirtyWarning.SetWarningControl(btnGuardar)
        dirtyWarning.SetControlsToHandlerWhenDirty(Me)
    End Sub

End Class
