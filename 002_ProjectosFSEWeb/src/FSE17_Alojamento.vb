' Wraps a Crystal Reports report embedded in the assembly as
' ProjectosFSE.Web.FSE17_Alojamento.rpt. FSE17_Alojamento names that resource and exposes its five
' report sections by position. CachedFSE17_Alojamento implements ICachedReport so the Crystal
' engine can cache the report. It always reports itself as cacheable with the default timeout and
' does not share database logon information. Each CreateReport call returns a new FSE17_Alojamento
' instance. Every property setter here ignores the value, so the values are fixed.
Option Explicit On
Option Strict Off

Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports System
Imports System.ComponentModel

Public Class FSE17_Alojamento
    Inherits ReportClass
    
    Public Sub New()
        MyBase.New
    End Sub
    
    ''' <summary>
    ''' The short .rpt file name. Assignments are discarded.
    ''' </summary>
    Public Overrides Property ResourceName() As String
        Get
            Return "FSE17_Alojamento.rpt"
        End Get
        Set
            'Do nothing
        End Set
    End Property
    
    Public Overrides Property NewGenerator() As Boolean
        Get
            Return true
        End Get
        Set
            'Do nothing
        End Set
    End Property
    
    ''' <summary>
    ''' This namespace-qualified manifest name must match the embedded resource exactly, or the
    ''' report definition cannot be loaded.
    ''' </summary>
    Public Overrides Property FullResourceName() As String
        Get
            Return "ProjectosFSE.Web.FSE17_Alojamento.rpt"
        End Get
        Set
            'Do nothing
        End Set
    End Property
    
    <Browsable(false),  _
     DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property ReportHeaderSection1() As Section
        Get
            ' Sections are looked up by position. The .rpt must keep the order report header, page
            ' header, detail, report footer, page footer, or these properties return the wrong
            ' section.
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
    Public ReadOnly Property DetailSection3() As Section
        Get
            Return Me.ReportDefinition.Sections(2)
        End Get
    End Property
    
    <Browsable(false),  _
     DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property ReportFooterSection2() As Section
        Get
            Return Me.ReportDefinition.Sections(3)
        End Get
    End Property
    
    <Browsable(false),  _
     DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property PageFooterSection2() As Section
        Get
            Return Me.ReportDefinition.Sections(4)
        End Get
    End Property
End Class

''' <summary>
''' Implements ICachedReport for FSE17_Alojamento so the Crystal Reports engine can cache rendered
''' instances.
''' </summary>
<System.Drawing.ToolboxBitmap(GetType(ExportOptions),"report.bmp")>  _
Public Class CachedFSE17_Alojamento
    Inherits Component
    Implements ICachedReport
    
    Public Sub New()
        MyBase.New
    End Sub
    
    Public Overridable Property IsCacheable() As Boolean Implements ICachedReport.IsCacheable
        Get
            Return true
        End Get
        Set
            'do nothing
        End Set
    End Property
    
    Public Overridable Property ShareDBLogonInfo() As Boolean Implements ICachedReport.ShareDBLogonInfo
        Get
            ' False, so cached instances do not share database logon information.
            Return false
        End Get
        Set
            'do nothing
        End Set
    End Property
    
    Public Overridable Property CacheTimeOut() As TimeSpan Implements ICachedReport.CacheTimeOut
        Get
            Return CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set
            'do nothing
        End Set
    End Property
    
    Public Overridable Function CreateReport() As ReportDocument Implements ICachedReport.CreateReport
        ' Creates a new report per call. Copying Site places it in the same component container as
        ' this wrapper.
        Dim rpt As FSE17_Alojamento = New FSE17_Alojamento
        rpt.Site = Me.Site
        Return rpt
    End Function
    
    Public Overridable Function GetCustomizedCacheKey(ByVal request As RequestContext) As String Implements ICachedReport.GetCustomizedCacheKey
        ' Returning Nothing supplies no custom cache key, so the caching layer's default key
        ' applies.
        Return Nothing
    End Function
    
End Class
