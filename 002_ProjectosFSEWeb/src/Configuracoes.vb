' Loads the stored configuration record into a settings user control and writes it back on save.
' The user can edit checkboxes, radio buttons, an address box, two header images and a grid of
' yearly IAS values. PopulateForm fills the shared config field, which CmdGravar_Click and the
' image-dialog handlers later update. It also fills the grid, whose row tags hold the IAS records
' that are saved alongside. The dirty-warning helper is switched off while PopulateForm sets the
' controls and switched back on afterwards.
Imports Gizmox.WebGUI.Common
Imports Gizmox.WebGUI.Forms
Imports MilaLia.Core.Extensions
Imports MilaLia.Core.Extensions.Collections
Imports MilaLia.Core.Web.Extensions.UI
Imports MilaLia.Core.Web

Public Class Configuracoes
    Inherits UserControlBase

    Private _TemProfissional As Boolean
    Private _TemCEF As Boolean
    ''' <summary>
    ''' Configuration record shared by loading, saving and both image handlers; stays Nothing until
    ''' PopulateForm loads one, or until a save or an image pick creates a new one.
    ''' </summary>
    Private config As Domain.DAL.Configuracao
    ''' <summary>
    ''' Change tracker for the form; Load points it at the save button and at this control's
    ''' children.
    ''' </summary>
    Private dirtyWarning As New WarningOnDirty

    Sub New()
        MyBase.New()
        'This call is required by the WebGUI Form Designer.
        InitializeComponent()
    End Sub

    Public Sub PopulateForm()

        Style.Styler.ForceApply(Me)

        ' Warnings are turned off and the template reset before any control value is set from
        ' stored data.
        dirtyWarning.SetWarningsToEnableTo(False)

        dirtyWarning.SetOriginalWarningControlTemplate()

        config = Domain.Factorys.ConfiguracoesFactory.Get()
        If config IsNot Nothing Then
            chkSenhasMarcadas.Checked = config.SenhasMarcadas
            ckbUsaContabPessoal.Checked = config.UsaContabPessoal
            ckbSincHorasNaoLectivas.Checked = config.SincHorasNaoLectivas
            ckbIncluirFaltasRecuperadas.Checked = config.IncluirFaltasRecuperadas

            ' A Nothing value counts as False, so a record without this setting selects
            ' RadioButton1.
            If config.RecuperacaoPelaDataDaFalta.GetValueOrDefault Then
                rbtPelaDataDaFalta.Checked = True
            Else
                RadioButton1.Checked = True
            End If


            ckbIncluirSumariosFCT.Checked = config.IncluirSumariosFCT

            ' The sync button is shown only while the flag says the import has not run; with no
            ' stored value its designed visibility is kept.
            If config.JaImportouGestContEscContab.HasValue Then btSincronizacaoGestContEscContabilidade.Visible = Not config.JaImportouGestContEscContab.Value

            ' Non-administrators see the values but cannot save them.
            If Not UserSession.GetFromSession.TipoUtilizadorProgramaAdministrador Then
                CmdGravar.Enabled = False
            End If

            txtEnderoco.Text = config.EnderecoSIGE

            Try

                ' With no stored address, the UrlWebServiceSige application setting is shown
                ' instead; if reading it throws, the box keeps the stored value.
                If config.EnderecoSIGE Is Nothing OrElse config.EnderecoSIGE.Trim = "" Then
                    txtEnderoco.Text = System.Configuration.ConfigurationManager.AppSettings("UrlWebServiceSige")
                End If

            Catch ex As Exception
                'não faz nada
            End Try

            ' A missing or zero-length image leaves the picture box as it was.
            If (config.ImgCabecalho IsNot Nothing) AndAlso (config.ImgCabecalho.Length > 0) Then
                Me.picPortrait.BackgroundImage = New ImageResourceHandle(config.ImgCabecalho, "")
                Me.picPortrait.Update()
            End If

            If (config.ImgCabecalhoLandscape IsNot Nothing) AndAlso (config.ImgCabecalhoLandscape.Length > 0) Then
                Me.picLandscape.BackgroundImage = New ImageResourceHandle(config.ImgCabecalhoLandscape, "")
                Me.picLandscape.Update()
            End If

            PreencheIAS()

            ' This sits inside the config check, so when no record exists the warnings stay off.
            dirtyWarning.SetWarningsToEnableTo(True)
        End If
    End Sub

    Private Sub CmdGravar_Click(sender As Object, e As System.EventArgs) Handles CmdGravar.Click

        ' Every IAS row is saved from its tag first, including rows added by btAddIAS, even when
        ' config is still Nothing.
        Dim lstIAS = DGIAS.Rows.GetTags(Of DAL.IAS)()
        lstIAS.ForEach(Sub(x) x.Save())

        ' Creating the record here lets a first save work; header images picked earlier are
        ' already stored on config.
        If config Is Nothing Then
            config = New Domain.DAL.Configuracao
        End If

        config.SenhasMarcadas = chkSenhasMarcadas.Checked
        config.UsaContabPessoal = ckbUsaContabPessoal.Checked
        config.SincHorasNaoLectivas = ckbSincHorasNaoLectivas.Checked
        config.IncluirFaltasRecuperadas = ckbIncluirFaltasRecuperadas.Checked
        config.EnderecoSIGE = txtEnderoco.Text.Trim
        ' Writes True or False from the radio button, so a Nothing read on load is replaced by
        ' False if RadioButton1 stays selected.
        config.RecuperacaoPelaDataDaFalta = rbtPelaDataDaFalta.Checked

        config.IncluirSumariosFCT = ckbIncluirSumariosFCT.Checked

        Domain.Factorys.ConfiguracoesFactory.Save(config)
        ApplicationHelper.Refresh()
    End Sub

    Private Sub btImportacaoDados_Click(sender As Object, e As EventArgs) Handles btImportacaoDados.Click
        Dim f As New JImportacaoTxt
        AddHandler f.Importado, AddressOf Sucesso
        f.ShowDialog()
    End Sub

    Private Sub Sucesso()
        MyMsg.W("Dados importados com sucesso!")
    End Sub

    Private Sub Configuracoes_Load(sender As Object, e As EventArgs) Handles Me.Load
        dirtyWarning.SetWarningControl(Me.CmdGravar)
        dirtyWarning.SetControlsToHandlerWhenDirty(Me)
    End Sub

    Private Sub ckbIncluirFaltasRecuperadas_CheckedChanged(sender As Object, e As EventArgs) Handles ckbIncluirFaltasRecuperadas.CheckedChanged
        ' The recovery-method panel is usable only while recovered absences are included; this
        ' also runs when PopulateForm sets the checkbox.
        pnlFAltas.Enabled = ckbIncluirFaltasRecuperadas.Checked
    End Sub


#Region " IAS "
    Private Sub PreencheIAS()

        ' Newest year first; each row's Tag keeps its record so later edits and deletes reach it.
        For Each r In New DAL.IASCollection().Load.ToList().OrderByDescending(Function(x) x.Ano)

            DGIAS.Rows.Add(New Object() {r.Ano, r.ValorIAS})
            DGIAS.LastRow.Tag = r
        Next

    End Sub

    Private Sub DeleteIAS()
        ' Runs as the Yes callback of the prompt and acts on whichever row is current then; the
        ' database delete comes before the row is removed from the grid.
        Dim RowInfo = DirectCast(DGIAS.CurrentRow.Tag, DAL.IAS)

        SubSonic.ActiveRecord(Of DAL.IAS).Delete(RowInfo.Pk_IAS)

        DGIAS.Rows.Remove(DGIAS.CurrentRow)
    End Sub

    Private Sub DGIAS_CellBeginEdit(sender As Object, e As DataGridViewCellCancelEventArgs) Handles DGIAS.CellBeginEdit

    End Sub

    Private Sub DGIAS_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGIAS.CellClick
        If e.ColumnIndex = dgtDelete.Index Then
            MyMsg.YN("Deseja remover o registo selecionado?", AddressOf DeleteIAS)
        End If
    End Sub

    Private Sub DGIAS_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles DGIAS.CellEndEdit

    End Sub

    Private Sub DGIAS_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles DGIAS.CellValueChanged

        ' Only the year and value columns are handled: a value typed as 509.26 is converted to a
        ' Double, written back to the cell and copied to ValorIAS; a year typed as 2030 becomes
        ' 2030.0 in the cell and CInt gives Ano = 2030.
        If Not DataGrids.SkipCellClick(DGIAS, e) AndAlso e.ColumnIndex.IsIn(dgtAno.Index, dgtIAS.Index) Then

            'Mudar o format de células de Decimal e Double para #.00 (Formatar por defeito)
            DGIAS.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = Utils.CDouble(CStr(DGIAS.Rows(e.RowIndex).Cells(e.ColumnIndex).Value))

            Dim v = DirectCast(DGIAS.Rows(e.RowIndex).Tag, DAL.IAS)

            If e.ColumnIndex = dgtAno.Index Then v.Ano = CInt(Utils.CDouble(CStr(DGIAS.Rows(e.RowIndex).Cells(e.ColumnIndex).Value)))
            If e.ColumnIndex = dgtIAS.Index Then v.ValorIAS = Utils.CDouble(CStr(DGIAS.Rows(e.RowIndex).Cells(e.ColumnIndex).Value))
        End If
    End Sub

    Private Sub btAddIAS_Click(sender As Object, e As EventArgs) Handles btAddIAS.Click
        ' New rows start at 0 and 0 with an unsaved record as their tag, which the next
        ' CmdGravar_Click stores.
        DGIAS.Rows.Add(New Object() {"0", "0"})
        DGIAS.LastRow.Tag = New DAL.IAS()
    End Sub

#End Region

    Private Sub PictureBox1_DoubleClick(sender As Object, e As EventArgs) Handles picPortrait.DoubleClick
        Using openFileDialog1 As OpenFileDialog = New OpenFileDialog()

            '' Hook the OnOk event so that the selected image will be
            '' set only if Ok clicked
            AddHandler openFileDialog1.FileOk, AddressOf RecebeCabecalho
            '' Display the dialog to the user
            openFileDialog1.ShowDialog()

        End Using
    End Sub

    Private Sub PictureBox2_DoubleClick(sender As Object, e As EventArgs) Handles picLandscape.DoubleClick
        Using openFileDialog2 As OpenFileDialog = New OpenFileDialog()

            '' Hook the OnOk event so that the selected image will be
            '' set only if Ok clicked
            AddHandler openFileDialog2.FileOk, AddressOf RecebeCabecalhoLandscape
            '' Display the dialog to the user
            openFileDialog2.ShowDialog()

        End Using
    End Sub

    ''' <summary>
    ''' Runs when the dialog is confirmed; reads the first chosen file into bytes with an 8192-byte
    ''' buffer and shows it at once, but the bytes reach the database only on CmdGravar_Click.
    ''' </summary>
    Private Sub RecebeCabecalho(sender As Object, e As System.ComponentModel.CancelEventArgs)
        Dim dialog As OpenFileDialog = CType(sender, OpenFileDialog)

        Dim File = dialog.Files(0)
        If File IsNot Nothing Then
            If config Is Nothing Then config = New Domain.DAL.Configuracao
            config.ImgCabecalho = File.InputStream.ToByteArray(8192)

            Me.picPortrait.BackgroundImage = New ImageResourceHandle(config.ImgCabecalho, "")
            Me.picPortrait.Update()

        End If
    End Sub

    ''' <summary>
    ''' Same steps as RecebeCabecalho, applied to the landscape header image and its picture box.
    ''' </summary>
    Private Sub RecebeCabecalhoLandscape(sender As Object, e As System.ComponentModel.CancelEventArgs)
        Dim dialog As OpenFileDialog = CType(sender, OpenFileDialog)

        Dim File = dialog.Files(0)
        If File IsNot Nothing Then
            If config Is Nothing Then config = New Domain.DAL.Configuracao
            config.ImgCabecalhoLandscape = File.InputStream.ToByteArray(8192)

            Me.picLandscape.BackgroundImage = New ImageResourceHandle(config.ImgCabecalhoLandscape, "")
            Me.picLandscape.Update()

        End If
    End Sub

End Class
