' Shows a dialog that edits one trainee's classroom and FCT hours and days for up to three years
' of a training action, then saves them. PopulateForm stores the record, the action key and the
' three-year flag, sets the validators, labels the year columns from the active project's dates
' and fills the boxes. The dirty warning stays off while the boxes are filled, so loading is not
' taken as an edit. On save, the boxes are parsed back into the same record, totals are recomputed
' and copied onto the action-trainee link from the data layer, which is then saved. Listeners are
' then notified and the form closes.
Imports System.Web.Mail
Imports ProjectosFSE.DAL.UtilService


Public Class J_AlteraHorasFormacaoFormando

    Private regAluno As ProjectosFSE.Dto.DadosFormandoAccao
    ''' <summary>
    ''' Together with the trainee id, this selects the link record that is saved.
    ''' </summary>
    Private fkAccao As Integer
    ''' <summary>
    ''' Decides whether the year-3 panel is shown and whether year-3 values count in the totals.
    ''' </summary>
    Private tem3Anos As Boolean
    Private dirtyWarning As New WarningOnDirty

#Region " Eventos "

    ''' <summary>
    ''' Handlers receive the same record object that the save step changed in place.
    ''' </summary>
    Public Delegate Sub HorasDeFormacaoAlteradasEventHandler(ByVal reg As ProjectosFSE.Dto.DadosFormandoAccao)
    Public Event HorasDeFormacaoAlteradas As HorasDeFormacaoAlteradasEventHandler


#End Region

#Region " Eventos UI "

    Sub PopulateForm(ByVal reg As ProjectosFSE.Dto.DadosFormandoAccao, ByVal fk_Accao As Integer, Optional Anos3 As Boolean = False)

        MilaLia.Core.Web.Style.Styler.ForceApply(Me)

        'VALIDATORS

        Me.txtHorasSala1Ano.Validator = PositiveDecimal()
        Me.txtHorasFCT1Ano.Validator = PositiveDecimal()

        Me.txtHorasSala2Ano.Validator = PositiveDecimal()
        Me.txtHorasFCT2Ano.Validator = PositiveDecimal()

        Me.txtHorasSala3Ano.Validator = PositiveDecimal()
        Me.txtHorasFCT3Ano.Validator = PositiveDecimal()

        Me.txtDiasFCT1Ano.Validator = PositiveDecimal()
        Me.txtDiasSala1Ano.Validator = PositiveDecimal()

        Me.txtDiasFCT2Ano.Validator = PositiveDecimal()
        Me.txtDiasSala2Ano.Validator = PositiveDecimal()

        Me.txtDiasFCT3Ano.Validator = PositiveDecimal()
        Me.txtDiasSala3Ano.Validator = PositiveDecimal()

        ' Turned off so that setting Text below is not flagged as dirty, and turned back on once
        ' all boxes are filled.
        Me.dirtyWarning.SetWarningsToEnableTo(False)

        Me.dirtyWarning.SetOriginalWarningControlTemplate()

        Me.regAluno = reg
        Me.fkAccao = fk_Accao
        Me.tem3Anos = Anos3
        ' For a project running from 2020 to 2022 with Anos3, the labels read 2020, 2021 and 2022;
        ' without Anos3 they read 2020 and 2022, the end year.
        If Anos3 Then
            Me.lblAno1.Text = SessionData.ProjectoActivo.DataInicio.Year
            Me.lblAno2.Text = SessionData.ProjectoActivo.DataInicio.Year + 1
            Me.lblAno3.Text = SessionData.ProjectoActivo.DataFim.Year

        Else
            Me.PAAno3.Visible = False
            Me.lblAno1.Text = SessionData.ProjectoActivo.DataInicio.Year
            Me.lblAno2.Text = SessionData.ProjectoActivo.DataFim.Year
            ' Closes the space left by the hidden third-year panel.
            Me.Height -= 36 'para o caso de não haver o 3º ano

        End If
        Me.lblNomeFormando.Text = Me.regAluno.NomeFormando

        ' Values are shown after passing through ArredondaParaExcelPOPH; the year-3 boxes are
        ' filled even when their panel is hidden.
        Me.txtHorasSala1Ano.Text = ArredondaParaExcelPOPH(Me.regAluno.HorasSalaAno1)
        Me.txtHorasFCT1Ano.Text = ArredondaParaExcelPOPH(Me.regAluno.HorasFctAno1)

        Me.txtHorasSala2Ano.Text = ArredondaParaExcelPOPH(Me.regAluno.HorasSalaAno2)
        Me.txtHorasFCT2Ano.Text = ArredondaParaExcelPOPH(Me.regAluno.HorasFctAno2)

        Me.txtHorasSala3Ano.Text = ArredondaParaExcelPOPH(Me.regAluno.HorasSalaAno3)
        Me.txtHorasFCT3Ano.Text = ArredondaParaExcelPOPH(Me.regAluno.HorasFctAno3)

        Me.txtDiasSala1Ano.Text = ArredondaParaExcelPOPH(Me.regAluno.DiasSalaAno1)
        Me.txtDiasFCT1Ano.Text = ArredondaParaExcelPOPH(Me.regAluno.DiasFctAno1)

        Me.txtDiasSala2Ano.Text = ArredondaParaExcelPOPH(Me.regAluno.DiasSalaAno2)
        Me.txtDiasFCT2Ano.Text = ArredondaParaExcelPOPH(Me.regAluno.DiasFctAno2)

        Me.txtDiasSala3Ano.Text = ArredondaParaExcelPOPH(Me.regAluno.DiasSalaAno3)
        Me.txtDiasFCT3Ano.Text = ArredondaParaExcelPOPH(Me.regAluno.DiasFctAno3)


        Me.dirtyWarning.SetWarningsToEnableTo(True)

    End Sub


    Private Sub cmdGravar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdGravar.Click

        Dim oDL As New ProjectosFSE.DAL.FormandosServices


        ' Each value is rounded the same way as on display, so the stored figure matches what the
        ' user saw.
        Me.regAluno.HorasSalaAno1 = ArredondaParaExcelPOPH(CDouble(Me.txtHorasSala1Ano.Text))
        Me.regAluno.HorasFctAno1 = ArredondaParaExcelPOPH(CDouble(Me.txtHorasFCT1Ano.Text))

        Me.regAluno.HorasSalaAno2 = ArredondaParaExcelPOPH(CDouble(Me.txtHorasSala2Ano.Text))
        Me.regAluno.HorasFctAno2 = ArredondaParaExcelPOPH(CDouble(Me.txtHorasFCT2Ano.Text))

        Me.regAluno.HorasSalaAno3 = ArredondaParaExcelPOPH(CDouble(Me.txtHorasSala3Ano.Text))
        Me.regAluno.HorasFctAno3 = ArredondaParaExcelPOPH(CDouble(Me.txtHorasFCT3Ano.Text))

        Me.regAluno.DiasSalaAno1 = ArredondaParaExcelPOPH(CDouble(Me.txtDiasSala1Ano.Text))
        Me.regAluno.DiasFctAno1 = ArredondaParaExcelPOPH(CDouble(Me.txtDiasFCT1Ano.Text))

        Me.regAluno.DiasSalaAno2 = ArredondaParaExcelPOPH(CDouble(Me.txtDiasSala2Ano.Text))
        Me.regAluno.DiasFctAno2 = ArredondaParaExcelPOPH(CDouble(Me.txtDiasFCT2Ano.Text))

        Me.regAluno.DiasSalaAno3 = ArredondaParaExcelPOPH(CDouble(Me.txtDiasSala3Ano.Text))
        Me.regAluno.DiasFctAno3 = ArredondaParaExcelPOPH(CDouble(Me.txtDiasFCT3Ano.Text))

        ' With two years, for example classroom 10 and 20, FCT 5 and 5, and a leftover year-3
        ' classroom value of 7, HorasTotal is 40, because the 7 is stored but not counted.
        If Me.tem3Anos Then
            Me.regAluno.DiasTotal = Me.regAluno.DiasSalaAno1 + Me.regAluno.DiasSalaAno2 + Me.regAluno.DiasSalaAno3 + Me.regAluno.DiasFctAno1 + Me.regAluno.DiasFctAno2 + Me.regAluno.DiasFctAno3
            Me.regAluno.HorasTotal = Me.regAluno.HorasSalaAno1 + Me.regAluno.HorasSalaAno2 + Me.regAluno.HorasSalaAno3 + Me.regAluno.HorasFctAno1 + Me.regAluno.HorasFctAno2 + Me.regAluno.HorasFctAno3
        Else
            Me.regAluno.DiasTotal = Me.regAluno.DiasSalaAno1 + Me.regAluno.DiasSalaAno2 + Me.regAluno.DiasFctAno1 + Me.regAluno.DiasFctAno2
            Me.regAluno.HorasTotal = Me.regAluno.HorasSalaAno1 + Me.regAluno.HorasSalaAno2 + Me.regAluno.HorasFctAno1 + Me.regAluno.HorasFctAno2
        End If


        ' The link is loaded fresh, and the per-year values go into the matching 1/2/3 Semestre
        ' fields.
        Dim lig = oDL.GetLigacaoAccaoFormando(Me.fkAccao, Me.regAluno.idFormando)
        lig.HorasSala1Semestre = Me.regAluno.HorasSalaAno1
        lig.HorasFCT1Semestre = Me.regAluno.HorasFctAno1
        lig.DiasSala1Semestre = Me.regAluno.DiasSalaAno1
        lig.DiasFCT1Semestre = Me.regAluno.DiasFctAno1
        lig.HorasSala2Semestre = Me.regAluno.HorasSalaAno2
        lig.HorasFCT2Semestre = Me.regAluno.HorasFctAno2
        lig.DiasSala2Semestre = Me.regAluno.DiasSalaAno2
        lig.DiasFCT2Semestre = Me.regAluno.DiasFctAno2
        lig.HorasSala3Semestre = Me.regAluno.HorasSalaAno3
        lig.HorasFCT3Semestre = Me.regAluno.HorasFctAno3
        lig.DiasSala3Semestre = Me.regAluno.DiasSalaAno3
        lig.DiasFCT3Semestre = Me.regAluno.DiasFctAno3
        lig.TotalHoras = Me.regAluno.HorasTotal
        lig.TotalDias = Me.regAluno.DiasTotal
        oDL.SaveLigacaoFormando(lig)

        ' Raised only after the save call returns, so handlers see the saved values.
        RaiseEvent HorasDeFormacaoAlteradas(Me.regAluno)

        ' Closing comes after the event, so handlers run while the form still exists.
        Me.Close()
        Me.Dispose()

    End Sub

    Private Sub J_AlteraHorasFormacaoFormando_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' The dirty warning is tied to the save button, and it watches the controls under this
        ' form.
        Me.dirtyWarning.SetWarningControl(Me.cmdGravar)
        Me.dirtyWarning.SetControlsToHandlerWhenDirty({Me})

    End Sub

#End Region

End Class
