' Stands in for the school-management suite's generated data class LogotipoRelatorioFSE (table LogotipoRelatorioFSE).
Imports SubSonic
Imports System.Xml.Serialization
Namespace InovarDal.DALDocumentosProjectosFSE
<Serializable()> _
Public Class LogotipoRelatorioFSE
    Inherits ActiveRecord(Of LogotipoRelatorioFSE)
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
            Dim schema As New TableSchema.Table("LogotipoRelatorioFSE", TableType.Table, DataService.GetInstance("SubSonicProviderImagens"))
            schema.Columns = New TableSchema.TableColumnCollection()
            schema.SchemaName = "dbo"
            'columns
            Dim colvarPkLogotipoRelatorioFSE As New TableSchema.TableColumn(schema)
            colvarPkLogotipoRelatorioFSE.ColumnName = "Pk_LogotipoRelatorioFSE"
            colvarPkLogotipoRelatorioFSE.DataType = DbType.Int32
            colvarPkLogotipoRelatorioFSE.MaxLength = 0
            colvarPkLogotipoRelatorioFSE.AutoIncrement = True
            colvarPkLogotipoRelatorioFSE.IsNullable = False
            colvarPkLogotipoRelatorioFSE.IsPrimaryKey = True
            colvarPkLogotipoRelatorioFSE.IsForeignKey = False
            colvarPkLogotipoRelatorioFSE.IsReadOnly = False
            schema.Columns.Add(colvarPkLogotipoRelatorioFSE)

            Dim colvarFKEscola As New TableSchema.TableColumn(schema)
            colvarFKEscola.ColumnName = "FK_Escola"
            colvarFKEscola.DataType = DbType.Int32
            colvarFKEscola.MaxLength = 0
            colvarFKEscola.AutoIncrement = False
            colvarFKEscola.IsNullable = False
            colvarFKEscola.IsPrimaryKey = False
            colvarFKEscola.IsForeignKey = False
            colvarFKEscola.IsReadOnly = False
            schema.Columns.Add(colvarFKEscola)

            Dim colvarLogotipoFundoSocialEuropeu As New TableSchema.TableColumn(schema)
            colvarLogotipoFundoSocialEuropeu.ColumnName = "LogotipoFundoSocialEuropeu"
            colvarLogotipoFundoSocialEuropeu.DataType = DbType.Binary
            colvarLogotipoFundoSocialEuropeu.MaxLength = 0
            colvarLogotipoFundoSocialEuropeu.AutoIncrement = False
            colvarLogotipoFundoSocialEuropeu.IsNullable = True
            colvarLogotipoFundoSocialEuropeu.IsPrimaryKey = False
            colvarLogotipoFundoSocialEuropeu.IsForeignKey = False
            colvarLogotipoFundoSocialEuropeu.IsReadOnly = False
            schema.Columns.Add(colvarLogotipoFundoSocialEuropeu)

            BaseSchema = schema
            'add this schema to the provider
            'so we can query it later
            DataService.Providers("SubSonicProviderImagens").AddSchema("LogotipoRelatorioFSE", schema)
        End If
    End Sub

#Region "Props"
    <XmlAttribute("Pk_LogotipoRelatorioFSE")> _
    Public Property Pk_LogotipoRelatorioFSE() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Pk_LogotipoRelatorioFSE)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Pk_LogotipoRelatorioFSE, value)
        End Set
    End Property

    <XmlAttribute("FK_Escola")> _
    Public Property FK_Escola() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.FK_Escola)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.FK_Escola, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property LogotipoFundoSocialEuropeu() As Byte()
        Get
            Return GetColumnValue(Of Byte())(Columns.LogotipoFundoSocialEuropeu)
        End Get
        Set(ByVal value As Byte())
            SetColumnValue(Columns.LogotipoFundoSocialEuropeu, value)
        End Set
    End Property

#End Region

#Region "Columns Struct"
    Public Shared ReadOnly Property Pk_LogotipoRelatorioFSEColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(0)
        End Get
    End Property

    Public Shared ReadOnly Property FK_EscolaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(1)
        End Get
    End Property

    Public Shared ReadOnly Property LogotipoFundoSocialEuropeuColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(2)
        End Get
    End Property

    Public Structure Columns
        Dim x As Integer
        Public Shared Pk_LogotipoRelatorioFSE As String = "Pk_LogotipoRelatorioFSE"
        Public Shared FK_Escola As String = "FK_Escola"
        Public Shared LogotipoFundoSocialEuropeu As String = "LogotipoFundoSocialEuropeu"
    End Structure

#End Region

End Class
End Namespace
