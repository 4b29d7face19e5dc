' Edits a project record that is always flagged as PT2020, or creates one. PopulateForm fills the
' controls from an existing project, or keeps the defaults when none is given, with dirty tracking
' paused while it does so. The save button runs the checks in BadDataOn, copies the controls into
' the entity and saves it, then makes sure the project has one MEFF and twelve imputation months,
' and publishes ProjectoSaved on the bus. A first save opens the cost-structure dialog and closes
' this form once that dialog is disposed; a later save closes the form at once and raises Saved.
' The Load handler registers the form for RubricaSaved messages, whose summary is stored by React.
Imports MilaLia.Core.Web
Imports ProjectosFSE.DAL
Imports MilaLia.Core.Bus

Public Class JProjectoPT2020
    Inherits FormBase
    Implements IHandle(Of Message.RubricaSaved)

    ''' <summary>
    ''' Raised only after this form has been closed and disposed, either right after saving or from
    ''' FechaTd when the cost-structure dialog goes away.
    ''' </summary>
    Public Event Saved()
    ''' <summary>
    ''' Stays Nothing until PopulateForm receives a project or the first save creates one;
    ''' CmdGravar_Click treats Nothing as the first-time path.
    ''' </summary>
    Private _proj As DAL.Projecto
    ''' <summary>
    ''' Replaced by React each time a RubricaSaved message arrives.
    ''' </summary>
    Private ListaResumoParaGravar As ResumoMontantesRubricaCollection
    ''' <summary>
    ''' Set up in the Load handler, where CmdGravar is its warning control and the whole form is
    ''' watched for changes.
    ''' </summary>
    Private dirtyWarning As New WarningOnDirty


    Public Sub PopulateForm(ByVal proj As Projecto)

        ' Warnings are switched off while controls are filled in code, so loading values does not
        ' mark the form dirty; they come back on at the end of this method.
        dirtyWarning.SetWarningsToEnableTo(False)
        dirtyWarning.SetOriginalWarningControlTemplate()

        ' A new project has nothing to pass to the cost-structure dialog, so the button is shown
        ' only once a project is loaded.
        CmdEstruturaCustos.Visible = False

        ' Default rate texts for a new project; for an existing project they are overwritten below
        ' with the stored rates.
        txtEscalaoA.Text = "163,00"
        txtEscalaoB.Text = "81,50"
        txtEscalaoC.Text = "36,75"

        If Not proj Is Nothing Then
            _proj = proj
            CmdEstruturaCustos.Visible = True
            txtNumeroProjecto.Text = proj.Numero
            txtDataInicio.Text = proj.DataInicio
            txtDataFim.Text = proj.DataFim
            txtPercentagemFSE.Text = proj.PercentagemFSE
            chkProjectoActivo.Checked = proj.Activo
            ckbAlimentacaoEmEspecie.Checked = proj.AlimentacaoEspecie
            ckbAlojamentoEmEspecie.Checked = proj.AlojamentoEspecie
            ckbTransportesEmEspecie.Checked = proj.TransporteEspecie
            txtNAlunosProj.Text = proj.NumAlunosProjecto
            txtNTotalAlunos.Text = proj.NumTotalAlunosProjecto
            ' The result box shows a percentage, for example 30 pupils out of 120 gives 25.
            txtResultadoAlunos.Text = FazCalculo(proj.NumAlunosProjecto, proj.NumTotalAlunosProjecto)
            txtNTurmaProj.Text = proj.NumTurmasProjecto
            txtNTotalTurmas.Text = proj.NumTotalTurmasProjecto
            txtResultadoTurmas.Text = FazCalculo(proj.NumTurmasProjecto, proj.NumTotalTurmasProjecto)
            txtTaxaImputacao.Text = proj.TaxaImputacao

            txtNMeses.Text = proj.NumeroMesesParaVencimento

            txtEscalaoA.Text = proj.TaxaEscalaoA
            txtEscalaoB.Text = proj.TaxaEscalaoB
            txtEscalaoC.Text = proj.TaxaEscalaoC

            txtNumMin.Text = proj.NumMinParaCalculos

        End If

        dirtyWarning.SetWarningsToEnableTo(True)

    End Sub

    ''' <summary>
    ''' Returns True when at least one check fails, after showing all the messages together in one
    ''' warning; False means the save may go ahead.
    ''' </summary>
    Private Function BadDataOn() As Boolean
        Dim strMsg As String = ""

        If Not IsDate(txtDataInicio.Text) Then
            strMsg = "Data de inicio invalida!" + vbCrLf
        End If

        If Not IsDate(txtDataFim.Text) Then
            strMsg += "Data de fim invalida!" + vbCrLf
        End If

        If Not IsNumeric(txtNMeses.Text) Then
            strMsg += "O numero de meses para calculo tem que ser numérico!" + vbCrLf
        End If

        ' The dates are compared only when no earlier message exists, so CDate is never called on
        ' text that failed IsDate. An invalid month count also skips this comparison.
        If strMsg = "" AndAlso CDate(txtDataInicio.Text) > CDate(txtDataFim.Text) Then
            strMsg = "A data de inicio não pode ser superior a data de fim!" + vbCrLf
        End If

        If Not IsNumeric(txtEscalaoA.Text) Then
            strMsg += "Verba para o escalão A inválido!" + vbCrLf
        End If

        If Not IsNumeric(txtEscalaoB.Text) Then
            strMsg += "Verba para o escalão B inválido!" + vbCrLf
        End If

        ' Unticking Activo is refused when the active project of the current medida has key 0, or
        ' when no active project in the medida other than this one exists. In either case at least
        ' one active project has to remain.
        Dim proj As Projecto = New ProjectosServices().GetProjectoActivo(SessionData.MedidaCorrente)
        If Not proj Is Nothing Then
            If (proj.Pk_Projecto = 0 OrElse (_proj IsNot Nothing AndAlso Not ProjectosServices.GetListaProjetosAtivosNaMedida(SessionData.MedidaCorrente.Pk_Medida).Exists(Function(x) x.Pk_Projecto <> _proj.Pk_Projecto))) And chkProjectoActivo.Checked = False Then
                strMsg += "Tem que existir um projecto activo."
            End If
        End If

        ' Messages are joined with line breaks, so the user sees every problem in one warning.
        If strMsg <> "" Then
            MyMsg.W(strMsg)
            Return True
        Else
            Return False
        End If

    End Function

    Private Sub CmdGravar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdGravar.Click
        ' Remembers whether this save created the project, because that decides whether the form
        ' opens the cost-structure dialog or closes straight away.
        Dim bFirstTime As Boolean = False

        '================================================== verificar datas ===============================================
        If Not BadDataOn() Then

            '================================================== gravar projecto ===============================================
            If _proj Is Nothing Then
                bFirstTime = True
                _proj = New Projecto
            End If

            _proj.Numero = txtNumeroProjecto.Text
            _proj.AlimentacaoEspecie = ckbAlimentacaoEmEspecie.Checked
            _proj.AlojamentoEspecie = ckbAlojamentoEmEspecie.Checked
            _proj.TransporteEspecie = ckbTransportesEmEspecie.Checked
            _proj.NumAlunosProjecto = UtilService.CDouble(txtNAlunosProj.Text)
            _proj.NumTotalAlunosProjecto = UtilService.CDouble(txtNTotalAlunos.Text)
            _proj.NumTurmasProjecto = UtilService.CDouble(txtNTurmaProj.Text)
            _proj.NumTotalTurmasProjecto = UtilService.CDouble(txtNTotalTurmas.Text)
            _proj.TaxaImputacao = UtilService.CDouble(txtTaxaImputacao.Text)
            _proj.DataInicio = CDate(txtDataInicio.Text)
            _proj.DataFim = CDate(txtDataFim.Text)
            ' CInt rounds to the nearest whole number and sends halves to the even side, so 12.5
            ' becomes 12 and 13.5 becomes 14.
            _proj.PercentagemFSE = CInt(UtilService.CDouble(txtPercentagemFSE.Text))
            _proj.Fk_Medida = SessionData.MedidaCorrente.Pk_Medida
            ' BadDataOn already required this text to be numeric; any fraction is rounded by CInt.
            _proj.NumeroMesesParaVencimento = CInt(txtNMeses.Text)

            _proj.TaxaEscalaoA = Utils.CDouble(txtEscalaoA.Text)
            _proj.TaxaEscalaoB = Utils.CDouble(txtEscalaoB.Text)
            _proj.TaxaEscalaoC = Utils.CDouble(txtEscalaoC.Text)

            _proj.NumMinParaCalculos = Utils.CDouble(txtNumMin.Text)

            _proj.Activo = chkProjectoActivo.Checked
            _proj.ProjetoPT2020 = True

            ' The MEFF and month queries below look up rows by Pk_Projecto, so they have to run
            ' after this Save.
            _proj.Save()

            '================================================== criar MEFF caso nao exista ===============================================
            Dim meffColl As MEFFCollection = New MEFFCollection().Where(MEFF.Columns.Fk_Projecto, _proj.Pk_Projecto).Load()
            ' A MEFF is added only when the project has none. Its designation is "1/" followed by
            ' the year of the start date.
            If meffColl.Count = 0 Then
                Dim m As MEFF = New MEFF
                m.Fk_Projecto = _proj.Pk_Projecto
                m.Designacao = "1/" & _proj.DataInicio.Date.Year
                m.Save()
            End If

            '================================================== criar meses de imputação caso nao existam ===============================================
            Dim meses As MesesImputacaoCollection = New MesesImputacaoCollection().Where(MesesImputacao.Columns.Fk_Projecto, _proj.Pk_Projecto).Load()
            ' Months 1 to 12 are created unlocked, and only when the project has no months at all;
            ' existing months are left as they are.
            If meses.Count = 0 Then
                For mes As Integer = 1 To 12
                    Dim mi As New MesesImputacao
                    mi.Fk_Projecto = _proj.Pk_Projecto
                    mi.NumeracaoMes = mes
                    mi.NomeMes = UtilService.NomeDoMes(mes)
                    mi.Bloqueado = False
                    mi.Save()
                Next
            End If

            ' Published on every successful save, before either closing path runs.
            WeakReferenceBus.Instance().Publish(Of Message.ProjectoSaved)(New Message.ProjectoSaved(SessionId, _proj))
            If bFirstTime Then
                Dim TdCustos As New J_EstruturaCustos
                ' _proj is always set at this point, so the second argument is False.
                TdCustos.PopulateForm(_proj, _proj Is Nothing)
                ' FechaTd closes this form only after the user is done with the cost-structure
                ' dialog.
                AddHandler TdCustos.Disposed, AddressOf FechaTd

                TdCustos.ShowDialog()

            Else
                ' The form is closed and disposed before Saved is raised, so listeners react after
                ' it is gone.
                Me.Close()
                Me.Dispose()
                RaiseEvent Saved()
            End If
        End If

    End Sub

    Private Sub FechaTd()
        Me.Close()
        Me.Dispose()
        RaiseEvent Saved()
    End Sub
    ''' <summary>
    ''' Reachable only when the button is visible, which PopulateForm allows only when a project was
    ''' loaded.
    ''' </summary>
    Private Sub CmdEstruturaCustos_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdEstruturaCustos.Click
        Dim TdCustos As New J_EstruturaCustos
        TdCustos.PopulateForm(_proj, _proj Is Nothing)
        TdCustos.ShowDialog()
    End Sub

    ''' <summary>
    ''' Opens the date dialog with the current end date; the chosen date comes back through NovaData
    ''' into PassaNovaDataFim.
    ''' </summary>
    Private Sub txtDataFim_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim frmInsereData As New JInsereData
        frmInsereData.PopulateForm("Hora Inválida", Me.txtDataFim.Text, True)
        AddHandler frmInsereData.NovaData, AddressOf PassaNovaDataFim
        frmInsereData.ShowDialog()

    End Sub

    Private Sub PassaNovaDataFim(ByVal NovaData As String)
        txtDataFim.Text = NovaData
    End Sub

    ''' <summary>
    ''' Identifies this handler to the bus by the session id.
    ''' </summary>
    Public ReadOnly Property Identity As String Implements MilaLia.Core.Bus.IHandle(Of Web.Message.RubricaSaved).Identity
        Get
            Return SessionId
        End Get
    End Property

    ''' <summary>
    ''' Keeps only the latest summary; an earlier one is overwritten.
    ''' </summary>
    Public Sub React(message As Message.RubricaSaved) Implements MilaLia.Core.Bus.IHandle(Of Web.Message.RubricaSaved).React
        ListaResumoParaGravar = message.ResumoMontantesRubrica

    End Sub

    Private Sub J_InserirProjecto_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' Registration happens at load, so RubricaSaved messages published before the form loads
        ' are not received.
        WeakReferenceBus.Instance().Register(Of Message.RubricaSaved)(Me)
        dirtyWarning.SetWarningControl(Me.CmdGravar)
        dirtyWarning.SetControlsToHandlerWhenDirty(New Gizmox.WebGUI.Forms.Control() {Me})

    End Sub

    ''' <summary>
    ''' Gives Valor1 as a percentage of Valor2, rounded to two decimals, for example 7 and 9 give
    ''' 77.78. Nothing for a Double is 0, so a zero in either argument returns 0, which also
    ''' prevents division by zero.
    ''' </summary>
    Private Function FazCalculo(Valor1 As Double, Valor2 As Double) As Double
        Dim retorno As Double
        If Valor1 = Nothing Or Valor2 = Nothing Then
            retorno = Nothing
        Else
            retorno = Math.Round((Valor1 / Valor2) * 100, 2)
        End If
        Return retorno

    End Function

    ''' <summary>
    ''' The pupil and class percentages are recalculated both on Enter and on focus loss in each of
    ''' their input boxes.
    ''' </summary>
    Private Sub txtNAlunosProj_EnterKeyDown(ByVal objSender As Object, ByVal objArgs As Gizmox.WebGUI.Forms.KeyEventArgs) Handles txtNAlunosProj.EnterKeyDown
        txtResultadoAlunos.Text = FazCalculo(Utils.CDouble(txtNAlunosProj.Text), Utils.CDouble(txtNTotalAlunos.Text))
    End Sub

    Private Sub txtNAlunosProj_LostFocus(sender As Object, e As EventArgs) Handles txtNAlunosProj.LostFocus
        txtResultadoAlunos.Text = FazCalculo(Utils.CDouble(txtNAlunosProj.Text), Utils.CDouble(txtNTotalAlunos.Text))
    End Sub

    Private Sub txtNTotalAlunos_EnterKeyDown(ByVal objSender As Object, ByVal objArgs As Gizmox.WebGUI.Forms.KeyEventArgs) Handles txtNTotalAlunos.EnterKeyDown
        txtResultadoAlunos.Text = FazCalculo(Utils.CDouble(txtNAlunosProj.Text), Utils.CDouble(txtNTotalAlunos.Text))
    End Sub

    Private Sub txtNTotalAlunos_LostFocus(sender As Object, e As EventArgs) Handles txtNTotalAlunos.LostFocus
        txtResultadoAlunos.Text = FazCalculo(Utils.CDouble(txtNAlunosProj.Text), Utils.CDouble(txtNTotalAlunos.Text))
    End Sub

    Private Sub txtNTurmaProj_EnterKeyDown(ByVal objSender As Object, ByVal objArgs As Gizmox.WebGUI.Forms.KeyEventArgs) Handles txtNTurmaProj.EnterKeyDown
        txtResultadoTurmas.Text = FazCalculo(Utils.CDouble(txtNTurmaProj.Text), Utils.CDouble(txtNTotalTurmas.Text))
    End Sub

    Private Sub txtNTurmaProj_LostFocus(sender As Object, e As EventArgs) Handles txtNTurmaProj.LostFocus
        txtResultadoTurmas.Text = FazCalculo(Utils.CDouble(txtNTurmaProj.Text), Utils.CDouble(txtNTotalTurmas.Text))
    End Sub

    Private Sub txtNTotalTurmas_EnterKeyDown(ByVal objSender As Object, ByVal objArgs As Gizmox.WebGUI.Forms.KeyEventArgs) Handles txtNTotalTurmas.EnterKeyDown
        txtResultadoTurmas.Text = FazCalculo(Utils.CDouble(txtNTurmaProj.Text), Utils.CDouble(txtNTotalTurmas.Text))
    End Sub

    Private Sub txtNTotalTurmas_LostFocus(sender As Object, e As EventArgs) Handles txtNTotalTurmas.LostFocus
        txtResultadoTurmas.Text = FazCalculo(Utils.CDouble(txtNTurmaProj.Text), Utils.CDouble(txtNTotalTurmas.Text))
    End Sub

    ''' <summary>
    ''' Opens the rate-scale value dialog modally; nothing is read back from it.
    ''' </summary>
    Private Sub btValorEsc_Click(sender As Object, e As EventArgs) Handles btValorEsc.Click
        Dim JtdValorEscalao As New J_ValorEscaloes
        JtdValorEscalao.PopulateForm()
        JtdValorEscalao.ShowDialog()
    End Sub
End Class
