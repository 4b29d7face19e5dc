' Creates or renames a non-official discipline of an action. Call PopulateForm for a new entry or
' PopulateToEdit for an existing one; either must run first because saving reads _Accao. The save
' handler builds a DisciplinaDaAccao with Oficial False, saves it and closes the form.
Imports ProjectosFSE.DAL
Imports MilaLia.Core.Web

Public Class J_InsereDisciplinaNaoOficial
    Inherits MilaLia.Core.Web.FormBase

    Dim _Accao As Accao
    Dim _PkDisciplina As Integer
    Dim dirtyWarning As WarningOnDirty = New WarningOnDirty()

    Public Sub PopulateForm(Accao As ProjectosFSE.DAL.Accao)

        dirtyWarning.SetWarningsToEnableTo(False)
        dirtyWarning.SetOriginalWarningControlTemplate()

        _Accao = Accao

        MilaLia.Core.Web.Style.Styler.ForceApply(Me)
        dirtyWarning.SetWarningsToEnableTo(True)
    End Sub

    Public Sub PopulateToEdit(Accao As ProjectosFSE.DAL.Accao, C As ProjectosFSE.DAL.DisciplinaDaAccao)

        dirtyWarning.SetWarningsToEnableTo(False)
        dirtyWarning.SetOriginalWarningControlTemplate()

        _Accao = Accao
        _PkDisciplina = C.Fk_Disciplina
        txtNomeExtenso.Text = C.NomeExtenso
        dirtyWarning.SetWarningsToEnableTo(True)
    End Sub

    Private Sub CmdGravar_Click(sender As Object, e As EventArgs) Handles CmdGravar.Click
        ' On the PopulateForm path _PkDisciplina keeps its default of 0; PopulateToEdit sets it to
        ' the discipline's Fk_Disciplina.
        Dim Disc As New DisciplinaDaAccao(_PkDisciplina)
        Disc.Fk_Accao = _Accao.Pk_Accao
        Disc.NomeExtenso = txtNomeExtenso.Text
        Disc.Oficial = False

        Dim serv As New AccoesServices
        serv.SaveDisciplinaAccao(Disc)

        Me.Close()
        Me.Dispose()
    End Sub

    Private Sub J_InsereDisciplinaNaoOficial_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        dirtyWarning.SetWarningControl(Me.CmdGravar)
        dirtyWarning.SetControlsToHandlerWhenDirty(Me)
    End Sub
End Class
