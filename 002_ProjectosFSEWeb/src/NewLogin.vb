Imports Gizmox.WebGUI.Common
Imports Gizmox.WebGUI.Forms
Imports MilaLia.Core.Ext
Imports MilaLia.Core.Web.Extensions
Imports MilaLia.Core.Web.Extensions.UI
Imports MilaLia.Recaptcha.WebGui
Imports ProjectosFSE.DAL
Public Class NewLogin
    Inherits Gizmox.WebGUI.Forms.Authentication.LogonForm
    Dim ServicoActualizacoes As New ActualizacoesService()
    Private ListaErrosActualizacao As New List(Of String)
    Private _JaClicoubtnOk = False

    Private Sub frmLogin_Load(sender As Object, e As EventArgs) Handles Me.Load
        PersonalizaLayoutLogin()

        LblNomeEscola.Text = ApplicationHelper.GetFromApplication.NomeEscola

        ' preenche painel inferior

        VisualizarLoginDefault1.PopulateForm()
        ' The label reads as "Major.minor rRevision (BD: database version)"; for example, Major 3
        ' and Revision 12 give "3.<minor> r12 (BD: <version>)", with the minor part formatted by
        ' Utils.DaMinorVersion.
        LblVersao.Text = My.Application.Info.Version.Major & "." & Utils.DaMinorVersion(My.Application.Info.Version.Minor) & " r" & My.Application.Info.Version.Revision & " (BD: " & Utils.DaVersaoBaseDados(WS.Servicos.ConstantesInovar.AplicacoesEnum.FSE) & ")"
        txtLogin.Focus()

        ' When the query carries an "inovar" argument, the token extracted from it fills both the
        ' login and password boxes, and the form submits itself through the same click path a user
        ' would take.
        If Context.Arguments("inovar") <> "" Then
            Dim userArgument = InovarLoginManager.GetTokenFromQueryArgs({Context.Arguments("inovar")}.ToArray())
            txtLogin.Text = userArgument
            txtSenha.Text = userArgument
            cmdOK.PerformClick()
        End If
    End Sub

    Private Sub PersonalizaLayoutLogin()
        pb_imagemlogin.Image = MyResources.GetImage(MyResourcesImages.AberturaInovar)
        pb_tituloaplicacao.Image = MyResources.GetImage(MyResourcesImages.tituloAplicacao)

        cmdOK.Image = MyResources.GetIcon(MyResourcesIcons.BotaoEntrada)
        cmdOK.BackgroundImageLayout = ImageLayout.Stretch
        cmdOK.FlatAppearance.BorderSize = 0
        cmdOK.FlatAppearance.MouseOverBackColor = Color.Black
    End Sub

    ''' <summary>
    ''' Pressing Enter in the password box goes through the OK button, so both entry routes reach
    ''' TryLogin the same way.
    ''' </summary>
    Private Sub txtSenha_EnterKeyDown(objSender As Object, objArgs As KeyEventArgs) Handles txtSenha.EnterKeyDown
        cmdOK.PerformClick()
    End Sub

    Private Sub cmdOK_Click(sender As Object, e As EventArgs) Handles cmdOK.Click
        ' The login attempt runs as the TryLogin callback handed to LogInManager together with the
        ' typed login.
        Dim gestorEntrada As New LogInManager(txtLogin.Text, Sub() TryLogin(txtLogin.Text, txtSenha.Text))
    End Sub

    ''' <summary>
    ''' A blank user name or password fails here before any membership lookup, which sends the
    ''' attempt to the Inovar branch of TryLogin.
    ''' </summary>
    Private Function ValidUser(userName As String, password As String) As Boolean
        If String.IsNullOrWhiteSpace(userName) OrElse String.IsNullOrWhiteSpace(password) Then
            Return False
        End If

        Return GalmelioMembership.ValidateUser(userName, password)
    End Function

    ''' <summary>
    ''' Local credentials are tried first; only if GalmelioMembership rejects them is the user name,
    ''' without the password, checked through InovarLoginManager.
    ''' </summary>
    Private Sub TryLogin(user As String, pass As String)
        If ValidUser(user, pass) Then
            Dim loginOK As Boolean

            loginOK = LogonWebUser(user, pass)

            If loginOK Then

                ' This name was stored in session by LogonWebUser(login), which LogonWebUser(user,
                ' pass) calls only when it succeeds, so it must run first.
                Dim userName = CStr(System.Web.HttpContext.Current.Session("MyUserName")) 'PEGAR NO LOGIN
                Dim userRolesForLoginNaEscola = System.Web.Security.Roles.GetRolesForUser(userName)

                Vars.Variaveis.PreencheDadosUtilizador(userRolesForLoginNaEscola, userName, False)

                Dim us = UserSession.GetFromSession()
                ' The entry record's id is kept in the session object and saved back, so later
                ' code can reach it through UserSession.
                Dim idAcesso = New GestaoAcessosFSE().GravaRegistoEntradaUtilizador(us.IDUtilizadorPrograma, us.TipoTipoUtilizadorPrograma, General.GetCallerIP(Me))
                us.IDControloDeAcesso = idAcesso
                us.SetToSession()
            End If
        Else
            Dim status = InovarLoginManager.Validate(
                user,
                MilaLia.Core.Shared.AppItem.FSE,
                Utils.GetBaseURL(),
                Utils.DaNomeEscola())
            ' A valid Inovar login is marked as both administrator and Inovar user before the web
            ' logon under the name that Inovar returned.
            If status.Valid Then
                Dim sess = UserSession.GetFromSession()
                sess.NomeUtilizador = status.UserName
                sess.TipoUtilizadorProgramaAdministrador = True
                sess.TipoUtilizadorProgramaInovar = True
                sess.SetToSession()
                LogonWebUser(status.UserName)
            Else ' Invalid
                ' Here the web logon uses the typed user, while the session name comes from
                ' Inovar; only the administrator flag is set, not the Inovar flag.
                If status.UserInovar Then
                    LogonWebUser(user)

                    Dim sess = UserSession.GetFromSession()
                    sess.NomeUtilizador = status.UserName
                    sess.TipoUtilizadorProgramaAdministrador = True
                    sess.SetToSession()
                Else
                    LoginNaoValido()
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' The standard membership provider must also accept the credentials, and the user needs at
    ''' least one role. Otherwise the result is False and the invalid-login message has already been
    ''' shown.
    ''' </summary>
    Private Function LogonWebUser(userName As String, password As String) As Boolean
        Dim valido As Boolean

        If System.Web.Security.Membership.ValidateUser(userName, password) Then
            Dim user As System.Web.Security.MembershipUser = System.Web.Security.Membership.GetUser(userName, False)

            Dim userRoles As String() = System.Web.Security.Roles.GetRolesForUser(userName)

            If userRoles.Length <> 0 Then
                LogonWebUser(userName)

                valido = True
            Else
                ' Correct credentials with no roles are still recorded as a success for the
                ' recaptcha counter, yet the login is refused.
                MilaLia.Recaptcha.Validation.LogInManager.RegisterLoginSuccess(userName)
                LoginNaoValido()
            End If
        Else
            MilaLia.Recaptcha.Validation.LogInManager.RegisterLoginFailure(userName)
            LoginNaoValido()
        End If
        Return valido
    End Function

    ''' <summary>
    ''' Marks both the WebGUI session and the ASP.NET session as logged on and issues a
    ''' non-persistent forms-authentication cookie.
    ''' </summary>
    Private Sub LogonWebUser(login As String)
        Me.Session.IsLoggedOn = True

        System.Web.HttpContext.Current.Session("MyUserName") = login
        System.Web.HttpContext.Current.Session("MyUserLoggedOff") = False
        System.Web.Security.FormsAuthentication.SetAuthCookie(login, False)
        MilaLia.Recaptcha.Validation.LogInManager.RegisterLoginSuccess(login)

    End Sub

    ''' <summary>
    ''' Clears only the password and returns focus to the login box, so the user name stays for
    ''' another try.
    ''' </summary>
    Private Sub LoginNaoValido()
        MyMsg.W("Login/Senha inválidos!")
        txtLogin.Focus()
        txtSenha.Text = ""
        _JaClicoubtnOk = False
    End Sub

End Class
