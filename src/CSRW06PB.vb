' Exposes the embedded layout CSRW06PB.rpt as a typed report class, and gives the Crystal Reports
' cache a component to create it with. CSRW06PB addresses nine sections and three parameter fields
' purely by index in the loaded definitions, so every property depends on the .rpt's current
' order. CachedCSRW06PB responds to the cache with constant settings and constructs a new
' CSRW06PB, sharing its own Site, on each CreateReport call.
Option Strict Off
Option Explicit On

Imports CrystalDecisions
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports System.ComponentModel

Public Class CSRW06PB
    Inherits ReportClass
    
    ''' <summary>
    ''' The base class uses this name to load the embedded CSRW06PB.rpt; assigning to the property
    ''' changes nothing.
    ''' </summary>
    Public Overrides Property ResourceName() As String
        Get
            Return "CSRW06PB.rpt"
        End Get
        Set
            'Do nothing
        End Set
    End Property
    
    ''' <summary>
    ''' Hidden from the property grid and from designer serialization; the report header is the
    ''' first section, at index 0.
    ''' </summary>
    <Browsable(false),  _
     DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property ReportHeaderSection1() As Section
        Get
            Return ReportDefinition.Sections(0)
        End Get
    End Property
    
    <Browsable(false),  _
     DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property PageHeaderSection1() As Section
        Get
            Return ReportDefinition.Sections(1)
        End Get
    End Property
    
    ''' <summary>
    ''' Indices 1 and 2 match PageHeaderSection1 and PageHeaderSection2, but the next pair is
    ''' reversed.
    ''' </summary>
    <Browsable(false),  _
     DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property PageHeaderSection2() As Section
        Get
            Return ReportDefinition.Sections(2)
        End Get
    End Property
    
    ''' <summary>
    ''' PageHeaderSection4 sits at index 3, ahead of PageHeaderSection3 at index 4, so the name
    ''' number is not the position.
    ''' </summary>
    <Browsable(false),  _
     DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property PageHeaderSection4() As Section
        Get
            Return ReportDefinition.Sections(3)
        End Get
    End Property
    
    <Browsable(false),  _
     DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property PageHeaderSection3() As Section
        Get
            Return ReportDefinition.Sections(4)
        End Get
    End Property
    
    ''' <summary>
    ''' Four page headers put the detail section at index 5, and the remaining sections follow at 6
    ''' to 8.
    ''' </summary>
    <Browsable(false),  _
     DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property DetailSection1() As Section
        Get
            Return ReportDefinition.Sections(5)
        End Get
    End Property
    
    <Browsable(false),  _
     DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property ReportFooterSection1() As Section
        Get
            Return ReportDefinition.Sections(6)
        End Get
    End Property
    
    ''' <summary>
    ''' PageFooterSection2 is index 7 and PageFooterSection1 is index 8, which is the opposite of
    ''' what the names suggest.
    ''' </summary>
    <Browsable(false),  _
     DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property PageFooterSection2() As Section
        Get
            Return ReportDefinition.Sections(7)
        End Get
    End Property
    
    ''' <summary>
    ''' Reading index 8 assumes the layout contains at least nine sections.
    ''' </summary>
    <Browsable(false),  _
     DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property PageFooterSection1() As Section
        Get
            Return ReportDefinition.Sections(8)
        End Get
    End Property
    
    ''' <summary>
    ''' Entries 0, 1 and 2 of ParameterFields back SHOW_SIGN, INVOICE_NO and PO_NO; reordering the
    ''' parameters in the .rpt remaps these properties without any error.
    ''' </summary>
    <Browsable(false),  _
     DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Parameter_SHOW_SIGN() As IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(0)
        End Get
    End Property
    
    <Browsable(false),  _
     DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Parameter_INVOICE_NO() As IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(1)
        End Get
    End Property
    
    <Browsable(false),  _
     DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Parameter_PO_NO() As IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(2)
        End Get
    End Property
End Class

''' <summary>
''' Represents a cached version of the report.
''' </summary>
<ToolboxBitmap(GetType(ExportOptions), "report.bmp")>  _
Public Class CachedCSRW06PB
    Inherits Component
    Implements ICachedReport
    
    ''' <summary>
    ''' The empty setter keeps this at True.
    ''' </summary>
    <Browsable(False)>  _
    Public Overridable Property IsCacheable() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.IsCacheable
        Get
            Return True
        End Get
        Set
        End Set
    End Property
    
    ''' <summary>
    ''' Constant False; CacheTimeOut below is likewise locked to the library default.
    ''' </summary>
    <Browsable(False)>  _
    Public Overridable Property ShareDBLogonInfo() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.ShareDBLogonInfo
        Get
            Return False
        End Get
        Set
        End Set
    End Property
    
    <Browsable(False)>  _
    Public Overridable Property CacheTimeOut() As TimeSpan Implements CrystalDecisions.ReportSource.ICachedReport.CacheTimeOut
        Get
            Return CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set
        End Set
    End Property
    
    ''' <summary>
    ''' Every call returns a newly constructed CSRW06PB, never a shared one.
    ''' </summary>
    Public Overridable Function CreateReport() As ReportDocument Implements CrystalDecisions.ReportSource.ICachedReport.CreateReport
        Dim report As CSRW06PB
        report = New CSRW06PB()
        ' The copied Site lets the report use the same container and services as this component.
        report.Site = Me.Site
        Return report
    End Function
    
    ''' <summary>
    ''' The request goes unread, and the result is always Nothing.
    ''' </summary>
    Public Overridable Function GetCustomizedCacheKey(ByVal request As RequestContext) As String Implements CrystalDecisions.ReportSource.ICachedReport.GetCustomizedCacheKey
        Dim key As String
        key = Nothing
        Return key
    End Function
End Class
