Imports MilaLia.Core.Web
Imports MilaLia.Core.Bus
Imports Gizmox.WebGUI.Forms
Imports ProjectosFSE.DAL
Imports ContabilidadeDAL.DAL
Imports ProjectosFSE.Web.Message

''' <summary>
''' The "Documentos gerais" tab: every expense document (Documento) of the active project, added
''' and edited through J_InserirDocumento and deleted here. The selected row is the document that
''' the report buttons FSE18, FSE19 and FSE20 print.
''' </summary>
Public Class MenuDocGeralNew
    Inherits MilaLia.Core.Web.UserControlBase
    Implements IHandle(Of DocumentoSaved)

    Dim servico As New DocumentosServices
    Dim sContab As New FSEService

    Dim myProj As Projecto
    Dim myListaDocumentos As List(Of Documento)
    Dim ctrlBarra As BarraImpressoes

    Public Sub Populate()
        myProj = SessionData.ProjectoActivo
        ' Populate may run many times. The report bar is built only once so a second bar is not
        ' added to the panel.
        If ctrlBarra Is Nothing Then
            ctrlBarra = New BarraImpressoes With {.Dock = DockStyle.Fill}
            pnlReports.Controls.Add(ctrlBarra)
            ctrlBarra.PopulateForm(New IAmReportButton() _
                                     {New FSE18(),
                                      New FSE19(),
                                      New FSE20()
                                     })
        End If

        ' The selection is cleared on every reload, so the report buttons never print a document
        ' of another project.
        ReportingHelper.Reporting_Documento_Geral = Nothing

        Panel1.Visible = True
        ' Without an active project the buttons are hidden and the document list is not loaded.
        If myProj Is Nothing Then Panel1.Visible = False : DG.Clear() : Exit Sub

        myListaDocumentos = servico.GetDocumentosDoProjecto(myProj.Pk_Projecto).GetList()
        PreencheDG()
    End Sub

    ''' <summary>
    ''' Newest launch date first. The payee comes from the supplier, or, for documents without one,
    ''' from the trainee or trainer the document belongs to (the school when there is none).
    ''' </summary>
    Private Sub PreencheDG()
        DG.Clear()
        If myListaDocumentos.Count = 0 Then Exit Sub

        Dim rubricas As New Dictionary(Of Integer, String)
        For Each r As RubricaEstruturaCustos In New RubricaEstruturaCustosCollection().Load()
            rubricas(r.Pk_RubricaEstruturaCustos) = r.Rubrica & " - " & r.Designacao
        Next
        Dim meffs As New Dictionary(Of Integer, String)
        For Each m As MEFF In servico.GetMEFFsDoProjecto(myProj.Pk_Projecto)
            meffs(m.Pk_MEFF) = m.Designacao
        Next
        Dim fornecedores = New DocumentosRDFService().GetListaFornecedorDosDocumentos(myListaDocumentos, ApplicationHelper.GetFromApplication.NomeEscola)

        For Each d In myListaDocumentos.OrderByDescending(Function(x) If(x.DataDocGeralHasValue, x.DataDocGeral, Date.MinValue))
            Dim DataLancamento As String = ""
            If d.DataDocGeralHasValue Then DataLancamento = d.DataDocGeral.ToShortDateString

            Dim Fornecedor As String = ""
            If fornecedores.ContainsKey(d.Pk_Documento) Then Fornecedor = fornecedores(d.Pk_Documento).Item1
            Dim Rubrica As String = ""
            If rubricas.ContainsKey(d.Fk_SubRubrica) Then Rubrica = rubricas(d.Fk_SubRubrica)
            Dim Meff As String = ""
            If meffs.ContainsKey(d.Fk_MEFF) Then Meff = meffs(d.Fk_MEFF)

            DG.Rows.Add(DataLancamento,
                        d.NumeroDocGeral,
                        Fornecedor,
                        Rubrica,
                        d.ValorDocumento,
                        d.ValorImputado,
                        Meff)
            ' Edit, delete and the report buttons read the document back from the row's Tag.
            DG.LastRow.Tag = d
        Next
        ' The row selected by the fill is the one the report buttons print until another is chosen.
        If DG.CurrentRow IsNot Nothing Then ReportingHelper.Reporting_Documento_Geral = CType(DG.CurrentRow.Tag, Documento)
    End Sub

    ''' <summary>
    ''' A new document goes to the MEFF chosen for the documents menu, or to the project's last
    ''' MEFF when none is chosen.
    ''' </summary>
    Private Sub cmdAdicionar_Click(sender As Object, e As EventArgs) Handles cmdAdicionar.Click
        If myProj Is Nothing Then Exit Sub
        Dim meffEscolhido As New MEFF(UserSession.GetFromSession().PkMEFFEscolhido)
        If meffEscolhido.Pk_MEFF = 0 Then meffEscolhido = New MEFFService().GetMEFFUltimoMEFFDoProjecto(myProj.Pk_Projecto)

        Using a As New J_InserirDocumento
            a.PopulateForm(meffEscolhido, New Documento, AddressOf DocumentoGuardado)
            a.ShowDialog()
        End Using
    End Sub

    Private Sub DG_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DG.CellDoubleClick
        If DG.CurrentRow Is Nothing Then Exit Sub

        Dim myDoc As Documento = servico.GetDocumentoPorPk(CType(DG.CurrentRow.Tag, Documento).Pk_Documento)
        Using a As New J_InserirDocumento
            a.PopulateForm(New MEFF(myDoc.Fk_MEFF), myDoc, AddressOf DocumentoGuardado)
            a.ShowDialog()
        End Using
    End Sub

    ''' <summary>
    ''' The list was already reloaded by the DocumentoSaved message; the saved document becomes the
    ''' selected row.
    ''' </summary>
    Private Sub DocumentoGuardado(doc As Documento)
        For Each row As DataGridViewRow In DG.Rows
            If CType(row.Tag, Documento).Pk_Documento = doc.Pk_Documento Then
                DG.CurrentCell = row.Cells(0)
                ReportingHelper.Reporting_Documento_Geral = CType(row.Tag, Documento)
                Exit For
            End If
        Next
    End Sub

    Private Sub cmdRemoverDocumento_Click(sender As Object, e As EventArgs) Handles cmdRemoverDocumento.Click
        If DG.CurrentRow Is Nothing Then MyMsg.W("Tem que selecionar um documento antes de apagar!") : Exit Sub
        Dim myDoc As Documento = DG.CurrentRow.Tag

        ' An FK_RDF of 0 means no invoice record is linked. The payment check runs only when the
        ' accounting module is present.
        If myDoc.FK_RDF <> 0 AndAlso ApplicationHelper.GetFromApplication.TemInovarContabilidade AndAlso sContab.VerificaSeDocumentoTemDataPagamento(myDoc.FK_RDF) Then
            MyMsg.W("Não pode apagar este documento, pois já tem uma data de pagamento no registar facturas.")
            Exit Sub
        End If

        Dim msg = "Tem a certeza que pretende apagar este documento?" & vbCrLf
        If myDoc.FK_RDF <> 0 Then msg &= "O documento do RDF será anulado!"
        ' The confirmation answers later through a callback, which reads the current row again.
        MyMsg.YN(msg, AddressOf ApagaDocumento)
    End Sub

    Private Sub ApagaDocumento()
        Dim myDoc As Documento = DG.CurrentRow.Tag

        '1. Apagar o documento e os registos que dependem dele
        servico.DeleteDocumento(myDoc.Pk_Documento, UserSession.GetFromSession.NomeUtilizador)

        '2. Se tem RDF, os valores dele passam a 0
        If myDoc.FK_RDF <> 0 AndAlso ApplicationHelper.GetFromApplication.TemInovarContabilidade Then
            sContab.MeteValoresA0(myDoc.FK_RDF, myDoc.DataDocGeral)
        End If

        '3. Mensagem para actualizar quem mostra os documentos
        WeakReferenceBus.Instance().Publish(New DocumentoApagado(SessionId, myDoc))

        myListaDocumentos.RemoveAll(Function(x) x.Pk_Documento = myDoc.Pk_Documento)
        DG.Rows.Remove(DG.CurrentRow)
        ReportingHelper.Reporting_Documento_Geral = Nothing
    End Sub

    ''' <summary>
    ''' The report buttons print the document of the selected row.
    ''' </summary>
    Private Sub DG_SelectionChanged(sender As Object, e As EventArgs) Handles DG.SelectionChanged
        If DG.CurrentRow Is Nothing Then Exit Sub
        ReportingHelper.Reporting_Documento_Geral = CType(DG.CurrentRow.Tag, Documento)
    End Sub

    Private Sub MenuDocGeralNew_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Style.Styler.ForceApply(Me)
        WeakReferenceBus.Instance().Register(Of DocumentoSaved)(Me)
    End Sub

    Public ReadOnly Property Identity As String Implements IHandle(Of DocumentoSaved).Identity
        Get
            Return SessionId
        End Get
    End Property

    Public Sub React(message As DocumentoSaved) Implements IHandle(Of DocumentoSaved).React
        Populate()
    End Sub
End Class
