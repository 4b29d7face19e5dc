''' <summary>
''' Wraps an embedded Crystal Reports layout as a typed report and supplies a cache-facing factory
''' that creates it. The report class names the .rpt resource for the base class and exposes seven
''' sections by fixed slot. The report cache reads the companion class's getters for policy and key,
''' and calls CreateReport whenever it needs a fresh report. Every setter here is a no-op, so the
''' returned constants cannot be changed at run time.
''' </summary>
Public Class FSE03_MapaDeImputacaoDeEncargosDePessoal
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass
      Public Sub New()
        MyBase.New
      End Sub

#Region " Report Source Properties "

    ''' <summary>
    ''' Short name of the embedded layout file. It is fixed, and setting it has no effect.
    ''' </summary>
    Public Overrides Property ResourceName() As String
        Get
            Return "FSE03_MapaDeImputacaoDeEncargosDePessoal.rpt"
        End Get
        Set
            'Do nothing
        End Set
    End Property


    ''' <summary>
    ''' Always True for the base class, and the setter ignores values.
    ''' </summary>
    Public Overrides Property NewGenerator() As Boolean
        Get
            Return True
        End Get
        Set
            'Do nothing
        End Set
    End Property

    ''' <summary>
    ''' Manifest resource name used to load the layout: "ProjectosFSE.Web" plus the file name. It
    ''' differs from the FSE03a variant only by the missing "a", so a mismatch would load the wrong
    ''' layout or none.
    ''' </summary>
    Public Overrides Property FullResourceName() As string
        Get
            Return "ProjectosFSE.Web.FSE03_MapaDeImputacaoDeEncargosDePessoal.rpt"
        End Get
        Set
            'Do nothing
        End Set
    End Property


#End Region



#Region " Report Designer generated code "
    



#Region " Sections "

    ''' <summary>
    ''' Each accessor returns the section at a fixed index of ReportDefinition.Sections. The
    ''' attributes hide the accessors from the property grid and designer serialization.
    ''' </summary>
    <System.ComponentModel.Browsable(False),  _
     System.ComponentModel.DesignerSerializationVisibilityAttribute  _
     (System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
Public ReadOnly Property ReportHeaderSection1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(0)
        End Get
    End Property

    <System.ComponentModel.Browsable(False),  _
     System.ComponentModel.DesignerSerializationVisibilityAttribute  _
     (System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
Public ReadOnly Property PageHeaderSection1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(1)
        End Get
    End Property

    ''' <summary>
    ''' Index 2, before DetailSection2 at index 3; the digit in a name is not its index.
    ''' </summary>
    <System.ComponentModel.Browsable(False),  _
     System.ComponentModel.DesignerSerializationVisibilityAttribute  _
     (System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
Public ReadOnly Property DetailSection3() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(2)
        End Get
    End Property

    <System.ComponentModel.Browsable(False),  _
     System.ComponentModel.DesignerSerializationVisibilityAttribute  _
     (System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
Public ReadOnly Property DetailSection2() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(3)
        End Get
    End Property

    ''' <summary>
    ''' Footers at 4 then 5, with ReportFooterSection2 ahead of ReportFooterSection1.
    ''' </summary>
    <System.ComponentModel.Browsable(False),  _
     System.ComponentModel.DesignerSerializationVisibilityAttribute  _
     (System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
Public ReadOnly Property ReportFooterSection2() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(4)
        End Get
    End Property

    <System.ComponentModel.Browsable(False),  _
     System.ComponentModel.DesignerSerializationVisibilityAttribute  _
     (System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
Public ReadOnly Property ReportFooterSection1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(5)
        End Get
    End Property

    ''' <summary>
    ''' Last index read. Reordering sections in the .rpt changes each accessor's result.
    ''' </summary>
    <System.ComponentModel.Browsable(False),  _
     System.ComponentModel.DesignerSerializationVisibilityAttribute  _
     (System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
Public ReadOnly Property PageFooterSection2() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(6)
        End Get
    End Property

#End Region

#End Region

End Class


''' <summary>
''' Cache factory for FSE03_MapaDeImputacaoDeEncargosDePessoal. The toolbox attribute only chooses a
''' designer icon from "report.bmp" near ExportOptions.
''' </summary>
<System.Drawing.ToolboxBitmap(GetType(CrystalDecisions.Shared.ExportOptions), "report.bmp")>  _
Public Class CachedFSE03_MapaDeImputacaoDeEncargosDePessoal
Inherits System.ComponentModel.Component
    Implements CrystalDecisions.ReportSource.ICachedReport

      ''' <summary>
      ''' Always True, so reports made by CreateReport may be cached.
      ''' </summary>
      Public Overridable Property IsCacheable() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.IsCacheable
        Get
            Return True
        End Get
        Set
            'Do nothing
        End Set
    End Property

    ''' <summary>
    ''' Always False, declaring database logon info not shared between cached copies.
    ''' </summary>
    Public Overridable Property ShareDBLogonInfo() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.ShareDBLogonInfo
        Get
            Return False
        End Get
        Set
            'Do nothing
        End Set
    End Property

    ''' <summary>
    ''' Library default timeout, and assigning another TimeSpan does nothing.
    ''' </summary>
    Public Overridable Property CacheTimeOut() As System.TimeSpan Implements CrystalDecisions.ReportSource.ICachedReport.CacheTimeOut
        Get
            Return CrystalDecisions.ReportSource.CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set
            'Do nothing
        End Set
    End Property

    ''' <summary>
    ''' Returns a newly constructed report on every call, never a reused one.
    ''' </summary>
    Public Overridable Function CreateReport() As CrystalDecisions.CrystalReports.Engine.ReportDocument Implements CrystalDecisions.ReportSource.ICachedReport.CreateReport
        Dim tempReport As FSE03_MapaDeImputacaoDeEncargosDePessoal = New FSE03_MapaDeImputacaoDeEncargosDePessoal()
        ' Gives the new report this component's Site so both share container services. If the
        ' component is unsited, this is Nothing.
        tempReport.Site = Me.Site
        Return tempReport
    End Function

    ''' <summary>
    ''' No custom key is returned, and the request argument is ignored.
    ''' </summary>
    Public Overridable Function GetCustomizedCacheKey(request As CrystalDecisions.Shared.RequestContext) As String Implements CrystalDecisions.ReportSource.ICachedReport.GetCustomizedCacheKey
        Return Nothing
    End Function
End Class
