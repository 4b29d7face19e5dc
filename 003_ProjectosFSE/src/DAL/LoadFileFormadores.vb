' Updates existing Formador rows from the first sheet of a binary Excel workbook, matched by NIF,
' after skipping the header row. Each data row supplies the name, address, postal code parts and
' phones; no Formador is ever created.
Imports Excel
Imports System.IO
Imports MilaLia.Core.Extensions
Imports MilaLia.Core.Extensions.Data
Imports MilaLia.Core.Extensions.Strings


Namespace DAL
Public Class LoadFileFormadores

    ''' <summary>
    ''' The DataSet is built before Return leaves the Using blocks, so the table stays usable after
    ''' the reader and file stream are disposed.
    ''' </summary>
    Private Shared Function GetDataTable(ByVal filePath As String) As DataTable

        Using stream As FileStream = File.Open(filePath, FileMode.Open, FileAccess.Read)
            Using excelReader As IExcelDataReader = ExcelReaderFactory.CreateBinaryReader(stream)
                Return excelReader.AsDataSet.Tables(0)
            End Using
        End Using
    End Function
    Public Shared Sub ParseFile(ByVal path As String)
        Dim dt As DataTable = GetDataTable(path)
        Dim first As Boolean = True
        For Each r As DataRow In dt.Rows
            ' The first row is treated as the header and skipped.
            If first Then
                first = False
            Else
                Dim nome As String = r.Try("Column1", "")
                Dim nib As String = r.Try("Column2", "")
                Dim morada As String = r.Try("Column3", "")
                Dim cod4 As Integer = r.Try("Column4", 0)
                Dim cod3 As Integer = r.Try("Column5", 0)
                Dim tlm As String = r.Try("Column6", "")
                Dim tlf As String = r.Try("Column7", "")
                Dim nif As String = r.Try("Column8", "")
                ' Every Formador with the trimmed NIF receives the same values; a NIF with no
                ' match changes nothing.
                Dim ColForms As FormadorCollection = (New FormadorCollection()).Where(Formador.Columns.NIF, nif.Trim()).Load()
                For Each f As Formador In ColForms
                    f.Nome = nome
                    f.Morada = morada
                    ' cod4 4700 and cod3 123 give "4700-123"; cod3 0 gives "4700".
                    f.CodigoPostal = cod4 & If(cod3 <> 0, "-" & cod3, "")
                    ' The landline is preferred, and the mobile is used only when the landline
                    ' cell is empty.
                    f.Telefone = If(tlf = "", tlm, tlf)
                    f.Save()

                Next
            End If


        Next

    End Sub


End Class
End Namespace
