' Stands in for SubSonic 2's DataService, DataProvider, QueryCommand and Query: the providers named
' in the settings, and the commands they run through DbProviderFactories.
Imports System.Configuration
Imports System.Data.Common

Public NotInheritable Class DataService
    Private Shared _providers As DataProviderCollection

    Public Shared ReadOnly Property Providers As DataProviderCollection
        Get
            If _providers Is Nothing Then _providers = New DataProviderCollection()
            Return _providers
        End Get
    End Property

    Public Shared Function GetInstance(providerName As String) As DataProvider
        Return Providers(providerName)
    End Function

    Public Shared Function GetDataSet(cmd As QueryCommand) As DataSet
        Dim ds As New DataSet()
        ds.Tables.Add(ExecuteTable(cmd))
        Return ds
    End Function

    Friend Shared Function ExecuteTable(cmd As QueryCommand) As DataTable
        Dim provider As DataProvider = GetInstance(cmd.ProviderName)
        Dim dt As New DataTable()
        Using cn As DbConnection = provider.Open()
            Using c As DbCommand = cmd.Prepare(cn)
                Dim da As DbDataAdapter = provider.Factory.CreateDataAdapter()
                da.SelectCommand = c
                da.Fill(dt)
            End Using
        End Using
        Return dt
    End Function

    ''' <summary>Runs the command; with readIdentity, returns the key the database gave the inserted row.</summary>
    Friend Shared Function Execute(cmd As QueryCommand, readIdentity As Boolean) As Object
        Using cn As DbConnection = GetInstance(cmd.ProviderName).Open()
            Using c As DbCommand = cmd.Prepare(cn)
                Dim count As Integer = c.ExecuteNonQuery()
                If Not readIdentity Then Return count
                c.Parameters.Clear()
                ' This stub always reads the new key with SQLite's last_insert_rowid(), whatever
                ' provider the settings name. SubSonic 2's SQL Server provider reads it with
                ' SCOPE_IDENTITY() in the same batch as the insert.
                c.CommandText = "SELECT last_insert_rowid()"
                Return c.ExecuteScalar()
            End Using
        End Using
    End Function
End Class

Public Class DataProviderCollection
    Private ReadOnly _items As New Dictionary(Of String, DataProvider)(StringComparer.OrdinalIgnoreCase)
    Private ReadOnly _defaultName As String

    Friend Sub New()
        Dim section As SubSonicSection = CType(ConfigurationManager.GetSection("SubSonicService"), SubSonicSection)
        If section Is Nothing Then Return
        _defaultName = section.DefaultProvider
        For Each p As ProviderElement In section.Providers
            _items(p.Name) = New DataProvider(p.Name, p.ConnectionStringName)
        Next
    End Sub

    Default Public ReadOnly Property Item(name As String) As DataProvider
        Get
            Dim p As DataProvider = Nothing
            If Not _items.TryGetValue(name, p) Then Throw New ConfigurationErrorsException("SubSonic provider '" & name & "' is not in the <SubSonicService> settings.")
            Return p
        End Get
    End Property

    Friend ReadOnly Property DefaultProvider As DataProvider
        Get
            Return Item(_defaultName)
        End Get
    End Property
End Class

Public Class DataProvider
    Private ReadOnly _name As String
    Private ReadOnly _connectionString As String
    Private ReadOnly _providerName As String = "SqlServer.SQLite"
    Private ReadOnly _schemas As New Dictionary(Of String, TableSchema.Table)(StringComparer.OrdinalIgnoreCase)

    Friend Sub New(name As String, connectionStringName As String)
        _name = name
        For Each cs As ConnectionStringSettings In ConfigurationManager.ConnectionStrings
            If String.Equals(cs.Name, connectionStringName, StringComparison.OrdinalIgnoreCase) Then
                _connectionString = cs.ConnectionString
                If Not String.IsNullOrEmpty(cs.ProviderName) Then _providerName = cs.ProviderName
                Return
            End If
        Next
        Throw New ConfigurationErrorsException("Connection string '" & connectionStringName & "' of SubSonic provider '" & name & "' is not in the settings.")
    End Sub

    Public ReadOnly Property Name As String
        Get
            Return _name
        End Get
    End Property

    Public ReadOnly Property DefaultConnectionString As String
        Get
            Return _connectionString
        End Get
    End Property

    Public Sub AddSchema(tableName As String, schema As TableSchema.Table)
        SyncLock _schemas
            _schemas(tableName) = schema
        End SyncLock
    End Sub

    Friend Function GetSchema(tableName As String) As TableSchema.Table
        Dim t As TableSchema.Table = Nothing
        SyncLock _schemas
            _schemas.TryGetValue(tableName, t)
        End SyncLock
        Return t
    End Function

    Friend ReadOnly Property Factory As DbProviderFactory
        Get
            Return DbProviderFactories.GetFactory(_providerName)
        End Get
    End Property

    Friend Function Open() As DbConnection
        Dim cn As DbConnection = Factory.CreateConnection()
        cn.ConnectionString = _connectionString
        cn.Open()
        Return cn
    End Function
End Class

Public Class QueryCommand
    Friend CommandSql As String
    Friend ReadOnly ProviderName As String
    Private ReadOnly _values As New List(Of Object)

    Public Sub New(sql As String, providerName As String)
        CommandSql = sql
        Me.ProviderName = providerName
    End Sub

    ''' <summary>Adds a value and returns the name of its parameter.</summary>
    Friend Function AddParameter(value As Object) As String
        _values.Add(value)
        Return "@p" & (_values.Count - 1)
    End Function

    Friend Function Prepare(cn As DbConnection) As DbCommand
        Dim c As DbCommand = cn.CreateCommand()
        c.CommandText = CommandSql
        For i As Integer = 0 To _values.Count - 1
            Dim p As DbParameter = c.CreateParameter()
            p.ParameterName = "@p" & i
            p.Value = If(_values(i), DBNull.Value)
            c.Parameters.Add(p)
        Next
        Return c
    End Function
End Class

Public Class Query
    ''' <summary>
    ''' This stub's constructor keeps nothing, and the class has no other members. SubSonic 2's
    ''' Query holds the table and builds and runs its own commands.
    ''' </summary>
    Public Sub New(table As TableSchema.Table)
    End Sub
End Class
