''' <summary>
''' Styles the form, fills the configuration panel and shows tabAU only to program administrators;
''' after that, each tab selection repopulates that tab's panels.
''' </summary>
Public Class MenuDiversos
    Public Sub PopulateForm()
        MilaLia.Core.Web.Style.Styler.ForceApply(Me)
        Configuracoes1.PopulateForm()

        If Not UserSession.GetFromSession.TipoUtilizadorProgramaAdministrador Then
            tabAU.Hide()
        Else
            tabAU.Show()
        End If

    End Sub
    Private Sub TabControl1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles TabControl1.SelectedIndexChanged
        ' Panels reload on every selection, not only on the first, so each visit shows fresh data.
        If TabControl1.SelectedTab Is tabConfig Then Configuracoes1.PopulateForm()
        If TabControl1.SelectedTab Is tabUtilizadores Then
            Utilizadores.PopulateForm()
            MenuControloAcessos1.PopulateForm()
        End If

        ' Only TabPage1 calls Populate rather than PopulateForm.
        If TabControl1.SelectedTab Is TabPage1 Then MenuConfigExportacoes1.Populate()

    End Sub
End Class
