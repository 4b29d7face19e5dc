' Stands in for the school-management suite's generated data class ProfessorSumario (table P_ProfessorSumario).
Imports SubSonic
Imports System.Xml.Serialization
Namespace InovarDal.DALENSINOBASICO
<Serializable()> _
Public Class ProfessorSumario
    Inherits ActiveRecord(Of ProfessorSumario)
    ''' <summary>
    ''' This stub has only the parameterless constructor, which marks the record as new.
    ''' SubSonic-generated record classes also have a constructor that takes a key value and loads
    ''' the matching row, as the Turma stub does.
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
            Dim schema As New TableSchema.Table("P_ProfessorSumario", TableType.Table, DataService.GetInstance("SubSonicProviderEnsinoBasico"))
            schema.Columns = New TableSchema.TableColumnCollection()
            schema.SchemaName = "dbo"
            'columns
            Dim colvarPkProfessorSumario As New TableSchema.TableColumn(schema)
            colvarPkProfessorSumario.ColumnName = "Pk_ProfessorSumario"
            colvarPkProfessorSumario.DataType = DbType.Int32
            colvarPkProfessorSumario.MaxLength = 0
            colvarPkProfessorSumario.AutoIncrement = True
            colvarPkProfessorSumario.IsNullable = False
            colvarPkProfessorSumario.IsPrimaryKey = True
            colvarPkProfessorSumario.IsForeignKey = False
            colvarPkProfessorSumario.IsReadOnly = False
            schema.Columns.Add(colvarPkProfessorSumario)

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

            Dim colvarDataSumario As New TableSchema.TableColumn(schema)
            colvarDataSumario.ColumnName = "DataSumario"
            colvarDataSumario.DataType = DbType.DateTime
            colvarDataSumario.MaxLength = 0
            colvarDataSumario.AutoIncrement = False
            colvarDataSumario.IsNullable = False
            colvarDataSumario.IsPrimaryKey = False
            colvarDataSumario.IsForeignKey = False
            colvarDataSumario.IsReadOnly = False
            schema.Columns.Add(colvarDataSumario)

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

            BaseSchema = schema
            'add this schema to the provider
            'so we can query it later
            DataService.Providers("SubSonicProviderEnsinoBasico").AddSchema("P_ProfessorSumario", schema)
        End If
    End Sub

#Region "Props"
    <XmlAttribute("Pk_ProfessorSumario")> _
    Public Property Pk_ProfessorSumario() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Pk_ProfessorSumario)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Pk_ProfessorSumario, value)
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

    <XmlAttribute("Fk_Turma")> _
    Public Property Fk_Turma() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Fk_Turma)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Fk_Turma, value)
        End Set
    End Property

    <XmlAttribute("DataSumario")> _
    Public Property DataSumario() As DateTime
        Get
            Return GetColumnValue(Of DateTime)(Columns.DataSumario)
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.DataSumario, value)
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

#End Region

#Region "Columns Struct"
    Public Shared ReadOnly Property Fk_TurmaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(2)
        End Get
    End Property

    Public Structure Columns
        Dim x As Integer
        Public Shared Pk_ProfessorSumario As String = "Pk_ProfessorSumario"
        Public Shared Fk_Professor As String = "Fk_Professor"
        Public Shared Fk_Turma As String = "Fk_Turma"
        Public Shared DataSumario As String = "DataSumario"
        Public Shared HoraInicio As String = "HoraInicio"
        Public Shared HoraFim As String = "HoraFim"
    End Structure

#End Region

End Class
End Namespace
