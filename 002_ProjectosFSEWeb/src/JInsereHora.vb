''' <summary>
''' Lets the user enter a time as hh:mm, either by typing it or by picking the hour and minute from
''' two combo boxes, then passes the result to the caller through the NovaHora event and closes.
''' PopulateForm must be called first. It stores the label used in error messages, the starting
''' value and whether a time is required, and it fills and preselects both combos. The typed path is
''' checked by HoraValida, which uses TemHora. The combo path builds the value from the selected
''' indexes. An optional field that is cleared or holds an invalid entry sends "__:__".
''' </summary>
Public Class JInsereHora
    Inherits MilaLia.Core.Web.FormBase

    Private _ValorHora As String
    Private _NomeLabel As String
    Private _CampoObrigatorio As Boolean


    'Evento da altera de Hora passa a Hora no parâmetro para o form quem chama o JinsereHora::  
    'Se estiver no apagar preenche o evento com "__:__ "
    Public Event NovaHora(ByVal Hora As String)


    Public Sub PopulateForm(ByVal NomeLabelMostraNoErro As String, ByVal ValorMostraEmHora As String, ByVal HoraObrigatoria As Boolean)
        _NomeLabel = NomeLabelMostraNoErro
        _ValorHora = ValorMostraEmHora
        _CampoObrigatorio = HoraObrigatoria

        ' A required time hides the clear button, so only an optional field can send "__:__" this
        ' way.
        cmdApagar.Visible = Not _CampoObrigatorio

        txtHora.Text = _ValorHora

        txtHora.Focus()

        PreencheComboHoras()
        PreencheComboMinutos()

        ' HoraValida reads txtHora.Text, so the text must be assigned before this check. With
        ' "09:30", the hour combo gets "09" and the minute combo gets "30".
        If HoraValida() = True Then

            cmbHoras.SelectedValue = Trim(Split(_ValorHora, ":")(0))
            cmbMinutos.SelectedValue = Trim(Split(_ValorHora, ":")(1))

        Else

            cmbHoras.SelectedIndex = 0
            cmbMinutos.SelectedIndex = 0

        End If

    End Sub

    ''' <summary>
    ''' Closes without raising NovaHora, and only when the time is optional.
    ''' </summary>
    Private Sub Panel1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Panel1.Click
        If _CampoObrigatorio = False Then
            Me.Close()
            Me.Dispose()
        End If

    End Sub

    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click

        If HoraValida() = True Then
            _ValorHora = txtHora.Text

        Else

            ' A required field with an invalid entry shows a warning and stays open. An optional
            ' field turns the entry into the empty marker instead.
            If _CampoObrigatorio = True Then

                MyMsg.W("A hora inserida para '" & _NomeLabel & "' é inválida !" & vbNewLine & _
                         "Formato da hora : hh:mm.")
                Exit Sub
            Else
                _ValorHora = "__:__"
            End If
        End If

        RaiseEvent NovaHora(_ValorHora)
        Me.Close()
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Counts the text as empty when it is the bare mask, or when removing colons or underscores
    ''' leaves only spaces. For example, both "__:__" and " : " return False.
    ''' </summary>
    Private Function TemHora() As Boolean
        If txtHora.Text = "__:__" Or _
            Trim(Replace(txtHora.Text, ":", "")) = "" Or Trim(Replace(txtHora.Text, "_", "")) = "" Then
            Return False

        End If

        Return True
    End Function

    Private Function HoraValida() As Boolean

        If TemHora() = False Then
            Return False
        End If


        Dim Hora As String = Trim(Split(txtHora.Text, ":")(0))
        Dim Minutos As String = Trim(Split(txtHora.Text, ":")(1))


        If (IsNumeric(Hora) = False Or IsNumeric(Minutos) = False) Then
            Return False
        End If

        ' Accepts hours from 0 to 24 and minutes from 0 to 59, so "24:00" passes while "25:10" and
        ' "10:60" fail.
        If (CInt(Hora) < 0 Or CInt(Hora) > 24) Or (CInt(Minutos) < 0 Or CInt(Minutos) > 59) Then

            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' Row 0 is the "hh" placeholder. Rows 1 to 24 use the hour as both key and text, so each
    ''' item's index equals its hour.
    ''' </summary>
    Private Sub PreencheComboHoras()

        Dim dt As DataTable = New DataTable()

        dt.Columns.Add("PK_Hora", GetType(Integer)) 'Código da Hora
        dt.Columns.Add("Hora", GetType(String)) 'Combo das Horas 

        dt.AcceptChanges()

        dt.Rows.Add(0, "hh")
        dt.AcceptChanges()

        For i = 1 To 24
            dt.Rows.Add(i, i)
            dt.AcceptChanges()
        Next

        Me.cmbHoras.DataSource = dt.DefaultView
        Me.cmbHoras.DisplayMember = "Hora"
        Me.cmbHoras.ValueMember = "PK_Hora"

    End Sub
    ''' <summary>
    ''' Unlike the hour list, row 0 here is a real choice of zero minutes.
    ''' </summary>
    Private Sub PreencheComboMinutos()

        Dim dt As DataTable = New DataTable()

        dt.Columns.Add("PK_Minuto", GetType(Integer)) 'Codigo do Minuto
        dt.Columns.Add("Minuto", GetType(String)) 'Combo dos Minutos 

        dt.AcceptChanges()

        dt.Rows.Add(0, "00")
        dt.AcceptChanges()

        For i = 1 To 59
            dt.Rows.Add(i, i)
            dt.AcceptChanges()
        Next

        Me.cmbMinutos.DataSource = dt.DefaultView
        Me.cmbMinutos.DisplayMember = "Minuto"
        Me.cmbMinutos.ValueMember = "PK_Minuto"

    End Sub

    ''' <summary>
    ''' Puts the empty marker in the text box and reuses the OK path, which sends "__:__" to the
    ''' caller.
    ''' </summary>
    Private Sub cmdApagar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdApagar.Click
        txtHora.Text = "__:__"
        cmdOK.PerformClick()
    End Sub

    ''' <summary>
    ''' The combo OK button shows only when a real hour is chosen, since index 0 is the placeholder.
    ''' </summary>
    Private Sub cmbHoras_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbHoras.SelectedValueChanged

        If cmbHoras.SelectedIndex = "0" Or cmbHoras.SelectedItem Is Nothing Then
            BtnOkCmb.Visible = False
        Else
            BtnOkCmb.Visible = True
        End If

    End Sub

    Private Sub cmbMinutos_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbMinutos.SelectedValueChanged

        ' Minute changes re-check the hour combo, because any minute index is a valid choice.
        If cmbHoras.SelectedIndex = "0" Or cmbHoras.SelectedItem Is Nothing Then
            BtnOkCmb.Visible = False
        Else
            BtnOkCmb.Visible = True
        End If

    End Sub

    Private Sub BtnOkCmb_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOkCmb.Click

        If cmbHoras.SelectedIndex = "0" Or cmbHoras.SelectedItem Is Nothing Then
            Exit Sub
        End If


        ' Indexes serve as values because each item's index equals its number. Single digits get a
        ' leading zero, so hour 9 and minute 5 give "09:05".
        Dim _Hora As String = cmbHoras.SelectedIndex.ToString
        Dim _Minuto As String = cmbMinutos.SelectedIndex.ToString

        If (_Hora.Length = 1) Then
            _Hora = "0" & _Hora
        End If
        If (_Minuto.Length = 1) Then
            _Minuto = "0" & _Minuto
        End If

        _ValorHora = _Hora & ":" & _Minuto

        RaiseEvent NovaHora(_ValorHora)
        Me.Close()
        Me.Dispose()

    End Sub


End Class
