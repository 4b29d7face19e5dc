' Edits one Projecto. PopulateForm fills the text boxes from a project, or from defaults when
' given Nothing, and sets the _proj, _medida and eNovo fields that CmdGravar_Click reads later, so
' PopulateForm must run before a save. Saving validates through BadDataOn, copies the fields into
' the entity, saves it, and then adds one MEFF and twelve MesesImputacao records if the project
' has none. A new project opens J_EstruturaCustos once and closes through FechaTd when that dialog
' is disposed; otherwise the form closes at once and raises Saved. Each completed save publishes
' ProjectoSaved, and the form takes RubricaSaved messages from the same bus.
Imports System.Convert
Imports ProjectosFSE.DAL
Imports MilaLia.Core.Bus
Imports MilaLia.Core.Bus.Message
Imports MilaLia.Core.Extensions
Imports SubSonic
Imports MilaLia.Core.Web
Imports System.Linq


Public Class J_InserirProjecto
    Inherits MilaLia.Core.Web.FormBase
    Implements MilaLia.Core.Bus.IHandle(Of Message.RubricaSaved)


 ''' <summary>
 ''' Raised only after this form has been closed and disposed, either directly in CmdGravar_Click or
 ''' from FechaTd.
 ''' </summary>
 Public Event Saved()

''' <summary>
''' Passing Nothing keeps _proj empty and eNovo True, so the escalão defaults stay and
''' CmdEstruturaCustos stays hidden. The fields are filled between the two SetWarningsToEnableTo
''' calls on dirtyWarning.
''' </summary>
Public Sub PopulateForm(ByVal proj As Projecto)

    eNovo = True
    dirtyWarning.SetWarningsToEnableTo(False)
    dirtyWarning.SetOriginalWarningControlTemplate()


        ' CmdGravar_Click reads _medida.Pk_Medida, so a save without a prior PopulateForm has no
        ' measure.
        _medida = SessionData.MedidaCorrente
        Me.CmdEstruturaCustos.Visible = False
        
        ' The defaults use a comma decimal separator, so IsNumeric and the later conversions must
        ' run under a culture that reads the comma as decimal.
        Me.txtEscalaoA.Text = "163,00"
        Me.txtEscalaoB.Text = "81,50"
        Me.txtEscalaoC.Text = "36,75"
       


        If proj IsNot Nothing Then
            _proj = proj
            eNovo = False
            Me.CmdEstruturaCustos.Visible = True
        Me.txtNumeroProjecto.Text = proj.Numero

            Me.txtPOCH.Text = proj.NumPOCH

            Me.txtDataInicio.Text = proj.DataInicio.To_ddmmyyyy_ZeroPadded
            Me.txtDataFim.Text = proj.DataFim.To_ddmmyyyy_ZeroPadded
            Me.txtPercentagemFSE.Text = proj.PercentagemFSE
            Me.chkProjectoActivo.Checked = proj.Activo
            Me.ckbAlimentacaoEmEspecie.Checked = proj.AlimentacaoEspecie
            Me.ckbAlojamentoEmEspecie.Checked = proj.AlojamentoEspecie
            Me.ckbTransportesEmEspecie.Checked = proj.TransporteEspecie
            Me.txtNAlunosProj.Text = proj.NumAlunosProjecto
            Me.txtNTotalAlunos.Text = proj.NumTotalAlunosProjecto
            ' FazCalculo gives the percentage, for example 25 pupils of 200 shows 12.5.
            Me.txtResultadoAlunos.Text = FazCalculo(proj.NumAlunosProjecto, proj.NumTotalAlunosProjecto)
            Me.txtNTurmaProj.Text = proj.NumTurmasProjecto
            Me.txtNTotalTurmas.Text = proj.NumTotalTurmasProjecto
            Me.txtResultadoTurmas.Text = FazCalculo(proj.NumTurmasProjecto, proj.NumTotalTurmasProjecto)
            Me.txtTaxaImputacao.Text = proj.TaxaImputacao

            Me.txtNMeses.Text = proj.NumeroMesesParaVencimento

            Me.txtEscalaoA.Text = proj.TaxaEscalaoA
            Me.txtEscalaoB.Text = proj.TaxaEscalaoB
            Me.txtEscalaoC.Text = proj.TaxaEscalaoC
            Me.txtNumMin.Text = proj.NumMinParaCalculos


        End If
    dirtyWarning.SetWarningsToEnableTo(True)
    End Sub

    ''' <summary>
    ''' Returns True when any check fails and shows all collected messages in one warning. Messages
    ''' build up with &amp;=; the date-order message replaces s, but it is only reached when s is
    ''' still empty.
    ''' </summary>
    Private Function BadDataOn() As Boolean


        Dim s As String = ""


        If Not IsDate(Me.txtDataInicio.Text) Then
            s = "Data de inicio invalida!" & vbCrLf
        End If

        If Not IsDate(Me.txtDataFim.Text) Then
            s &= "Data de fim invalida!" & vbCrLf
        End If
        If Not (IsNumeric(Me.txtNMeses.Text)) Then
            s &= "O numero de meses para calculo tem q ser numérico!" & vbCrLf
        End If

        ' The s = "" guard keeps CDate from running unless both dates parsed and the month count
        ' was numeric.
        If s = "" AndAlso CDate(Me.txtDataInicio.Text) > CDate(Me.txtDataFim.Text) Then
            s = "A data de inicio não pode ser superior a data de fim!" & vbCrLf

        End If

        If Not (IsNumeric(Me.txtEscalaoA.Text)) Then
            s &= "Verba para o escalão A inválido!" & vbCrLf
        End If

        If Not (IsNumeric(Me.txtEscalaoB.Text)) Then
            s &= "Verba para o escalão B inválido!" & vbCrLf
        End If

        Dim ProjectoActivo As Projecto
        Dim ProjectoServices As New ProjectosFSE.DAL.ProjectosServices
        ProjectoActivo = ProjectoServices.GetProjectoActivo(SessionData.MedidaCorrente)


        ' The active-project rule applies when the returned project has Pk_Projecto 0 or when the
        ' project being edited is the only active one of the measure. Then this project must be
        ' saved with Ativo checked.
        If ProjectoActivo IsNot Nothing Then
            ' For example, with active projects 5 and 7 in the measure and project 5 being edited,
            ' project 7 exists, so 5 may be unchecked. A new project (_proj Nothing) only meets
            ' the rule through Pk_Projecto = 0.
            If ProjectoActivo.Pk_Projecto = 0 OrElse (_proj IsNot Nothing AndAlso Not ProjectosFSE.DAL.ProjectosServices.GetListaProjetosAtivosNaMedida(SessionData.MedidaCorrente.Pk_Medida).Exists(Function(x) x.Pk_Projecto <> _proj.Pk_Projecto)) Then
                If Me.chkProjectoActivo.Checked = False Then
                    s = s & "Tem que existir um projecto activo."
                End If

            End If
        End If


        If s <> "" Then
            MyMsg.W(s)
            Return True
        Else
            Return False
        End If


    End Function


    ''' <summary>
    ''' The order is validate, duration check, copy fields, save the project, seed the child
    ''' records, then close or open the cost structure, then publish.
    ''' </summary>
    Private Sub CmdGravar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdGravar.Click

        If BadDataOn() Then Exit Sub

        ' This is the only place a new entity is made, so _proj is Nothing only before the first
        ' save of a new project.
        If _proj Is Nothing Then _proj = New Projecto

        _proj.Numero = txtNumeroProjecto.Text

        ' Element 2 of the split is taken as the year, for example "01-09-2023" gives 2023.
        Dim datainicio() As String = Split(Me.txtDataInicio.Text, "-")
        '... and the same for datafim
        Dim datafim() As String = Split(Me.txtDataFim.Text, "-")

        ' For measure 1, the end year must be the start year plus one: 01-09-2023 to 31-08-2024
        ' passes, and 01-01-2023 to 31-12-2023 is refused.
        If (CInt(datainicio(2)) + 1) <> CInt(datafim(2)) And _medida.Pk_Medida = 1 Then
            MyMsg.W("Um projecto Profissional tem que ter a duração de um ano.")
            Exit Sub
        End If

        _proj.AlimentacaoEspecie = Me.ckbAlimentacaoEmEspecie.Checked
        _proj.AlojamentoEspecie = Me.ckbAlojamentoEmEspecie.Checked
        _proj.TransporteEspecie = Me.ckbTransportesEmEspecie.Checked
        _proj.NumAlunosProjecto = ProjectosFSE.DAL.UtilService.CDouble(Me.txtNAlunosProj.Text)
        _proj.NumTotalAlunosProjecto = ProjectosFSE.DAL.UtilService.CDouble(Me.txtNTotalAlunos.Text)
        _proj.NumTurmasProjecto = ProjectosFSE.DAL.UtilService.CDouble(Me.txtNTurmaProj.Text)
        _proj.NumTotalTurmasProjecto = ProjectosFSE.DAL.UtilService.CDouble(Me.txtNTotalTurmas.Text)
        _proj.TaxaImputacao = ProjectosFSE.DAL.UtilService.CDouble(Me.txtTaxaImputacao.Text)
        ' The dates are taken from the text as it stands. BadDataOn has already checked them with
        ' IsDate.
        _proj.DataInicio = Me.txtDataInicio.Text
        _proj.DataFim = Me.txtDataFim.Text
        _proj.PercentagemFSE = ProjectosFSE.DAL.UtilService.CDouble(Me.txtPercentagemFSE.Text)
        _proj.Fk_Medida = _medida.Pk_Medida
        _proj.NumeroMesesParaVencimento = CInt(Me.txtNMeses.Text)

        _proj.TaxaEscalaoA = CDouble(Me.txtEscalaoA.Text)
        _proj.TaxaEscalaoB = CDouble(Me.txtEscalaoB.Text)
        _proj.TaxaEscalaoC = CDouble(Me.txtEscalaoC.Text)
        _proj.NumMinParaCalculos = CDouble(Me.txtNumMin.Text)
        _proj.Activo = Me.chkProjectoActivo.Checked


        ' Must come before the child records, which need the key that this save gives
        ' _proj.Pk_Projecto.
        _proj.Save()

        ' Runs only when the project has no MEFF yet, so saving again adds no duplicate. The
        ' designation is "1/" plus the start year, for example "1/2023".
        If (New MEFFCollection).Where(MEFF.Columns.Fk_Projecto, _proj.Pk_Projecto).Load.Count = 0 Then
            Dim t As New MEFF
            t.Fk_Projecto = _proj.Pk_Projecto
            t.Designacao = "1/" & _proj.DataInicio.Date.Year

            t.Save()

        End If


        ' Seeds twelve unlocked months, numbered 1 to 12 and named by UtilService.NomeDoMes, only
        ' when the project has none.
        If (New MesesImputacaoCollection).Where(MesesImputacao.Columns.Fk_Projecto, _proj.Pk_Projecto).Load.Count = 0 Then

            For zz As Integer = 1 To 12
                Dim t As New MesesImputacao
                t.Fk_Projecto = _proj.Pk_Projecto
                t.NumeracaoMes = zz
                t.NomeMes = ProjectosFSE.DAL.UtilService.NomeDoMes(zz)
                t.Bloqueado = False

                t.Save()
            Next

        End If


        ' eNovo stays True after the first save, so jaAbriuUmaVez makes a second save of the same
        ' new project take the Else branch instead of reopening the dialog.
        If eNovo AndAlso jaAbriuUmaVez = False Then
            jaAbriuUmaVez = True
            Dim t As New J_EstruturaCustos
            t.PopulateForm(_proj, eNovo)
            ' Closing is left to FechaTd, which runs when the cost-structure dialog is disposed.
            AddHandler t.Disposed, AddressOf FechaTd
            t.ShowDialog()

        Else


        Me.Close()
        Me.Dispose()


            ' Raised after Dispose, so handlers must not count on this form's controls.
            RaiseEvent Saved()

        End If


        ' Reached in both branches, after ShowDialog returns or after this form has been disposed.
        WeakReferenceBus.Instance().Publish(New Message.ProjectoSaved(Me.SessionId, _proj))

    End Sub

    Dim jaAbriuUmaVez As Boolean
    ''' <summary>
    ''' Closes and disposes this form and raises Saved once the cost-structure dialog from the first
    ''' save of a new project is disposed.
    ''' </summary>
    Private Sub FechaTd()
        Me.Close()
        Me.Dispose()


        RaiseEvent Saved()


    End Sub

    ''' <summary>
    ''' The button is visible only after PopulateForm received an existing project, so _proj is set
    ''' here.
    ''' </summary>
    Private Sub CmdEstruturaCustos_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdEstruturaCustos.Click
        Dim t As New J_EstruturaCustos
        t.PopulateForm(_proj, eNovo)

        t.ShowDialog()

    End Sub

    Private Sub txtDataFim_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ' The chosen date comes back through the NovaData event, which PassaNovaDataFim writes
        ' into txtDataFim.
        Dim t As New JInsereData
        t.PopulateForm("Hora Inválida", Me.txtDataFim.Text, True)
        AddHandler t.NovaData, AddressOf PassaNovaDataFim

        t.ShowDialog()

    End Sub

    Private Sub PassaNovaDataFim(ByVal NovaData As String)
        Me.txtDataFim.Text = NovaData
    End Sub

    ''' <summary>
    ''' Returns the session id that forms implementing IView must return to support a proper view-subscriber relationship;
    ''' </summary>
    Public ReadOnly Property Identity() As String Implements MilaLia.Core.Bus.IHandle(Of Message.RubricaSaved).Identity
        Get
            Return Me.SessionId
        End Get
    End Property

    ''' <summary>
    ''' Each message replaces the previously stored summary list.
    ''' </summary>
    Public Sub React(ByVal message As Message.RubricaSaved) Implements MilaLia.Core.Bus.IHandle(Of Message.RubricaSaved).React

        Me.ListaResumoParaGravar = message.ResumoMontantesRubrica

    End Sub

    Private ListaResumoParaGravar As ProjectosFSE.DAL.ResumoMontantesRubricaCollection
    Dim _proj As Projecto
    Dim _medida As Medida
    Private eNovo As Boolean
    Private dirtyWarning As New WarningOnDirty
    Private Sub J_InserirProjecto_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Messages are only received after Load registers the form; Identity returns SessionId for
        ' the bus to match.
        WeakReferenceBus.Instance().Register(Of Message.RubricaSaved)(Me)

        dirtyWarning.SetWarningControl(Me.CmdGravar)
        ' The form itself is passed as the root control for dirty tracking.
        dirtyWarning.SetControlsToHandlerWhenDirty(New Gizmox.WebGUI.Forms.Control() {Me})


        
    End Sub

    ''' <summary>
    ''' Returns 0 when either value is 0, so there is no division by zero. Otherwise it gives the
    ''' percentage rounded to two places, for example 3 of 7 gives 42.86.
    ''' </summary>
    Private Function FazCalculo(ByVal Valor1 As Double, ByVal Valor2 As Double) As Double


        If (Valor1 = 0 Or Valor2 = 0) Then
            Return (0)
        Else
            Return Math.Round((Valor1 / Valor2) * 100, 2)
        End If

    End Function

    ''' <summary>
    ''' The eight handlers below redo the pupil or class percentage when Enter is pressed in either
    ''' of the two related fields or when it loses focus.
    ''' </summary>
    Private Sub txtNAlunosProj_EnterKeyDown(ByVal objSender As Object, ByVal objArgs As Gizmox.WebGUI.Forms.KeyEventArgs) Handles txtNAlunosProj.EnterKeyDown
        Me.txtResultadoAlunos.Text = FazCalculo(CDouble(Me.txtNAlunosProj.Text), CDouble(Me.txtNTotalAlunos.Text))
    End Sub

    Private Sub txtNAlunosProj_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNAlunosProj.LostFocus
        Me.txtResultadoAlunos.Text = FazCalculo(CDouble(Me.txtNAlunosProj.Text), CDouble(Me.txtNTotalAlunos.Text))
    End Sub

    Private Sub txtNTotalAlunos_EnterKeyDown(ByVal objSender As Object, ByVal objArgs As Gizmox.WebGUI.Forms.KeyEventArgs) Handles txtNTotalAlunos.EnterKeyDown
        Me.txtResultadoAlunos.Text = FazCalculo(CDouble(Me.txtNAlunosProj.Text), CDouble(Me.txtNTotalAlunos.Text))
    End Sub

    Private Sub txtNTotalAlunos_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNTotalAlunos.LostFocus
        Me.txtResultadoAlunos.Text = FazCalculo(CDouble(Me.txtNAlunosProj.Text), CDouble(Me.txtNTotalAlunos.Text))
    End Sub

    Private Sub txtNTurmaProj_EnterKeyDown(ByVal objSender As Object, ByVal objArgs As Gizmox.WebGUI.Forms.KeyEventArgs) Handles txtNTurmaProj.EnterKeyDown
        Me.txtResultadoTurmas.Text = FazCalculo(CDouble(Me.txtNTurmaProj.Text), CDouble(Me.txtNTotalTurmas.Text))
    End Sub

    Private Sub txtNTurmaProj_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNTurmaProj.LostFocus
        Me.txtResultadoTurmas.Text = FazCalculo(CDouble(Me.txtNTurmaProj.Text), CDouble(Me.txtNTotalTurmas.Text))
    End Sub

    Private Sub txtNTotalTurmas_EnterKeyDown(ByVal objSender As Object, ByVal objArgs As Gizmox.WebGUI.Forms.KeyEventArgs) Handles txtNTotalTurmas.EnterKeyDown
        Me.txtResultadoTurmas.Text = FazCalculo(CDouble(Me.txtNTurmaProj.Text), CDouble(Me.txtNTotalTurmas.Text))
    End Sub

    Private Sub txtNTotalTurmas_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNTotalTurmas.LostFocus
        Me.txtResultadoTurmas.Text = FazCalculo(CDouble(Me.txtNTurmaProj.Text), CDouble(Me.txtNTotalTurmas.Text))
    End Sub

    ''' <summary>
    ''' Only shows J_ValorEscaloes. The escalão fields on this form are not refreshed from it.
    ''' </summary>
    Private Sub btValorEsc_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btValorEsc.Click
        Dim j As New J_ValorEscaloes
        j.PopulateForm()
        j.ShowDialog()
    End Sub

    
End Class
