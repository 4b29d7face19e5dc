' Stands in for ExcelDataReader 2 (namespace Excel): ExcelReaderFactory.CreateBinaryReader and IExcelDataReader.AsDataSet,
' handing on to ExcelDataReader 3.
Imports System.IO

''' <summary>
''' A reader of a workbook whose sheets come back as the tables of a DataSet.
''' </summary>
Public Interface IExcelDataReader
    Inherits IDisposable

    Function AsDataSet() As DataSet
End Interface

Public Class ExcelReaderFactory

    ''' <summary>
    ''' A reader of a binary (.xls) workbook.
    ''' </summary>
    Public Shared Function CreateBinaryReader(fileStream As Stream) As IExcelDataReader
        Return New ExcelBinaryReader(Global.ExcelDataReader.ExcelReaderFactory.CreateBinaryReader(fileStream))
    End Function

End Class

Friend Class ExcelBinaryReader
    Implements IExcelDataReader

    Private ReadOnly _reader As Global.ExcelDataReader.IExcelDataReader

    Public Sub New(reader As Global.ExcelDataReader.IExcelDataReader)
        _reader = reader
    End Sub

    ''' <summary>
    ''' One table per sheet, named after it, with one row per sheet row. The columns are Column1, Column2, ... and
    ''' empty cells are DBNull.
    ''' </summary>
    Public Function AsDataSet() As DataSet Implements IExcelDataReader.AsDataSet
        Dim ds As New DataSet()
        Do
            Dim dt As New DataTable(_reader.Name)
            While _reader.Read()
                While dt.Columns.Count < _reader.FieldCount
                    dt.Columns.Add("Column" & (dt.Columns.Count + 1), GetType(Object))
                End While
                Dim values(dt.Columns.Count - 1) As Object
                For i As Integer = 0 To values.Length - 1
                    values(i) = If(i < _reader.FieldCount AndAlso _reader.GetValue(i) IsNot Nothing, _reader.GetValue(i), DBNull.Value)
                Next
                dt.Rows.Add(values)
            End While
            ds.Tables.Add(dt)
        Loop While _reader.NextResult()
        Return ds
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        _reader.Dispose()
    End Sub

End Class
