' Shows the active project's MEFF records in a grid with their submitted flag, then on save copies
' each row's checkbox value back to its record, persists each record and closes the form.
Imports Gizmox.WebGUI.Forms
Imports MilaLia.Core.Web
Imports ProjectosFSE.DAL

Public Class J_MEFFBloqueio
    Inherits FormBase

    Public Sub Populate()
        MilaLia.Core.Web.Style.Styler.ForceApply(Me)

        Dim mees = New DocumentosServices().GetMEFFsDoProjecto(SessionData.ProjectoActivo.Pk_Projecto)

        DG.Clear()

        For Each meA As MEFF In mees
            DG.Rows.Add(meA.Designacao, meA.Submetido)
            ' The save handler reads this Tag to find each row's record, so Populate must run
            ' first.
            DG.LastRow.Tag = meA
        Next

    End Sub

    '---------------------------------------------------------------------------------------

    Private Sub CmdGravar_Click(sender As Object, e As EventArgs) Handles CmdGravar.Click

        For Each Line As DataGridViewRow In DG.Rows
            Dim MEFFA As MEFF = Line.Tag
            ' The value comes from the ckb column of the same row.
            MEFFA.Submetido = Line.Cells(ckb.Index).Value
            MEFFA.Save()
        Next

        Close()
        Dispose()

    End Sub

End Class
