Imports System.IO
Imports System.Reflection
Imports MilaLia.Core.Shared
Imports ProjectosFSE.DAL
Imports ProjectosFSE.Web
Imports Xunit
Imports WF = System.Windows.Forms

''' <summary>
''' The trainees' and trainers' areas, as a new user reaches them: log in, choose the measure, open
''' the menu.
''' </summary>
Public Class FormandosFormadoresTests

    ''' <summary>
    ''' Two students are seeded as trainees. A search by process number narrows the grid to one row,
    ''' and so does a lowercase part of a name. Turning the GDPR box off and answering yes then
    ''' shows every column and logs both trainees under the view "ListaFormandos" in the
    ''' ProfissionalApl database.
    ''' </summary>
    <Fact>
    Public Sub ListaDeFormandosPesquisaEMostraOsDadosPessoaisComRegisto()
        ' Abre gives the RVC project a class with students 1001 and 1002, so the grid starts with
        ' exactly two rows.
        Dim menu = Abre(Of MenuFormandos)("RVC", {"1001", "1002"})
        Dim grelha = menu.ListaFormandos1.DGFormandos
        Assert.Equal(2, grelha.Rows.Count)

        ' The exact process number leaves one row. Single() fails if the filter keeps more, and
        ' cell 2 is the name column.
        menu.Pesquisa.txtPesquisa.Text = "1002"
        menu.Pesquisa.Button2.PerformClick()
        Assert.Equal("Bruno Miguel Fernandes", grelha.Rows.Cast(Of WF.DataGridViewRow).Single().Cells(2).Value)
        ' A lowercase fragment of a name finds the other trainee, so the name search ignores case.
        ' Cell 1 holds the process number, which is why ToString is needed before comparing it
        ' with text.
        menu.Pesquisa.txtPesquisa.Text = "beatriz"
        menu.Pesquisa.Button2.PerformClick()
        Assert.Equal("1001", grelha.Rows.Cast(Of WF.DataGridViewRow).Single().Cells(1).Value.ToString())

        ' Unchecking ckbRGPD does not reveal anything by itself. It opens a yes/no box, and only
        ' the Sim answer shows the hidden columns and writes the log.
        menu.ckbRGPD.Checked = False
        Sim()
        Assert.True(grelha.Columns.Cast(Of WF.DataGridViewColumn).All(Function(c) c.Visible))
        ' Registos sorts the logged subjects by name and joins them with ", ". The expected text
        ' is therefore both trainees in alphabetical order, whatever the grid order.
        Assert.Equal("Ana Beatriz Costa, Bruno Miguel Fernandes", Registos(BdItem.ProfissionalApl, "ListaFormandos"))
        Ambiente.FechaJanelas()
    End Sub

    ''' <summary>
    ''' Answering no to the GDPR question must undo the uncheck, keep the seven identification
    ''' columns and write no log row.
    ''' </summary>
    <Fact>
    Public Sub OcultarDadosPessoaisDeixaSoAIdentificacaoEONaoNaoRegista()
        Dim menu = Abre(Of MenuFormandos)("RVC", {"1001"})
        ' The lambda is rebuilt on each call, so it reports the grid's visibility at that moment
        ' as comma-joined header texts.
        Dim visiveis = Function() String.Join(",", menu.ListaFormandos1.DGFormandos.Columns.Cast(Of WF.DataGridViewColumn).Where(Function(c) c.Visible).Select(Function(c) c.HeaderText))
        Assert.Equal("F,Processo,Nome,Turma,Curso,Ação,Sit. Formando", visiveis())

        menu.ckbRGPD.Checked = False
        ' BtNao is pressed instead of going through Sim. The form must then put the checkbox back
        ' to checked by itself.
        Ambiente.Janelas(Of MyYesOrNoMessageBox)().Single().BtNao.PerformClick()
        Assert.True(menu.ckbRGPD.Checked)
        Assert.Equal("F,Processo,Nome,Turma,Curso,Ação,Sit. Formando", visiveis())
        ' An empty string means no log row exists for "ListaFormandos" in that database.
        Assert.Equal("", Registos(BdItem.ProfissionalApl, "ListaFormandos"))
        Ambiente.FechaJanelas()
    End Sub

    ''' <summary>
    ''' This test starts with no trainees and creates one through process lookup and then the
    ''' student search. It edits the trainee with hidden fields, the four-week form and a new phone
    ''' number, and finally deletes it.
    ''' </summary>
    <Fact>
    Public Sub CriaEditaEApagaUmFormando()
        Dim menu = Abre(Of MenuFormandos)("RVC", {})
        Dim lista = menu.ListaFormandos1
        ' Adding opens J_Formando as a separate window, which is why it is fetched through
        ' Ambiente.Janelas rather than from the list.
        lista.CmdAdicionarFormando.PerformClick()
        Dim janela = Ambiente.Janelas(Of J_Formando)().Single()
        janela.txtProcesso.Text = "1001"
        ' The lookup runs on Enter in the process box. Tecla raises OnKeyDown directly, because no
        ' real keyboard is involved.
        Tecla(janela.txtProcesso, WF.Keys.Enter)
        Assert.Equal("Ana Beatriz Costa", janela.txtNomeFormando.Text)
        ' The search window picks the student matching "Bruno" on Enter and writes that student's
        ' process and name into the trainee window, replacing the result of the first lookup.
        janela.btnPesquisa.PerformClick()
        Dim pesquisa = Ambiente.Janelas(Of PesquisaAluno)().Single()
        pesquisa.txtPesquisa.Text = "Bruno"
        Tecla(pesquisa.txtPesquisa, WF.Keys.Enter)
        Assert.Equal("1002", janela.txtProcesso.Text)
        Assert.Equal("Bruno Miguel Fernandes", janela.txtNomeFormando.Text)
        ' Index 0 is the only class, the one Abre created. The save is expected to need a class
        ' chosen.
        janela.cmbTurma.SelectedIndex = 0
        janela.CmdGravar.PerformClick()
        ' After saving, the list refreshes by itself and shows the new trainee in row 0 without
        ' any reload call.
        Assert.Equal("Bruno Miguel Fernandes", lista.DGFormandos.Rows(0).Cells(2).Value)

        ' DuploClique always fires on cell (0,0), so it reopens the first and only trainee.
        DuploClique(lista.DGFormandos)
        janela = Ambiente.Janelas(Of J_Formando)().Single()
        ' The address starts hidden. Pressing the window's GDPR show button reveals it and logs
        ' the trainee under "JanelaFormando" in the NonNumericNGest database, a different database
        ' from the list's log.
        Assert.False(janela.txtMorada.Visible)
        BotaoMostrar(janela).PerformClick()
        Assert.True(janela.txtMorada.Visible)
        Assert.Equal("Bruno Miguel Fernandes", Registos(BdItem.NonNumericNGest, "JanelaFormando"))
        janela.Button1.PerformClick()
        Dim semanas = Ambiente.Janelas(Of J4Semanas)().Single()
        semanas.cmbEstaEstudar.SelectedValue = "S - Sim"
        semanas.CmdGravar.PerformClick()
        janela.txtTelefone.Text = "253999999"
        janela.CmdGravar.PerformClick()
        ' Reading back through FormandoFactory by process number proves the phone and four-week
        ' data reached the database, not just the form.
        Dim gravado = Domain.Factorys.FormandoFactory.GetByPrcesso(1002)
        Assert.Equal("253999999", gravado.Telefone)
        Assert.Contains("""Semanas4_Estaaestudar"":""S - Sim""", gravado.Value4Semanas)

        ' No row is selected explicitly, so removal acts on the grid's current row, the only
        ' trainee. After confirming, the factory returns Nothing for that process number.
        lista.CmdRemoverFormando.PerformClick()
        Sim()
        Assert.Equal(0, lista.DGFormandos.Rows.Count)
        Assert.Null(Domain.Factorys.FormandoFactory.GetByPrcesso(1002))
        Ambiente.FechaJanelas()
    End Sub

    ''' <summary>
    ''' A trainee linked to a bursary document is refused at once. No confirmation box appears, only
    ''' an information box, and both the row and the record remain.
    ''' </summary>
    <Fact>
    Public Sub UmFormandoComDocumentosNaoSeApaga()
        Dim menu = Abre(Of MenuFormandos)("RVC", {"1001"})
        Dim formando = Domain.Factorys.FormandoFactory.GetByPrcesso(1001)
        Dim documento As New Documento With {.Fk_Projecto = SessionData.ProjectoActivo.Pk_Projecto, .Fk_SubRubrica = 1, .Fk_Fornecedor = 1, .Fk_MEFF = 1,
            .NumeroDocGeral = "1", .DescricaoDespesa = "Bolsa", .NumeroDocDespesa = "1", .TipoDocDespesa = 1, .TaxaImputacao = "100"}
        documento.Save()
        ' Call New … .Save() is how VB calls a method on an object that is never kept in a
        ' variable. The link row is what ties the document to the trainee.
        Call New DocumentoFormandoBolsa With {.Fk_Formando = formando.Id, .Fk_Documento = documento.Pk_Documento}.Save()

        menu.ListaFormandos1.CmdRemoverFormando.PerformClick()
        ' The yes/no box is checked for absence first, which proves the refusal happens before any
        ' confirmation question.
        Assert.Empty(Ambiente.Janelas(Of MyYesOrNoMessageBox)())
        Assert.Single(Ambiente.Janelas(Of MyOwnMessageBox)())
        Assert.Equal(1, menu.ListaFormandos1.DGFormandos.Rows.Count)
        Assert.NotNull(Domain.Factorys.FormandoFactory.GetByPrcesso(1001))
        Ambiente.FechaJanelas()
    End Sub

    ''' <summary>
    ''' A trainee deleted in the list must disappear from later searches and must not appear among
    ''' the logged subjects when personal data is shown.
    ''' </summary>
    <Fact>
    Public Sub FormandoApagadoNaoVoltaNaPesquisaNemNoRegisto()
        Dim menu = Abre(Of MenuFormandos)("RVC", {"1001", "1002"})
        Dim grelha = menu.ListaFormandos1.DGFormandos
        ' The row whose process cell is "1002" is made current, so removal targets that trainee
        ' rather than whichever row happens to be first.
        grelha.CurrentCell = grelha.Rows.Cast(Of WF.DataGridViewRow).Single(Function(r) CStr(r.Cells(1).Value) = "1002").Cells(2)
        menu.ListaFormandos1.CmdRemoverFormando.PerformClick()
        Sim()

        menu.Pesquisa.txtPesquisa.Text = "bruno"
        menu.Pesquisa.Button2.PerformClick()
        Assert.Equal(0, grelha.Rows.Count)
        menu.ckbRGPD.Checked = False
        Sim()
        ' Only the trainee still in the class is logged after the reveal.
        Assert.Equal("Ana Beatriz Costa", Registos(BdItem.ProfissionalApl, "ListaFormandos"))
        Ambiente.FechaJanelas()
    End Sub

    ''' <summary>
    ''' In the EP measure the trainee list cannot add or remove, and the trainee window locks
    ''' process and name. The trainers' area hides its add button.
    ''' </summary>
    <Fact>
    Public Sub NumaMedidaSincronizadaNaoSeAcrescentamFormandosNemFormadores()
        Dim formandos = Abre(Of MenuFormandos)("EP", {"1001"})
        Assert.False(formandos.ListaFormandos1.CmdAdicionarFormando.Enabled)
        Assert.False(formandos.ListaFormandos1.CmdRemoverFormando.Enabled)
        DuploClique(formandos.ListaFormandos1.DGFormandos)
        Dim janela = Ambiente.Janelas(Of J_Formando)().Single()
        Assert.False(janela.txtProcesso.Enabled)
        Assert.False(janela.txtNomeFormando.Enabled)
        janela.Close()

        ' The menu bar label swaps the area control in the main panel. Area then finds the single
        ' MenuFormadores placed there.
        Clica(Ambiente.Janelas(Of Inicial)().Single().Cabecalho.BarraMenu1.LblFormadores)
        Assert.False(Area(Of MenuFormadores)().ListaFormadores1.CmdAdicionarFormador.Visible)
        Ambiente.FechaJanelas()
    End Sub

    ''' <summary>Once the trainers were shown, another measure and then EP again: the project list and the trainers follow.</summary>
    <Fact>
    Public Sub DepoisDeMostradosOsFormadoresCadaEcraSegueAMedida()
        ' The trainers' area is opened once, in EP, and that session's active project is kept for
        ' comparison after switching measures.
        Abre(Of MenuFormadores)("EP", {})
        Dim projecto = SessionData.ProjectoActivo
        ' The helper links the trainer to the current project's first action, so the EP trainer
        ' list holds exactly this one entry.
        Formador("Ana Pinto", "201234569")
        Dim inicial = Ambiente.Janelas(Of Inicial)().Single()
        Clica(inicial.Cabecalho.BarraMenu1.LblProjectos)
        Dim projectos = Area(Of MenuProjectos)()
        ' The test switches to RVC and back to EP. Row 0 of the project list must again carry, in
        ' its Tag, the same EP project as before.
        projectos.MenuMedidas1.btRVC.PerformClick()
        projectos.MenuMedidas1.btnEP.PerformClick()
        Assert.Equal(projecto.Pk_Projecto, DirectCast(projectos.ListaProjectos1.DGListaProjectos.Rows(0).Tag, Projecto).Pk_Projecto)
        Clica(inicial.Cabecalho.BarraMenu1.LblFormadores)
        ' Back in the trainers' area, the list must follow the EP project again and show the
        ' trainer added earlier in row 0.
        Assert.Equal("Ana Pinto", Area(Of MenuFormadores)().ListaFormadores1.DGFormadores.Rows(0).Cells(0).Value)
        Ambiente.FechaJanelas()
    End Sub

    ''' <summary>
    ''' Trainers are searched by a hidden ID number and by surname, and the found trainer ends up
    ''' first and selected. Revealing personal data logs both trainers in SisConRGPD, and the Excel
    ''' export writes them to formadores.xls.
    ''' </summary>
    <Fact>
    Public Sub ListaDeFormadoresMostraComRegistoEExportaParaExcel()
        Dim menu = Abre(Of MenuFormadores)("RVC", {})
        Dim ana = Formador("Ana Pinto", "201234569")
        ' The helper saves an empty ID number, so it is set and saved again to give the search
        ' something to match.
        ana.NumeroDocumentoIdentificacao = "12345678"
        ana.Save()
        Formador("Rui Manuel Azevedo", "204567892")
        ' Trainers were written straight through the data layer after the area opened, so
        ' PopulateForm reloads the grid.
        menu.PopulateForm()
        Dim grelha = menu.ListaFormadores1.DGFormadores
        ' By the hidden ID number, the trainer found comes first, selected.
        menu.Pesquisa.txtPesquisa.Text = "12345678"
        menu.Pesquisa.Button2.PerformClick()
        Assert.Equal("Ana Pinto", grelha.Rows(0).Cells(0).Value)
        Assert.True(grelha.Rows(0).Selected)
        menu.Pesquisa.txtPesquisa.Text = "azevedo"
        menu.Pesquisa.Button2.PerformClick()
        Assert.Equal("Rui Manuel Azevedo", grelha.Rows(0).Cells(0).Value)
        Assert.Equal({"Nome"}, grelha.Columns.Cast(Of WF.DataGridViewColumn).Where(Function(c) c.Visible).Select(Function(c) c.HeaderText))

        menu.ckbRGPD.Checked = False
        Sim()
        Assert.True(grelha.Columns.Cast(Of WF.DataGridViewColumn).All(Function(c) c.Visible))
        ' Trainer views log to SisConRGPD under "ListaFormadores", separately from the trainees'
        ' logs.
        Assert.Equal("Ana Pinto, Rui Manuel Azevedo", Registos(BdItem.SisConRGPD, "ListaFormadores"))

        ' The export writes formadores.xls into downloads under the app's base directory, and the
        ' file is read back with the binary reader of ExcelDataReader.
        menu.btExcel.PerformClick()
        Dim ficheiro = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "downloads", "formadores.xls")
        Using leitor = Excel.ExcelReaderFactory.CreateBinaryReader(File.OpenRead(ficheiro))
            Dim folha = leitor.AsDataSet().Tables(0)
            ' Row 0 of the sheet is the header. The trainer found by the last search, first in the
            ' grid, is also the first data row, with the NIF in column 2.
            Assert.Equal("Nome", folha.Rows(0)(0))
            Assert.Equal("Rui Manuel Azevedo", folha.Rows(1)(0))
            Assert.Equal("204567892", folha.Rows(1)(2).ToString())
            Assert.Equal("Ana Pinto", folha.Rows(2)(0))
        End Using
        Ambiente.FechaJanelas()
    End Sub

    <Fact>
    Public Sub FormadorApagadoNaoEntraNoRegistoDosDadosPessoais()
        Dim menu = Abre(Of MenuFormadores)("RVC", {})
        Formador("Ana Pinto", "201234569")
        Formador("Rui Manuel Azevedo", "204567892")
        menu.PopulateForm()
        Dim grelha = menu.ListaFormadores1.DGFormadores
        ' Row 0 is made current before removal. The log then holds only the other trainer, which
        ' shows the removed one is left out.
        grelha.CurrentCell = grelha.Rows(0).Cells(0)
        menu.ListaFormadores1.CmdRemoverFormador.PerformClick()
        Sim()

        menu.ckbRGPD.Checked = False
        Sim()
        Assert.Equal("Rui Manuel Azevedo", Registos(BdItem.SisConRGPD, "ListaFormadores"))
        Ambiente.FechaJanelas()
    End Sub

    ''' <summary>
    ''' The personnel-accounting option is turned on, so a process number fills name and NIF from
    ''' the staff records. Saving stores the CAP number, independence and one class link, and
    ''' deleting removes that link.
    ''' </summary>
    <Fact>
    Public Sub CriaEditaEApagaUmFormadorComOsDadosDoPessoal()
        Dim menu = Abre(Of MenuFormadores)("RVC", {})
        ' The setting is saved and then ApplicationHelper.Refresh is called, so the running app
        ' sees UsaContabPessoal before the trainer window opens.
        Dim config = Domain.Factorys.ConfiguracoesFactory.Get()
        config.UsaContabPessoal = True
        Domain.Factorys.ConfiguracoesFactory.Save(config)
        ApplicationHelper.Refresh()

        Dim lista = menu.ListaFormadores1
        lista.CmdAdicionarFormador.PerformClick()
        Dim janela = Ambiente.Janelas(Of J_Formador)().Single()
        ' Enter on process 102 looks the person up in the staff data, giving the name and NIF
        ' asserted below.
        janela.txtProcesso.Text = "102"
        Tecla(janela.txtProcesso, WF.Keys.Enter)
        Assert.Equal("José Carlos Barbosa", janela.txtNomeFormador.Text)
        Assert.Equal("202345670", janela.txtNif.Text)
        ' Vinculo value 3 is what later reads back as Independente = True.
        janela.cmbVinculo.SelectedValue = 3
        janela.txtNumeroCAP.Text = "CAP-77"
        janela.ListaTurmas.SetItemChecked(0, True)
        janela.CmdGravar.PerformClick()
        ' The record is found by its NIF because the window does not expose the new key.
        Dim formador = (New FormadorCollection).Where(DAL.Formador.Columns.NIF, "202345670").Load().Single()
        Assert.Equal("CAP-77", formador.NumeroCAP)
        Assert.True(formador.Independente)
        Assert.Single((New FormadorEmAccaoCollection).Where(FormadorEmAccao.Columns.Fk_Formador, formador.Pk_Formador).Load())
        Assert.Equal("José Carlos Barbosa", lista.DGFormadores.Rows(0).Cells(0).Value)

        lista.DGFormadores.CurrentCell = lista.DGFormadores.Rows(0).Cells(0)
        DuploClique(lista.DGFormadores)
        janela = Ambiente.Janelas(Of J_Formador)().Single()
        ' The e-mail field is among the hidden personal fields, so it is revealed before being
        ' edited.
        BotaoMostrar(janela).PerformClick()
        janela.txtEmail.Text = "jcb@escola.example"
        janela.CmdGravar.PerformClick()
        ' A new DAL object loaded by primary key confirms the saved value comes from the database.
        Assert.Equal("jcb@escola.example", New DAL.Formador(formador.Pk_Formador).Email)

        lista.CmdRemoverFormador.PerformClick()
        Sim()
        Assert.Equal(0, lista.DGFormadores.Rows.Count)
        Assert.Empty((New FormadorEmAccaoCollection).Where(FormadorEmAccao.Columns.Fk_Formador, formador.Pk_Formador).Load())
        Ambiente.FechaJanelas()
    End Sub

    ''' <summary>
    ''' Importing an .xls file updates the trainer whose NIF matches: name, postal code and phone. A
    ''' row with an unknown NIF and the other trainer are left alone.
    ''' </summary>
    <Fact>
    Public Sub ActualizaOsContactosDosFormadoresPeloNIFDeUmXls()
        Dim menu = Abre(Of MenuFormadores)("RVC", {})
        Dim outro = Formador("Teresa Faria", "203456781")
        Dim rui = Formador("Rui Azevedo", "204567892")
        ' The GUID in the file name keeps runs from sharing the temporary file.
        Dim ficheiro = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N") & ".xls")
        Using fluxo = File.Create(ficheiro)
            Dim folha As New MilaLia.Core.Excel.ExcelWriter(fluxo)
            folha.BeginWrite()
            ' The sheet has a header and two data rows. CP4 and CP3 are combined as "CP4-CP3", so
            ' 4700 and 123 become "4700-123". The second row's NIF belongs to no trainer.
            Dim linhas = {New Object() {"Nome", "NIB", "Morada", "CP4", "CP3", "Telemóvel", "Telefone", "NIF"},
                          New Object() {"Rui Manuel Azevedo", "", "Rua Nova, 1", 4700, 123, "912345678", "", "204567892"},
                          New Object() {"Ninguém", "", "Rua Velha", 4000, 0, "", "222222222", "999999990"}}
            ' Every one of the 3 × 8 cells is written between BeginWrite and EndWrite.
            For linha = 0 To 2
                For coluna = 0 To 7
                    folha.WriteCell(linha, coluna, linhas(linha)(coluna))
                Next
            Next
            folha.EndWrite()
        End Using

        menu.CmdImportar.PerformClick()
        Dim janela = Ambiente.Janelas(Of JActualizacaoDados)().Single()
        ' The upload click opens a modal chooser. EscolheFicheiro therefore starts its timer
        ' before the click, so the path is filled in while the dialog waits.
        EscolheFicheiro(ficheiro, AddressOf janela.btFile.PerformClick)
        Dim actualizado = New DAL.Formador(rui.Pk_Formador)
        ' A match on NIF overwrites the stored name with the sheet's full name, and the Telemóvel
        ' value lands in Telefone.
        Assert.Equal("Rui Manuel Azevedo", actualizado.Nome)
        Assert.Equal("4700-123", actualizado.CodigoPostal)
        Assert.Equal("912345678", actualizado.Telefone)
        Assert.Equal("Teresa Faria", New DAL.Formador(outro.Pk_Formador).Nome)
        Assert.Contains("Rui Manuel Azevedo", menu.ListaFormadores1.DGFormadores.Rows.Cast(Of WF.DataGridViewRow).Select(Function(r) CStr(r.Cells(0).Value)))
        Ambiente.FechaJanelas()
    End Sub

    ''' <summary>Logs in as admin, chooses the measure, gives its project a class with the given
    ''' students as trainees and opens the area.</summary>
    Private Shared Function Abre(Of T As WF.Control)(medida As String, processos As String()) As T
        Ambiente.FechaJanelas()
        Ambiente.FechaJanelas()
        ' Each test logs in again as the administrator after closing earlier windows, so every
        ' test starts from a fresh initial window.
        Ambiente.Entra("admin", "admin123!")
        ' The earlier tests' screens answer to the session current when a message goes out: they leave the bus, as at "Sair".
        MilaLia.Core.Bus.WeakReferenceBus.Instance().ClearFor(System.Web.HttpContext.Current.Session.SessionID)
        ' RaiseIdle runs the Application.Idle handlers once, as the message loop would when it
        ' runs out of messages.
        WF.Application.RaiseIdle(EventArgs.Empty)
        Dim inicial = Ambiente.Janelas(Of Inicial)().Single()
        Dim medidas = Area(Of MenuProjectos)().MenuMedidas1
        ' Any measure other than "EP" opens RVC.
        Dim botao = If(medida = "EP", medidas.btnEP, medidas.btRVC)
        botao.PerformClick()
        ' Each call adds a new action to the project the measure made active. The Formador helper
        ' later uses the first action of that project.
        Dim turma As New Accao With {.Fk_Projecto = SessionData.ProjectoActivo.Pk_Projecto, .NumeroAccao = 1, .NumeroCurso = 1, .Designacao = "Curso", .DesignacaoTurma = "Turma A"}
        turma.Save()
        Dim servico As New FormandosServices
        For Each processo In processos
            ' The student's identity comes from FormandosServices. CInt means every process string
            ' must be numeric.
            Dim aluno = servico.GetIdentificacaoAlunoPorProcesso(processo)
            Dim formando = Domain.Factorys.FormandoFactory.Save(New Domain.DAL.Formando With {.Processo = CInt(processo), .Nome = aluno.Nome,
                .NumeroDocumentoIdentificacao = aluno.Bi, .Fk_TipoDocumentoIdentificacao = 1, .Fk_Habilitacoes = 4, .Fk_EscalaoRendimento = 1,
                .Fk_SituacaoEmprego = 7, .Fk_SituacaoFormando = 2, .Residencia = aluno.Residencia, .Sexo = aluno.Sexo, .NumPessoasAgregado = 3})
            ' Linking the trainee to the class is what makes it appear in the trainee list.
            servico.SaveLigacaoFormando(New FormandoEmAccao With {.Fk_Formando = formando.Id, .Fk_Accao = turma.Pk_Accao})
        Next
        Dim barra = inicial.Cabecalho.BarraMenu1
        ' MenuFormandos opens the trainees' label, and any other type opens the trainers' label.
        Clica(If(GetType(T) Is GetType(MenuFormandos), barra.LblFormandos, barra.LblFormadores))
        Return Area(Of T)()
    End Function

    Private Shared Function Area(Of T As WF.Control)() As T
        ' Single() demands exactly one control of type T in the main panel, so it fails if the
        ' area was not opened or appears twice.
        Return Ambiente.Janelas(Of Inicial)().Single().PnlMain.Controls.OfType(Of T)().Single()
    End Function

    Private Shared Function Formador(nome As String, nif As String) As DAL.Formador
        ' Process and ID number are stored empty.
        Dim f As New DAL.Formador With {.Nome = nome, .NIF = nif, .NumeroProcesso = "", .NumeroDocumentoIdentificacao = "", .Fk_Vinculo = 1}
        f.Save()
        ' The trainer is linked to the first action of the active project. First() throws if the
        ' project has none, so the helper must run after Abre.
        Call New FormadorEmAccao With {.Fk_Formador = f.Pk_Formador, .Fk_Accao = (New AccaoCollection).Where(Accao.Columns.Fk_Projecto, SessionData.ProjectoActivo.Pk_Projecto).Load().First().Pk_Accao}.Save()
        Return f
    End Function

    ''' <summary>The data subjects of the GDPR logs of a view, in one database.</summary>
    Private Shared Function Registos(bd As BdItem, vista As String) As String
        ' This is a parameterised query on the given database. It joins each log entry to its data
        ' subjects, filters by view and sorts by name, and returns an empty string when nothing
        ' was logged.
        Dim t = MilaLia.Core.SQL.Q(bd, "SELECT t.Nome FROM RGPD_Log l JOIN RGPD_LogTitular t ON t.FK_RGPDLog = l.PK_RGPDLog WHERE l.Vista = @vista ORDER BY t.Nome", New SqlClient.SqlParameter("@vista", vista))
        Return String.Join(", ", t.Rows.Cast(Of DataRow).Select(Function(r) r(0)))
    End Function

    Private Shared Sub Sim()
        ' Single() fails unless exactly one yes/no box is open.
        Ambiente.Janelas(Of MyYesOrNoMessageBox)().Single().BtSim.PerformClick()
    End Sub

    Private Shared Function BotaoMostrar(janela As WF.Form) As WF.Button
        ' Controls.Find with searchAllChildren set to True reaches the button inside nested
        ' containers.
        Return DirectCast(janela.Controls.Find("btRGPDMostrar", True).Single(), WF.Button)
    End Function


    Private Shared Sub Tecla(c As WF.Control, k As WF.Keys)
        ' OnKeyDown is protected, so reflection calls it to run the control's KeyDown handlers as
        ' if the key had been pressed.
        GetType(WF.Control).GetMethod("OnKeyDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c, {New WF.KeyEventArgs(k)})
    End Sub

    Private Shared Sub DuploClique(g As WF.DataGridView)
        ' Column 0 and row 0 are passed, so the double click always targets the first cell,
        ' whatever cell is current.
        GetType(WF.DataGridView).GetMethod("OnCellDoubleClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(g, {New WF.DataGridViewCellEventArgs(0, 0)})
    End Sub

    ''' <summary>Clicks the upload button and, in the file chooser it opens, types the file's path and opens it.</summary>
    Private Shared Sub EscolheFicheiro(caminho As String, abre As Action)
        ' A WinForms timer keeps ticking inside the modal dialog's message loop. It polls every
        ' 100 ms until the chooser exists.
        Dim relogio As New WF.Timer With {.Interval = 100}
        AddHandler relogio.Tick,
            Sub()
                ' The form titled "Open" that is not a Gizmox Web GUI form is the native file
                ' chooser.
                Dim escolha = WF.Application.OpenForms.Cast(Of WF.Form).FirstOrDefault(Function(f) f.Text = "Open" AndAlso Not TypeOf f Is Gizmox.WebGUI.Forms.Form)
                If escolha Is Nothing Then Return
                ' The timer stops before acting, so the handler cannot fill the dialog twice while
                ' it closes.
                relogio.Stop()
                ' The first combo box in drop-down style is taken as the file name box.
                escolha.Controls.OfType(Of WF.ComboBox).First(Function(c) c.DropDownStyle = WF.ComboBoxStyle.DropDown).Text = caminho
                escolha.Controls.OfType(Of WF.Button).Single(Function(b) b.Text = "Open").PerformClick()
            End Sub
        relogio.Start()
        ' abre() blocks until the chooser closes, which is why the timer was started just before
        ' it.
        abre()
    End Sub

End Class
