' Stands in for the school-management suite's generated data class Matricula (table M_Matricula).
Imports SubSonic
Imports System.Xml.Serialization
Namespace InovarDal.DALEducacaoFormacaoAdultos
''' <summary>
''' SubSonic-generated record classes expose a shared Schema property, but this stub has none. Here
''' the table schema is built and registered with the provider only through SetSQLProps, which the
''' constructor calls. There is also no constructor that loads a row by key.
''' </summary>
<Serializable()> _
Public Class Matricula
    Inherits ActiveRecord(Of Matricula)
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
            Dim schema As New TableSchema.Table("M_Matricula", TableType.Table, DataService.GetInstance("SubSonicProviderEFA"))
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

            Dim colvarFkTurma As New TableSchema.TableColumn(schema)
            colvarFkTurma.ColumnName = "Fk_Turma"
            colvarFkTurma.DataType = DbType.Int32
            colvarFkTurma.MaxLength = 0
            colvarFkTurma.AutoIncrement = False
            colvarFkTurma.IsNullable = False
            colvarFkTurma.IsPrimaryKey = False
            colvarFkTurma.IsForeignKey = False
            colvarFkTurma.IsReadOnly = False
            schema.Columns.Add(colvarFkTurma)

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

            Dim colvarFkSituacao As New TableSchema.TableColumn(schema)
            colvarFkSituacao.ColumnName = "Fk_Situacao"
            colvarFkSituacao.DataType = DbType.Int32
            colvarFkSituacao.MaxLength = 0
            colvarFkSituacao.AutoIncrement = False
            colvarFkSituacao.IsNullable = False
            colvarFkSituacao.IsPrimaryKey = False
            colvarFkSituacao.IsForeignKey = False
            colvarFkSituacao.IsReadOnly = False
            schema.Columns.Add(colvarFkSituacao)

            Dim colvarData As New TableSchema.TableColumn(schema)
            colvarData.ColumnName = "Data"
            colvarData.DataType = DbType.DateTime
            colvarData.MaxLength = 0
            colvarData.AutoIncrement = False
            colvarData.IsNullable = False
            colvarData.IsPrimaryKey = False
            colvarData.IsForeignKey = False
            colvarData.IsReadOnly = False
            schema.Columns.Add(colvarData)

            Dim colvarDataSituacao As New TableSchema.TableColumn(schema)
            colvarDataSituacao.ColumnName = "DataSituacao"
            colvarDataSituacao.DataType = DbType.DateTime
            colvarDataSituacao.MaxLength = 0
            colvarDataSituacao.AutoIncrement = False
            colvarDataSituacao.IsNullable = False
            colvarDataSituacao.IsPrimaryKey = False
            colvarDataSituacao.IsForeignKey = False
            colvarDataSituacao.IsReadOnly = False
            schema.Columns.Add(colvarDataSituacao)

            BaseSchema = schema
            'add this schema to the provider
            'so we can query it later
            DataService.Providers("SubSonicProviderEFA").AddSchema("M_Matricula", schema)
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

    <XmlAttribute("Fk_Turma")> _
    Public Property Fk_Turma() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Fk_Turma)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Fk_Turma, value)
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

    <XmlAttribute("Fk_Situacao")> _
    Public Property Fk_Situacao() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Fk_Situacao)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Fk_Situacao, value)
        End Set
    End Property

    <XmlAttribute("Data")> _
    Public Property Data() As DateTime
        Get
            Return GetColumnValue(Of DateTime)(Columns.Data)
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.Data, value)
        End Set
    End Property

    <XmlAttribute("DataSituacao")> _
    Public Property DataSituacao() As DateTime
        Get
            Return GetColumnValue(Of DateTime)(Columns.DataSituacao)
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.DataSituacao, value)
        End Set
    End Property

#End Region

#Region "Columns Struct"
    Public Structure Columns
        Dim x As Integer
        Public Shared Pk_Matricula As String = "Pk_Matricula"
        Public Shared Fk_Turma As String = "Fk_Turma"
        Public Shared Fk_Aluno As String = "Fk_Aluno"
        Public Shared Fk_Situacao As String = "Fk_Situacao"
        Public Shared Data As String = "Data"
        Public Shared DataSituacao As String = "DataSituacao"
    End Structure

#End Region

End Class
End Namespace
