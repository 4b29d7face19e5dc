' Stands in for the school-management suite's generated data class ControloAcessosFSE (table ControloAcessosFSE).
Imports SubSonic
Imports System.Xml.Serialization
Namespace InovarDal.DALIMAGENS
<Serializable()> _
Public Class ControloAcessosFSE
    Inherits ActiveRecord(Of ControloAcessosFSE)
    Public Sub New()
        SetSQLProps()
        InitSetDefaults()
        MarkNew()
    End Sub

    Private Sub InitSetDefaults()
        SetDefaults()
    End Sub

    Public Sub New(ByVal keyID As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByKey(keyID)
    End Sub

    Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByParam(columnName, columnValue)
    End Sub

    Protected Shared Sub SetSQLProps()
        GetTableSchema()
    End Sub

    Public Shared ReadOnly Property Schema() As TableSchema.Table
        Get
            If BaseSchema Is Nothing Then
                SetSQLProps()
            End If
            Return BaseSchema
        End Get
    End Property

    Private Shared Sub GetTableSchema()
        If Not IsSchemaInitialized Then
            'Schema declaration
            Dim schema As New TableSchema.Table("ControloAcessosFSE", TableType.Table, DataService.GetInstance("SubSonicProviderImagens"))
            schema.Columns = New TableSchema.TableColumnCollection()
            schema.SchemaName = "dbo"
            'columns
            Dim colvarPkControloAcessosFSE As New TableSchema.TableColumn(schema)
            colvarPkControloAcessosFSE.ColumnName = "Pk_ControloAcessosFSE"
            colvarPkControloAcessosFSE.DataType = DbType.Int32
            colvarPkControloAcessosFSE.MaxLength = 0
            colvarPkControloAcessosFSE.AutoIncrement = True
            colvarPkControloAcessosFSE.IsNullable = False
            colvarPkControloAcessosFSE.IsPrimaryKey = True
            colvarPkControloAcessosFSE.IsForeignKey = False
            colvarPkControloAcessosFSE.IsReadOnly = False
            schema.Columns.Add(colvarPkControloAcessosFSE)

            Dim colvarFkUtilizador As New TableSchema.TableColumn(schema)
            colvarFkUtilizador.ColumnName = "Fk_Utilizador"
            colvarFkUtilizador.DataType = DbType.Int32
            colvarFkUtilizador.MaxLength = 0
            colvarFkUtilizador.AutoIncrement = False
            colvarFkUtilizador.IsNullable = True
            colvarFkUtilizador.IsPrimaryKey = False
            colvarFkUtilizador.IsForeignKey = False
            colvarFkUtilizador.IsReadOnly = False
            schema.Columns.Add(colvarFkUtilizador)

            Dim colvarTipoUtilizador As New TableSchema.TableColumn(schema)
            colvarTipoUtilizador.ColumnName = "TipoUtilizador"
            colvarTipoUtilizador.DataType = DbType.AnsiString
            colvarTipoUtilizador.MaxLength = 255
            colvarTipoUtilizador.AutoIncrement = False
            colvarTipoUtilizador.IsNullable = True
            colvarTipoUtilizador.IsPrimaryKey = False
            colvarTipoUtilizador.IsForeignKey = False
            colvarTipoUtilizador.IsReadOnly = False
            schema.Columns.Add(colvarTipoUtilizador)

            Dim colvarEnderecoIP As New TableSchema.TableColumn(schema)
            colvarEnderecoIP.ColumnName = "EnderecoIP"
            colvarEnderecoIP.DataType = DbType.AnsiString
            colvarEnderecoIP.MaxLength = 255
            colvarEnderecoIP.AutoIncrement = False
            colvarEnderecoIP.IsNullable = True
            colvarEnderecoIP.IsPrimaryKey = False
            colvarEnderecoIP.IsForeignKey = False
            colvarEnderecoIP.IsReadOnly = False
            schema.Columns.Add(colvarEnderecoIP)

            Dim colvarDataEntrada As New TableSchema.TableColumn(schema)
            colvarDataEntrada.ColumnName = "DataEntrada"
            colvarDataEntrada.DataType = DbType.DateTime
            colvarDataEntrada.MaxLength = 0
            colvarDataEntrada.AutoIncrement = False
            colvarDataEntrada.IsNullable = True
            colvarDataEntrada.IsPrimaryKey = False
            colvarDataEntrada.IsForeignKey = False
            colvarDataEntrada.IsReadOnly = False
            schema.Columns.Add(colvarDataEntrada)

            Dim colvarDataSaida As New TableSchema.TableColumn(schema)
            colvarDataSaida.ColumnName = "DataSaida"
            colvarDataSaida.DataType = DbType.DateTime
            colvarDataSaida.MaxLength = 0
            colvarDataSaida.AutoIncrement = False
            colvarDataSaida.IsNullable = True
            colvarDataSaida.IsPrimaryKey = False
            colvarDataSaida.IsForeignKey = False
            colvarDataSaida.IsReadOnly = False
            schema.Columns.Add(colvarDataSaida)

            BaseSchema = schema
            'add this schema to the provider
            'so we can query it later
            DataService.Providers("SubSonicProviderImagens").AddSchema("ControloAcessosFSE", schema)
        End If
    End Sub

#Region "Props"
    <XmlAttribute("Pk_ControloAcessosFSE")> _
    Public Property Pk_ControloAcessosFSE() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Pk_ControloAcessosFSE)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Pk_ControloAcessosFSE, value)
        End Set
    End Property

    <XmlAttribute("Fk_Utilizador")> _
    Public Property Fk_Utilizador() As Integer
        Get
            Dim tempValue As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Utilizador)
            If Not (tempValue.HasValue) Then
                Return 0
            Else
                Return tempValue.Value
            End If
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Fk_Utilizador, value)
        End Set
    End Property

    <XmlAttribute("TipoUtilizador")> _
    Public Property TipoUtilizador() As String
        Get
            Return GetColumnValue(Of String)(Columns.TipoUtilizador)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.TipoUtilizador, value)
        End Set
    End Property

    <XmlAttribute("EnderecoIP")> _
    Public Property EnderecoIP() As String
        Get
            Return GetColumnValue(Of String)(Columns.EnderecoIP)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.EnderecoIP, value)
        End Set
    End Property

    <XmlAttribute("DataEntrada")> _
    Public Property DataEntrada() As DateTime
        Get
            Dim tempValue As System.Nullable(Of DateTime) = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.DataEntrada)
            If Not (tempValue.HasValue) Then
                Return New DateTime(1900, 1, 1)
            Else
                Return tempValue.Value
            End If
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.DataEntrada, value)
        End Set
    End Property

    <XmlAttribute("DataSaida")> _
    Public Property DataSaida() As DateTime
        Get
            Dim tempValue As System.Nullable(Of DateTime) = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.DataSaida)
            If Not (tempValue.HasValue) Then
                Return New DateTime(1900, 1, 1)
            Else
                Return tempValue.Value
            End If
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.DataSaida, value)
        End Set
    End Property

#End Region

#Region "Columns Struct"
    Public Shared ReadOnly Property Pk_ControloAcessosFSEColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(0)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_UtilizadorColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(1)
        End Get
    End Property

    Public Shared ReadOnly Property TipoUtilizadorColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(2)
        End Get
    End Property

    Public Shared ReadOnly Property EnderecoIPColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(3)
        End Get
    End Property

    Public Shared ReadOnly Property DataEntradaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(4)
        End Get
    End Property

    Public Shared ReadOnly Property DataSaidaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(5)
        End Get
    End Property

    Public Structure Columns
        Dim x As Integer
        Public Shared Pk_ControloAcessosFSE As String = "Pk_ControloAcessosFSE"
        Public Shared Fk_Utilizador As String = "Fk_Utilizador"
        Public Shared TipoUtilizador As String = "TipoUtilizador"
        Public Shared EnderecoIP As String = "EnderecoIP"
        Public Shared DataEntrada As String = "DataEntrada"
        Public Shared DataSaida As String = "DataSaida"
    End Structure

#End Region

End Class
End Namespace
