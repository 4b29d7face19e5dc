' Builds a Crystal report for the active project and opens it as a PDF, either from a button click
' or from Print. The click handler screens out one user type. ImprimirMapa then fetches the rows
' through ReportsServices and fills formula fields from session, application and ReportingHelper
' values. It binds the rows to the main report and another table to the second subreport, then
' passes the report to ShowDocument.
Imports Gizmox.WebGUI.Forms
Imports Gizmox.WebGUI.Common
Imports ProjectosFSE.DAL
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Web
Imports MilaLia.Core.Web
Imports MilaLia.Core.Web.Extensions
Public Class FSE01
    Implements IAmReportButton

    Private ServicoImpressoes As New ReportsServices

#Region "Interface"

    Public ReadOnly Property NomeExtensoRelatorio As String Implements IAmReportButton.NomeExtensoRelatorio
        Get
            Return Me.ToolTip1.GetToolTip(btFSE01)
        End Get
    End Property
    Public ReadOnly Property NomeReduzidoRelatorio As String Implements IAmReportButton.NomeReduzidoRelatorio
        Get
            Return btFSE01.Text
        End Get
    End Property
    ''' <summary>
    ''' Goes through PerformClick so that the user-type check in the click handler also applies when
    ''' printing is started from code.
    ''' </summary>
    Public Sub Print() Implements IAmReportButton.Print
        Me.btFSE01.PerformClick()
    End Sub

#End Region

#Region "Impressões"
    Private Sub btFSE01_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btFSE01.Click
        ' Users of this type get neither a report nor a message.
        If UserSession.GetFromSession.TipoUtilizadorProgramaInovar Then
            Exit Sub
        Else
            ImprimirMapa()
        End If
    End Sub
    ''' <summary>
    ''' Rounds to two places using Math.Round's default to-even midpoint rule, then always shows two
    ''' decimals, e.g. 7 becomes 7.00. The decimal separator follows the current culture.
    ''' </summary>
    Private Function Arredonda(Valor As Double) As String
        Return Format(System.Math.Round(Valor, 2), "0.00")
    End Function

    Private Sub ImprimirMapa()
        Me.Cursor = Cursors.WaitCursor

        Dim st As New ReportsServices
        Dim dt As DataTable = st.ImprimeFSE01(SessionData.ProjectoActivo)

        ' Missing or empty data stops here, and the wait cursor is restored before leaving.
        If (dt Is Nothing) OrElse (dt.Rows.Count = 0) Then
            MyMsg.W("Não existem dados para imprimir.")
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

        ' The report is disposed when this block ends, after ShowDocument has received it under a
        ' GUID-based .pdf name, so each print gets a distinct file name.
        Using rd As New FSE01_MapaDeExecucaoFinanceira
            ' Subreport indexes follow the order in the report definition: 0 takes the school name
            ' and 1 takes the module fields below.
            rd.Subreports(0).DataDefinition.FormulaFields("NomeEscola").Text = ApplicationHelper.GetFromApplication.NomeEscola.ToCrystal
            ' Formula text is a Crystal formula, so plain values are wrapped in single quotes to
            ' become string literals.
            rd.DataDefinition.FormulaFields("Ano1").Text = "'" & ReportingHelper.Reporting_Ano_Execucao_1 & "'"
            rd.DataDefinition.FormulaFields("Ano2").Text = "'" & ReportingHelper.Reporting_Ano_Execucao_2 & "'"
            rd.DataDefinition.FormulaFields("Medida").Text = SessionData.MedidaCorrente.Designacao.ToCrystal
            rd.DataDefinition.FormulaFields("Projecto").Text = "'" & (SessionData.ProjectoActivo.Numero) & "'"
            rd.DataDefinition.FormulaFields("TotalAprovado").Text = "'" & Arredonda(ReportingHelper.Reporting_Total_Aprovado) & "'"
            ' Splits the approved total 30/70 and rounds each share separately, e.g. 1000 gives
            ' 300.00 and 700.00. TTotal30 and TTotal70 do the same for the overall total.
            rd.DataDefinition.FormulaFields("TotalAprovado30").Text = "'" & Arredonda(ReportingHelper.Reporting_Total_Aprovado * 30 / 100) & "'"
            rd.DataDefinition.FormulaFields("TotalAprovado70").Text = "'" & Arredonda(ReportingHelper.Reporting_Total_Aprovado * 70 / 100) & "'"
            rd.DataDefinition.FormulaFields("TotalValorRecebido").Text = "'" & Arredonda(ReportingHelper.Reporting_Total_Recebido) & "'"
            rd.DataDefinition.FormulaFields("TTotal").Text = "'" & Arredonda(ReportingHelper.Reporting_Total_Total) & "'"
            rd.DataDefinition.FormulaFields("TTotal30").Text = "'" & Arredonda(ReportingHelper.Reporting_Total_Total * 30 / 100) & "'"
            rd.DataDefinition.FormulaFields("TTotal70").Text = "'" & Arredonda(ReportingHelper.Reporting_Total_Total * 70 / 100) & "'"
            rd.Database.Tables(0).SetDataSource(dt)

            'Relatório na base de dados
            rd.Subreports(1).DataDefinition.FormulaFields("NomeMod").Text = "'FSE01'"
            rd.Subreports(1).DataDefinition.FormulaFields("Empresa").Text = "'Empresa Exemplo'"
            rd.Subreports(1).DataDefinition.FormulaFields("EscolaLicenciada").Text = "''"
            ' VB turns False into the text "False", which Crystal reads as a Boolean literal.
            rd.Subreports(1).DataDefinition.FormulaFields("MostraLicenciamento").Text = False
            Dim dtBase As DataTable = New ReportsServices().DaTabelaComImagemFSEReport(1)
            rd.Subreports(1).Database.Tables(0).SetDataSource(dtBase)

            'Mostrar o relatório
            ShowDocument.AbreDocumento(rd,
                               Guid.NewGuid.ToString & ".pdf")
        End Using

        Me.Cursor = Cursors.Default
    End Sub

#End Region
End Class
