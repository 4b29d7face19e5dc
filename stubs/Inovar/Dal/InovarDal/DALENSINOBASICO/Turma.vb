' Stands in for the school-management suite's generated data class Turma (table M_Turma).
Imports SubSonic
Imports System.Xml.Serialization
Namespace InovarDal.DALENSINOBASICO
<Serializable()> _
Public Class Turma
    Inherits ActiveRecord(Of Turma)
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
            Dim schema As New TableSchema.Table("M_Turma", TableType.Table, DataService.GetInstance("SubSonicProviderEnsinoBasico"))
            schema.Columns = New TableSchema.TableColumnCollection()
            schema.SchemaName = "dbo"
            'columns
            Dim colvarPkTurma As New TableSchema.TableColumn(schema)
            colvarPkTurma.ColumnName = "Pk_Turma"
            colvarPkTurma.DataType = DbType.Int32
            colvarPkTurma.MaxLength = 0
            colvarPkTurma.AutoIncrement = True
            colvarPkTurma.IsNullable = False
            colvarPkTurma.IsPrimaryKey = True
            colvarPkTurma.IsForeignKey = False
            colvarPkTurma.IsReadOnly = False
            schema.Columns.Add(colvarPkTurma)

            Dim colvarAnoLectivo As New TableSchema.TableColumn(schema)
            colvarAnoLectivo.ColumnName = "AnoLectivo"
            colvarAnoLectivo.DataType = DbType.Int32
            colvarAnoLectivo.MaxLength = 0
            colvarAnoLectivo.AutoIncrement = False
            colvarAnoLectivo.IsNullable = False
            colvarAnoLectivo.IsPrimaryKey = False
            colvarAnoLectivo.IsForeignKey = False
            colvarAnoLectivo.IsReadOnly = False
            schema.Columns.Add(colvarAnoLectivo)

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

            Dim colvarFkAno As New TableSchema.TableColumn(schema)
            colvarFkAno.ColumnName = "Fk_Ano"
            colvarFkAno.DataType = DbType.Int32
            colvarFkAno.MaxLength = 0
            colvarFkAno.AutoIncrement = False
            colvarFkAno.IsNullable = False
            colvarFkAno.IsPrimaryKey = False
            colvarFkAno.IsForeignKey = False
            colvarFkAno.IsReadOnly = False
            schema.Columns.Add(colvarFkAno)

            BaseSchema = schema
            'add this schema to the provider
            'so we can query it later
            DataService.Providers("SubSonicProviderEnsinoBasico").AddSchema("M_Turma", schema)
        End If
    End Sub

#Region "Props"
    <XmlAttribute("Pk_Turma")> _
    Public Property Pk_Turma() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Pk_Turma)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Pk_Turma, value)
        End Set
    End Property

    <XmlAttribute("AnoLectivo")> _
    Public Property AnoLectivo() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.AnoLectivo)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.AnoLectivo, value)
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

    <XmlAttribute("Fk_Ano")> _
    Public Property Fk_Ano() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Fk_Ano)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Fk_Ano, value)
        End Set
    End Property

#End Region

#Region "Columns Struct"
    Public Shared ReadOnly Property Pk_TurmaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(0)
        End Get
    End Property

    Public Structure Columns
        Dim x As Integer
        Public Shared Pk_Turma As String = "Pk_Turma"
        Public Shared AnoLectivo As String = "AnoLectivo"
        Public Shared Designacao As String = "Designacao"
        Public Shared Fk_Ano As String = "Fk_Ano"
    End Structure

#End Region

End Class
End Namespace
