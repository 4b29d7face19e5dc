' A tab user control that shows and edits the monthly cost documents of each trainer for the
' active project and measure. PopulateForm builds the view model and fills the year and month
' combos; once both are chosen, cmbSelectedValChanged loads the payment date and
' PreencheVencimentos fills the grid. Dialogs hand their results back through events
' (PassaDocumento, MeffEscolhido, MesBloqueado, DocumentosApagados), which update the view model
' and then the grid or the whole tab. The control registers on the weak reference bus for project
' changes and deleted documents and repopulates on either, and saving publishes
' DocumentoImputacaoSaved.
Imports MilaLia.Core.Bus
Imports MilaLia.Core.Web.Extensions.UI

Partial Public Class TabDocFormadores
    Inherits MilaLia.Core.Web.UserControlBase
    Implements IHandle(Of Message.ProjectoChanged)
    Implements IHandle(Of Message.DocumentoApagado)
    ''' <summary>
    ''' Created lazily in PopulateForm, so repeated calls do not add a second report bar to
    ''' pnlReports.
    ''' </summary>
    Dim ctrlBarra As BarraImpressoes
    ''' <summary>
    ''' Holds the month's documents in memory; RecebeDocumento and RemoveDocumento change it, and
    ''' only GuardaDocumentosDoMes persists them.
    ''' </summary>
    Dim sDocFormadores As DocumentosFormadoresVM
    ''' <summary>
    ''' Maps professor id to trainer name from the last grid fill; feeds the accumulated-hours check
    ''' and the JMostraBanco dialog.
    ''' </summary>
    Dim listaFormadoresParaAcumulados As New Dictionary(Of Integer, String)
    ''' <summary>
    ''' Resets the tab: both combos end with no selection, the grid and payment date are emptied,
    ''' and nothing loads until the user picks a year and a month again.
    ''' </summary>
    Public Sub PopulateForm()
        MilaLia.Core.Web.Style.Styler.ForceApply(Me)
        If ctrlBarra Is Nothing Then
            ctrlBarra = New BarraImpressoes()
            ctrlBarra.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
            ctrlBarra.PopulateForm(New IAmReportButton() {New FSE014})
            Me.pnlReports.Controls.Add(ctrlBarra)
        End If

        ' Rebuilt on each call from the session's project and measure; PreencheMeses reads its
        ' month list from it, so this must run first.
        sDocFormadores = New DocumentosFormadoresVM(SessionData.ProjectoActivo.Pk_Projecto, SessionData.MedidaCorrente.Pk_Medida)

        'configura exibiçao botao adicionar/alterar
        CmdAdicionarDocumento.Enabled = Not ApplicationHelper.GetFromApplication.TemInovarContabilidade

        imgAlert.BackgroundImage = MyResources.GetIcon(MyResourcesIcons.alerta)
        imgAlert.BackgroundImageLayout = Gizmox.WebGUI.Forms.ImageLayout.Stretch
        PreencheAnos()
        PreencheMeses()
        Me.PAAviso.Visible = False
        txtPagamento.Text = ""
        DGListaImputacoes.Clear()
    End Sub

    ''' <summary>
    ''' One row per calendar year from the project's start year to its end year inclusive; a project
    ''' from 2019 to 2021 gives 2019, 2020 and 2021.
    ''' </summary>
    Private Sub PreencheAnos()
        Dim dtAnos = New DataTable()
        dtAnos.Columns.Add("Pk", GetType(Integer))
        dtAnos.Columns.Add("Nome", GetType(Integer))
        dtAnos.AcceptChanges()

        Dim anoInicial = SessionData.ProjectoActivo.DataInicio.Year
        Dim anoFinal = SessionData.ProjectoActivo.DataFim.Year
        For ano = anoInicial To anoFinal
            dtAnos.Rows.Add(ano, ano)
        Next

        ' The handler is detached while binding so setting the data source and index does not
        ' trigger a load. Removing before adding also keeps repeated PopulateForm calls from
        ' attaching it twice.
        RemoveHandler cmbAno.SelectedValueChanged, AddressOf cmbSelectedValChanged
        cmbAno.DataSource = dtAnos.DefaultView
        cmbAno.DisplayMember = "Nome"
        cmbAno.ValueMember = "Pk"

        ' Index -1 leaves no year selected, so the user must choose one.
        cmbAno.SelectedIndex = -1
        AddHandler cmbAno.SelectedValueChanged, AddressOf cmbSelectedValChanged
    End Sub

    ''' <summary>
    ''' Months come from the view model, with the month number as value and its name as display
    ''' text.
    ''' </summary>
    Private Sub PreencheMeses()
        Dim dtMeses = New DataTable()
        dtMeses.Columns.Add("ID", GetType(Integer))
        dtMeses.Columns.Add("Value", GetType(String))
        dtMeses.AcceptChanges()
        For Each mes In sDocFormadores.GetListaMeses()
            dtMeses.Rows.Add(mes.NumMes, mes.Mes)
        Next
        RemoveHandler cmbMes.SelectedValueChanged, AddressOf cmbSelectedValChanged
        cmbMes.DataSource = dtMeses.DefaultView
        cmbMes.DisplayMember = "Value"
        cmbMes.ValueMember = "ID"
        cmbMes.SelectedIndex = -1
        AddHandler cmbMes.SelectedValueChanged, AddressOf cmbSelectedValChanged
    End Sub


    ''' <summary>
    ''' Shared by both combos. It hides the delete button first, so the button shows only if
    ''' PreencheVencimentos turns it back on.
    ''' </summary>
    Private Sub cmbSelectedValChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        btDeleteDocs.Visible = False
        ' Nothing loads until both a year and a month are selected.
        If cmbAno.SelectedValue Is Nothing Or cmbMes.SelectedValue Is Nothing Then Exit Sub
        ' IfDefaultDataReturnVal shows an empty box when the month has no stored payment date.
        txtPagamento.Text = Utils.IfDefaultDataReturnVal(sDocFormadores.GetDataPagamento(cmbAno.SelectedValue, cmbMes.SelectedValue), "")
        ' Stores the selection in ReportingHelper, so the report bar prints for the same month and
        ' year.
        ReportingHelper.Reporting_Fk_Mes_FormadoresEventuais = cmbMes.SelectedValue
        ReportingHelper.Reporting_Ano_FormadoresEventuais = cmbAno.SelectedValue
        PreencheVencimentos(False)
    End Sub

    ''' <summary>
    ''' Each group header starts at a column's index and spans ColSpan columns; "Horas mensais"
    ''' covers the three columns from dgtLectivas: teaching, non-teaching and total hours. Called
    ''' after each Clear.
    ''' </summary>
    Private Sub AddExtendedHeaders()

        Dim listaHeaders As List(Of DataGridViewExtenderizer.Header) = New List(Of DataGridViewExtenderizer.Header)
        listaHeaders.Add(New DataGridViewExtenderizer.Header() With {.Title = "", .ColSpan = 2, .StartIndex = dgtNome.Index})
        listaHeaders.Add(New DataGridViewExtenderizer.Header() With {.Title = "CGA/SS", .ColSpan = 2, .StartIndex = dgtTaxaSS.Index})
        listaHeaders.Add(New DataGridViewExtenderizer.Header() With {.Title = "Sub. refeição mensal", .ColSpan = 3, .StartIndex = dgtSubDia.Index})
        listaHeaders.Add(New DataGridViewExtenderizer.Header() With {.Title = "", .ColSpan = 2, .StartIndex = dgtHorasSemanais.Index})
        listaHeaders.Add(New DataGridViewExtenderizer.Header() With {.Title = "Horas mensais", .ColSpan = 3, .StartIndex = dgtLectivas.Index})
        listaHeaders.Add(New DataGridViewExtenderizer.Header() With {.Title = "", .ColSpan = 3, .StartIndex = dgtTotalImp.Index})

        DataGridViewExtenderizer.Extend(DGListaImputacoes, listaHeaders)

    End Sub

    ''' <summary>
    ''' When recalculo is True, the view model's recalculated list replaces the loaded one before
    ''' the rows are added.
    ''' </summary>
    Private Sub PreencheVencimentos(Optional ByRef recalculo As Boolean = False)

        ' The admin delete button appears only for program administrators, and only when the
        ' month's payment date differs from 1 Jan 1900, the value treated as no date.
        If UserSession.GetFromSession.TipoUtilizadorProgramaAdministrador() _
            And sDocFormadores.GetDataPagamento(cmbAno.SelectedValue, cmbMes.SelectedValue) <> New Date(1900, 1, 1) Then
            btDeleteDocs.Visible = True
        End If


        DGListaImputacoes.Clear()

        AddExtendedHeaders()

        ' Passes the application's setting for synchronising non-teaching hours.
        Dim listagem As List(Of Dto.DTODocumentosFormador) = sDocFormadores.GetDocFormadores(ApplicationHelper.GetFromApplication.SincronizaHorasNaoLectivas)

        If recalculo Then listagem = sDocFormadores.Recalcula(ApplicationHelper.GetFromApplication.SincronizaHorasNaoLectivas)
        For Each imp In listagem
            DGListaImputacoes.Rows.Add(imp.NomeFormador,
                                       imp.Vencimento, imp.TaxaCGASSADSE, imp.ValorCGASSADSE,
                                       imp.ValorDiaSubRefeicao, imp.NumeroDiasRefeicao, imp.TotalRefeicao,
                                       imp.HorasSemanais, imp.CustoHoraPOPH,
                                       imp.HorasLectivas, imp.HorasNaoLectivas, imp.TotalHoras, imp.TotalImputado, imp.Tipo
                                       )
            ' The Tag keeps the DTO, so editing and removing reach the same object held by the
            ' view model.
            DGListaImputacoes.LastRow.Tag = imp
        Next
        DGListaImputacoes.Sort(dgtNome, System.ComponentModel.ListSortDirection.Ascending)
        txtTotalImp.Text = sDocFormadores.GetTotalDocs()
        ' Rebuilt from this listing; a repeated IDProfessor would make ToDictionary throw.
        Me.listaFormadoresParaAcumulados = listagem.ToDictionary(Function(x) x.IDProfessor, Function(f) f.NomeFormador)

        'verifica se existem horas a acumular - COM OU SEM DOC A GUARDAR
        Dim temaAcum = ProjectosFSE.DAL.BDConnFunctionsDocFormador.VerificaTemAcumulados(SessionData.ProjectoActivo.Pk_Projecto,
                                                   cmbAno.SelectedValue,
                                                   cmbMes.SelectedValue, UiExtensions.ToList(Me.listaFormadoresParaAcumulados.Keys))
        ' The alert panel shows when these trainers have hours to accumulate for the chosen year
        ' and month; imgAlert and Label3 open them.
        Me.PAAviso.Visible = temaAcum
    End Sub

    ''' <summary>
    ''' The payment date must parse as a date before the MEFF chooser opens; the save itself runs in
    ''' Guarda when the chooser raises MeffEscolhido.
    ''' </summary>
    Private Sub btnGuardar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGuardar.Click
        If Not IsDate(txtPagamento.Text) Then
            MyMsg.W("Data inválida!")
            Return
        End If
        Dim f As New J_EscolheMEFFParaGuardarComSubstituicao()
        f.PopulateForm()
        AddHandler f.MeffEscolhido, AddressOf Guarda
        f.ShowDialog()

    End Sub

    ''' <summary>
    ''' Persists the month's documents with the payment date, the chosen MEFF id and the apagar
    ''' flag. It then publishes the save with this session id and resets the tab.
    ''' </summary>
    Private Sub Guarda(idMEFF As Integer, apagar As Boolean)

        sDocFormadores.GuardaDocumentosDoMes(CDate(txtPagamento.Text), idMEFF, apagar)
        MilaLia.Core.Bus.WeakReferenceBus.Instance().Publish(New Message.DocumentoImputacaoSaved(MyBase.SessionId))
        PopulateForm()
    End Sub

    ''' <summary>
    ''' Needs both year and month; the new document comes back through PassaDocumento.
    ''' </summary>
    Private Sub CmdAdicionarDocumento_Click(sender As Object, e As EventArgs) Handles CmdAdicionarDocumento.Click
        If cmbAno.SelectedValue Is Nothing Then
            MyMsg.W("Tem que escolher um ano primeiro.")
            Exit Sub
        End If
        If cmbMes.SelectedValue Is Nothing Then
            MyMsg.W("Tem que escolher um mês primeiro.")
            Exit Sub
        End If

        Dim f As New JDocFormador()
        f.PopulateForm(Nothing)

        AddHandler f.PassaDocumento, AddressOf RecebeNovoDocumento
        f.ShowDialog()
    End Sub
    ''' <summary>
    ''' Adds the document to the view model and appends a tagged row in the same column order as
    ''' PreencheVencimentos.
    ''' </summary>
    Private Sub RecebeNovoDocumento(doc As Dto.DTODocumentosFormador)
        sDocFormadores.RecebeDocumento(doc)
        DGListaImputacoes.Rows.Add(doc.NomeFormador,
                                   doc.Vencimento, doc.TaxaCGASSADSE, doc.ValorCGASSADSE,
                                   doc.ValorDiaSubRefeicao, doc.NumeroDiasRefeicao, doc.TotalRefeicao,
                                   doc.HorasSemanais, doc.CustoHoraPOPH,
                                   doc.HorasLectivas, doc.HorasNaoLectivas, doc.TotalHoras, doc.TotalImputado, doc.Tipo
                                   )
        DGListaImputacoes.LastRow.Tag = doc
        MyMsg.W("Documento guardado!")
    End Sub
    ''' <summary>
    ''' Edit path from the double-click. Cells of the current row are updated in place by column
    ''' name, so that row must still be current when the dialog returns.
    ''' </summary>
    Private Sub RecebeDocumento(doc As Dto.DTODocumentosFormador)

        sDocFormadores.RecebeDocumento(doc)
        DGListaImputacoes.CurrentRow().Cells(dgtVencimentoMensal.Name).Value = doc.Vencimento
        DGListaImputacoes.CurrentRow().Cells(dgtTaxaSS.Name).Value = doc.TaxaCGASSADSE
        DGListaImputacoes.CurrentRow().Cells(dgtValorSS.Name).Value = doc.ValorCGASSADSE

        DGListaImputacoes.CurrentRow().Cells(dgtSubDia.Name).Value = doc.ValorDiaSubRefeicao
        DGListaImputacoes.CurrentRow().Cells(dgtNDiasUteis.Name).Value = doc.NumeroDiasRefeicao
        DGListaImputacoes.CurrentRow().Cells(dgtTotalRefMensal.Name).Value = doc.TotalRefeicao

        DGListaImputacoes.CurrentRow().Cells(dgtHorasSemanais.Name).Value = doc.HorasSemanais
        DGListaImputacoes.CurrentRow().Cells(dgtCustoHoraPOPH.Name).Value = doc.CustoHoraPOPH

        DGListaImputacoes.CurrentRow().Cells(dgtLectivas.Name).Value = doc.HorasLectivas
        DGListaImputacoes.CurrentRow().Cells(dgtNLectivas.Name).Value = doc.HorasNaoLectivas
        DGListaImputacoes.CurrentRow().Cells(dgtTotalHorasMensais.Name).Value = doc.TotalHoras

        DGListaImputacoes.CurrentRow().Cells(dgtTotalImp.Name).Value = doc.TotalImputado
        DGListaImputacoes.CurrentRow.Tag = doc
        MyMsg.W("Documento guardado!")
    End Sub
    ''' <summary>
    ''' RemoveDoc is passed as the callback and runs only when the user confirms.
    ''' </summary>
    Private Sub CmdRemoverDocumento_Click(sender As Object, e As EventArgs) Handles CmdRemoverDocumento.Click
        MyMsg.YN("Deseja apagar o documento?" & vbCrLf &
                 "Tenha em atenção que caso já tenha guardado, esta ação não vai apagar o documento geral. " &
                 "Se prefirir pode apagar o documento globalmente no separador Doc. Geral.", AddressOf RemoveDoc)
    End Sub

    ''' <summary>
    ''' Removes the row, then the tagged DTO from the view model; nothing is persisted here.
    ''' </summary>
    Private Sub RemoveDoc()
        If DGListaImputacoes.CurrentRow Is Nothing Then Exit Sub
        Dim docFormador As Dto.DTODocumentosFormador = DGListaImputacoes.CurrentRow.Tag
        DGListaImputacoes.Rows.Remove(DGListaImputacoes.CurrentRow)
        sDocFormadores.RemoveDocumento(docFormador)
    End Sub

    ''' <summary>
    ''' Regenerates the default documents, then refills the grid with the recalculated list.
    ''' </summary>
    Private Sub CmdRecalcular_Click(sender As Object, e As EventArgs) Handles CmdRecalcular.Click
        sDocFormadores.GeracaoDocDefault(ApplicationHelper.GetFromApplication.SincronizaHorasNaoLectivas)
        PreencheVencimentos(True)
    End Sub


    ''' <summary>
    ''' Aligns the total box with the left edge of dgtTotalImp by subtracting the widths of the last
    ''' three columns from the grid's right edge; the label sits one column further left, at
    ''' dgtTotalHorasMensais.
    ''' </summary>
    Private Sub TabDocFormadores_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        lblTotal.Left = DGListaImputacoes.Right - (dgtTipo.Width + DataGridViewTextBoxColumn1.Width + dgtTotalImp.Width + dgtTotalHorasMensais.Width)
        txtTotalImp.Left = DGListaImputacoes.Right - (dgtTipo.Width + DataGridViewTextBoxColumn1.Width + dgtTotalImp.Width)

        ' Registration with the bus lets React run; Identity, the session id, names this handler.
        WeakReferenceBus.Instance().Register(Of Message.DocumentoApagado)(Me)
        WeakReferenceBus.Instance().Register(Of Message.ProjectoChanged)(Me)
    End Sub

    ''' <summary>
    ''' The editor opens with the DTO tagged on the current row; its result returns through
    ''' RecebeDocumento.
    ''' </summary>
    Private Sub DGListaImputacoes_CellDoubleClick(sender As Object, e As Gizmox.WebGUI.Forms.DataGridViewCellEventArgs) Handles DGListaImputacoes.CellDoubleClick
        If DataGrids.SkipCellClick(DGListaImputacoes, e) Then Exit Sub

        Dim docFormador As Dto.DTODocumentosFormador = DGListaImputacoes.CurrentRow.Tag
        Dim f As New JDocFormador()
        f.PopulateForm(docFormador)

        AddHandler f.PassaDocumento, AddressOf RecebeDocumento
        f.ShowDialog()
    End Sub

    ''' <summary>
    ''' After a month is blocked, Actualiza clears the fields and resets the tab.
    ''' </summary>
    Private Sub btnBloquearMeses_Click(sender As Object, e As EventArgs) Handles btnBloquearMeses.Click
        Dim f As New J_EscolheMesesParaBloquear()
        f.PopulateForm()
        AddHandler f.MesBloqueado, AddressOf Actualiza
        f.ShowDialog()
    End Sub

    Private Sub Actualiza()
        DGListaImputacoes.Clear
        txtPagamento.Text = ""
        txtTotalImp.Text = ""
        PopulateForm()
    End Sub

    ''' <summary>
    ''' Both message interfaces share the session id as identity.
    ''' </summary>
    Public ReadOnly Property Identity As String Implements IHandle(Of Message.ProjectoChanged).Identity, IHandle(Of Message.DocumentoApagado).Identity
        Get
            Return MyBase.SessionId
        End Get
    End Property

    ''' <summary>
    ''' PopulateForm rebuilds the view model from the session's new project.
    ''' </summary>
    Public Sub React(message As Message.ProjectoChanged) Implements IHandle(Of Message.ProjectoChanged).React
        Me.PopulateForm()
    End Sub

    Public Sub React(message As Message.DocumentoApagado) Implements IHandle(Of Message.DocumentoApagado).React
        Me.PopulateForm()
    End Sub

    ''' <summary>
    ''' Runs the view model's document recovery, then resets the tab.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        sDocFormadores.RecuperacaoDocumentos()
        PopulateForm()
    End Sub

    ''' <summary>
    ''' The admin dialog receives the current document list and the selected month and year.
    ''' </summary>
    Private Sub btDeleteDocs_Click(sender As Object, e As EventArgs) Handles btDeleteDocs.Click
        Dim f As New JApagaDocsAdmin()
        f.PopulateForm(sDocFormadores.GetDocFormadores(ApplicationHelper.GetFromApplication.SincronizaHorasNaoLectivas), cmbMes.SelectedValue, cmbAno.SelectedValue)
        AddHandler f.DocumentosApagados, AddressOf AfterAdminDelete
        f.ShowDialog()
    End Sub

    ''' <summary>
    ''' A fresh view model drops the cached documents. The selection handler then reloads the grid
    ''' with the current combos, which keep their values, unlike after PopulateForm.
    ''' </summary>
    Private Sub AfterAdminDelete()
        sDocFormadores = New DocumentosFormadoresVM(SessionData.ProjectoActivo.Pk_Projecto, SessionData.MedidaCorrente.Pk_Medida)
        cmbSelectedValChanged(cmbAno, Nothing)
    End Sub

    Private Sub imgAlert_Click(sender As Object, e As EventArgs) Handles imgAlert.Click
        AbreAcumulado()
    End Sub
    Private Sub Label3_Click(sender As Object, e As EventArgs) Handles Label3.Click
        AbreAcumulado()
    End Sub
    ''' <summary>
    ''' Passes the trainer dictionary from the last grid fill with the selected year and month.
    ''' </summary>
    Private Sub AbreAcumulado()
        Dim f As New JMostraBanco()
        f.Populate(listaFormadoresParaAcumulados, cmbAno.SelectedValue, cmbMes.SelectedValue)
        f.ShowDialog()
    End Sub
End Class
