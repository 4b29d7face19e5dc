' Manages membership users through a grid that shows each user's display name and comma-joined
' roles. Administrators get the full user list, while other users see only their own row. Each
' row's Tag keeps its MembershipUser, which editing and removal read back from the current row.
' Adding or editing opens J_InserirUtilizador, and its Guardado event calls PopulateForm again to
' reload the grid.
Imports System.Web.Security
Imports Gizmox.WebGUI.Forms
Imports MilaLia.Core.Web.Style
Imports ProjectosFSE.DAL

Public Class Utilizadores
	Inherits MilaLia.Core.Web.UserControlBase


	''' <summary>
	''' When True, double-clicking a row opens no editor.
	''' </summary>
	Private _TemProfissional As Boolean

	Public Sub PopulateForm()
		Styler.ForceApply(Me)

		Me.ckbTodos.Visible = UserSession.GetFromSession.TipoUtilizadorProgramaAdministrador
		Me.CmdRemoverUtilizador.Visible = UserSession.GetFromSession.TipoUtilizadorProgramaAdministrador
		Me.CmdAdicionarUtilizador.Visible = UserSession.GetFromSession.TipoUtilizadorProgramaAdministrador

		If ckbTodos.Checked Then
			FillAllUtilizadores()
		Else
			FillDGUtilizadores()
		End If

		' Runs after the admin visibility lines, so with a non-Galmelio provider add and remove
		' stay hidden even for administrators.
		If Not GalmelioMembership.IsProviderGalmelio() Then
			CmdRemoverUtilizador.Visible = False
			CmdAdicionarUtilizador.Visible = False
		End If

	End Sub

	Private Sub FillDGUtilizadores()
		' Administrators always get the full list, so for them the checkbox only switches the role
		' filter in FillAllUtilizadores.
		If UserSession.GetFromSession.TipoUtilizadorProgramaAdministrador Then
			FillAllUtilizadores()
			Exit Sub
		End If

		DGUtilizadores.Clear()

		Dim user As MembershipUser = GalmelioMembership.GetUser(UserSession.GetFromSession().IDUtilizadorPrograma)
		Dim roles As String = String.Join(", ", System.Web.Security.Roles.GetRolesForUser(user.UserName))

		Dim nome As String = GalmelioMembership.GetFullUserName(CInt(user.ProviderUserKey))
		' Falls back to the login name when no full name is stored.
		nome = If(String.IsNullOrEmpty(nome), user.UserName, nome)

		DGUtilizadores.Rows.Add(nome, roles)

		' The stored user is read back by apagarUtilizador and by the double-click editor.
		DGUtilizadores.LastRow().Tag = user

	End Sub

	Public Sub CmdAdicionarUtilizador_Click(sender As Object, e As System.EventArgs) Handles CmdAdicionarUtilizador.Click
		Dim NF = New J_InserirUtilizador()

		NF.PopulateForm()

		' Reloads the grid once the new user has been saved.
		AddHandler NF.Guardado, New J_InserirUtilizador.GuardadoEventHandler(AddressOf Me.PopulateForm)
		NF.ShowDialog()
	End Sub

	Public Sub CmdRemoverUtilizador_Click(sender As Object, e As System.EventArgs) Handles CmdRemoverUtilizador.Click
		If DGUtilizadores.CurrentRow Is Nothing Then
			MyMsg.W("Tem que selecionar um utilizador!")
			Exit Sub
		End If

		' Deletion runs only from the confirmation callback.
		MyMsg.YN("Deseja apagar o utilizador selecionado?", AddressOf apagarUtilizador)
	End Sub

	Private Sub apagarUtilizador()
		Dim utilizadoresService = New UtilizadoresService

		Dim currentRow As DataGridViewRow = DGUtilizadores.CurrentRow
		' Goes through the default Membership provider, and the row is removed only when the
		' deletion succeeds.
		If Membership.DeleteUser(CType(currentRow.Tag, MembershipUser).UserName) Then
			DGUtilizadores.Rows.Remove(currentRow)
		Else
			MyMsg.W("Não pode apagar este utilizador!")
		End If

	End Sub

	Private Sub DGUtilizadores_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGUtilizadores.CellDoubleClick
		If _TemProfissional Then Exit Sub
		If DGUtilizadores.CurrentRow Is Nothing Then Exit Sub

		Dim user As MembershipUser = CType(DGUtilizadores.CurrentRow.Tag, MembershipUser)

		Dim NF = New J_InserirUtilizador()
		NF.PopulateToEdit(user)

		AddHandler NF.Guardado, New J_InserirUtilizador.GuardadoEventHandler(AddressOf PopulateForm)
		NF.ShowDialog()
	End Sub

	Private Sub ckbTodos_CheckedChanged(sender As Object, e As EventArgs) Handles ckbTodos.CheckedChanged
		If ckbTodos.Checked Then
			FillAllUtilizadores()
		Else
			FillDGUtilizadores()
		End If
	End Sub

	Private Sub FillAllUtilizadores()

		DGUtilizadores.Clear()

		For Each user As MembershipUser In GalmelioMembership.GetAllUsers()

			Dim roles As String = String.Join(", ", System.Web.Security.Roles.GetRolesForUser(user.UserName))
			' With the checkbox cleared, users with no roles are skipped; a user with roles
			' "Admin" and "Gestor" shows "Admin, Gestor".
			If Not ckbTodos.Checked And String.IsNullOrEmpty(roles) Then Continue For

			Dim nome As String = GalmelioMembership.GetFullUserName(CInt(user.ProviderUserKey))
			DGUtilizadores.Rows.Add(If(String.IsNullOrEmpty(nome), user.UserName, nome), roles)

			DGUtilizadores.LastRow().Tag = user

		Next

	End Sub

End Class
