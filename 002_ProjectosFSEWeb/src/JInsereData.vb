' Dialog for entering one date. PopulateForm stores the field label, initial value and required
' flag, and shows the value as day, month and year. OK parses the typed text, reformats it with
' the same separator, closes the form and passes the result to NovaData listeners. PopulateForm
' must run before OK, since it sets the separator that BuildData uses.
Imports Gizmox.WebGUI.Forms
Imports Gizmox.WebGUI.Common
Public Class JInsereData
    Inherits MilaLia.Core.Web.FormBase

    Dim valorData As String
    Dim nomeLabel As String
    Dim caracter As String
    Dim campoObrigatorio As Boolean
    
    

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Public Sub PopulateForm(ByVal nomeLabelMostraNoErro As String, ByVal valorMostraEmData As String, ByVal dataObrigatoria As Boolean)
        nomeLabel = nomeLabelMostraNoErro
        valorData = valorMostraEmData
        campoObrigatorio = dataObrigatoria

        txtData.Focus()
        If valorData = "" Then
            caracter = "-"
        Else
            ' The separator is the third character of the given value, so "05/03/2020" keeps "/";
            ' a non-empty value needs at least three characters.
            caracter = valorData.Chars(2)
        End If
        If IsDate(valorData) Then 'diferente de null
            txtData.Text = BuildData(CDate(valorData).Date)
        End If
    End Sub

    Private Function BuildData(ByVal data As Date) As String

        Dim mDia As String = data.Day()
        Dim mMes As String = data.Month()
        Dim mAno As String = data.Year()

        ' Day and month are zero-padded, so 5 March 2020 with "-" yields "05-03-2020".
        If mDia.Length = 1 Then
            mDia = "0" & mDia
        End If

        If mMes.Length = 1 Then
            mMes = "0" & mMes
        End If

        Return mDia & caracter & mMes & caracter & mAno

    End Function


    Private Sub Panel1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Panel1.Click
        ' Clicking the panel closes the dialog without raising NovaData, and only for optional
        ' fields.
        If campoObrigatorio = False Then
            Me.Close()
            Me.Dispose()
        End If
    End Sub

    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        Try
            Dim data As Date = CDate(txtData.Text)
            valorData = BuildData(data.Date)
        Catch ex As Exception
            ' Unparseable text keeps the dialog of a required field open with a warning; an
            ' optional field returns an empty string.
            If campoObrigatorio = True Then
                MyMsg.W("A data inserida para '" & nomeLabel & "' é inválida !" & vbNewLine & "Formato da data : dd-mm-aaaa.")
                Exit Sub
            Else
                valorData = ""
            End If
        End Try
        Me.Close()
        Me.Dispose()
        RaiseEvent NovaData(valorData)
    End Sub

    Private Sub txtData_EnterKeyDown(ByVal objSender As Object, ByVal objArgs As Gizmox.WebGUI.Forms.KeyEventArgs) Handles txtData.EnterKeyDown
        cmdOK.PerformClick()
    End Sub


    Event NovaData(ByVal data As String)

End Class
