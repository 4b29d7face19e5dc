' Stands in for the school-management suite's generated data class LogotiposRelatoriosProfissional (table LogotiposRelatoriosProfissional).
Imports SubSonic
Imports System.Xml.Serialization
Namespace InovarDal.DALIMAGENS
<Serializable()> _
Public Class LogotiposRelatoriosProfissional
    Inherits ActiveRecord(Of LogotiposRelatoriosProfissional)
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
            Dim schema As New TableSchema.Table("LogotiposRelatoriosProfissional", TableType.Table, DataService.GetInstance("SubSonicProviderImagens"))
            schema.Columns = New TableSchema.TableColumnCollection()
            schema.SchemaName = "dbo"
            'columns
            Dim colvarPkLogotipoRelatorioProfissional As New TableSchema.TableColumn(schema)
            colvarPkLogotipoRelatorioProfissional.ColumnName = "Pk_LogotipoRelatorioProfissional"
            colvarPkLogotipoRelatorioProfissional.DataType = DbType.Int32
            colvarPkLogotipoRelatorioProfissional.MaxLength = 0
            colvarPkLogotipoRelatorioProfissional.AutoIncrement = True
            colvarPkLogotipoRelatorioProfissional.IsNullable = False
            colvarPkLogotipoRelatorioProfissional.IsPrimaryKey = True
            colvarPkLogotipoRelatorioProfissional.IsForeignKey = False
            colvarPkLogotipoRelatorioProfissional.IsReadOnly = False
            schema.Columns.Add(colvarPkLogotipoRelatorioProfissional)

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

            Dim colvarLogotipoEscolaDireita As New TableSchema.TableColumn(schema)
            colvarLogotipoEscolaDireita.ColumnName = "LogotipoEscolaDireita"
            colvarLogotipoEscolaDireita.DataType = DbType.Boolean
            colvarLogotipoEscolaDireita.MaxLength = 0
            colvarLogotipoEscolaDireita.AutoIncrement = False
            colvarLogotipoEscolaDireita.IsNullable = True
            colvarLogotipoEscolaDireita.IsPrimaryKey = False
            colvarLogotipoEscolaDireita.IsForeignKey = False
            colvarLogotipoEscolaDireita.IsReadOnly = False
            schema.Columns.Add(colvarLogotipoEscolaDireita)

            BaseSchema = schema
            'add this schema to the provider
            'so we can query it later
            DataService.Providers("SubSonicProviderImagens").AddSchema("LogotiposRelatoriosProfissional", schema)
        End If
    End Sub

#Region "Props"
    <XmlAttribute("Pk_LogotipoRelatorioProfissional")> _
    Public Property Pk_LogotipoRelatorioProfissional() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Pk_LogotipoRelatorioProfissional)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Pk_LogotipoRelatorioProfissional, value)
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

    <XmlIgnore()> _
    Public Property LogotipoMinisterio() As Byte()
        Get
            Return GetColumnValue(Of Byte())(Columns.LogotipoMinisterio)
        End Get
        Set(ByVal value As Byte())
            SetColumnValue(Columns.LogotipoMinisterio, value)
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

    <XmlAttribute("LogotipoEscolaDireita")> _
    Public Property LogotipoEscolaDireita() As Boolean
        Get
            Dim tempValue As System.Nullable(Of Boolean) = GetColumnValue(Of System.Nullable(Of Boolean))(Columns.LogotipoEscolaDireita)
            If Not (tempValue.HasValue) Then
                Return False
            Else
                Return tempValue.Value
            End If
        End Get
        Set(ByVal value As Boolean)
            SetColumnValue(Columns.LogotipoEscolaDireita, value)
        End Set
    End Property

#End Region

#Region "Columns Struct"
    Public Structure Columns
        Dim x As Integer
        Public Shared Pk_LogotipoRelatorioProfissional As String = "Pk_LogotipoRelatorioProfissional"
        Public Shared Fk_Escola As String = "Fk_Escola"
        Public Shared LogotipoEscola As String = "LogotipoEscola"
        Public Shared LogotipoMinisterio As String = "LogotipoMinisterio"
        Public Shared LogotipoFundoSocialEuropeu As String = "LogotipoFundoSocialEuropeu"
        Public Shared LogotipoEscolaDireita As String = "LogotipoEscolaDireita"
    End Structure

#End Region

End Class
End Namespace
