' Form for entering or editing a received amount of the active project. MontanteRecebido may be
' set before PopulateForm to edit an existing record; otherwise PopulateForm creates a new one.
' PopulateForm must run before saving, since CmdGravar_Click uses both the project and the record.
' On save, the date and value are checked and copied back into the record, which is saved through
' ExecucaoFinanceiraService under the project key, and the form closes.
Imports MilaLia.Core


Public Class J_InserirMontanteRecebido
    Inherits MilaLia.Core.Web.FormBase

    Dim _ProjectoActivo As ProjectosFSE.DAL.Projecto
    Dim dirtyWarning As New WarningOnDirty
    Dim _MontanteRecebido As DAL.MontantesRecebidos
    <ComponentModel.Browsable(False)>
    Public WriteOnly Property MontanteRecebido As DAL.MontantesRecebidos
        Set(value As DAL.MontantesRecebidos)
            _MontanteRecebido = value
        End Set
    End Property

    Public Sub PopulateForm(ProjectoActivo As ProjectosFSE.DAL.Projecto)
        MilaLia.Core.Web.Style.Styler.ForceApply(Me)
        _ProjectoActivo = ProjectoActivo


        dirtyWarning.SetWarningsToEnableTo(False)
        dirtyWarning.SetOriginalWarningControlTemplate()
        dirtyWarning.SetWarningsToEnableTo(True)

        ' With no record supplied, the text boxes keep their current contents and a fresh record
        ' is filled in on save.
        If _MontanteRecebido Is Nothing Then
            _MontanteRecebido = New DAL.MontantesRecebidos
        Else
            txtData.Text = _MontanteRecebido.Data
            txtDescricao.Text = _MontanteRecebido.Descricao
            txtValor.Text = _MontanteRecebido.Valor
        End If


    End Sub

    Private Sub CmdGravar_Click(sender As Object, e As EventArgs) Handles CmdGravar.Click
        Dim d As Date
        Try

            ' The parsed date serves only as a check; the record later receives the raw text.
            d = CDate(txtData.Text)

        Catch ex As Exception
            MyMsg.W("Data incorrecta!")
            Return
        End Try
        If Not IsNumeric(txtValor.Text) Then
            MyMsg.W("O valor tem que ser numérico.")
            Return
        End If
        _MontanteRecebido.Data = txtData.Text
        _MontanteRecebido.Descricao = txtDescricao.Text
        _MontanteRecebido.Valor = txtValor.Text


        Dim s As New DAL.ExecucaoFinanceiraService
        s.SaveMontante(_MontanteRecebido, _ProjectoActivo.Pk_Projecto)
        Me.Close()
        Me.Dispose()

    End Sub

    Private Sub J_InserirMontanteRecebido_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        dirtyWarning.SetWarningControl(Me.CmdGravar)
        dirtyWarning.SetControlsToHandlerWhenDirty(Me)
    End Sub
End Class
