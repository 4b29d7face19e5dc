Imports System.IO
Imports System.Text

Namespace MilaLia.Core.Excel

    ''' <summary>
    ''' Writes one worksheet, cell by cell, as an Excel .xls file (BIFF2 records: numbers as NUMBER,
    ''' booleans as BOOLERR, text and dates as LABEL in code page 1252). The caller owns and closes
    ''' the stream.
    ''' </summary>
    Public Class ExcelWriter

        Private ReadOnly _stream As Stream
        Private ReadOnly _writer As BinaryWriter
        Private Shared ReadOnly Ansi As Encoding = Encoding.GetEncoding(1252)

        Public Sub New(stream As Stream)
            _stream = stream
            _writer = New BinaryWriter(stream, Ansi)
        End Sub

        Public Sub BeginWrite()
            WriteRecord(&H9, New Byte() {0, 0, &H10, 0})      ' BOF: worksheet
            WriteRecord(&H42, BitConverter.GetBytes(CShort(1252)))  ' CODEPAGE
        End Sub

        Public Sub EndWrite()
            WriteRecord(&HA, New Byte() {})                  ' EOF
            _writer.Flush()
        End Sub

        ''' <summary>Writes a value at a zero-based row and column; Nothing and DBNull leave the cell empty.</summary>
        Public Sub WriteCell(row As Integer, col As Integer, value As Object)
            If value Is Nothing OrElse TypeOf value Is DBNull Then Return
            Select Case Type.GetTypeCode(value.GetType())
                Case TypeCode.Byte, TypeCode.SByte, TypeCode.Int16, TypeCode.UInt16, TypeCode.Int32, TypeCode.UInt32,
                     TypeCode.Int64, TypeCode.UInt64, TypeCode.Single, TypeCode.Double, TypeCode.Decimal
                    Dim data As New List(Of Byte)(CellHeader(row, col))
                    data.AddRange(BitConverter.GetBytes(Convert.ToDouble(value)))
                    WriteRecord(&H3, data.ToArray())         ' NUMBER
                Case TypeCode.Boolean
                    Dim data As New List(Of Byte)(CellHeader(row, col))
                    data.Add(If(CBool(value), CByte(1), CByte(0)))
                    data.Add(0)
                    WriteRecord(&H5, data.ToArray())         ' BOOLERR (a boolean)
                Case TypeCode.DateTime
                    Dim d As Date = CDate(value)
                    WriteLabel(row, col, d.ToString(If(d.TimeOfDay = TimeSpan.Zero, "dd-MM-yyyy", "dd-MM-yyyy HH:mm:ss"), Globalization.CultureInfo.InvariantCulture))
                Case Else
                    WriteLabel(row, col, value.ToString())
            End Select
        End Sub

        Private Sub WriteLabel(row As Integer, col As Integer, text As String)
            Dim bytes As Byte() = Ansi.GetBytes(text)
            Dim n As Integer = Math.Min(bytes.Length, 255)
            Dim data As New List(Of Byte)(CellHeader(row, col))
            data.Add(CByte(n))
            data.AddRange(bytes.Take(n))
            WriteRecord(&H4, data.ToArray())                 ' LABEL
        End Sub

        ''' <summary>Row, column and three bytes of default cell attributes.</summary>
        Private Shared Function CellHeader(row As Integer, col As Integer) As Byte()
            Return BitConverter.GetBytes(CUShort(row)).Concat(BitConverter.GetBytes(CUShort(col))).Concat(New Byte() {0, 0, 0}).ToArray()
        End Function

        Private Sub WriteRecord(id As Integer, data As Byte())
            _writer.Write(CUShort(id))
            _writer.Write(CUShort(data.Length))
            _writer.Write(data)
        End Sub

    End Class

End Namespace
