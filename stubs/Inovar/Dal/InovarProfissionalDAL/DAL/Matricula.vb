' Stands in for the school-management suite's generated data class Matricula (table M_Matricula).
Imports SubSonic
Imports System.Xml.Serialization
Namespace InovarProfissionalDAL.DAL
<Serializable()> _
Public Class Matricula
    Inherits ActiveRecord(Of Matricula)
    ''' <summary>
    ''' Only a parameterless constructor is given, and it marks the record as new. A
    ''' SubSonic-generated table class also has constructors that load an existing row by key or by
    ''' column value. This stub has neither of those, nor a shared Schema property or a collection
    ''' class.
    ''' </summary>
    Public Sub New()
        SetSQLProps()
        InitSetDefaults()
        MarkNew()
    End Sub

    Private Sub InitSetDefaults()
        SetDefaults()
    End Sub

    Protected Shared Sub SetSQLProps()
        GetTableSchema()
    End Sub

    Private Shared Sub GetTableSchema()
        If Not IsSchemaInitialized Then
            'Schema declaration
            Dim schema As New TableSchema.Table("M_Matricula", TableType.Table, DataService.GetInstance("SubSonicProviderProfissional"))
            schema.Columns = New TableSchema.TableColumnCollection()
            schema.SchemaName = "dbo"
            'columns
            Dim colvarPkMatricula As New TableSchema.TableColumn(schema)
            colvarPkMatricula.ColumnName = "Pk_Matricula"
            colvarPkMatricula.DataType = DbType.Int32
            colvarPkMatricula.MaxLength = 0
            colvarPkMatricula.AutoIncrement = True
            colvarPkMatricula.IsNullable = False
            colvarPkMatricula.IsPrimaryKey = True
            colvarPkMatricula.IsForeignKey = False
            colvarPkMatricula.IsReadOnly = False
            schema.Columns.Add(colvarPkMatricula)

            Dim colvarFkAluno As New TableSchema.TableColumn(schema)
            colvarFkAluno.ColumnName = "Fk_Aluno"
            colvarFkAluno.DataType = DbType.Int32
            colvarFkAluno.MaxLength = 0
            colvarFkAluno.AutoIncrement = False
            colvarFkAluno.IsNullable = False
            colvarFkAluno.IsPrimaryKey = False
            colvarFkAluno.IsForeignKey = False
            colvarFkAluno.IsReadOnly = False
            schema.Columns.Add(colvarFkAluno)

            Dim colvarEscalaoAse As New TableSchema.TableColumn(schema)
            colvarEscalaoAse.ColumnName = "EscalaoAse"
            colvarEscalaoAse.DataType = DbType.Int32
            colvarEscalaoAse.MaxLength = 0
            colvarEscalaoAse.AutoIncrement = False
            colvarEscalaoAse.IsNullable = False
            colvarEscalaoAse.IsPrimaryKey = False
            colvarEscalaoAse.IsForeignKey = False
            colvarEscalaoAse.IsReadOnly = False
            schema.Columns.Add(colvarEscalaoAse)

            Dim colvarEscalaoAbonoFamilia As New TableSchema.TableColumn(schema)
            colvarEscalaoAbonoFamilia.ColumnName = "EscalaoAbonoFamilia"
            colvarEscalaoAbonoFamilia.DataType = DbType.Int32
            colvarEscalaoAbonoFamilia.MaxLength = 0
            colvarEscalaoAbonoFamilia.AutoIncrement = False
            colvarEscalaoAbonoFamilia.IsNullable = False
            colvarEscalaoAbonoFamilia.IsPrimaryKey = False
            colvarEscalaoAbonoFamilia.IsForeignKey = False
            colvarEscalaoAbonoFamilia.IsReadOnly = False
            schema.Columns.Add(colvarEscalaoAbonoFamilia)

            Dim colvarDataMatricula As New TableSchema.TableColumn(schema)
            colvarDataMatricula.ColumnName = "DataMatricula"
            colvarDataMatricula.DataType = DbType.DateTime
            colvarDataMatricula.MaxLength = 0
            colvarDataMatricula.AutoIncrement = False
            colvarDataMatricula.IsNullable = False
            colvarDataMatricula.IsPrimaryKey = False
            colvarDataMatricula.IsForeignKey = False
            colvarDataMatricula.IsReadOnly = False
            schema.Columns.Add(colvarDataMatricula)

            Dim colvarFkAverbamento As New TableSchema.TableColumn(schema)
            colvarFkAverbamento.ColumnName = "Fk_Averbamento"
            colvarFkAverbamento.DataType = DbType.Int32
            colvarFkAverbamento.MaxLength = 0
            colvarFkAverbamento.AutoIncrement = False
            colvarFkAverbamento.IsNullable = False
            colvarFkAverbamento.IsPrimaryKey = False
            colvarFkAverbamento.IsForeignKey = False
            colvarFkAverbamento.IsReadOnly = False
            schema.Columns.Add(colvarFkAverbamento)

            BaseSchema = schema
            'add this schema to the provider
            'so we can query it later
            DataService.Providers("SubSonicProviderProfissional").AddSchema("M_Matricula", schema)
        End If
    End Sub

#Region "Props"
    <XmlAttribute("Pk_Matricula")> _
    Public Property Pk_Matricula() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Pk_Matricula)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Pk_Matricula, value)
        End Set
    End Property

    <XmlAttribute("Fk_Aluno")> _
    Public Property Fk_Aluno() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Fk_Aluno)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Fk_Aluno, value)
        End Set
    End Property

    <XmlAttribute("EscalaoAse")> _
    Public Property EscalaoAse() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.EscalaoAse)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.EscalaoAse, value)
        End Set
    End Property

    <XmlAttribute("EscalaoAbonoFamilia")> _
    Public Property EscalaoAbonoFamilia() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.EscalaoAbonoFamilia)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.EscalaoAbonoFamilia, value)
        End Set
    End Property

    <XmlAttribute("DataMatricula")> _
    Public Property DataMatricula() As DateTime
        Get
            Return GetColumnValue(Of DateTime)(Columns.DataMatricula)
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.DataMatricula, value)
        End Set
    End Property

    <XmlAttribute("Fk_Averbamento")> _
    Public Property Fk_Averbamento() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Fk_Averbamento)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Fk_Averbamento, value)
        End Set
    End Property

#End Region

#Region "Columns Struct"
    Public Structure Columns
        Dim x As Integer
        Public Shared Pk_Matricula As String = "Pk_Matricula"
        Public Shared Fk_Aluno As String = "Fk_Aluno"
        Public Shared EscalaoAse As String = "EscalaoAse"
        Public Shared EscalaoAbonoFamilia As String = "EscalaoAbonoFamilia"
        Public Shared DataMatricula As String = "DataMatricula"
        Public Shared Fk_Averbamento As String = "Fk_Averbamento"
    End Structure

#End Region

End Class
End Namespace
