Imports ProjectosFSE.Dto

Public Class JDocFormador
    Inherits MilaLia.Core.Web.FormBase
    Private _doc As DTODocumentosFormador
    Private _idProfessor As Integer
    'Add a warning control to the form, and set it to the form in Load
    Private dirtyWarning As WarningOnDirty = New WarningOnDirty
    Public Event PassaDocumento(ByVal documento As DTODocumentosFormador)

    Public Sub PopulateForm(Optional ByVal doc As DTODocumentosFormador = Nothing)
        MilaLia.Core.Web.Style.Styler.ForceApply(Me)

        ' Warnings are off while the boxes are filled, and a new document never turns them back on
        ' here.
        dirtyWarning.SetWarningsToEnableTo(False)
        dirtyWarning.SetOriginalWarningControlTemplate()
        If doc IsNot Nothing Then
            _doc = doc
            _idProfessor = doc.IDProfessor
            ' When editing, the trainer cannot be changed, so the id comes only from the document.
            btProcuraFormador.Visible = False
            txtNomeFormador.Text = _doc.NomeFormador
            txtVMensal.Text = _doc.Vencimento
            txtTaxa.Text = _doc.TaxaCGASSADSE
            txtValor.Text = _doc.ValorCGASSADSE
            txtSubDia.Text = _doc.ValorDiaSubRefeicao
            txtNDiasUteis.Text = _doc.NumeroDiasRefeicao
            txtHSemanais.Text = _doc.HorasSemanais
            txtCustoHoraPOPH.Text = _doc.CustoHoraPOPH
            txtLectivas.Text = _doc.HorasLectivas
            txtNLectivas.Text = _doc.HorasNaoLectivas
            txtTotalHMensais.Text = _doc.TotalHoras
            txtTotalImpCan.Text = _doc.TotalImputado
            txtTotalRefeicao.Text = _doc.TotalRefeicao

            dirtyWarning.SetWarningsToEnableTo(True)
        End If

    End Sub

    Private Sub btProcuraFormador_Click(sender As Object, e As EventArgs) Handles btProcuraFormador.Click
        Dim escolhe As New J_EscolheFormador
        escolhe.PopulateForm()
        AddHandler escolhe.PassaFormadorSelecionado, AddressOf RecebeFormador
        escolhe.ShowDialog()

    End Sub

    Private Sub JDocFormador_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        txtVMensal.Validator = Utils.PositiveDecimal()
        txtTaxa.Validator = Utils.PositiveDecimal()
        txtValor.Validator = Utils.PositiveDecimal()
        txtSubDia.Validator = Utils.PositiveDecimal()
        txtNDiasUteis.Validator = Utils.PositiveDecimal()
        txtHSemanais.Validator = Utils.PositiveDecimal()
        txtLectivas.Validator = Utils.PositiveDecimal()
        txtNLectivas.Validator = Utils.PositiveDecimal()

        dirtyWarning.SetWarningControl(btGuardar)
        dirtyWarning.SetControlsToHandlerWhenDirty(Me)
    End Sub

    Private Sub btGuardar_Click(sender As Object, e As EventArgs) Handles btGuardar.Click
        Dim erro As String = ""
        If Trim(txtNomeFormador.Text) = "" Then
            erro = "Não escolheu um formador para o documento." & vbNewLine
        End If

        If Trim(txtVMensal.Text) = "" Then
            erro &= "Não introduziu o Vencimento Mensal." & vbNewLine
        End If
        If Trim(txtTaxa.Text) = "" Then
            erro &= "Não introduziu a Taxa da SS/CGA/ADSE." & vbNewLine
        End If
        If Trim(txtValor.Text) = "" Then
            erro &= "Não introduziu o valor da SS/CGA/ADSE." & vbNewLine
        End If
        If Trim(txtHSemanais.Text) = "" Then
            erro &= "Não introduziu o numero de horas semanais." & vbNewLine
        End If
        If Trim(txtLectivas.Text) = "" Then
            erro &= "Não introduziu o numero de horas lectivas." & vbNewLine
        End If
        If Trim(txtNLectivas.Text) = "" Then
            erro &= "Não introduziu o numero de horas não lectivas."
        End If
        If erro <> "" Then
            MyMsg.W(erro)
            Exit Sub
        End If
        ' Saving copies the boxes as they stand and does not run the calculations.
        If _doc Is Nothing Then
            _doc = New DTODocumentosFormador(txtNomeFormador.Text, txtVMensal.Text, txtTaxa.Text, txtValor.Text, txtSubDia.Text, txtNDiasUteis.Text, txtTotalRefeicao.Text, _
                                             txtHSemanais.Text, txtCustoHoraPOPH.Text, txtLectivas.Text, txtNLectivas.Text, txtTotalHMensais.Text, txtTotalImpCan.Text, "", 0, 0, New Date(1900, 1, 1), _idProfessor)
        Else
            ' When editing, this changes the same object the caller passed to PopulateForm.
            _doc.NomeFormador = txtNomeFormador.Text
            _doc.Vencimento = txtVMensal.Text
            _doc.TaxaCGASSADSE = txtTaxa.Text
            _doc.ValorCGASSADSE = txtValor.Text
            _doc.ValorDiaSubRefeicao = txtSubDia.Text
            _doc.NumeroDiasRefeicao = txtNDiasUteis.Text
            _doc.HorasSemanais = txtHSemanais.Text
            _doc.CustoHoraPOPH = txtCustoHoraPOPH.Text
            _doc.HorasLectivas = txtLectivas.Text
            _doc.HorasNaoLectivas = txtNLectivas.Text
            _doc.TotalHoras = txtTotalHMensais.Text
            _doc.TotalImputado = txtTotalImpCan.Text
            _doc.TotalRefeicao = txtTotalRefeicao.Text
            _doc.IDProfessor = _idProfessor
        End If
        Me.Close()
        Me.Dispose()
        RaiseEvent PassaDocumento(_doc)
    End Sub

    Private Sub RecebeFormador(ByVal formador As ProjectosFSE.DAL.Formador)
        txtNomeFormador.Text = formador.Nome
        _idProfessor = formador.Pk_Formador
    End Sub

    ''' <summary>
    ''' Every box read here must hold a number, because CDouble raises on empty or non-numeric text.
    ''' </summary>
    Private Sub CalculaTodos()
        ' The order matters: the tax value and meal total feed the hourly cost, and the hourly
        ' cost and monthly hours feed the amount charged to the application.
        CalculaValorTaxa()
        CalculaSubsidioRefeicao()
        CalculaHorasMensais()
        CalculaCustoHoraPOPH()
        CalculaImputadoACandidatura()
    End Sub
    Private Sub CalculaSubsidioRefeicao()
        ' 5.20 per day × 22 days = 114.40.
        txtTotalRefeicao.Text = Math.Round((CDouble(txtSubDia.Text) * CDouble(txtNDiasUteis.Text)), 2)
    End Sub
    Private Sub CalculaHorasMensais()
        txtTotalHMensais.Text = Math.Round((CDouble(txtLectivas.Text) + CDouble(txtNLectivas.Text)), 2)
    End Sub
    Private Sub CalculaImputadoACandidatura()
        ' 19.08 × 120 monthly hours = 2289.60.
        txtTotalImpCan.Text = Math.Round(CDouble(txtCustoHoraPOPH.Text) * CDouble(txtTotalHMensais.Text), 2)
    End Sub
    Private Sub CalculaValorTaxa()
        Dim res As Double = CDouble(txtVMensal.Text) * CDouble(txtTaxa.Text)
        ' The rate is a percentage, so salary 1000 at rate 23 gives 230.
        txtValor.Text = Math.Round(res / 100, 2)
    End Sub

    Private Sub CalculaCustoHoraPOPH()

        ' Cost per hour is ((salary + SS/CGA value) × NumeroMesesParaVencimento + meal total × 11)
        ' / (weekly hours × 48). For example, salary 1000, value 230, 14 months, meal 100 and 20
        ' weekly hours give (17220 + 1100) / 960 = 19.08.
        Dim resposta As Double = Math.Round(((CDouble(txtVMensal.Text) + CDouble(txtValor.Text)) * SessionData.ProjectoActivo.NumeroMesesParaVencimento + (CDouble(txtTotalRefeicao.Text) * 11)) / (CDouble(txtHSemanais.Text) * 48), 2)
        ' The division above runs before this check. With zero weekly hours, Double division gives
        ' Infinity or NaN rather than an error, and this line replaces it with 0.
        If CDouble(txtVMensal.Text) + CDouble(txtValor.Text) + CDouble(txtTotalRefeicao.Text) = 0 Or CDouble(txtHSemanais.Text) = 0 Then
            resposta = 0
        End If
        txtCustoHoraPOPH.Text = Math.Round(resposta, 2)
    End Sub


    Private Sub btCalcular_Click(sender As Object, e As EventArgs) Handles btCalcular.Click
        CalculaTodos()
    End Sub
End Class
