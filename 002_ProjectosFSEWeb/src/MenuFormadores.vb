' Shows a trainer list whose RGPD state starts at False, and switches it to True only after the
' operator confirms, recording each such consultation in the RGPD log. Unticking ckbRGPD asks a
' yes/no question: yes runs ChangeRGPD, which switches the list and then calls LogRGPD, and no
' runs AfinalNao, which ticks the box again. Importing opens a dialog that calls PopulateForm back
' through its myRefresh event, and the Excel button exports the list's current data table.
Imports Gizmox.WebGUI.Forms
Imports System.Collections.Generic
Imports MembershipRolesProfiles.RGPD
Imports MilaLia.Core.Web.Extensions
Imports Gizmox.WebGUI.Common
Imports ProjectosFSE.Dto
Imports ProjectosFSE.Dal


Public Class MenuFormadores
    Inherits MilaLia.Core.Web.UserControlBase

    Public Sub PopulateForm()
        ListaFormadores1.PopulateForm()
        ' PopulateForm always puts the list back to False, so a refresh after an import drops any
        ' earlier consultation.
        ListaFormadores1.SetRGPD(False)
        MilaLia.Core.Web.Style.Styler.ForceApply(Me)
    End Sub


    Private Sub ckbRGPD_CheckedChanged(sender As Object, e As EventArgs) Handles ckbRGPD.CheckedChanged
        If Not Me.ckbRGPD.Checked Then
            MyMsg.YN("Tem a certeza?" & vbCrLf & "A consulta será registada.", AddressOf ChangeRGPD, AddressOf AfinalNao)
        Else
            ListaFormadores1.SetRGPD(False)
        End If
    End Sub

    Private Sub AfinalNao()
        ' Ticking the box again raises CheckedChanged, whose checked branch keeps the list at
        ' False.
        ckbRGPD.Checked = True
    End Sub

    Private Sub ChangeRGPD()
        ListaFormadores1.SetRGPD(True)
        LogRGPD()
    End Sub

    Private Sub LogRGPD()
        ' The operator's name comes from the membership user found by the session's program user
        ' id, and is left empty when no such user is found.
        Dim user As System.Web.Security.MembershipUser = System.Web.Security.Membership.GetUser(UserSession.GetFromSession.IDUtilizadorPrograma)

        '-------------------------------------------------
        'guardar dados alterados em log
        '-------------------------------------------------
        Dim EntidadeOper As RGPD_LOG_Entidade = New RGPD_LOG_Entidade(
                    UserSession.GetFromSession.NomeUtilizador, "", "", "", "", "", 10,
                    If(user IsNot Nothing, user.UserName, ""), "", 10)

        Dim ListaEnt As List(Of RGPD_LOG_Entidade) = New List(Of RGPD_LOG_Entidade)
        ' One log entity is built per trainer returned by GetInfoParaLogRGPD, carrying the name,
        ' NIF, identification document and process number.
        For Each formador As FormadorView In ListaFormadores1.GetInfoParaLogRGPD
            ListaEnt.Add(New RGPD_LOG_Entidade(
                    formador.Nome, formador.Nif, "", "", "", formador.NumeroDocIdentificacao, 10,
                    formador.Processo.ToString, "", 10))
        Next
        ' These are the names of the eight fields recorded as consulted, and they are stored with
        ' the log.
        Dim listaNomesCamposAlterados As New List(Of String)
        listaNomesCamposAlterados.Add("Doc. Identificação")
        listaNomesCamposAlterados.Add("NIF")
        listaNomesCamposAlterados.Add("Numero CAP")
        listaNomesCamposAlterados.Add("Morada")
        listaNomesCamposAlterados.Add("Cod. Postal")
        listaNomesCamposAlterados.Add("Telefone")
        listaNomesCamposAlterados.Add("Telemovel")
        listaNomesCamposAlterados.Add("Email")

        ' The log bundles the caller IP, the current time, the trainer entities, the operator
        ' entity and the field names, and is saved to the SisConRGPD connection.
        Dim EntidadeLog As RGPD_Log = New RGPD_Log(MilaLia.Core.Web.Extensions.UI.General.GetCallerIP(Me), Now, "DrateVan", "ListaFormadores", ListaEnt, EntidadeOper, listaNomesCamposAlterados)
        Dim guardarLOG As RGPD_Logger = New RGPD_Logger(MilaLia.Core.SQL.GetConnectionString(MilaLia.Core.Shared.BdItem.SisConRGPD))
        guardarLOG.SaveLog(EntidadeLog)
    End Sub

    Private Sub CmdImportar_Click(sender As Object, e As EventArgs) Handles CmdImportar.Click
        Dim frmActualizacao As JActualizacaoDados = New JActualizacaoDados
        AddHandler frmActualizacao.myRefresh, AddressOf PopulateForm
        frmActualizacao.ShowDialog()
    End Sub

    Private Sub btExcel_Click(sender As Object, e As EventArgs) Handles btExcel.Click
        Dim DT As DataTable = ListaFormadores1.GetDataTable

        ' Earlier hidden JPrint controls are removed and disposed so repeated exports don't pile
        ' up. ToList copies them first because the Controls collection changes inside the loop.
        For Each anterior In Me.Controls.OfType(Of JPrint)().ToList()
            Me.Controls.Remove(anterior)
            anterior.Dispose()
        Next
        Dim impressao As JPrint = New JPrint() With {.Visible = False}
        Me.Controls.Add(impressao)
        impressao.Print(DT.ExportToExcel, "formadores.xls", MilaLia.Core.Shared.DownloadContentType.Excel2)

    End Sub

End Class
