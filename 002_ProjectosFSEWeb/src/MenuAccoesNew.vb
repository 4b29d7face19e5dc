' Lists the classes (Accao) of the active project in a combo box and, on each selection, rebuilds
' the characterisation, trainee and trainer tabs for that class. Populate, or a ProjectoChanged
' message from the bus, sets the shared project p and calls PreencheCmbAccoes, which loads lTurmas
' and selects the first entry so cmbAccoesChanged builds the tabs. Synchronisation runs from
' btnSincro: a date dialog raises FazSinc, which copies application settings into fields and
' starts Sincroniza on an ASyncTask, which writes its result into lblData.
Imports MilaLia.Core.Bus
Imports MilaLia.Core.Web
Imports MilaLia.Core.Web.Style
Imports MilaLia.Core.Web.Utils
Imports ProjectosFSE.DAL

Public Class MenuAccoesNew
    Inherits UserControlBase
    Implements IHandle(Of Message.ProjectoChanged)

    ''' <summary>
    ''' Project whose classes are shown; set by Populate or React and read by every tab builder and
    ''' by Sincroniza.
    ''' </summary>
    Private p As DAL.Projecto
    ''' <summary>
    ''' Classes loaded by PreencheCmbAccoes; cmbAccoesChanged looks up the selection here and
    ''' Sincroniza passes the whole list on.
    ''' </summary>
    Private lTurmas As List(Of DAL.Accao)

    ''' <summary>
    ''' FazSinc fills these from the application settings before the task starts, so Sincroniza
    ''' reads the values as they were when the date was chosen.
    ''' </summary>
    Private _temContab As Boolean
    Private _sincIBANs As Boolean
    Private _incluirFaltasRecuperadas As Boolean
    Private _incluirFCT As Boolean
    Private _recuperacaoPelaDataDaFalta As Boolean

#Region "Public Methods"

    Public Sub Populate()
        AddReports()
        p = SessionData.ProjectoActivo
        ' With no active project the combo and tabs are emptied and the method returns before the
        ' sync button and label visibility is set.
        If p Is Nothing Then
            cmbturmas.DataSource = Nothing
            tabCaraterizacao.Controls.Clear()
            tabFormadores.Controls.Clear()
            tabFormandos.Controls.Clear()
            Return
        Else
            PreencheCmbAccoes()
        End If

        btnSincro.Visible = False
        lblData.Visible = False

        ' Sync is offered only when the measure matches an enabled module, e.g. Fk_Medida 4 or 9
        ' needs TemEFA, and Fk_Medida 1 needs TemProfissional.
        Dim temSincro = ((ApplicationHelper.GetFromApplication.TemProfissional And p.Fk_Medida = 1) OrElse
                        (ApplicationHelper.GetFromApplication.TemCEF And p.Fk_Medida = 2) OrElse
                        (ApplicationHelper.GetFromApplication.TemEFA And (p.Fk_Medida = 4 Or p.Fk_Medida = 9))
                        )

        btnSincro.Visible = temSincro
        lblData.Visible = temSincro

        Dim d = New AccoesServices().GetDataActualizacaoMaisRecente(p.Pk_Projecto)
        ' Expects a date part and a time part separated by a space, with the time split by colons;
        ' "D H:M:S" becomes "D - H:M", dropping the seconds.
        If d.Data <> "" Then
            Dim x = Split(d.Data, " ")
            Dim hora = Split(x(1), ":")
            lblData.Text = x(0) & " - " & hora(0) & ":" & hora(1)
            Styler.ForceApply(Me)
        End If

    End Sub

#End Region

#Region "Private Methods"

    Private Sub PreencheCmbAccoes()

        ' Detached so that binding the new source and resetting the index do not run
        ' cmbAccoesChanged against a half-built list.
        RemoveHandler cmbturmas.SelectedValueChanged, AddressOf cmbAccoesChanged

        lTurmas = New AccoesServices().GetListaAccoesDoProjecto(p.Pk_Projecto)
        Dim dt = New DataTable
        dt.Columns.Add("ID", GetType(Integer))
        dt.Columns.Add("Curso", GetType(String))
        dt.AcceptChanges()
        For Each a As Accao In lTurmas
            ' The label joins the class and course names with the year range Ano/(Ano+1).
            dt.Rows.Add(a.Pk_Accao, a.DesignacaoTurma & " - " & a.Designacao & " (" & a.Ano & "/" & (a.Ano + 1) & ")")
        Next

        cmbturmas.DataSource = dt.DefaultView
        cmbturmas.DisplayMember = "Curso"
        cmbturmas.ValueMember = "ID"
        ' Clearing the selection makes the later move to index 0 a real change, so the handler
        ' fires even if the old index was also 0.
        cmbturmas.SelectedIndex = -1

        AddHandler cmbturmas.SelectedValueChanged, AddressOf cmbAccoesChanged

        ' Reattaching first means this selection fires cmbAccoesChanged and builds all three tabs
        ' for the first class. With an empty list nothing is selected and the tabs are cleared.
        If lTurmas.Count > 0 Then
            cmbturmas.SelectedIndex = 0
        Else
            ReportingHelper.Reporting_Turma_Selecionada_Para_Excel = Nothing
            tabCaraterizacao.Controls.Clear()
            tabFormadores.Controls.Clear()
            tabFormandos.Controls.Clear()
        End If

    End Sub

    Private Sub cmbAccoesChanged(ByVal sender As Object, ByVal e As EventArgs)

        Dim ac As Accao
        ' Matches the bound ID column against Pk_Accao; if nothing matches, ac is Nothing and that
        ' is what the tab builders receive.
        ac = lTurmas.Find(Function(x) x.Pk_Accao = cmbturmas.SelectedValue)

        ' Publishes the selected class to ReportingHelper; PreencheCmbAccoes clears it when the
        ' project has no classes.
        ReportingHelper.Reporting_Turma_Selecionada_Para_Excel = ac

        CriaControlCaracterizacao(ac)
        CriaControlFormandos(ac)
        CriaControlFormadores(ac)
    End Sub

#Region "Cria controls"

    ''' <summary>
    ''' The variant depends on calendar years: with DataInicio in year Y and DataFim in Y+2 the
    ''' three-year control is used, in Y+3 the four-year one, and any other span uses the default.
    ''' Measure 1 always gets the default, and the measure is read from SessionData while the dates
    ''' come from p.
    ''' </summary>
    Private Sub CriaControlCaracterizacao(ac As ProjectosFSE.DAL.Accao)

        Dim is3Anos = If(SessionData.ProjectoActivo.Fk_Medida <> 1, ((p.DataFim.Year - p.DataInicio.Year) = 2), False)
        Dim is4Anos = If(SessionData.ProjectoActivo.Fk_Medida <> 1, ((p.DataFim.Year - p.DataInicio.Year) = 3), False)

        tabCaraterizacao.Controls.Clear()

        If is3Anos Then
            Dim tc3 = New TabCaracterizacao3Anos With {.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill}
            tabCaraterizacao.Controls.Add(tc3)
            tc3.populateform(ac)
            Return
        End If
        If is4Anos Then
            Dim tc4 = New TabCaracterizacao4Anos With {.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill}
            tabCaraterizacao.Controls.Add(tc4)
            tc4.populateform(ac)
            Return
        End If

        Dim tc = New TabCaracterizacao With {.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill}
        tabCaraterizacao.Controls.Add(tc)
        tc.populateform(ac)
        Return

    End Sub

    ''' <summary>
    ''' Chooses the trainee control by the same year-span and measure rule as
    ''' CriaControlCaracterizacao.
    ''' </summary>
    Private Sub CriaControlFormandos(ac As ProjectosFSE.DAL.Accao)

        Dim is3Anos = If(SessionData.ProjectoActivo.Fk_Medida <> 1, ((p.DataFim.Year - p.DataInicio.Year) = 2), False)
        Dim is4Anos = If(SessionData.ProjectoActivo.Fk_Medida <> 1, ((p.DataFim.Year - p.DataInicio.Year) = 3), False)

        tabFormandos.Controls.Clear()

        If is3Anos Then
            Dim tc3 = New TabFormandos3Anos With {.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill}
            tabFormandos.Controls.Add(tc3)
            tc3.populateform(ac)
            Return
        End If
        If is4Anos Then
            Dim tc4 = New TabFormandos4Anos With {.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill}
            tabFormandos.Controls.Add(tc4)
            tc4.populateform(ac)
            Return
        End If

        Dim tc = New TabFormandos With {.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill}
        tabFormandos.Controls.Add(tc)
        tc.populateform(ac)
        Return

    End Sub

    ''' <summary>
    ''' Chooses the trainer control by the same year-span and measure rule as
    ''' CriaControlCaracterizacao.
    ''' </summary>
    Private Sub CriaControlFormadores(ac As ProjectosFSE.DAL.Accao)

        Dim is3Anos = If(SessionData.ProjectoActivo.Fk_Medida <> 1, ((p.DataFim.Year - p.DataInicio.Year) = 2), False)
        Dim is4Anos = If(SessionData.ProjectoActivo.Fk_Medida <> 1, ((p.DataFim.Year - p.DataInicio.Year) = 3), False)

        tabFormadores.Controls.Clear()

        If is3Anos Then
            Dim tc3 = New TabFormadores3Anos With {.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill}
            tabFormadores.Controls.Add(tc3)
            tc3.PopulateForm(ac)
            Return
        End If
        If is4Anos Then
            Dim tc4 = New TabFormadores4Anos With {.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill}
            tabFormadores.Controls.Add(tc4)
            tc4.PopulateForm(ac)
            Return
        End If

        Dim tc = New TabFormadores With {.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill}
        tabFormadores.Controls.Add(tc)
        tc.PopulateForm(ac)
        Return

    End Sub

#End Region

#Region "Sincronização"

    ''' <summary>
    ''' Called through the dialog's DataEscolhida event with the chosen date and the IBAN flag.
    ''' </summary>
    Private Sub FazSinc(ByVal data As Date, ByVal sincIBANs As Boolean)
        _sincIBANs = sincIBANs
        _temContab = ApplicationHelper.GetFromApplication().TemInovarContabilidade
        _incluirFaltasRecuperadas = ApplicationHelper.GetFromApplication().ConsiderarFaltasRecuperadas
        _incluirFCT = ApplicationHelper.GetFromApplication().IncluirSumariosNormaisFCT
        _recuperacaoPelaDataDaFalta = ApplicationHelper.GetFromApplication().RecuperarPelaDataDaFalta

        ' Sincroniza gets the chosen date, and OpenErro is passed to ASyncTask as the error
        ' callback.
        Call New ASyncTask(300).Run(AddressOf Sincroniza, data, AddressOf OpenErro)
    End Sub

    Private Sub Sincroniza(ByVal data As Date)
        ' The service gets the measure, the project, its start year, all loaded classes and the
        ' chosen date, and its returned string replaces the last-update text.
        lblData.Text = New SincronizacaoService().FazSincronizacao(p.Fk_Medida, p, p.DataInicio.Year, _temContab, lTurmas, data, _incluirFaltasRecuperadas, _incluirFCT, _recuperacaoPelaDataDaFalta)
    End Sub

    Private Sub OpenErro()

    End Sub

#End Region

    Private Sub AddReports()
        BarraImpressoes1.PopulateForm(New IAmReportButton() {
                                              New btExportaFormadores,
                                              New btExportaFormadoresEntsFormAccao,
                                              New btExportaFormandos,
                                              New btExportaResumoFinal
                                          }.ToList)
    End Sub

#End Region

    ''' <summary>
    ''' The bus identifies this handler by the session id.
    ''' </summary>
    Public ReadOnly Property Identity As String Implements IHandle(Of Message.ProjectoChanged).Identity
        Get
            Return SessionId
        End Get
    End Property

    ''' <summary>
    ''' Reloads the class list for the new project but, unlike Populate, leaves the report buttons
    ''' and the sync button visibility as they are.
    ''' </summary>
    Public Sub React(message As Message.ProjectoChanged) Implements IHandle(Of Message.ProjectoChanged).React
        p = message.Projecto
        PreencheCmbAccoes()
    End Sub

    ''' <summary>
    ''' Registration waits for Load, so React can only run after the control has loaded.
    ''' </summary>
    Private Sub MenuAccoesNew_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Subscribe to ProjectoChanged messages
        WeakReferenceBus.Instance().Register(Of Message.ProjectoChanged)(Me)
    End Sub

    Private Sub btnSincro_Click(sender As Object, e As EventArgs) Handles btnSincro.Click
        ' Each click creates a new dialog and attaches FazSinc to it.
        Dim jPed = New JPedidoDeDatas

        AddHandler jPed.DataEscolhida, AddressOf FazSinc

        jPed.ShowDialog()

    End Sub

End Class
