' Implements a report button that prints the FSE03 personnel charges map for the active project.
' Clicking the button, or calling Print through the interface, runs the click handler. The handler
' skips users of one type and passes a month and year taken from shared ReportingHelper values to
' ImprimirMapa. ImprimirMapa checks the month and year and loads the rows. It then fills the
' report's formula fields and tables and opens the result as a PDF. The wait cursor set at the
' start is reset before every exit.
Imports Gizmox.WebGUI.Forms
Imports MilaLia.Core.Web.Extensions

Public Class FSE03b
    Implements IAmReportButton

    Private ServicoImpressoes As New DAL.ReportsServices


    Public Sub New()
        InitializeComponent()
    End Sub

    REM Não eliminar, interface
    Public ReadOnly Property NomeExtensoRelatorio As String Implements IAmReportButton.NomeExtensoRelatorio
        Get
            ' The long report name exposed to callers is the button's tooltip text, so editing the
            ' tooltip changes that name.
            Return ToolTip1.GetToolTip(btFSE03b)
        End Get
    End Property

    REM Não eliminar, interface
    Public ReadOnly Property NomeReduzidoRelatorio As String Implements IAmReportButton.NomeReduzidoRelatorio
        Get
            Return btFSE03b.Text
        End Get
    End Property

    REM Não eliminar, interface
    Public Sub Print() Implements IAmReportButton.Print
        ' Routing Print through PerformClick makes it pass the same user-type check and validation
        ' as a real click.
        btFSE03b.PerformClick()
    End Sub


    Private Sub btFSE03_Click(sender As Object, e As EventArgs) Handles btFSE03b.Click
        ' Users flagged TipoUtilizadorProgramaInovar get no report and no message.
        If Not UserSession.GetFromSession.TipoUtilizadorProgramaInovar Then
            Dim Pk_Projecto As Integer = SessionData.ProjectoActivo.Pk_Projecto
            ImprimirMapa(Pk_Projecto, ReportingHelper.Reporting_Fk_Mes_FormadoresEventuais, ReportingHelper.Reporting_Ano_FormadoresEventuais)
        End If
    End Sub

    Private Sub ImprimirMapa(Pk_Projecto As Integer, Mes As Integer, Ano As Integer)
        Cursor = Cursors.WaitCursor
        Dim str As String = ""

        ' Messages accumulate so both gaps can be reported at once. With Mes = 0 and Ano = 0 the
        ' user sees the month line, a newline, then the year line. Zero means no choice was made.
        If Mes = 0 Then
            str = "Tem que escolher um mês." & vbNewLine
        End If
        If Ano = 0 Then
            str += "Tem que escolher um ano."
        End If

        If str <> "" Then
            MyMsg.W(str)
            ' Each early exit must restore the cursor itself, because the reset at the end of the
            ' method is never reached.
            Cursor = Cursors.Default
            Exit Sub
        End If

        Dim dt As DataTable
        dt = New ProjectosFSE.DAL.ReportsServices().ImprimeFSE03DocumentosEventuais(Pk_Projecto, Mes, Ano)

        ' A Nothing result and an empty table are both treated as having no data.
        If dt Is Nothing OrElse dt.Rows.Count = 0 Then
            MyMsg.W("Não existem dados para imprimir.")
            Cursor = Cursors.Default
            Exit Sub
        End If

        Using rForm As New FSE03_MapaDeImputacaoDeEncargosDePessoal

            rForm.Subreports(0).DataDefinition.FormulaFields("NomeEscola").Text = ApplicationHelper.GetFromApplication.NomeEscola.ToCrystal
            ' Formula field text is a formula expression, so string values are wrapped in single
            ' quotes. AnoMes gets an empty string literal.
            rForm.DataDefinition.FormulaFields("AnoMes").Text = "''"
            rForm.DataDefinition.FormulaFields("Medida").Text = SessionData.MedidaCorrente.Designacao.ToCrystal
            rForm.DataDefinition.FormulaFields("Projecto").Text = "'" & SessionData.ProjectoActivo.Numero & "'"
            rForm.Database.Tables(0).SetDataSource(dt)


            ' The second subreport gets the module name, fixed licence fields and the image table
            ' for id 1.
            rForm.Subreports(1).DataDefinition.FormulaFields("NomeMod").Text = "'FSE03'"
            rForm.Subreports(1).DataDefinition.FormulaFields("Empresa").Text = "'Galmelio+AZ'"
            rForm.Subreports(1).DataDefinition.FormulaFields("EscolaLicenciada").Text = "''"
            rForm.Subreports(1).DataDefinition.FormulaFields("MostraLicenciamento").Text = False
            Dim dtLogo As DataTable
            dtLogo = New ProjectosFSE.DAL.ReportsServices().DaTabelaComImagemFSEReport(1)
            rForm.Subreports(1).Database.Tables(0).SetDataSource(dtLogo)

            ' A fresh GUID file name gives every generated PDF a distinct name. The Using block
            ' disposes the report after it is handed off.
            ShowDocument.AbreDocumento(rForm, (Guid.NewGuid.ToString & ".pdf"))
        End Using
        Cursor = Cursors.Default
    End Sub

End Class
