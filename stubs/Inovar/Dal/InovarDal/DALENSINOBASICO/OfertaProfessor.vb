' Stands in for the school-management suite's generated data class OfertaProfessor (table M_OfertaProfessor).
Imports SubSonic
Imports System.Xml.Serialization
Namespace InovarDal.DALENSINOBASICO
<Serializable()> _
Public Class OfertaProfessor
    Inherits ActiveRecord(Of OfertaProfessor)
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
            Dim schema As New TableSchema.Table("M_OfertaProfessor", TableType.Table, DataService.GetInstance("SubSonicProviderEnsinoBasico"))
            schema.Columns = New TableSchema.TableColumnCollection()
            schema.SchemaName = "dbo"
            'columns
            Dim colvarPkOfertaProfessor As New TableSchema.TableColumn(schema)
            colvarPkOfertaProfessor.ColumnName = "Pk_OfertaProfessor"
            colvarPkOfertaProfessor.DataType = DbType.Int32
            colvarPkOfertaProfessor.MaxLength = 0
            colvarPkOfertaProfessor.AutoIncrement = True
            colvarPkOfertaProfessor.IsNullable = False
            colvarPkOfertaProfessor.IsPrimaryKey = True
            colvarPkOfertaProfessor.IsForeignKey = False
            colvarPkOfertaProfessor.IsReadOnly = False
            schema.Columns.Add(colvarPkOfertaProfessor)

            Dim colvarFkOfertaTurno As New TableSchema.TableColumn(schema)
            colvarFkOfertaTurno.ColumnName = "Fk_OfertaTurno"
            colvarFkOfertaTurno.DataType = DbType.Int32
            colvarFkOfertaTurno.MaxLength = 0
            colvarFkOfertaTurno.AutoIncrement = False
            colvarFkOfertaTurno.IsNullable = False
            colvarFkOfertaTurno.IsPrimaryKey = False
            colvarFkOfertaTurno.IsForeignKey = False
            colvarFkOfertaTurno.IsReadOnly = False
            schema.Columns.Add(colvarFkOfertaTurno)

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

            BaseSchema = schema
            'add this schema to the provider
            'so we can query it later
            DataService.Providers("SubSonicProviderEnsinoBasico").AddSchema("M_OfertaProfessor", schema)
        End If
    End Sub

#Region "Props"
    <XmlAttribute("Pk_OfertaProfessor")> _
    Public Property Pk_OfertaProfessor() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Pk_OfertaProfessor)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Pk_OfertaProfessor, value)
        End Set
    End Property

    <XmlAttribute("Fk_OfertaTurno")> _
    Public Property Fk_OfertaTurno() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Fk_OfertaTurno)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Fk_OfertaTurno, value)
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

#End Region

#Region "Columns Struct"
    Public Structure Columns
        Dim x As Integer
        Public Shared Pk_OfertaProfessor As String = "Pk_OfertaProfessor"
        Public Shared Fk_OfertaTurno As String = "Fk_OfertaTurno"
        Public Shared Fk_Professor As String = "Fk_Professor"
    End Structure

#End Region

End Class
End Namespace
