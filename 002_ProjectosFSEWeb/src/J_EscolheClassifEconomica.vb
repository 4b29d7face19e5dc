' Shows a picker dialog for an economic classification and hands the chosen code back to the
' caller through the PassaClassificacaoEconomica event. The caller must call PopulateForm with the
' current code and year. When TemInovarContabilidade is set, it fills a combo from the service for
' that year and preselects the matching entry. Otherwise it shows a free-text box. Dirty warnings
' are switched off while the form is filled and back on afterwards. Saving validates the input,
' raises the event, then closes and disposes the form.
Imports ContabilidadeDAL.DAL
Imports ContabilidadeDAL.DALDTOs
Imports Gizmox.WebGUI.Forms

Public Class J_EscolheClassifEconomica
    Public Event PassaClassificacaoEconomica(Classif As String)
    Dim sCEconomica As New ClassificacaoEconomicaService
    Dim _lista As New List(Of Dto.ClassificacaoEconomicaView)
    Dim dirtyWarning As New WarningOnDirty
    Dim _ano As Integer
    Public Sub PopulateForm(texto As String, ano As Integer)
        dirtyWarning.SetWarningsToEnableTo(False)
        dirtyWarning.SetOriginalWarningControlTemplate()
        _ano = ano
        If ApplicationHelper.GetFromApplication.TemInovarContabilidade Then
            cmbClassificacaoEconomica.Visible = True
            txtClassifEco.Visible = False

            PreencheCombo()
            SetValueCombo(texto)
        Else
            cmbClassificacaoEconomica.Visible = False
            txtClassifEco.Visible = True
        End If
        dirtyWarning.SetWarningsToEnableTo(True)
    End Sub

    Private Sub SetValueCombo(Texto As String)
        ' An empty code skips the lookup, so the combo keeps the blank selection left by
        ' PreencheCombo.
        If Texto <> "" Then
            Dim d As Dto.ClassificacaoEconomicaView
            ' Find returns the first entry whose code matches, or Nothing, in which case nothing
            ' is selected.
            d = _lista.Find(Function(x) x.Classificacao = Texto)
            If d IsNot Nothing Then
                Dim idclas As Integer = d.IDClassificacao
                cmbClassificacaoEconomica.SelectedValue = idclas
            End If
        End If
    End Sub

    Private Sub PreencheCombo()
        Dim dTable As New DataTable
        dTable.Columns.Add("ID", GetType(Integer))
        dTable.Columns.Add("Valor", GetType(String))
        dTable.AcceptChanges()
        If ApplicationHelper.GetFromApplication.TemInovarContabilidade Then
            For Each classificacao As DTOClassificacaoEconomica In sCEconomica.GetClassificacoesEconomicasParaOrcamento(1, _ano)
                _lista.Add(New Dto.ClassificacaoEconomicaView(classificacao.PK_ClassificacaoEconomica, classificacao.Classif_Descricao, classificacao.Classif_1Parte, classificacao.Classificacao_Economica))
            Next
        End If
        ' The table is built from _lista, which keeps its entries between calls.
        For Each item In _lista
            dTable.Rows.Add(item.IDClassificacao, item.DesignacaoClassificacao)
        Next
        cmbClassificacaoEconomica.DataSource = dTable.DefaultView
        cmbClassificacaoEconomica.DisplayMember = "Valor"
        cmbClassificacaoEconomica.ValueMember = "ID"
        ' Starting at -1 keeps the combo blank, so a save without a pick is caught in
        ' btnGuardar_Click.
        cmbClassificacaoEconomica.SelectedIndex = -1
    End Sub

    Private Sub btnGuardar_Click(sender As Object, e As EventArgs) Handles btnGuardar.Click
        If ApplicationHelper.GetFromApplication.TemInovarContabilidade Then
            If cmbClassificacaoEconomica.SelectedValue Is Nothing Then
                MyMsg.W("Tem que selecionar uma classificação economica!")
                Exit Sub
            Else
                ' The selected ID is mapped back to its view, so the event carries the
                ' classification code, not the display text.
                Dim sel = _lista.Find(Function(x) x.IDClassificacao = cmbClassificacaoEconomica.SelectedValue)
                RaiseEvent PassaClassificacaoEconomica(sel.Classificacao)
            End If
        Else
            If txtClassifEco.Text = "" Then
                MyMsg.W("Tem que introduzir uma classificação economica!")
                Exit Sub
            Else
                RaiseEvent PassaClassificacaoEconomica(txtClassifEco.Text)
            End If
        End If
        ' The form closes only after a valid value was raised. Each validation failure exits above
        ' and keeps it open.
        Me.Close()
        Me.Dispose()
    End Sub

    Private Sub J_EscolheClassifEconomica_Load(sender As Object, e As EventArgs) Handles Me.Load
        dirtyWarning.SetWarningControl(btnGuardar)
        dirtyWarning.SetControlsToHandlerWhenDirty(New Control() {Me})

    End Sub
End Class
