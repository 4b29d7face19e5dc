' Builds FSE11 salary receipt PDFs for accounting documents, either one at a time or as a merged
' batch. For each document id it checks three link tables in a fixed order to find the trainer's
' NIF and the year and month. It passes these to ImprimirMapa, which fills a Crystal report from a
' header row, a detail table and the document's own fields, then exports it as PDF. Single prints
' go to a hidden JPrint control. Batch prints collect streams in lReports inside StartTask, and
' EndTask merges them. _fundoFinanceiro and the batch fields are shared state, so they must be set
' before ImprimirMapa or StartTask reads them.
Imports System.IO
Imports MilaLia.Core.Web
Imports MilaLia.Core.Web.Extensions
Imports MilaLia.Core.Shared
Imports ProjectosFSE.DAL
Imports Relatorios.FSE
Imports SubSonic

Public Class FSE11
    Inherits MilaLia.Core.Web.UserControlBase
    Implements IAmReportButton

    Private ServicoImpressoes As New ReportsServices

    ''' <summary>
    ''' Funding-source code that ImprimirMapa reads; GetReportStream and ImprimeAgora overwrite it
    ''' on every call before building a report.
    ''' </summary>
    Private _fundoFinanceiro As String

    Public ReadOnly Property NomeExtensoRelatorio As String Implements IAmReportButton.NomeExtensoRelatorio
        Get
            ' The button's tooltip serves as the report's long name, and its caption as the short
            ' name.
            Return ToolTip1.GetToolTip(btFSE11)
        End Get
    End Property

    Public ReadOnly Property NomeReduzidoRelatorio As String Implements IAmReportButton.NomeReduzidoRelatorio
        Get
            Return btFSE11.Text
        End Get
    End Property

    Public Sub Print() Implements IAmReportButton.Print
        ' Simulates a click so Print runs whatever the button's click does.
        Me.btFSE11.PerformClick()
    End Sub

    Public Sub New()

        ' This call is required by the Web Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
    End Sub

    ''' <summary>
    ''' PDF streams gathered in batch mode, in the same order as lDocs; documents that produced no
    ''' data add nothing.
    ''' </summary>
    Dim lReports As New List(Of Stream)
    ''' <summary>
    ''' The arguments go into fields because StartTask and EndTask take no parameters and read them
    ''' from there.
    ''' </summary>
    Public Sub ImprimeMulti(lDocs As List(Of Integer), ff As String, ePro As Boolean)
        Me.lDocs = lDocs
        Me.ff = ff
        Me.ePro = ePro
        ' Cleared first so a previous batch's streams are not merged into this one.
        lReports.Clear()
        Dim i As New MilaLia.Core.Web.ASyncTask(300, "", Nothing)
        i.Run(AddressOf StartTask, AddressOf EndTask)
    End Sub

    Dim ff As String
    Dim ePro As Boolean
    ''' <summary>
    ''' Read once when the control is created; it picks the header query and is also passed to
    ''' Imprimir_FSE11.
    ''' </summary>
    Dim temContabilidade As Boolean = ApplicationHelper.GetFromApplication.TemInovarContabilidade

    Private Sub StartTask()
        For Each Pk_Documento As Integer In lDocs
            ' multi is True, so each stream is collected instead of printed, and a Nothing result
            ' is silently skipped.
            ImprimeAgora(Pk_Documento, Me.ff, Me.ePro, True)
        Next
    End Sub

    Private Sub EndTask()
        ' Empty when lDocs was empty or every document had no detail rows.
        If lReports.Any = False Then
            MyMsg.W("Não existem dados para imprimir.")
            Return
        End If
        ' All collected streams are joined into one PDF and offered as documentos.pdf.
        ShowDocument.AbreDocumento(Me, Utils.JuntarVariosPDFsNumSo(Me, lReports), "documentos.pdf")
    End Sub


    Dim lDocs As New List(Of Integer)
    ''' <summary>
    ''' Returns the stream without printing, using the same lookup order as ImprimeAgora; id 0 gives
    ''' Nothing.
    ''' </summary>
    Public Function GetReportStream(Pk_Documento As Integer, ff As String, eProfissional As Boolean) As IO.Stream
        If Pk_Documento = 0 Then
            Return Nothing
        Else
            _fundoFinanceiro = ff
            Dim di As New DocumentoImputacao(DocumentoImputacao.Columns.Fk_Documento, Pk_Documento)
            Dim d = di.Pk_DocumentoImputacao
            ' A nonzero primary key means a link row exists for this document; zero means it was
            ' not found, so the next table is tried.
            If d <> 0 Then
                Dim iv As New ImputacaoVencimento(di.Fk_ImputacaoVencimento)
                Dim m As New MesesImputacao(iv.Fk_Mes)
                Dim f = New Formador(di.Fk_Formador)
                Return ImprimirMapa(Pk_Documento, f.NIF, iv.Ano, m.NumeracaoMes)
            End If
            Dim de As New DocumentoFormadorEventual(DocumentoFormadorEventual.Columns.Fk_Documento, Pk_Documento)
            Dim idde = de.Pk_DocumentoFormadorEventual
            If idde <> 0 Then
                Dim fe As New FormadorEventual(de.Fk_FormandoEventual)
                Dim m As New MesesImputacao(fe.Fk_Mes)
                Dim f = New Formador(de.Fk_Formador)
                Return ImprimirMapa(Pk_Documento, f.NIF, fe.Ano, m.NumeracaoMes)
            End If

            ' Last case, taken without checking that a DocumentosVencimentosFormador row exists.
            Dim dvf As New DocumentosVencimentosFormador(DocumentosVencimentosFormador.Columns.Fk_Documento, Pk_Documento)
            Dim f2 As New Formador(dvf.Fk_Formador)
            Dim v As New VencimentosFormador(dvf.Fk_VencimentosFormador)
            Dim m2 As New MesesImputacao(v.Fk_Mes)
            Return ImprimirMapa(Pk_Documento, f2.NIF, v.Ano, m2.NumeracaoMes)
        End If
    End Function

    ''' <summary>
    ''' With multi True the stream is added to lReports; otherwise it is sent straight to the
    ''' browser through a new hidden JPrint.
    ''' </summary>
    Public Sub ImprimeAgora(Pk_Documento As Integer, ff As String, eProfissional As Boolean, multi As Boolean)
        If Pk_Documento = 0 Then Exit Sub

        _fundoFinanceiro = ff

        Dim di As New DocumentoImputacao(DocumentoImputacao.Columns.Fk_Documento, Pk_Documento)
        If di.Pk_DocumentoImputacao <> 0 Then
            'Exists
            Dim iv As New ImputacaoVencimento(di.Fk_ImputacaoVencimento)
            Dim m As New MesesImputacao(iv.Fk_Mes)
            Dim f = New Formador(di.Fk_Formador)
            Dim sti = ImprimirMapa(Pk_Documento, f.NIF, iv.Ano, m.NumeracaoMes)
            If multi = True Then
                If sti IsNot Nothing Then lReports.Add(sti)
            Else
                Dim p As New JPrint With {.Visible = False}
                ' JPrint is added to Controls before Print is called, so it is part of the page
                ' when it sends the file.
                Me.Controls.Add(p)
                p.Print(sti, Guid.NewGuid.ToString, DownloadContentType.Pdf)
            End If
            Exit Sub
        End If

        Dim de As New DocumentoFormadorEventual(DocumentoFormadorEventual.Columns.Fk_Documento, Pk_Documento)
        If de.Pk_DocumentoFormadorEventual <> 0 Then
            'Exists
            Dim fe As New FormadorEventual(de.Fk_FormandoEventual)
            Dim m As New MesesImputacao(fe.Fk_Mes)
            Dim f = New Formador(de.Fk_Formador)
            Dim sti = ImprimirMapa(Pk_Documento, f.NIF, fe.Ano, m.NumeracaoMes)
            If multi = True Then
                If sti IsNot Nothing Then lReports.Add(sti)
            Else
                Dim p As New JPrint With {.Visible = False}
                Me.Controls.Add(p)
                p.Print(sti, Guid.NewGuid.ToString, DownloadContentType.Pdf)
            End If
            Exit Sub
        End If


        Dim dvf As New DocumentosVencimentosFormador(DocumentosVencimentosFormador.Columns.Fk_Documento, Pk_Documento)
        Dim f2 As New Formador(dvf.Fk_Formador)
        Dim v As New VencimentosFormador(dvf.Fk_VencimentosFormador)
        Dim m2 As New MesesImputacao(v.Fk_Mes)
        ' This final path, like the others, resolves trainer NIF, year and month number before
        ' building the report.
        Dim st = ImprimirMapa(Pk_Documento, f2.NIF, v.Ano, m2.NumeracaoMes)
        If multi = True Then
            If st IsNot Nothing Then lReports.Add(st)
            Exit Sub
        End If
        Dim p2 As New JPrint With {.Visible = False}
        Me.Controls.Add(p2)
        ' Here the download name is a fresh GUID with ".pdf" appended.
        p2.Print(st, Guid.NewGuid.ToString & ".pdf", DownloadContentType.Pdf)
    End Sub
    ''' <summary>
    ''' Project, measure, school name and president are captured from session and application when
    ''' the control is built, not per report.
    ''' </summary>
    Dim projeto As Projecto = SessionData.ProjectoActivo
    Dim medida As Medida = SessionData.MedidaCorrente
    Dim nomeEscola As String = ApplicationHelper.GetFromApplication.NomeEscola
    Dim presidente As String = ApplicationHelper.GetFromApplication.NomePresidente
    ''' <summary>
    ''' Fixed id used to fetch the header image table for subreport 1.
    ''' </summary>
    Dim idEscola As Integer = 1

    Private Function ImprimirMapa(idDocumento As Integer, nifFuncionario As Integer, Ano As Integer, Mes As Integer) As Stream

        Dim dr As DataRow

        ' The header row query depends on whether the accounting integration flag is on; both take
        ' the same NIF, year, month and fund.
        If temContabilidade Then
            dr = New ReportsServices().DaDadosCabecalho_FSE11Contabilidade(nifFuncionario, Ano, Mes, _fundoFinanceiro)
        Else
            dr = New ReportsServices().DaDadosCabecalho_FSE11(nifFuncionario, Ano, Mes, _fundoFinanceiro)
        End If


        Dim tabela = New ReportsServices().Imprimir_FSE11(nifFuncionario, Ano, Mes, _fundoFinanceiro, temContabilidade)
        ' No detail rows means no report; callers treat Nothing as "skip" in batch mode.
        If tabela.DT Is Nothing OrElse tabela.DT.Rows.Count = 0 Then Return Nothing
        Dim Nome As String = ""
        Dim NIF As String = ""
        Dim Categoria As String = ""
        Dim Indice As String = ""
        Dim VencBase As String = ""
        Dim DescontosMesQ As String = ""
        Dim AbonosMesQ As String = ""
        Dim VencimentoReceber As String = ""
        Dim horasMes As Integer = 0

        ' Header columns are read by position (index 8 is not used). Without a header row, the
        ' text fields stay empty and horasMes stays 0. A category of "S" is shown as "Docente".
        If dr IsNot Nothing Then
            NIF = dr(0)
            Nome = dr(1)
            Categoria = dr(2)
            Categoria = If(Categoria = "S", "Docente", Categoria)
            Indice = dr(3)
            VencBase = dr(4)
            DescontosMesQ = dr(5)
            AbonosMesQ = dr(6)
            VencimentoReceber = dr(7)
            horasMes = dr(9)
        End If


        ' The document must also belong to the active project, because it is filtered on
        ' Fk_Projecto as well as its id.
        Dim doc = DB.Select().From(Documento.Schema) _
            .Where(Documento.Columns.Pk_Documento).IsEqualTo(idDocumento).And(Documento.Columns.Fk_Projecto).IsEqualTo(projeto.Pk_Projecto) _
        .ExecuteSingle(Of Documento)

        Dim TipoREcibo As String = ""
        ' Payment type codes 1 to 6 map to labels; any other value leaves TipoREcibo empty.
        Select Case doc.TipoDocPagamento
            Case 1
                TipoREcibo = "Amortização"
            Case 2
                TipoREcibo = "Recibo"
            Case 3
                TipoREcibo = "Transferência Bancária"
            Case 4
                TipoREcibo = "Factura Recibo"
            Case 5
                TipoREcibo = "Venda a dinheiro"
            Case 6
                TipoREcibo = "Outro"
        End Select

        Dim s As New RubricaEstruturaCustos(doc.Fk_SubRubrica)


        Dim numDocGeral = doc.NumeroDocGeral
        Dim dataDocGeral = doc.DataDocGeral
        Dim impGeral = doc.ValorDocumento
        Dim numConG = doc.NumeroContaContabGeral


        ' Using disposes the report object after export; the returned stream is created before
        ' disposal.
        Using R = New FSE11_ReciboVencimento()

            ' Formula texts are Crystal string literals, so values are wrapped in single quotes;
            ' free text such as names goes through ToCrystal instead.
            r.Subreports(0).DataDefinition.FormulaFields("NomeEscola").Text = nomeEscola.ToCrystal
            r.DataDefinition.FormulaFields("Actividade").Text = "'" & horasMes & "'"
            r.DataDefinition.FormulaFields("AutorizacaoPagamento").Text = "'" & doc.DataDocPagamento & "'"
            r.DataDefinition.FormulaFields("Categoria").Text = Categoria.ToCrystal
            r.DataDefinition.FormulaFields("ClassificacaoEconomica").Text = "'" & numConG & "'"
            r.DataDefinition.FormulaFields("Data").Text = "'" & dataDocGeral & "'"
            ' Only the first dotted segment of the measure code is used, e.g. "3.1" gives "3".
            r.DataDefinition.FormulaFields("Eixo").Text = "'" & medida.Codigo.Split(".")(0) & "'"
            r.DataDefinition.FormulaFields("FF").Text = "'" & tabela.FF & "'"
            r.DataDefinition.FormulaFields("Folio").Text = "''"
            r.DataDefinition.FormulaFields("Indice").Text = "'" & Indice & "'"
            r.DataDefinition.FormulaFields("Mes_Ano").Text = "'" & UtilService.NomeDoMes(Mes) & "/" & Ano & "'"
            r.DataDefinition.FormulaFields("NIF").Text = "'" & NIF & "'"
            r.DataDefinition.FormulaFields("Nome").Text = Nome.ToCrystal
            ' Payment label followed by " em " and the short payment date, unless that date is the
            ' 1/1/1900 default. For example, type 2 with a real date gives "Recibo em" plus the
            ' date, and with the default date just "Recibo".
            r.DataDefinition.FormulaFields("NumCheque").Text = "'" & TipoREcibo & If(IsDate(doc.DataDocPagamento) AndAlso doc.DataDocPagamento <> #1/1/1900#, " em " & doc.DataDocPagamento.ToShortDateString, "") & "'"
            r.DataDefinition.FormulaFields("NumContabilidadeGeral").Text = "'" & numDocGeral & "'"
            r.DataDefinition.FormulaFields("NumDoc").Text = "'" & numDocGeral & "'"
            r.DataDefinition.FormulaFields("NumLivroCaixa").Text = "''"
            ' Only the part before "/" is kept, e.g. "ABC/7" gives "ABC".
            r.DataDefinition.FormulaFields("NumProjecto").Text = "'" & projeto.Numero.Split("/")(0) & "'"
            r.DataDefinition.FormulaFields("NumReq").Text = "''"
            r.DataDefinition.FormulaFields("Observacoes").Text = "'" & doc.DescricaoDespesa.FazTexto & "'"
            r.DataDefinition.FormulaFields("PresidenteConselhoAdministracao").Text = "'" & presidente & "'"
            r.DataDefinition.FormulaFields("SubRubrica").Text = "'" & s.Rubrica & "'"
            r.DataDefinition.FormulaFields("TaxaImputacao").Text = "'" & doc.TaxaImputacao & "%'"
            r.DataDefinition.FormulaFields("TipoIntervencao").Text = "'" & medida.Codigo & "'"
            r.DataDefinition.FormulaFields("TotalAReceber").Text = "'" & tabela.TotalReceber & "€'"

            r.DataDefinition.FormulaFields("ValorImputado").Text = "'" & doc.ValorImputado & "'"
            r.DataDefinition.FormulaFields("VencimentoBase").Text = "'" & VencBase & "'"
            r.DataDefinition.FormulaFields("TotalAbonos").Text = "'" & tabela.TotalAbonos & "€'"
            r.DataDefinition.FormulaFields("TotalDescontos").Text = "'" & tabela.TotalDescontos & "€'"
            r.DataDefinition.FormulaFields("Tesoureiro").Text = "''"
            ' The detail table from Imprimir_FSE11 supplies the main report's rows.
            r.Database.Tables(0).SetDataSource(tabela.DT)

            ' Subreport 1 carries the form name, a fixed company text and the image table for
            ' idEscola.
            r.Subreports(1).DataDefinition.FormulaFields("NomeMod").Text = "'FSE11'"
            r.Subreports(1).DataDefinition.FormulaFields("Empresa").Text = "'Empresa Exemplo'"
            r.Subreports(1).DataDefinition.FormulaFields("EscolaLicenciada").Text = "''"
            r.Subreports(1).DataDefinition.FormulaFields("MostraLicenciamento").Text = False
            Dim dt = New ReportsServices().DaTabelaComImagemFSEReport(idEscola)
            r.Subreports(1).Database.Tables(0).SetDataSource(dt)


            ' The filled report is rendered to PDF in memory and returned to the caller.
            Dim stream As Stream = r.ExportToStream(CrystalDecisions.Shared.ExportFormatType.PortableDocFormat)

            Return stream
        End Using
    End Function


End Class
