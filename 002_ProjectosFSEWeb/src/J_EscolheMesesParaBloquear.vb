' Lists the active project's imputation months in a grid with a locked flag and saves the user's
' choices. PopulateForm fills the grid with the dirty warnings switched off, and each row keeps
' its month object in Tag. Saving copies each row's checkbox back into that object, batch-saves
' all rows, closes the form and then raises MesBloqueado. Load links the dirty warning to the save
' button.
Imports MilaLia.Core
Imports MilaLia.Core.Web
Imports MilaLia.Core.Web.Style
Imports ProjectosFSE.DAL

Public Partial Class J_EscolheMesesParaBloquear
    Inherits FormBase

    Public Event MesBloqueado()

    Private dirtyWarning As New WarningOnDirty()

    Public Sub PopulateForm()
        Styler.ForceApply(Me)

        ' Warnings stay off while rows are added, so that filling the grid does not count as an
        ' edit.
        Me.dirtyWarning.SetWarningsToEnableTo(False)
        Me.dirtyWarning.SetOriginalWarningControlTemplate()

        PreencheListaMeses()

        Me.dirtyWarning.SetWarningsToEnableTo(True)
    End Sub

    Private Sub PreencheListaMeses()
        Dim meses As MesesImputacaoCollection = New DocumentoImputacoesService().GetMesesBloqueadosDoProjecto(SessionData.ProjectoActivo.Pk_Projecto)
        DGMeses.Clear()
        For Each mes As MesesImputacao In meses
            DGMeses.Rows.Add(mes.NomeMes, mes.Bloqueado)
            ' The save handler casts this Tag back and updates the same object, with no second
            ' lookup.
            DGMeses.LastRow.Tag = mes
        Next
    End Sub

    Private Sub CmdGravar_Click(ByVal sender As System.Object, _
ByVal e As System.EventArgs) Handles CmdGravar.Click
        Dim mesesImputacao As MesesImputacaoCollection = New MesesImputacaoCollection()

        For Each linhaGrid As Gizmox.WebGUI.Forms.DataGridViewRow In DGMeses.Rows
            Dim mes As MesesImputacao = DirectCast(linhaGrid.Tag, MesesImputacao)
            ' Column 1 is the locked value added at fill time. Every row is saved, changed or not.
            mes.Bloqueado = CBool(linhaGrid.Cells(1).Value)
            mesesImputacao.Add(mes)
        Next

        mesesImputacao.BatchSave()

        Me.Close()
        Me.Dispose()

        ' Handlers run after the form is already closed and disposed.
        RaiseEvent MesBloqueado()
    End Sub

    Private Sub J_EscolheMesesParaBloquear_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.dirtyWarning.SetWarningControl(Me.CmdGravar)
        Me.dirtyWarning.SetControlsToHandlerWhenDirty(Me)
    End Sub
End Class
