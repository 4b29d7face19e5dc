' A web form lets the user choose one of the active project's unsubmitted MEFFs and whether to
' delete, then reports that choice through the MeffEscolhido event. PopulateForm fills the combo
' while dirty warnings are switched off. Load ties the warning to the save button and the whole
' form. The save click closes and disposes the form, then raises the event.
Imports MilaLia.Core.Web

Public Class J_EscolheMEFFParaGuardarComSubstituicao

    Inherits FormBase

    Public Event MeffEscolhido(ByVal idMEFF As Integer, ByVal apagar As Boolean)
    Private dirtyWarning As New WarningOnDirty

    Public Sub PopulateForm()

        PreencheComboComMEFFs()

    End Sub

    Private Sub PreencheComboComMEFFs()
        Dim idProjecto As Integer = SessionData.ProjectoActivo.Pk_Projecto
        ' Warnings stay off while the combo is filled and preselected, and are switched back on
        ' only at the end.
        dirtyWarning.SetWarningsToEnableTo(False)
        dirtyWarning.SetOriginalWarningControlTemplate()

        Dim dtMEFFs As New DataTable
        dtMEFFs.Columns.Add("key", GetType(Integer))
        dtMEFFs.Columns.Add("val", GetType(String))
        dtMEFFs.AcceptChanges()

        Dim listaMEFF = New ProjectosFSE.DAL.DocumentosServices().GetMEFFsDoProjecto(idProjecto)
        ' Submitted MEFFs are left out, so they can never be chosen.
        For Each meff In listaMEFF
            If meff.Submetido = False Then
                dtMEFFs.Rows.Add(meff.Pk_MEFF, meff.Designacao)
            End If
        Next

        cmbMEFF.DataSource = dtMEFFs.DefaultView
        cmbMEFF.DisplayMember = "val"
        cmbMEFF.ValueMember = "key"
        cmbMEFF.SelectedValue = New DAL.MEFFService().GetMEFFUltimoMEFFDoProjecto(idProjecto).Pk_MEFF
        dirtyWarning.SetWarningsToEnableTo(True)

    End Sub

    Private Sub btnGuardar_Click(sender As Object, e As EventArgs) Handles btnGuardar.Click
        ' With no selection, nothing happens and the form stays open.
        If cmbMEFF.SelectedValue IsNot Nothing Then

            Me.Close()
            Me.Dispose()
            ' The event passes the combo's integer key and the ckbApaga checkbox state.
            RaiseEvent MeffEscolhido(CInt(cmbMEFF.SelectedValue), ckbApaga.Checked)

        End If
    End Sub

    Private Sub J_EscolheMEFFParaGuardar_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        dirtyWarning.SetWarningControl(btnGuardar)
        dirtyWarning.SetControlsToHandlerWhenDirty(New Gizmox.WebGUI.Forms.Control() {Me})
    End Sub
End Class
