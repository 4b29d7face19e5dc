' Stands in for the school-management suite's generated data class Vencimento (table Vencimento).
Imports SubSonic
Imports System.Xml.Serialization
Namespace InovarDal.DALPESSOAL
''' <summary>
''' Only the parameterless and key constructors are defined here, whereas a SubSonic-generated
''' record class also has constructors taking useDatabaseDefaults or a column name and value, plus
''' shared Insert and Update helpers; code calling those will not compile against this stub.
''' </summary>
<Serializable()> _
Public Class Vencimento
    Inherits ActiveRecord(Of Vencimento)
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
            Dim schema As New TableSchema.Table("Vencimento", TableType.Table, DataService.GetInstance("SubSonicProviderPessoal"))
            schema.Columns = New TableSchema.TableColumnCollection()
            schema.SchemaName = "dbo"
            'columns
            Dim colvarPkVencimento As New TableSchema.TableColumn(schema)
            colvarPkVencimento.ColumnName = "Pk_Vencimento"
            colvarPkVencimento.DataType = DbType.Int32
            colvarPkVencimento.MaxLength = 0
            colvarPkVencimento.AutoIncrement = True
            colvarPkVencimento.IsNullable = False
            colvarPkVencimento.IsPrimaryKey = True
            colvarPkVencimento.IsForeignKey = False
            colvarPkVencimento.IsReadOnly = False
            schema.Columns.Add(colvarPkVencimento)

            Dim colvarFkPessoal As New TableSchema.TableColumn(schema)
            colvarFkPessoal.ColumnName = "Fk_Pessoal"
            colvarFkPessoal.DataType = DbType.Int32
            colvarFkPessoal.MaxLength = 0
            colvarFkPessoal.AutoIncrement = False
            colvarFkPessoal.IsNullable = False
            colvarFkPessoal.IsPrimaryKey = False
            colvarFkPessoal.IsForeignKey = False
            colvarFkPessoal.IsReadOnly = False
            schema.Columns.Add(colvarFkPessoal)

            Dim colvarAno As New TableSchema.TableColumn(schema)
            colvarAno.ColumnName = "Ano"
            colvarAno.DataType = DbType.Int32
            colvarAno.MaxLength = 0
            colvarAno.AutoIncrement = False
            colvarAno.IsNullable = False
            colvarAno.IsPrimaryKey = False
            colvarAno.IsForeignKey = False
            colvarAno.IsReadOnly = False
            schema.Columns.Add(colvarAno)

            Dim colvarMes As New TableSchema.TableColumn(schema)
            colvarMes.ColumnName = "Mes"
            colvarMes.DataType = DbType.Int32
            colvarMes.MaxLength = 0
            colvarMes.AutoIncrement = False
            colvarMes.IsNullable = False
            colvarMes.IsPrimaryKey = False
            colvarMes.IsForeignKey = False
            colvarMes.IsReadOnly = False
            schema.Columns.Add(colvarMes)

            Dim colvarRubrica As New TableSchema.TableColumn(schema)
            colvarRubrica.ColumnName = "Rubrica"
            colvarRubrica.DataType = DbType.Int32
            colvarRubrica.MaxLength = 0
            colvarRubrica.AutoIncrement = False
            colvarRubrica.IsNullable = False
            colvarRubrica.IsPrimaryKey = False
            colvarRubrica.IsForeignKey = False
            colvarRubrica.IsReadOnly = False
            schema.Columns.Add(colvarRubrica)

            Dim colvarNumeroFolha As New TableSchema.TableColumn(schema)
            colvarNumeroFolha.ColumnName = "NumeroFolha"
            colvarNumeroFolha.DataType = DbType.AnsiString
            colvarNumeroFolha.MaxLength = 255
            colvarNumeroFolha.AutoIncrement = False
            colvarNumeroFolha.IsNullable = True
            colvarNumeroFolha.IsPrimaryKey = False
            colvarNumeroFolha.IsForeignKey = False
            colvarNumeroFolha.IsReadOnly = False
            schema.Columns.Add(colvarNumeroFolha)

            Dim colvarClassificacaoEcon As New TableSchema.TableColumn(schema)
            colvarClassificacaoEcon.ColumnName = "ClassificacaoEcon"
            colvarClassificacaoEcon.DataType = DbType.AnsiString
            colvarClassificacaoEcon.MaxLength = 255
            colvarClassificacaoEcon.AutoIncrement = False
            colvarClassificacaoEcon.IsNullable = True
            colvarClassificacaoEcon.IsPrimaryKey = False
            colvarClassificacaoEcon.IsForeignKey = False
            colvarClassificacaoEcon.IsReadOnly = False
            schema.Columns.Add(colvarClassificacaoEcon)

            Dim colvarNome As New TableSchema.TableColumn(schema)
            colvarNome.ColumnName = "Nome"
            colvarNome.DataType = DbType.AnsiString
            colvarNome.MaxLength = 255
            colvarNome.AutoIncrement = False
            colvarNome.IsNullable = True
            colvarNome.IsPrimaryKey = False
            colvarNome.IsForeignKey = False
            colvarNome.IsReadOnly = False
            schema.Columns.Add(colvarNome)

            Dim colvarIndice As New TableSchema.TableColumn(schema)
            colvarIndice.ColumnName = "Indice"
            colvarIndice.DataType = DbType.Double
            colvarIndice.MaxLength = 0
            colvarIndice.AutoIncrement = False
            colvarIndice.IsNullable = False
            colvarIndice.IsPrimaryKey = False
            colvarIndice.IsForeignKey = False
            colvarIndice.IsReadOnly = False
            schema.Columns.Add(colvarIndice)

            Dim colvarVencimentoBase As New TableSchema.TableColumn(schema)
            colvarVencimentoBase.ColumnName = "VencimentoBase"
            colvarVencimentoBase.DataType = DbType.Double
            colvarVencimentoBase.MaxLength = 0
            colvarVencimentoBase.AutoIncrement = False
            colvarVencimentoBase.IsNullable = False
            colvarVencimentoBase.IsPrimaryKey = False
            colvarVencimentoBase.IsForeignKey = False
            colvarVencimentoBase.IsReadOnly = False
            schema.Columns.Add(colvarVencimentoBase)

            Dim colvarTotalAbonos As New TableSchema.TableColumn(schema)
            colvarTotalAbonos.ColumnName = "TotalAbonos"
            colvarTotalAbonos.DataType = DbType.Double
            colvarTotalAbonos.MaxLength = 0
            colvarTotalAbonos.AutoIncrement = False
            colvarTotalAbonos.IsNullable = False
            colvarTotalAbonos.IsPrimaryKey = False
            colvarTotalAbonos.IsForeignKey = False
            colvarTotalAbonos.IsReadOnly = False
            schema.Columns.Add(colvarTotalAbonos)

            Dim colvarTotalDescontos As New TableSchema.TableColumn(schema)
            colvarTotalDescontos.ColumnName = "TotalDescontos"
            colvarTotalDescontos.DataType = DbType.Double
            colvarTotalDescontos.MaxLength = 0
            colvarTotalDescontos.AutoIncrement = False
            colvarTotalDescontos.IsNullable = False
            colvarTotalDescontos.IsPrimaryKey = False
            colvarTotalDescontos.IsForeignKey = False
            colvarTotalDescontos.IsReadOnly = False
            schema.Columns.Add(colvarTotalDescontos)

            Dim colvarTotalReceber As New TableSchema.TableColumn(schema)
            colvarTotalReceber.ColumnName = "TotalReceber"
            colvarTotalReceber.DataType = DbType.Double
            colvarTotalReceber.MaxLength = 0
            colvarTotalReceber.AutoIncrement = False
            colvarTotalReceber.IsNullable = False
            colvarTotalReceber.IsPrimaryKey = False
            colvarTotalReceber.IsForeignKey = False
            colvarTotalReceber.IsReadOnly = False
            schema.Columns.Add(colvarTotalReceber)

            Dim colvarObservacoes As New TableSchema.TableColumn(schema)
            colvarObservacoes.ColumnName = "Observacoes"
            colvarObservacoes.DataType = DbType.AnsiString
            colvarObservacoes.MaxLength = 255
            colvarObservacoes.AutoIncrement = False
            colvarObservacoes.IsNullable = True
            colvarObservacoes.IsPrimaryKey = False
            colvarObservacoes.IsForeignKey = False
            colvarObservacoes.IsReadOnly = False
            schema.Columns.Add(colvarObservacoes)

            Dim colvarActividade As New TableSchema.TableColumn(schema)
            colvarActividade.ColumnName = "Actividade"
            colvarActividade.DataType = DbType.AnsiString
            colvarActividade.MaxLength = 255
            colvarActividade.AutoIncrement = False
            colvarActividade.IsNullable = True
            colvarActividade.IsPrimaryKey = False
            colvarActividade.IsForeignKey = False
            colvarActividade.IsReadOnly = False
            schema.Columns.Add(colvarActividade)

            Dim colvarFonteFinanciamento As New TableSchema.TableColumn(schema)
            colvarFonteFinanciamento.ColumnName = "FonteFinanciamento"
            colvarFonteFinanciamento.DataType = DbType.Int32
            colvarFonteFinanciamento.MaxLength = 0
            colvarFonteFinanciamento.AutoIncrement = False
            colvarFonteFinanciamento.IsNullable = False
            colvarFonteFinanciamento.IsPrimaryKey = False
            colvarFonteFinanciamento.IsForeignKey = False
            colvarFonteFinanciamento.IsReadOnly = False
            schema.Columns.Add(colvarFonteFinanciamento)

            Dim colvarHorasSemanais As New TableSchema.TableColumn(schema)
            colvarHorasSemanais.ColumnName = "HorasSemanais"
            colvarHorasSemanais.DataType = DbType.Double
            colvarHorasSemanais.MaxLength = 0
            colvarHorasSemanais.AutoIncrement = False
            colvarHorasSemanais.IsNullable = False
            colvarHorasSemanais.IsPrimaryKey = False
            colvarHorasSemanais.IsForeignKey = False
            colvarHorasSemanais.IsReadOnly = False
            schema.Columns.Add(colvarHorasSemanais)

            Dim colvarSubsidioDia As New TableSchema.TableColumn(schema)
            colvarSubsidioDia.ColumnName = "SubsidioDia"
            colvarSubsidioDia.DataType = DbType.Double
            colvarSubsidioDia.MaxLength = 0
            colvarSubsidioDia.AutoIncrement = False
            colvarSubsidioDia.IsNullable = False
            colvarSubsidioDia.IsPrimaryKey = False
            colvarSubsidioDia.IsForeignKey = False
            colvarSubsidioDia.IsReadOnly = False
            schema.Columns.Add(colvarSubsidioDia)

            Dim colvarDiasUteis As New TableSchema.TableColumn(schema)
            colvarDiasUteis.ColumnName = "DiasUteis"
            colvarDiasUteis.DataType = DbType.Int32
            colvarDiasUteis.MaxLength = 0
            colvarDiasUteis.AutoIncrement = False
            colvarDiasUteis.IsNullable = False
            colvarDiasUteis.IsPrimaryKey = False
            colvarDiasUteis.IsForeignKey = False
            colvarDiasUteis.IsReadOnly = False
            schema.Columns.Add(colvarDiasUteis)

            Dim colvarTotalSubsidio As New TableSchema.TableColumn(schema)
            colvarTotalSubsidio.ColumnName = "TotalSubsidio"
            colvarTotalSubsidio.DataType = DbType.Double
            colvarTotalSubsidio.MaxLength = 0
            colvarTotalSubsidio.AutoIncrement = False
            colvarTotalSubsidio.IsNullable = False
            colvarTotalSubsidio.IsPrimaryKey = False
            colvarTotalSubsidio.IsForeignKey = False
            colvarTotalSubsidio.IsReadOnly = False
            schema.Columns.Add(colvarTotalSubsidio)

            Dim colvarTaxaDesconto As New TableSchema.TableColumn(schema)
            colvarTaxaDesconto.ColumnName = "TaxaDesconto"
            colvarTaxaDesconto.DataType = DbType.Double
            colvarTaxaDesconto.MaxLength = 0
            colvarTaxaDesconto.AutoIncrement = False
            colvarTaxaDesconto.IsNullable = False
            colvarTaxaDesconto.IsPrimaryKey = False
            colvarTaxaDesconto.IsForeignKey = False
            colvarTaxaDesconto.IsReadOnly = False
            schema.Columns.Add(colvarTaxaDesconto)

            BaseSchema = schema
            'add this schema to the provider
            'so we can query it later
            DataService.Providers("SubSonicProviderPessoal").AddSchema("Vencimento", schema)
        End If
    End Sub

#Region "Props"
    <XmlAttribute("Pk_Vencimento")> _
    Public Property Pk_Vencimento() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Pk_Vencimento)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Pk_Vencimento, value)
        End Set
    End Property

    <XmlAttribute("Fk_Pessoal")> _
    Public Property Fk_Pessoal() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Fk_Pessoal)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Fk_Pessoal, value)
        End Set
    End Property

    <XmlAttribute("Ano")> _
    Public Property Ano() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Ano)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Ano, value)
        End Set
    End Property

    <XmlAttribute("Mes")> _
    Public Property Mes() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Mes)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Mes, value)
        End Set
    End Property

    <XmlAttribute("Rubrica")> _
    Public Property Rubrica() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Rubrica)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Rubrica, value)
        End Set
    End Property

    <XmlAttribute("NumeroFolha")> _
    Public Property NumeroFolha() As String
        Get
            Return GetColumnValue(Of String)(Columns.NumeroFolha)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.NumeroFolha, value)
        End Set
    End Property

    <XmlAttribute("ClassificacaoEcon")> _
    Public Property ClassificacaoEcon() As String
        Get
            Return GetColumnValue(Of String)(Columns.ClassificacaoEcon)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.ClassificacaoEcon, value)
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

    <XmlAttribute("Indice")> _
    Public Property Indice() As Double
        Get
            Return GetColumnValue(Of Double)(Columns.Indice)
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.Indice, value)
        End Set
    End Property

    <XmlAttribute("VencimentoBase")> _
    Public Property VencimentoBase() As Double
        Get
            Return GetColumnValue(Of Double)(Columns.VencimentoBase)
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.VencimentoBase, value)
        End Set
    End Property

    <XmlAttribute("TotalAbonos")> _
    Public Property TotalAbonos() As Double
        Get
            Return GetColumnValue(Of Double)(Columns.TotalAbonos)
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.TotalAbonos, value)
        End Set
    End Property

    <XmlAttribute("TotalDescontos")> _
    Public Property TotalDescontos() As Double
        Get
            Return GetColumnValue(Of Double)(Columns.TotalDescontos)
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.TotalDescontos, value)
        End Set
    End Property

    <XmlAttribute("TotalReceber")> _
    Public Property TotalReceber() As Double
        Get
            Return GetColumnValue(Of Double)(Columns.TotalReceber)
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.TotalReceber, value)
        End Set
    End Property

    <XmlAttribute("Observacoes")> _
    Public Property Observacoes() As String
        Get
            Return GetColumnValue(Of String)(Columns.Observacoes)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.Observacoes, value)
        End Set
    End Property

    <XmlAttribute("Actividade")> _
    Public Property Actividade() As String
        Get
            Return GetColumnValue(Of String)(Columns.Actividade)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.Actividade, value)
        End Set
    End Property

    <XmlAttribute("FonteFinanciamento")> _
    Public Property FonteFinanciamento() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.FonteFinanciamento)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.FonteFinanciamento, value)
        End Set
    End Property

    <XmlAttribute("HorasSemanais")> _
    Public Property HorasSemanais() As Double
        Get
            Return GetColumnValue(Of Double)(Columns.HorasSemanais)
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.HorasSemanais, value)
        End Set
    End Property

    <XmlAttribute("SubsidioDia")> _
    Public Property SubsidioDia() As Double
        Get
            Return GetColumnValue(Of Double)(Columns.SubsidioDia)
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.SubsidioDia, value)
        End Set
    End Property

    <XmlAttribute("DiasUteis")> _
    Public Property DiasUteis() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.DiasUteis)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.DiasUteis, value)
        End Set
    End Property

    <XmlAttribute("TotalSubsidio")> _
    Public Property TotalSubsidio() As Double
        Get
            Return GetColumnValue(Of Double)(Columns.TotalSubsidio)
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.TotalSubsidio, value)
        End Set
    End Property

    <XmlAttribute("TaxaDesconto")> _
    Public Property TaxaDesconto() As Double
        Get
            Return GetColumnValue(Of Double)(Columns.TaxaDesconto)
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.TaxaDesconto, value)
        End Set
    End Property

#End Region

#Region "Columns Struct"
    ''' <summary>
    ''' Only Fk_Pessoal gets a shared TableColumn accessor here, whereas a SubSonic-generated class
    ''' has one per column, each returning Schema.Columns at that column's position; index 1 is
    ''' Fk_Pessoal because Pk_Vencimento is added first.
    ''' </summary>
    Public Shared ReadOnly Property Fk_PessoalColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(1)
        End Get
    End Property

    Public Structure Columns
        Dim x As Integer
        Public Shared Pk_Vencimento As String = "Pk_Vencimento"
        Public Shared Fk_Pessoal As String = "Fk_Pessoal"
        Public Shared Ano As String = "Ano"
        Public Shared Mes As String = "Mes"
        Public Shared Rubrica As String = "Rubrica"
        Public Shared NumeroFolha As String = "NumeroFolha"
        Public Shared ClassificacaoEcon As String = "ClassificacaoEcon"
        Public Shared Nome As String = "Nome"
        Public Shared Indice As String = "Indice"
        Public Shared VencimentoBase As String = "VencimentoBase"
        Public Shared TotalAbonos As String = "TotalAbonos"
        Public Shared TotalDescontos As String = "TotalDescontos"
        Public Shared TotalReceber As String = "TotalReceber"
        Public Shared Observacoes As String = "Observacoes"
        Public Shared Actividade As String = "Actividade"
        Public Shared FonteFinanciamento As String = "FonteFinanciamento"
        Public Shared HorasSemanais As String = "HorasSemanais"
        Public Shared SubsidioDia As String = "SubsidioDia"
        Public Shared DiasUteis As String = "DiasUteis"
        Public Shared TotalSubsidio As String = "TotalSubsidio"
        Public Shared TaxaDesconto As String = "TaxaDesconto"
    End Structure

#End Region

End Class
End Namespace
