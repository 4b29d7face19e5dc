' Dialog that offers the active project's MEFFs that are not yet submitted and preselects the
' project's latest MEFF. It raises MeffEscolhido with the chosen key when the save button is
' clicked. PopulateForm must be called to fill the combo. Dirty warnings are switched off while
' filling and switched back on afterwards, so the programmatic selection does not count as a user
' change.
Imports Gizmox.WebGUI.Forms

Public Class J_EscolheMEFFParaGuardar

#Region "Declarações"
    Public Event MeffEscolhido(ByVal idMEFF As Integer)
    Private dirtyWarning As New WarningOnDirty
#End Region

#Region "Form Initial Load e População do form"

    Public Sub PopulateForm()
        PreencheComboComMEFFs()
    End Sub


    Private Sub PreencheComboComMEFFs()
        Dim Pk_Projecto As Integer = SessionData.ProjectoActivo.Pk_Projecto
        dirtyWarning.SetWarningsToEnableTo(False)
        dirtyWarning.SetOriginalWarningControlTemplate()

        Dim lista As New DataTable
        lista.Columns.Add("key", GetType(Integer))
        lista.Columns.Add("val", GetType(String))
        lista.AcceptChanges()

        'Lista do MEFFs do projecto
        Dim DocService As New ProjectosFSE.DAL.DocumentosServices
        Dim listaMeffBD As ProjectosFSE.DAL.MEFFCollection = DocService.GetMEFFsDoProjecto(Pk_Projecto)
        For Each l As ProjectosFSE.DAL.MEFF In listaMeffBD
            ' Submitted MEFFs are excluded and cannot be chosen.
            If l.Submetido = False Then
                lista.Rows.Add(l.Pk_MEFF, l.Designacao)
            End If
        Next

        cmbMEFF.DataSource = lista.DefaultView
        cmbMEFF.DisplayMember = "val"
        cmbMEFF.ValueMember = "key"
        ' The key column holds Pk_MEFF, so the latest MEFF's key selects its row.
        cmbMEFF.SelectedValue = New ProjectosFSE.DAL.MEFFService().GetMEFFUltimoMEFFDoProjecto(Pk_Projecto).Pk_MEFF
        dirtyWarning.SetWarningsToEnableTo(True)
    End Sub
#End Region

#Region "Botões"
    Private Sub btnGuardar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGuardar.Click
        If cmbMEFF.SelectedValue IsNot Nothing Then
            Me.Close()
            Me.Dispose()
            ' The form is closed and disposed before the event is raised, so the handler receives
            ' only the chosen id.
            RaiseEvent MeffEscolhido(cmbMEFF.SelectedValue)
        End If
    End Sub

#End Region

   
    Private Sub J_EscolheMEFFParaGuardar_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' On load, the save button becomes the warning control, and the whole form is watched for
        ' changes.
        dirtyWarning.SetWarningControl(btnGuardar)
        dirtyWarning.SetControlsToHandlerWhenDirty(New Gizmox.WebGUI.Forms.Control() {Me})
    End Sub
End Class
