' Stands in for ManageExcel's Utils.FillExcel: writes rows of values into a copy of an .xlsx template, through ClosedXML.
Imports System.IO
Imports ClosedXML.Excel

Public Class Utils

    ''' <summary>
    ''' Writes each list as a row of the template's first sheet, from column 1, starting on the row below the last
    ''' used one (the template's header rows stay). Returns the filled workbook.
    ''' </summary>
    Public Shared Function FillExcel(rows As List(Of List(Of Object)), template As Stream) As Byte()
        Using wb As New XLWorkbook(template)
            Dim ws = wb.Worksheet(1)
            Dim lastRow = ws.LastRowUsed()
            Dim rowNumber As Integer = If(lastRow Is Nothing, 1, lastRow.RowNumber() + 1)
            For Each values In rows
                For col As Integer = 0 To values.Count - 1
                    Dim cell = ws.Cell(rowNumber, col + 1)
                    If TypeOf values(col) Is String Then
                        cell.SetValue(CStr(values(col))).SetDataType(XLDataType.Text)
                    Else
                        cell.Value = values(col)
                    End If
                Next
                rowNumber += 1
            Next
            Using ms As New MemoryStream()
                wb.SaveAs(ms)
                Return ms.ToArray()
            End Using
        End Using
    End Function

End Class
