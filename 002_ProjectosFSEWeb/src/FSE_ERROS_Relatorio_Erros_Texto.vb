' Provides the Crystal Reports class for the error-listing report stored as the embedded resource
' ProjectosFSE.Web.FSE_ERROS_Relatorio_Erros_Texto.rpt, plus a companion ICachedReport component.
' The report class fixes its resource names and maps five section properties onto
' ReportDefinition.Sections indices 0 to 4. The cached wrapper tells the engine the report may be
' cached with the default timeout and without shared database logon info. It produces a fresh
' report object on each CreateReport call. Property setters throughout accept and discard values.
Option Explicit On
Option Strict Off

Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports System
Imports System.ComponentModel

Public Class FSE_ERROS_Relatorio_Erros_Texto
    Inherits ReportClass
    
    Public Sub New()
        MyBase.New
    End Sub
    
    ''' <summary>
    ''' The plain .rpt file name. The empty setter keeps it constant.
    ''' </summary>
    Public Overrides Property ResourceName() As String
        Get
            Return "FSE_ERROS_Relatorio_Erros_Texto.rpt"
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
    ''' The full manifest resource name, which the report loader uses to find the embedded .rpt.
    ''' </summary>
    Public Overrides Property FullResourceName() As String
        Get
            Return "ProjectosFSE.Web.FSE_ERROS_Relatorio_Erros_Texto.rpt"
        End Get
        Set
            'Do nothing
        End Set
    End Property
    
    <Browsable(false),  _
     DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property ReportHeaderSection1() As Section
        Get
            ' Positional access: index 0 must remain the report header in the .rpt for this
            ' property to stay correct.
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
    Public ReadOnly Property PageFooterSection1() As Section
        Get
            ' Although its name ends in 1, unlike the page-footer property of the alojamento
            ' report, it returns the fifth section, index 4.
            Return Me.ReportDefinition.Sections(4)
        End Get
    End Property
End Class

''' <summary>
''' Implements ICachedReport for FSE_ERROS_Relatorio_Erros_Texto so the engine can cache and
''' recreate it.
''' </summary>
<System.Drawing.ToolboxBitmap(GetType(ExportOptions),"report.bmp")>  _
Public Class CachedFSE_ERROS_Relatorio_Erros_Texto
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
            Return false
        End Get
        Set
            'do nothing
        End Set
    End Property
    
    Public Overridable Property CacheTimeOut() As TimeSpan Implements ICachedReport.CacheTimeOut
        Get
            ' Uses the engine's default timeout constant rather than a report-specific value.
            Return CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set
            'do nothing
        End Set
    End Property
    
    Public Overridable Function CreateReport() As ReportDocument Implements ICachedReport.CreateReport
        ' Each call yields a separate report object. Its Site is taken from this component.
        Dim rpt As FSE_ERROS_Relatorio_Erros_Texto = New FSE_ERROS_Relatorio_Erros_Texto
        rpt.Site = Me.Site
        Return rpt
    End Function
    
    Public Overridable Function GetCustomizedCacheKey(ByVal request As RequestContext) As String Implements ICachedReport.GetCustomizedCacheKey
        ' Nothing means no request-specific key, so the engine's default key is used.
        Return Nothing
    End Function
    
End Class
