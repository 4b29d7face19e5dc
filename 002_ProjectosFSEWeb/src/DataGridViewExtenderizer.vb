' Adds one row of title labels to a grid's extended column header, where each label can span
' several columns. Each Header item describes one title. Extend turns each item into a header
' control through BuildTitle and does nothing if the header already has controls. BuildTitle
' either builds a styled label from Title and Tooltip or docks a caller-supplied Label as it is.
Imports Gizmox.WebGUI.Forms

Public Class DataGridViewExtenderizer

    Public Class Header

        Public Property Title As String

        Public Property StartIndex As Integer

        Public Property ColSpan As Integer

        Public Property IsLast As Boolean

        Public Property Tooltip As String

        Public Property Label As Label

    End Class

    Public Shared Sub Extend(dg As DataGridView, headers As List(Of Header))
        If dg.ExtendedColumnHeaders.HeaderControls.Count > 0 Then Exit Sub
        dg.ExtendedColumnHeaders.ShowExtendedColumnHeader = True
        dg.ExtendedColumnHeaders.Rows.Add(New ExtendedHeaderRowData(HeightMode.Auto, 100))
        ' The row is added with a height value of 100, and then the first header row is set to 25.
        dg.ExtendedColumnHeaders.Rows(0).Height = 25

        For Each title In headers
            dg.ExtendedColumnHeaders.HeaderControls.Add(BuildTitle(title))
        Next
    End Sub

    ''' <summary>
    ''' StartIndex and ColSpan set where the control sits. For example, StartIndex 2 with ColSpan 3
    ''' covers columns 2, 3 and 4.
    ''' </summary>
    Private Shared Function BuildTitle(config As Header) As ExtendedHeaderUserControl
        Dim myHC As New ExtendedHeaderUserControl
        Dim myTip As New ToolTip
        If config.Label Is Nothing Then
            Dim myLbl As New Label
            myLbl.Dock = DockStyle.Top
            myLbl.TextAlign = Drawing.ContentAlignment.MiddleCenter
            myLbl.Text = config.Title
            myLbl.BackColor = Drawing.Color.FromArgb(242, 242, 242)
            myLbl.BorderStyle = BorderStyle.None
            myLbl.Font = New Drawing.Font("Tahoma", 8.25F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            myTip.SetToolTip(myLbl, config.Tooltip)
            myHC.Controls.Add(myLbl)
        Else
            config.Label.Dock = DockStyle.Top
            myHC.Controls.Add(config.Label)
        End If

        myHC.BorderStyle = BorderStyle.FixedSingle
        myHC.BorderColor = Drawing.Color.FromArgb(227, 227, 227)
        myHC.ColSpan = config.ColSpan
        myHC.ColIndex = config.StartIndex
        Return myHC
    End Function

End Class
