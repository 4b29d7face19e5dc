' Builds the FSE08 grant report for one document as a PDF and exposes it as a report button. Given
' a document key, it loads the matching grant record, the trainee and the trainee's action in the
' session's active project. ImprimirMapa then works out the hourly rate and total grant from the
' yearly IAS value and reads the linked accounting charge when the application has accounting
' enabled. It fills a Crystal Reports template and exports it. ImprimeAgora sends the PDF to a
' hidden print control and warns the user on failure, while GetReportStream returns the stream, or
' Nothing, without any messages.
Imports System.IO
Imports ContabilidadeDAL
Imports ContabilidadeDAL.DALDTOs
Imports CrystalDecisions.CrystalReports.Engine
Imports Gizmox.WebGUI.Forms.UserControl
Imports MilaLia.Core.Web
Imports MilaLia.Core.Web.Extensions
Imports MilaLia.Reporting
Imports ProjectosFSE.DAL
Imports SubSonic
Imports ProjectosFSE.Domain.DAL
Imports Telerik.Reporting.Processing

Public Class FSE08
    Inherits UserControlBase
    Implements IAmReportButton

    Private ServicoImpressoes As New ProjectosFSE.DAL.ReportsServices()
    ''' <summary>
    ''' Used only in ImprimirMapa to read the charge linked to the document's FK_RDF, and only when
    ''' accounting is enabled.
    ''' </summary>
    Private sContab As New ContabilidadeDAL.DAL.EncargosService()

    Public Sub New()
        InitializeComponent()
    End Sub

    Public ReadOnly Property NomeExtensoRelatorio As String Implements IAmReportButton.NomeExtensoRelatorio
        Get
            ' The long report name is whatever tooltip is assigned to the report button.
            Return ToolTip1.GetToolTip(Me.btFSE08)
        End Get
    End Property

    Public ReadOnly Property NomeReduzidoRelatorio As String Implements IAmReportButton.NomeReduzidoRelatorio
        Get
            Return btFSE08.Text
        End Get
    End Property

    Public Sub Print() Implements IAmReportButton.Print
        ' Runs the button's click handling as though the user had pressed it.
        btFSE08.PerformClick()
    End Sub

    Public Sub ImprimeAgora(Pk_Documento As Integer)
        ' The grant row is looked up by its Fk_Documento column, not by its own key. When no row
        ' matches, Pk_DocumentoFormandoBolsa stays 0 and nothing happens.
        Dim d As DAL.DocumentoFormandoBolsa = New DAL.DocumentoFormandoBolsa(DAL.DocumentoFormandoBolsa.Columns.Fk_Documento, Pk_Documento)

        If d.Pk_DocumentoFormandoBolsa <> 0 Then
            Dim f = New DAL.DocumentosFormandoServices().GetFormandoDoDocumento(d.Fk_Documento)
            ' A trainee that exists only as a new, unsaved object counts as missing, so the user
            ' is warned and nothing prints.
            If f Is Nothing OrElse f.IsNew Then
                MyMsg.W("Não é possivel imprimir este documento, porque o aluno em questão não existe no projeto.")
                Return
            End If

            If f Is Nothing = False Then
                Dim ack = New DAL.FormandosServices().GetAccaoDoFormando(f.Id, SessionData.ProjectoActivo.Pk_Projecto)
                ' When the trainee has no action in the active project, nothing is printed and no
                ' message is shown.
                If ack Is Nothing = False Then
                    Dim stream As Stream = ImprimirMapa(f, CDate(d.DataInicio).Date, ack.Pk_Accao, d)
                    ' The hidden JPrint must be added to Controls before Print can deliver the
                    ' file. A new GUID name is used on every call, so downloads never share a
                    ' name.
                    Dim printer As New JPrint With {.Visible = False}
                    Me.Controls.Add(printer)
                    printer.Print(stream, String.Format($"{Guid.NewGuid().ToString()}.pdf"), MilaLia.Core.Shared.DownloadContentType.Pdf)
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Repeats ImprimeAgora's lookups but shows no messages, returning Nothing whenever the grant,
    ''' trainee or action is not found.
    ''' </summary>
    Public Function GetReportStream(Pk_Documento As Integer) As Stream

        Dim d As DAL.DocumentoFormandoBolsa = New DAL.DocumentoFormandoBolsa(DAL.DocumentoFormandoBolsa.Columns.Fk_Documento, Pk_Documento)

        If d.Pk_DocumentoFormandoBolsa <> 0 Then
            Dim f = New DAL.DocumentosFormandoServices().GetFormandoDoDocumento(d.Fk_Documento)

            If f Is Nothing OrElse f.IsNew Then
                Return Nothing
            End If

            If f Is Nothing = False Then
                Dim ack = New DAL.FormandosServices().GetAccaoDoFormando(f.Id, SessionData.ProjectoActivo.Pk_Projecto)
                If ack Is Nothing = False Then
                    Return ImprimirMapa(f, CDate(d.DataInicio).Date, ack.Pk_Accao, d)
                End If
            End If

            Return Nothing
        Else
            Return Nothing
        End If
    End Function

    ''' <summary>
    ''' Computes the grant amounts, gathers project, trainee and accounting data, and returns the
    ''' filled report as a PDF stream. The caller supplies the start date already truncated to its
    ''' date part.
    ''' </summary>
    Private Function ImprimirMapa(Aluno As Domain.DAL.Formando, data As Date, Fk_Accao As Integer, Bolsa As DAL.DocumentoFormandoBolsa) As Stream
        ' The wait cursor is reset both on the early return and just before export.
        Me.Cursor = Gizmox.WebGUI.Forms.Cursors.WaitCursor

        Dim objTurma As Accao = New AccoesServices().GetTurma(Fk_Accao)
        Dim NIBFORMANDO As String = New FormandosServices().GetNIBAlunoIdent(Aluno.Fk_Aluno)
        Dim laf = New FormandosServices().GetLigacaoAccaoFormando(Fk_Accao, Aluno.Id)

        If Bolsa Is Nothing Then
            MyMsg.W("Não existe nenhum documento de Bolsa de Profissionalização para este aluno!")
            Me.Cursor = Gizmox.WebGUI.Forms.Cursors.Default
            Return Nothing
        End If

        ' The hourly rate is the annual IAS divided by annual hours, with weekly hours taken as 5
        ' days of NumHorasDia. For example, an IAS of 500 gives 6000; with 7 hours a day the
        ' divisor is 52 × 35 = 1820, so the rate is about 3.2967. With 100 training hours, the
        ' total is about 329.67 after rounding.
        Dim somaDeDias As Double = ProjectosFSE.DAL.DocumentosServices.GetIAS(CDate(Bolsa.DataInicio).Year) * 12
        Dim horasMensais As Double = 5 * Bolsa.NumHorasDia
        Dim divisaoPorAno = (52 * horasMensais)
        Dim ValorHora As Double = somaDeDias / divisaoPorAno
        Dim numerohoras As Double = ProjectosFSE.DAL.UtilService.CDouble(Bolsa.NumHorasFormacao)
        Dim totalBolsa As Double = ValorHora * numerohoras

        ' A NumHorasDia of 0 makes the Double division yield infinity instead of throwing, so the
        ' total is forced to 0 here.
        If divisaoPorAno = 0 Then
            totalBolsa = 0
        End If

        Dim TotalAReceber As Double = 0

        TotalAReceber = Math.Round(totalBolsa, 2)
        ' The document must belong to the active project as well as match the grant's
        ' Fk_Documento.
        Dim Doc = DB.Select().From(Documento.Schema).Where(Documento.Columns.Pk_Documento).IsEqualTo(Bolsa.Fk_Documento).And(Documento.Columns.Fk_Projecto).IsEqualTo(SessionData.ProjectoActivo.Pk_Projecto).ExecuteSingle(Of Documento)
        Dim ScRubrica = New RubricaEstruturaCustos(Doc.Fk_SubRubrica)

        ' These defaults go to the report unchanged when accounting is off or no charge is found.
        ' In that case dataErrada keeps its default date.
        Dim NumDoc As String = ""
        Dim NumReq As String = ""
        Dim NumPedFolha As String = ""
        Dim FK_Avencar = 0
        Dim numfact As String = ""
        Dim dataErrada As Date
        Dim ValorTotalComIva As Integer
        Dim FK_TipoPagamento = 0
        Dim objEncargo As DTOEncargo
        Dim PK_Encargo As Integer
        Dim numCheque As String = ""
        Dim fk_Fonte_Financiamento As String = ""
        Dim LivroCaixa As String = ""
        Dim ClassEconom As String = ""
        Dim Folio As String = ""
        Dim SubConta As String = ""

        If ApplicationHelper.GetFromApplication().TemInovarContabilidade Then
            objEncargo = sContab.GetEncargo(Doc.FK_RDF)
            If objEncargo IsNot Nothing Then
                NumDoc = objEncargo.Numero_RDF
                dataErrada = objEncargo.Data_RDF
                NumReq = objEncargo.Numero_Requisicao
                ' A folio key of 0 leaves NumPedFolha empty.
                If objEncargo.FK_Folio = 0 Then
                Else
                    NumPedFolha = objEncargo.FK_Folio
                End If

                ValorTotalComIva = CInt(objEncargo.Valor_TotalComIva)
                FK_TipoPagamento = objEncargo.FK_TipoPagamento
                PK_Encargo = objEncargo.PK_Encargo
                ' A safe-sheet number of 0 is shown as an empty book number.
                LivroCaixa = If(objEncargo.Numero_FolhaCofre = 0, "", CStr(objEncargo.Numero_FolhaCofre))
                numCheque = objEncargo.Forma_Pagamento
                ClassEconom = objEncargo.Classificacao_Economica
                Folio = objEncargo.Nome_Folio
                fk_Fonte_Financiamento = objEncargo.Numero_FonteFinanc
            End If
        End If

        ' Every formula field receives Crystal formula text, so plain values are wrapped in single
        ' quotes to become string literals.
        Using rptDoc As New FSE08_BolsaDeProfissionalizacoes
            rptDoc.Subreports(0).DataDefinition.FormulaFields("NomeEscola").Text = ApplicationHelper.GetFromApplication().NomeEscola.ToCrystal
            rptDoc.DataDefinition.FormulaFields("NIF").Text = "'" & Aluno.NIF & "'"
            rptDoc.DataDefinition.FormulaFields("NIB").Text = "'" & NIBFORMANDO & "'"
            ' Chooses between two activity codes by the year of the charge date. Without charge
            ' data, the default date selects the second code.
            rptDoc.DataDefinition.FormulaFields("Actividade").Text = If(dataErrada.Year > 2024, "'510'", "'192'")
            rptDoc.DataDefinition.FormulaFields("Aluno").Text = Aluno.Nome.ToCrystal
            rptDoc.DataDefinition.FormulaFields("Ano").Text = "'" & data.Year & "'"
            rptDoc.DataDefinition.FormulaFields("AutorizacaoPagamento").Text = "'__/__/____'"
            rptDoc.DataDefinition.FormulaFields("ClassificacaoEconomica").Text = "'" & ClassEconom & "'"
            rptDoc.DataDefinition.FormulaFields("Curso").Text = "'" & objTurma.Designacao & "'"
            rptDoc.DataDefinition.FormulaFields("Data").Text = "'" & dataErrada.Date & "'"
            ' Only the text before the first dot of the measure code is used, so "1.2" gives axis
            ' "1". NumProjecto below likewise keeps only the text before the first "/".
            rptDoc.DataDefinition.FormulaFields("Eixo").Text = "'" & Split(SessionData.MedidaCorrente.Codigo, ".")(0) & "'"
            rptDoc.DataDefinition.FormulaFields("FF").Text = "'" & fk_Fonte_Financiamento & "'"
            rptDoc.DataDefinition.FormulaFields("Folio").Text = "'" & Folio & "'"
            rptDoc.DataDefinition.FormulaFields("Mes").Text = "'" & DAL.UtilService.NomeDoMes(data.Month) & "'"
            ' Appends " em" and the payment date only when DataDocPagamento is a date and not the
            ' 1/1/1900 placeholder.
            rptDoc.DataDefinition.FormulaFields("NumCheque").Text = "'" & numCheque & If(IsDate(Doc.DataDocPagamento) AndAlso Doc.DataDocPagamento <> #1/1/1900#, String.Format(" em {0}", Doc.DataDocPagamento.ToShortDateString), "") & "'"
            rptDoc.DataDefinition.FormulaFields("NumContabilidadeGeral").Text = "'" & NumDoc & "'"
            rptDoc.DataDefinition.FormulaFields("NumDoc").Text = "'" & NumDoc & "'"
            rptDoc.DataDefinition.FormulaFields("NumHorasFormacao").Text = "'" & Bolsa.NumHorasFormacao & "'"
            rptDoc.DataDefinition.FormulaFields("NumLivroCaixa").Text = "'" & LivroCaixa & "'"
            rptDoc.DataDefinition.FormulaFields("NumProjecto").Text = "'" & Split(SessionData.ProjectoActivo.Numero, "/")(0) & "'"
            rptDoc.DataDefinition.FormulaFields("NumReq").Text = "'" & NumReq & "'"
            rptDoc.DataDefinition.FormulaFields("PresidenteConselhoAdministracao").Text = "'" & ApplicationHelper.GetFromApplication().NomePresidente & "'"
            rptDoc.DataDefinition.FormulaFields("SubRubrica").Text = "'" & ScRubrica.Rubrica & "'"
            rptDoc.DataDefinition.FormulaFields("TaxaImputacao").Text = "'" & Doc.TaxaImputacao & "%'"
            rptDoc.DataDefinition.FormulaFields("TipoIntervencao").Text = "'" & SessionData.MedidaCorrente.Codigo & "'"
            ' The total is printed already rounded to 2 decimals, as is the hourly rate below.
            rptDoc.DataDefinition.FormulaFields("TotalReceber").Text = "'" & TotalAReceber & "'"
            rptDoc.DataDefinition.FormulaFields("Turma").Text = "'" & objTurma.DesignacaoTurma & "'"
            rptDoc.DataDefinition.FormulaFields("ValorBolsaHora").Text = "'" & Math.Round(ValorHora, 2) & "'"
            rptDoc.DataDefinition.FormulaFields("ValorImputado").Text = "'" & Doc.ValorImputado & "'"
            ' Subreport 1 holds the fixed footer fields and gets its own table data from
            ' DaTabelaComImagemFSEReport.
            rptDoc.Subreports(1).DataDefinition.FormulaFields("NomeMod").Text = "'FSE08'"
            rptDoc.Subreports(1).DataDefinition.FormulaFields("Empresa").Text = "'Softexemplo'"
            rptDoc.Subreports(1).DataDefinition.FormulaFields("EscolaLicenciada").Text = "''"
            rptDoc.Subreports(1).DataDefinition.FormulaFields("MostraLicenciamento").Text = False
            Dim importToSubreport = New ReportsServices().DaTabelaComImagemFSEReport(1)
            rptDoc.Subreports(1).Database.Tables(0).SetDataSource(importToSubreport)
            Me.Cursor = Gizmox.WebGUI.Forms.Cursors.Default
            ' Export happens inside the Using block, so the PDF is produced before the report
            ' document is disposed.
            Return rptDoc.ExportToStream(CrystalDecisions.Shared.ExportFormatType.PortableDocFormat)
        End Using

    End Function

End Class
