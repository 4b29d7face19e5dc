' Lets the user enter or edit one dated, described numeric value for a project and save it. A
' caller may assign ValoresMEFF beforehand to edit an existing record, then must call PopulateForm
' with the active project before the user saves. On save, the inputs are validated, copied into
' the held record and passed to ExecucaoFinanceiraService with the project's key, then the form
' closes.
Imports MilaLia.Core.Web.Style.Styler

Public Class J_InserirValorMEFF
    Inherits MilaLia.Core.Web.FormBase

    Private _ProjectoActivo As DAL.Projecto
    Private dirtyWarning As New WarningOnDirty()
    Private _ValorMEFF As DAL.ValoresMEFF

    <ComponentModel.Browsable(False)>
    Public WriteOnly Property ValoresMEFF() As DAL.ValoresMEFF
        Set(value As DAL.ValoresMEFF)
            _ValorMEFF = value
        End Set
    End Property

    Public Sub PopulateForm(ProjectoActivo As DAL.Projecto)
        ForceApply(Me)
        Me.dirtyWarning.SetWarningsToEnableTo(False)
        Me.dirtyWarning.SetOriginalWarningControlTemplate()

        _ProjectoActivo = ProjectoActivo

        Me.dirtyWarning.SetWarningsToEnableTo(True)

        ' With no record assigned, an empty one is created so the save path always has a record to
        ' fill.
        If _ValorMEFF Is Nothing Then
            _ValorMEFF = New DAL.ValoresMEFF

        Else
            Me.txtData.Text = _ValorMEFF.Data
            Me.txtDescricao.Text = _ValorMEFF.Descricao
            Me.txtValor.Text = _ValorMEFF.Valor
        End If
    End Sub

    Private Sub CmdGravar_Click(sender As Object, e As EventArgs) Handles CmdGravar.Click

        Try
            ' The parse only validates the date; the result is discarded and the raw text is
            ' stored later.
            Dim aData = CDate(Me.txtData.Text)
        Catch ex As Exception
            MyMsg.W("Data incorrecta!")
            Exit Sub
        End Try

        If Not IsNumeric(Me.txtValor.Text) Then
            MyMsg.W("O valor tem que ser numérico.")
            Exit Sub
        End If

        _ValorMEFF.Data = Me.txtData.Text
        _ValorMEFF.Descricao = Me.txtDescricao.Text
        _ValorMEFF.Valor = CDbl(Me.txtValor.Text)

        Dim ExecucaoFinanceiraService As New DAL.ExecucaoFinanceiraService

        ' _ProjectoActivo is set only in PopulateForm, so saving depends on that call having been
        ' made.
        ExecucaoFinanceiraService.SaveValorMEFF(_ValorMEFF, _ProjectoActivo.Pk_Projecto)

        Me.Close()
        Me.Dispose()
    End Sub

    Private Sub J_InserirValorMEFF_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The save button is the control that signals unsaved changes, and the form with its
        ' controls is watched for edits.
        Me.dirtyWarning.SetWarningControl(CmdGravar)
        Me.dirtyWarning.SetControlsToHandlerWhenDirty(New Gizmox.WebGUI.Forms.Control() {Me})

    End Sub

End Class
