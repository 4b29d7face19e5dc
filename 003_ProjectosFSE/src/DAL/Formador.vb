' Maps the dbo.Formador table onto a SubSonic active-record class. The table's seventeen columns
' are described once in a shared schema, and each column is exposed as a typed property over the
' base class's column store. GetTableSchema builds the schema lazily, and every constructor and
' the Schema property trigger it. The schema is registered with the ProjectosFseProvider, so query
' builders such as CreateQuery and LoadCursoForProjecto can resolve column names. The Columns
' structure supplies the name strings that the property accessors pass to GetColumnValue and
' SetColumnValue. The XxxColumn properties return schema entries by position, so both must stay in
' step with the order in which GetTableSchema adds columns. The shared Insert and Update helpers
' build a fresh instance from their arguments and save it under the current user's name.
Option Strict On
Option Explicit On

Imports SubSonic
Imports SubSonic.Extensions
Imports System
Imports System.Data
Imports System.Data.Common
Imports System.Xml.Serialization
Imports System.ComponentModel
Imports ProjectosFSE.DAL
Imports ProjectosFSE.Dto

Namespace DAL
''' <summary>
''' Serializable so instances can pass through binary serialization. The generic ActiveRecord base
''' holds the column values, the new-record flag and the shared BaseSchema that this class fills in.
''' </summary>
<Serializable()> _
Public Class Formador
    Inherits ActiveRecord(Of Formador)

    Public Function MapToView(ByVal proj As Projecto) As ProjectosFSE.Dto.FormadorView
        Return Nothing
    End Function

    ''' <summary>
    ''' Finds the FormadorEmAccao row that links this Formador to an Accao row of the given
    ''' Projecto. FormadorEmAccao is joined to Accao on the Accao key, and Accao to Projecto on the
    ''' Projecto key. The result is then filtered by proj.Pk_Projecto and by this instance's own
    ''' Pk_Formador.
    ''' </summary>
    Public Function LoadCursoForProjecto(ByVal proj As Projecto) As FormadorEmAccao
        ' The filter reads Pk_Formador from the current instance, so call this on a loaded record.
        ' ExecuteSingle materialises one row, so if this Formador is linked to two Accao rows of
        ' the same Projecto, only one of them comes back.
        Return DB.Select() _
             .From(FormadorEmAccao.Schema) _
             .InnerJoin(Accao.Pk_AccaoColumn, FormadorEmAccao.Fk_AccaoColumn) _
             .InnerJoin(Projecto.Pk_ProjectoColumn, Accao.Fk_ProjectoColumn) _
             .Where(Projecto.Columns.Pk_Projecto).IsEqualTo(proj.Pk_Projecto) _
             .And(FormadorEmAccao.Columns.Fk_Formador).IsEqualTo(Pk_Formador) _
             .ExecuteSingle(Of FormadorEmAccao)()
    End Function

    ''' <summary>
    ''' Constructor for a brand-new row. SetSQLProps runs first so the shared schema exists before
    ''' defaults are applied. MarkNew comes last and flags the instance so that a later Save inserts
    ''' it.
    ''' </summary>
    Public Sub New()
        SetSQLProps()
        InitSetDefaults()
        MarkNew()
    End Sub

    ''' <summary>
    ''' Alternative new-row constructor. With True, database-side defaults are forced in through
    ''' ForceDefaults. With False, no defaults are applied at all, unlike the parameterless
    ''' constructor, which always calls SetDefaults.
    ''' </summary>
    Public Sub New(ByVal useDatabaseDefaults As Boolean)
        SetSQLProps()
        If useDatabaseDefaults Then ForceDefaults()
        MarkNew()
    End Sub

    ''' <summary>
    ''' Single defaulting step shared by the parameterless constructor and both loading
    ''' constructors.
    ''' </summary>
    Private Sub InitSetDefaults()
        SetDefaults()
    End Sub

    ''' <summary>
    ''' Loads an existing row by primary key. Defaults are applied first and then overwritten by
    ''' whatever LoadByKey reads. MarkNew is not called here, unlike the two new-row constructors.
    ''' </summary>
    Public Sub New(ByVal keyID As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByKey(keyID)
    End Sub

    ''' <summary>
    ''' Loads the row matching one column value. columnName should be one of the Columns strings,
    ''' for example Formador.Columns.NIF, so that it matches a column described in the schema.
    ''' </summary>
    Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByParam(columnName, columnValue)
    End Sub

    ''' <summary>
    ''' Shared entry point for building the schema. It can be called repeatedly, because
    ''' GetTableSchema only builds anything while IsSchemaInitialized is false.
    ''' </summary>
    Protected Shared Sub SetSQLProps()
        GetTableSchema()
    End Sub

    Public Shared ReadOnly Property Schema() As TableSchema.Table
        Get
            ' Builds the schema on first access. Static helpers such as CreateQuery and the
            ' XxxColumn properties therefore work even before any instance has been constructed.
            If BaseSchema Is Nothing Then SetSQLProps()
            Return BaseSchema
        End Get
    End Property

    ''' <summary>
    ''' Describes the table column by column in a fixed order. That order defines the positions read
    ''' by Pk_FormadorColumn through Fk_ProjectoColumn, so inserting or reordering a column here
    ''' shifts every index after it.
    ''' </summary>
    Private Shared Sub GetTableSchema()
        If Not IsSchemaInitialized Then
            ' The provider name ties this schema to one configured data provider. It must match
            ' the name used with AddSchema at the end of this method.
            Dim tblSchema As TableSchema.Table = New TableSchema.Table("Formador", TableType.Table, DataService.GetInstance("ProjectosFseProvider"))
            tblSchema.Columns = New TableSchema.TableColumnCollection()
            tblSchema.SchemaName = "dbo"

            ' Integer identity key. AutoIncrement marks it as assigned by the database, which is
            ' why Insert never sets Pk_Formador while Update must.
            Dim colvarPk_Formador As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            colvarPk_Formador.ColumnName = "Pk_Formador"
            colvarPk_Formador.DataType = DbType.Int32
            colvarPk_Formador.MaxLength = 0
            colvarPk_Formador.AutoIncrement = True
            colvarPk_Formador.IsNullable = False
            colvarPk_Formador.IsPrimaryKey = True
            colvarPk_Formador.IsForeignKey = False
            colvarPk_Formador.IsReadOnly = False
            tblSchema.Columns.Add(colvarPk_Formador)

            ' Fk_Professor, Fk_Vinculo and Fk_Projecto are all described with IsForeignKey False,
            ' so this schema carries no relationship metadata for them. LoadCursoForProjecto
            ' spells its joins out explicitly instead.
            Dim colvarFk_Professor As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            colvarFk_Professor.ColumnName = "Fk_Professor"
            colvarFk_Professor.DataType = DbType.Int32
            colvarFk_Professor.MaxLength = 0
            colvarFk_Professor.AutoIncrement = False
            colvarFk_Professor.IsNullable = False
            colvarFk_Professor.IsPrimaryKey = False
            colvarFk_Professor.IsForeignKey = False
            colvarFk_Professor.IsReadOnly = False
            tblSchema.Columns.Add(colvarFk_Professor)

            Dim colvarFk_Vinculo As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            colvarFk_Vinculo.ColumnName = "Fk_Vinculo"
            colvarFk_Vinculo.DataType = DbType.Int32
            colvarFk_Vinculo.MaxLength = 0
            colvarFk_Vinculo.AutoIncrement = False
            colvarFk_Vinculo.IsNullable = False
            colvarFk_Vinculo.IsPrimaryKey = False
            colvarFk_Vinculo.IsForeignKey = False
            colvarFk_Vinculo.IsReadOnly = False
            tblSchema.Columns.Add(colvarFk_Vinculo)

            ' Nome, NumeroProcesso and NumeroDocumentoIdentificacao are the last non-nullable
            ' columns. Nome is AnsiString (non-Unicode) up to 250 characters, while the two number
            ' columns use DbType.String (Unicode) up to 50.
            Dim colvarNome As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            colvarNome.ColumnName = "Nome"
            colvarNome.DataType = DbType.AnsiString
            colvarNome.MaxLength = 250
            colvarNome.AutoIncrement = False
            colvarNome.IsNullable = False
            colvarNome.IsPrimaryKey = False
            colvarNome.IsForeignKey = False
            colvarNome.IsReadOnly = False
            tblSchema.Columns.Add(colvarNome)

            Dim colvarNumeroProcesso As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            colvarNumeroProcesso.ColumnName = "NumeroProcesso"
            colvarNumeroProcesso.DataType = DbType.String
            colvarNumeroProcesso.MaxLength = 50
            colvarNumeroProcesso.AutoIncrement = False
            colvarNumeroProcesso.IsNullable = False
            colvarNumeroProcesso.IsPrimaryKey = False
            colvarNumeroProcesso.IsForeignKey = False
            colvarNumeroProcesso.IsReadOnly = False
            tblSchema.Columns.Add(colvarNumeroProcesso)

            Dim colvarNumeroDocumentoIdentificacao As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            colvarNumeroDocumentoIdentificacao.ColumnName = "NumeroDocumentoIdentificacao"
            colvarNumeroDocumentoIdentificacao.DataType = DbType.String
            colvarNumeroDocumentoIdentificacao.MaxLength = 50
            colvarNumeroDocumentoIdentificacao.AutoIncrement = False
            colvarNumeroDocumentoIdentificacao.IsNullable = False
            colvarNumeroDocumentoIdentificacao.IsPrimaryKey = False
            colvarNumeroDocumentoIdentificacao.IsForeignKey = False
            colvarNumeroDocumentoIdentificacao.IsReadOnly = False
            tblSchema.Columns.Add(colvarNumeroDocumentoIdentificacao)

            ' From NIF onward every column is nullable. The string ones simply read back Nothing
            ' for NULL, while Tipo, Independente and Fk_Projecto get companion HasValue properties
            ' below.
            Dim colvarNIF As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            colvarNIF.ColumnName = "NIF"
            colvarNIF.DataType = DbType.AnsiString
            colvarNIF.MaxLength = 50
            colvarNIF.AutoIncrement = False
            colvarNIF.IsNullable = True
            colvarNIF.IsPrimaryKey = False
            colvarNIF.IsForeignKey = False
            colvarNIF.IsReadOnly = False
            tblSchema.Columns.Add(colvarNIF)

            Dim colvarTipo As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            colvarTipo.ColumnName = "Tipo"
            colvarTipo.DataType = DbType.Int32
            colvarTipo.MaxLength = 0
            colvarTipo.AutoIncrement = False
            colvarTipo.IsNullable = True
            colvarTipo.IsPrimaryKey = False
            colvarTipo.IsForeignKey = False
            colvarTipo.IsReadOnly = False
            tblSchema.Columns.Add(colvarTipo)

            Dim colvarIndependente As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            colvarIndependente.ColumnName = "Independente"
            colvarIndependente.DataType = DbType.Boolean
            colvarIndependente.MaxLength = 0
            colvarIndependente.AutoIncrement = False
            colvarIndependente.IsNullable = True
            colvarIndependente.IsPrimaryKey = False
            colvarIndependente.IsForeignKey = False
            colvarIndependente.IsReadOnly = False
            tblSchema.Columns.Add(colvarIndependente)

            ' NumeroCAP through Email are all nullable AnsiString columns capped at 500
            ' characters.
            Dim colvarNumeroCAP As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            colvarNumeroCAP.ColumnName = "NumeroCAP"
            colvarNumeroCAP.DataType = DbType.AnsiString
            colvarNumeroCAP.MaxLength = 500
            colvarNumeroCAP.AutoIncrement = False
            colvarNumeroCAP.IsNullable = True
            colvarNumeroCAP.IsPrimaryKey = False
            colvarNumeroCAP.IsForeignKey = False
            colvarNumeroCAP.IsReadOnly = False
            tblSchema.Columns.Add(colvarNumeroCAP)

            Dim colvarValidadeCAP As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            colvarValidadeCAP.ColumnName = "ValidadeCAP"
            colvarValidadeCAP.DataType = DbType.AnsiString
            colvarValidadeCAP.MaxLength = 500
            colvarValidadeCAP.AutoIncrement = False
            colvarValidadeCAP.IsNullable = True
            colvarValidadeCAP.IsPrimaryKey = False
            colvarValidadeCAP.IsForeignKey = False
            colvarValidadeCAP.IsReadOnly = False
            tblSchema.Columns.Add(colvarValidadeCAP)

            Dim colvarMorada As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            colvarMorada.ColumnName = "Morada"
            colvarMorada.DataType = DbType.AnsiString
            colvarMorada.MaxLength = 500
            colvarMorada.AutoIncrement = False
            colvarMorada.IsNullable = True
            colvarMorada.IsPrimaryKey = False
            colvarMorada.IsForeignKey = False
            colvarMorada.IsReadOnly = False
            tblSchema.Columns.Add(colvarMorada)

            Dim colvarCodigoPostal As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            colvarCodigoPostal.ColumnName = "CodigoPostal"
            colvarCodigoPostal.DataType = DbType.AnsiString
            colvarCodigoPostal.MaxLength = 500
            colvarCodigoPostal.AutoIncrement = False
            colvarCodigoPostal.IsNullable = True
            colvarCodigoPostal.IsPrimaryKey = False
            colvarCodigoPostal.IsForeignKey = False
            colvarCodigoPostal.IsReadOnly = False
            tblSchema.Columns.Add(colvarCodigoPostal)

            Dim colvarTelefone As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            colvarTelefone.ColumnName = "Telefone"
            colvarTelefone.DataType = DbType.AnsiString
            colvarTelefone.MaxLength = 500
            colvarTelefone.AutoIncrement = False
            colvarTelefone.IsNullable = True
            colvarTelefone.IsPrimaryKey = False
            colvarTelefone.IsForeignKey = False
            colvarTelefone.IsReadOnly = False
            tblSchema.Columns.Add(colvarTelefone)

            Dim colvarPais As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            colvarPais.ColumnName = "Pais"
            colvarPais.DataType = DbType.AnsiString
            colvarPais.MaxLength = 500
            colvarPais.AutoIncrement = False
            colvarPais.IsNullable = True
            colvarPais.IsPrimaryKey = False
            colvarPais.IsForeignKey = False
            colvarPais.IsReadOnly = False
            tblSchema.Columns.Add(colvarPais)

            Dim colvarEmail As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            colvarEmail.ColumnName = "Email"
            colvarEmail.DataType = DbType.AnsiString
            colvarEmail.MaxLength = 500
            colvarEmail.AutoIncrement = False
            colvarEmail.IsNullable = True
            colvarEmail.IsPrimaryKey = False
            colvarEmail.IsForeignKey = False
            colvarEmail.IsReadOnly = False
            tblSchema.Columns.Add(colvarEmail)

            Dim colvarFk_Projecto As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            colvarFk_Projecto.ColumnName = "Fk_Projecto"
            colvarFk_Projecto.DataType = DbType.Int32
            colvarFk_Projecto.MaxLength = 0
            colvarFk_Projecto.AutoIncrement = False
            colvarFk_Projecto.IsNullable = True
            colvarFk_Projecto.IsPrimaryKey = False
            colvarFk_Projecto.IsForeignKey = False
            colvarFk_Projecto.IsReadOnly = False
            tblSchema.Columns.Add(colvarFk_Projecto)

            ' BaseSchema is assigned only after all seventeen columns are added. The same object
            ' is then registered with the provider under the table name, so provider-level lookups
            ' of Formador resolve to this description.
            BaseSchema = tblSchema
            DataService.Providers("ProjectosFseProvider").AddSchema("Formador", tblSchema)
        End If
    End Sub

    ''' <summary>
    ''' Returns a SubSonic Query over this table. Going through Schema makes sure the description is
    ''' built first.
    ''' </summary>
    Public Shared Function CreateQuery() As Query
        Return New Query(Schema)
    End Function

    ''' <summary>
    ''' XmlAttribute serializes each column as an attribute with the same name. Getters and setters
    ''' go through the base class's column store, keyed by the Columns name strings.
    ''' </summary>
    <XmlAttribute("Pk_Formador")> _
    Public Property Pk_Formador() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Pk_Formador)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Pk_Formador, value)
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

    <XmlAttribute("Fk_Vinculo")> _
    Public Property Fk_Vinculo() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Fk_Vinculo)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Fk_Vinculo, value)
        End Set
    End Property

    <XmlAttribute("Nome")> _
    Public Property Nome() As String
        Get
            Return GetColumnValue(Of String)(Columns.Nome)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.Nome, value)
        End Set
    End Property

    <XmlAttribute("NumeroProcesso")> _
    Public Property NumeroProcesso() As String
        Get
            Return GetColumnValue(Of String)(Columns.NumeroProcesso)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.NumeroProcesso, value)
        End Set
    End Property

    <XmlAttribute("NumeroDocumentoIdentificacao")> _
    Public Property NumeroDocumentoIdentificacao() As String
        Get
            Return GetColumnValue(Of String)(Columns.NumeroDocumentoIdentificacao)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.NumeroDocumentoIdentificacao, value)
        End Set
    End Property

    <XmlAttribute("NIF")> _
    Public Property NIF() As String
        Get
            Return GetColumnValue(Of String)(Columns.NIF)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.NIF, value)
        End Set
    End Property

    <XmlAttribute("Tipo")> _
    Public Property Tipo() As Integer
        Get
            ' Tipo is nullable in the table but exposed as Integer, so NULL reads as 0. Use
            ' TipoHasValue to tell a stored 0 from NULL; for example, a row with Tipo NULL gives
            ' Tipo = 0 and TipoHasValue = False.
            Dim prop As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Tipo)
            If Not prop.HasValue Then
                Return 0
            Else
                Return prop.Value
            End If
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Tipo, value)
        End Set
    End Property

    ''' <summary>
    ''' Companion flag, kept out of XML. Setting it False writes NULL into Tipo. Setting it True on
    ''' a NULL column writes 0, and setting it True when a value already exists leaves that value
    ''' unchanged.
    ''' </summary>
    <XmlIgnore()> _
    Public Property TipoHasValue() As Boolean
        Get
            If GetColumnValue(Of Nullable(Of Integer))(Columns.Tipo).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim prop As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Tipo)
            If Not value Then
                SetColumnValue(Columns.Tipo, Nothing)
            ElseIf value And Not prop.HasValue Then
                SetColumnValue(Columns.Tipo, 0)
            End If
        End Set
    End Property

    <XmlAttribute("Independente")> _
    Public Property Independente() As Boolean
        Get
            ' Same pattern as Tipo: a NULL Independente reads as False. Only IndependenteHasValue
            ' distinguishes it from a stored False.
            Dim prop As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.Independente)
            If Not prop.HasValue Then
                Return False
            Else
                Return prop.Value
            End If
        End Get
        Set(ByVal value As Boolean)
            SetColumnValue(Columns.Independente, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property IndependenteHasValue() As Boolean
        Get
            If GetColumnValue(Of Nullable(Of Boolean))(Columns.Independente).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            ' Setting True on a NULL column stores False. Afterwards IndependenteHasValue is True
            ' while Independente still reads False.
            Dim prop As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.Independente)
            If Not value Then
                SetColumnValue(Columns.Independente, Nothing)
            ElseIf value And Not prop.HasValue Then
                SetColumnValue(Columns.Independente, False)
            End If
        End Set
    End Property

    ''' <summary>
    ''' The getters for NumeroCAP through Email return Nothing when the column is NULL. The setters
    ''' pass Nothing straight through to store NULL.
    ''' </summary>
    <XmlAttribute("NumeroCAP")> _
    Public Property NumeroCAP() As String
        Get
            Return GetColumnValue(Of String)(Columns.NumeroCAP)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.NumeroCAP, value)
        End Set
    End Property

    <XmlAttribute("ValidadeCAP")> _
    Public Property ValidadeCAP() As String
        Get
            Return GetColumnValue(Of String)(Columns.ValidadeCAP)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.ValidadeCAP, value)
        End Set
    End Property

    <XmlAttribute("Morada")> _
    Public Property Morada() As String
        Get
            Return GetColumnValue(Of String)(Columns.Morada)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.Morada, value)
        End Set
    End Property

    <XmlAttribute("CodigoPostal")> _
    Public Property CodigoPostal() As String
        Get
            Return GetColumnValue(Of String)(Columns.CodigoPostal)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.CodigoPostal, value)
        End Set
    End Property

    <XmlAttribute("Telefone")> _
    Public Property Telefone() As String
        Get
            Return GetColumnValue(Of String)(Columns.Telefone)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.Telefone, value)
        End Set
    End Property

    <XmlAttribute("Pais")> _
    Public Property Pais() As String
        Get
            Return GetColumnValue(Of String)(Columns.Pais)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.Pais, value)
        End Set
    End Property

    <XmlAttribute("Email")> _
    Public Property Email() As String
        Get
            Return GetColumnValue(Of String)(Columns.Email)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.Email, value)
        End Set
    End Property

    <XmlAttribute("Fk_Projecto")> _
    Public Property Fk_Projecto() As Integer
        Get
            ' A NULL Fk_Projecto reads as 0. Check Fk_ProjectoHasValue first wherever 0 could be
            ' mistaken for a Projecto key.
            Dim prop As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Projecto)
            If Not prop.HasValue Then
                Return 0
            Else
                Return prop.Value
            End If
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Fk_Projecto, value)
        End Set
    End Property

    ''' <summary>
    ''' Setting False stores NULL in Fk_Projecto. Setting True on NULL stores 0, and setting True
    ''' over an existing key keeps that key.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Fk_ProjectoHasValue() As Boolean
        Get
            If GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Projecto).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim prop As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Projecto)
            If Not value Then
                SetColumnValue(Columns.Fk_Projecto, Nothing)
            ElseIf value And Not prop.HasValue Then
                SetColumnValue(Columns.Fk_Projecto, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Creates and saves a new row in one call. Pk_Formador is not an argument because the identity
    ''' column is generated. The other sixteen columns are all set, and Tipo, Independente and
    ''' Fk_Projecto arrive as non-nullable values, so this helper never stores NULL in them. Use an
    ''' instance and the HasValue properties for that.
    ''' </summary>
    Public Shared Sub Insert(ByVal varFk_Professor As Integer, ByVal varFk_Vinculo As Integer, ByVal varNome As String, ByVal varNumeroProcesso As String, ByVal varNumeroDocumentoIdentificacao As String, ByVal varNIF As String, ByVal varTipo As Integer, ByVal varIndependente As Boolean, ByVal varNumeroCAP As String, ByVal varValidadeCAP As String, ByVal varMorada As String, ByVal varCodigoPostal As String, ByVal varTelefone As String, ByVal varPais As String, ByVal varEmail As String, ByVal varFk_Projecto As Integer)
        Dim item As Formador = New Formador()
        item.Fk_Professor = varFk_Professor
        item.Fk_Vinculo = varFk_Vinculo
        item.Nome = varNome
        item.NumeroProcesso = varNumeroProcesso
        item.NumeroDocumentoIdentificacao = varNumeroDocumentoIdentificacao
        item.NIF = varNIF
        item.Tipo = varTipo
        item.Independente = varIndependente
        item.NumeroCAP = varNumeroCAP
        item.ValidadeCAP = varValidadeCAP
        item.Morada = varMorada
        item.CodigoPostal = varCodigoPostal
        item.Telefone = varTelefone
        item.Pais = varPais
        item.Email = varEmail
        item.Fk_Projecto = varFk_Projecto
        ' The name passed to Save comes from the web request's user when an HttpContext exists,
        ' and otherwise from the thread's current principal. The helper therefore runs both inside
        ' and outside a web request.
        If System.Web.HttpContext.Current IsNot Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

    ''' <summary>
    ''' Overwrites every column of the row whose key is varPk_Formador without loading it first. The
    ''' instance is built fresh, filled from the arguments, then flagged as not new so that Save
    ''' writes an update. Columns that should not change must still be passed their current values,
    ''' and as in Insert, Tipo, Independente and Fk_Projecto end up non-NULL.
    ''' </summary>
    Public Shared Sub Update(ByVal varPk_Formador As Integer, ByVal varFk_Professor As Integer, ByVal varFk_Vinculo As Integer, ByVal varNome As String, ByVal varNumeroProcesso As String, ByVal varNumeroDocumentoIdentificacao As String, ByVal varNIF As String, ByVal varTipo As Integer, ByVal varIndependente As Boolean, ByVal varNumeroCAP As String, ByVal varValidadeCAP As String, ByVal varMorada As String, ByVal varCodigoPostal As String, ByVal varTelefone As String, ByVal varPais As String, ByVal varEmail As String, ByVal varFk_Projecto As Integer)
        Dim item As Formador = New Formador()
        item.Pk_Formador = varPk_Formador
        item.Fk_Professor = varFk_Professor
        item.Fk_Vinculo = varFk_Vinculo
        item.Nome = varNome
        item.NumeroProcesso = varNumeroProcesso
        item.NumeroDocumentoIdentificacao = varNumeroDocumentoIdentificacao
        item.NIF = varNIF
        item.Tipo = varTipo
        item.Independente = varIndependente
        item.NumeroCAP = varNumeroCAP
        item.ValidadeCAP = varValidadeCAP
        item.Morada = varMorada
        item.CodigoPostal = varCodigoPostal
        item.Telefone = varTelefone
        item.Pais = varPais
        item.Email = varEmail
        item.Fk_Projecto = varFk_Projecto
        ' Must come after construction and before Save. Otherwise the parameterless constructor's
        ' MarkNew would leave the instance flagged as new, and Save would try to insert a row
        ' carrying this key.
        item.IsNew = False
        If System.Web.HttpContext.Current IsNot Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

    ''' <summary>
    ''' Positional accessor into the schema's column list, where index 0 is the first column added
    ''' by GetTableSchema. Each XxxColumn property depends on that order.
    ''' </summary>
    Public Shared ReadOnly Property Pk_FormadorColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(0)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_ProfessorColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(1)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_VinculoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(2)
        End Get
    End Property

    Public Shared ReadOnly Property NomeColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(3)
        End Get
    End Property

    Public Shared ReadOnly Property NumeroProcessoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(4)
        End Get
    End Property

    Public Shared ReadOnly Property NumeroDocumentoIdentificacaoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(5)
        End Get
    End Property

    Public Shared ReadOnly Property NIFColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(6)
        End Get
    End Property

    Public Shared ReadOnly Property TipoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(7)
        End Get
    End Property

    Public Shared ReadOnly Property IndependenteColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(8)
        End Get
    End Property

    Public Shared ReadOnly Property NumeroCAPColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(9)
        End Get
    End Property

    Public Shared ReadOnly Property ValidadeCAPColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(10)
        End Get
    End Property

    Public Shared ReadOnly Property MoradaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(11)
        End Get
    End Property

    Public Shared ReadOnly Property CodigoPostalColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(12)
        End Get
    End Property

    Public Shared ReadOnly Property TelefoneColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(13)
        End Get
    End Property

    Public Shared ReadOnly Property PaisColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(14)
        End Get
    End Property

    Public Shared ReadOnly Property EmailColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(15)
        End Get
    End Property

    ''' <summary>
    ''' Index 16 is the seventeenth and last column added. A new column appended at the end of
    ''' GetTableSchema would take index 17 without disturbing these accessors.
    ''' </summary>
    Public Shared ReadOnly Property Fk_ProjectoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(16)
        End Get
    End Property

    ''' <summary>
    ''' Name strings used as keys by GetColumnValue, SetColumnValue and query builders such as
    ''' LoadCursoForProjecto. Each must equal the ColumnName given in GetTableSchema, or lookups by
    ''' that key will not match a schema column.
    ''' </summary>
    Public Structure Columns
        Dim x As Integer
        ''' <summary>
        ''' Renaming a column means changing this string, the matching ColumnName in GetTableSchema,
        ''' and the XmlAttribute name on its property if the XML shape should follow.
        ''' </summary>
        Public Shared Pk_Formador As String = "Pk_Formador"
        Public Shared Fk_Professor As String = "Fk_Professor"
        Public Shared Fk_Vinculo As String = "Fk_Vinculo"
        Public Shared Nome As String = "Nome"
        Public Shared NumeroProcesso As String = "NumeroProcesso"
        Public Shared NumeroDocumentoIdentificacao As String = "NumeroDocumentoIdentificacao"
        Public Shared NIF As String = "NIF"
        Public Shared Tipo As String = "Tipo"
        Public Shared Independente As String = "Independente"
        Public Shared NumeroCAP As String = "NumeroCAP"
        Public Shared ValidadeCAP As String = "ValidadeCAP"
        Public Shared Morada As String = "Morada"
        Public Shared CodigoPostal As String = "CodigoPostal"
        Public Shared Telefone As String = "Telefone"
        Public Shared Pais As String = "Pais"
        Public Shared Email As String = "Email"
        Public Shared Fk_Projecto As String = "Fk_Projecto"
    End Structure

End Class

End Namespace
