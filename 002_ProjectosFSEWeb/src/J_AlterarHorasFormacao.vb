' Shows one trainer's yearly classroom and FCT hours for an action, lets the user edit them, and
' saves them. PopulateForm must run before saving, because it stores the record, the action key
' and the three-year flag in fields that CmdGravar_Click later reads. Saving rounds the typed
' values, writes them back into the same record, recomputes the totals, and persists the record
' through FormadoresServices. It then raises HorasDeFormacaoAlteradas with that record and closes
' the form.
Imports ProjectosFSE.Dto
Imports ProjectosFSE.DAL
Imports MilaLia.Core.Web.Style

Public Class J_AlterarHorasFormacao
    Inherits MilaLia.Core.Web.FormBase

    ''' <summary>
    ''' Subscribers receive the same record instance that the form edited and saved.
    ''' </summary>
    Public Event HorasDeFormacaoAlteradas(ByVal registo As DadosFormadorAccao)

    Dim regProfessor As DadosFormadorAccao
    Dim fkAccao As Integer
    Dim tem3Anos As Boolean
    Dim dirtyWarning As New WarningOnDirty

    ''' <summary>
    ''' Sub para popular o form com as horas de formação, tanto de sala como de fct
    ''' </summary>
    Public Sub PopulateForm(ByVal reg As DadosFormadorAccao, ByVal fk_Accao As Integer, Optional ByVal Anos3 As Boolean = False)

        Styler.ForceApply(Me)

        txtHorasSala1Ano.Validator = UtilService.PositiveDecimal
        txtHorasFCT1Ano.Validator = UtilService.PositiveDecimal
        txtHorasSala2Ano.Validator = UtilService.PositiveDecimal
        txtHorasFCT2Ano.Validator = UtilService.PositiveDecimal
        txtHorasSala3Ano.Validator = UtilService.PositiveDecimal
        txtHorasFCT3Ano.Validator = UtilService.PositiveDecimal

        dirtyWarning.SetWarningsToEnableTo(False)
        dirtyWarning.SetOriginalWarningControlTemplate()

        'fazer mapping para a variavel de registo local
        regProfessor = reg
        fkAccao = fk_Accao
        tem3Anos = Anos3
        'se a ação tem 3 anos preenche a caixa de texto do 3º ano
        'senão esconde a caixa de texto
        If Anos3 Then
            ' Three-year labels show the start year, the year after it, and the end year.
            lblAno1.Text = SessionData.ProjectoActivo.DataInicio.Year
            lblAno2.Text = SessionData.ProjectoActivo.DataInicio.Year + 1
            lblAno3.Text = SessionData.ProjectoActivo.DataFim.Year
        Else
            ' For two years, the third-year panel is hidden and the form shrinks by 36 to close
            ' the gap; the labels then show the start year and the end year.
            PAAno3.Visible = False
            lblAno1.Text = SessionData.ProjectoActivo.DataInicio.Year
            lblAno2.Text = SessionData.ProjectoActivo.DataFim.Year
            Me.Height = Me.Height - 36
        End If
        'preencher o nome do formador
        lblNomeFormador.Text = regProfessor.nomeFormador
        'preencher com base no registo que foi passado
        txtHorasSala1Ano.Text = UtilService.ArredondaParaExcelPOPH(regProfessor.horasSalaAno1)
        txtHorasFCT1Ano.Text = UtilService.ArredondaParaExcelPOPH(regProfessor.horasFctAno1)
        txtHorasSala2Ano.Text = UtilService.ArredondaParaExcelPOPH(regProfessor.horasSalaAno2)
        txtHorasFCT2Ano.Text = UtilService.ArredondaParaExcelPOPH(regProfessor.horasFctAno2)
        ' The third-year boxes are filled even when hidden, so their values are carried back into
        ' the record on save.
        txtHorasSala3Ano.Text = UtilService.ArredondaParaExcelPOPH(regProfessor.horasSalaAno3)
        txtHorasFCT3Ano.Text = UtilService.ArredondaParaExcelPOPH(regProfessor.horasFctAno3)

        dirtyWarning.SetWarningsToEnableTo(True)

    End Sub

    Private Sub CmdGravar_Click(sender As System.Object, e As System.EventArgs) Handles cmdGravar.Click
        Dim servicos As New ProjectosFSE.DAL.FormadoresServices

        ' Each yearly value is rounded with the same rule used for display before it is stored.
        regProfessor.horasSalaAno1 = UtilService.ArredondaParaExcelPOPH(CDouble(txtHorasSala1Ano.Text))
        regProfessor.horasFctAno1 = UtilService.ArredondaParaExcelPOPH(CDouble(txtHorasFCT1Ano.Text))
        regProfessor.horasSalaAno2 = UtilService.ArredondaParaExcelPOPH(CDouble(txtHorasSala2Ano.Text))
        regProfessor.horasFctAno2 = UtilService.ArredondaParaExcelPOPH(CDouble(txtHorasFCT2Ano.Text))
        regProfessor.horasSalaAno3 = UtilService.ArredondaParaExcelPOPH(CDouble(txtHorasSala3Ano.Text))
        regProfessor.horasFctAno3 = UtilService.ArredondaParaExcelPOPH(CDouble(txtHorasFCT3Ano.Text))

        'Calculos dos totais
        If tem3Anos Then
            ' Totals add the unrounded text values and round once, so they can differ from the sum
            ' of the rounded yearly values.
            regProfessor.horasFctTotal = UtilService.ArredondaParaExcelPOPH(CDouble(txtHorasFCT1Ano.Text) + CDouble(txtHorasFCT2Ano.Text) + CDouble(txtHorasFCT3Ano.Text))
            regProfessor.horasSalaTotal = UtilService.ArredondaParaExcelPOPH(CDouble(txtHorasSala1Ano.Text) + CDouble(txtHorasSala2Ano.Text) + CDouble(txtHorasSala3Ano.Text))
        Else
            ' Without a third year, the year-3 hours are still stored but left out of both totals.
            regProfessor.horasFctTotal = UtilService.ArredondaParaExcelPOPH(CDouble(txtHorasFCT1Ano.Text) + CDouble(txtHorasFCT2Ano.Text))
            regProfessor.horasSalaTotal = UtilService.ArredondaParaExcelPOPH(CDouble(txtHorasSala1Ano.Text) + CDouble(txtHorasSala2Ano.Text))
        End If

        'chamar a bd para alterar o registo
        servicos.SaveAlteracoesHorasFormador(regProfessor, fkAccao)
        ' Raised only after the save call returns, so listeners see the persisted values.
        RaiseEvent HorasDeFormacaoAlteradas(regProfessor)
        Me.Close()
        Me.Dispose()

    End Sub

    Private Sub J_AlterarHorasFormacao_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Load links the dirty warning to the save button and watches the form's controls for
        ' changes.
        dirtyWarning.SetWarningControl(cmdGravar)
        dirtyWarning.SetControlsToHandlerWhenDirty(Me)
    End Sub

End Class
