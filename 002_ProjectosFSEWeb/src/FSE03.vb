' Builds a Crystal report of one month's data for the active project and opens it as a PDF. The
' click handler screens out one user type and passes the project key plus the month and year held
' in ReportingHelper. ImprimirMapa runs three checks in order: a selection was made, month and
' year are non-zero, and rows exist. It then fills the formula fields, binds the tables and hands
' the report to ShowDocument.
Imports Gizmox.WebGUI.Forms
Imports Gizmox.WebGUI.Common
Imports ProjectosFSE.DAL
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Web
Imports MilaLia.Core.Web
Imports MilaLia.Core.Web.Extensions
Public Class FSE03
    Implements IAmReportButton

    Private ServicoImpressoes As New ReportsServices

#Region "Interface"

    Public ReadOnly Property NomeExtensoRelatorio As String Implements IAmReportButton.NomeExtensoRelatorio
        Get
            Return Me.ToolTip1.GetToolTip(btFSE03)
        End Get
    End Property
    Public ReadOnly Property NomeReduzidoRelatorio As String Implements IAmReportButton.NomeReduzidoRelatorio
        Get
            Return btFSE03.Text
        End Get
    End Property
    ''' <summary>
    ''' PerformClick routes printing started from code through the same user-type check.
    ''' </summary>
    Public Sub Print() Implements IAmReportButton.Print
        Me.btFSE03.PerformClick()
    End Sub

#End Region

#Region "Impressões"

    Private Sub btFSE03_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btFSE03.Click
        If UserSession.GetFromSession.TipoUtilizadorProgramaInovar Then
            Exit Sub
        Else
            ' Month and year are read from ReportingHelper at click time, not from this control.
            ImprimirMapa(SessionData.ProjectoActivo.Pk_Projecto, ReportingHelper.Reporting_Fk_Mes_Imputacao, ReportingHelper.Reporting_Ano_Imputacao)
        End If
    End Sub

    Private Sub ImprimirMapa(ByVal Pk_Projecto As Integer, ByVal Mes As Integer, ByVal Ano As Integer)
        Me.Cursor = Cursors.WaitCursor

        ' Checked before month and year, so a user who never made a selection gets directions
        ' instead of the month/year message.
        If Not ReportingHelper.Reporting_Ja_Preencheu_Imputacoes Then
            MyMsg.W("Tem que ir ao menu de documentos de imputações e escolher um ano e mês antes de tentar imprimir este documento!")
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

        ' Both problems are collected before warning. For example, Mes = 0 and Ano = 0 yields the
        ' month line, a line break and the year line in one message, while either alone yields
        ' just its own line.
        Dim msg As String = ""
        If Mes = 0 Then
            msg = "Tem que escolher um mês." & vbCrLf
        End If
        If Ano = 0 Then
            msg &= "Tem que escolher um ano."
        End If
        If (msg <> "") Then

            MyMsg.W(msg)
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

        Dim st As New ReportsServices
        Dim dt As DataTable = st.ImprimeFSE03DocumentosImputacao(Pk_Projecto, Mes, Ano)

        ' Missing or empty data also exits with a warning and restores the cursor.
        If (dt Is Nothing) OrElse (dt.Rows.Count = 0) Then
            MyMsg.W("Não existem dados para imprimir.")
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

        Using rd As New FSE03_MapaDeImputacaoDeEncargosDePessoal
            rd.Subreports(0).DataDefinition.FormulaFields("NomeEscola").Text = ApplicationHelper.GetFromApplication.NomeEscola.ToCrystal
            ' Puts the year first, then the name UtilService.NomeDoMes gives for Mes, joined by "
            ' - " and quoted as a Crystal string literal.
            rd.DataDefinition.FormulaFields("AnoMes").Text = "'" & Ano & " - " & UtilService.NomeDoMes(Mes) & "'"
            rd.DataDefinition.FormulaFields("Medida").Text = SessionData.MedidaCorrente.Designacao.ToCrystal
            rd.DataDefinition.FormulaFields("Projecto").Text = "'" & (SessionData.ProjectoActivo.Numero) & "'"

            rd.Database.Tables(0).SetDataSource(dt)

            'Relatório na base de dados
            rd.Subreports(1).DataDefinition.FormulaFields("NomeMod").Text = "'FSE03'"
            rd.Subreports(1).DataDefinition.FormulaFields("Empresa").Text = "'Empresa Exemplo'"
            rd.Subreports(1).DataDefinition.FormulaFields("EscolaLicenciada").Text = "''"
            ' The Boolean False becomes the text "False", which Crystal reads as a Boolean
            ' literal.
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
