' Imports expense documents from the first sheet of a legacy binary Excel file. GetDataTable reads
' the sheet into a table, and ParseFile walks it row by row. ParseFile skips the header row and
' maps sixteen positional columns onto a new document. It resolves the cost rubric and supplier,
' then saves each document against the given project and MEFF.
Imports System.IO
Imports Excel
Imports MilaLia.Core.Extensions.Data
Namespace DAL
Public Class LoadFileDocs

    Private Shared Function GetDataTable(filePath As String) As DataTable
        Using stream = File.Open(filePath, FileMode.Open, FileAccess.Read)

            Using reader As IExcelDataReader = ExcelReaderFactory.CreateBinaryReader(stream)
                ' Only the first worksheet is returned. Both the reader and the file stream are
                ' disposed on return.
                Return reader.AsDataSet().Tables(0)
            End Using

        End Using
    End Function

    Public Shared Sub ParseFile(path As String, meff As Integer, proj As Projecto)
        Dim dt = GetDataTable(path)
        Dim firstLine As Boolean = True
        For Each row As DataRow In dt.Rows
            ' The first row is treated as a header and never imported.
            If firstLine Then
                firstLine = False
                Continue For
            End If
            ' Columns are addressed by the generic names Column1 to Column16, so the file's column
            ' order matters. Each read falls back to "".
            Dim col1 = row.Try("Column1", "")
            Dim col2 = row.Try("Column2", "")
            Dim col3 = row.Try("Column3", "")
            Dim col4 = row.Try("Column4", "")
            Dim col5 = row.Try("Column5", "")
            Dim col6 = row.Try("Column6", "")
            Dim col7 = row.Try("Column7", "")
            Dim col8 = row.Try("Column8", "")
            Dim col9 = row.Try("Column9", "")
            Dim col10 = row.Try("Column10", "")
            Dim col11 = row.Try("Column11", "")
            Dim col12 = row.Try("Column12", "")
            Dim col13 = row.Try("Column13", "")
            Dim col14 = row.Try("Column14", "")
            Dim col15 = row.Try("Column15", "")
            Dim col16 = row.Try("Column16", "")

            Dim sDoc As New Documento

            ' The rubric code is the text before the first space in column 1. A two-character code
            ' with a dot loses the dot, so "1. Pessoal" becomes "1".
            Dim rub = Split(col1, " ")(0)
            If rub.Length = 2 And rub.Contains(".") Then rub = rub.Replace(".", "")
            Dim s As New RubricaEstruturaCustos(RubricaEstruturaCustos.Columns.Rubrica, rub)
            sDoc.Fk_SubRubrica = s.Pk_RubricaEstruturaCustos
            ' Labels must match exactly. An unmatched label leaves the expense or payment type
            ' unset.
            Select Case col4
                Case "AM - Amortização"
                    sDoc.TipoDocDespesa = 1
                Case "R - Recebido"
                    sDoc.TipoDocDespesa = 2
                Case "F - Factura"
                    sDoc.TipoDocDespesa = 3
                Case "FR - Factura Recebido"
                    sDoc.TipoDocDespesa = 4
                Case "VD - Venda a dinheiro"
                    sDoc.TipoDocDespesa = 5
                Case "O - Outro"
                    sDoc.TipoDocDespesa = 6
            End Select
            Select Case col7
                Case "AM - Amortização"
                    sDoc.TipoDocPagamento = 1
                Case "R - Recibo"
                    sDoc.TipoDocPagamento = 2
                Case "TB - Transferência Bancária"
                    sDoc.TipoDocPagamento = 3
                Case "FR - Factura Recibo"
                    sDoc.TipoDocPagamento = 4
                Case "VD - Venda a dinheiro"
                    sDoc.TipoDocPagamento = 5
                Case "O - Outro"
                    sDoc.TipoDocPagamento = 6
            End Select
            ' Any value other than exactly "N - Não", including an empty cell, marks the supplier
            ' as foreign.
            sDoc.FornecedorEEstrangeiro = If(col12 = "N - Não", 0, 1)
            ' Dates that do not parse leave the date fields unset and do not stop the import.
            If IsDate(col6) Then sDoc.DataDocDespesa = CDate(col6)
            If IsDate(col6) Then sDoc.DataDocGeral = CDate(col6)
            If IsDate(col9) Then sDoc.DataDocPagamento = CDate(col9)
            sDoc.NumeroContaContabGeral = col2
            sDoc.NumeroDocGeral = col3
            sDoc.NumeroDocDespesa = col5
            sDoc.NumeroDocPagamento = col8
            sDoc.DescricaoDespesa = col13
            sDoc.ValorDocumento = col14
            sDoc.ValorImputado = col15
            sDoc.TaxaImputacao = col16
            ' The supplier is looked up by the tax number in column 10. If none exists, one is
            ' created with the name from column 11.
            Dim fnc As New Fornecedor(Fornecedor.Columns.NIF, col10)
            If fnc.IsNew Then
                fnc.NIF = col10
                fnc.Designacao = col11
                fnc.Save()
            End If
            sDoc.Fk_Fornecedor = fnc.Pk_Fornecedor

            sDoc.Fk_MEFF = meff
            sDoc.Fk_Projecto = proj.Pk_Projecto
            ' Each row is saved on its own as soon as it is built.
            sDoc.Save()
        Next
    End Sub

End Class
End Namespace
