' A form that creates a new membership user or edits an existing one: login, password, email, full
' name and a single role. The caller opens it with PopulateForm for a new user or with
' PopulateToEdit for an existing one, and the field cUser records which case applies. The save
' button validates the input and checks that the login is not taken, then Grava sends the work to
' the create or the edit routine. Both routines end in FinalizarGravacao, which applies the chosen
' role and closes the form. If the saved user is the one logged in, it also signs that user out,
' and Guardado is raised once the click handler finishes.
Imports MilaLia.Core.Web
Imports ProjectosFSE.DAL
Imports InovarServices
Imports InovarServices.GLOBAL_
Imports MembershipRolesProfiles
Imports System.Web.Security

Public Class J_InserirUtilizador
    Inherits FormBase

    'Custom Events
    Public Event Guardado()

    Dim dirtyWarning As New WarningOnDirty
    ''' <summary>
    ''' Set to True by PopulateToEdit and reset to False by PopulateForm; the save path decides new
    ''' versus edit from cUser instead.
    ''' </summary>
    Dim _Edita = False
    ''' <summary>
    ''' Stays Nothing for a new user until CreateUser returns; when it is not Nothing, Grava takes
    ''' the edit path.
    ''' </summary>
    Dim cUser As MembershipUser

#Region "Methods"

    Public Sub PopulateForm()
        MilaLia.Core.Web.Style.Styler.ForceApply(Me)

        ' The dirty-tracking warning is switched off while the template is stored and the role
        ' list is filled, and switched back on afterwards.
        dirtyWarning.SetWarningsToEnableTo(False)

        dirtyWarning.SetOriginalWarningControlTemplate()
        PreenchePerfis()
        _Edita = False
        dirtyWarning.SetWarningsToEnableTo(True)

    End Sub

    Public Sub PopulateToEdit(ByVal c As MembershipUser)

        _Edita = True : cUser = c
        PreenchePerfis()

        txtEmail.Text = c.Email
        txtLogIn.Text = c.UserName
        ' Eight spaces make the box look filled without showing a password. GravarEditUtilizador
        ' skips the password change when the text is exactly this value, and Trim turns it into ""
        ' so the strength check at save is skipped too.
        txtPassword.Text = "        "

        txtUtilizador.Text = GalmelioMembership.GetFullUserName(CType((c.ProviderUserKey), Integer))

        Dim perfisUtilizador As String() = Roles.GetRolesForUser(c.UserName)
        ' Only the first role is shown, because the form handles a single role per user.
        If Not perfisUtilizador Is Nothing AndAlso perfisUtilizador.Any Then
            cmbPerfis.SelectedValue = perfisUtilizador.First
        End If

        'Desabilita os objetos caso não seja o administrador
        cmbPerfis.Enabled = False : txtUtilizador.Enabled = False
        If UserSession.GetFromSession.TipoUtilizadorProgramaAdministrador Then cmbPerfis.Enabled = True : txtUtilizador.Enabled = True

        Dim bllUsers As New UtilizadoresService
        ' A user the service reports as not deletable keeps the role combo locked, even when an
        ' administrator re-enabled it above.
        If Not bllUsers.VerificaSeUtilizadorPodeSerApagado(CInt(c.ProviderUserKey)) Then
            cmbPerfis.Enabled = False
        End If

        ' With any other membership provider, login and password cannot be edited here, and
        ' btnGuardar_Click skips the checks for them.
        If Not GalmelioMembership.IsProviderGalmelio() Then
            txtLogIn.Enabled = False : txtPassword.Enabled = False
        End If
    End Sub

    Private Sub PreenchePerfis()
        Dim ListPerfis As String() = Roles.GetAllRoles()

        Dim DTperfis As New System.Data.DataTable
        DTperfis.Columns.Add("Key", GetType(String))
        DTperfis.Columns.Add("Value", GetType(String))

        ' Each role name fills both the Key and Value columns, so the displayed text and the
        ' selected value are the same string.
        For Each ureg In ListPerfis
            DTperfis.Rows.Add(ureg, ureg)
        Next

        cmbPerfis.DisplayMember = "Value"
        cmbPerfis.ValueMember = "Key"
        cmbPerfis.DataSource = DTperfis
        ' The combo starts with nothing selected, so the required-role check in btnGuardar_Click
        ' fails until the user picks one.
        cmbPerfis.SelectedIndex = -1
    End Sub

#End Region

#Region "Events"

    Private Sub btnGuardar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGuardar.Click
        Dim Erro = ""

        If txtUtilizador.Text = "" Then Erro = "Não preencheu o nome utilizador!" & vbNewLine
        If txtEmail.Text = "" Then Erro += "Não preencheu o email!" & vbNewLine
        If cmbPerfis.SelectedValue Is Nothing Then Erro += "Não escolheu um perfil para este utilizador!" & vbNewLine

        If GalmelioMembership.IsProviderGalmelio() Then
            If txtLogIn.Text = "" Then Erro += "Não preencheu o LogIn!" & vbNewLine
            If txtPassword.Text.Trim = "" And cUser Is Nothing Then Erro += "Não preencheu a password!" & vbNewLine
        End If

        ' All missing-field messages are collected first and shown together in one warning.
        If Erro <> "" Then MyMsg.W(Erro) : Exit Sub

        If txtPassword.Text.Trim <> "" Then
            Dim result = InovarServices.PasswordService.ValidatePassword(txtPassword.Text.Trim)
            If result.ErrorList.Any Then
                MyMsg.ProgressErrors(result.GetErrorsToString) : Exit Sub
            End If
        End If

        Dim oriUserID As Integer = 0
        If cUser IsNot Nothing Then oriUserID = CInt(cUser.ProviderUserKey)
        Dim newUser As MembershipUser = GalmelioMembership.GetUser(txtLogIn.Text)

        ' The login is accepted if no user has it, or if it belongs to the user being edited.
        ' Example: when editing user 7 with an unchanged login, GetUser returns key 7, which
        ' equals oriUserID, so the save goes ahead. When creating, oriUserID is 0, so any existing
        ' user with that login gives "LogIn já utilizado!".
        If newUser Is Nothing OrElse (newUser.ProviderUserKey = oriUserID AndAlso newUser.ProviderUserKey <> 0) Then
            Grava()
        Else
            MyMsg.W("LogIn já utilizado!") : Exit Sub
        End If

        Me.Close() : Me.Dispose()
        RaiseEvent Guardado()
    End Sub

    Private Sub Grava()

        If cUser Is Nothing Then
            GravarNewUtilizador()
        Else
            GravarEditUtilizador()
        End If

    End Sub

    Private Sub GravarNewUtilizador()

        cUser = GalmelioMembership.CreateUser(Trim(txtLogIn.Text), txtPassword.Text.Trim, txtEmail.Text)

        Call RefreshRoles(True)

        'Guarda o nome do utilizador
        Dim B As New UtilizadorService
        B.SetNameUser(CInt(cUser.ProviderUserKey), txtUtilizador.Text.Trim, UserSession.GetFromSession.NomeUtilizador, MilaLia.Core.Web.Extensions.UI.General.GetCallerIP(Me))

        Call FinalizarGravacao()
    End Sub

    Private Sub GravarEditUtilizador()
        Dim connstring As String = System.Configuration.ConfigurationManager.AppSettings("ConexaoUtilizadores")

        Dim nomeUtilizador As String = UserSession.GetFromSession.NomeUtilizador
        Dim Log As New InovarServices.EnsinoBasico.LogService(nomeUtilizador, MilaLia.Core.Web.Extensions.UI.General.GetCallerIP(Me))

        Dim BU As New UtilizadorService
        Dim newUser = txtLogIn.Text.Trim

        ' The login is changed only when it differs from the current one, and ValidateUser is used
        ' to refuse a new login that equals the user's current password.
        If cUser.UserName <> newUser Then
            Dim pass As String = newUser
            If System.Web.Security.Membership.ValidateUser(cUser.UserName, pass) Then
                MyMsg.W("O login não pode ser igual à password.", "ERRO")
                Exit Sub
            Else
                'Altera login
                Dim ua As MembershipRolesProfiles.UserAdministration = New MembershipRolesProfiles.UserAdministration(connstring, System.Web.Security.Membership.ApplicationName, 1)
                ua.ChangeLogin(cUser.UserName, pass)
                ' The user is read again under the new login, so the password change and
                ' SetNameUser below act on the renamed account.
                cUser = System.Web.Security.Membership.GetUser(pass)
            End If
        End If

        If txtPassword.Text <> "        " AndAlso txtPassword.Text.Trim <> "" Then
            'Altera Password
            Dim uaPass As MembershipRolesProfiles.UserAdministration = New MembershipRolesProfiles.UserAdministration(connstring, System.Web.Security.Membership.ApplicationName, 1)
            uaPass.ChangePassword(cUser.UserName, txtPassword.Text.Trim)
        End If

        'Guarda o nome do utilizador
        BU.SetNameUser(CInt(cUser.ProviderUserKey), txtUtilizador.Text.Trim, nomeUtilizador, MilaLia.Core.Web.Extensions.UI.General.GetCallerIP(Me))

        Call FinalizarGravacao()
    End Sub

    Private Sub FinalizarGravacao()

        ' Stops with an error if no user object is held, so no role or sign-out work runs.
        If cUser Is Nothing Then
            MyMsg.W("Não foi possível gravar os dados do utilizador.", "Erro")
            Exit Sub
        End If

        ' Both the create and edit paths re-apply the role here, removing the user's current roles
        ' and adding the selected one.
        RefreshRoles(False)

        Me.Close()
        Me.Dispose()

        'Caso se altere o perfil do próprio, terá que obrigar a que o utilizador saia do sistema
        Dim nomeUtilizador As String = UserSession.GetFromSession.NomeUtilizador
        If nomeUtilizador = cUser.UserName Then
            ' Cache entries keyed by the user name and by the session ID are removed before forms
            ' sign-out and session teardown.
            System.Web.HttpContext.Current.Cache.Remove(cUser.UserName)
            System.Web.HttpContext.Current.Cache.Remove(Me.Session.SessionID)
            Session.IsLoggedOn = False
            System.Web.Security.FormsAuthentication.SignOut()
            ' Clear the event subscription references.
            MilaLia.Core.Bus.WeakReferenceBus.Instance().ClearFor(Me.SessionId)
            System.Web.HttpContext.Current.Session.Contents.RemoveAll()
            System.Web.HttpContext.Current.Session.Contents.Abandon()
            System.Web.HttpContext.Current.Session.Clear()
            System.Web.HttpContext.Current.Session.Abandon()
            ' The logged-off flag is written after the session is abandoned, so the request that
            ' follows can see the user was logged off.
            System.Web.HttpContext.Current.Session.Item("MyUserLoggedOff") = True
        End If
    End Sub

    Private Sub RefreshRoles(ByVal isnew As Boolean)

        Dim userName As String = cUser.UserName
        ' Reads the item's display text, which equals the role name because both table columns
        ' hold the same value.
        Dim perfil As String = cmbPerfis.GetItemText(cmbPerfis.SelectedItem)

        ' For an existing user, every current role is removed first, so the user ends with exactly
        ' the selected role.
        If Not isnew Then
            'Apaga perfis atuais do utilizador
            Dim userroltes As String() = Roles.GetRolesForUser(userName)
            If userroltes.Any Then
                Roles.RemoveUserFromRoles(userName, userroltes)
            End If
        End If

        Roles.AddUserToRole(userName, perfil)
    End Sub

    Private Sub J_InserirUtilizador_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The save button is the control that shows the warning, and the whole form is watched for
        ' changes.
        dirtyWarning.SetWarningControl(btnGuardar)
        dirtyWarning.SetControlsToHandlerWhenDirty(New Gizmox.WebGUI.Forms.Control() {Me})
    End Sub

#End Region

End Class
