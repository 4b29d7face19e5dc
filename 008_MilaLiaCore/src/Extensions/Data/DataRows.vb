Imports System.Runtime.CompilerServices

Namespace MilaLia.Core.Extensions.Data

    Public Module DataRows

        ''' <summary>The value of the column, or Nothing when it is null or the row has no such column.</summary>
        <Extension()>
        Public Function [Try](row As DataRow, column As String) As Object
            If row Is Nothing OrElse Not row.Table.Columns.Contains(column) Then Return Nothing
            Dim v As Object = row(column)
            Return If(TypeOf v Is DBNull, Nothing, v)
        End Function

        <Extension()>
        Public Function [Try](Of T)(row As DataRow, column As String) As T
            Return row.Try(Of T)(column, Nothing)
        End Function

        ''' <summary>The value of the column converted to T, or the default when it is null, missing or not convertible.</summary>
        <Extension()>
        Public Function [Try](Of T)(row As DataRow, column As String, [default] As T) As T
            Try
                Return ConvertTo(row.Try(column), [default])
            Catch ex As InvalidCastException
                Return [default]
            Catch ex As FormatException
                Return [default]
            Catch ex As OverflowException
                Return [default]
            End Try
        End Function

    End Module

End Namespace
