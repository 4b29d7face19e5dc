' Lets the user pick an RDF document for a project and hands it back through a callback.
' PopulateForm must run first: it styles the form, stores the project and callback, and fills the
' year combo. A search by year, with an optional RDF number, loads FSEService results into the
' grid. The supplier ID and NIF are replaced by staff or student data when those keys are set.
' Double-clicking a row builds a DocumentosRDFView, saves the supplier, closes and disposes the
' form, and passes the view to the callback.
Imports MilaLia.Core
Imports MilaLia.Core.Extensions
Imports ContabilidadeDAL.DAL
Imports ContabilidadeDAL.DALDTOs
Imports MilaLia.Core.Web
Imports Gizmox.WebGUI.Forms
Imports ProjectosFSE.Dto


Public Class J_EscolheDocRDF

#Region "Variáveis"

  Private WebGestContEsc As New ProjectosFSE.DAL.DocumentosRDFService()
  Private sContab As New ContabilidadeDAL.DAL.FSEService()
  Private ProjectoActivo As ProjectosFSE.DAL.Projecto
  ''' <summary>
  ''' False while PreencheComboAnos rebinds cmbAno, True once the binding has finished.
  ''' </summary>
  Private jaPreencheuComboAnos As Boolean
  ''' <summary>
  ''' Set in PopulateForm and invoked by the grid double-click handler with the chosen document.
  ''' </summary>
  Private myPickedAction As Action(Of DocumentosRDFView)

#End Region

  Public Sub PopulateForm(Projecto As ProjectosFSE.DAL.Projecto, pickedAction As Action(Of DocumentosRDFView))
    MilaLia.Core.Web.Style.Styler.ForceApply(Me)
    myPickedAction = pickedAction
    ProjectoActivo = Projecto
    PreencheComboAnos()
  End Sub

  ''' <summary>
  ''' The years come only from the economic-year configuration. When TemInovarContabilidade is off,
  ''' the combo is bound to an empty table.
  ''' </summary>
  Private Sub PreencheComboAnos()
    Dim myAnosList As New List(Of Integer)

    If ApplicationHelper.GetFromApplication.TemInovarContabilidade Then
      Dim aeService As ContabilidadeDAL.DAL.AnoEconomicoConfService = New ContabilidadeDAL.DAL.AnoEconomicoConfService
      ' Only the dictionary values are kept as years; the keys are discarded.
      Dim myAnos As Dictionary(Of Integer, Integer) = aeService.GetAnosEconomicos(1)
      For Each myAno As KeyValuePair(Of Integer, Integer) In myAnos
        myAnosList.Add(myAno.Value)
      Next

    End If

    ' Cria table
    Dim dt As New DataTable
    dt.Columns.Add("Key", GetType(Integer))
    dt.Columns.Add("Value", GetType(String))
    dt.AcceptChanges()

    ' Preenche
    For Each myA As Integer In myAnosList
      ' The same year goes into both Key and Value. Because of this, btPesquisa can read the year
      ' from the item text.
      dt.Rows.Add(New Object() {myA, myA})
    Next

    'Bind
    jaPreencheuComboAnos = False
    cmbAno.DataSource = dt
    cmbAno.ValueMember = "Key"
    cmbAno.DisplayMember = "Value"
    ' Starts with no year selected, so btPesquisa's check makes the user choose one explicitly.
    cmbAno.SelectedIndex = -1

    jaPreencheuComboAnos = True
  End Sub

  Private Sub PreencheDG(lista As List(Of DTOEncargo))
    Me.Cursor = Cursors.WaitCursor

    DGDocRegFacturas.Clear

    ' With the accounting flag off, the grid is left cleared and empty even when the list has
    ' items.
    If ApplicationHelper.GetFromApplication.TemInovarContabilidade Then
      For Each item In lista
        ' One supplier lookup per document; it supplies the type, NIB and default NIF.
        Dim myFornecedor As DTOFornecedor = New FornecedorService().GetDadosFornecedor(item.FK_Fornecedor)

        Dim myNif As String = myFornecedor.NIF_Fornecedor
        Dim myFornecedorId As Integer = item.FK_Fornecedor

        If item.FK_PessoalFornecedor <> 0 Then
          Dim Pessoal As New InovarDal.DALPESSOAL.Pessoal(item.FK_PessoalFornecedor)
          myFornecedorId = item.FK_PessoalFornecedor
          myNif = Pessoal.Cf
        End If

        ' This check runs after the staff check, so when both keys are nonzero the student's ID
        ' and NIF win.
        If item.FK_AlunoFornecedor <> 0 Then
          Dim Aluno As New InovarDal.DALIDENT.IdentAluno(item.FK_AlunoFornecedor)
          myFornecedorId = item.FK_AlunoFornecedor
          myNif = Aluno.NFiscal
        End If

        ' Values are added by position and must follow the grid's column order. The third value,
        ' Numero_RDF, is the cell that txtNDoc searches. A payment date that is not a valid date
        ' becomes an empty string.
        DGDocRegFacturas.Rows.Add(
          item.Data_RDF, item.Nome_Fornecedor, item.Numero_RDF, item.Valor_TotalComIva, myFornecedor.Tipo_Fornecedor, item.PK_Encargo, myFornecedorId, 0, If(IsDate(item.Data_Pagamento), CDate(item.Data_Pagamento), ""), item.Data_Fatura, item.Numero_Fatura, myNif, myFornecedor.NIB_Fornecedor, item.Classificacao_Economica, item.Forma_Pagamento)
      Next
    End If

    Me.Cursor = Cursors.Default
  End Sub


#Region "Eventos"

  Private Sub txtNDoc_EnterKeyDown(objSender As Object, objArgs As KeyEventArgs) Handles txtNDoc.EnterKeyDown

    If Not IsNumeric(Trim(txtNDoc.Text)) Then
      MyMsg.W("O numero do documento tem que ser um numero inteiro!")
      Exit Sub
    End If

    For Each mDGR As DataGridViewRow In DGDocRegFacturas.Rows
      ' Compares column index 2 with the raw typed text. Every matching row is passed to
      ' MoveRowAndSelect with target 0, not just the first one.
      If mDGR.Cells(2).Value = txtNDoc.Text Then
        DGDocRegFacturas.MoveRowAndSelect(mDGR.Index, 0)
      End If
    Next
  End Sub

  Private Sub DGDocRegFacturas_CellDoubleClick(ByVal sender As Object, ByVal e As Gizmox.WebGUI.Forms.DataGridViewCellEventArgs) Handles DGDocRegFacturas.CellDoubleClick
    Dim DataRecepcao As String = ""
    Dim myDtPagamento As String = ""
    Dim DataFactura As String = ""
    Dim myTipoFornecedor As String = ""
    Dim myNumDocumento As String = ""
    Dim myNumContribuinte As String = ""
    Dim myNIBB As String = ""
    Dim myClassificacaoEconomica As String = ""
    Dim myFormaPagamento As Integer = 0

    ' Rejects header clicks (RowIndex -1) and an empty grid. Past this point every value is read
    ' from CurrentRow, not from e.RowIndex.
    If DGDocRegFacturas.Rows.Count = 0 OrElse e.RowIndex < 0 Then Exit Sub
    Dim myIDValue As Object = DGDocRegFacturas.CurrentRow.Cells("dgtID").Value

    If DGDocRegFacturas.CurrentRow.Cells("Data").Value Is DBNull.Value Then
      ' "  -  -" is the placeholder for a missing or unparsable date. The payment and invoice
      ' dates use it too.
      DataRecepcao = "  -  -"
    Else
      DataRecepcao = If(IsDate(DGDocRegFacturas.CurrentRow.Cells("Data").Value), CDate(DGDocRegFacturas.CurrentRow.Cells("Data").Value).To_ddmmyyyy_ZeroPadded, "  -  -")
    End If

    Dim myNumDoc As Object = DGDocRegFacturas.CurrentRow.Cells("NumeroDocumento").Value
    Dim myFornecedorID As Object = DGDocRegFacturas.CurrentRow.Cells("ID_Fornecedor").Value
    Dim myFornecedorNome As Object = DGDocRegFacturas.CurrentRow.Cells("Nome").Value

    Dim myProcessoID As Integer = 0
    Dim myProcesso As Object = DGDocRegFacturas.CurrentRow.Cells("Processo").Value
    If myProcesso IsNot DBNull.Value Then
      myProcessoID = myProcesso
    End If

    Dim myValorDoc As Object = DGDocRegFacturas.CurrentRow.Cells("ValorDoc").Value

    If DGDocRegFacturas.CurrentRow.Cells("Data_Pagamento").Value Is DBNull.Value Then
      myDtPagamento = "  -  -"
    Else
      myDtPagamento = If(IsDate(DGDocRegFacturas.CurrentRow.Cells("Data_Pagamento").Value), CDate(DGDocRegFacturas.CurrentRow.Cells("Data_Pagamento").Value).To_ddmmyyyy_ZeroPadded, "  -  -")
    End If

    If DGDocRegFacturas.CurrentRow.Cells("Data_Factura").Value Is DBNull.Value Then
      DataFactura = "  -  -"
    Else
      DataFactura = If(IsDate(DGDocRegFacturas.CurrentRow.Cells("Data_Factura").Value), CDate(DGDocRegFacturas.CurrentRow.Cells("Data_Factura").Value).To_ddmmyyyy_ZeroPadded, "  -  -")
    End If

    ' Only "A" and "P" pass through after trimming. Any other value, blank included, is sent as
    ' "C".
    Select Case Trim(DGDocRegFacturas.CurrentRow.Cells("Tipo").Value)
      Case "A"
        myTipoFornecedor = "A"
      Case "P"
        myTipoFornecedor = "P"
      Case Else
        myTipoFornecedor = "C"
    End Select

    If DGDocRegFacturas.CurrentRow.Cells("NumeroFactura").Value Is DBNull.Value Then
      myNumDocumento = ""
    Else
      myNumDocumento = DGDocRegFacturas.CurrentRow.Cells("NumeroFactura").Value
    End If

    If DGDocRegFacturas.CurrentRow.Cells("Ncontribuinte").Value Is DBNull.Value Then
      myNumContribuinte = ""
    Else
      myNumContribuinte = DGDocRegFacturas.CurrentRow.Cells("Ncontribuinte").Value
    End If

    If DGDocRegFacturas.CurrentRow.Cells("NIBB").Value Is DBNull.Value Then
      myNIBB = ""
    Else
      myNIBB = DGDocRegFacturas.CurrentRow.Cells("NIBB").Value
    End If

    If DGDocRegFacturas.CurrentRow.Cells("ClassificacaoEconomica").Value Is DBNull.Value Then
      myClassificacaoEconomica = ""
    Else
      myClassificacaoEconomica = DGDocRegFacturas.CurrentRow.Cells("ClassificacaoEconomica").Value
    End If

    ' The column is looked up through the designer column's Name, not a literal string.
    If DGDocRegFacturas.CurrentRow.Cells(dgtFormaPagamento.Name).Value Is DBNull.Value Then
      myFormaPagamento = 0
    Else
      ' The cell goes through CStr and then Utils.CDouble before CInt, so a text cell such as "2"
      ' becomes 2.
      myFormaPagamento = CInt(Utils.CDouble(CStr(DGDocRegFacturas.CurrentRow.Cells(dgtFormaPagamento.Name).Value)))
    End If

    Dim myDoc As New ProjectosFSE.Dto.DocumentosRDFView(CInt(myIDValue), CInt(myNumDoc), CInt(myFornecedorID), CStr(myFornecedorNome), CInt(myProcessoID), CDbl(myValorDoc), DataRecepcao, myDtPagamento, myNumDocumento, myTipoFornecedor, myNumContribuinte, myNIBB, myClassificacaoEconomica, DataFactura, myFormaPagamento)

    ' Update ONE
    Dim myWebGestContab = New ProjectosFSE.DAL.DocumentosRDFService()
    ' Saves the supplier name and NIF under the ID taken from the row, which may be a staff or
    ' student ID, before the form closes.
    myWebGestContab.SaveFornecedor(CStr(myFornecedorNome), CInt(myFornecedorID), myNumContribuinte)

    ' The form is closed and disposed before the callback runs. myDoc is already built, so the
    ' callback does not read any controls from this form.
    Me.Close()
    Me.Dispose()

    ' Chama a acção
    myPickedAction.Invoke(myDoc)
  End Sub


  Private Sub cmbAno_SelectedValueChanged(sender As Object, e As EventArgs) Handles cmbAno.SelectedValueChanged


  End Sub


  Private Sub btPesquisa_Click(sender As Object, e As EventArgs) Handles btPesquisa.Click

    ' A year is required. The combo starts at index -1, so this triggers until the user picks one.
    If cmbAno.SelectedValue Is Nothing Then
      MyMsg.W("Tem que selecionar um ano.")
      Return
    End If

    If Not IsNumeric(Trim(txtNDoc.Text)) Then
      ' A non-numeric number does not stop the search. The user is asked, and ProcuraTodos is
      ' passed as the callback that loads the whole year.
      MyMsg.YN("Não introduziu um numero RDF, deseja procurar em todos os documentos do ano?", AddressOf ProcuraTodos)
      Return
    End If

    ' The year is parsed from the item's display text, which equals its key.
    Dim myDocs As List(Of DTOEncargo) = sContab.GetDocumentosRDF(CInt(cmbAno.GetItemText(cmbAno.SelectedItem)), CInt(txtNDoc.Text))

    ' An empty result leaves the previous grid contents in place.
    If myDocs.Count = 0 Then
      MyMsg.W("Não foram encontrados documentos para o Ano/Numero indicados.")
      Return
    End If

    PreencheDG(myDocs)


  End Sub

#End Region

  Private Sub ProcuraTodos()
    ' No number filter is applied, so every RDF document of the selected year is loaded.
    Dim myDocs As List(Of DTOEncargo) = sContab.GetDocumentosRDF(CInt(cmbAno.GetItemText(cmbAno.SelectedItem)))
    PreencheDG(myDocs)
  End Sub

End Class
