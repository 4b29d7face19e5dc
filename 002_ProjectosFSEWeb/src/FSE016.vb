' Builds the MEFF results report for the active project and opens it as a PDF. Each MEFFView from
' MEFFService.GetResultadosMEFF becomes one row holding its Rubrica and up to eight values, placed
' by position. The column headers come from the project's MEFF designations, read separately
' through DocumentosServices. Headers and values line up by index only. As in the other report
' buttons, Print clicks the button, so any call goes through the user-type check in the click
' handler.
Imports ProjectosFSE.DAL
Imports MilaLia.Core.Web.Extensions

Imports CrystalDecisions.CrystalReports.Engine

Public Class FSE016
    Inherits UserControl
    Implements IAmReportButton

#Region "Relatorios"

#End Region

    Public ReadOnly Property NomeExtensoRelatorio As String Implements IAmReportButton.NomeExtensoRelatorio
        Get
            Return ToolTip1.GetToolTip(btFSE16)
        End Get
    End Property

    Public ReadOnly Property NomeReduzidoRelatorio As String Implements IAmReportButton.NomeReduzidoRelatorio
        Get
            Return btFSE16.Text
        End Get
    End Property

#Region "Serviços"
    Dim ServicoImpressoes As New ReportsServices
#End Region

    Public Sub Print() Implements IAmReportButton.Print
        btFSE16.PerformClick()
    End Sub


    Private Sub btFSE016_Click(sender As Object, e As EventArgs) Handles btFSE16.Click
        ' Users of type TipoUtilizadorProgramaInovar get no report and no message.
        If UserSession.GetFromSession().TipoUtilizadorProgramaInovar Then
            Exit Sub
        End If

        ImprimirMapa()

    End Sub

    Private Sub ImprimirMapa()
        Cursor = Cursors.WaitCursor

        Dim AnoI As Integer = SessionData.ProjectoActivo.DataInicio.Year
        Dim AnoF As Integer = SessionData.ProjectoActivo.DataFim.Year


        Dim dtMap As DataTable

        'INICIALIZO A TABELA
        dtMap = New DataTable
        ' The table has nine columns: SubRubrica, Ano1 to Ano7, then Total.
        dtMap.Columns.Add("SubRubrica", GetType(String))
        dtMap.Columns.Add("Ano1", GetType(Double))
        dtMap.Columns.Add("Ano2", GetType(Double))
        dtMap.Columns.Add("Ano3", GetType(Double))
        dtMap.Columns.Add("Ano4", GetType(Double))
        dtMap.Columns.Add("Ano5", GetType(Double))
        dtMap.Columns.Add("Ano6", GetType(Double))
        dtMap.Columns.Add("Ano7", GetType(Double))
        dtMap.Columns.Add("Total", GetType(Double))
        dtMap.AcceptChanges()

        For Each L As ProjectosFSE.DTO.MEFFView In New MEFFService().GetResultadosMEFF(SessionData.ProjectoActivo)
            ' Every value starts at 0, so entries missing from lMeffs print as zero. For three
            ' MEFF entries, v1 to v3 are filled and v4 to v8 stay 0. Entries past the eighth are
            ' ignored.
            Dim v1, v2, v3, v4, v5, v6, v7, v8 As Double
            v1 = 0
            v2 = 0
            v3 = 0
            v4 = 0
            v5 = 0
            v6 = 0
            v7 = 0
            v8 = 0

            If L.lMeffs.Count >= 1 Then
                v1 = L.lMeffs(0).Valor
            End If

            If L.lMeffs.Count >= 2 Then
                v2 = L.lMeffs(1).Valor
            End If

            If L.lMeffs.Count >= 3 Then
                v3 = L.lMeffs(2).Valor
            End If

            If L.lMeffs.Count >= 4 Then
                v4 = L.lMeffs(3).Valor
            End If

            If L.lMeffs.Count >= 5 Then
                v5 = L.lMeffs(4).Valor
            End If

            If L.lMeffs.Count >= 6 Then
                v6 = L.lMeffs(5).Valor
            End If

            If L.lMeffs.Count >= 7 Then
                v7 = L.lMeffs(6).Valor
            End If

            If L.lMeffs.Count >= 8 Then
                v8 = L.lMeffs(7).Valor
            End If

            ' The values are added by position. v1 to v7 fill Ano1 to Ano7, and v8 lands in the
            ' Total column.
            dtMap.Rows.Add(L.Rubrica, v1, v2, v3, v4, v5, v6, v7, v8)
        Next

        ' With no MEFF results the user gets a warning and the report is not created.
        If dtMap Is Nothing Or dtMap.Rows.Count = 0 Then
            MyMsg.W("Não existem dados para imprimir.")
            Cursor = Cursors.Default
            Exit Sub
        End If

        ' The report object is disposed at End Using, after the document has been handed to
        ' AbreDocumento.
        Using Report As New FSE15_MEFF

            'ATRIBUO O NOME DA ESCOLA
            Report.Subreports(0).DataDefinition.FormulaFields("NomeEscola").Text = ApplicationHelper.GetFromApplication.NomeEscola.ToCrystal

            'OUTPUT DE ANOS BANCO
            Dim loListaMeff As MEFFCollection = New DocumentosServices().GetMEFFsDoProjecto(SessionData.ProjectoActivo.Pk_Projecto)

            ' Eight header formulas, Ano1 to Ano8, are always written. Position i takes the
            ' designation of the i-th project MEFF, or "--" past the end of the list. With three
            ' MEFFs, Ano4 to Ano8 show "--".
            For i As Integer = 1 To 8

                Dim Designacao As String = If(i > loListaMeff.Count, "--", loListaMeff(i - 1).Designacao)
                ' ToCrystal turns the designation into formula text.
                Report.DataDefinition.FormulaFields("Ano" & i).Text = Designacao.ToCrystal

            Next


            'PASSO OS DADOS PARA O RELATORIO
            Report.Database.Tables(0).SetDataSource(dtMap)

            'MODELO SEM LICENCIAMENTO
            Report.Subreports(1).DataDefinition.FormulaFields("NomeMod").Text = "'FSE16'"
            ' The footer subreport gets the module name, fixed company text, an empty
            ' licensed-school name, and licensing hidden.
            Report.Subreports(1).DataDefinition.FormulaFields("Empresa").Text = "'Galmelio+AZ'"

            Report.Subreports(1).DataDefinition.FormulaFields("EscolaLicenciada").Text = "''"
            Report.Subreports(1).DataDefinition.FormulaFields("MostraLicenciamento").Text = False

            Dim dTbPic As DataTable = New ReportsServices().DaTabelaComImagemFSEReport(1)
            ' The image table from DaTabelaComImagemFSEReport(1) feeds the footer subreport.
            Report.Subreports(1).Database.Tables(0).SetDataSource(dTbPic)

            'IMPRIMO
            ShowDocument.AbreDocumento(Report, Guid.NewGuid().ToString & ".pdf")

        End Using ' REPORT

        ' The cursor is restored here on success. The empty-data path restores it before exiting.
        Cursor = Cursors.Default

    End Sub
End Class
