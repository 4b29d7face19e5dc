' Shows an error text and prints it as a PDF report. PopulateForm fills the text box. The print
' button then wraps that text in a one-row table and binds it, plus an empty header table, to the
' report. It sets the header formula fields and sends the report through a hidden JPrint.
Imports System.Data.SqlClient
Imports Gizmox.WebGUI.Forms
Imports SubSonic

Public Class JErrosProgressBar
    Inherits MilaLia.Core.Web.FormBase


    Public Sub New()
        InitializeComponent()
    End Sub

    Public Sub PopulateForm(erro As String)

        Me.Cursor = Cursors.WaitCursor

        txtErros.Text = erro

        Me.Cursor = Cursors.Default

    End Sub

    Private Sub btImprimir_Click(sender As Object, e As EventArgs) Handles btImprimir.Click


        Dim dt As New DataTable
        Dim dt1 As DataTable


        Me.Cursor = Cursors.WaitCursor

        dt.Columns.Add("Tipo", GetType(String))
        dt.Columns.Add("Processo", GetType(Integer))
        dt.Columns.Add("Nome", GetType(String))
        dt.Columns.Add("Observacoes", GetType(String))

        ' Only Observacoes carries real data; the other columns get placeholders, so the whole
        ' text box contents print as one row.
        dt.Rows.Add("", 0, "", txtErros.Text)

        dt.AcceptChanges()
     
        Using rptErros As New FSE_ERROS_Relatorio_Erros_Texto()

            ' Subreport 0 gets only the column layout, with no rows added.
            dt1 = New DataTable
            dt1.Columns.Add("SecretariaRegional", GetType(Byte()))
            dt1.Columns.Add("EscolaDireita", GetType(Byte()))
            dt1.Columns.Add("EscolaEsquerda", GetType(Byte()))
            dt1.Columns.Add("EscolaCentro", GetType(Byte()))

            rptErros.Subreports(0).Database.Tables(0).SetDataSource(dt1)
            ' The formula text is wrapped in single quotes so the report reads the value as a
            ' string literal.
            rptErros.Subreports(0).DataDefinition.FormulaFields("NomeEscola").Text = "'" & ApplicationHelper.GetFromApplication().NomeEscola & "'"

            rptErros.Database.Tables(0).SetDataSource(dt)

            rptErros.Subreports(1).DataDefinition.FormulaFields("NomeMod").Text = "'" & "FSEErro" & "'"
            rptErros.Subreports(1).DataDefinition.FormulaFields("MoradaEscola").Text = "'" & "n/a" & "'"
            rptErros.Subreports(1).DataDefinition.FormulaFields("TelEscola").Text = "'" & "n/a" & "'"
            rptErros.Subreports(1).DataDefinition.FormulaFields("FaxEscola").Text = "'" & "n/a" & "'"
            rptErros.Subreports(1).DataDefinition.FormulaFields("EmailEscola").Text = "'" & "n/a" & "'"


            Dim p As New JPrint
            p.Visible = False
            Me.Controls.Add(p)

            ' A new GUID as the file name gives each printout a distinct name, and the Using block
            ' disposes the report once Print returns.
            p.Print(rptErros, Guid.NewGuid.ToString() & ".pdf", MilaLia.Core.Shared.DownloadContentType.Pdf)
        End Using

        Me.Cursor = Cursors.Default
    End Sub

End Class
