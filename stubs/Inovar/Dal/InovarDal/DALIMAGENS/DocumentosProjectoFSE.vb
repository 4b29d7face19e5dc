' Stands in for the school-management suite's generated data class DocumentosProjectoFSE (table DocumentosProjectoFSE).
Imports SubSonic
Imports System.Xml.Serialization
Namespace InovarDal.DALIMAGENS
<Serializable()> _
Public Class DocumentosProjectoFSECollection
    Inherits ActiveList(Of DocumentosProjectoFSE, DocumentosProjectoFSECollection)
End Class

<Serializable()> _
Public Class DocumentosProjectoFSE
    Inherits ActiveRecord(Of DocumentosProjectoFSE)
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
            Dim schema As New TableSchema.Table("DocumentosProjectoFSE", TableType.Table, DataService.GetInstance("SubSonicProviderImagens"))
            schema.Columns = New TableSchema.TableColumnCollection()
            schema.SchemaName = "dbo"
            'columns
            Dim colvarPkDocumentosProjectoFSE As New TableSchema.TableColumn(schema)
            colvarPkDocumentosProjectoFSE.ColumnName = "Pk_DocumentosProjectoFSE"
            colvarPkDocumentosProjectoFSE.DataType = DbType.Int32
            colvarPkDocumentosProjectoFSE.MaxLength = 0
            colvarPkDocumentosProjectoFSE.AutoIncrement = True
            colvarPkDocumentosProjectoFSE.IsNullable = False
            colvarPkDocumentosProjectoFSE.IsPrimaryKey = True
            colvarPkDocumentosProjectoFSE.IsForeignKey = False
            colvarPkDocumentosProjectoFSE.IsReadOnly = False
            schema.Columns.Add(colvarPkDocumentosProjectoFSE)

            Dim colvarFkProjecto As New TableSchema.TableColumn(schema)
            colvarFkProjecto.ColumnName = "Fk_Projecto"
            colvarFkProjecto.DataType = DbType.Int32
            colvarFkProjecto.MaxLength = 0
            colvarFkProjecto.AutoIncrement = False
            colvarFkProjecto.IsNullable = False
            colvarFkProjecto.IsPrimaryKey = False
            colvarFkProjecto.IsForeignKey = False
            colvarFkProjecto.IsReadOnly = False
            schema.Columns.Add(colvarFkProjecto)

            Dim colvarDesignacao As New TableSchema.TableColumn(schema)
            colvarDesignacao.ColumnName = "Designacao"
            colvarDesignacao.DataType = DbType.AnsiString
            colvarDesignacao.MaxLength = 255
            colvarDesignacao.AutoIncrement = False
            colvarDesignacao.IsNullable = True
            colvarDesignacao.IsPrimaryKey = False
            colvarDesignacao.IsForeignKey = False
            colvarDesignacao.IsReadOnly = False
            schema.Columns.Add(colvarDesignacao)

            Dim colvarDocumento As New TableSchema.TableColumn(schema)
            colvarDocumento.ColumnName = "Documento"
            colvarDocumento.DataType = DbType.Binary
            colvarDocumento.MaxLength = 0
            colvarDocumento.AutoIncrement = False
            colvarDocumento.IsNullable = True
            colvarDocumento.IsPrimaryKey = False
            colvarDocumento.IsForeignKey = False
            colvarDocumento.IsReadOnly = False
            schema.Columns.Add(colvarDocumento)

            Dim colvarNomeFicheiro As New TableSchema.TableColumn(schema)
            colvarNomeFicheiro.ColumnName = "NomeFicheiro"
            colvarNomeFicheiro.DataType = DbType.AnsiString
            colvarNomeFicheiro.MaxLength = 255
            colvarNomeFicheiro.AutoIncrement = False
            colvarNomeFicheiro.IsNullable = True
            colvarNomeFicheiro.IsPrimaryKey = False
            colvarNomeFicheiro.IsForeignKey = False
            colvarNomeFicheiro.IsReadOnly = False
            schema.Columns.Add(colvarNomeFicheiro)

            BaseSchema = schema
            'add this schema to the provider
            'so we can query it later
            DataService.Providers("SubSonicProviderImagens").AddSchema("DocumentosProjectoFSE", schema)
        End If
    End Sub

#Region "Props"
    <XmlAttribute("Pk_DocumentosProjectoFSE")> _
    Public Property Pk_DocumentosProjectoFSE() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Pk_DocumentosProjectoFSE)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Pk_DocumentosProjectoFSE, value)
        End Set
    End Property

    <XmlAttribute("Fk_Projecto")> _
    Public Property Fk_Projecto() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Fk_Projecto)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Fk_Projecto, value)
        End Set
    End Property

    <XmlAttribute("Designacao")> _
    Public Property Designacao() As String
        Get
            Return GetColumnValue(Of String)(Columns.Designacao)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.Designacao, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property Documento() As Byte()
        Get
            Return GetColumnValue(Of Byte())(Columns.Documento)
        End Get
        Set(ByVal value As Byte())
            SetColumnValue(Columns.Documento, value)
        End Set
    End Property

    <XmlAttribute("NomeFicheiro")> _
    Public Property NomeFicheiro() As String
        Get
            Return GetColumnValue(Of String)(Columns.NomeFicheiro)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.NomeFicheiro, value)
        End Set
    End Property

#End Region

#Region "Columns Struct"
    Public Shared ReadOnly Property Pk_DocumentosProjectoFSEColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(0)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_ProjectoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(1)
        End Get
    End Property

    Public Shared ReadOnly Property DesignacaoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(2)
        End Get
    End Property

    Public Shared ReadOnly Property DocumentoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(3)
        End Get
    End Property

    Public Shared ReadOnly Property NomeFicheiroColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(4)
        End Get
    End Property

    Public Structure Columns
        Dim x As Integer
        Public Shared Pk_DocumentosProjectoFSE As String = "Pk_DocumentosProjectoFSE"
        Public Shared Fk_Projecto As String = "Fk_Projecto"
        Public Shared Designacao As String = "Designacao"
        Public Shared Documento As String = "Documento"
        Public Shared NomeFicheiro As String = "NomeFicheiro"
    End Structure

#End Region

End Class
End Namespace
