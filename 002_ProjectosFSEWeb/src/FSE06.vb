' Produces the per-student meal-expense report as a PDF for one document in the active project.
' Print raises the button's click. ImprimeAgora and GetReportStream both find the meal record by
' document key, then the student and the student's action in the active project, and hand these to
' ImprimeMapa. ImprimeMapa gathers class, bank, accounting and session data, fills the report's
' formula fields and exports a PDF stream. ImprimeAgora shows that stream through a hidden JPrint
' control, while GetReportStream returns it, so both depend on SessionData.ProjectoActivo and
' SessionData.MedidaCorrente being set.
Imports CrystalDecisions.CrystalReports.Engine
Imports MilaLia.Core.Web
Imports ProjectosFSE.DAL

Public Class FSE06
    Implements IAmReportButton

    ''' <summary>
    ''' The long report name is read from btFSE06's tooltip and the short name from its text, so
    ''' editing those designer values changes how the report identifies itself.
    ''' </summary>
    Public ReadOnly Property NomeExtensoRelatorio As String Implements IAmReportButton.NomeExtensoRelatorio
        Get
            Return ToolTip1.GetToolTip(btFSE06)
        End Get
    End Property
    Public ReadOnly Property NomeReduzidoRelatorio As String Implements IAmReportButton.NomeReduzidoRelatorio
        Get
            Return btFSE06.Text
        End Get
    End Property

    Private ServicoImpressoes As New ReportsServices
    ''' <summary>
    ''' Used only when the application's accounting integration flag is on.
    ''' </summary>
    Private sContab As New ContabilidadeDAL.DAL.EncargosService

    ''' <summary>
    ''' Raises btFSE06's Click event, so printing runs whatever handler is wired to that button.
    ''' </summary>
    Public Sub Print() Implements IAmReportButton.Print

        btFSE06.PerformClick()
    End Sub

    ''' <summary>
    ''' Looks the meal record up by its Fk_Documento column, and an Integer compared with Nothing is
    ''' compared with 0, so a missing record (key 0) ends the call without any message.
    ''' </summary>
    Public Sub ImprimeAgora(ByVal Pk_Documento As Integer)
        Dim Documento = New DocumentoFormandoAlimentacao(DocumentoFormandoAlimentacao.Columns.Fk_Documento, Pk_Documento)
        If Documento.Pk_DocumentoFormandoAlimentacao = Nothing Then Exit Sub

        Dim _Formando As Domain.DAL.Formando = New DAL.DocumentosFormandoServices().GetFormandoDoDocumento(Documento.Fk_Documento)
        ' IsNew marks a student that was not loaded from storage, and the user is warned instead
        ' of getting a half-filled report.
        If _Formando Is Nothing OrElse _Formando.IsNew Then
            MyMsg.W("Não é possivel imprimir este documento, porque o aluno em questão não existe no projeto.")
            Exit Sub
        End If

        If _Formando Is Nothing Then Exit Sub
        ' The action is resolved within the active project, so the same student can give a
        ' different action in another project.
        Dim _Accao As Accao = New FormandosServices().GetAccaoDoFormando(_Formando.Id, SessionData.ProjectoActivo.Pk_Projecto)

        ' Only the date part of DataInicio is passed, and its month fills the Mes field while its
        ' year chooses the Actividade code.
        Dim Report = ImprimeMapa(_Formando, CDate(Documento.DataInicio).Date, _Accao.Pk_Accao, Documento)

        Dim X = New JPrint With {.Visible = False}
        Controls.Add(X)
        ' A fresh GUID file name avoids collisions between prints, and Inline asks for the PDF to
        ' be shown rather than saved.
        X.Print(Report, Guid.NewGuid.ToString & ".pdf", MilaLia.Core.Shared.DownloadContentType.Inline)
    End Sub

    ''' <summary>
    ''' Follows the same lookups as ImprimeAgora but returns Nothing silently on every failure, so
    ''' callers must check for Nothing.
    ''' </summary>
    Public Function GetReportStream(ByVal Pk_Documento As Integer) As IO.Stream
        Dim Documento = New DocumentoFormandoAlimentacao(DocumentoFormandoAlimentacao.Columns.Fk_Documento, Pk_Documento)
        If Documento.Pk_DocumentoFormandoAlimentacao = Nothing Then Return Nothing

        Dim _Formando As Domain.DAL.Formando = New DAL.DocumentosFormandoServices().GetFormandoDoDocumento(Documento.Fk_Documento)
        If _Formando Is Nothing OrElse _Formando.IsNew Then Return Nothing

        If _Formando Is Nothing Then Return Nothing
        Dim _Accao As Accao = New FormandosServices().GetAccaoDoFormando(_Formando.Id, SessionData.ProjectoActivo.Pk_Projecto)
        Return ImprimeMapa(_Formando, CDate(Documento.DataInicio).Date, _Accao.Pk_Accao, Documento)
    End Function

    Private Function ImprimeMapa(ByVal Aluno As Domain.DAL.Formando, ByVal data As Date, ByVal Fk_Accao As Integer _
        , ByVal Alimentacao As DocumentoFormandoAlimentacao) As System.IO.Stream
        ' The wait cursor is set before Try, so the Finally block restores it even when building
        ' or exporting the report throws.
        Cursor = Gizmox.WebGUI.Forms.Cursors.WaitCursor
        Try
        Dim Accao = New AccoesServices().GetTurma(Fk_Accao)
        'Buscar o NIB
        Dim Numero = New FormandosServices().GetNIBAlunoIdent(Aluno.Fk_Aluno)

        Dim LigacaoDoFormando = New FormandosServices().GetLigacaoAccaoFormando(Fk_Accao, Aluno.Id)

        ' Days and unit value stay 0 when there is no meal record, which gives a total of 0,
        ' whereas 20 days at 1.5 gives a total of 30.
        Dim NumDias As Double = 0, ValorDiaAjuda As Double = 0
        If Alimentacao IsNot Nothing Then
            NumDias = Alimentacao.NDias
            ValorDiaAjuda = Alimentacao.ValorUnitario
        End If
        Dim TOTAL = NumDias * ValorDiaAjuda

        ' The document must match both its key and the active project, so a document from another
        ' project yields no row.
        Dim Doc = DB.Select().From(Documento.Schema).Where(Documento.Columns.Pk_Documento).IsEqualTo(Alimentacao.Fk_Documento).And(Documento.Columns.Fk_Projecto).IsEqualTo(SessionData.ProjectoActivo.Pk_Projecto).ExecuteSingle(Of Documento)
        Dim Subrubrica = New DAL.RubricaEstruturaCustos(Doc.Fk_SubRubrica)

        'Contabilidade
        Dim NumRDF = "", DataRDF As Date, NumReq As String = ""
        Dim ValorIVA As String = "", Fk_TipoPagamento As String = "", PK_Encargo As String = ""
        Dim NumLivroCaixa = "", FormaPagamento = "", ClassificacaoEconomica = "", Folio = "", FF = ""
        ' Without the accounting flag or a matching charge, these fields stay empty strings and
        ' DataRDF keeps Date's default value, which the Data field still prints.
        If ApplicationHelper.GetFromApplication.TemInovarContabilidade Then
            Dim DTO = sContab.GetEncargo(Doc.FK_RDF)
            If DTO IsNot Nothing Then
                NumRDF = DTO.Numero_RDF
                DataRDF = DTO.Data_RDF
                NumReq = DTO.Numero_Requisicao
                Folio = DTO.FK_Folio
                ValorIVA = DTO.Valor_TotalComIva
                Fk_TipoPagamento = DTO.FK_TipoPagamento
                PK_Encargo = DTO.PK_Encargo
                ' A Numero_FolhaCofre equal to its type's default value is shown as empty instead
                ' of that value.
                NumLivroCaixa = If(DTO.Numero_FolhaCofre = Nothing, "", CStr(DTO.Numero_FolhaCofre))
                FormaPagamento = DTO.Forma_Pagamento
                ClassificacaoEconomica = DTO.Classificacao_Economica
                Folio = DTO.Nome_Folio
                FF = DTO.Numero_FonteFinanc
            End If
        End If

        ' Using disposes the report document after ExportToStream has already produced the
        ' returned stream.
        Using rd As New FSE06_DespesasDeAlmocoSComAlunos
            'SUBREPORTS

            rd.Subreports(0).DataDefinition.FormulaFields("NomeEscola").Text = ApplicationHelper.GetFromApplication.NomeEscola.ToCrystal

            'Fazer o cast de tudo para Crystal Decimal e Sting
            rd.DataDefinition.FormulaFields("NIF").Text = Aluno.NIF.ToCrystal
            ' Crystal formula text must be a quoted literal, so values go through ToCrystal or are
            ' wrapped by hand in single quotes, and numbers joined with & are formatted with the
            ' current culture.
            rd.DataDefinition.FormulaFields("NIB").Text = Numero.ToCrystal
            ' A year after 2024 selects the first literal code and any earlier year selects the
            ' second.
            rd.DataDefinition.FormulaFields("Actividade").Text = If(data.Year > 2024, "'510'", "'192'")
            rd.DataDefinition.FormulaFields("AutorizacaoPagamento").Text = "'__/__/____'"
            rd.DataDefinition.FormulaFields("ClassificacaoEconomica").Text = ClassificacaoEconomica.ToCrystal
            rd.DataDefinition.FormulaFields("Data").Text = "'" & DataRDF.Date & "'"
            ' Only the part of the measure code before the first dot is kept, so "3.1" gives "3".
            rd.DataDefinition.FormulaFields("Eixo").Text = "'" & Split(SessionData.MedidaCorrente.Codigo, ".")(0) & "'"
            rd.DataDefinition.FormulaFields("FF").Text = FF.ToCrystal
            rd.DataDefinition.FormulaFields("Folio").Text = Folio.ToCrystal
            rd.DataDefinition.FormulaFields("Mes").Text = "'" & UtilService.NomeDoMes(data.Month) & "'"
            ' Appends " em " and the payment date only when DataDocPagamento is a date that
            ' differs from the fixed date compared here.
            rd.DataDefinition.FormulaFields("NumCheque").Text = (FormaPagamento & If(IsDate(Doc.DataDocPagamento) AndAlso (Doc.DataDocPagamento <> New Date(1900, 1, 1)), " em " & Doc.DataDocPagamento.ToShortDateString, "")).ToCrystal
            rd.DataDefinition.FormulaFields("NumContabilidadeGeral").Text = NumRDF.ToCrystal
            rd.DataDefinition.FormulaFields("NumDoc").Text = NumRDF.ToCrystal
            rd.DataDefinition.FormulaFields("NumLivroCaixa").Text = NumLivroCaixa.ToCrystal
            ' Keeps the project number up to the first slash, so "12/2020" would give "12".
            rd.DataDefinition.FormulaFields("NumProjecto").Text = "'" & Split(SessionData.ProjectoActivo.Numero, "/")(0) & "'"
            rd.DataDefinition.FormulaFields("NumReq").Text = NumReq.ToCrystal
            rd.DataDefinition.FormulaFields("PresidenteConselhoAdministracao").Text = ApplicationHelper.GetFromApplication.NomePresidente.ToCrystal
            rd.DataDefinition.FormulaFields("SubRubrica").Text = Subrubrica.Rubrica.ToCrystal
            rd.DataDefinition.FormulaFields("TaxaImputacao").Text = "'" & Doc.TaxaImputacao & "%'"
            rd.DataDefinition.FormulaFields("TipoEnsino").Text = SessionData.MedidaCorrente.Designacao.ToCrystal
            rd.DataDefinition.FormulaFields("TipoIntervencao").Text = SessionData.MedidaCorrente.Codigo.ToCrystal
            rd.DataDefinition.FormulaFields("Turma").Text = Accao.DesignacaoTurma.ToCrystal
            rd.DataDefinition.FormulaFields("ValorImputado").Text = "'" & Doc.ValorImputado & "'"

            rd.DataDefinition.FormulaFields("Turma").Text = Accao.DesignacaoTurma.ToCrystal
            'CRIAR A FORMULA DO MES CORRECTAMENTE
            rd.DataDefinition.FormulaFields("Mes").Text = "'" & UtilService.NomeDoMes(data.Month) & "'"
            rd.DataDefinition.FormulaFields("TipoEnsino").Text = SessionData.MedidaCorrente.Designacao.ToCrystal

            rd.DataDefinition.FormulaFields("NomeAluno").Text = (Aluno.Nome & " (" & Aluno.Processo & ")").ToCrystal

            rd.DataDefinition.FormulaFields("Escalao").Text = LigacaoDoFormando.EscalaoASE.ToCrystal
            rd.DataDefinition.FormulaFields("NDias").Text = "'" & NumDias & "'"

            rd.DataDefinition.FormulaFields("ValorDia").Text = "'" & ValorDiaAjuda & "'"
            rd.DataDefinition.FormulaFields("ValorTotal").Text = "'" & TOTAL & "'"

            ' Subreport 1 carries the footer fields and takes its image table from the report
            ' service.
            rd.Subreports(1).DataDefinition.FormulaFields("NomeMod").Text = "'FSE06'"
            rd.Subreports(1).DataDefinition.FormulaFields("Empresa").Text = "'Exemplo Software'"
            rd.Subreports(1).DataDefinition.FormulaFields("EscolaLicenciada").Text = "''"
            ' The Boolean False is converted to the string "False" when it is assigned as formula
            ' text.
            rd.Subreports(1).DataDefinition.FormulaFields("MostraLicenciamento").Text = False
            Dim _dt = New ReportsServices().DaTabelaComImagemFSEReport(1)
            rd.Subreports(1).Database.Tables(0).SetDataSource(_dt)

            ' Exports as PDF, and this stream is what both public entry points use.
            Return rd.ExportToStream(CrystalDecisions.Shared.ExportFormatType.PortableDocFormat)
        End Using
        Finally
            Cursor = Gizmox.WebGUI.Forms.Cursors.Default
        End Try
    End Function

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

End Class
