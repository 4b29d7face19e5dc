' Builds a Crystal report for the active project and opens it as a PDF, triggered by the button or
' by Print. ImprimirMapa fetches the main rows through ReportsServices and the project's MEFF
' collection through DocumentosServices. It writes up to six MEFF designations into the Ano1 to
' Ano6 formula fields. It then binds the rows to the main report and another table to the second
' subreport, and hands the report to ShowDocument.
Imports Gizmox.WebGUI.Forms
Imports Gizmox.WebGUI.Common
Imports ProjectosFSE.DAL
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Web
Imports MilaLia.Core.Web
Imports MilaLia.Core.Web.Extensions
Public Class FSE02
    Implements IAmReportButton

    Private ServicoImpressoes As New ReportsServices

#Region "Interface"

    Public ReadOnly Property NomeExtensoRelatorio As String Implements IAmReportButton.NomeExtensoRelatorio
        Get
            ' The long report name is the button's tooltip text, so editing the tooltip changes
            ' what callers see.
            Return Me.ToolTip1.GetToolTip(btFSE02)
        End Get
    End Property
    Public ReadOnly Property NomeReduzidoRelatorio As String Implements IAmReportButton.NomeReduzidoRelatorio
        Get
            Return btFSE02.Text
        End Get
    End Property
    Public Sub Print() Implements IAmReportButton.Print
        ' Uses PerformClick so the click handler's user-type check also guards printing started
        ' from code.
        Me.btFSE02.PerformClick()
    End Sub

#End Region

#Region "Impressões"
    Private Sub btFSE02_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btFSE02.Click
        ' Flagged users get no report and no message.
        If UserSession.GetFromSession.TipoUtilizadorProgramaInovar Then
            Exit Sub
        Else
            ImprimirMapa()
        End If
    End Sub

    Private Sub ImprimirMapa()
        Me.Cursor = Cursors.WaitCursor

        Dim st As New ReportsServices
        Dim dt As DataTable = st.ImprimeFSE02(SessionData.ProjectoActivo)

        ' An empty table stops here with a warning and restores the cursor.
        If (dt.Rows.Count = 0) Then
            MyMsg.W("Não existem dados para imprimir.")
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

        'Ir buscar as várias meff's
        Dim meffs As MEFFCollection = New DocumentosServices().GetMEFFsDoProjecto(SessionData.ProjectoActivo.Pk_Projecto)

        ' Disposed at End Using, after ShowDocument has taken it under a new GUID-based .pdf name.
        Using rd As New FSE02_MapaGolbalDeMEFF
            rd.Subreports(0).DataDefinition.FormulaFields("NomeEscola").Text = ApplicationHelper.GetFromApplication.NomeEscola.ToCrystal
            ' Values are converted so the formula fields receive string literals.
            rd.DataDefinition.FormulaFields("Medida").Text = SessionData.MedidaCorrente.Designacao.ToCrystal
            rd.DataDefinition.FormulaFields("Projecto").Text = SessionData.ProjectoActivo.Numero.ToCrystal
            ' Ind numbers the MEFFs in the collection's enumeration order and maps the first six
            ' to Ano1 to Ano6. A seventh or later MEFF matches no case and is ignored. With three
            ' MEFFs, only Ano1 to Ano3 are set, and Ano4 to Ano6 keep whatever the report defines.
            Dim Ind As Integer = 0
            For Each k As MEFF In meffs
                Ind += 1
                Select Case Ind
                    Case 1
                        rd.DataDefinition.FormulaFields("Ano1").Text = k.Designacao.ToCrystal
                    Case 2
                        rd.DataDefinition.FormulaFields("Ano2").Text = k.Designacao.ToCrystal
                    Case 3
                        rd.DataDefinition.FormulaFields("Ano3").Text = k.Designacao.ToCrystal
                    Case 4
                        rd.DataDefinition.FormulaFields("Ano4").Text = k.Designacao.ToCrystal
                    Case 5
                        rd.DataDefinition.FormulaFields("Ano5").Text = k.Designacao.ToCrystal
                    Case 6
                        rd.DataDefinition.FormulaFields("Ano6").Text = k.Designacao.ToCrystal
                End Select
            Next
            rd.Database.Tables(0).SetDataSource(dt)

            'Relatório na base de dados
            rd.Subreports(1).DataDefinition.FormulaFields("NomeMod").Text = "'FSE02'"
            rd.Subreports(1).DataDefinition.FormulaFields("Empresa").Text = "'Empresa Exemplo'"
            rd.Subreports(1).DataDefinition.FormulaFields("EscolaLicenciada").Text = "''"
            ' Assigning False sets the text "False", which Crystal reads as a Boolean literal.
            rd.Subreports(1).DataDefinition.FormulaFields("MostraLicenciamento").Text = False
            Dim dtBase As DataTable = New ReportsServices().DaTabelaComImagemFSEReport(1)
            rd.Subreports(1).Database.Tables(0).SetDataSource(dtBase)

            'Mostrar o relatório
            ShowDocument.AbreDocumento(rd,
                               Guid.NewGuid.ToString & ".pdf")

        End Using

        ' Reached only on the normal path; the early exit above resets the cursor itself.
        Me.Cursor = Cursors.Default
    End Sub

#End Region


End Class
