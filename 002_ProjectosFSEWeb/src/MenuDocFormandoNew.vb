' Lists the active project's trainee documents in a grid and lets the user add, edit and delete
' them. Populate must run first: it reads the session's measure and project, loads
' myListaDocumentos and renders it through PreencheDG. The create and edit dialogs call back into
' AddNewDocumento with document ids, which refetches those entries, replaces them in the list and
' redraws the grid. Deletion checks any linked RDF document, asks for confirmation and then
' deletes the document. It also zeroes the RDF values, publishes a bus message and drops the entry
' from both the list and the grid.
Imports MilaLia.Core.Web
Imports MilaLia.Core
Imports MilaLia.Core.Bus
Imports Gizmox.WebGUI.Forms
Imports ProjectosFSE.DAL
Imports ProjectosFSE.Dto
Imports ContabilidadeDAL.DAL
Imports ProjectosFSE.Web.Message

Public Class MenuDocFormandoNew
    Inherits MilaLia.Core.Web.UserControlBase
    Dim servico As New DocumentosServices
    Dim sContab As New FSEService

    Dim myMedida As Medida
    Dim myProj As Projecto
    ''' <summary>
    ''' Holds the same entries as the grid rows, and each row's Tag points to its entry here.
    ''' </summary>
    Dim myListaDocumentos As List(Of DocumentosFormandosView)
    Dim filtrosVM As DGFilterHandlerVM
    Dim ctrlBarra As BarraImpressoes
    Public Sub Populate()
        myMedida = SessionData.MedidaCorrente
        myProj = SessionData.ProjectoActivo
        ' The report bar is created only on the first call, so calling Populate again does not
        ' stack duplicate bars in pnlReports.
        If ctrlBarra Is Nothing Then
            ctrlBarra = New BarraImpressoes With {.Dock = DockStyle.Fill}
            pnlReports.Controls.Add(ctrlBarra)
            ctrlBarra.PopulateForm(New IAmReportButton() _
                                     {New FSE21(),
                                      New FSE22
                                     })
        End If

        Panel1.Visible = True
        ' Without an active project the panel is hidden and the list is never loaded, so the
        ' handlers below, which use myProj and myListaDocumentos, depend on a project being set.
        If myProj Is Nothing Then Panel1.Visible = False : Exit Sub
        filtrosVM = New DGFilterHandlerVM(DG, Nothing)

        myListaDocumentos = servico.GetDocumentosFormandoDoProjecto(myProj.Pk_Projecto)
        PreencheDG()

    End Sub
  
    Private Sub PreencheDG()
        Dim NomeEscola = ApplicationHelper.GetFromApplication.NomeEscola
        DG.Clear()
        For Each a In myListaDocumentos
            Dim Nome As String = a.Nome
            ' A document with an empty or missing name is shown under the school name taken from
            ' the application settings.
            If String.IsNullOrEmpty(a.Nome) Then Nome = NomeEscola


            DG.Rows.Add(a.DataPagamento,
                        a.NDocumento,
                        Nome,
                        a.Turma,
                        a.Rubrica,
                        a.ValorDoc,
                        a.ValorImputado,
                        a.MEFF)
            ' The row keeps its view object so that click and delete handlers can recover the
            ' document from the selected row.
            DG.LastRow.Tag = a
        Next
    End Sub

    Private Sub cmdAdicionar_Click(sender As Object, e As EventArgs) Handles cmdAdicionar.Click
        Using a As New J_CriaDocumentoIndividual
            a.PopulateForm(AddressOf AddNewDocumento)
            a.ShowDialog()
        End Using
    End Sub

    ''' <summary>
    ''' Dialogs that return several documents call this overload, and each id is handled like the
    ''' single-id overload.
    ''' </summary>
    Private Sub AddNewDocumento(idsDocGeral As List(Of Integer))
        For Each idDocGeral In idsDocGeral
            ' Each document is reloaded from the service, so the grid shows the saved state rather
            ' than what the dialog held.
            Dim newDoc As DocumentosFormandosView = New DocumentosServices().GetDocumentosFormandoByIdDocGeral(idDocGeral, myProj.Pk_Projecto)
            '1.se o doc existe na listaDocumentos, elimonamos primeiro
            If myListaDocumentos.Any(Function(x) x.Fk_Documento = idDocGeral) Then
                ' Removing by Fk_Documento before adding keeps one entry per general document, so
                ' an edited document replaces its old entry.
                myListaDocumentos.RemoveAll(Function(x) x.Fk_Documento = idDocGeral)
                myListaDocumentos.Add(newDoc)
            Else
                myListaDocumentos.Add(newDoc)
            End If
        Next


        '2. Preenchemos tudo de novo
        PreencheDG()
    End Sub
    ''' <summary>
    ''' Handles a single general-document id from a dialog callback: it refetches, replaces or adds
    ''' the entry and then redraws the whole grid.
    ''' </summary>
    Private Sub AddNewDocumento(idDocGeral As Integer)
        Dim newDoc As DocumentosFormandosView = New DocumentosServices().GetDocumentosFormandoByIdDocGeral(idDocGeral, myProj.Pk_Projecto)
        '1.se o doc existe na listaDocumentos, elimonamos primeiro
        If myListaDocumentos.Any(Function(x) x.Fk_Documento = idDocGeral) Then
            myListaDocumentos.RemoveAll(Function(x) x.Fk_Documento = idDocGeral)
            myListaDocumentos.Add(newDoc)
        Else
            myListaDocumentos.Add(newDoc)
        End If

        '2. Preenchemos tudo de novo
        PreencheDG()
    End Sub
    Private Sub cmdRemoverDocumento_Click(sender As Object, e As EventArgs) Handles cmdRemoverDocumento.Click
        If DG.CurrentRow Is Nothing Then MyMsg.W("Tem que selecionar um documento antes de apagar!") : Exit Sub
        Dim myDoc As DocumentosFormandosView = DG.CurrentRow.Tag


        '1. Verificar se tem RDF e se já pode ser apagado

        Dim S = New DocumentosFormandoServices
        Dim Fk_DocGeral = S.GetFk_DocumentoGeral(myDoc.Pk_DocumentoFormando, myDoc.TipoDocumento)

        Dim myDocGeral = New DocumentosServices().GetDocumentoPorPk(Fk_DocGeral)

        ' A non-zero FK_RDF means the document is linked to an RDF record. When accounting
        ' integration is on, a payment date on that record blocks deletion.
        If myDocGeral.FK_RDF <> 0 Then
            If ApplicationHelper.GetFromApplication.TemInovarContabilidade AndAlso sContab.VerificaSeDocumentoTemDataPagamento(myDocGeral.FK_RDF) Then MyMsg.W("Não pode apagar este documento, pois já tem uma data de pagamento no registar facturas.") : Exit Sub
        End If

        Dim msg = "Tem a certeza que pretende apagar este documento?" & vbCrLf
        If myDocGeral.FK_RDF <> 0 Then msg &= "O documento do RDF será anulado!"
        If myDocGeral.FK_RDF <> 0 Then
            If ApplicationHelper.GetFromApplication.TemInovarContabilidade AndAlso sContab.VerificaSeDocumentoTemDataPagamento(myDocGeral.FK_RDF) Then MyMsg.W("Este documento já tem data de pagamento no GestContEsc!" & vbCrLf & "Não pode apagar este documento.") : Exit Sub
        End If
        ' YN takes a callback, so ApagaDocumento runs only if the user confirms. It reads
        ' DG.CurrentRow again at that point.
        MyMsg.YN(msg, AddressOf ApagaDocumento)
    End Sub
    Private Sub ApagaDocumento()
        Dim myDoc As DocumentosFormandosView = DG.CurrentRow.Tag

        Dim S = New DocumentosFormandoServices
        Dim Fk_DocGeral = S.GetFk_DocumentoGeral(myDoc.Pk_DocumentoFormando, myDoc.TipoDocumento)

        Dim myDocGeral = New DocumentosServices().GetDocumentoPorPk(Fk_DocGeral)

        '1. Apagar documento
        Call New DocumentosFormandoServices().DeleteDocumento(myDoc.Pk_DocumentoFormando, myDoc.TipoDocumento)

        '2.2.2 Se tem RDF, vamos meter valores 0 nele
        If myDocGeral.FK_RDF <> 0 AndAlso ApplicationHelper.GetFromApplication.TemInovarContabilidade Then
            sContab.MeteValoresA0(myDocGeral.FK_RDF, myDocGeral.DataDocGeral)
        End If
        '2. Mensagem para actualizar as DGs dos documentosFormando:
        WeakReferenceBus.Instance _
                        .Publish(Of Message.DocumentoFormandoApagado) _
                        (New Message.DocumentoFormandoApagado(SessionId))
        '3. Apaga documento da lista documentosFormandos
        myListaDocumentos.Remove(myDoc)
        ' The row is removed directly instead of calling PreencheDG, so the grid order stays as it
        ' was.
        DG.Rows.Remove(DG.CurrentRow)

    End Sub

    Private Sub btBanco_Click(sender As Object, e As EventArgs) Handles btBanco.Click
        Using a As New JFicheiroBanco
            a.PopulateForm()
            a.ShowDialog()
        End Using
    End Sub

    Private Sub btnDocTurmas_Click(sender As Object, e As EventArgs) Handles btnDocTurmas.Click
        Using a As New J_CriaDocumentoTurma
            ' The class-group dialog gets a callback to the AddNewDocumento overload that matches
            ' its delegate type.
            a.PopulateForm(AddressOf AddNewDocumento)
            a.ShowDialog()
        End Using
    End Sub

    Private Sub DG_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DG.CellDoubleClick
        If DG.CurrentRow Is Nothing Then Exit Sub

        Dim myDoc As DocumentosFormandosView = DG.CurrentRow.Tag
        Using a As New J_CriaDocumentoIndividual
            ' The edit dialog receives the existing key and type, and when it saves, its callback
            ' refreshes that document's entry through AddNewDocumento.
            a.PopulateToEdit(myDoc.Pk_DocumentoFormando, myDoc.TipoDocumento, AddressOf AddNewDocumento)
            a.ShowDialog()
        End Using
    End Sub
End Class
