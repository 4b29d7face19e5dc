Imports System.Configuration
Imports System.Data.Common
Imports System.Data.SqlClient
Imports MilaLia.Core.Shared

Namespace MilaLia.Core

    ''' <summary>
    ''' Runs SQL against the databases named by BdItem/AppItem values, by their numbers, or by a
    ''' connection string. A value is mapped to a connection-string name by the appSetting
    ''' "BdItem.&lt;Name&gt;" (or "AppItem.&lt;Name&gt;"). Connections are opened through
    ''' DbProviderFactories with the providerName of the connection string.
    ''' </summary>
    Public Module SQL

        ''' <summary>
        ''' A zero-length array that callers can pass for p when a statement has no parameters.
        ''' NewCommand's loop then adds nothing, just as when the ParamArray is left empty.
        ''' </summary>
        Public ReadOnly EmptyParam As SqlParameter() = New SqlParameter() {}

        ''' <summary>
        ''' ProviderFor falls back to this invariant name. DbProviderFactories.GetFactory throws if
        ''' no factory is registered under it, so Open fails before any connection is made.
        ''' </summary>
        Private Const DefaultProvider As String = "SqlServer.SQLite"

#Region "Connection strings"

        ''' <summary>
        ''' The value's name picks the appSetting. For example, BdItem.ProjectosFSE reads the
        ''' setting "BdItem.ProjectosFSE", whose value is the name of a connection string.
        ''' </summary>
        Public Function GetConnectionString(db As BdItem) As String
            Return ConnectionStringFor("BdItem." & db.ToString())
        End Function

        Private Function ConnectionStringOf(app As AppItem) As String
            Return ConnectionStringFor("AppItem." & app.ToString())
        End Function

        ''' <summary>
        ''' Enum.GetName gives Nothing for a number that is not a declared BdItem member. That case
        ''' is rejected here, before any configuration is read.
        ''' </summary>
        Private Function ConnectionStringOf(db As Integer) As String
            Dim name As String = [Enum].GetName(GetType(BdItem), db)
            If name Is Nothing Then Throw New ArgumentOutOfRangeException(NameOf(db), db, "No BdItem has this number.")
            Return ConnectionStringFor("BdItem." & name)
        End Function

        ''' <summary>
        ''' The lookup has two steps: the appSetting gives a connection-string name, and that name
        ''' gives the entry. A missing setting or an unknown name throws, so no caller ever receives
        ''' Nothing.
        ''' </summary>
        Private Function ConnectionStringFor(key As String) As String
            Dim name As String = ConfigurationManager.AppSettings(key)
            If String.IsNullOrEmpty(name) Then Throw New ConfigurationErrorsException("The setting " & key & " names no connection string.")
            Dim cs As ConnectionStringSettings = FindByName(name)
            If cs Is Nothing Then Throw New ConfigurationErrorsException("The connection string " & name & " (setting " & key & ") is not in the settings.")
            Return cs.ConnectionString
        End Function

        Private Function FindByName(name As String) As ConnectionStringSettings
            ' The loop walks every entry so that names match ignoring case; the first match wins.
            For Each cs As ConnectionStringSettings In ConfigurationManager.ConnectionStrings
                If String.Equals(cs.Name, name, StringComparison.OrdinalIgnoreCase) Then Return cs
            Next
            Return Nothing
        End Function

        ''' <summary>The providerName of the first connection string equal to this one, else the SQLite stand-in.</summary>
        Private Function ProviderFor(connectionString As String) As String
            ' The match is on the whole connection string text, exact and case-sensitive, so a
            ' string passed straight to Q or X can still find its providerName. An unmatched
            ' string, or one whose entry has an empty providerName, gets DefaultProvider.
            For Each cs As ConnectionStringSettings In ConfigurationManager.ConnectionStrings
                If cs.ConnectionString = connectionString AndAlso Not String.IsNullOrEmpty(cs.ProviderName) Then Return cs.ProviderName
            Next
            Return DefaultProvider
        End Function

#End Region

#Region "Q"

        ''' <summary>Queries the FSE database.</summary>
        Public Function Q(sql As String) As DataTable
            ' Q(sql) has no parameters, so the BdItem overload receives an empty ParamArray.
            Return Q(BdItem.ProjectosFSE, sql)
        End Function

        ''' <summary>
        ''' Each keyed overload only resolves a connection string and passes on to the string
        ''' overload. Opening, command building and reading are therefore the same for every key
        ''' kind.
        ''' </summary>
        Public Function Q(db As BdItem, sql As String, ParamArray p As SqlParameter()) As DataTable
            Return Q(GetConnectionString(db), sql, p)
        End Function

        Public Function Q(app As AppItem, sql As String, ParamArray p As SqlParameter()) As DataTable
            Return Q(ConnectionStringOf(app), sql, p)
        End Function

        Public Function Q(db As Integer, sql As String, ParamArray p As SqlParameter()) As DataTable
            Return Q(ConnectionStringOf(db), sql, p)
        End Function

        Public Function Q(connectionString As String, sql As String, ParamArray p As SqlParameter()) As DataTable
            ' The Using blocks dispose the reader, command and connection after ToTable has read
            ' every row. The returned table stays usable with no open connection.
            Using cn As DbConnection = Open(connectionString)
                Using cmd As DbCommand = NewCommand(cn, sql, p)
                    Using r As DbDataReader = cmd.ExecuteReader()
                        Return ToTable(r)
                    End Using
                End Using
            End Using
        End Function

#End Region

#Region "X"

        ''' <summary>Runs the statement(s) in one transaction; an error rolls back and is thrown.</summary>
        Public Function X(db As Integer, sql As String, ParamArray p As SqlParameter()) As Integer
            Return X(ConnectionStringOf(db), sql, p)
        End Function

        Public Function X(connectionString As String, sql As String, ParamArray p As SqlParameter()) As Integer
            Using cn As DbConnection = Open(connectionString)
                Using tr As DbTransaction = cn.BeginTransaction()
                    Using cmd As DbCommand = NewCommand(cn, sql, p)
                        ' Providers such as SqlClient refuse to run a command on a connection with
                        ' a pending local transaction unless the command is enlisted in it.
                        cmd.Transaction = tr
                        Try
                            ' The result is the provider's count of affected rows. It is returned
                            ' only after Commit succeeds.
                            Dim n As Integer = cmd.ExecuteNonQuery()
                            tr.Commit()
                            Return n
                        Catch
                            tr.Rollback()
                            Throw
                        End Try
                    End Using
                End Using
            End Using
        End Function

        ''' <summary>Runs the statement without a transaction, with the given command timeout.</summary>
        Public Function X_NoTrans(db As BdItem, sql As String, timeoutSeconds As Integer, ParamArray p As SqlParameter()) As Integer
            ' With no transaction, each statement takes effect as it runs, so a failure midway
            ' leaves the earlier ones applied.
            Using cn As DbConnection = Open(GetConnectionString(db))
                Using cmd As DbCommand = NewCommand(cn, sql, p)
                    ' This replaces the provider's default timeout; for SqlClient, 0 means wait
                    ' without limit.
                    cmd.CommandTimeout = timeoutSeconds
                    Return cmd.ExecuteNonQuery()
                End Using
            End Using
        End Function

#End Region

        Private Function Open(connectionString As String) As DbConnection
            ' The caller owns the opened connection and must dispose it; every caller in this
            ' module does so with Using.
            Dim cn As DbConnection = DbProviderFactories.GetFactory(ProviderFor(connectionString)).CreateConnection()
            cn.ConnectionString = connectionString
            cn.Open()
            Return cn
        End Function

        Private Function NewCommand(cn As DbConnection, sql As String, p As SqlParameter()) As DbCommand
            Dim cmd As DbCommand = cn.CreateCommand()
            cmd.CommandText = sql
            ' An explicit Nothing passed for a ParamArray arrives as Nothing rather than as an
            ' empty array.
            If p IsNot Nothing Then
                For Each sp As SqlParameter In p
                    ' Each SqlParameter is rebuilt as the provider's own parameter, copying only
                    ' the name and value. The same SqlParameter arrays therefore work with
                    ' whatever factory Open used.
                    Dim dp As DbParameter = cmd.CreateParameter()
                    dp.ParameterName = sp.ParameterName
                    ' A Nothing Value is sent as DBNull, so the parameter goes to the database as
                    ' NULL instead of counting as not supplied.
                    dp.Value = If(sp.Value, DBNull.Value)
                    cmd.Parameters.Add(dp)
                Next
            End If
            Return cmd
        End Function

        ''' <summary>
        ''' The rows of the reader in a plain table (no keys or constraints taken from the schema, so
        ''' joins with repeated keys load). A repeated column name gets a number, as a data adapter does.
        ''' </summary>
        Private Function ToTable(r As DbDataReader) As DataTable
            Dim dt As New DataTable()
            For i As Integer = 0 To r.FieldCount - 1
                Dim name As String = r.GetName(i)
                ' An unnamed column, such as an expression without an alias, is named from its
                ' position; the third column becomes "Column3".
                If String.IsNullOrEmpty(name) Then name = "Column" & (i + 1)
                Dim unique As String = name
                Dim n As Integer = 1
                ' A repeated name gets the next free number. Three columns named "Id" become "Id",
                ' "Id1" and "Id2".
                While dt.Columns.Contains(unique)
                    unique = name & n
                    n += 1
                End While
                dt.Columns.Add(unique, If(r.GetFieldType(i), GetType(Object)))
            Next
            ' One buffer is reused for every row, because LoadDataRow copies the values into a new
            ' row. With FieldCount 0 the buffer is empty and the table has no columns.
            Dim values(r.FieldCount - 1) As Object
            ' BeginLoadData suspends notifications and index upkeep until EndLoadData. With no
            ' primary key, LoadDataRow always adds a row, and acceptChanges True leaves it
            ' Unchanged.
            dt.BeginLoadData()
            While r.Read()
                r.GetValues(values)
                dt.LoadDataRow(values, True)
            End While
            dt.EndLoadData()
            Return dt
        End Function

    End Module

End Namespace
