' A form for filtering a list of expense documents by sub-rubric, document number, date and
' supplier, ticking some of them, and moving them to another MEFF. PopulateForm must be called
' first. It loads the lookups and the supplier dictionary, fills the filter combos, attaches their
' change handler and draws the grid. Each filter change rebuilds the filtered list from the full
' list and redraws the grid. The change button writes the chosen MEFF to each ticked document,
' closes the form and raises Done.
Imports MilaLia.Core.Extensions
Imports Gizmox.WebGUI.Forms
Imports ProjectosFSE.DAL

Public Class J_MoverDocMEFF

#Region "Events"
    Public Event Done()
#End Region

#Region "Private Fields"
    Private _ListaDocumentos As List(Of Documento)
    Private _ListaDocumentosFiltrados As List(Of Documento)
    Private rubricas As List(Of RubricaEstruturaCustos)
    Private fornecedores As List(Of Fornecedor)
    ''' <summary>
    ''' Both PreencheDocs and PreencheCmbs index this directly by Pk_Documento, so every document
    ''' passed to PopulateForm needs an entry or the lookup throws KeyNotFoundException.
    ''' </summary>
    Private dicFornecedor As Dictionary(Of Integer, Tuple(Of String, String, String, Integer)) 'Key= Pk_Documento ; Value= (nomeFornecedor, Cat, ...)
#End Region

    ''' <summary>
    ''' The combo handlers are attached only after PreencheCmbs binds the data sources, so binding
    ''' does not run the filter before the lists are ready.
    ''' </summary>
    Public Sub PopulateForm(ByVal lDoc As List(Of Documento))
        MilaLia.Core.Web.Style.Styler.ForceApply(Me)

        BuildDesign()

        _ListaDocumentos = lDoc
        ' The filtered list starts out as the whole list, so the first grid shows every document.
        _ListaDocumentosFiltrados = lDoc.Clone.ToList
        rubricas = New RubricaEstruturaCustosCollection().Load.GetList
        fornecedores = New FornecedorCollection().Load.GetList
        dicFornecedor = New DocumentosRDFService().GetListaFornecedorDosDocumentos(_ListaDocumentos.ToList, ApplicationHelper.GetFromApplication.NomeEscola)

        PreencheCmbs()
        AddHandler cmbDataDoc.SelectedValueChanged, AddressOf cmbSelectedValueChanged
        AddHandler cmbFornecedor.SelectedValueChanged, AddressOf cmbSelectedValueChanged
        AddHandler cmbSubRub.SelectedValueChanged, AddressOf cmbSelectedValueChanged
        AddHandler cmbNDoc.SelectedValueChanged, AddressOf cmbSelectedValueChanged

        PreencheDocs()

    End Sub
    ''' <summary>
    ''' Clears the grid and adds one row per filtered document, using the name from dicFornecedor
    ''' and the "Rubrica - Designacao" text from rubricas.
    ''' </summary>
    Private Sub PreencheDocs()
        DG.Clear()
        For Each doc As Documento In _ListaDocumentosFiltrados
            Dim idSubRub As Integer = doc.Fk_SubRubrica
            Dim idFornecedor As Integer = doc.Fk_Fornecedor

            Dim fornecedor As String
            Dim findo As String
            With dicFornecedor(doc.Pk_Documento)
                fornecedor = .Item1
                findo = .Item2
            End With
            Dim subRubrica As RubricaEstruturaCustos = rubricas.Find(Function(x) x.Pk_RubricaEstruturaCustos = idSubRub)
            Dim Rub As String = subRubrica.Rubrica & " - " & subRubrica.Designacao
            Dim DataDoc As String = ""
            If doc.DataDocDespesaHasValue Then
                DataDoc = doc.DataDocDespesa.ToShortDateString
            End If

            ' The final False leaves the tick column unchecked. Tag keeps the Documento so
            ' btAlterar_Click can get it back from the row.
            DG.Rows.Add(Rub, doc.NumeroDocGeral, DataDoc, fornecedor, doc.ValorImputado, doc.TaxaImputacao, False)
            DG.LastRow.Tag = doc
        Next

    End Sub

    ''' <summary>
    ''' Each combo gets a leading placeholder row whose key is 0 (or "" for the date).
    ''' cmbSelectedValueChanged treats that key as "no filter".
    ''' </summary>
    Private Sub PreencheCmbs()
        Dim dtRubrica As New DataTable
        dtRubrica.Columns.Add("Key", GetType(Int32))
        dtRubrica.Columns.Add("Value", GetType(String))

        Dim dtData As New DataTable
        dtData.Columns.Add("Key", GetType(String))
        dtData.Columns.Add("Value", GetType(String))

        ' These copies are made before any row is added, so they get the Int32 Key and String
        ' Value columns but no rows.
        Dim dtNDoc As DataTable = dtRubrica.Copy
        Dim dtFornecedor As DataTable = dtRubrica.Copy
        Dim dtMEFF As DataTable = dtRubrica.Copy

        dtRubrica.Rows.Add(0, "<Sub-Rubrica>")
        dtData.Rows.Add("", "<Data>")
        dtNDoc.Rows.Add(0, "<N.º Doc.>")
        dtFornecedor.Rows.Add(0, "<Fornecedor>")
        dtMEFF.Rows.Add(0, "<MEFF>")

        Dim aa = (From d In _ListaDocumentos Select d.Fk_SubRubrica).Distinct
        Dim bb = (From d In _ListaDocumentos Select d.Pk_Documento, d.NumeroDocGeral).Distinct
        ' Dates are keyed in the same To_ddmmyyyy_ZeroPadded form that the filter compares
        ' against, so a selected key matches the documents it came from.
        Dim dd = (From d In _ListaDocumentos Select d.DataDocDespesa.To_ddmmyyyy_ZeroPadded).Distinct
        ' Pairs each supplier with a document, so a supplier with two documents can produce two
        ' combo rows with the same key.
        Dim cc = (From d In _ListaDocumentos Select d.Fk_Fornecedor, d.Pk_Documento).Distinct

        ' MEFF choices come only from the project in SessionData.ProjectoActivo.
        For Each itemMeff As MEFF In New MEFFCollection().Where(MEFF.Columns.Fk_Projecto, SessionData.ProjectoActivo.Pk_Projecto).Load
            dtMEFF.Rows.Add(itemMeff.Pk_MEFF, itemMeff.Designacao)
        Next

        For Each elem In aa
            Dim row As RubricaEstruturaCustos = rubricas.Find(Function(x) x.Pk_RubricaEstruturaCustos = elem)
            Dim dr As String = row.Rubrica & " - " & row.Designacao
            dtRubrica.Rows.Add(elem, dr)
        Next

        For Each elem In bb
            dtNDoc.Rows.Add(elem.Pk_Documento, elem.NumeroDocGeral)
        Next

        For Each elem In dd
            ' Formatted values that IsDate rejects are left out of the date combo.
            If IsDate(elem) Then
                dtData.Rows.Add(elem, elem)
            End If
        Next

        For Each elem In cc
            Dim row = dicFornecedor(elem.Pk_Documento)
            Dim nomeFornecedor = row.Item1
            Dim cat = row.Item2
            dtFornecedor.Rows.Add(elem.Fk_Fornecedor, nomeFornecedor & " (" & cat & ")")
        Next

        cmbSubRub.DataSource = dtRubrica
        cmbSubRub.DisplayMember = "Value"
        cmbSubRub.ValueMember = "Key"

        cmbNDoc.DataSource = dtNDoc
        cmbNDoc.DisplayMember = "Value"
        cmbNDoc.ValueMember = "Key"

        cmbDataDoc.DataSource = dtData
        cmbDataDoc.DisplayMember = "Value"
        cmbDataDoc.ValueMember = "Key"

        cmbFornecedor.DataSource = dtFornecedor
        cmbFornecedor.DisplayMember = "Value"
        cmbFornecedor.ValueMember = "Key"

        cmbMEFFInicial.DataSource = dtMEFF
        cmbMEFFInicial.DisplayMember = "Value"
        cmbMEFFInicial.ValueMember = "Key"
    End Sub
    ''' <summary>
    ''' Filters combine. For example, supplier 5 with sub-rubric 12 keeps only documents that match
    ''' both. Any combo still on its placeholder is skipped.
    ''' </summary>
    Private Sub cmbSelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        _ListaDocumentosFiltrados = _ListaDocumentos.Clone.ToList
        If cmbDataDoc.SelectedValue <> "" Then
            _ListaDocumentosFiltrados.RemoveAll(Function(x) x.DataDocDespesa.To_ddmmyyyy_ZeroPadded <> cmbDataDoc.SelectedValue)
        End If
        If cmbFornecedor.SelectedValue <> 0 Then
            _ListaDocumentosFiltrados.RemoveAll(Function(x) x.Fk_Fornecedor <> cmbFornecedor.SelectedValue)
        End If
        If cmbNDoc.SelectedValue <> 0 Then
            _ListaDocumentosFiltrados.RemoveAll(Function(x) x.Pk_Documento <> cmbNDoc.SelectedValue)
        End If
        If cmbSubRub.SelectedValue <> 0 Then
            _ListaDocumentosFiltrados.RemoveAll(Function(x) x.Fk_SubRubrica <> cmbSubRub.SelectedValue)
        End If
        PreencheDocs()
    End Sub

    Private Sub btAlterar_Click(sender As Object, e As EventArgs) Handles btAlterar.Click
        ' Key 0 is the "<MEFF>" placeholder, so no target MEFF has been chosen.
        If cmbMEFFInicial.SelectedValue = 0 Then
            MyMsg.W("MEFF inválido.")
            Return
        End If

        For Each row As DataGridViewRow In DG.Rows
            ' The double negation goes ahead only when the tick cell is true.
            If Not (Not row.Cells(dgtCkb.Name).Value) Then
                Dim doc As Documento = row.Tag
                ' Updates the Documento held in the row tag, then saves the change through a new
                ' Documento built from the same key.
                doc.Fk_MEFF = cmbMEFFInicial.SelectedValue
                Dim aDoc As New Documento(doc.Pk_Documento)
                aDoc.Fk_MEFF = cmbMEFFInicial.SelectedValue
                aDoc.Save()
            End If
        Next
        ' Done is raised only after the form has been closed and disposed.
        Me.Close()
        Me.Dispose()
        RaiseEvent Done()
    End Sub

    ''' <summary>
    ''' Lines the filter combos up above the grid columns. Each width matches its column, and each
    ''' Left adds the widths of the columns before it, in the order sub-rubric, number, date,
    ''' supplier.
    ''' </summary>
    Private Sub BuildDesign()
        cmbDataDoc.Width = dgtData.Width
        cmbFornecedor.Width = dgtFornecedor.Width
        cmbNDoc.Width = dgtNDoc.Width
        cmbSubRub.Width = dgtSubRubrica.Width

        cmbSubRub.Left = DG.Left
        cmbNDoc.Left = DG.Left + cmbSubRub.Width
        cmbDataDoc.Left = DG.Left + cmbSubRub.Width + dgtNDoc.Width
        cmbFornecedor.Left = DG.Left + cmbSubRub.Width + dgtNDoc.Width + dgtData.Width
    End Sub

    ''' <summary>
    ''' Copies the master checkbox state into the tick cell of every grid row, including rows the
    ''' filters left visible.
    ''' </summary>
    Private Sub CheckBox1_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox1.CheckedChanged
        For Each row As DataGridViewRow In DG.Rows
            row.Cells(dgtCkb.Name).Value = CheckBox1.Checked
        Next
    End Sub
End Class
