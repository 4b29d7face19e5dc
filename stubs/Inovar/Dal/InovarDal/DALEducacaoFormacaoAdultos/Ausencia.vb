' Stands in for the school-management suite's generated data class Ausencia (table S_Ausencia).
Imports SubSonic
Imports System.Xml.Serialization
Namespace InovarDal.DALEducacaoFormacaoAdultos
<Serializable()> _
Public Class AusenciaCollection
    Inherits ActiveList(Of Ausencia, AusenciaCollection)
End Class

<Serializable()> _
Public Class Ausencia
    Inherits ActiveRecord(Of Ausencia)
    ''' <summary>
    ''' Unlike the SubSonic-generated class, this stub has no constructor that takes a key, so a row
    ''' cannot be loaded at construction here.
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
            Dim schema As New TableSchema.Table("S_Ausencia", TableType.Table, DataService.GetInstance("SubSonicProviderEFA"))
            schema.Columns = New TableSchema.TableColumnCollection()
            schema.SchemaName = "dbo"
            'columns
            Dim colvarPkAusencia As New TableSchema.TableColumn(schema)
            colvarPkAusencia.ColumnName = "Pk_Ausencia"
            colvarPkAusencia.DataType = DbType.Int32
            colvarPkAusencia.MaxLength = 0
            colvarPkAusencia.AutoIncrement = True
            colvarPkAusencia.IsNullable = False
            colvarPkAusencia.IsPrimaryKey = True
            colvarPkAusencia.IsForeignKey = False
            colvarPkAusencia.IsReadOnly = False
            schema.Columns.Add(colvarPkAusencia)

            Dim colvarFkSumario As New TableSchema.TableColumn(schema)
            colvarFkSumario.ColumnName = "Fk_Sumario"
            colvarFkSumario.DataType = DbType.Int32
            colvarFkSumario.MaxLength = 0
            colvarFkSumario.AutoIncrement = False
            colvarFkSumario.IsNullable = False
            colvarFkSumario.IsPrimaryKey = False
            colvarFkSumario.IsForeignKey = False
            colvarFkSumario.IsReadOnly = False
            schema.Columns.Add(colvarFkSumario)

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

            Dim colvarHorasAusencia As New TableSchema.TableColumn(schema)
            colvarHorasAusencia.ColumnName = "HorasAusencia"
            colvarHorasAusencia.DataType = DbType.AnsiString
            colvarHorasAusencia.MaxLength = 255
            colvarHorasAusencia.AutoIncrement = False
            colvarHorasAusencia.IsNullable = True
            colvarHorasAusencia.IsPrimaryKey = False
            colvarHorasAusencia.IsForeignKey = False
            colvarHorasAusencia.IsReadOnly = False
            schema.Columns.Add(colvarHorasAusencia)

            BaseSchema = schema
            'add this schema to the provider
            'so we can query it later
            DataService.Providers("SubSonicProviderEFA").AddSchema("S_Ausencia", schema)
        End If
    End Sub

#Region "Props"
    <XmlAttribute("Pk_Ausencia")> _
    Public Property Pk_Ausencia() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Pk_Ausencia)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Pk_Ausencia, value)
        End Set
    End Property

    <XmlAttribute("Fk_Sumario")> _
    Public Property Fk_Sumario() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Fk_Sumario)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Fk_Sumario, value)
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

    <XmlAttribute("HorasAusencia")> _
    Public Property HorasAusencia() As String
        Get
            Return GetColumnValue(Of String)(Columns.HorasAusencia)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.HorasAusencia, value)
        End Set
    End Property

#End Region

#Region "Columns Struct"
    Public Structure Columns
        Dim x As Integer
        Public Shared Pk_Ausencia As String = "Pk_Ausencia"
        Public Shared Fk_Sumario As String = "Fk_Sumario"
        Public Shared Fk_Aluno As String = "Fk_Aluno"
        Public Shared HorasAusencia As String = "HorasAusencia"
    End Structure

#End Region

End Class
End Namespace
