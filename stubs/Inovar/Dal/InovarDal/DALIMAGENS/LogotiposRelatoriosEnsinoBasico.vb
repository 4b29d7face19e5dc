' Stands in for the school-management suite's generated data class LogotiposRelatoriosEnsinoBasico (table LogotiposRelatoriosEnsinoBasico).
Imports SubSonic
Imports System.Xml.Serialization
Namespace InovarDal.DALIMAGENS
''' <summary>
''' Unlike a class made from SubSonic's standard record template, this stub has no shared Schema
''' property, no paired collection class, no FetchByID, Insert or Update helpers, and no constructor
''' that loads by primary key; records can only be created new or loaded by a column name and value.
''' </summary>
<Serializable()> _
Public Class LogotiposRelatoriosEnsinoBasico
    Inherits ActiveRecord(Of LogotiposRelatoriosEnsinoBasico)
    Public Sub New()
        SetSQLProps()
        InitSetDefaults()
        MarkNew()
    End Sub

    Private Sub InitSetDefaults()
        SetDefaults()
    End Sub

    Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByParam(columnName, columnValue)
    End Sub

    Protected Shared Sub SetSQLProps()
        GetTableSchema()
    End Sub

    Private Shared Sub GetTableSchema()
        If Not IsSchemaInitialized Then
            'Schema declaration
            Dim schema As New TableSchema.Table("LogotiposRelatoriosEnsinoBasico", TableType.Table, DataService.GetInstance("SubSonicProviderImagens"))
            schema.Columns = New TableSchema.TableColumnCollection()
            schema.SchemaName = "dbo"
            'columns
            Dim colvarPkLogotiposRelatoriosEnsinoBasico As New TableSchema.TableColumn(schema)
            colvarPkLogotiposRelatoriosEnsinoBasico.ColumnName = "Pk_LogotiposRelatoriosEnsinoBasico"
            colvarPkLogotiposRelatoriosEnsinoBasico.DataType = DbType.Int32
            colvarPkLogotiposRelatoriosEnsinoBasico.MaxLength = 0
            colvarPkLogotiposRelatoriosEnsinoBasico.AutoIncrement = True
            colvarPkLogotiposRelatoriosEnsinoBasico.IsNullable = False
            colvarPkLogotiposRelatoriosEnsinoBasico.IsPrimaryKey = True
            colvarPkLogotiposRelatoriosEnsinoBasico.IsForeignKey = False
            colvarPkLogotiposRelatoriosEnsinoBasico.IsReadOnly = False
            schema.Columns.Add(colvarPkLogotiposRelatoriosEnsinoBasico)

            Dim colvarFkEscola As New TableSchema.TableColumn(schema)
            colvarFkEscola.ColumnName = "Fk_Escola"
            colvarFkEscola.DataType = DbType.Int32
            colvarFkEscola.MaxLength = 0
            colvarFkEscola.AutoIncrement = False
            colvarFkEscola.IsNullable = False
            colvarFkEscola.IsPrimaryKey = False
            colvarFkEscola.IsForeignKey = False
            colvarFkEscola.IsReadOnly = False
            schema.Columns.Add(colvarFkEscola)

            Dim colvarLogotipoEscola As New TableSchema.TableColumn(schema)
            colvarLogotipoEscola.ColumnName = "LogotipoEscola"
            colvarLogotipoEscola.DataType = DbType.Binary
            colvarLogotipoEscola.MaxLength = 0
            colvarLogotipoEscola.AutoIncrement = False
            colvarLogotipoEscola.IsNullable = True
            colvarLogotipoEscola.IsPrimaryKey = False
            colvarLogotipoEscola.IsForeignKey = False
            colvarLogotipoEscola.IsReadOnly = False
            schema.Columns.Add(colvarLogotipoEscola)

            Dim colvarLogotipoEscolaNaImpressao As New TableSchema.TableColumn(schema)
            colvarLogotipoEscolaNaImpressao.ColumnName = "LogotipoEscolaNaImpressao"
            colvarLogotipoEscolaNaImpressao.DataType = DbType.Boolean
            colvarLogotipoEscolaNaImpressao.MaxLength = 0
            colvarLogotipoEscolaNaImpressao.AutoIncrement = False
            colvarLogotipoEscolaNaImpressao.IsNullable = False
            colvarLogotipoEscolaNaImpressao.IsPrimaryKey = False
            colvarLogotipoEscolaNaImpressao.IsForeignKey = False
            colvarLogotipoEscolaNaImpressao.IsReadOnly = False
            schema.Columns.Add(colvarLogotipoEscolaNaImpressao)

            Dim colvarLogotipoEscolaPosicao As New TableSchema.TableColumn(schema)
            colvarLogotipoEscolaPosicao.ColumnName = "LogotipoEscolaPosicao"
            colvarLogotipoEscolaPosicao.DataType = DbType.AnsiString
            colvarLogotipoEscolaPosicao.MaxLength = 255
            colvarLogotipoEscolaPosicao.AutoIncrement = False
            colvarLogotipoEscolaPosicao.IsNullable = True
            colvarLogotipoEscolaPosicao.IsPrimaryKey = False
            colvarLogotipoEscolaPosicao.IsForeignKey = False
            colvarLogotipoEscolaPosicao.IsReadOnly = False
            schema.Columns.Add(colvarLogotipoEscolaPosicao)

            Dim colvarLogotipoMinisterio As New TableSchema.TableColumn(schema)
            colvarLogotipoMinisterio.ColumnName = "LogotipoMinisterio"
            colvarLogotipoMinisterio.DataType = DbType.Binary
            colvarLogotipoMinisterio.MaxLength = 0
            colvarLogotipoMinisterio.AutoIncrement = False
            colvarLogotipoMinisterio.IsNullable = True
            colvarLogotipoMinisterio.IsPrimaryKey = False
            colvarLogotipoMinisterio.IsForeignKey = False
            colvarLogotipoMinisterio.IsReadOnly = False
            schema.Columns.Add(colvarLogotipoMinisterio)

            Dim colvarLogotipoMinisterioNaImpressao As New TableSchema.TableColumn(schema)
            colvarLogotipoMinisterioNaImpressao.ColumnName = "LogotipoMinisterioNaImpressao"
            colvarLogotipoMinisterioNaImpressao.DataType = DbType.Boolean
            colvarLogotipoMinisterioNaImpressao.MaxLength = 0
            colvarLogotipoMinisterioNaImpressao.AutoIncrement = False
            colvarLogotipoMinisterioNaImpressao.IsNullable = False
            colvarLogotipoMinisterioNaImpressao.IsPrimaryKey = False
            colvarLogotipoMinisterioNaImpressao.IsForeignKey = False
            colvarLogotipoMinisterioNaImpressao.IsReadOnly = False
            schema.Columns.Add(colvarLogotipoMinisterioNaImpressao)

            Dim colvarLogotipoMinisterioPosicao As New TableSchema.TableColumn(schema)
            colvarLogotipoMinisterioPosicao.ColumnName = "LogotipoMinisterioPosicao"
            colvarLogotipoMinisterioPosicao.DataType = DbType.AnsiString
            colvarLogotipoMinisterioPosicao.MaxLength = 255
            colvarLogotipoMinisterioPosicao.AutoIncrement = False
            colvarLogotipoMinisterioPosicao.IsNullable = True
            colvarLogotipoMinisterioPosicao.IsPrimaryKey = False
            colvarLogotipoMinisterioPosicao.IsForeignKey = False
            colvarLogotipoMinisterioPosicao.IsReadOnly = False
            schema.Columns.Add(colvarLogotipoMinisterioPosicao)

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

            Dim colvarLogotipoFundoSocialEuropeuNaImpressao As New TableSchema.TableColumn(schema)
            colvarLogotipoFundoSocialEuropeuNaImpressao.ColumnName = "LogotipoFundoSocialEuropeuNaImpressao"
            colvarLogotipoFundoSocialEuropeuNaImpressao.DataType = DbType.Boolean
            colvarLogotipoFundoSocialEuropeuNaImpressao.MaxLength = 0
            colvarLogotipoFundoSocialEuropeuNaImpressao.AutoIncrement = False
            colvarLogotipoFundoSocialEuropeuNaImpressao.IsNullable = False
            colvarLogotipoFundoSocialEuropeuNaImpressao.IsPrimaryKey = False
            colvarLogotipoFundoSocialEuropeuNaImpressao.IsForeignKey = False
            colvarLogotipoFundoSocialEuropeuNaImpressao.IsReadOnly = False
            schema.Columns.Add(colvarLogotipoFundoSocialEuropeuNaImpressao)

            Dim colvarLogotipoFundoSocialEuropeuPosicao As New TableSchema.TableColumn(schema)
            colvarLogotipoFundoSocialEuropeuPosicao.ColumnName = "LogotipoFundoSocialEuropeuPosicao"
            colvarLogotipoFundoSocialEuropeuPosicao.DataType = DbType.AnsiString
            colvarLogotipoFundoSocialEuropeuPosicao.MaxLength = 255
            colvarLogotipoFundoSocialEuropeuPosicao.AutoIncrement = False
            colvarLogotipoFundoSocialEuropeuPosicao.IsNullable = True
            colvarLogotipoFundoSocialEuropeuPosicao.IsPrimaryKey = False
            colvarLogotipoFundoSocialEuropeuPosicao.IsForeignKey = False
            colvarLogotipoFundoSocialEuropeuPosicao.IsReadOnly = False
            schema.Columns.Add(colvarLogotipoFundoSocialEuropeuPosicao)

            BaseSchema = schema
            'add this schema to the provider
            'so we can query it later
            DataService.Providers("SubSonicProviderImagens").AddSchema("LogotiposRelatoriosEnsinoBasico", schema)
        End If
    End Sub

#Region "Props"
    <XmlAttribute("Pk_LogotiposRelatoriosEnsinoBasico")> _
    Public Property Pk_LogotiposRelatoriosEnsinoBasico() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Pk_LogotiposRelatoriosEnsinoBasico)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Pk_LogotiposRelatoriosEnsinoBasico, value)
        End Set
    End Property

    <XmlAttribute("Fk_Escola")> _
    Public Property Fk_Escola() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Fk_Escola)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Fk_Escola, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property LogotipoEscola() As Byte()
        Get
            Return GetColumnValue(Of Byte())(Columns.LogotipoEscola)
        End Get
        Set(ByVal value As Byte())
            SetColumnValue(Columns.LogotipoEscola, value)
        End Set
    End Property

    <XmlAttribute("LogotipoEscolaNaImpressao")> _
    Public Property LogotipoEscolaNaImpressao() As Boolean
        Get
            Return GetColumnValue(Of Boolean)(Columns.LogotipoEscolaNaImpressao)
        End Get
        Set(ByVal value As Boolean)
            SetColumnValue(Columns.LogotipoEscolaNaImpressao, value)
        End Set
    End Property

    <XmlAttribute("LogotipoEscolaPosicao")> _
    Public Property LogotipoEscolaPosicao() As String
        Get
            Return GetColumnValue(Of String)(Columns.LogotipoEscolaPosicao)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.LogotipoEscolaPosicao, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property LogotipoMinisterio() As Byte()
        Get
            Return GetColumnValue(Of Byte())(Columns.LogotipoMinisterio)
        End Get
        Set(ByVal value As Byte())
            SetColumnValue(Columns.LogotipoMinisterio, value)
        End Set
    End Property

    <XmlAttribute("LogotipoMinisterioNaImpressao")> _
    Public Property LogotipoMinisterioNaImpressao() As Boolean
        Get
            Return GetColumnValue(Of Boolean)(Columns.LogotipoMinisterioNaImpressao)
        End Get
        Set(ByVal value As Boolean)
            SetColumnValue(Columns.LogotipoMinisterioNaImpressao, value)
        End Set
    End Property

    <XmlAttribute("LogotipoMinisterioPosicao")> _
    Public Property LogotipoMinisterioPosicao() As String
        Get
            Return GetColumnValue(Of String)(Columns.LogotipoMinisterioPosicao)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.LogotipoMinisterioPosicao, value)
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

    <XmlAttribute("LogotipoFundoSocialEuropeuNaImpressao")> _
    Public Property LogotipoFundoSocialEuropeuNaImpressao() As Boolean
        Get
            Return GetColumnValue(Of Boolean)(Columns.LogotipoFundoSocialEuropeuNaImpressao)
        End Get
        Set(ByVal value As Boolean)
            SetColumnValue(Columns.LogotipoFundoSocialEuropeuNaImpressao, value)
        End Set
    End Property

    <XmlAttribute("LogotipoFundoSocialEuropeuPosicao")> _
    Public Property LogotipoFundoSocialEuropeuPosicao() As String
        Get
            Return GetColumnValue(Of String)(Columns.LogotipoFundoSocialEuropeuPosicao)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.LogotipoFundoSocialEuropeuPosicao, value)
        End Set
    End Property

#End Region

#Region "Columns Struct"
    Public Structure Columns
        Dim x As Integer
        Public Shared Pk_LogotiposRelatoriosEnsinoBasico As String = "Pk_LogotiposRelatoriosEnsinoBasico"
        Public Shared Fk_Escola As String = "Fk_Escola"
        Public Shared LogotipoEscola As String = "LogotipoEscola"
        Public Shared LogotipoEscolaNaImpressao As String = "LogotipoEscolaNaImpressao"
        Public Shared LogotipoEscolaPosicao As String = "LogotipoEscolaPosicao"
        Public Shared LogotipoMinisterio As String = "LogotipoMinisterio"
        Public Shared LogotipoMinisterioNaImpressao As String = "LogotipoMinisterioNaImpressao"
        Public Shared LogotipoMinisterioPosicao As String = "LogotipoMinisterioPosicao"
        Public Shared LogotipoFundoSocialEuropeu As String = "LogotipoFundoSocialEuropeu"
        Public Shared LogotipoFundoSocialEuropeuNaImpressao As String = "LogotipoFundoSocialEuropeuNaImpressao"
        Public Shared LogotipoFundoSocialEuropeuPosicao As String = "LogotipoFundoSocialEuropeuPosicao"
    End Structure

#End Region

End Class
End Namespace
