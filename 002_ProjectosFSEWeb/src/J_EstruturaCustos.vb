Imports Gizmox.WebGUI.Forms
Imports ProjectosFSE.DAL
Imports ProjectosFSE.Dto
Imports MilaLia.Core.Web
Imports MilaLia.Core.Bus
Imports ProjectosFSE.Web.Message

Partial Public Class J_EstruturaCustos
    Inherits FormBase
    Dim _ENovo As Boolean
    Dim _ProjectoActivo As Projecto
    Dim _IndexLinhaSelecionada = 0

#Region "LOAD INICIAL"
    Dim dirtyWarning As New WarningOnDirty

    Public Sub PopulateForm(Projecto As Projecto, eNovo As Boolean)
        ' Warnings stay off while the form is filled and come back on only after the first year
        ' has loaded.
        dirtyWarning.SetWarningsToEnableTo(False)
        dirtyWarning.SetOriginalWarningControlTemplate()
        _ENovo = eNovo ''indica se o form está a ser visualizado no contexto da criação de um novo projecto
        _ProjectoActivo = Projecto


        PreencheAno()
        dirtyWarning.SetWarningsToEnableTo(True)
    End Sub

    Private Sub PreencheAno()
        ' The handler is detached while the year list is rebound, so setting DataSource does not
        ' load the grid for a year that is still being set up.
        RemoveHandler cmbAno.SelectedValueChanged, AddressOf CmbAnoChanged

        Dim tbAno As New DataTable
        tbAno.Columns.Add("ID", GetType(Integer))
        tbAno.Columns.Add("Valor", GetType(String))
        tbAno.AcceptChanges()

        Dim AnoInicio = _ProjectoActivo.DataInicio.Year
        Dim AnoFim = _ProjectoActivo.DataFim.Year
        ' One entry per calendar year, both ends included: a project from 2019 to 2021 gives 2019,
        ' 2020 and 2021.
        For Ano As Integer = AnoInicio To AnoFim
            tbAno.Rows.Add(Ano, Ano)
        Next

        cmbAno.DataSource = tbAno.DefaultView
        cmbAno.DisplayMember = "Valor"
        cmbAno.ValueMember = "ID"
        cmbAno.SelectedIndex = -1

        AddHandler cmbAno.SelectedValueChanged, AddressOf CmbAnoChanged
        ' Going from -1 to 0 with the handler attached fires exactly one load, for the first year
        ' of the project.
        cmbAno.SelectedIndex = 0
    End Sub

    Private Sub CmbAnoChanged(sender As Object, e As EventArgs)

        PreencheDGEstruturaCustos()
    End Sub

    Private Sub PreencheDGEstruturaCustos()

        DGEstruturaCustos.Clear()

        Dim rubriraServices As New RubricasServices()
        Dim lstRubricasEstruturaCustos = rubriraServices.GetAllRubricas(_ProjectoActivo, cmbAno.SelectedValue)

        For Each Rub In lstRubricasEstruturaCustos
            DGEstruturaCustos.Rows.Add(Rub.Rubrica, Rub.Designacao, Rub.FSE, Rub.Uso, Rub.ClassificacaoEconomica)
            ' The save reads each row's RubricaView back from Tag, so every row added here must
            ' carry one.
            DGEstruturaCustos.LastRow.Tag = Rub
        Next
    End Sub

    Private Sub btnGuardar_Click(sender As Object, e As EventArgs) Handles btnGuardar.Click

        'Construir o Objecto ResumoMontantesRubricaCollection a partir da DG
        'O guardar da DG será convertido para este objecto que é depois enviado para o bus.
        Dim lstResumoMont As New ResumoMontantesRubricaCollection

        'Esta variável serve apenas para quando estamos em editar.
        Dim pkProjecto As Integer = 0
        ' With no active project the items are saved with project key 0.
        If _ProjectoActivo IsNot Nothing Then pkProjecto = _ProjectoActivo.Pk_Projecto

        For Each Linha As DataGridViewRow In DGEstruturaCustos.Rows
            Dim RubView As RubricaView = Linha.Tag
            ' Cells are read by position and must follow the designer column order: 2 is % FSE, 3
            ' is Uso, 4 is Classif. Eco.
            Dim FSE = Linha.Cells(2).Value
            Dim Uso = Linha.Cells(3).Value
            Dim ClassifEco = Linha.Cells(4).Value

            ''Caso a rubrica não exista será criada uma nova ResumoMontantesRubrica .
            ''Caso contrário será actualizada a info da RubricaResumMontante a que corresponde.
            Dim ResumoMontanteRubrica As New DAL.ResumoMontantesRubrica(RubView.Pk_RubricaNoProjecto) With {
                .Fk_Projecto = pkProjecto,  ''Se for edição ou novo projecto.
                .Fk_RubricaEstruturaCustos = RubView.Pk_Rubrica,
                .FSE = FSE,
                .EmUso = Uso,
                .Ano = cmbAno.SelectedValue,
                .ClassificacaoEconomica = ClassifEco
                }

            lstResumoMont.Add(ResumoMontanteRubrica)
        Next

        'Guarda dados na BD.
        lstResumoMont.BatchSave()

        'Cria Mensagem e envia para Bus... Envia a Lista de ResumoMontantesForm.
        If _ENovo Then
            WeakReferenceBus.Instance.Publish(Of ProjectosFSE.Web.Message.RubricaSaved)(New ProjectosFSE.Web.Message.RubricaSaved(SessionId, lstResumoMont))
        End If

        'Envia para actualizar formulário de rubricas.
        WeakReferenceBus.Instance.Publish(Of ProjectosFSE.Web.Message.ProjectoChanged)(New ProjectosFSE.Web.Message.ProjectoChanged(SessionId, SessionData.ProjectoActivo))

        Me.Close()
        Me.Dispose()
    End Sub

    Private Sub DGEstruturaCustos_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGEstruturaCustos.CellDoubleClick

        If DGEstruturaCustos.CurrentRow Is Nothing Then Exit Sub

        ' The chooser answers through an event, so the row is kept here for
        ' PassaClassificacaoEconomica to write into.
        _IndexLinhaSelecionada = e.RowIndex

        Dim currRubricaView As RubricaView = DGEstruturaCustos.CurrentRow.Tag


        ' Column 4 is read-only in the grid, so this chooser is the only way to change it.
        If e.ColumnIndex = 4 AndAlso e.RowIndex >= 0 Then ''se é a classif económica
            Dim su As String = DGEstruturaCustos.Rows(e.RowIndex).Cells(e.ColumnIndex).Value

            Dim escolheClassifEco = New J_EscolheClassifEconomica()
            escolheClassifEco.PopulateForm(su, cmbAno.SelectedValue)
            AddHandler escolheClassifEco.PassaClassificacaoEconomica, AddressOf PassaClassificacaoEconomica
            escolheClassifEco.ShowDialog()
        End If

    End Sub

    Private Sub PassaClassificacaoEconomica(Classif As String)
        DGEstruturaCustos.Rows(_IndexLinhaSelecionada).Cells(4).Value = Classif
        DGEstruturaCustos.Update()
    End Sub

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

    End Sub

    Private Sub J_EstruturaCustos_Load(sender As Object, e As EventArgs) Handles Me.Load
        dirtyWarning.SetWarningControl(btnGuardar)
        dirtyWarning.SetControlsToHandlerWhenDirty(Me)

    End Sub

#End Region


End Class
