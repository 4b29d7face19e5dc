' Hosts the trainee list and a checkbox that switches it between SetRGPD(False) and SetRGPD(True).
' PopulateForm runs first: it fills the list, sets it to SetRGPD(False) and enables the checkbox
' only when the session's program user ID is nonzero. Unchecking passes ChangeRGPD and AfinalNao
' to MyMsg.YN. ChangeRGPD sets SetRGPD(True) and then saves one RGPD log.
Imports MilaLia.Core
Imports MilaLia.Core.Web
Imports MilaLia.Core.Web.Style
Imports System.Web.Security
Imports MembershipRolesProfiles.RGPD
Imports MembershipRolesProfiles

Public Class MenuFormandos
    Inherits UserControlBase


    Public Sub PopulateForm()

        ListaFormandos1.PopulateForm()

        ' Carregar Formandos
        ListaFormandos1.SetRGPD(False)

        Me.ckbRGPD.Enabled = (UserSession.GetFromSession().IDUtilizadorPrograma <> 0)

        Styler.ForceApply(Me)

    End Sub

    Private Sub ckbRGPD_CheckedChanged(sender As Object, e As EventArgs) Handles ckbRGPD.CheckedChanged


        ' Only unchecking needs confirmation; re-checking goes straight back to SetRGPD(False)
        ' with no log.
        If ckbRGPD.Checked = False Then
            MyMsg.YN("Tem a certeza?" + vbNewLine + "A consulta será registada.", New System.Action(AddressOf ChangeRGPD), New System.Action(AddressOf AfinalNao))

            ' Registo RGPD
        Else
            ListaFormandos1.SetRGPD(False)
        End If

    End Sub

    Private Sub AfinalNao()
        ' Restores the checkbox so it stays in step with the list, which is still on
        ' SetRGPD(False).
        ckbRGPD.Checked = True
    End Sub

    Private Sub ChangeRGPD()

        ' Carregar Formandos
        ListaFormandos1.SetRGPD(True)
        LogRGPD()
    End Sub

#Region "Criar Log RGPD"

    Private Sub LogRGPD()
        Dim objMemberShipUserLogado As MembershipUser = Membership.GetUser(UserSession.GetFromSession().IDUtilizadorPrograma)

        Dim outUtilizador = New RGPD_LOG_Entidade(UserSession.GetFromSession().NomeUtilizador, "", "", "", "", "", 10, objMemberShipUserLogado.UserName, "", 10)
        Dim EntidadeList As New List(Of RGPD_LOG_Entidade)

        ' One log entity per trainee the list returns, with name, document number and process; an
        ' empty list still saves a log with no entities.
        For Each iFormando As Dto.DadosFormandoView In ListaFormandos1.GetInfoParaLogRGPD()
            EntidadeList.Add(New RGPD_LOG_Entidade(iFormando.Nome, "", "", "", "", iFormando.NDocIdent, 10, iFormando.Processo.ToString(), "", 10))
        Next

        ' Fixed field labels recorded with every log, whatever the list shows.
        Dim CamposAlteradosList As New List(Of String)
        CamposAlteradosList.Add("Doc. Identificação")
        CamposAlteradosList.Add("Nascimento")
        CamposAlteradosList.Add("Morada")
        CamposAlteradosList.Add("Cod. Postal")
        CamposAlteradosList.Add("Telefone")
        CamposAlteradosList.Add("Escalão")
        CamposAlteradosList.Add("ASE")
        CamposAlteradosList.Add("NIB")

        Dim objRGPD_LOG As New RGPD_Log(MilaLia.Core.Web.Extensions.UI.General.GetCallerIP(Me), Now, "InovarFSE", "ListaFormandos", EntidadeList, outUtilizador, CamposAlteradosList)
        ' The log is saved through the connection string for BdItem.ProfissionalApl.
        Dim UI_Logger As RGPD_Logger = New RGPD_Logger(SQL.GetConnectionString([Shared].BdItem.ProfissionalApl))
        UI_Logger.SaveLog(objRGPD_LOG)
    End Sub

#End Region
End Class
