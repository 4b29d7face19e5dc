Imports System.Runtime.CompilerServices
Imports System.Web
Imports Gizmox.WebGUI.Forms
Imports WF = System.Windows.Forms

Namespace MilaLia.Core.Web.Extensions.UI

    Public Module DataGrids

        ''' <summary>True when a cell (double) click handler has nothing to do: a header cell, or no row.</summary>
        <Extension()>
        Public Function SkipCellClick(dg As WF.DataGridView, e As WF.DataGridViewCellEventArgs) As Boolean
            Return e Is Nothing OrElse e.RowIndex < 0 OrElse e.ColumnIndex < 0 OrElse e.RowIndex >= dg.Rows.Count
        End Function

        ''' <summary>The Tag of each row, as T.</summary>
        <Extension()>
        Public Function GetTags(Of T)(rows As WF.DataGridViewRowCollection) As List(Of T)
            Return rows.Cast(Of WF.DataGridViewRow)().Select(Function(r) CType(r.Tag, T)).ToList()
        End Function

    End Module

    Public Module General

        ''' <summary>Disposes every child control (their own children first) and empties the collection.</summary>
        <Extension()>
        Public Sub DisposeChildren(c As Control)
            For Each child As Control In c.Controls.ToList()
                If child.HasChildren Then child.DisposeChildren()
                child.Dispose()
            Next
            c.Controls.Clear()
        End Sub

        ''' <summary>
        ''' The address of the user's machine: the first X-Forwarded-For entry, else the request's
        ''' host address, else the loopback address (the program runs on the user's machine).
        ''' </summary>
        Public Function GetCallerIP(c As Control) As String
            Dim request As HttpRequest = Nothing
            Try
                If HttpContext.Current IsNot Nothing Then request = HttpContext.Current.Request
            Catch ex As HttpException
            End Try
            Dim ip As String = Nothing
            If request IsNot Nothing Then
                Dim forwarded As String = request.Headers("X-Forwarded-For")
                If Not String.IsNullOrEmpty(forwarded) Then ip = forwarded.Split(","c)(0).Trim()
                If String.IsNullOrEmpty(ip) Then ip = request.UserHostAddress
            End If
            Return If(String.IsNullOrEmpty(ip), Net.IPAddress.Loopback.ToString(), ip)
        End Function

    End Module

    Public Module ComboBoxes

        ''' <summary>True while the selected value is not a T (during binding, or nothing selected).</summary>
        <Extension()>
        Public Function SkipSelectedValueChanged(Of T)(cmb As WF.ComboBox) As Boolean
            Return cmb.SelectedIndex < 0 OrElse Not TypeOf cmb.SelectedValue Is T
        End Function

    End Module

End Namespace
