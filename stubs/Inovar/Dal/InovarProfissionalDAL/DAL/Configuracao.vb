' Stands in for the school-management suite's generated data class Configuracao (table Configuracao).
Imports SubSonic
Imports System.Xml.Serialization
Namespace InovarProfissionalDAL.DAL
<Serializable()> _
Public Class Configuracao
    Inherits ActiveRecord(Of Configuracao)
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
            Dim schema As New TableSchema.Table("Configuracao", TableType.Table, DataService.GetInstance("SubSonicProviderProfissional"))
            schema.Columns = New TableSchema.TableColumnCollection()
            schema.SchemaName = "dbo"
            'columns
            Dim colvarPkConfiguracao As New TableSchema.TableColumn(schema)
            colvarPkConfiguracao.ColumnName = "Pk_Configuracao"
            colvarPkConfiguracao.DataType = DbType.Int32
            colvarPkConfiguracao.MaxLength = 0
            colvarPkConfiguracao.AutoIncrement = True
            colvarPkConfiguracao.IsNullable = False
            colvarPkConfiguracao.IsPrimaryKey = True
            colvarPkConfiguracao.IsForeignKey = False
            colvarPkConfiguracao.IsReadOnly = False
            schema.Columns.Add(colvarPkConfiguracao)

            Dim colvarNumMinutosUmTempo As New TableSchema.TableColumn(schema)
            colvarNumMinutosUmTempo.ColumnName = "NumMinutosUmTempo"
            colvarNumMinutosUmTempo.DataType = DbType.Int32
            colvarNumMinutosUmTempo.MaxLength = 0
            colvarNumMinutosUmTempo.AutoIncrement = False
            colvarNumMinutosUmTempo.IsNullable = False
            colvarNumMinutosUmTempo.IsPrimaryKey = False
            colvarNumMinutosUmTempo.IsForeignKey = False
            colvarNumMinutosUmTempo.IsReadOnly = False
            schema.Columns.Add(colvarNumMinutosUmTempo)

            Dim colvarSumariosPorHoraInicioFim As New TableSchema.TableColumn(schema)
            colvarSumariosPorHoraInicioFim.ColumnName = "SumariosPorHoraInicioFim"
            colvarSumariosPorHoraInicioFim.DataType = DbType.Boolean
            colvarSumariosPorHoraInicioFim.MaxLength = 0
            colvarSumariosPorHoraInicioFim.AutoIncrement = False
            colvarSumariosPorHoraInicioFim.IsNullable = False
            colvarSumariosPorHoraInicioFim.IsPrimaryKey = False
            colvarSumariosPorHoraInicioFim.IsForeignKey = False
            colvarSumariosPorHoraInicioFim.IsReadOnly = False
            schema.Columns.Add(colvarSumariosPorHoraInicioFim)

            BaseSchema = schema
            'add this schema to the provider
            'so we can query it later
            DataService.Providers("SubSonicProviderProfissional").AddSchema("Configuracao", schema)
        End If
    End Sub

#Region "Props"
    <XmlAttribute("Pk_Configuracao")> _
    Public Property Pk_Configuracao() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Pk_Configuracao)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Pk_Configuracao, value)
        End Set
    End Property

    <XmlAttribute("NumMinutosUmTempo")> _
    Public Property NumMinutosUmTempo() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.NumMinutosUmTempo)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.NumMinutosUmTempo, value)
        End Set
    End Property

    <XmlAttribute("SumariosPorHoraInicioFim")> _
    Public Property SumariosPorHoraInicioFim() As Boolean
        Get
            Return GetColumnValue(Of Boolean)(Columns.SumariosPorHoraInicioFim)
        End Get
        Set(ByVal value As Boolean)
            SetColumnValue(Columns.SumariosPorHoraInicioFim, value)
        End Set
    End Property

#End Region

#Region "Columns Struct"
    Public Structure Columns
        Dim x As Integer
        Public Shared Pk_Configuracao As String = "Pk_Configuracao"
        Public Shared NumMinutosUmTempo As String = "NumMinutosUmTempo"
        Public Shared SumariosPorHoraInicioFim As String = "SumariosPorHoraInicioFim"
    End Structure

#End Region

End Class
End Namespace
