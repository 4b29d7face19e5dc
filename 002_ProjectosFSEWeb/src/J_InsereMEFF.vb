' Lets the user pick a year within the active project's date span and creates a new MEFF record
' for that project. PopulateForm must run before the form is used, since it stores the project and
' fills the year combo from its start and end years. The save handler asks MEFFService for the
' next designation for the chosen year, saves the record, publishes a MeffAdicionado message and
' closes the form.
Imports MilaLia.Core.Web.Style
Imports MilaLia.Core.Bus

Imports ProjectosFSE.DAL
Imports ProjectosFSE.Web.Message

Public Class J_InsereMEFF
    Inherits MilaLia.Core.Web.FormBase

    Private _ProjectoActivo As Projecto
    Private dirtyWarning As New WarningOnDirty

#Region "Public Methods"


    Public Sub PopulateForm(ProjectoActivo As Projecto)
        Styler.ForceApply(Me)

        ' Dirty warnings stay off while the combo is bound and are re-enabled only after filling
        ' ends.
        dirtyWarning.SetWarningsToEnableTo(False)
        dirtyWarning.SetOriginalWarningControlTemplate()

        Me._ProjectoActivo = ProjectoActivo

        PreencheComboAno()

        dirtyWarning.SetWarningsToEnableTo(True)
    End Sub

#End Region

#Region "Dynamic Data"

    Private Sub PreencheComboAno()
        Dim dt As New DataTable()
        dt.Columns.Add("Pk", GetType(Integer))
        dt.Columns.Add("Value", GetType(String))

        dt.AcceptChanges()

        Dim counter As Integer = 0

        ' A project spanning three calendar years yields Pk 1, 2, 3 holding those years. Pk is a
        ' position, not the year. An end year before the start year adds no rows.
        For ano As Integer = _ProjectoActivo.DataInicio.Year To _ProjectoActivo.DataFim.Year Step 1

            counter += 1

            dt.Rows.Add(counter, ano)
        Next

        dt.AcceptChanges()

        cmbAno.DisplayMember = "Value"
        cmbAno.ValueMember = "Pk"
        cmbAno.DataSource = dt.DefaultView
        ' Nothing is preselected, so the save handler's Nothing check forces an explicit choice.
        cmbAno.SelectedIndex = -1
    End Sub


#End Region

    Private Sub CmdGravar_Click(sender As Object, e As EventArgs) Handles CmdGravar.Click

        If cmbAno.SelectedItem Is Nothing Then MyMsg.W("Tem que escolher um ano!") : Exit Sub

        ' The displayed year text, not the Pk, goes to the service.
        Dim ano As String = cmbAno.GetItemText(cmbAno.SelectedItem)
        Dim designacao As String = _
                    (New MEFFService()). _
                     GetNumeroSeguinteDoMEFF(ano, _
                                             _ProjectoActivo.Pk_Projecto)

        Dim meff As New MEFF
        meff.Designacao = designacao
        meff.Fk_Projecto = _ProjectoActivo.Pk_Projecto

        meff.Save()

        Dim busSubscriber As WeakReferenceBus = WeakReferenceBus.Instance()
        ' The message carries this form's SessionId.
        busSubscriber.Publish(Of MeffAdicionado)(New MeffAdicionado(Me.SessionId))

        Me.Close()
        Me.Dispose()
    End Sub

    Private Sub J_InsereMEFF_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        dirtyWarning.SetWarningControl(CmdGravar)

        ' The form itself is registered, with CmdGravar as the warning control.
        Dim ctrls(0) As Gizmox.WebGUI.Forms.Control
        ctrls(0) = Me

        dirtyWarning.SetControlsToHandlerWhenDirty(ctrls)
    End Sub
End Class
