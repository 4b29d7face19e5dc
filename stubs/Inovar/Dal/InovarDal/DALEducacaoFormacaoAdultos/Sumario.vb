' Stands in for the school-management suite's generated data class Sumario (table S_Sumario).
Imports SubSonic
Imports System.Xml.Serialization
Namespace InovarDal.DALEducacaoFormacaoAdultos
''' <summary>
''' This stub collection adds nothing to ActiveList. SubSonic's generated collection classes also
''' declare their own constructor and Filter methods.
''' </summary>
<Serializable()> _
Public Class SumarioCollection
    Inherits ActiveList(Of Sumario, SumarioCollection)
End Class

<Serializable()> _
Public Class Sumario
    Inherits ActiveRecord(Of Sumario)
    ''' <summary>
    ''' The only constructor in this stub makes a new, unsaved record. SubSonic's generated classes
    ''' also have constructors that load a row by key or by a column value.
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
            Dim schema As New TableSchema.Table("S_Sumario", TableType.Table, DataService.GetInstance("SubSonicProviderEFA"))
            schema.Columns = New TableSchema.TableColumnCollection()
            schema.SchemaName = "dbo"
            'columns
            Dim colvarPkSumario As New TableSchema.TableColumn(schema)
            colvarPkSumario.ColumnName = "Pk_Sumario"
            colvarPkSumario.DataType = DbType.Int32
            colvarPkSumario.MaxLength = 0
            colvarPkSumario.AutoIncrement = True
            colvarPkSumario.IsNullable = False
            colvarPkSumario.IsPrimaryKey = True
            colvarPkSumario.IsForeignKey = False
            colvarPkSumario.IsReadOnly = False
            schema.Columns.Add(colvarPkSumario)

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

            Dim colvarFkModulo As New TableSchema.TableColumn(schema)
            colvarFkModulo.ColumnName = "Fk_Modulo"
            colvarFkModulo.DataType = DbType.Int32
            colvarFkModulo.MaxLength = 0
            colvarFkModulo.AutoIncrement = False
            colvarFkModulo.IsNullable = False
            colvarFkModulo.IsPrimaryKey = False
            colvarFkModulo.IsForeignKey = False
            colvarFkModulo.IsReadOnly = False
            schema.Columns.Add(colvarFkModulo)

            Dim colvarFkProfessor As New TableSchema.TableColumn(schema)
            colvarFkProfessor.ColumnName = "Fk_Professor"
            colvarFkProfessor.DataType = DbType.Int32
            colvarFkProfessor.MaxLength = 0
            colvarFkProfessor.AutoIncrement = False
            colvarFkProfessor.IsNullable = False
            colvarFkProfessor.IsPrimaryKey = False
            colvarFkProfessor.IsForeignKey = False
            colvarFkProfessor.IsReadOnly = False
            schema.Columns.Add(colvarFkProfessor)

            Dim colvarFkDisciplina As New TableSchema.TableColumn(schema)
            colvarFkDisciplina.ColumnName = "Fk_Disciplina"
            colvarFkDisciplina.DataType = DbType.Int32
            colvarFkDisciplina.MaxLength = 0
            colvarFkDisciplina.AutoIncrement = False
            colvarFkDisciplina.IsNullable = True
            colvarFkDisciplina.IsPrimaryKey = False
            colvarFkDisciplina.IsForeignKey = False
            colvarFkDisciplina.IsReadOnly = False
            schema.Columns.Add(colvarFkDisciplina)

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

            Dim colvarHoraInicio As New TableSchema.TableColumn(schema)
            colvarHoraInicio.ColumnName = "HoraInicio"
            colvarHoraInicio.DataType = DbType.AnsiString
            colvarHoraInicio.MaxLength = 255
            colvarHoraInicio.AutoIncrement = False
            colvarHoraInicio.IsNullable = True
            colvarHoraInicio.IsPrimaryKey = False
            colvarHoraInicio.IsForeignKey = False
            colvarHoraInicio.IsReadOnly = False
            schema.Columns.Add(colvarHoraInicio)

            Dim colvarHoraFim As New TableSchema.TableColumn(schema)
            colvarHoraFim.ColumnName = "HoraFim"
            colvarHoraFim.DataType = DbType.AnsiString
            colvarHoraFim.MaxLength = 255
            colvarHoraFim.AutoIncrement = False
            colvarHoraFim.IsNullable = True
            colvarHoraFim.IsPrimaryKey = False
            colvarHoraFim.IsForeignKey = False
            colvarHoraFim.IsReadOnly = False
            schema.Columns.Add(colvarHoraFim)

            Dim colvarTipoModulo As New TableSchema.TableColumn(schema)
            colvarTipoModulo.ColumnName = "TipoModulo"
            colvarTipoModulo.DataType = DbType.AnsiString
            colvarTipoModulo.MaxLength = 255
            colvarTipoModulo.AutoIncrement = False
            colvarTipoModulo.IsNullable = True
            colvarTipoModulo.IsPrimaryKey = False
            colvarTipoModulo.IsForeignKey = False
            colvarTipoModulo.IsReadOnly = False
            schema.Columns.Add(colvarTipoModulo)

            BaseSchema = schema
            'add this schema to the provider
            'so we can query it later
            DataService.Providers("SubSonicProviderEFA").AddSchema("S_Sumario", schema)
        End If
    End Sub

#Region "Props"
    <XmlAttribute("Pk_Sumario")> _
    Public Property Pk_Sumario() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Pk_Sumario)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Pk_Sumario, value)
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

    <XmlAttribute("Fk_Modulo")> _
    Public Property Fk_Modulo() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Fk_Modulo)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Fk_Modulo, value)
        End Set
    End Property

    <XmlAttribute("Fk_Professor")> _
    Public Property Fk_Professor() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Fk_Professor)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Fk_Professor, value)
        End Set
    End Property

    <XmlAttribute("Fk_Disciplina")> _
    Public Property Fk_Disciplina() As Integer
        Get
            Dim tempValue As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Disciplina)
            If Not (tempValue.HasValue) Then
                Return 0
            Else
                Return tempValue.Value
            End If
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Fk_Disciplina, value)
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

    <XmlAttribute("HoraInicio")> _
    Public Property HoraInicio() As String
        Get
            Return GetColumnValue(Of String)(Columns.HoraInicio)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.HoraInicio, value)
        End Set
    End Property

    <XmlAttribute("HoraFim")> _
    Public Property HoraFim() As String
        Get
            Return GetColumnValue(Of String)(Columns.HoraFim)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.HoraFim, value)
        End Set
    End Property

    <XmlAttribute("TipoModulo")> _
    Public Property TipoModulo() As String
        Get
            Return GetColumnValue(Of String)(Columns.TipoModulo)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.TipoModulo, value)
        End Set
    End Property

#End Region

#Region "Columns Struct"
    ''' <summary>
    ''' This stub has static column accessors only for Fk_Modulo (index 2) and Fk_Professor (index
    ''' 3). SubSonic's generated classes expose one for every column. The indexes depend on the
    ''' order in which GetTableSchema adds the columns.
    ''' </summary>
    Public Shared ReadOnly Property Fk_ModuloColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(2)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_ProfessorColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(3)
        End Get
    End Property

    Public Structure Columns
        Dim x As Integer
        Public Shared Pk_Sumario As String = "Pk_Sumario"
        Public Shared Fk_Turma As String = "Fk_Turma"
        Public Shared Fk_Modulo As String = "Fk_Modulo"
        Public Shared Fk_Professor As String = "Fk_Professor"
        Public Shared Fk_Disciplina As String = "Fk_Disciplina"
        Public Shared Data As String = "Data"
        Public Shared HoraInicio As String = "HoraInicio"
        Public Shared HoraFim As String = "HoraFim"
        Public Shared TipoModulo As String = "TipoModulo"
    End Structure

#End Region

End Class
End Namespace
