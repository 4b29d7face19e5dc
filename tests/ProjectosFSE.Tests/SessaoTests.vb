Imports System.IO
Imports Xunit
Imports MilaLia.Core.Bus
Imports ProjectosFSE.DAL
Imports ProjectosFSE.Web
Imports ProjectosFSE.Web.Message
Imports WF = System.Windows.Forms

''' <summary>
''' The session: logging in and out, the manual, and the measure and project chosen in the header.
''' </summary>
Public Class SessaoTests

    ''' <summary>
    ''' Logs in as the admin user and checks the session fields and the access record written at
    ''' login. The record has an entry time but no exit time, since no logout happened.
    ''' </summary>
    <Fact>
    Public Sub OAdministradorEntraComOsSeusDadosNaSessaoEORegistoDeAcesso()
        Dim inicial = Entra("admin", "admin123!")

        Assert.True(inicial.Visible)
        Dim sessao = UserSession.GetFromSession()
        ' CObj boxes the integer ID so it can share one Object array with the strings, and the
        ' arrays are then compared element by element.
        Assert.Equal({1, "admin", "Supervisor"}, {CObj(sessao.IDUtilizadorPrograma), sessao.NomeUtilizador, sessao.TipoTipoUtilizadorPrograma})
        Assert.True(sessao.TipoUtilizadorProgramaAdministrador)
        ' Loads the access record by the ID kept in the session, tying the session to the row
        ' written at login.
        Dim acesso = New ControloAcessosFSE(sessao.IDControloDeAcesso)
        Assert.Equal({1, "Supervisor"}, {CObj(acesso.Fk_Utilizador), acesso.TipoUtilizador})
        Assert.True(acesso.DataEntradaHasValue)
        Assert.False(acesso.DataSaidaHasValue)
        Ambiente.FechaJanelas()
    End Sub

    <Fact>
    Public Sub CamposVaziosSenhaErradaEUtilizadorSemPerfilSaoRecusados()
        ' An empty login and password get the same warning as a wrong password. Mensagem also
        ' closes the warning, so the next attempt's warning is the only one open.
        Dim janela = Ambiente.Entra("", "")
        Assert.Equal("Login/Senha inválidos!", Mensagem())

        Tenta(janela, "admin", "errada")
        Assert.Equal("Login/Senha inválidos!", Mensagem())
        ' Refused logins write no access record, so the collection is still empty after both
        ' failures.
        Assert.Empty(New ControloAcessosFSECollection().Load())

        ' A user of the users database without a profile of the program.
        ProjectosFSE.GalmelioMembership.CreateUser("semperfil", "semPerfil1", "semperfil@escola.example")
        ' The password is right for the membership store, yet the login is refused because the
        ' program has no profile for that user.
        Tenta(janela, "semperfil", "semPerfil1")
        Assert.Equal("Login/Senha inválidos!", Mensagem())

        ' None of the three attempts leaves the host session logged on.
        Assert.False(Gizmox.WebGUI.Forms.Host.Session.IsLoggedOn)
        Ambiente.FechaJanelas()
    End Sub

    <Fact>
    Public Sub OArgumentoDeEntradaDoSuporteERecusado()
        Dim janela = ArranqueComTokenRecusado()
        Dim aviso As String = Nothing, recusado, recebeEntrada As Boolean
        ' As at the program's start, the login window runs in the message loop, which ends when the
        ' window closes: when the main window replaces it, or else here. The window system drops the
        ' clicks and keys of a disabled window.
        Dim entra As EventHandler =
            Sub()
                ' The handler removes itself first so it runs only once, on the first idle after
                ' the login window enters the loop.
                RemoveHandler WF.Application.Idle, entra
                Try
                    aviso = Mensagem()
                    recusado = Not Gizmox.WebGUI.Forms.Host.Session.IsLoggedOn
                    ' Asks the window system, through a non-public XplatUI method, whether the
                    ' login window is enabled. If it were disabled, the following attempt's input
                    ' would be dropped.
                    recebeEntrada = CBool(GetType(WF.Control).Assembly.GetType("System.Windows.Forms.XplatUI").GetMethod("IsEnabled", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Static).Invoke(Nothing, {janela.Handle}))
                    ' After the refused token, typing valid credentials must still work. On
                    ' success the main window replaces the login window and the loop ends.
                    Tenta(janela, "admin", "admin123!")
                Finally
                    ' If the login failed, closing the window here ends Application.Run so the
                    ' test does not wait forever.
                    If Not Gizmox.WebGUI.Forms.Host.Session.IsLoggedOn Then janela.Close()
                End Try
            End Sub
        AddHandler WF.Application.Idle, entra
        WF.Application.Run(janela)

        Assert.Equal("Login/Senha inválidos!", aviso)
        ' Both must hold: the start argument was refused, and the window still took input.
        Assert.True(recusado And recebeEntrada)
        ' Exactly one main window shows that the typed login went through after the refusal.
        Assert.Single(Ambiente.Janelas(Of Inicial)())
        Ambiente.FechaJanelas()
    End Sub

    <Fact>
    Public Sub DepoisDoArranqueDoSuporteCadaSaidaDeixaSoOLogin()
        ' Each new login window asks with the start's token while it loads and is refused, which
        ' disables the other windows, the main window that is leaving included.
        Dim janela = ArranqueComTokenRecusado()
        janela.Show()
        ' Two rounds of login and logout. Each round first closes the refusal warning raised by
        ' the login window in front.
        For i = 1 To 2
            Mensagem()
            Tenta(janela, "admin", "admin123!")
            ' The idle event lets the login window hand over to the main window before LblSair is
            ' looked up.
            WF.Application.RaiseIdle(EventArgs.Empty)
            Clica(Acha(Of WF.Label)(Ambiente.Janelas(Of Inicial)().Single(), "LblSair"))
            WF.Application.RaiseIdle(EventArgs.Empty)
            ' The logout leaves a new login window, and the next round uses it.
            janela = Ambiente.Janelas(Of NewLogin)().Single()
        Next

        ' After the second logout the new login window has again raised the refusal. Once that
        ' warning is closed, the login window is the only form left.
        Assert.Equal("Login/Senha inválidos!", Mensagem())
        Assert.Equal({janela}, Ambiente.Janelas(Of WF.Form)())
        Ambiente.FechaJanelas()
    End Sub

    <Fact>
    Public Sub OsPerfisDaoOTipoDeUtilizadorSemGuardarOsDeOutraEntrada()
        Ambiente.NovoArranque()
        ' The first call gives both the administrator and the administrative-staff flags. The type
        ' text joins both profile names with a slash.
        Vars.Variaveis.PreencheDadosUtilizador({"supervisor", "PessoalAdministrativo"}, "utilizador", False)
        Dim sessao = UserSession.GetFromSession()
        Assert.Equal({2, "utilizador", "Supervisor/PESSOALADMINISTRATIVO"}, {CObj(sessao.IDUtilizadorPrograma), sessao.NomeUtilizador, sessao.TipoTipoUtilizadorPrograma})
        Assert.True(sessao.TipoUtilizadorProgramaAdministrador And sessao.TipoUtilizadorProgramaPessoalAdministrativo)

        ' With a profile that matches neither flag, both flags must be cleared rather than kept
        ' from the earlier call.
        Vars.Variaveis.PreencheDadosUtilizador({"Outro"}, "utilizador", True)
        sessao = UserSession.GetFromSession()
        Assert.False(sessao.TipoUtilizadorProgramaAdministrador Or sessao.TipoUtilizadorProgramaPessoalAdministrativo)
    End Sub

    <Fact>
    Public Sub SairGravaASaidaLimpaASessaoEVoltaAoLogin()
        Dim inicial = Entra("admin", "admin123!")
        ' The access ID is read before logout, because the logout clears the session.
        Dim idAcesso = UserSession.GetFromSession().IDControloDeAcesso

        Clica(Acha(Of WF.Label)(inicial, "LblSair"))
        ' The idle event lets the logout finish swapping the main window for a login window.
        WF.Application.RaiseIdle(EventArgs.Empty)

        ' The same access record now has its exit time.
        Assert.True(New ControloAcessosFSE(idAcesso).DataSaidaHasValue)
        Assert.Null(UserSession.GetFromSession().NomeUtilizador)
        Assert.Empty(Ambiente.Janelas(Of Inicial)())
        Assert.Single(Ambiente.Janelas(Of NewLogin)())
        Ambiente.FechaJanelas()
    End Sub

    <Fact>
    Public Sub OManualEEnviadoParaOsDownloads()
        Dim inicial = Entra("admin", "admin123!")
        ' Deleting the file first proves that the click writes it anew. File.Delete does not throw
        ' when the file is missing.
        Dim ficheiro = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "downloads", "manual.pdf")
        File.Delete(ficheiro)

        Dim link = Acha(Of WF.LinkLabel)(inicial, "LinkLabel1")
        ' OnLinkClicked is protected, so it is invoked by reflection with the first link, as a
        ' user's click would raise LinkClicked.
        GetType(WF.LinkLabel).GetMethod("OnLinkClicked", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(link, {New WF.LinkLabelLinkClickedEventArgs(link.Links(0))})

        ' The first four bytes must be the PDF header.
        Assert.Equal("%PDF", Text.Encoding.ASCII.GetString(File.ReadAllBytes(ficheiro), 0, 4))
        ' Some open form must show a label ending with the file's full path.
        Assert.Contains(Ambiente.Janelas(Of WF.Form)(), Function(f) f.Controls.OfType(Of WF.Label)().Any(Function(l) l.Text.EndsWith(ficheiro)))
        Ambiente.FechaJanelas()
    End Sub

    <Fact>
    Public Sub AMedidaEscolhidaDaAoCabecalhoOsSeusProjectosEOProjectoDaSessao()
        Dim inicial = Entra("admin", "admin123!")
        ' Recebe collects ProjectoChanged messages for this session. Registering it on the bus
        ' lets the test count them.
        Dim recebido As New Recebe(Of ProjectoChanged)
        WeakReferenceBus.Instance.Register(recebido)

        Acha(Of MenuMedidas)(inicial).btnCEF.PerformClick()

        Dim cef = SessionData.MedidaCorrente
        Assert.Equal("CEF", cef.Abreviatura)
        ' The combo must list the numbers of the measure's active projects, in the same order.
        Dim numeros = ProjectosServices.GetListaProjetosAtivosNaMedida(cef.Pk_Medida).Select(Function(p) p.Numero).ToList()
        Dim combo = Acha(Of WF.ComboBox)(inicial, "cmbProjeto")
        Assert.Equal(numeros, combo.Items.Cast(Of DataRowView)().Select(Function(r) CStr(r("Value"))).ToList())
        Assert.Equal(combo.Text, SessionData.ProjectoActivo.Numero)
        ' Exactly one ProjectoChanged arrived, and it names the session's active project.
        Assert.Equal(SessionData.ProjectoActivo.Pk_Projecto, recebido.Mensagens.Single().Projecto.Pk_Projecto)
        Ambiente.FechaJanelas()
    End Sub

    <Fact>
    Public Sub OBarramentoSoEntregaAMensagemASessaoQueAEnviou()
        Dim inicial = Entra("admin", "admin123!")
        Dim projecto = SessionData.ProjectoActivo
        Dim cef = New MedidaCollection().Load().Single(Function(m) m.Abreviatura = "CEF")

        ' A message carrying another session's identity must not reach this session, so the combo
        ' keeps the old project.
        WeakReferenceBus.Instance.Publish(New MedidaChanged("outra sessão", cef))
        Assert.Equal(projecto.Numero, Acha(Of WF.ComboBox)(inicial, "cmbProjeto").Text)

        ' With this session's ID, the same change reaches the header, and the active project moves
        ' to one of the CEF measure.
        WeakReferenceBus.Instance.Publish(New MedidaChanged(System.Web.HttpContext.Current.Session.SessionID, cef))
        Assert.Equal(cef.Pk_Medida, SessionData.ProjectoActivo.Fk_Medida)
        Ambiente.FechaJanelas()
    End Sub

    ''' <summary>Takes the messages of type T sent by the current session.</summary>
    Private Class Recebe(Of T)
        Implements IHandle(Of T)
        Public ReadOnly Mensagens As New List(Of T)
        ''' <summary>
        ''' The identity comes from the current HttpContext's session, so it can only be read while
        ''' that context is set.
        ''' </summary>
        Public ReadOnly Property Identity As String Implements IHandle(Of T).Identity
            Get
                Return System.Web.HttpContext.Current.Session.SessionID
            End Get
        End Property
        Public Sub React(message As T) Implements IHandle(Of T).React
            Mensagens.Add(message)
        End Sub
    End Class

    ''' <summary>Logs in through the login window and returns the main window that replaces it.</summary>
    Private Shared Function Entra(login As String, senha As String) As Inicial
        Ambiente.Entra(login, senha)
        ' The idle event lets the login window hand over to the main window. Single() then fails
        ' unless exactly one main window opened.
        WF.Application.RaiseIdle(EventArgs.Empty)
        Return Ambiente.Janelas(Of Inicial)().Single()
    End Function

    ''' <summary>
    ''' Starts the program with the suite's single sign-on argument: a token without the signature
    ''' part, which is refused before the support service is asked.
    ''' </summary>
    Private Shared Function ArranqueComTokenRecusado() As NewLogin
        Ambiente.NovoArranque()
        ' The token is Base64 text with its padding trimmed, passed as the inovar start argument.
        Dim token = Convert.ToBase64String(Text.Encoding.UTF8.GetBytes("suporte")).TrimEnd("="c)
        ' Host.Start returns the first form, and the cast fails unless it is the login window.
        Return DirectCast(Gizmox.WebGUI.Forms.Host.Start({"inovar=" & token}), NewLogin)
    End Function

    Private Shared Sub Tenta(janela As NewLogin, login As String, senha As String)
        janela.txtLogin.Text = login
        janela.txtSenha.Text = senha
        ' Fills the fields and clicks OK, as a user would.
        Acha(Of WF.Button)(janela, "cmdOK").PerformClick()
    End Sub

    ''' <summary>The text of the open warning, which is then closed.</summary>
    Private Shared Function Mensagem() As String
        ' Single() fails if no warning is open or if more than one is.
        Dim aviso = Ambiente.Janelas(Of MyOwnMessageBox)().Single()
        ' Assigning to the function's name sets its return value, so the text is kept before the
        ' warning closes.
        Mensagem = aviso.LblMessageText.Text
        aviso.Close()
    End Function

End Class
