' Adds a row of filter text boxes to the grid's extended column header and hides the grid rows
' whose cells do not match what is typed. The constructor calls AddFiltros, which creates one box
' for each non-image column and keys it in dFilters by column index. Any text change in a box runs
' ManageVisibility, which checks every row against every box and then invokes the optional
' callback. SetFilter and ClearFiltros change the box texts from code, and ClearFiltros does all
' its clearing before a single pass.
Imports Gizmox.WebGUI.Forms
Imports MilaLia.Core.Extensions

Public Class DGFilterHandlerVM


    Private myDG As DataGridView
    ''' <summary>
    ''' Maps a column index to its filter box. It stays Nothing when AddFiltros exits early, and
    ''' SetFilter and ClearFiltros check for that.
    ''' </summary>
    Private dFilters As Dictionary(Of Integer, WatermarkTextBox)
    ''' <summary>
    ''' Optional callback invoked after each visibility pass.
    ''' </summary>
    Private myFitroApplied As Action

#Region "Construtores.  M_______"

    Public Sub New(DG As DataGridView, Optional fitroApplied As Action = Nothing)
        myFitroApplied = fitroApplied
        myDG = DG
        AddFiltros()

    End Sub
#End Region


#Region "Filtros. M_______"

    Private Sub AddFiltros()
        ' If the header already holds controls, nothing is built and no handlers are attached, so
        ' filtering stays off for this instance.
        If myDG.ExtendedColumnHeaders.HeaderControls.Count > 0 Then Exit Sub
        dFilters = New Dictionary(Of Integer, WatermarkTextBox)
        myDG.ExtendedColumnHeaders.ShowExtendedColumnHeader = True
        myDG.ExtendedColumnHeaders.Rows.Add(New ExtendedHeaderRowData(HeightMode.Auto, 25))
        myDG.ExtendedColumnHeaders.Rows(0).Height = 25

        For Each c As DataGridViewColumn In myDG.Columns
            If TypeOf c Is DataGridViewImageColumn Then 'Se a coluna for do tipo imagem, não deve apresentar caixa de texto no filtro
                Continue For
            End If
            Dim eh As New ExtendedHeaderUserControl
            eh.BorderStyle = BorderStyle.FixedSingle
            eh.BorderColor = Drawing.Color.FromArgb(227, 227, 227)
            eh.ColSpan = 1
            eh.ColIndex = c.Index
            Dim myTB As New WatermarkTextBox
            myTB.Anchor = AnchorStyles.Left Or AnchorStyles.Right Or AnchorStyles.Top
            myTB.Tag = c.Index.ToString
            myTB.Message = "<Filtrar>"
            myTB.Font = New Drawing.Font("Trebuchet MS", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            AddHandler myTB.TextChanged, New EventHandler(AddressOf txtFilter_TextChanged)
            eh.Controls.Add(myTB)
            ' The same index stored in Tag is the key here, and ManageVisibility uses it to pair
            ' each box with its column's cells.
            dFilters(c.Index) = myTB
            myDG.ExtendedColumnHeaders.HeaderControls.Add(eh)
        Next
    End Sub

    Private Sub txtFilter_TextChanged(ByVal sender As System.Object, ByVal e As EventArgs)
        ManageVisibility()
    End Sub

    ''' <summary>
    ''' Rows are AND-filtered: a row is hidden if any non-empty filter fails on a non-empty cell,
    ''' and a cell with no value never hides its row. Matching is case-insensitive and goes through
    ''' StringExt.StripAccents on both sides.
    ''' </summary>
    Private Sub ManageVisibility()
        Dim quote As String = ""
        quote = Chr(34).ToString
        For Each myRow As DataGridViewRow In myDG.Rows
            myRow.Visible = True

            'definicao da dicretriz que diz se tem que ser escondido:
            Dim bEsconder As Boolean = False
            For Each c As DataGridViewColumn In myDG.Columns
                If dFilters.ContainsKey(c.Index) Then
                    Dim sFilter As String = If(dFilters(c.Index).Text Is Nothing, "", dFilters(c.Index).Text)

                    If Not String.IsNullOrEmpty(sFilter) Then
                        Dim sFiltro As String = sFilter.Replace(quote, "")
                        ' Wrapping the filter in double quotes asks for an equal match instead of
                        ' a substring match. For example, a typed "sao" in quotes keeps a cell
                        ' "SÃO" but hides "São Paulo". Quotes are removed from the whole filter
                        ' before comparing.
                        Dim bExact As Boolean = sFilter.StartsWith(quote) AndAlso sFilter.EndsWith(quote)
                        Dim myValue = myRow.Cells(c.Index).Value?.ToString
                        If Not String.IsNullOrEmpty(myValue) Then
                            If bExact Then
                                If StringExt.StripAccents(myValue.ToLower) <> StringExt.StripAccents(sFiltro.ToLower) Then
                                    bEsconder = True
                                End If
                            Else
                                If Not StringExt.StripAccents(myValue.ToLower).Contains(StringExt.StripAccents(sFiltro.ToLower)) Then
                                    bEsconder = True
                                End If
                            End If
                        End If
                    End If
                End If
            Next

            If bEsconder Then
                myRow.Visible = False
            End If
        Next

        If myFitroApplied IsNot Nothing Then
            myFitroApplied.Invoke
        End If
    End Sub

    Public Sub SetFilter(colIndex As Integer, filter As String)
        If dFilters IsNot Nothing Then
            ' colIndex must belong to a column that received a box. Image columns have no key, so
            ' the lookup would throw. Setting Text raises TextChanged, which refilters the rows.
            dFilters(colIndex).Text = filter
        End If
    End Sub

    Public Sub ClearFiltros()
        If dFilters IsNot Nothing Then
            For Each d In dFilters
                ' Detaching the handler while clearing stops one filter pass per box. VB matches
                ' the new delegate to the attached one by target and method.
                RemoveHandler d.Value.TextChanged, New EventHandler(AddressOf txtFilter_TextChanged)
                d.Value.Text = ""
                AddHandler d.Value.TextChanged, New EventHandler(AddressOf txtFilter_TextChanged)
            Next

            ManageVisibility()
        End If
    End Sub
#End Region

End Class
