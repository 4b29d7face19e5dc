' Edits or creates a course action (Accao) for the active project. A caller passes an existing
' Accao to PopulateForm to fill the inputs, or passes Nothing to start blank. The save handler
' reuses the same _Curso field and creates a new Accao bound to the active project when none was
' given. Saving checks the numeric fields, writes the inputs back, persists through
' AccoesServices, publishes CursoSaved on the bus and closes the form.
Imports ProjectosFSE.DAL
Imports ProjectosFSE.Web.Message

Imports MilaLia.Core
Imports MilaLia.Core.Bus
Imports MilaLia.Core.Web

Public Class J_InserirCurso

    Inherits FormBase



    ''' <summary>
    ''' Shared between PopulateForm and the save click; Nothing means the save creates a new record.
    ''' </summary>
    Private _Curso As Accao

    Private EstaAEditas = False


    Private dirtyWarning As New WarningOnDirty


    Public Sub PopulateForm(curso As Accao)
        ' Warnings stay off while the template is reset and the record is swapped, and are
        ' switched back on before the fields are filled.
        dirtyWarning.SetWarningsToEnableTo(False)
        dirtyWarning.SetOriginalWarningControlTemplate()
        _Curso = curso
        dirtyWarning.SetWarningsToEnableTo(True)

        If curso Is Nothing = False Then
            EstaAEditas = True
            ' The class field is read-only only when TemProfissional is set and the active
            ' project's Fk_Medida is 1.
            txtTurma.Enabled = Not (ApplicationHelper.GetFromApplication.TemProfissional AndAlso SessionData.ProjectoActivo.Fk_Medida = 1)
            txtNumeroCurso.Text = _Curso.NumeroCurso
            txtNumeroAccao.Text = _Curso.NumeroAccao
            txtDesignacao.Text = _Curso.Designacao
            txtTurma.Text = _Curso.DesignacaoTurma
            txtNumeroAlunos.Text = _Curso.NumeroAlunosEmCandidatura
            txtHoras.Text = _Curso.HorasEmCandidatura
            txtVolume.Text = _Curso.VolumeEmCandidatura
            dtpInicio.Value = _Curso.Inicio
            dtpFim.Value = _Curso.Fim
            dtpInicioCiclo.Value = _Curso.DataInicioCiclo
            dtpFimCiclo.Value = _Curso.DataFimCiclo
        End If

    End Sub



    Private Sub CmdGravar_Click(sender As Object, e As System.EventArgs) Handles CmdGravar.Click

        If _Curso Is Nothing Then
            _Curso = New Accao()
            _Curso.Fk_Projecto = SessionData.ProjectoActivo.Pk_Projecto
        End If

        ' Collects each validation message; any text here stops the save before a field of _Curso
        ' is written.
        Dim Invalidos = ""

        If Not IsNumeric(txtNumeroCurso.Text) Then Invalidos &= "O numero de curso que introduziu é invalido." + vbNewLine
        If Not IsNumeric(txtNumeroAccao.Text) Then Invalidos &= "O numero de acção que introduziu é invalido." + vbNewLine
        If txtHoras.Text <> "" AndAlso Not IsNumeric(txtHoras.Text) Then Invalidos &= "As horas que introduziu são invalidas." + vbNewLine
        If txtVolume.Text <> "" AndAlso Not IsNumeric(txtVolume.Text) Then Invalidos &= "O volume que introduziu é invalido." + vbNewLine
        If Invalidos <> "" Then
            MyMsg.W("Dados Invalidos")
            Exit Sub
        End If


        Dim HorasAux = txtHoras.Text
        Dim NumeroAlunosAux = txtNumeroAlunos.Text
        Dim VolumeAux = txtVolume.Text


        ' Blank optional counts are stored as zero, so an empty hours box saves 0 hours.
        If NumeroAlunosAux = "" Then
            NumeroAlunosAux = 0

        End If

        If HorasAux = "" Then
            HorasAux = 0

        End If

        If VolumeAux = "" Then
            VolumeAux = 0

        End If

        _Curso.NumeroCurso = txtNumeroCurso.Text
        _Curso.NumeroAccao = txtNumeroAccao.Text
        _Curso.Designacao = txtDesignacao.Text
        _Curso.DesignacaoTurma = txtTurma.Text
        _Curso.NumeroAlunosEmCandidatura = NumeroAlunosAux
        _Curso.HorasEmCandidatura = HorasAux
        _Curso.VolumeEmCandidatura = VolumeAux

        _Curso.Inicio = dtpInicio.Value
        _Curso.Fim = dtpFim.Value

        _Curso.DataInicioCiclo = dtpInicioCiclo.Value
        _Curso.DataFimCiclo = dtpFimCiclo.Value

        Dim svc As New AccoesServices
        svc.SaveAccao(_Curso)


        ' The message carries this form's SessionId so listeners can tell which session saved; the
        ' form then closes and disposes itself.
        WeakReferenceBus.Instance().Publish(Of CursoSaved)(New CursoSaved(SessionId))
        Close()
        Dispose()

    End Sub

    Private Sub J_InserirCurso_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        txtNumeroAccao.Validator = UtilService.PositiveDecimal()
        txtNumeroAlunos.Validator = UtilService.PositiveDecimal()
        txtNumeroCurso.Validator = UtilService.PositiveDecimal()

        ' The save button is the control the dirty warning flags, and every control on the form is
        ' watched for changes.
        dirtyWarning.SetWarningControl(CmdGravar)
        dirtyWarning.SetControlsToHandlerWhenDirty(Me)
    End Sub
End Class
