' Stand-in for the school-management suite's accounting library (ContabilidadeDAL): the
' connection to its database, the "Contabilidade" connection string of the settings.
Imports System.Configuration
Imports System.Data.Common

Namespace ContabilidadeDAL

    Friend Module Bd

        Friend Const NomeLigacao As String = "Contabilidade"

        Friend Function Abre() As DbConnection
            Dim cs As ConnectionStringSettings = ConfigurationManager.ConnectionStrings(NomeLigacao)
            If cs Is Nothing Then Throw New ConfigurationErrorsException("A ligação " & NomeLigacao & " não está definida.")
            Dim fabrica = DbProviderFactories.GetFactory(If(String.IsNullOrEmpty(cs.ProviderName), "SqlServer.SQLite", cs.ProviderName))
            Dim cn = fabrica.CreateConnection()
            cn.ConnectionString = cs.ConnectionString
            cn.Open()
            Return cn
        End Function

        ''' <summary>
        ''' Values are passed as @p0, @p1, ... in the order given.
        ''' </summary>
        Friend Function Comando(cn As DbConnection, tr As DbTransaction, sql As String, valores As Object()) As DbCommand
            Dim cmd = cn.CreateCommand()
            cmd.Transaction = tr
            cmd.CommandText = sql
            For i As Integer = 0 To valores.Length - 1
                Dim p = cmd.CreateParameter()
                p.ParameterName = "@p" & i
                p.Value = If(valores(i), DBNull.Value)
                cmd.Parameters.Add(p)
            Next
            Return cmd
        End Function

        Friend Function Q(cn As DbConnection, tr As DbTransaction, sql As String, ParamArray valores As Object()) As DataTable
            Using cmd = Comando(cn, tr, sql, valores)
                Using r = cmd.ExecuteReader()
                    Dim dt As New DataTable
                    For i As Integer = 0 To r.FieldCount - 1
                        dt.Columns.Add(r.GetName(i), GetType(Object))
                    Next
                    Dim linha(r.FieldCount - 1) As Object
                    While r.Read()
                        r.GetValues(linha)
                        dt.Rows.Add(linha)
                    End While
                    Return dt
                End Using
            End Using
        End Function

        Friend Function Q(sql As String, ParamArray valores As Object()) As DataTable
            Using cn = Abre()
                Return Q(cn, Nothing, sql, valores)
            End Using
        End Function

        Friend Function X(cn As DbConnection, tr As DbTransaction, sql As String, ParamArray valores As Object()) As Integer
            Using cmd = Comando(cn, tr, sql, valores)
                Return cmd.ExecuteNonQuery()
            End Using
        End Function

        Friend Function X(sql As String, ParamArray valores As Object()) As Integer
            Using cn = Abre()
                Return X(cn, Nothing, sql, valores)
            End Using
        End Function

        Friend Function Valor(Of T)(r As DataRow, coluna As String, Optional omissao As T = Nothing) As T
            If Not r.Table.Columns.Contains(coluna) OrElse r.IsNull(coluna) Then Return omissao
            Dim v = r(coluna)
            If GetType(T) = GetType(Date) AndAlso TypeOf v Is String Then Return CType(CObj(Date.Parse(CStr(v), Globalization.CultureInfo.InvariantCulture)), T)
            If GetType(T) = GetType(Boolean) Then Return CType(CObj(Convert.ToInt64(v) <> 0), T)
            Return CType(Convert.ChangeType(v, GetType(T), Globalization.CultureInfo.InvariantCulture), T)
        End Function

    End Module

End Namespace
