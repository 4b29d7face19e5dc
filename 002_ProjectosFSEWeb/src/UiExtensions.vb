' Extension methods for Gizmox web form controls and ADO.NET tables. Combo boxes, grid combo
' columns and cells, and checked list boxes are bound by setting DisplayMember and ValueMember
' before DataSource, usually against two-column Key/Value tables built in place. Other helpers
' copy or filter DataTables, reorder grid rows and list items, size combo drop-downs from their
' bound text, write a table to a temporary Excel file, and dispose control trees after stripping
' tab handlers through reflection. Each drop-down sizing path ends with a cap of 1000 and never
' sets a drop-down narrower than the box.
Imports System.IO
Imports System.Drawing
Imports System.Runtime.CompilerServices
Imports Gizmox.WebGUI.Forms
Imports MilaLia.Core.Extensions
Imports MilaLia.Core.Extensions.Data
Imports MilaLia.Core.Extensions.Collections
Imports System.Linq.Expressions
Imports System.Reflection

Public Module UiExtensions

    ''' <summary>
    ''' The old source is removed first, so the member names change while nothing is bound, and the
    ''' members are set before the new source so binding uses them from the start. The defaults
    ''' match the Key/Value columns built by SetStructure and the FillWith helpers.
    ''' </summary>
    <Extension()>
    Public Sub SetDataSource(cmb As ComboBox, source As Object, Optional value As String = "Key", Optional display As String = "Value")
        cmb.DataSource = Nothing
        cmb.DisplayMember = display
        cmb.ValueMember = value
        cmb.DataSource = source
    End Sub



    ''' <summary>
    ''' Same member-then-source order as the ComboBox overload, but the previous source is not
    ''' cleared first.
    ''' </summary>
    <Extension()>
    Public Sub SetDataSource(cmb As Gizmox.WebGUI.Forms.DataGridViewComboBoxColumn, source As Object, Optional value As String = "Key", Optional display As String = "Value")
        cmb.DisplayMember = display
        cmb.ValueMember = value
        cmb.DataSource = source
    End Sub


    <Extension()>
    Public Sub SetDataSource(cmb As Gizmox.WebGUI.Forms.DataGridViewComboBoxCell, source As Object, Optional value As String = "Key", Optional display As String = "Value")
        cmb.DisplayMember = display
        cmb.ValueMember = value
        cmb.DataSource = source
    End Sub

    ''' <summary>
    ''' The parameter is ByRef but never reassigned, so the caller's variable still refers to the
    ''' same list box.
    ''' </summary>
    <Extension()>
    Public Sub SetDataSource(ByRef chklst As CheckedListBox, source As Object, Optional value As String = "Key", Optional display As String = "Value")
        chklst.DisplayMember = display
        chklst.ValueMember = value
        chklst.DataSource = source
    End Sub

    'SEJA INTELIGENTE E NUNCA UTILIZE ESTE MÉTODO, USE OBJETOS OU DICIONÁRIOS
    <Extension()>
    Public Sub SetStructure(dt As DataTable)
        ' Shorthand for an Integer Key column and a String Value column.
        SetStructure(Of Integer, String)(dt)
    End Sub

    ''' <summary>
    ''' Adds the Key and Value columns that the SetDataSource defaults expect; adding a column name
    ''' the table already has throws.
    ''' </summary>
    <Extension()>
    Public Sub SetStructure(Of TKey, TValue)(dt As DataTable)
        dt.Columns.Add("Key", GetType(TKey))
        dt.Columns.Add("Value", GetType(TValue))
        dt.AcceptChanges()
    End Sub

    ''' <summary>
    ''' Copies only column names and types, not keys, constraints or expressions, then imports each
    ''' row matched by the DataTable.Select filter expression.
    ''' </summary>
    <Extension()>
    Public Function SelectToDT(datatable As DataTable, selection As String) As DataTable
        Dim newDt As New DataTable
        For Each Col As DataColumn In datatable.Columns
            newDt.Columns.Add(Col.ColumnName, Col.DataType)
        Next
        newDt.AcceptChanges()

        'NOTE: if the table contains a lot of rows, the select will be SLOW

        'get the datarows matching the selection
        Dim rows() As DataRow = datatable.Select(selection)

        'clone and add them to the result
        For j As Integer = 0 To rows.Length - 1
            ' ImportRow copies values and the source row state, so the AcceptChanges that follows
            ' marks every copied row Unchanged.
            newDt.ImportRow(rows(j))
        Next
        newDt.AcceptChanges()

        'return the selected rows
        Return newDt
    End Function

    ''' <summary>
    ''' StrConv capitalises every word, then words shorter than three letters and the connectives
    ''' Dos, Aos, Das and Uma are lowered. Example: "CENTRO DE FORMAÇÃO DAS ARTES" becomes "Centro
    ''' de Formação das Artes". Splitting on single spaces keeps inner runs of spaces, since empty
    ''' pieces are rejoined, and Trim removes only the ends.
    ''' </summary>
    <Extension()>
    Public Function ToProperCase(text As String) As String
        Dim newStr As String = ""
        For Each w As String In StrConv(text, VbStrConv.ProperCase).Split(New Char() {" "c}) ' Converte para Pascal Case 
            If Len(w) < 3 Then w = w.ToLower()
            If w = "Dos" Then w = w.ToLower()
            If w = "Aos" Then w = w.ToLower()
            If w = "Das" Then w = w.ToLower()
            If w = "Uma" Then w = w.ToLower()
            newStr &= w & " "
        Next
        Return Trim(newStr)
    End Function

    ''' <summary>
    ''' Copies the sequence eagerly into a new list, so later changes to the source do not show in
    ''' the result.
    ''' </summary>
    <Extension()>
    Public Function ToList(Of T)(var As IEnumerable(Of T)) As List(Of T)
        Dim retorno As New List(Of T)
        For Each i As T In var
            retorno.Add(i)
        Next
        Return retorno
    End Function

    ''' <summary>
    ''' EndEdit commits any pending cell edit and ClearSelection drops the selection before all rows
    ''' are removed.
    ''' </summary>
    <Extension()>
    Public Sub Clear(grid As DataGridView)
        grid.Update()
        grid.EndEdit()
        grid.ClearSelection()
        grid.Rows.Clear()
        grid.Update()
    End Sub

    ''' <summary>
    ''' On an empty grid the index is -1 and the row lookup throws.
    ''' </summary>
    <Extension()>
    Public Function LastRow(grid As DataGridView) As DataGridViewRow
        Return grid.Rows(grid.Rows.Count - 1)
    End Function

    ''' <summary>
    ''' CurrentCell is cleared so no current cell points into the row while it is detached. Destino
    ''' indexes the rows after removal: moving row 0 to 2 in A,B,C,D gives B,C,A,D.
    ''' </summary>
    <Extension()>
    Public Sub MoveRow(DGV As DataGridView, Origem As Integer, Destino As Integer)
        DGV.CurrentCell = Nothing
        Dim row = DGV.Rows.Item(Origem)
        DGV.Rows.RemoveAt(Origem)
        DGV.Rows.Insert(Destino, row)
    End Sub

    ''' <summary>
    ''' Makes column 1 of the moved row current, so the grid needs at least two columns; CurrentRow
    ''' is then that row.
    ''' </summary>
    <Extension()>
    Public Sub MoveRowAndSelect(DGV As DataGridView, Origem As Integer, Destino As Integer)
        MoveRow(DGV, Origem, Destino)
        DGV.CurrentCell = DGV.Rows(Destino).Cells(1)
        DGV.CurrentRow.Selected = True

    End Sub

    ''' <summary>
    ''' Same index rule as MoveRow: Destino counts positions after the item has been removed.
    ''' </summary>
    <Extension()>
    Public Sub MoveItem(LV As ListView, Origem As Integer, Destino As Integer)
        Dim item As ListViewItem = LV.Items.Item(Origem)
        LV.Items.RemoveAt(Origem)
        LV.Items.Insert(Destino, item)
    End Sub

    <Extension()>
    Public Sub MoveItemAndSelect(LV As ListView, Origem As Integer, Destino As Integer)
        MoveItem(LV, Origem, Destino)
        LV.Items(Destino).Selected = True
    End Sub

    ''' <summary>
    ''' Shallow copy: a new list holding the same element references.
    ''' </summary>
    <Extension()>
    Public Function Clone(Of T)(list As List(Of T)) As List(Of T)
        Return New List(Of T)(list.ToArray())
    End Function

    ''' <summary>
    ''' Binds a fixed table with string keys M and F; unlike SetDataSource, the current source is
    ''' not cleared first.
    ''' </summary>
    <Extension()>
    Public Sub FillWithGenero(combo As ComboBox)
        Dim dt As New DataTable
        dt.Columns.Add("Key", GetType(String))
        dt.Columns.Add("Value", GetType(String))
        dt.Rows.Add("M", "Masculino")
        dt.Rows.Add("F", "Feminino")
        combo.DisplayMember = "Value"
        combo.ValueMember = "Key"
        combo.DataSource = dt
    End Sub

    ''' <summary>
    ''' The argument order differs from SetDataSource: display column, then value column, then the
    ''' table.
    ''' </summary>
    <Extension()>
    Public Sub FillWith(combo As ComboBox, listColumn As String, valueColumn As String, data As DataTable)
        combo.DisplayMember = listColumn
        combo.ValueMember = valueColumn
        combo.DataSource = data
    End Sub

    ''' <summary>
    ''' Integer keys 1 to 6; the rows are accepted before binding, so the bound table reports no
    ''' pending changes.
    ''' </summary>
    <Extension()>
    Public Sub FillWithTipoDocumentoDespesa(combo As ComboBox)
        Dim dt As New DataTable
        dt.Columns.Add("Key", GetType(Integer))
        dt.Columns.Add("Value", GetType(String))
        dt.Rows.Add(1, "AM - Amortização")
        dt.Rows.Add(2, "R - Recebido")
        dt.Rows.Add(3, "F - Factura")
        dt.Rows.Add(4, "FR - Factura Recibo")
        dt.Rows.Add(5, "VD - Venda a dinheiro")
        dt.Rows.Add(6, "O - Outro")
        dt.AcceptChanges()
        combo.DisplayMember = "Value"
        combo.ValueMember = "Key"
        combo.DataSource = dt

    End Sub

    ''' <summary>
    ''' Same list as the ComboBox overload, bound to a grid column so its cells share one table.
    ''' </summary>
    <Extension()>
    Public Sub FillWithTipoDocumentoDespesa(combo As Gizmox.WebGUI.Forms.DataGridViewComboBoxColumn)
        Dim dt As New DataTable
        dt.Columns.Add("Key", GetType(Integer))
        dt.Columns.Add("Value", GetType(String))
        dt.Rows.Add(1, "AM - Amortização")
        dt.Rows.Add(2, "R - Recebido")
        dt.Rows.Add(3, "F - Factura")
        dt.Rows.Add(4, "FR - Factura Recibo")
        dt.Rows.Add(5, "VD - Venda a dinheiro")
        dt.Rows.Add(6, "O - Outro")
        dt.AcceptChanges()
        combo.DisplayMember = "Value"
        combo.ValueMember = "Key"
        combo.DataSource = dt

    End Sub


    ''' <summary>
    ''' Keys 1, 4, 5 and 6 carry the same labels as the expense list, but keys 2 and 3 carry
    ''' different labels, so a stored key 2 or 3 reads differently in each list.
    ''' </summary>
    <Extension()>
    Public Sub FillWithTipoDocumentoPagamento(combo As ComboBox)
        Dim dt As New DataTable
        dt.Columns.Add("Key", GetType(Integer))
        dt.Columns.Add("Value", GetType(String))
        dt.Rows.Add(1, "AM - Amortização")
        dt.Rows.Add(2, "R - Recibo")
        dt.Rows.Add(3, "TB - Transferência Bancária")
        dt.Rows.Add(4, "FR - Factura Recibo")
        dt.Rows.Add(5, "VD - Venda a dinheiro")
        dt.Rows.Add(6, "O - Outro")

        combo.DisplayMember = "Value"
        combo.ValueMember = "Key"
        combo.DataSource = dt

    End Sub

    ''' <summary>
    ''' Grid-column form of the payment list, with the same keys and labels.
    ''' </summary>
    <Extension()>
    Public Sub FillWithTipoDocumentoPagamento(combo As Gizmox.WebGUI.Forms.DataGridViewComboBoxColumn)
        Dim dt As New DataTable
        dt.Columns.Add("Key", GetType(Integer))
        dt.Columns.Add("Value", GetType(String))
        dt.Rows.Add(1, "AM - Amortização")
        dt.Rows.Add(2, "R - Recibo")
        dt.Rows.Add(3, "TB - Transferência Bancária")
        dt.Rows.Add(4, "FR - Factura Recibo")
        dt.Rows.Add(5, "VD - Venda a dinheiro")
        dt.Rows.Add(6, "O - Outro")

        combo.DisplayMember = "Value"
        combo.ValueMember = "Key"
        combo.DataSource = dt

    End Sub

    ''' <summary>
    ''' Integer keys 1 and 2 for the national and foreign entries.
    ''' </summary>
    <Extension()>
    Public Sub FillWithTipoFormador(combo As ComboBox)
        Dim dt As New DataTable
        dt.Columns.Add("Key", GetType(Integer))
        dt.Columns.Add("Value", GetType(String))
        dt.Rows.Add(1, "N - Nacional")
        dt.Rows.Add(2, "E - Estrangeiro")

        combo.DisplayMember = "Value"
        combo.ValueMember = "Key"
        combo.DataSource = dt

    End Sub


    ''' <summary>
    ''' Boolean keys, so SelectedValue yields True or False rather than a number.
    ''' </summary>
    <Extension()>
    Public Sub FillWithYesNo(combo As ComboBox)
        Dim dt As New DataTable
        dt.Columns.Add("Key", GetType(Boolean))
        dt.Columns.Add("Value", GetType(String))
        dt.Rows.Add(True, "Sim")
        dt.Rows.Add(False, "Não")

        combo.DisplayMember = "Value"
        combo.ValueMember = "Key"
        combo.DataSource = dt

    End Sub

    ''' <summary>
    ''' The tuples follow the dictionary's enumeration order.
    ''' </summary>
    <Extension()>
    Public Function ToTuple(Of TKey, TValue)(dict As Dictionary(Of TKey, TValue)) As List(Of Tuple(Of TKey, TValue))
        Dim retorno As New List(Of Tuple(Of TKey, TValue))
        For Each tp In dict
            retorno.Add(Tuple.Create(Of TKey, TValue)(tp.Key, tp.Value))
        Next
        Return retorno
    End Function

    ''' <summary>
    ''' The table is written to memory first and then to a fresh temporary file. The write length is
    ''' the stream's Position, not the buffer length, because GetBuffer exposes the whole internal
    ''' array. Any exception returns an empty string instead of a path, and the caller is left with
    ''' the temporary file.
    ''' </summary>
    <Extension()>
    Public Function ExportToExcel(dt As DataTable) As String
        Try
            Dim tempFN = My.Computer.FileSystem.GetTempFileName()
            Using mstream As New MemoryStream()
                dt.ToExcelStream(mstream)
                Using fs = New FileStream(tempFN, FileMode.Create)
                    fs.Write(mstream.GetBuffer, 0, CInt(mstream.Position))
                    fs.Flush()
                End Using
            End Using
            Return tempFN
        Catch
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' Repeated header texts get a counter suffix: three columns headed Name become Name, Name_2
    ''' and Name_3. With hiddenColumnsToo False, only visible columns are copied.
    ''' </summary>
    <Extension()>
    Public Function ToDataTableByHeaderText(dgv As DataGridView, Optional hiddenColumnsToo As Boolean = True) As DataTable
        'Create the destination datatable
        Dim dt As New DataTable
        Dim headerTextsCount As New Dictionary(Of String, Integer)
        Dim key As String

        'Get the columns
        For Each dgvc As DataGridViewColumn In dgv.Columns
            If hiddenColumnsToo OrElse dgvc.Visible Then
                key = dgvc.HeaderText
                If headerTextsCount.ContainsKey(key) Then
                    headerTextsCount(key) += 1
                Else
                    headerTextsCount(key) = 1
                End If
                If headerTextsCount(key) > 1 Then
                    key &= "_" & headerTextsCount(key)
                End If
                ' A column with no ValueType becomes a String column.
                dt.Columns.Add(key, If(dgvc.ValueType, GetType(String)))
            End If
        Next
        dt.AcceptChanges()

        'Get the rows
        For Each dgvr As DataGridViewRow In dgv.Rows

            'Create the dr array
            Dim rs As New List(Of Object)

            'Get the cell values
            For Each dgvc As DataGridViewCell In dgvr.Cells

                'Find the cell's column
                Dim dgvcolumn As DataGridViewColumn = dgv.Columns(dgvc.ColumnIndex)

                'Add/Select the column
                If hiddenColumnsToo OrElse dgvcolumn.Visible Then
                    ' This uses the same visibility test as the column pass, so each row has as
                    ' many values as the table has columns, in column order.
                    rs.Add(dgvc.Value)
                End If
            Next

            'Add the row
            dt.Rows.Add(rs.ToArray)
        Next
        dt.AcceptChanges()

        'Returns the datatable
        Return dt
    End Function

    ''' <summary>
    ''' Estimates the width at 6 pixels per character: the longest trimmed display text, with the
    ''' scan stopping once it reaches 170 characters, times 6, capped at 1000. Example: a
    ''' 40-character longest text gives 240, so a 200-wide box gets 240 and a 300-wide box keeps
    ''' 300. Any source other than a DataTable or DataView leaves the width unchanged.
    ''' </summary>
    <Extension()>
    Public Sub TrySetAutoDropDownWidth(cmb As ComboBox)
        Dim tmcmb As DataTable
        tmcmb = TryCast(cmb.DataSource, DataTable)
        If tmcmb Is Nothing Then
            Dim dv As DataView = TryCast(cmb.DataSource, DataView)
            If Not dv Is Nothing Then
                tmcmb = dv.ToTable
            End If
        End If
        If tmcmb Is Nothing Then Exit Sub
        Dim txt As String
        Dim tmDropWidth As Integer = 0
        For Each row As DataRow In tmcmb.Rows
            ' DisplayMember must name a column of the bound table, or the row lookup throws.
            txt = row.Item(cmb.DisplayMember).ToString.Trim
            If txt.Length > tmDropWidth Then tmDropWidth = txt.Length
            If tmDropWidth >= 170 Then Exit For
        Next
        tmDropWidth = tmDropWidth * 6
        If tmDropWidth > 1000 Then tmDropWidth = 1000

        If tmDropWidth <= cmb.Width Then
            cmb.DropDownWidth = cmb.Width
        Else
            cmb.DropDownWidth = tmDropWidth
        End If
    End Sub

    ''' <summary>
    ''' Accepts a DataTable, or a DataView copied with ToTable; any other source leaves the width
    ''' unchanged.
    ''' </summary>
    <Extension()>
    Public Sub TrySetAutoDropDownWidthAccurate(cmb As ComboBox, Optional extraWidth As Integer = 0)
        'DataTable
        Dim tmcmb As DataTable
        tmcmb = TryCast(cmb.DataSource, DataTable)

        'Dataview?
        If tmcmb Is Nothing Then
            Dim dv As DataView = TryCast(cmb.DataSource, DataView)
            If dv IsNot Nothing Then
                tmcmb = dv.ToTable
            End If
        End If

        'Set auto-drop-down-width
        If tmcmb IsNot Nothing Then
            TrySetAutoDropDownWidthAccurateCommon(cmb, tmcmb, extraWidth)
        End If
    End Sub

    ''' <summary>
    ''' ATENÇÃO: Não pode ser usado o Gizmox.Forms.Controls.ComboBox
    ''' </summary>
    <Extension()>
    Public Sub TrySetAutoDropDownWidthAccurate(Of T)(cmb As ComboBox, Optional extraWidth As Integer = 0)
        ' A source that is not an IEnumerable(Of T) falls back to the DataTable/DataView overload,
        ' with the same extraWidth.
        Dim items As IEnumerable(Of T) = TryCast(cmb.DataSource, IEnumerable(Of T))
        If items Is Nothing Then
            TrySetAutoDropDownWidthAccurate(cmb, extraWidth)
            Exit Sub
        End If
        'Check for an IEnumerable<T> to apply formatting
        TrySetAutoDropDownWidthAccurateCommon(cmb, items.ToDataTable(), extraWidth)
    End Sub

    ''' <summary>
    ''' ATENÇÃO: Não pode ser usado o Gizmox.Forms.Controls.ComboBox
    ''' </summary>
    <Extension()>
    Private Sub TrySetAutoDropDownWidthAccurateCommon(cmb As ComboBox, dt As DataTable, Optional extraWidth As Integer = 0)
        ' Measures each trimmed display text in pixels with the combo's font and stops once one
        ' exceeds 1000, because the cap makes wider text irrelevant. It then adds extraWidth, plus
        ' 20 when the rows outnumber MaxDropDownItems and the list scrolls. Example: widest text
        ' 180, extraWidth 10, 15 rows with MaxDropDownItems 8 gives 210, which is kept for a
        ' 150-wide box; a 250-wide box keeps 250.
        Dim maxWidth As Integer = 0
        For Each row As DataRow In dt.Rows
            Dim textWidth As Size = System.Windows.Forms.TextRenderer.MeasureText(row.Item(cmb.DisplayMember).ToString.Trim, cmb.Font)
            If textWidth.Width > maxWidth Then
                maxWidth = textWidth.Width
                'max = max > 100 da grelha -> não vale a pena continuar
                If maxWidth > 1000 Then
                    Exit For
                End If
            End If
        Next
        maxWidth += extraWidth

        If dt.Rows.Count > cmb.MaxDropDownItems Then
            maxWidth += 20
        End If

        If maxWidth > 1000 Then maxWidth = 1000
        If maxWidth <= cmb.Width Then
            cmb.DropDownWidth = cmb.Width
        Else
            cmb.DropDownWidth = maxWidth
        End If
    End Sub

    ''' <summary>
    ''' Works on a snapshot list because disposing a child can change the Controls collection. A tab
    ''' control loses its SelectedIndexChanged handlers before SelectedIndex is set to -1, so
    ''' deselecting runs none of them. Grandchildren are disposed before their parent. An error in
    ''' one child's unregister or dispose step is ignored and the loop goes on; any other error ends
    ''' the pass silently.
    ''' </summary>
    <Extension()>
    Public Sub DisposeChildrenOwn(control As Control)
        Try
            Dim contlist As List(Of Control) = control.Controls.Cast(Of Control).Select(Function(c) c).ToList
            For Each c As Control In contlist
                Dim tab As TabControl = TryCast(c, TabControl)
                If tab IsNot Nothing Then
                    RemoveSelectedIndexChangedEventHandlers(tab)
                    tab.SelectedIndex = -1
                End If
                If c.HasChildren Then c.DisposeChildrenOwn
                Try
                    c.UnregisterClientAction()
                    c.Dispose()
                    c = Nothing
                Catch
                End Try
            Next
            control.Controls.Clear()
            control.Update()
        Catch
        End Try
    End Sub

    <Extension()>
    Public Sub RemoveSelectedIndexChangedEventHandlers(tab As TabControl)
        RemoveEventHandlers(tab, "SelectedIndexChanged")
    End Sub

    ''' <summary>
    ''' Reflection looks for a method named get_&lt;event&gt;Handler (case-insensitive, any
    ''' visibility, instance or static) that returns the combined delegate. Each delegate in its
    ''' invocation list is then removed through the event's remove accessor. Nothing happens when
    ''' obj is Nothing, when the method or event is not found, or when the returned delegate is not
    ''' a plain EventHandler.
    ''' </summary>
    <Extension()>
    Public Sub RemoveEventHandlers(obj As Object, eventName As String)
        If obj Is Nothing Then Exit Sub
        Dim GetEventHandler = String.Format("get_{0}Handler", eventName)
        Dim flags = BindingFlags.IgnoreCase Or BindingFlags.Instance _
            Or BindingFlags.Static Or BindingFlags.NonPublic Or BindingFlags.Public
        Dim typ = obj.[GetType]()
        Dim mi As MethodInfo = typ.GetMethod(GetEventHandler, flags)
        If mi IsNot Nothing Then
            Dim eh As EventHandler = TryCast(mi.Invoke(obj, New Object() {}), EventHandler)
            If eh IsNot Nothing Then
                Dim eis As [Delegate]() = eh.GetInvocationList()
                If eis IsNot Nothing Then
                    Dim ei As EventInfo = typ.GetEvent(eventName, flags)
                    If ei IsNot Nothing Then
                        For Each del As [Delegate] In eis
                            ei.RemoveEventHandler(obj, del)
                        Next
                    End If
                End If
            End If
        End If


    End Sub


End Module
