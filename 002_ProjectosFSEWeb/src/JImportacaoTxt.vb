' Lets the user pick a semicolon-separated text file and imports each line as a
' TabelaDeImportacaoDados record. Choosing a file fills arrFicheiro with its lines. The save
' button parses that array, saves all records in one batch, closes the form and raises Importado.
' Saving depends on a file having been read first, and arrFicheiro is the only state the handlers
' share.
Imports ProjectosFSE.DAL

Public Class JImportacaoTxt
    Inherits MilaLia.Core.Web.FormBase

    Public Event Importado()

    ''' <summary>
    ''' Holds the chosen file's lines. It stays Nothing until a file is read.
    ''' </summary>
    Dim arrFicheiro() As String
    Dim dirtyWarning As New WarningOnDirty

    Private Sub txtCaminho_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCaminho.Click
        OpenFileDialog1.ShowDialog()
    End Sub

    Private Sub OpenFileDialog1_FileOk(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles OpenFileDialog1.FileOk
        Try
            Dim openFileDialog As Gizmox.WebGUI.Forms.OpenFileDialog
            openFileDialog = CType(sender, Gizmox.WebGUI.Forms.OpenFileDialog)

            txtCaminho.Text = System.IO.Path.GetFileName(CType(openFileDialog.Files.Item(0), Gizmox.WebGUI.Common.Resources.HttpPostedFileHandle).PostedFileName)
            ' If reading fails, arrFicheiro is cleared.
            arrFicheiro = IO.File.ReadAllLines(openFileDialog.FileName)
        Catch ex As Exception
            arrFicheiro = Nothing
            txtCaminho.Text = ""
            MyMsg.W("Não foi possível ler o ficheiro!")
        End Try
    End Sub

    Private Sub btGuardar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btGuardar.Click
        ' Also stops on a file with no lines.
        If arrFicheiro Is Nothing OrElse arrFicheiro.Length = 0 Then
            MyMsg.W("Escolha um ficheiro antes de tentar guardar!")
            Exit Sub
        End If

        Dim tai As New TabelaDeImportacaoDadosCollection

        For Each ln As String In arrFicheiro
            ' Fields are positional: "123;900;11;5;22;40" gives contribuinte "123", base 900, rate
            ' 11, meal allowance 5, 22 days and 40 weekly hours. Numbers convert with the current
            ' culture, and a short or non-numeric line throws before BatchSave runs.
            Dim vSeparado() As String = ln.Split(";")
            Dim nContribuinte As String = vSeparado(0)
            Dim vBase As Double = vSeparado(1)
            Dim taxaSS As Double = vSeparado(2)
            Dim subDia As Double = vSeparado(3)
            Dim nDia As Double = vSeparado(4)
            Dim hSemanais As Double = vSeparado(5)

            Dim ai As New TabelaDeImportacaoDados(TabelaDeImportacaoDados.Columns.NContribuinte, nContribuinte)
            ai.NContribuinte = nContribuinte
            ai.VancimentoBase = vBase
            ai.TaxaSSCGA = taxaSS
            ai.SubDiaRefeicao = subDia
            ai.NDiasFereicao = nDia
            ai.HorasSemanais = hSemanais
            tai.Add(ai)
        Next

        tai.BatchSave()
        Close()
        Dispose()

        ' Raised after the form has closed, so listeners can reload their data.
        RaiseEvent Importado()
    End Sub

    Private Sub btExemplo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btExemplo.Click
        Dim f As New JExemplo
        f.ShowDialog()
    End Sub

    Private Sub JImportacaoTxt_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        MilaLia.Core.Web.Style.Styler.ForceApply(Me)
        ' Makes txtCaminho the watched control and btGuardar the warning control.
        dirtyWarning.SetWarningsToEnableTo(True)
        dirtyWarning.SetWarningControl(btGuardar)
        dirtyWarning.SetControlsToHandlerWhenDirty(txtCaminho)
    End Sub

End Class
