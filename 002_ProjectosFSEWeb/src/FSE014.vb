' Opens the JOpsFSE14 options dialog for the month and year of the trainers' documents tab, then
' builds that report as Excel or PDF. Print and a click on the button follow the same path. The
' click handler checks the session and the month and year, then subscribes ImprimirMapa to the
' dialog's Opcoes event before showing the dialog. ImprimirMapa rereads the month and year from
' ReportingHelper when the event fires, loads the data table and either hands it to a hidden
' JPrint as an Excel file or fills one of two Crystal layouts and opens it as a PDF.
Imports ProjectosFSE.DAL
Imports MilaLia.Core.Web.Extensions

''' <summary>
''' Report button of the trainers' documents tab: the trainers' salary charges of the month and
''' year chosen there, as a PDF or as an Excel sheet, with or without the document total and
''' imputation rate columns (JOpsFSE14).
''' </summary>
Public Class FSE014
    Inherits UserControl
    Implements IAmReportButton

    ''' <summary>
    ''' The long name is the button's tooltip text, so changing that tooltip changes the name the
    ''' report is listed under.
    ''' </summary>
    Public ReadOnly Property NomeExtensoRelatorio As String Implements IAmReportButton.NomeExtensoRelatorio
        Get
            Return ToolTip1.GetToolTip(btFSE14)
        End Get
    End Property

    Public ReadOnly Property NomeReduzidoRelatorio As String Implements IAmReportButton.NomeReduzidoRelatorio
        Get
            Return btFSE14.Text
        End Get
    End Property

    ''' <summary>
    ''' Lets a caller run the report as though the user clicked the button, so it passes through the
    ''' same checks and dialog.
    ''' </summary>
    Public Sub Print() Implements IAmReportButton.Print
        btFSE14.PerformClick()
    End Sub

    Private Sub btFSE14_Click(sender As Object, e As EventArgs) Handles btFSE14.Click
        ' Users of type TipoUtilizadorProgramaInovar get no report and no message.
        If UserSession.GetFromSession().TipoUtilizadorProgramaInovar Then
            Exit Sub
        End If

        ' The month and year are the ones chosen in the trainers' documents tab.
        Dim str As String = ""
        ' Both checks run before any message, so with neither chosen the user gets both lines in
        ' one warning. Zero means not chosen.
        If ReportingHelper.Reporting_Fk_Mes_FormadoresEventuais = 0 Then
            str = "Tem que escolher um mês." & vbNewLine
        End If
        If ReportingHelper.Reporting_Ano_FormadoresEventuais = 0 Then
            str += "Tem que escolher um ano."
        End If
        If str <> "" Then
            MyMsg.W(str)
            Exit Sub
        End If

        Dim f As New JOpsFSE14
        ' The handler must be attached before ShowDialog, because the choice of columns and format
        ' only reaches this control through Opcoes.
        AddHandler f.Opcoes, AddressOf ImprimirMapa
        f.ShowDialog()
    End Sub

    Private Sub ImprimirMapa(colunasExtra As Boolean, formato As DownloadContentType)
        Dim Mes As Integer = ReportingHelper.Reporting_Fk_Mes_FormadoresEventuais
        Dim Ano As Integer = ReportingHelper.Reporting_Ano_FormadoresEventuais

        ' The same colunasExtra flag that picks the layout below is sent to the service, so the
        ' table's columns match the chosen layout.
        Dim dt As DataTable = New ReportsServices().ImprimeFSE14(SessionData.ProjectoActivo.Pk_Projecto, Mes, Ano, colunasExtra)

        If dt Is Nothing OrElse dt.Rows.Count = 0 Then
            MyMsg.W("Não existem dados para imprimir.")
            Exit Sub
        End If

        If formato = DownloadContentType.MicrosoftExcel Then
            ' The hidden JPrint has to be in Controls to deliver the file. The month is not
            ' padded, so month 4 gives a name ending in "-4.xls".
            Dim p As New JPrint With {.Visible = False}
            Me.Controls.Add(p)
            p.Print(dt.ExportToExcel, "FSE14 " & Ano & "-" & Mes & ".xls", MilaLia.Core.Shared.DownloadContentType.Excel)
            Exit Sub
        End If

        ' Only the PDF path changes the cursor; the Excel path returns before this line.
        Cursor = Cursors.WaitCursor
        ' The extra columns have a layout of their own.
        Dim rd As CrystalDecisions.CrystalReports.Engine.ReportClass
        If colunasExtra Then
            rd = New FSE03_MapaDeFormadoresColsExtra
        Else
            rd = New FSE03_MapaDeFormadores
        End If

        Using rd
            ' Crystal formula texts are formulas, so the project number and the year-month label
            ' are wrapped in single quotes by hand to make them string literals.
            rd.Subreports(0).DataDefinition.FormulaFields("NomeEscola").Text = ApplicationHelper.GetFromApplication.NomeEscola.ToCrystal
            rd.DataDefinition.FormulaFields("AnoMes").Text = "'" & Ano & " - " & UtilService.NomeDoMes(Mes) & "'"
            rd.DataDefinition.FormulaFields("Medida").Text = SessionData.MedidaCorrente.Designacao.ToCrystal
            rd.DataDefinition.FormulaFields("Projecto").Text = "'" & SessionData.ProjectoActivo.Numero & "'"
            rd.Database.Tables(0).SetDataSource(dt)

            ' Subreport 1 is the header: its formulas are set here, and its only data is the table
            ' that DaTabelaComImagemFSEReport returns.
            rd.Subreports(1).DataDefinition.FormulaFields("NomeMod").Text = "'FSE14'"
            rd.Subreports(1).DataDefinition.FormulaFields("Empresa").Text = "'Empresa Exemplo'"
            rd.Subreports(1).DataDefinition.FormulaFields("EscolaLicenciada").Text = "''"
            rd.Subreports(1).DataDefinition.FormulaFields("MostraLicenciamento").Text = False
            Dim dtLogo As DataTable = New ReportsServices().DaTabelaComImagemFSEReport(1)
            rd.Subreports(1).Database.Tables(0).SetDataSource(dtLogo)

            ' A new GUID as the file name gives each opening a distinct name; the Using block
            ' disposes the report once AbreDocumento returns.
            ShowDocument.AbreDocumento(rd, Guid.NewGuid.ToString & ".pdf")
        End Using
        Cursor = Cursors.Default
    End Sub
End Class
