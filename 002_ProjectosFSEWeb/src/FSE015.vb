' Builds the financial execution map for the active project and opens it as a PDF. Rows from
' ReportingHelper.Reporting_DT_Execucao_Financeira are copied into a fixed table with the approved
' amount, four yearly columns starting at the project's start year, and a total. That table, the
' year headers and a footer subreport are then bound to the Crystal report. Print clicks the
' button, so calls from outside go through the same click handler as a user click.
Imports ProjectosFSE.DAL
Imports MilaLia.Core.Web.Extensions
Imports MilaLia.Core.Extensions.Data
Imports CrystalDecisions.CrystalReports.Engine

Public Class FSE015
    Inherits UserControl
    Implements IAmReportButton

#Region "Relatorios"
   
#End Region

    Public ReadOnly Property NomeExtensoRelatorio As String Implements IAmReportButton.NomeExtensoRelatorio
        Get
            ' The long report name is whatever tooltip is attached to the button.
            Return ToolTip1.GetToolTip(btFSE03)
        End Get
    End Property

    Public ReadOnly Property NomeReduzidoRelatorio As String Implements IAmReportButton.NomeReduzidoRelatorio
        Get
            Return btFSE03.Text
        End Get
    End Property

#Region "Serviços"
    Dim ServicoImpressoes As New ReportsServices
#End Region

    Public Sub Print() Implements IAmReportButton.Print
        ' PerformClick sends Print through btFSE01_Click instead of calling ImprimirMapa directly.
        btFSE03.PerformClick()
    End Sub


    ''' <summary>
    ''' Users of type TipoUtilizadorProgramaInovar get no report, even when it is called through
    ''' Print.
    ''' </summary>
    Private Sub btFSE01_Click(sender As Object, e As EventArgs) Handles btFSE03.Click
        If UserSession.GetFromSession().TipoUtilizadorProgramaInovar Then
            Exit Sub
        End If

        ImprimirMapa()
    End Sub

    Private Sub ImprimirMapa()
        ' The cursor is reset to Default both on the empty-data exit and at the end of the method.
        Cursor = Cursors.WaitCursor

        Dim AnoI As Integer = SessionData.ProjectoActivo.DataInicio.Year
        Dim AnoF As Integer = SessionData.ProjectoActivo.DataFim.Year

        Dim dtMap As DataTable

        dtMap = New DataTable
        dtMap.Columns.Add("SubRubrica", GetType(String))
        dtMap.Columns.Add("Aprovado", GetType(Double))
        dtMap.Columns.Add("Ano1", GetType(Double))
        dtMap.Columns.Add("Ano2", GetType(Double))
        dtMap.Columns.Add("Ano3", GetType(Double))
        dtMap.Columns.Add("Ano4", GetType(Double))
        dtMap.Columns.Add("Total", GetType(Double))
        dtMap.AcceptChanges()

        ' Each year is a column whose name is the year as text, for example "2021".
        Dim dtAdaptado As DataTable = ReportingHelper.Reporting_DT_Execucao_Financeira

        For Each r As DataRow In dtAdaptado.Rows

            Dim row As New List(Of String)
            row.Add(r.Try("SubRubrica"))
            ' The approved value is formatted with two decimals. Rows.Add converts it back to
            ' Double for the Aprovado column.
            row.Add(Format(CDbl(r.Try("Aprovado", 0.0)), "0.00"))
            ' Four years are always read from the start year, whatever the end year is. A
            ' 2020–2021 project reads the columns "2020" to "2023".
            For i = AnoI To AnoI + 3
                Try
                    row.Add(r.Try(CStr(i), 0.0))
                Catch ex As Exception
                    ' If a year lookup throws, 0 is stored, so one bad year column does not stop
                    ' the whole map.
                    row.Add(0)
                End Try
            Next
            row.Add(r.Try("Total", 0.0))

            dtMap.Rows.Add(row.ToArray)
        Next

        ' The table is empty only when the source had no rows. The user gets a warning and no
        ' report is built.
        If dtMap Is Nothing Or dtMap.Rows.Count = 0 Then
            MyMsg.W("Não existem dados para imprimir.")
            Cursor = Cursors.Default
            Exit Sub
        End If

        ' Using disposes the report once AbreDocumento returns.
        Using Report As New FSE14_ExecucaoFinanceira

            'ATRIBUO O NOME DA ESCOLA
            Report.Subreports(0).DataDefinition.FormulaFields("NomeEscola").Text = ApplicationHelper.GetFromApplication.NomeEscola.ToCrystal
           
            'OUTPUT DE ANOS BANCO
            Dim Conta As Integer = 1
            For i As Integer = AnoI To AnoI + 3
                ' Years after the end year get the header "--". For start 2020 and end 2021 the
                ' headers are '2020', '2021', '--', '--'. The quotes make the value a Crystal
                ' string literal.
                Dim Ano As Object = If(i > AnoF, "--", i)
                Report.DataDefinition.FormulaFields("Ano" & Conta).Text = "'" & Ano & "'"

                Conta += 1
            Next


            'PASSO OS DADOS PARA O RELATORIO
            Report.Database.Tables(0).SetDataSource(dtMap)
           
            'MODELO SEM LICENCIAMENTO
            Report.Subreports(1).DataDefinition.FormulaFields("NomeMod").Text = "'FSE15'"
            ' Subreport 1 is the footer: module name, fixed company text, an empty licensed-school
            ' name, and licensing hidden.
            Report.Subreports(1).DataDefinition.FormulaFields("Empresa").Text = "'Galmelio+AZ'"

            Report.Subreports(1).DataDefinition.FormulaFields("EscolaLicenciada").Text = "''"
            Report.Subreports(1).DataDefinition.FormulaFields("MostraLicenciamento").Text = False

            Dim dTbPic As DataTable = New ReportsServices().DaTabelaComImagemFSEReport(1)
            ' The image table comes from DaTabelaComImagemFSEReport(1), and the output file gets a
            ' new GUID name on every run.
            Report.Subreports(1).Database.Tables(0).SetDataSource(dTbPic)


            'IMPRIMO
            ShowDocument.AbreDocumento(Report, Guid.NewGuid().ToString & ".pdf")

        End Using ' REPORT


        Cursor = Cursors.Default
    End Sub

End Class
