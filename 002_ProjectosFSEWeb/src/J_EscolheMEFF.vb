' Lets the user choose one of the active project's MEFF records for a document and save that
' choice. PopulateForm must be called before the form is used: it keeps the document and fills the
' combo box with dirty warnings switched off. The save handler then updates the document's MEFF,
' closes the form and raises Guardado.
Imports MilaLia.Core.Web

Public Class J_EscolheMEFF
    Public Event Guardado()

    Private Documento As DAL.Documento
    Dim dirtyWarning As New WarningOnDirty

    Public Sub PopulateForm(Doc As DAL.Documento)
        ' Warnings stay off while the combo is filled, so the programmatic selection is not taken
        ' as a user edit; they are switched back on once filling ends.
        dirtyWarning.SetWarningsToEnableTo(False)
        dirtyWarning.SetOriginalWarningControlTemplate()
        Documento = Doc
        PreencheMEFFs()
        dirtyWarning.SetWarningsToEnableTo(True)
    End Sub

    Private Sub PreencheMEFFs()
        Dim lst As DAL.MEFFCollection = New DAL.DocumentosServices().GetMEFFsDoProjecto(SessionData.ProjectoActivo.Pk_Projecto)

        If lst.Count = 0 Then
            MyMsg.W("Não existem MEFF's para este projecto!")
            Exit Sub
        End If

        Dim dt As New DataTable
        dt.Columns.Add("Key", Type.GetType("System.Int32"))
        dt.Columns.Add("Value", Type.GetType("System.String"))
        dt.AcceptChanges()

        Dim selectedvalue = 0
        Dim index As Integer = 0
        For Each item In lst
            index += 1
            dt.Rows.Add(item.Pk_MEFF, item.Designacao)
            dt.AcceptChanges()
            ' Only the last item sets selectedvalue, so the combo opens on the final MEFF in the
            ' list; for keys 4, 7 and 9 it selects 9.
            If index = lst.Count Then
                selectedvalue = item.Pk_MEFF
            End If
        Next

        cmbMEFF.DisplayMember = "Value"
        cmbMEFF.ValueMember = "Key"

        cmbMEFF.DataSource = dt
        cmbMEFF.SelectedValue = selectedvalue
    End Sub
    Private Sub CmdGravar_Click(sender As Object, e As EventArgs) Handles CmdGravar.Click
        ' A new Documento is built from the stored document's key, and only its Fk_MEFF is set
        ' before saving.
        Dim doc As New DAL.Documento(Documento.Pk_Documento)
        doc.Fk_MEFF = cmbMEFF.SelectedValue
        doc.Save()

        Close()
        Dispose()

        ' Guardado is raised after Close and Dispose, so handlers run once this form is already
        ' gone.
        RaiseEvent Guardado()
    End Sub

    Private Sub J_EscolheMEFF_Load(sender As Object, e As EventArgs) Handles Me.Load
        Style.Styler.ForceApply(Me)
        dirtyWarning.SetWarningControl(CmdGravar)
        dirtyWarning.SetControlsToHandlerWhenDirty(Me)
    End Sub
End Class
