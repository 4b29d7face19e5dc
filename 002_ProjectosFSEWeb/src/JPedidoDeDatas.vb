''' <summary>
''' Lets the user pick a date, starting at today, and a checkbox flag. The save button closes and
''' disposes the form, then raises DataEscolhida with both values. Load ties a dirty-state warning
''' to that button.
''' </summary>
Public Class JPedidoDeDatas
    Inherits MilaLia.Core.Web.FormBase

    Dim dirtyWarning As New WarningOnDirty

    Public Event DataEscolhida(ByVal data As Date, ByVal ibans As Boolean)

    Private Sub CmdGravar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdGravar.Click
        Me.Close()
        Me.Dispose()
        RaiseEvent DataEscolhida(dtp.Value, ckbSincNIBs.Checked)
    End Sub

    Private Sub JPedidoDeDatas_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        dtp.Value = Now.Date
        dirtyWarning.SetWarningsToEnableTo(True)
        dirtyWarning.SetWarningControl(CmdGravar)
        dirtyWarning.SetControlsToHandlerWhenDirty(Me)
    End Sub

End Class
