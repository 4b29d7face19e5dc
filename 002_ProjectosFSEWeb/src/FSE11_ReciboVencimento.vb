Option Explicit On
Option Strict Off

Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports System
Imports System.ComponentModel

''' <summary>
''' Typed Crystal Reports wrapper for the report FSE11_ReciboVencimento.rpt. No .rpt ships: the
''' formula fields and subreports that FSE11.vb fills are set up here with empty text, as a layout
''' holds them until set: subreport 0 (school name) and subreport 1 (model name, company, licensing
''' and logos).
''' </summary>
Public Class FSE11_ReciboVencimento
    Inherits ReportClass

    ''' <summary>
    ''' Formula names the constructor blanks, Actividade through Tesoureiro. Names are resolved
    ''' against the layout, so each must be defined there.
    ''' </summary>
    Private Shared ReadOnly Formulas As String() = {
            "Actividade", "AutorizacaoPagamento", "Categoria", "ClassificacaoEconomica",
            "Data", "Eixo", "FF", "Folio", "Indice", "Mes_Ano", "NIF", "Nome", "NumCheque",
            "NumContabilidadeGeral", "NumDoc", "NumLivroCaixa", "NumProjecto", "NumReq",
            "Observacoes", "PresidenteConselhoAdministracao", "SubRubrica", "TaxaImputacao",
            "TipoIntervencao", "TotalAReceber", "ValorImputado", "VencimentoBase",
            "TotalAbonos", "TotalDescontos", "Tesoureiro"}

    ''' <summary>
    ''' Every listed formula gets a valid empty string first, so a caller can set any subset.
    ''' </summary>
    Public Sub New()
        MyBase.New
        For Each formula In Formulas
            ' The text is a Crystal expression, quoted to make a string. A value 42 for a field
            ' such as NIF would be written '42'.
            Me.DataDefinition.FormulaFields(formula).Text = "''"
        Next
        ' Subreport 0 is reached by position and must contain NomeEscola; reordering subreports
        ' moves this target.
        Me.Subreports(0).DataDefinition.FormulaFields("NomeEscola").Text = "''"
        For Each formula In {"NomeMod", "Empresa", "EscolaLicenciada"}
            ' Subreport 1, also by position, holds the model, company and licensing formulas.
            Me.Subreports(1).DataDefinition.FormulaFields(formula).Text = "''"
        Next
        ' An unquoted False gives Crystal a Boolean, not text, so licensing starts hidden.
        Me.Subreports(1).DataDefinition.FormulaFields("MostraLicenciamento").Text = "False"
    End Sub

    ''' <summary>
    ''' The setter drops any value; the layout name is fixed.
    ''' </summary>
    Public Overrides Property ResourceName() As String
        Get
            Return "FSE11_ReciboVencimento.rpt"
        End Get
        Set
            'Do nothing
        End Set
    End Property

    ''' <summary>
    ''' Fixed at true; writes are ignored.
    ''' </summary>
    Public Overrides Property NewGenerator() As Boolean
        Get
            Return true
        End Get
        Set
            'Do nothing
        End Set
    End Property

    ''' <summary>
    ''' Full manifest name of the embedded layout; root namespace and file name must both match.
    ''' </summary>
    Public Overrides Property FullResourceName() As String
        Get
            Return "ProjectosFSE.Web.FSE11_ReciboVencimento.rpt"
        End Get
        Set
            'Do nothing
        End Set
    End Property

    <Browsable(false),  _
     DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property ReportHeaderSection1() As Section
        Get
            ' Sections follow the layout's order by index: 0 report header, 1 page header, 2
            ' detail, 3 report footer, 4 page footer.
            Return Me.ReportDefinition.Sections(0)
        End Get
    End Property

    <Browsable(false),  _
     DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property PageHeaderSection1() As Section
        Get
            Return Me.ReportDefinition.Sections(1)
        End Get
    End Property

    <Browsable(false),  _
     DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property DetailSection1() As Section
        Get
            ' Detail stays index 2 only while the report and page headers precede it.
            Return Me.ReportDefinition.Sections(2)
        End Get
    End Property

    <Browsable(false),  _
     DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property ReportFooterSection1() As Section
        Get
            Return Me.ReportDefinition.Sections(3)
        End Get
    End Property

    <Browsable(false),  _
     DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property PageFooterSection1() As Section
        Get
            Return Me.ReportDefinition.Sections(4)
        End Get
    End Property
End Class

''' <summary>
''' Cache factory that the Crystal report cache uses to create FSE11_ReciboVencimento instances.
''' </summary>
<System.Drawing.ToolboxBitmap(GetType(ExportOptions),"report.bmp")>  _
Public Class CachedFSE11_ReciboVencimento
    Inherits Component
    Implements ICachedReport

    Public Sub New()
        MyBase.New
    End Sub

    ''' <summary>
    ''' The Crystal cache may keep and reuse reports from this factory.
    ''' </summary>
    Public Overridable Property IsCacheable() As Boolean Implements ICachedReport.IsCacheable
        Get
            Return true
        End Get
        Set
            'do nothing
        End Set
    End Property

    ''' <summary>
    ''' False keeps logon details with each report instead of sharing them across cached copies.
    ''' </summary>
    Public Overridable Property ShareDBLogonInfo() As Boolean Implements ICachedReport.ShareDBLogonInfo
        Get
            Return false
        End Get
        Set
            'do nothing
        End Set
    End Property

    Public Overridable Property CacheTimeOut() As TimeSpan Implements ICachedReport.CacheTimeOut
        Get
            ' Entries expire after the library's default timeout; setting it changes nothing.
            Return CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set
            'do nothing
        End Set
    End Property

    Public Overridable Function CreateReport() As ReportDocument Implements ICachedReport.CreateReport
        ' A new report per call, each starting from the constructor's blank formulas.
        Dim rpt As FSE11_ReciboVencimento = New FSE11_ReciboVencimento
        rpt.Site = Me.Site
        ' The report shares the factory's Site.
        Return rpt
    End Function

    Public Overridable Function GetCustomizedCacheKey(ByVal request As RequestContext) As String Implements ICachedReport.GetCustomizedCacheKey
        ' Nothing tells the cache to use its default key.
        Return Nothing
    End Function

End Class
