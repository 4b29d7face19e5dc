' Stands in for the school-management suite's data-access module (InovarDal): GetDataSet and BuildIN
' over the connection strings of its databases, opened through DbProviderFactories.
Imports System.Configuration
Imports System.Data.Common

Namespace InovarDal
    Public Module DataAccess

        ''' <summary>Runs the SQL on the database of the connection string and returns its rows.</summary>
        Public Function GetDataSet(ByVal connectionString As String, ByVal sql As String) As DataSet
            Return Consulta(connectionString, sql)
        End Function

        ''' <summary>
        ''' "(1,2,3)" for an IN clause; with a separator such as "'" each value is wrapped in it. An
        ''' empty list gives "(NULL)", which matches no row.
        ''' </summary>
        Public Function BuildIN(ByVal lista As IEnumerable, ByVal separador As String) As String
            Dim valores As New List(Of String)
            For Each v In lista
                valores.Add(separador & CStr(v).Replace("'", "''") & separador)
            Next
            If valores.Count = 0 Then Return "(NULL)"
            Return "(" & String.Join(",", valores) & ")"
        End Function

        ''' <summary>The number in the text, read with "," or "." as the decimal mark; 0 when there is none.</summary>
        Public Function CDouble(ByVal valor As Object) As Double
            If valor Is Nothing OrElse TypeOf valor Is DBNull Then Return 0
            Dim d As Double
            If Double.TryParse(CStr(valor).Trim().Replace(",", "."), Globalization.NumberStyles.Any, Globalization.CultureInfo.InvariantCulture, d) Then Return d
            Return 0
        End Function

        ''' <summary>Runs the SQL with its values as parameters @p0, @p1, ...</summary>
        Friend Function Consulta(ByVal connectionString As String, ByVal sql As String, ByVal ParamArray valores As Object()) As DataSet
            Dim factory As DbProviderFactory = DbProviderFactories.GetFactory(ProviderDe(connectionString))
            Using cn As DbConnection = factory.CreateConnection()
                cn.ConnectionString = connectionString
                cn.Open()
                Using cmd As DbCommand = cn.CreateCommand()
                    cmd.CommandText = sql
                    For i As Integer = 0 To valores.Length - 1
                        Dim p As DbParameter = cmd.CreateParameter()
                        p.ParameterName = "@p" & i
                        p.Value = If(valores(i), DBNull.Value)
                        cmd.Parameters.Add(p)
                    Next
                    Dim ds As New DataSet()
                    Dim dt As DataTable = ds.Tables.Add()
                    Using rd As DbDataReader = cmd.ExecuteReader()
                        ' Columns as the reader gives them (a repeated name gets a number, as a data
                        ' adapter does), without the key constraints a join's rows would break.
                        For i As Integer = 0 To rd.FieldCount - 1
                            Dim nome As String = rd.GetName(i), n As Integer = 1
                            While dt.Columns.Contains(nome)
                                nome = rd.GetName(i) & n
                                n += 1
                            End While
                            dt.Columns.Add(nome, rd.GetFieldType(i))
                        Next
                        Dim valoresLinha(rd.FieldCount - 1) As Object
                        While rd.Read()
                            rd.GetValues(valoresLinha)
                            dt.Rows.Add(valoresLinha)
                        End While
                    End Using
                    Return ds
                End Using
            End Using
        End Function

        Friend Function Tabela(ByVal connectionString As String, ByVal sql As String, ByVal ParamArray valores As Object()) As DataTable
            Return Consulta(connectionString, sql, valores).Tables(0)
        End Function

        ''' <summary>The providerName of the settings' connection string with this text, else the SQLite stand-in's.</summary>
        Private Function ProviderDe(ByVal connectionString As String) As String
            For Each cs As ConnectionStringSettings In ConfigurationManager.ConnectionStrings
                If cs.ConnectionString = connectionString AndAlso Not String.IsNullOrEmpty(cs.ProviderName) Then Return cs.ProviderName
            Next
            Return "SqlServer.SQLite"
        End Function

    End Module
End Namespace
