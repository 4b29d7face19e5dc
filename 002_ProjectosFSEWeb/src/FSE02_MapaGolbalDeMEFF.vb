''' <summary>
''' Wraps an embedded Crystal Reports layout as a typed report and pairs it with a component the
''' report cache can use to create it. The report class names its .rpt resource and exposes seven
''' sections by fixed index. The cache queries the companion class for cacheability, timeout and
''' key, and calls CreateReport when it needs a new instance. Setters throughout discard their
''' values, leaving the getters' constants in charge.
''' </summary>
Public Class FSE02_MapaGolbalDeMEFF
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass
      Public Sub New()
        MyBase.New
      End Sub

#Region " Report Source Properties "

    ''' <summary>
    ''' Short file name of the layout resource. Assignments are ignored, so renaming the .rpt
    ''' requires editing this literal.
    ''' </summary>
    Public Overrides Property ResourceName() As String
        Get
            Return "FSE02_MapaGolbalDeMEFF.rpt"
        End Get
        Set
            'Do nothing
        End Set
    End Property


    ''' <summary>
    ''' Constant True handed to the base class, and the setter drops any value.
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
    ''' Namespace-qualified manifest name the base class loads the layout from. It must stay equal
    ''' to "ProjectosFSE.Web" plus the embedded file's exact name, "Golbal" spelling included.
    ''' </summary>
    Public Overrides Property FullResourceName() As string
        Get
            Return "ProjectosFSE.Web.FSE02_MapaGolbalDeMEFF.rpt"
        End Get
        Set
            'Do nothing
        End Set
    End Property


#End Region



#Region " Report Designer generated code "
    



#Region " Sections "

    ''' <summary>
    ''' Accessors index ReportDefinition.Sections by position and return whatever sits there. The
    ''' attributes hide them from the property grid and from designer serialization.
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
    ''' Position 2, ahead of DetailSection2 at position 3; names do not encode order.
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
    ''' Footer order is 4 then 5, so ReportFooterSection2 precedes ReportFooterSection1.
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
    ''' Highest slot read. Adding or moving sections in the .rpt changes what these accessors
    ''' return.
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
''' Cache factory for FSE02_MapaGolbalDeMEFF. The toolbox attribute only picks a designer icon from
''' "report.bmp" next to ExportOptions.
''' </summary>
<System.Drawing.ToolboxBitmap(GetType(CrystalDecisions.Shared.ExportOptions), "report.bmp")>  _
Public Class CachedFSE02_MapaGolbalDeMEFF
Inherits System.ComponentModel.Component
    Implements CrystalDecisions.ReportSource.ICachedReport

      ''' <summary>
      ''' Always True, letting the cache keep instances built by CreateReport.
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
    ''' Always False, so logon info is declared not shared between cached copies.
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
    ''' Library default timeout, and any assigned TimeSpan is discarded.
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
    ''' Returns a freshly constructed report each call rather than reusing one.
    ''' </summary>
    Public Overridable Function CreateReport() As CrystalDecisions.CrystalReports.Engine.ReportDocument Implements CrystalDecisions.ReportSource.ICachedReport.CreateReport
        Dim tempReport As FSE02_MapaGolbalDeMEFF = New FSE02_MapaGolbalDeMEFF()
        ' Gives the report this component's Site so both share the same container services. If the
        ' component is unsited, Nothing is copied.
        tempReport.Site = Me.Site
        Return tempReport
    End Function

    ''' <summary>
    ''' No custom key is produced, and the request parameter is unused.
    ''' </summary>
    Public Overridable Function GetCustomizedCacheKey(request As CrystalDecisions.Shared.RequestContext) As String Implements CrystalDecisions.ReportSource.ICachedReport.GetCustomizedCacheKey
        Return Nothing
    End Function
End Class
