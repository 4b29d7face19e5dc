' Stands in for SpreadsheetLight's SLDocument: opens a workbook from a stream, sets cells of its first sheet and saves
' it to a stream, through ClosedXML.
Imports System.IO
Imports ClosedXML.Excel

Public Class SLDocument
    Implements IDisposable

    Private ReadOnly _workbook As XLWorkbook

    Public Sub New(stream As Stream)
        _workbook = New XLWorkbook(stream)
    End Sub

    ''' <summary>
    ''' Sets the cell at rowIndex, columnIndex (both from 1) of the first sheet. Text stays text; numbers, dates and
    ''' booleans keep their type.
    ''' </summary>
    Public Function SetCellValue(rowIndex As Integer, columnIndex As Integer, data As Object) As Boolean
        Dim cell = _workbook.Worksheet(1).Cell(rowIndex, columnIndex)
        If TypeOf data Is String Then
            cell.SetValue(CStr(data)).SetDataType(XLDataType.Text)
        Else
            cell.Value = data
        End If
        Return True
    End Function

    Public Sub SaveAs(stream As Stream)
        _workbook.SaveAs(stream)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        _workbook.Dispose()
    End Sub

End Class
