' Edits the approved normal and split values and the T/P type of one discipline of an action.
' PopulateForm must run before the form is used: it stores the discipline that the save handler
' reads its key from, builds the type list and fills the fields. Dirty warnings are switched off
' while it fills the fields, so loading data does not count as a user edit. Saving validates both
' numbers, sends them through AccoesServices, closes the form and raises Guardou.
Imports ProjectosFSE.DAL
Imports MilaLia.Core.Web

Public Class J_InsereAprovado
    Inherits MilaLia.Core.Web.FormBase

    Public Event Guardou()
    Dim Disc As DisciplinaDaAccao
    Dim dirtyWarning As WarningOnDirty = New WarningOnDirty()

    Public Sub PopulateForm(Disciplinas As DisciplinaDaAccao)

        dirtyWarning.SetWarningsToEnableTo(False)
        dirtyWarning.SetOriginalWarningControlTemplate()

        PreencheCmbTP()

        Disc = Disciplinas
        ' Numeric TP text is used as the key directly; "P" maps to 2; any other text keeps 1 (T).
        ' So "P" becomes 2 and "T" becomes 1.
        If Disciplinas.TP IsNot Nothing Then
            Dim id As Integer = 1
            If IsNumeric(Disciplinas.TP) Then
                id = CInt(Disciplinas.TP)
            ElseIf Disciplinas.TP = "P" Then
                id = 2
            End If
            cmbTP.SelectedValue = id
        End If
        txtDesdobrado.Text = CStr(Disciplinas.DesdobradoAprovado)
        txtNormal.Text = CStr(Disciplinas.NormalAprovado)

        MilaLia.Core.Web.Style.Styler.ForceApply(Me)
        dirtyWarning.SetWarningsToEnableTo(True)
    End Sub

    Private Sub PreencheCmbTP()
        Dim tp As New DataTable
        tp.Columns.Add("PkTP", GetType(Integer))
        tp.Columns.Add("TP", GetType(String))
        tp.AcceptChanges()

        tp.Rows.Add(1, "T")
        tp.Rows.Add(2, "P")

        tp.AcceptChanges()
        cmbTP.DisplayMember = "TP"
        cmbTP.ValueMember = "PkTP"
        cmbTP.DataSource = tp
        ' Clears the selection so the combo stays empty when TP is Nothing.
        cmbTP.SelectedIndex = -1
    End Sub

    Private Sub CmdGravar_Click(sender As Object, e As EventArgs) Handles CmdGravar.Click
        Dim txterror As String = ""
        If Not IsNumeric(Me.txtDesdobrado.Text) Then
            txterror = " O desdobramento tem que ser um valor numérico." & vbNewLine
        End If
        If Not IsNumeric(Me.txtNormal.Text) Then
            txterror = txterror + " O valor normal só pode ser um valor numérico."
        End If
        ' Both messages can be collected into one warning; on any error nothing is saved and the
        ' form stays open.
        If (txterror <> "") Then
            MyMsg.W(txterror)
            Exit Sub
        End If

        Dim serv As New AccoesServices
        ' The type is sent as the PkTP key text ("1" or "2"), not the letter.
        serv.SaveDisciplinaAccao(Disc.Pk_DisciplinaDaAccao,
                                 CDbl(txtNormal.Text),
                                CDbl(txtDesdobrado.Text),
                                CStr(cmbTP.SelectedValue))

        Me.Close()
        Me.Dispose()
        ' Guardou is raised only after a successful save, once the form is closed.
        RaiseEvent Guardou()

    End Sub

    Private Sub J_InsereAprovado_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        dirtyWarning.SetWarningControl(Me.CmdGravar)
        dirtyWarning.SetControlsToHandlerWhenDirty(Me)
    End Sub
End Class
