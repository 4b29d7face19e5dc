' Creates a supplier from a name and NIF, then closes and hands the new id and NIF to listeners
' through PassaFornecedor. Input is rejected if the NIF already exists or if either field is
' empty.
Imports MilaLia.Core.Web
Imports MilaLia.Core.Web.Utils
Imports MilaLia.Core.Web.Style

Public Class J_InsereFornecedor

    Public Event PassaFornecedor(idFornecedor As Integer, nif As String)
    Private sDocumentos As New DAL.DocumentosServices
    Dim dirtyWarning As New WarningOnDirty

    Private Sub CmdGravar_Click(sender As Object, e As EventArgs) Handles CmdGravar.Click
        ' The duplicate lookup runs before the empty checks, so an empty NIF is looked up first.
        If sDocumentos.CheckSeJaExisteFornecedor(txtNIF.Text) = True Then
            MyMsg.W("Já existe um fornecedor com o NIPC introduzido.")
            Exit Sub
        End If
        If txtNome.Text = "" Then
            MyMsg.W("Não introduziu a designação do fornecedor.")
            Exit Sub
        End If
        If txtNIF.Text = "" Then
            MyMsg.W("Não introduziu o NIPC do fornecedor.")
            Exit Sub
        End If

        ' SaveFornecedor returns the id of the new supplier, which is passed on with the event.
        Dim IdFornecedor As Integer = sDocumentos.SaveFornecedor(txtNome.Text, txtNIF.Text)

        Close()
        Dispose()
        RaiseEvent PassaFornecedor(IdFornecedor, txtNIF.Text)
    End Sub

    Private Sub J_InsereFornecedor_Load(sender As Object, e As EventArgs) Handles Me.Load
        Styler.ForceApply(Me)
        ' The NIF box only accepts positive integers.
        txtNIF.Validator = Utils.PositiveInteger()
        dirtyWarning.SetWarningsToEnableTo(True)
        dirtyWarning.SetWarningControl(CmdGravar)
        dirtyWarning.SetControlsToHandlerWhenDirty(Me)
    End Sub
End Class
