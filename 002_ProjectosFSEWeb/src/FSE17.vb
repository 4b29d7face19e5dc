' Builds a PDF report from a trainee's DocumentoFormandoAlojamento record, and either sends it to
' the browser or hands it back as a stream. ImprimeAgora and GetReportStream run the same lookup
' chain before calling ImprimirMapa: first the record by its document key, then the trainee on
' that document, then the trainee's action in the active project. ImprimirMapa gathers class,
' bank, enrolment and optional accounting charge data, fills the FSE17_Alojamento formula fields
' and exports the report as PDF. Both public paths need SessionData.ProjectoActivo to be set.
Imports CrystalDecisions.CrystalReports.Engine
Imports External
Imports ProjectosFSE.DAL
Imports ProjectosFSE.Domain.DAL
Imports MilaLia.Core.Web
Imports MilaLia.Core.Web.Extensions

Public Class FSE17
    Inherits UserControlBase
    Implements IAmReportButton
    Dim ServicoImpressoes As New ReportsServices
    ''' <summary>
    ''' Accounting charge service, read by ImprimirMapa only when TemInovarContabilidade is enabled.
    ''' </summary>
    Dim sContab As New ContabilidadeDAL.DAL.EncargosService
    '-------------------------------------------------------------------------------------
    '* Elementos de IAmReportButton
    Public ReadOnly Property NomeExtensoRelatorio As String Implements IAmReportButton.NomeExtensoRelatorio
        Get
            ' The long name is read from the button's tooltip, so both names follow whatever the
            ' designer sets on btFSE17.
            Return ToolTip1.GetToolTip(btFSE17)
        End Get
    End Property
    Public ReadOnly Property NomeReduzidoRelatorio As String Implements IAmReportButton.NomeReduzidoRelatorio
        Get
            Return btFSE17.Text
        End Get
    End Property
    Public Sub Print() Implements IAmReportButton.Print
        ' Raises btFSE17's click, so callers going through IAmReportButton get exactly what the
        ' button's handler does.
        btFSE17.PerformClick()
    End Sub

    Public Sub ImprimeAgora(Pk_Documento As Integer)
        ' Loads the record whose Fk_Documento equals the given key; a Pk of 0 means no match, and
        ' the method then ends without any message.
        Dim ServicoEncargos As New ProjectosFSE.DAL.DocumentoFormandoAlojamento(ProjectosFSE.DAL.DocumentoFormandoAlojamento.Columns.Fk_Documento, Pk_Documento)
        If ServicoEncargos.Pk_DocumentoFormandoAlojamento <> 0 Then


            Dim Servico As New DocumentosFormandoServices()
            Dim Aluno As Domain.DAL.Formando = Servico.GetFormandoDoDocumento(ServicoEncargos.Fk_Documento)
            ' An unsaved (IsNew) trainee is treated like a missing one: the user is warned and
            ' nothing is printed.
            If Aluno Is Nothing OrElse Aluno.IsNew Then
                MyMsg.W("Não é possivel imprimir este documento, porque o aluno em questão não existe no projeto.")
                Exit Sub
            End If
            If Aluno IsNot Nothing Then
                ' The action is looked up within the active project only; if there is none,
                ' nothing is printed and no message is shown.
                Dim Accao As Accao = New FormandosServices().GetAccaoDoFormando(Aluno.Id, SessionData.ProjectoActivo.Pk_Projecto)
                If Accao IsNot Nothing Then
                    Dim strm As System.IO.Stream = ImprimirMapa(Aluno, CDate(ServicoEncargos.DataInicio).Date, Accao.Pk_Accao, ServicoEncargos)
                    If strm IsNot Nothing Then
                        ' The hidden JPrint is added to this control's Controls before Print runs,
                        ' and each download gets a fresh GUID file name, so repeated prints never
                        ' share a name.
                        Dim PrintPDF = New JPrint
                        PrintPDF.Visible = False
                        Me.Controls.Add(PrintPDF)
                        PrintPDF.Print(strm, Guid.NewGuid.ToString & ".pdf", Milalia.Core.Shared.DownloadContentType.PDF)
                    End If
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Uses the same lookups as ImprimeAgora but shows no messages. It returns Nothing whenever the
    ''' record, trainee or action is missing, so callers must test the result.
    ''' </summary>
    Public Function GetReportStream(Pk_Documento As Integer) As System.IO.Stream
        Dim ServicoEncargos As New ProjectosFSE.DAL.DocumentoFormandoAlojamento(ProjectosFSE.DAL.DocumentoFormandoAlojamento.Columns.Fk_Documento, Pk_Documento)
        If ServicoEncargos.Pk_DocumentoFormandoAlojamento <> 0 Then
            Dim Servico As New DocumentosFormandoServices()
            Dim Aluno As Domain.DAL.Formando = Servico.GetFormandoDoDocumento(ServicoEncargos.Fk_Documento)
            If Aluno Is Nothing OrElse Aluno.IsNew Then
                Return Nothing
            End If
            If Aluno IsNot Nothing Then
                Dim Accao As Accao = New FormandosServices().GetAccaoDoFormando(Aluno.Id, SessionData.ProjectoActivo.Pk_Projecto)
                If Accao IsNot Nothing Then
                    Return ImprimirMapa(Aluno, CDate(ServicoEncargos.DataInicio).Date, Accao.Pk_Accao, ServicoEncargos)
                End If
            End If
        End If
        Return Nothing
    End Function

    ''' <summary>
    ''' The date drives the Ano, Mes and Actividade fields; alojamento supplies the document key and
    ''' the Total printed as ValorBolsaMaterial.
    ''' </summary>
    Private Function ImprimirMapa(Aluno As Domain.DAL.Formando, data As Date, Fk_Accao As Integer, alojamento As ProjectosFSE.DAL.DocumentoFormandoAlojamento) As System.IO.Stream
        Dim Accao = (New AccoesServices).GetTurma(Fk_Accao)
        Dim NibAluno As String = New FormandosServices().GetNIBAlunoIdent(Aluno.Fk_Aluno.Value)
        Dim LigacaoTurmaAluno As ProjectosFSE.DAL.FormandoEmAccao = New FormandosServices().GetLigacaoAccaoFormando(Fk_Accao, Aluno.Id)

        If alojamento Is Nothing Then
            MyMsg.W("Não existe nenhum documento de Bolsa para Material de Estudo para este aluno!")
            Return Nothing
        End If

        ' The Documento row is matched on both its key and the active project, and its fields are
        ' read directly below.
        Dim documento As DAL.Documento = DAL.DB.Select() _
        .From(DAL.Documento.Schema) _
        .Where(DAL.Documento.Columns.Pk_Documento).IsEqualTo(alojamento.Fk_Documento) _
        .And(DAL.Documento.Columns.Fk_Projecto).IsEqualTo(SessionData.ProjectoActivo.Pk_Projecto).ExecuteSingle(Of DAL.Documento)()
        Dim SubRubrica As New DAL.RubricaEstruturaCustos(documento.Fk_SubRubrica)


        ' When accounting is off or no charge is found, these keep their starting values: empty
        ' text, zero, and the default Date for DataRDF. The report then prints blanks and that
        ' default date.
        Dim NumRDF = ""
        Dim DataRDF As Date
        Dim NumReq = ""
        Dim NumFolheto = ""
        Dim ValorTotalComIva = 0
        Dim FKTipoPagamento = ""
        Dim PkEncargo = ""
        Dim NumFolhaCofre = ""
        Dim FormaPagamento = ""
        Dim ClassificaoEconomica = ""
        Dim Folio = ""
        Dim FF = ""
        If ApplicationHelper.GetFromApplication.TemInovarContabilidade Then
            Dim encargo = sContab.GetEncargo(documento.FK_RDF)
            If encargo IsNot Nothing Then
                NumRDF = encargo.Numero_RDF
                DataRDF = encargo.Data_RDF
                NumReq = encargo.Numero_Requisicao
                NumFolheto = encargo.FK_Folio
                ValorTotalComIva = encargo.Valor_TotalComIva
                FKTipoPagamento = encargo.FK_TipoPagamento
                PkEncargo = encargo.PK_Encargo
                ' A zero cash-sheet number prints as blank; for example 0 gives "" and 57 gives
                ' "57".
                NumFolhaCofre = If(encargo.Numero_FolhaCofre = 0, "", CStr(encargo.Numero_FolhaCofre))
                FormaPagamento = encargo.Forma_Pagamento
                ClassificaoEconomica = encargo.Classificacao_Economica
                Folio = encargo.Nome_Folio
                FF = encargo.Numero_FonteFinanc
            End If
        End If
        Using cr As New FSE17_Alojamento
            ' Crystal formula text is formula source, so every value is turned into a literal,
            ' either through ToCrystal or by wrapping it in single quotes.
            cr.Subreports(0).DataDefinition.FormulaFields("NomeEscola").Text = ApplicationHelper.GetFromApplication.NomeEscola.ToCrystal()

            cr.DataDefinition.FormulaFields("NIF").Text = Aluno.NIF.ToCrystal
            cr.DataDefinition.FormulaFields("NIB").Text = "'" & NibAluno & "'"
            ' The activity code is chosen by year: a start date in 2025 gives '510', one in 2024
            ' gives '192'.
            cr.DataDefinition.FormulaFields("Actividade").Text = If(data.Year > 2024, "'510'", "'192'")
            cr.DataDefinition.FormulaFields("Aluno").Text = Aluno.Nome.ToCrystal
            cr.DataDefinition.FormulaFields("Ano").Text = "'" & data.Year & "'"
            cr.DataDefinition.FormulaFields("AutorizacaoPagamento").Text = "'__/__/____'"
            cr.DataDefinition.FormulaFields("ClassificacaoEconomica").Text = "'" & ClassificaoEconomica & "'"
            cr.DataDefinition.FormulaFields("Curso").Text = Accao.Designacao.ToCrystal
            cr.DataDefinition.FormulaFields("Data").Text = "'" & DataRDF.Date & "'"
            ' Eixo is the measure code up to its first dot; for example "4.1.2" gives "4".
            cr.DataDefinition.FormulaFields("Eixo").Text = "'" & Split(SessionData.MedidaCorrente.Codigo, ".")(0) & "'"
            cr.DataDefinition.FormulaFields("Escalao").Text = "'" & LigacaoTurmaAluno.EscalaoASE & "'"
            cr.DataDefinition.FormulaFields("FF").Text = "'" & FF & "'"
            cr.DataDefinition.FormulaFields("Folio").Text = "'" & Folio & "'"
            cr.DataDefinition.FormulaFields("Mes").Text = "'" & ProjectosFSE.DAL.UtilService.NomeDoMes(data.Month) & "'"
            ' The payment form gets " em " plus a short date appended only when DataDocPagamento
            ' is a date and differs from the 1900-01-01 value the code compares against; otherwise
            ' the payment form prints alone.
            cr.DataDefinition.FormulaFields("NumCheque").Text = "'" & FormaPagamento & If(IsDate(documento.DataDocPagamento) AndAlso documento.DataDocPagamento <> New Date(1900, 1, 1), " em " & documento.DataDocPagamento.ToShortDateString, "") & "'"
            cr.DataDefinition.FormulaFields("NumContabilidadeGeral").Text = "'" & NumRDF & "'"
            ' NumDoc and NumContabilidadeGeral both show the RDF number.
            cr.DataDefinition.FormulaFields("NumDoc").Text = "'" & NumRDF & "'"
            cr.DataDefinition.FormulaFields("NumLivroCaixa").Text = "'" & NumFolhaCofre & "'"
            ' The project number is cut at its first slash; for example "AB12/X" gives "AB12".
            cr.DataDefinition.FormulaFields("NumProjecto").Text = "'" & Split(SessionData.ProjectoActivo.Numero, "/")(0) & "'"
            cr.DataDefinition.FormulaFields("NumReq").Text = "'" & NumReq & "'"
            cr.DataDefinition.FormulaFields("PresidenteConselhoAdministracao").Text = "'" & ApplicationHelper.GetFromApplication.NomePresidente & "'"
            cr.DataDefinition.FormulaFields("SubRubrica").Text = "'" & SubRubrica.Rubrica & "'"
            cr.DataDefinition.FormulaFields("TaxaImputacao").Text = "'" & documento.TaxaImputacao & "%'"
            cr.DataDefinition.FormulaFields("TipoIntervencao").Text = "'" & SessionData.MedidaCorrente.Codigo & "'"
            cr.DataDefinition.FormulaFields("Turma").Text = "'" & Accao.DesignacaoTurma & "'"
            cr.DataDefinition.FormulaFields("ValorBolsaMaterial").Text = "'" & alojamento.Total & "'"
            cr.DataDefinition.FormulaFields("ValorImputado").Text = "'" & documento.ValorImputado & "'"
            ' The second subreport gets fixed header values, and its first table is bound to
            ' DaTabelaComImagemFSEReport(1).
            cr.Subreports(1).DataDefinition.FormulaFields("NomeMod").Text = "'FSE09'"
            cr.Subreports(1).DataDefinition.FormulaFields("Empresa").Text = "'Empresa Exemplo'"
            cr.Subreports(1).DataDefinition.FormulaFields("EscolaLicenciada").Text = "''"
            cr.Subreports(1).DataDefinition.FormulaFields("MostraLicenciamento").Text = "False"
            Dim dt = New ReportsServices().DaTabelaComImagemFSEReport(1)
            cr.Subreports(1).Database.Tables(0).SetDataSource(dt)

            ' The export happens inside the Using block, so the PDF stream is produced before the
            ' report object is disposed.
            Return cr.ExportToStream(CrystalDecisions.[Shared].ExportFormatType.PortableDocFormat)
        End Using

    End Function

End Class
