' Builds and delivers the PDF transport-payment form for a student's transport document, choosing
' between two report layouts. ImprimeAgora and GetReportStream both load the transport record by
' document key, resolve the student and the student's action in the session's active project, then
' branch on ValorEspecie. A zero value goes to ImprimirMapaFSE10, which reads accounting data
' through the encargo service; any other value goes to ImprimirMapaFSE10B, which reads it from RDF
' datasets. Both fill Crystal Reports formula fields from the student, the class, the session's
' current measure and active project, and the application settings, then export the report to a
' PDF stream.
Imports MilaLia.Core
Imports MilaLia.Core.Web
Imports MilaLia.Core.Web.Extensions
Imports MilaLia.Core.Extensions
Imports System.Drawing
Imports ContabilidadeDAL
Imports ContabilidadeDAL.DALDTOs

''' <summary>
''' Report-button user control: the IAmReportButton members expose this control's button to callers,
''' and the public methods print or return the form for a given document key.
''' </summary>
Public Class FSE10
    Inherits MilaLia.Core.Web.UserControlBase
    Implements IAmReportButton

    Dim ServicoImpressoes As New ProjectosFSE.DAL.ReportsServices()
    ''' <summary>
    ''' Accounting service, read only by ImprimirMapaFSE10 and only when the application has
    ''' accounting enabled.
    ''' </summary>
    Dim sContab As New ContabilidadeDAL.DAL.EncargosService


#Region "IAmReportButton"

    ''' <summary>
    ''' The long report name is the button's tooltip text and the short name is the button caption,
    ''' so changing either on the designer changes what callers see.
    ''' </summary>
    Public ReadOnly Property NomeExtensoRelatorio As String Implements IAmReportButton.NomeExtensoRelatorio
        Get
            Return ToolTip1.GetToolTip(btFSE10)
        End Get
    End Property

    Public ReadOnly Property NomeReduzidoRelatorio As String Implements IAmReportButton.NomeReduzidoRelatorio
        Get
            Return btFSE10.Text
        End Get
    End Property

    ''' <summary>
    ''' Print raises btFSE10's Click, so a programmatic print goes through the same handler as a
    ''' user click.
    ''' </summary>
    Public Sub Print() Implements IAmReportButton.Print
        Me.btFSE10.PerformClick()
    End Sub

    Public Overloads Sub ImprimeAgora(Pk_Documento As Integer)
        Dim documentoFormandoTransportes As New DAL.DocumentoFormandoTransportes(DAL.DocumentoFormandoTransportes.Columns.Fk_Documento, Pk_Documento)
        ' The loaded record's key is tested as a Boolean, so a zero key, meaning no transport row
        ' for this document, skips everything silently.
        If documentoFormandoTransportes.Pk_DocumentoFormandoTransportes Then
            Dim Aluno As Domain.DAL.Formando = (New ProjectosFSE.DAL.DocumentosFormandoServices).GetFormandoDoDocumento(documentoFormandoTransportes.Fk_Documento)

            If Aluno IsNot Nothing Then
                ' The action is looked up within the session's active project, so a student
                ' enrolled only in another project yields Nothing here.
                Dim Accao As DAL.Accao = New ProjectosFSE.DAL.FormandosServices().GetAccaoDoFormando(Aluno.Id, SessionData.ProjectoActivo.Pk_Projecto)
                ' A Nothing action or an unsaved (IsNew) student stops printing with a warning
                ' before any report is built.
                If Accao Is Nothing OrElse Aluno.IsNew Then
                    MyMsg.W("Não é possivel imprimir este documento, porque o aluno em questão não existe no projeto.")
                    Exit Sub
                End If

                ' A hidden JPrint is added to this control's Controls to receive the PDF; each
                ' call adds a new one.
                Dim jPrint As New JPrint With {.Visible = False}
                Me.Controls.Add(jPrint)

                ' A zero cash value selects the FSE10 layout with tickets, pass and subsidy; any
                ' other value selects the FSE10B layout that prints the cash value.
                If documentoFormandoTransportes.ValorEspecie = 0 Then

                    Dim pdfStream As IO.Stream = ImprimirMapaFSE10(Aluno, CDate(documentoFormandoTransportes.DataInicio).Date(), Accao.Pk_Accao, documentoFormandoTransportes)
                    ' ImprimirMapaFSE10 warns and returns Nothing when the document is not in the
                    ' active project, so nothing is sent to JPrint.
                    If pdfStream Is Nothing Then Exit Sub

                    ' A fresh GUID file name gives every download a distinct name.
                    jPrint.Print(pdfStream, Guid.NewGuid().ToString() & ".pdf", MilaLia.Core.Shared.DownloadContentType.PDF)
                Else
                    Dim pdfStream As IO.Stream = ImprimirMapaFSE10B(Aluno, CDate(documentoFormandoTransportes.DataInicio).Date(), Accao.Pk_Accao, documentoFormandoTransportes)

                    jPrint.Print(pdfStream, Guid.NewGuid().ToString() & ".pdf", MilaLia.Core.Shared.DownloadContentType.PDF)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Follows the same lookups and branch as ImprimeAgora but returns the stream instead of
    ''' printing; a missing record, student or action gives Nothing with no message from this
    ''' method.
    ''' </summary>
    Public Function GetReportStream(Pk_Documento As Integer) As IO.Stream
        Dim documentoFormandoTransportes As New DAL.DocumentoFormandoTransportes(DAL.DocumentoFormandoTransportes.Columns.Fk_Documento, Pk_Documento)
        If documentoFormandoTransportes.Pk_DocumentoFormandoTransportes Then
            Dim Aluno As Domain.DAL.Formando = (New ProjectosFSE.DAL.DocumentosFormandoServices).GetFormandoDoDocumento(documentoFormandoTransportes.Fk_Documento)

            If Aluno IsNot Nothing Then
                Dim Accao As DAL.Accao = New ProjectosFSE.DAL.FormandosServices().GetAccaoDoFormando(Aluno.Id, SessionData.ProjectoActivo.Pk_Projecto)
                If Accao Is Nothing OrElse Aluno.IsNew Then
                    Return Nothing
                End If

                If documentoFormandoTransportes.ValorEspecie = 0 Then

                    Dim pdfStream As IO.Stream = ImprimirMapaFSE10(Aluno, CDate(documentoFormandoTransportes.DataInicio).Date(), Accao.Pk_Accao, documentoFormandoTransportes)

                    Return pdfStream
                Else
                    Dim pdfStream As IO.Stream = ImprimirMapaFSE10B(Aluno, CDate(documentoFormandoTransportes.DataInicio).Date(), Accao.Pk_Accao, documentoFormandoTransportes)

                    Return pdfStream
                End If
            End If
        End If

        ' Reached when the transport row or the student is missing.
        Return Nothing
    End Function

#End Region
    ''' <summary>
    ''' Fills the FSE10_Transportes report for a transport document with no cash value and exports
    ''' it as PDF; returns Nothing after a warning when Transportes is Nothing or its document is
    ''' not in the active project.
    ''' </summary>
    Private Function ImprimirMapaFSE10(Aluno As Domain.DAL.Formando, data As Date, Fk_Accao As Integer, Transportes As ProjectosFSE.DAL.DocumentoFormandoTransportes) As system.IO.Stream

        Dim TurmaCorrente As DAL.Accao = New ProjectosFSE.DAL.AccoesServices().GetTurma(Fk_Accao)
        Dim FNE As New ProjectosFSE.DAL.FormandosServices()
        Dim NIB As String = FNE.GetNIBAlunoIdent(Aluno.Fk_Aluno.Value)
        Dim AccaoFormando As ProjectosFSE.DAL.FormandoEmAccao = FNE.GetLigacaoAccaoFormando(Fk_Accao, Aluno.Id)

        If Transportes Is Nothing Then
            MyMsg.W("Não existe nenhum documento de Transportes para este aluno!")
            Return Nothing
        End If

        ' Filtering on both the document key and the active project means a document belonging to
        ' another project yields Nothing and the warning below.
        Dim documentoBD As DAL.Documento = ProjectosFSE.DAL.DB.Select().From(ProjectosFSE.DAL.Documento.Schema).Where(ProjectosFSE.DAL.Documento.Columns.Pk_Documento).IsEqualTo(Transportes.Fk_Documento).And(ProjectosFSE.DAL.Documento.Columns.Fk_Projecto).IsEqualTo(SessionData.ProjectoActivo.Pk_Projecto).ExecuteSingle(Of DAL.Documento)()
        If documentoBD Is Nothing Then
            MyMsg.W("Não existe nenhum documento de Transportes deste aluno no projeto ativo!")
            Return Nothing
        End If

        ' Sub-heading record for the document; only its Rubrica text is printed.
        Dim SubRub As New DAL.RubricaEstruturaCustos(documentoBD.Fk_SubRubrica)
        '###########################
        '#### Buscar informação à contabilidade
        Dim NumContabGeral As String = ""
        Dim NumReq As String = ""
        Dim NumCheque As String = ""
        Dim ClasificacaoEco As String = ""
        Dim NumLivroCaixa As String = ""
        Dim NumDocumento As String = ""
        Dim Folio As String = ""
        Dim FF As String = ""
        ' Accounting fields are filled only when the application has accounting enabled and an
        ' encargo exists for the document's RDF key; otherwise they stay empty and print as blank
        ' fields.
        If ApplicationHelper.GetFromApplication().TemInovarContabilidade Then
            Dim Encargo As DTOEncargo = sContab.GetEncargo(documentoBD.FK_RDF)
            If Encargo IsNot Nothing Then
                NumContabGeral = Encargo.Numero_RDF
                Dim Num As Integer = 0
                Dim FormaPagamento As Integer = 0
                Dim PKEncargo As Integer = 0
                ' NumDocumento holds the RDF date and ends up in the report's Data field.
                NumDocumento = Encargo.Data_RDF
                NumReq = Encargo.Numero_Requisicao
                Num = Encargo.FK_Folio
                Num = Encargo.Valor_TotalComIva
                FormaPagamento = Encargo.FK_TipoPagamento
                PKEncargo = Encargo.PK_Encargo
                ' A zero cash-sheet number prints as blank; for example 7 prints as 7 and 0 prints
                ' as nothing.
                NumLivroCaixa = If(Encargo.Numero_FolhaCofre = 0, "", CStr(Encargo.Numero_FolhaCofre))
                ' The payment-method text from the encargo is what fills the NumCheque field.
                NumCheque = Encargo.Forma_Pagamento
                ClasificacaoEco = Encargo.Classificacao_Economica
                Folio = Encargo.Nome_Folio
                FF = Encargo.Numero_FonteFinanc
            End If
        End If

        '###########################

        Using Report As New FSE10_Transportes

            ' Subreport index 0 is the header that takes the school name; index 1, used below, is
            ' the footer, so these indexes follow the report's subreport order.
            Report.Subreports.Item(0).DataDefinition.FormulaFields("NomeEscola").Text = ApplicationHelper.GetFromApplication().NomeEscola.ToCrystal
            '##############################
            '#### campos que se repetem de documento para documento (cabeçalhos , notas de rodape e campos iniciais dos formunarios
            Report.DataDefinition.FormulaFields("NIF").Text = Aluno.NIF.ToCrystal
            Report.DataDefinition.FormulaFields("NIB").Text = NIB.ToCrystal
            Report.DataDefinition.FormulaFields("Tesoureiro").Text = "''"

            ' The activity code depends only on the year of the transport start date: a year after
            ' 2024 gives 510, any earlier year gives 192.
            Report.DataDefinition.FormulaFields("Actividade").Text = If(data.Year > 2024, "'510'", "'192'")

            Report.DataDefinition.FormulaFields("Aluno").Text = Aluno.Nome.ToCrystal
            ' Text values are wrapped in single quotes so Crystal reads each formula as a string
            ' literal.
            Report.DataDefinition.FormulaFields("Ano").Text = ("'" & data.Year & "'")
            Report.DataDefinition.FormulaFields("AutorizacaoPagamento").Text = "'__/__/____'"
            Report.DataDefinition.FormulaFields("ClassificacaoEconomica").Text = "'" & ClasificacaoEco & "'"
            Report.DataDefinition.FormulaFields("Curso").Text = ("'" & TurmaCorrente.Designacao & "'")
            Report.DataDefinition.FormulaFields("Data").Text = "'" & NumDocumento & "'"
            ' The axis is the measure code up to its first dot, so a code of 4.2.1 prints 4.
            Report.DataDefinition.FormulaFields("Eixo").Text = "'" & Split(SessionData.MedidaCorrente.Codigo, ".")(0) & "'"
            Report.DataDefinition.FormulaFields("FF").Text = "'" & FF & "'"
            Report.DataDefinition.FormulaFields("Folio").Text = "'" & Folio & "'"
            Report.DataDefinition.FormulaFields("Mes").Text = ("'" & DAL.UtilService.NomeDoMes(data.Month) & "'")
            ' The payment date is appended after " em " only when it is a date and differs from
            ' the placeholder date the code compares against; otherwise only the payment text
            ' prints.
            Report.DataDefinition.FormulaFields("NumCheque").Text = "'" & NumCheque & If(IsDate(documentoBD.DataDocPagamento) AndAlso documentoBD.DataDocPagamento <> New Date(1900, 1, 1), " em " & documentoBD.DataDocPagamento.ToShortDateString, "") & "'"
            Report.DataDefinition.FormulaFields("NumContabilidadeGeral").Text = "'" & NumContabGeral & "'"
            ' NumDoc repeats the general accounting number rather than a separate document number.
            Report.DataDefinition.FormulaFields("NumDoc").Text = "'" & NumContabGeral & "'"
            Report.DataDefinition.FormulaFields("NumLivroCaixa").Text = "'" & NumLivroCaixa & "'"
            ' Only the part of the project number before the first slash is printed, so 123/45
            ' prints 123.
            Report.DataDefinition.FormulaFields("NumProjecto").Text = "'" & Split(SessionData.ProjectoActivo.Numero, "/")(0) & "'"
            Report.DataDefinition.FormulaFields("NumReq").Text = "'" & NumReq & "'"
            Report.DataDefinition.FormulaFields("PresidenteConselhoAdministracao").Text = ("'" & ApplicationHelper.GetFromApplication().NomePresidente & "'")
            Report.DataDefinition.FormulaFields("SubRubrica").Text = "'" & SubRub.Rubrica & "'"
            ' The stored rate is printed unrounded with a percent sign appended.
            Report.DataDefinition.FormulaFields("TaxaImputacao").Text = ("'" & documentoBD.TaxaImputacao & "%'")
            Report.DataDefinition.FormulaFields("TipoIntervencao").Text = ("'" & SessionData.MedidaCorrente.Codigo & "'")
            Report.DataDefinition.FormulaFields("Turma").Text = ("'" & TurmaCorrente.DesignacaoTurma & "'")
            Report.DataDefinition.FormulaFields("ValorImputado").Text = "'" & documentoBD.ValorImputado & "'"

            Report.DataDefinition.FormulaFields("ValorBilhetes").Text = "'" & Transportes.Bilhetes & "'"
            Report.DataDefinition.FormulaFields("ValorPasse").Text = "'" & Transportes.Passe & "'"
            Report.DataDefinition.FormulaFields("SubsidioTransporte").Text = "'" & Transportes.Subsidio & "'"
            ' In VB addition binds tighter than &, so the three amounts are summed before quoting:
            ' tickets 10, pass 20 and subsidy 5 print as 35.
            Report.DataDefinition.FormulaFields("TotalReceber").Text = "'" & Transportes.Bilhetes + Transportes.Passe + Transportes.Subsidio & "'"

            ' The footer subreport receives the form code and licensing flags; False is converted
            ' to its text form for the formula.
            Report.Subreports.Item(1).DataDefinition.FormulaFields("NomeMod").Text = "'FSE10'"
            Report.Subreports.Item(1).DataDefinition.FormulaFields("Empresa").Text = "'Galmelio+AZ'"
            Report.Subreports.Item(1).DataDefinition.FormulaFields("EscolaLicenciada").Text = False
            Report.Subreports.Item(1).DataDefinition.FormulaFields("MostraLicenciamento").Text = False
            ' The image table returned by ReportsServices becomes the data source of the footer's
            ' first table.
            Dim Tabela_Imagem = New DAL.ReportsServices().DaTabelaComImagemFSEReport(1)
            Report.Subreports.Item(1).Database.Tables(0).SetDataSource(Tabela_Imagem)

            ' The export runs inside the Using block, before the report object is disposed.
            Return Report.ExportToStream(CrystalDecisions.Shared.ExportFormatType.PortableDocFormat)
        End Using
    End Function

    ''' <summary>
    ''' Fills FSE13_Transportes_Total for a transport document with a cash value and exports it as
    ''' PDF, showing the wait cursor while it works and restoring the default cursor before each
    ''' return.
    ''' </summary>
    Private Function ImprimirMapaFSE10B(Aluno As Domain.DAL.Formando, data As Date, Fk_Accao As Integer, Transportes As ProjectosFSE.DAL.DocumentoFormandoTransportes) As system.IO.Stream
        Me.Cursor = Gizmox.WebGUI.Forms.Cursors.WaitCursor
        Dim TurmaCorrente As DAL.Accao = New ProjectosFSE.DAL.AccoesServices().GetTurma(Fk_Accao)
        Dim FNE As New ProjectosFSE.DAL.FormandosServices()
        Dim NIB As String = FNE.GetNIBAlunoIdent(Aluno.Fk_Aluno.Value)
        Dim AccaoFormando As ProjectosFSE.DAL.FormandoEmAccao = FNE.GetLigacaoAccaoFormando(Fk_Accao, Aluno.Id)

        ' The cursor is restored here too, because this early return skips the reset at the end.
        If Transportes Is Nothing Then
            MyMsg.W("Não existe nenhum documento de Transportes para este aluno!")
            Me.Cursor = Gizmox.WebGUI.Forms.Cursors.Default
            Return Nothing
        End If

        ' The document is loaded by key alone, with no active-project filter.
        Dim documento As New DAL.Documento(Transportes.Fk_Documento)

        Dim SubRub As New DAL.RubricaEstruturaCustos(documento.Fk_SubRubrica)
        '###########################
        '#### Buscar informação à contabilidade
        Dim NumContabGeral As String = ""
        Dim NumDocumento As String = ""
        Dim NumLivroCaixa As String = ""
        Dim PkRDF As Integer = 0
        Dim NumCheque As Integer = 0
        Dim NumDoc As Integer = 0
        Dim Aplicacao As String = ""
        Dim ClassificacaoEconomica As String = ""
        Dim NumReq As String = ""
        Dim NumFolio As Integer = 0
        Dim Folio As String = ""
        Dim FF As String = ""
        ' Accounting data comes from the document's RDF row; if the dataset or its first table is
        ' missing or empty, every field keeps its default and PkRDF stays 0.
        Dim DS As DataSet = (New DAL.ReportsServices()).DaDocumentoRDF(documento.FK_RDF)
        If DS IsNot Nothing AndAlso DS.Tables(0) IsNot Nothing AndAlso DS.Tables(0).Rows.Count > 0 Then
            PkRDF = DS.Tables(0).Rows(0).Item("ID")
            NumContabGeral = DS.Tables(0).Rows(0).Item("NumeroDocumento")
            NumDocumento = DS.Tables(0).Rows(0).Item("DataRegisto")
            NumReq = DS.Tables(0).Rows(0).Item("NumeroRequisicao")
            NumFolio = DS.Tables(0).Rows(0).Item("IDFolio")
            NumCheque = DS.Tables(0).Rows(0).Item("FormaPagamento")
            Dim Valor As Integer = DS.Tables(0).Rows(0).Item("Valor")
        End If
        ' A non-zero RDF key gates the follow-up lookups, each fed by a value read from the first
        ' RDF row or by an earlier lookup in this chain.
        If PkRDF Then
            ' The general accounting number text is converted to Integer for the cash-book lookup.
            DS = (New DAL.ReportsServices()).DaLivroCaixa(PkRDF, CInt(NumContabGeral))
            If DS IsNot Nothing AndAlso DS.Tables(0) IsNot Nothing Then
                ' The cash-book reference is built as the document number, a slash, then the civil
                ' year.
                NumLivroCaixa = DS.Tables(0).Rows(0).Item("NumeroDocumento") & "/" & DS.Tables(0).Rows(0).Item("AnoCivil")
            End If
            ' NumCheque holds the payment-method key here, which is turned into its description
            ' for printing.
            DS = (New DAL.ReportsServices()).DaFormaPagamento(NumCheque)
            If DS IsNot Nothing AndAlso DS.Tables(0) IsNot Nothing Then
                Aplicacao = DS.Tables(0).Rows(0).Item("Descricao")
            End If
            ' The economic classification lookup also yields the funding-source key stored in
            ' NumDoc, which the funding-fund lookup below depends on.
            DS = (New DAL.ReportsServices()).DaClassifEcon(documento.FK_RDF)
            If DS IsNot Nothing AndAlso DS.Tables(0) IsNot Nothing Then
                NumDoc = DS.Tables(0).Rows(0).Item("FontesFinanciamento")
                ClassificacaoEconomica = DS.Tables(0).Rows(0).Item("ClassificacaoEconomica")
            End If
            ' The folio key read from the RDF row gives the folio type printed in the Folio field.
            DS = (New DAL.ReportsServices()).DaFolio(NumFolio)
            If DS IsNot Nothing AndAlso DS.Tables(0) IsNot Nothing Then
                Folio = DS.Tables(0).Rows(0).Item("Tipo")
            End If
            DS = (New DAL.ReportsServices()).DaFundoFinanciamento(NumDoc)
            If DS IsNot Nothing AndAlso DS.Tables(0) IsNot Nothing Then
                FF = DS.Tables(0).Rows(0).Item("FontesFinanciamento")
            End If
        End If

        ' Same header, footer and most formula fields as the money-less form, but this layout
        ' prints the cash value instead of tickets, pass and subsidy.
        Using Report As New FSE13_Transportes_Total

            Report.Subreports.Item(0).DataDefinition.FormulaFields("NomeEscola").Text = ApplicationHelper.GetFromApplication().NomeEscola.ToCrystal
            '##############################
            '#### campos que se repetem de documento para documento (cabeçalhos , notas de rodape e campos iniciais dos formunarios
            Report.DataDefinition.FormulaFields("NIF").Text = ("'" & Aluno.NIF & "'")
            ' NIF and NIB are quoted directly here, while the other form passes them through
            ' ToCrystal.
            Report.DataDefinition.FormulaFields("NIB").Text = ("'" & NIB & "'")
            Report.DataDefinition.FormulaFields("Tesoureiro").Text = "''"
            Report.DataDefinition.FormulaFields("Actividade").Text = If(data.Year > 2024, "'510'", "'192'")
            Report.DataDefinition.FormulaFields("Aluno").Text = Aluno.Nome.ToCrystal
            Report.DataDefinition.FormulaFields("Ano").Text = ("'" & data.Year & "'")
            Report.DataDefinition.FormulaFields("AutorizacaoPagamento").Text = "'__/__/____'"
            Report.DataDefinition.FormulaFields("ClassificacaoEconomica").Text = "'" & ClassificacaoEconomica & "'"
            Report.DataDefinition.FormulaFields("Curso").Text = ("'" & TurmaCorrente.Designacao & "'")
            Report.DataDefinition.FormulaFields("Data").Text = "'" & NumDocumento & "'"
            Report.DataDefinition.FormulaFields("Eixo").Text = "'" & Split(SessionData.MedidaCorrente.Codigo, ".")(0) & "'"
            Report.DataDefinition.FormulaFields("FF").Text = "'" & FF & "'"
            Report.DataDefinition.FormulaFields("Folio").Text = "'" & Folio & "'"
            Report.DataDefinition.FormulaFields("Mes").Text = ("'" & DAL.UtilService.NomeDoMes(data.Month) & "'")
            ' The NumCheque field gets the payment-method description, not a cheque number or
            ' date.
            Report.DataDefinition.FormulaFields("NumCheque").Text = "'" & Aplicacao & "'"
            Report.DataDefinition.FormulaFields("NumContabilidadeGeral").Text = "'" & NumContabGeral & "'"
            Report.DataDefinition.FormulaFields("NumDoc").Text = "'" & NumContabGeral & "'"
            Report.DataDefinition.FormulaFields("NumLivroCaixa").Text = "'" & NumLivroCaixa & "'"
            Report.DataDefinition.FormulaFields("NumProjecto").Text = "'" & Split(SessionData.ProjectoActivo.Numero, "/")(0) & "'"
            Report.DataDefinition.FormulaFields("NumReq").Text = "'" & NumReq & "'"
            Report.DataDefinition.FormulaFields("PresidenteConselhoAdministracao").Text = ("'" & ApplicationHelper.GetFromApplication().NomePresidente & "'")
            Report.DataDefinition.FormulaFields("SubRubrica").Text = "'" & SubRub.Rubrica & "'"
            ' This form prints the stored rate, a percentage, rounded to two decimals and with no
            ' percent sign, so 85.254 prints as 85.25; the money form appends % to the stored
            ' value instead.
            Report.DataDefinition.FormulaFields("TaxaImputacao").Text = "'" & Math.Round(CDbl(documento.TaxaImputacao), 2) & "'"
            Report.DataDefinition.FormulaFields("TipoIntervencao").Text = ("'" & SessionData.MedidaCorrente.Codigo & "'")
            Report.DataDefinition.FormulaFields("Turma").Text = ("'" & TurmaCorrente.DesignacaoTurma & "'")
            Report.DataDefinition.FormulaFields("ValorImputado").Text = "'" & documento.ValorImputado & "'"
            ' Valor prints the cash value that caused this layout to be chosen.
            Report.DataDefinition.FormulaFields("Valor").Text = "'" & Transportes.ValorEspecie & "'"

            ' The footer gets its own form code, FSE10B, so the printed footer differs from the
            ' other layout.
            Report.Subreports.Item(1).DataDefinition.FormulaFields("NomeMod").Text = "'FSE10B'"
            Report.Subreports.Item(1).DataDefinition.FormulaFields("Empresa").Text = "'Galmelio+AZ'"
            Report.Subreports.Item(1).DataDefinition.FormulaFields("EscolaLicenciada").Text = False
            Report.Subreports.Item(1).DataDefinition.FormulaFields("MostraLicenciamento").Text = False
            Dim Tabela_Imagem = New DAL.ReportsServices().DaTabelaComImagemFSEReport(1)
            Report.Subreports.Item(1).Database.Tables(0).SetDataSource(Tabela_Imagem)

            ' Cursor reset happens before export, so the default cursor is already back while the
            ' PDF is being produced.
            Me.Cursor = Gizmox.WebGUI.Forms.Cursors.Default
            Return Report.ExportToStream(CrystalDecisions.Shared.ExportFormatType.PortableDocFormat)
        End Using
    End Function

End Class
