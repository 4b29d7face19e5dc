' Reads meal data straight from the SIGE SQL database through the SubSonicProviderSige connection.
' One method checks that the connection works, and the other lists served-meal days for given
' students in a date range.
Imports InovarDal

Imports SubSonic

Namespace DAL
Public Class SIGEService

    Public Function ValidaConnStrSchoolSQL() As Boolean
        Dim dsResult As DataSet

        ' Success means only that the query ran without throwing, because the returned rows are
        ' not examined.
        Try
            Dim strSQL As String
            strSQL = "SELECT * "
            strSQL += "FROM INFORMATION_SCHEMA.TABLES "
            strSQL += "WHERE (TABLE_TYPE = 'BASE TABLE') AND (TABLE_NAME = 'Refeicao') "
            strSQL += "ORDER BY TABLE_TYPE"

            dsResult = GetDataSet(DataService.GetInstance("SubSonicProviderSige").DefaultConnectionString, strSQL)

        Catch ex As Exception
            Return False

        End Try

        Return True
    End Function
    Public Function DaDiasDeRefeicaoSIGE(dataInicio As Date, dataFim As Date, lista As List(Of Integer), senhasMarcadas As Boolean) As List(Of DatasRefeicaoView)
        Dim dt As DataTable

        Dim strSQL As String

        strSQL = "SELECT Alunos.AlunoId, Refeicao.Dia, Refeicao.Preco "
        strSQL += "FROM Refeicao INNER JOIN "
        strSQL += "Alunos ON Refeicao.Uid = Alunos.UId "
        ' Dates are inserted as text from their default conversion and parsed by CONVERT style 105
        ' (dd-mm-yyyy), so the two formats must agree. BETWEEN includes both ends.
        strSQL += "WHERE (Alunos.AlunoId IN " & BuildIN(lista, "") & ") AND (Refeicao.Dia BETWEEN CONVERT(datetime, '" & dataInicio & "', 105) AND CONVERT(datetime, '" & dataFim & "', 105)) AND "
        strSQL += "(NOT (Refeicao.Servida IS NULL)) "
        If senhasMarcadas Then
            strSQL += "AND (Refeicao.Servida <> 0) "
        End If
        strSQL += "ORDER BY Refeicao.Dia"

        dt = GetDataSet(DataService.GetInstance("SubSonicProviderSige").DefaultConnectionString, strSQL).Tables(0)
        Dim listDatas As New List(Of DatasRefeicaoView)
        For Each r As DataRow In dt.Rows
            ' Columns are read by position, matching the SELECT order: student id, day, price.
            listDatas.Add(New DatasRefeicaoView(r(0), r(1), CDouble(CStr(r(2)))))

        Next
        Return listDatas

    End Function


End Class
End Namespace
