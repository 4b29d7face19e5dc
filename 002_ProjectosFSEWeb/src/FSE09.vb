' Builds a Crystal Reports PDF for a study-material grant document and either sends it to the
' client through a hidden JPrint control or returns it as a stream. Both public entry points take
' a document key and find the material record, the student linked to that document and the
' student's action in the active session project. They pass these to ImprimirMapa, which adds the
' class, bank number, student–action link and, when the application enables it, accounting data.
' ImprimirMapa fills the report's formula fields and exports it. The control also exposes its
' button's tooltip and caption as the report's long and short names.
Imports MilaLia.Core
Imports ProjectosFSE.DAL
Imports MilaLia.Core.Web.Extensions
Imports MilaLia.Core.Shared
Imports MilaLia.Core.Web
Imports ProjectosFSE.Domain.DAL


Partial Public Class FSE09
    Inherits MilaLia.Core.Web.UserControlBase
    Implements IAmReportButton

    Public ReadOnly Property NomeExtensoRelatorio() As String Implements IAmReportButton.NomeExtensoRelatorio
        Get
            Return ToolTip1.GetToolTip(btFSE09)
        End Get
    End Property

    Public ReadOnly Property NomeReduzidoRelatorio() As String Implements IAmReportButton.NomeReduzidoRelatorio
        Get
            Return btFSE09.Text
        End Get
    End Property

    Private ServicoImpressoes As New ReportsServices()
    ''' <summary>
    ''' Used only in ImprimirMapa to look up the accounting charge linked to the document's FK_RDF.
    ''' </summary>
    Dim sContab As New ContabilidadeDAL.DAL.EncargosService()

    ''' <summary>
    ''' Printing through the interface runs whatever handler a user click on btFSE09 would run.
    ''' </summary>
    Public Sub Print() Implements IAmReportButton.Print
        btFSE09.PerformClick()
    End Sub

    ''' <summary>
    ''' Prints a document interactively: the user gets a warning when the student is missing, and
    ''' every other failure returns without printing.
    ''' </summary>
    Public Sub ImprimeAgora(ByVal Pk_Documento As Integer)
        Dim _Selected = New DocumentoFormandoMaterialEstudo(DocumentoFormandoMaterialEstudo.Columns.Fk_Documento, Pk_Documento)
        ' The material record is looked up by its Fk_Documento column, and a zero primary key is
        ' treated as no record found.
        If _Selected.Pk_DocumentoFormandoMaterialEstudo = 0 Then Return

        Dim _AlunoDoDoc = New DocumentosFormandoServices().GetFormandoDoDocumento(_Selected.Fk_Documento)
        If _AlunoDoDoc Is Nothing OrElse _AlunoDoDoc.IsNew Then
            MyMsg.W("Não é possivel imprimir este documento, porque o aluno em questão não existe no projeto.")
            Exit Sub
        End If

        If Not _AlunoDoDoc Is Nothing Then
            ' The action is resolved for the student within the session's active project, so a
            ' student with no action there produces no report.
            Dim _Acc = New FormandosServices().GetAccaoDoFormando(_AlunoDoDoc.Id, SessionData.ProjectoActivo.Pk_Projecto)
            If Not _Acc Is Nothing Then
                Dim s As IO.Stream = ImprimirMapa(_AlunoDoDoc, CDate(_Selected.DataInicio).Date, _Acc.Pk_Accao, _Selected)
                If s Is Nothing Then Return
                ' The invisible printer control must be in the control collection before Print is
                ' called, and each PDF gets a fresh GUID file name.
                Dim oPrinter As JPrint = New JPrint() With {.Visible = False}
                MyBase.Controls.Add(oPrinter)
                oPrinter.Print(s, Guid.NewGuid.ToString + ".pdf", DownloadContentType.Pdf)
            End If

        End If
    End Sub

    ''' <summary>
    ''' Runs the same lookup chain as ImprimeAgora but shows no messages; each failed step returns
    ''' Nothing, so callers must check the result.
    ''' </summary>
    Public Function GetReportStream(ByVal Pk_Documento As Integer) As IO.Stream
        Dim _Selected = New DocumentoFormandoMaterialEstudo(DocumentoFormandoMaterialEstudo.Columns.Fk_Documento, Pk_Documento)
        If _Selected.Pk_DocumentoFormandoMaterialEstudo = 0 Then Return Nothing
        Dim _AlunoDoDoc = New DocumentosFormandoServices().GetFormandoDoDocumento(_Selected.Fk_Documento)
        If _AlunoDoDoc Is Nothing OrElse _AlunoDoDoc.IsNew Then
            Return Nothing
        End If

        If Not _AlunoDoDoc Is Nothing Then
            Dim _Acc = New FormandosServices().GetAccaoDoFormando(_AlunoDoDoc.Id, SessionData.ProjectoActivo.Pk_Projecto)
            If Not _Acc Is Nothing Then
                Return ImprimirMapa(_AlunoDoDoc, CDate(_Selected.DataInicio).Date, _Acc.Pk_Accao, _Selected)
            End If
        End If
        Return Nothing
    End Function

    ''' <summary>
    ''' Gathers every value the report needs, fills its formula fields and returns the exported PDF
    ''' stream; returns Nothing when no material record is given.
    ''' </summary>
    Private Function ImprimirMapa(ByVal Aluno As Domain.DAL.Formando, ByVal data As Date, Fk_Accao As Integer, ByVal Material As DocumentoFormandoMaterialEstudo) As IO.Stream
        Dim _MyAcc As Accao = New AccoesServices().GetTurma(Fk_Accao)
        Dim NIB As String = New FormandosServices().GetNIBAlunoIdent(Aluno.Fk_Aluno)
        Dim _LigacaoFormandoAccao = New FormandosServices().GetLigacaoAccaoFormando(Fk_Accao, Aluno.Id)
        Dim _Documento As Documento

        If Material Is Nothing Then
            MyMsg.W("Não existe nenhum documento de Bolsa para Material de Estudo para este aluno!")
            Return Nothing ' O aluno nao tem nenhum documento de bolsa de estudo para imprimir
        End If
        ' The document is matched on both its key and the active project, so a document from
        ' another project is not selected.
        _Documento = DB.Select().From(Documento.Schema).Where(Documento.Columns.Pk_Documento).IsEqualTo(Material.Fk_Documento).And(Documento.Columns.Fk_Projecto).IsEqualTo(SessionData.ProjectoActivo.Pk_Projecto()).ExecuteSingle(Of Documento)
        Dim MySubRubrica = New RubricaEstruturaCustos(_Documento.Fk_SubRubrica)
        '''''''''''''''''''''' informação do documento de pagamento
        Dim NumRdf As String = ""
        Dim DataRdf As Date
        Dim NumReq As String = ""
        Dim Folio As String = ""
        Dim Encargo As String = ""
        Dim Tipo As String = ""
        Dim NumSafe As String = ""
        Dim NumFF As String = ""
        Dim ClacEconomica As String = ""

        ' Accounting fields are filled only when the application enables this and a charge exists;
        ' otherwise the strings stay empty and DataRdf keeps its default Date value.
        If ApplicationHelper.GetFromApplication.TemInovarContabilidade Then
            Dim MyEncargos = sContab.GetEncargo(_Documento.FK_RDF)
            If Not MyEncargos Is Nothing Then
                NumRdf = MyEncargos.Numero_RDF
                DataRdf = MyEncargos.Data_RDF
                NumReq = MyEncargos.Numero_Requisicao
                Dim FolioComMask As Integer = MyEncargos.FK_Folio
                Dim Valor As Integer = MyEncargos.Valor_TotalComIva
                Dim TipoPag As Integer = MyEncargos.FK_TipoPagamento
                Dim EncPK As Integer = MyEncargos.PK_Encargo
                ' A zero safe-sheet number becomes an empty string, so 0 prints blank while 7
                ' prints "7".
                NumSafe = If(MyEncargos.Numero_FolhaCofre = 0, "", CStr(MyEncargos.Numero_FolhaCofre))
                Tipo = MyEncargos.Forma_Pagamento
                ClacEconomica = MyEncargos.Classificacao_Economica
                Folio = MyEncargos.Nome_Folio
                NumFF = MyEncargos.Numero_FonteFinanc
            End If
        End If

        ' The Using block disposes the report document after ExportToStream has produced the
        ' returned stream.
        Using oReport = New FSE09_BolsaParaMaterialDeEstudo()
            oReport.Subreports(0).DataDefinition.FormulaFields("NomeEscola").Text = ApplicationHelper.GetFromApplication.NomeEscola.ToCrystal
            ' Formula fields take Crystal formula text, so plain values are wrapped in single
            ' quotes to become string literals.
            oReport.DataDefinition.FormulaFields("NIF").Text = "'" + Aluno.NIF + "'"
            oReport.DataDefinition.FormulaFields("NIB").Text = "'" + NIB + "'"
            ' The activity code depends only on the year of the material's start date: a year
            ' above the threshold gives '510', and any other year gives '192'.
            If data.Year > 2024 Then
                oReport.DataDefinition.FormulaFields("Actividade").Text = "'510'"
            Else
                oReport.DataDefinition.FormulaFields("Actividade").Text = "'192'"
            End If

            oReport.DataDefinition.FormulaFields("Aluno").Text = Aluno.Nome.ToCrystal
            oReport.DataDefinition.FormulaFields("Ano").Text = "'" + data.Year.ToString + "'"
            oReport.DataDefinition.FormulaFields("AutorizacaoPagamento").Text = "'__/__/____'"
            oReport.DataDefinition.FormulaFields("ClassificacaoEconomica").Text = "'" + ClacEconomica + "'"
            oReport.DataDefinition.FormulaFields("Curso").Text = _MyAcc.Designacao.ToCrystal
            oReport.DataDefinition.FormulaFields("Data").Text = "'" & CStr(DataRdf.Date) & "'"
            ' Only the part of the measure code before the first dot is kept, so a code such as
            ' "4.1" prints as '4'.
            oReport.DataDefinition.FormulaFields("Eixo").Text = "'" + Split(SessionData.MedidaCorrente.Codigo, ".")(0) + "'"
            oReport.DataDefinition.FormulaFields("Escalao").Text = "'" + _LigacaoFormandoAccao.EscalaoASE + "'"
            oReport.DataDefinition.FormulaFields("FF").Text = "'" + NumFF + "'"
            oReport.DataDefinition.FormulaFields("Folio").Text = "'" + Folio + "'"
            oReport.DataDefinition.FormulaFields("Mes").Text = "'" + UtilService.NomeDoMes(data.Month) + "'"
            ' The payment form gets " em " and the short payment date appended only when
            ' DataDocPagamento is a date other than the fixed sentinel it is compared with.
            oReport.DataDefinition.FormulaFields("NumCheque").Text = "'" + Tipo + If(IsDate(_Documento.DataDocPagamento) AndAlso _Documento.DataDocPagamento <> New Date(1900, 1, 1), " em " + _Documento.DataDocPagamento.ToShortDateString, "") + "'"
            oReport.DataDefinition.FormulaFields("NumContabilidadeGeral").Text = "'" + NumRdf + "'"
            oReport.DataDefinition.FormulaFields("NumDoc").Text = "'" + NumRdf + "'"
            oReport.DataDefinition.FormulaFields("NumLivroCaixa").Text = "'" + NumSafe + "'"
            ' Only the part of the project number before the first slash is kept, so "12/345"
            ' prints as '12'.
            oReport.DataDefinition.FormulaFields("NumProjecto").Text = "'" + Split(SessionData.ProjectoActivo.Numero, "/")(0) + "'"
            oReport.DataDefinition.FormulaFields("NumReq").Text = "'" + NumReq + "'"
            oReport.DataDefinition.FormulaFields("PresidenteConselhoAdministracao").Text = ApplicationHelper.GetFromApplication.NomePresidente.ToCrystal
            oReport.DataDefinition.FormulaFields("SubRubrica").Text = "'" + MySubRubrica.Rubrica + "'"
            ' The imputation rate is printed with a percent sign, so a rate of 50 shows as '50%'.
            oReport.DataDefinition.FormulaFields("TaxaImputacao").Text = "'" + _Documento.TaxaImputacao.ToString + "%'"
            oReport.DataDefinition.FormulaFields("TipoIntervencao").Text = "'" + SessionData.MedidaCorrente.Codigo() + "'"
            oReport.DataDefinition.FormulaFields("Turma").Text = _MyAcc.DesignacaoTurma.ToCrystal
            oReport.DataDefinition.FormulaFields("ValorBolsaMaterial").Text = "'" + CStr(Material.Total) + "'"
            oReport.DataDefinition.FormulaFields("ValorImputado").Text = "'" + CStr(_Documento.ValorImputado) + "'"

            ' The second subreport holds the header, which gets the model name, the licensing
            ' fields and a logo table.
            oReport.Subreports(1).DataDefinition.FormulaFields("NomeMod").Text = "'FSE09'"
            oReport.Subreports(1).DataDefinition.FormulaFields("Empresa").Text = "'Galmelio+AZ'"
            oReport.Subreports(1).DataDefinition.FormulaFields("EscolaLicenciada").Text = "''"
            oReport.Subreports(1).DataDefinition.FormulaFields("MostraLicenciamento").Text = False.ToString

            Dim logo = New ReportsServices().DaTabelaComImagemFSEReport(1)
            ' The logo table returned for image 1 becomes the data source of the header
            ' subreport's first table.
            oReport.Subreports(1).Database.Tables(0).SetDataSource(logo)

            Return oReport.ExportToStream(CrystalDecisions.Shared.ExportFormatType.PortableDocFormat)
        End Using

    End Function

End Class
