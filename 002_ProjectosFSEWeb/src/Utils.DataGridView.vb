Imports Gizmox.WebGUI.Forms

Partial Public Module Utils

    ''' <summary>
    ''' The grid row a cell event of a DataGridView refers to.
    ''' </summary>
    Public Function GetDGViewRow(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) As DataGridViewRow
        Return CType(sender, DataGridView).Rows(e.RowIndex)
    End Function

End Module
