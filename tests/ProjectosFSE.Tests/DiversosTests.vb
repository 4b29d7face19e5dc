Imports System.IO
Imports Xunit
Imports ProjectosFSE.DAL
Imports ProjectosFSE.Web
Imports WF = System.Windows.Forms

''' <summary>
''' Diversos: the configuration, the users, the access log, the export defaults, and the report list
''' of the print bars.
''' </summary>
Public Class DiversosTests

    <Fact>
    Public Sub OAdministradorGravaAConfiguracaoOIASEOCabecalho()
        ' The administrator logs in and opens Diversos. The first configuration panel holds the
        ' settings kept for the whole school, which are saved below and read back from the
        ' database.
        Dim c = Diversos(Entra("admin", "admin123!")).Configuracoes1
        c.chkSenhasMarcadas.Checked = True
        c.txtEnderoco.Text = "http://sige.example/ws"
        ' Adding an IAS row appends an empty line at the grid's end, so the last row is the new
        ' one that the next lines fill with year and value.
        c.btAddIAS.PerformClick()
        Dim linha = c.DGIAS.Rows(c.DGIAS.Rows.Count - 1)
        linha.Cells(c.dgtAno.Index).Value = "2030"
        ' The value is typed with a comma as the decimal separator, and the check after saving
        ' expects 600.5 for the year 2030.
        linha.Cells(c.dgtIAS.Index).Value = "600,5"
        Dim imagem = Path.Combine(Path.GetTempPath(), "cabecalho.png")
        ' A 40 by 10 PNG is written to the temporary folder as the header picture. Its bytes are
        ' later compared with the image the configuration stores.
        Using b As New Drawing.Bitmap(40, 10) : b.Save(imagem, Drawing.Imaging.ImageFormat.Png) : End Using
        ' The answer waits on Idle before the double-click, so it is already there when the
        ' picture's double-click opens the file dialog.
        EscolheFicheiro(imagem)
        ' Double-clicking the picture is how the header image is chosen. OnDoubleClick is
        ' protected, so reflection calls it.
        GetType(WF.Control).GetMethod("OnDoubleClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(c.picPortrait, {EventArgs.Empty})

        ' Nothing below is read from the controls: the factory and the IAS collection read the
        ' saved values from the database.
        c.CmdGravar.PerformClick()

        Dim config = ProjectosFSE.Domain.Factorys.ConfiguracoesFactory.Get()
        Assert.True(config.SenhasMarcadas)
        Assert.Equal("http://sige.example/ws", config.EnderecoSIGE)
        Assert.Equal(File.ReadAllBytes(imagem), config.ImgCabecalho)
        Assert.Equal(600.5, New IASCollection().Load().Single(Function(x) x.Ano = 2030).ValorIAS)
        Ambiente.FechaJanelas()
    End Sub

    <Fact>
    Public Sub OsVencimentosSaoImportadosDeUmFicheiroComoOExemplo()
        Dim c = Diversos(Entra("admin", "admin123!")).Configuracoes1
        c.btImportacaoDados.PerformClick()
        ' Single also proves that exactly one import window opened.
        Dim importacao = Ambiente.Janelas(Of JImportacaoTxt)().Single()
        importacao.btExemplo.PerformClick()
        Dim exemplo = Ambiente.Janelas(Of JExemplo)().Single()
        Dim ficheiro = Path.Combine(Path.GetTempPath(), "vencimentos.txt")
        ' The example's text, written as one line to a file, is what the import reads, so the
        ' values checked below come from the program's own example.
        File.WriteAllLines(ficheiro, {exemplo.TextBox1.Text})
        ' The example has no close box: the user presses Esc in it.
        exemplo.TextBox1.PreProcessMessage(WF.Message.Create(exemplo.TextBox1.Handle, &H100, New IntPtr(WF.Keys.Escape), IntPtr.Zero))
        ' Esc alone must close the example window.
        Assert.Empty(Ambiente.Janelas(Of JExemplo)())

        EscolheFicheiro(ficheiro)
        ' Clicking the path box opens the file dialog that the handler just queued answers.
        Clica(importacao.txtCaminho)
        importacao.btGuardar.PerformClick()

        ' The imported row is found by the taxpayer number in the example. Its five numbers are
        ' compared as one array, in column order.
        Dim d = New TabelaDeImportacaoDadosCollection().Load().Single(Function(x) x.NContribuinte = "123456789")
        Assert.Equal({1800.41, 12.5, 6.75, 23, 22}, {d.VancimentoBase, d.TaxaSSCGA, d.SubDiaRefeicao, d.NDiasFereicao, d.HorasSemanais})
        ' The import ends with exactly one message box left open.
        Assert.Single(Ambiente.Janelas(Of MyOwnMessageBox)())
        Ambiente.FechaJanelas()
    End Sub

    <Fact>
    Public Sub OAdministradorAcrescentaEApagaUtilizadoresComSenhaValidada()
        Dim d = Diversos(Entra("admin", "admin123!"))
        d.TabControl1.SelectedTab = d.tabUtilizadores
        Dim u = d.Utilizadores
        ' A new administrator sees every user of the fresh databases: these two.
        Assert.Equal({"Administrador", "Utilizador de exemplo"}, Nomes(u.DGUtilizadores))
        u.CmdAdicionarUtilizador.PerformClick()
        Dim j = Ambiente.Janelas(Of J_InserirUtilizador)().Single()
        j.txtUtilizador.Text = "Maria Silva"
        j.txtLogIn.Text = "maria"
        j.txtEmail.Text = "maria@escola.example"
        j.cmbPerfis.SelectedValue = "PessoalAdministrativo"
        ' A five-letter password must be refused. An error window opens, it is closed, and no
        ' membership user is created.
        j.txtPassword.Text = "curta"
        j.btnGuardar.PerformClick()
        Ambiente.Janelas(Of JErrosProgressBar)().Single().Close()
        Assert.Null(System.Web.Security.Membership.GetUser("maria"))

        ' The same insert window stays open after the refusal, so only the password is corrected
        ' before saving again.
        j.txtPassword.Text = "segura123"
        j.btnGuardar.PerformClick()
        Assert.True(System.Web.Security.Membership.ValidateUser("maria", "segura123"))
        ' The profile chosen in the combo becomes the user's only role.
        Assert.Equal({"PessoalAdministrativo"}, System.Web.Security.Roles.GetRolesForUser("maria"))
        Assert.Contains("Maria Silva", Nomes(u.DGUtilizadores))

        ' The new row is found by its name rather than by position, and its first cell is made
        ' current so removal acts on it.
        u.DGUtilizadores.CurrentCell = u.DGUtilizadores.Rows(Nomes(u.DGUtilizadores).IndexOf("Maria Silva")).Cells(0)
        u.CmdRemoverUtilizador.PerformClick()
        ' Removal asks for confirmation, and only Sim deletes the user from the membership store
        ' and from the grid.
        Ambiente.Janelas(Of MyYesOrNoMessageBox)().Single().BtSim.PerformClick()
        Assert.Null(System.Web.Security.Membership.GetUser("maria"))
        Assert.DoesNotContain("Maria Silva", Nomes(u.DGUtilizadores))
        Ambiente.FechaJanelas()
    End Sub

    <Fact>
    Public Sub OUtilizadorComumSoMudaAsuaContaEVoltaAoLoginDepoisDeMudarASenha()
        Dim d = Diversos(Entra("utilizador", "utilizador1"))
        d.TabControl1.SelectedTab = d.tabUtilizadores
        Dim u = d.Utilizadores
        ' A common user's grid lists only that user's own account, and neither the add button nor
        ' the remove button is visible.
        Assert.Equal({"Utilizador de exemplo"}, Nomes(u.DGUtilizadores))
        Assert.False(u.CmdAdicionarUtilizador.Visible Or u.CmdRemoverUtilizador.Visible)
        ' Double-clicking the first cell opens the user's own account. OnCellDoubleClick is
        ' protected, so reflection calls it.
        GetType(WF.DataGridView).GetMethod("OnCellDoubleClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(u.DGUtilizadores, {New WF.DataGridViewCellEventArgs(0, 0)})
        Dim j = Ambiente.Janelas(Of J_InserirUtilizador)().Single()
        ' The name and the profile are locked, so only the password can change.
        Assert.False(j.txtUtilizador.Enabled Or j.cmbPerfis.Enabled)

        j.txtPassword.Text = "novaSenha9"
        ' The list refreshed after the save runs on the session already closed, and fails; the
        ' program shows that error and goes on.
        Record.Exception(Sub() j.btnGuardar.PerformClick())
        ' Raising Idle lets the pending window swap run: after the password change the login
        ' replaces the main window.
        WF.Application.RaiseIdle(EventArgs.Empty)

        Assert.Single(Ambiente.Janelas(Of NewLogin)())
        Assert.Empty(Ambiente.Janelas(Of Inicial)())
        Assert.True(System.Web.Security.Membership.ValidateUser("utilizador", "novaSenha9"))
        Ambiente.FechaJanelas()
    End Sub

    <Fact>
    Public Sub SoOAdministradorGravaAConfiguracaoEVeOsAcessos()
        Dim d = Diversos(Entra("utilizador", "utilizador1"))
        Assert.False(d.Configuracoes1.CmdGravar.Enabled)
        ' The second login makes a new data folder and closes every window, so the administrator's
        ' rights are checked on a fresh start within the same test.
        Assert.DoesNotContain(d.tabAU, d.TabControl2.TabPages.Cast(Of WF.TabPage)())

        d = Diversos(Entra("admin", "admin123!"))
        Assert.True(d.Configuracoes1.CmdGravar.Enabled)
        Assert.Contains(d.tabAU, d.TabControl2.TabPages.Cast(Of WF.TabPage)())
        Ambiente.FechaJanelas()
    End Sub

    <Fact>
    Public Sub OsAcessosFiltramPorUtilizadorEPorDiaESaoExportados()
        Dim inicial = Entra("utilizador", "utilizador1")
        ' LblSair is a label used as a button. After Idle the main window gives way to the login.
        Clica(Acha(Of WF.Label)(inicial, "LblSair"))
        WF.Application.RaiseIdle(EventArgs.Empty)
        Dim login = Ambiente.Janelas(Of NewLogin)().Single()
        login.txtLogin.Text = "admin"
        login.txtSenha.Text = "admin123!"
        ' The same login window is used again, now as the administrator, and Idle puts the main
        ' window back.
        Acha(Of WF.Button)(login, "cmdOK").PerformClick()
        WF.Application.RaiseIdle(EventArgs.Empty)
        Dim d = Diversos(Ambiente.Janelas(Of Inicial)().Single())
        d.TabControl1.SelectedTab = d.tabUtilizadores
        d.TabControl2.SelectedTab = d.tabAU
        Dim a = d.MenuControloAcessos1
        Dim grelha = Acha(Of WF.DataGridView)(a, "DGControloAcessos")

        ' With the value 2 chosen in the user filter, the grid must list only the sample user's
        ' accesses.
        Acha(Of WF.ComboBox)(a, "cmbUtilizadores").SelectedValue = 2
        Assert.Equal({"Utilizador de exemplo"}, Nomes(grelha))
        ' The fifth column of that access may not be empty.
        Assert.NotEqual("", grelha.Rows(0).Cells(4).Value)

        a.dtpData.Value = Today
        a.btCriarUtilizador.PerformClick()
        ' Today's filter shows both logins made in this test. The names are sorted because the
        ' grid's order is not part of the check.
        Assert.Equal({"Administrador", "Utilizador de exemplo"}, Nomes(grelha).OrderBy(Function(n) n))
        Dim ficheiro = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "downloads", "Acessos.xls")
        ' Deleting the file first means that File.Exists proves this export wrote it.
        File.Delete(ficheiro)
        a.btEx.PerformClick()
        Assert.True(File.Exists(ficheiro))

        a.dtpData.Value = Today.AddDays(-1)
        a.btCriarUtilizador.PerformClick()
        ' The databases are new, so the day before today has no accesses.
        Assert.Empty(Nomes(grelha))
        Ambiente.FechaJanelas()
    End Sub

    <Fact>
    Public Sub AsPredefinicoesDeExportacaoSaoGravadasELidas()
        Dim inicial = Entra("utilizador", "utilizador1")
        Dim d = Diversos(inicial)
        d.TabControl1.SelectedTab = d.TabPage1
        Dim m = d.MenuConfigExportacoes1
        m.ckbAgregado.Checked = True
        m.txtAgregado.Text = "4"
        m.ckbDataInicio.Checked = True
        m.txtInicio.Text = "2026-09-01"
        m.CmdGravar.PerformClick()
        ' Saving the defaults leaves a message box, which is closed before the menu is opened
        ' again.
        Ambiente.Janelas(Of MyOwnMessageBox)().Single().Close()

        d = Diversos(inicial)
        d.TabControl1.SelectedTab = d.TabPage1
        m = d.MenuConfigExportacoes1
        ' The boxes ticked and the texts typed must come back, and the end date stays unticked.
        Assert.Equal({True, True, False}, {m.ckbAgregado.Checked, m.ckbDataInicio.Checked, m.ckbDataFim.Checked})
        Assert.Equal({"4", "2026-09-01"}, {m.txtAgregado.Text, m.txtInicio.Text})
        Ambiente.FechaJanelas()
    End Sub

    <Fact>
    Public Sub OBotaoDaBarraListaOsSeusRelatoriosEImprimeOEscolhido()
        Dim inicial = Entra("admin", "admin123!")
        ' LblMEFF opens the MEFF menu, whose print bar holds the report list button.
        Clica(Acha(Of WF.Label)(inicial, "LblMEFF"))
        Dim downloads = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "downloads")
        ' The PDFs are counted first because the downloads folder may be missing or may hold files
        ' from other tests.
        Dim antes = If(Directory.Exists(downloads), Directory.GetFiles(downloads, "*.pdf").Length, 0)
        Acha(Of WF.Button)(Acha(Of MenuMeff)(inicial), "btListagemReports").PerformClick()
        Dim lista = Acha(Of WF.DataGridView)(Ambiente.Janelas(Of JListagemRelatorios)().Single(), "DGListagemRelatorios")
        ' The MEFF bar lists one report only.
        Assert.Equal({"FSE16"}, Nomes(lista))

        ' Double-clicking the report closes the list and writes exactly one more PDF to downloads.
        GetType(WF.DataGridView).GetMethod("OnCellDoubleClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(lista, {New WF.DataGridViewCellEventArgs(0, 0)})
        Assert.Empty(Ambiente.Janelas(Of JListagemRelatorios)())
        Assert.Equal(antes + 1, Directory.GetFiles(downloads, "*.pdf").Length)

        Acha(Of WF.Button)(Diversos(inicial).BarraImpressoes1, "btListagemReports").PerformClick()
        ' The Diversos print bar has no reports and says so in a message box.
        Assert.Equal("Não existem relatórios disponíveis.", Ambiente.Janelas(Of MyOwnMessageBox)().Single().LblMessageText.Text)
        Ambiente.FechaJanelas()
    End Sub

    ''' <summary>Logs in through the login window and returns the main window that replaces it.</summary>
    Private Shared Function Entra(login As String, senha As String) As Inicial
        Ambiente.Entra(login, senha)
        ' Idle lets the main window take the login's place, and Single then asserts that exactly
        ' one main window is open.
        WF.Application.RaiseIdle(EventArgs.Empty)
        Return Ambiente.Janelas(Of Inicial)().Single()
    End Function

    Private Shared Function Diversos(inicial As Inicial) As MenuDiversos
        ' LblDiversos is a label used as a button, so Clica calls its OnClick. The menu is then
        ' searched among the main window's controls.
        Clica(Acha(Of WF.Label)(inicial, "LblDiversos"))
        Return Acha(Of MenuDiversos)(inicial)
    End Function

    ''' <summary>Answers the next file dialog with the file, as the user would type it and press Open.</summary>
    Private Shared Sub EscolheFicheiro(caminho As String)
        ' The handler needs a reference to itself so it can leave Idle. Idle passes that find no
        ' dialog leave it waiting.
        Dim responde As EventHandler = Nothing
        responde = Sub()
                       ' The file dialog is known by its type name. Its first editable combo takes
                       ' the path, and its Open button confirms it, as a user would.
                       For Each f In WF.Application.OpenForms.OfType(Of WF.Form)().Where(Function(x) x.GetType().Name = "DialogForm").ToList()
                           RemoveHandler WF.Application.Idle, responde
                           f.Controls.OfType(Of WF.ComboBox)().First(Function(c) c.DropDownStyle = WF.ComboBoxStyle.DropDown).Text = caminho
                           f.Controls.OfType(Of WF.Button)().First(Function(b) b.Text = "Open").PerformClick()
                       Next
                   End Sub
        AddHandler WF.Application.Idle, responde
    End Sub

    ''' <summary>The first column of the grid's rows.</summary>
    Private Shared Function Nomes(g As WF.DataGridView) As List(Of String)
        ' Each row's first cell is taken as text, in grid order.
        Return g.Rows.Cast(Of WF.DataGridViewRow)().Select(Function(r) CStr(r.Cells(0).Value)).ToList()
    End Function

End Class
