' Implements a report button that prints the FSE04 list of expense documents. Print forwards to
' the button click. The click handler skips one user type and calls ImprimirMapa. ImprimirMapa
' fetches rows for the document list held in ReportingHelper and the school name. It fills the
' report's formula fields and the logo subreport, then opens it as a PDF. Unlike FSE03b, no month
' or year is checked.
Imports Gizmox.WebGUI.Forms
Imports MilaLia.Core.Web.Extensions

Public Class FSE04
    Implements IAmReportButton

    Private ServicoImpressoes As New DAL.ReportsServices


    Public Sub New()
        InitializeComponent()
    End Sub

    REM Não eliminar, interface
    Public ReadOnly Property NomeExtensoRelatorio As String Implements IAmReportButton.NomeExtensoRelatorio
        Get
            ' The long report name is read from the button's tooltip.
            Return ToolTip1.GetToolTip(btFSE04)
        End Get
    End Property

    REM Não eliminar, interface
    Public ReadOnly Property NomeReduzidoRelatorio As String Implements IAmReportButton.NomeReduzidoRelatorio
        Get
            Return btFSE04.Text
        End Get
    End Property

    REM Não eliminar, interface
    Public Sub Print() Implements IAmReportButton.Print
        ' PerformClick sends Print through the click handler, so the user-type check still
        ' applies.
        btFSE04.PerformClick()
    End Sub

    Private Sub btFSE04_Click(sender As Object, e As EventArgs) Handles btFSE04.Click
        ' Users flagged TipoUtilizadorProgramaInovar get no report and no message.
        If Not UserSession.GetFromSession.TipoUtilizadorProgramaInovar Then
            ImprimirMapa()
        End If
    End Sub

    Private Sub ImprimirMapa()

        Cursor = Cursors.WaitCursor

        Dim dt As DataTable
        ' Which documents are printed depends on the list held in ReportingHelper, which this
        ' class reads but never sets.
        dt = New ProjectosFSE.DAL.ReportsServices().ImprimeFSE04(ReportingHelper.Reporting_ListaDocumentos_Para_Imprimir, ApplicationHelper.GetFromApplication.NomeEscola)

        ' Nothing or zero rows shows a warning. The cursor is restored here because the final
        ' reset is skipped.
        If dt Is Nothing OrElse dt.Rows.Count = 0 Then
            MyMsg.W("Não existem dados para imprimir.")
            Cursor = Cursors.Default
            Exit Sub
        End If

        Using rForm As New FSE04_RelacaoDeDocumentosDeDespesa

            rForm.Subreports(0).DataDefinition.FormulaFields("NomeEscola").Text = ApplicationHelper.GetFromApplication.NomeEscola.ToCrystal
            rForm.DataDefinition.FormulaFields("Ensino").Text = SessionData.MedidaCorrente.Designacao.ToCrystal
            ' The Medida code is wrapped in single quotes to form a string literal in the formula.
            ' Ensino takes the measure designation instead.
            rForm.DataDefinition.FormulaFields("Medida").Text = "'" & SessionData.MedidaCorrente.Codigo & "'"
            rForm.DataDefinition.FormulaFields("Projecto").Text = "'" & SessionData.ProjectoActivo.Numero & "'"
            rForm.Database.Tables(0).SetDataSource(dt)

            rForm.Subreports(1).DataDefinition.FormulaFields("NomeMod").Text = "'FSE04'"
            rForm.Subreports(1).DataDefinition.FormulaFields("Empresa").Text = "'Galmelio+AZ'"
            rForm.Subreports(1).DataDefinition.FormulaFields("EscolaLicenciada").Text = "''"
            rForm.Subreports(1).DataDefinition.FormulaFields("MostraLicenciamento").Text = False

            Dim dtLogo As DataTable
            dtLogo = New ProjectosFSE.DAL.ReportsServices().DaTabelaComImagemFSEReport(1)
            ' The second subreport gets the image table for id 1, loaded through a new service
            ' instance.
            rForm.Subreports(1).Database.Tables(0).SetDataSource(dtLogo)

            ' The GUID file name keeps each PDF distinct. Using disposes the report once it has
            ' been opened.
            ShowDocument.AbreDocumento(rForm, (Guid.NewGuid.ToString & ".pdf"))
        End Using
        Cursor = Cursors.Default
    End Sub

End Class
