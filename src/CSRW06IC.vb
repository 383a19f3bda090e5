' Makes the embedded layout CSRW06IC.rpt available as a typed report, and gives the Crystal
' Reports cache a component that constructs it. CSRW06IC looks up eight sections and three
' parameter fields by position in the loaded definitions, so the property names are only as
' reliable as the .rpt's ordering. CachedCSRW06IC answers the cache with constants and creates a
' fresh CSRW06IC, carrying over its Site, whenever CreateReport is called.
Option Strict Off
Option Explicit On

Imports CrystalDecisions
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports System.ComponentModel

Public Class CSRW06IC
    Inherits ReportClass
    
    ''' <summary>
    ''' The base class locates the embedded CSRW06IC.rpt through this name; values assigned to the
    ''' property are discarded.
    ''' </summary>
    Public Overrides Property ResourceName() As String
        Get
            Return "CSRW06IC.rpt"
        End Get
        Set
            'Do nothing
        End Set
    End Property
    
    ''' <summary>
    ''' Excluded from the property grid and from designer serialization; this and the following
    ''' section properties are read-only views with no cached state.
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
    ''' The page headers stand at indices 1, 2 and 3 in the same order as their names, followed by
    ''' the detail section at 4.
    ''' </summary>
    <Browsable(false),  _
     DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property PageHeaderSection2() As Section
        Get
            Return ReportDefinition.Sections(2)
        End Get
    End Property
    
    <Browsable(false),  _
     DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property PageHeaderSection3() As Section
        Get
            Return ReportDefinition.Sections(3)
        End Get
    End Property
    
    <Browsable(false),  _
     DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property DetailSection1() As Section
        Get
            Return ReportDefinition.Sections(4)
        End Get
    End Property
    
    <Browsable(false),  _
     DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property ReportFooterSection1() As Section
        Get
            Return ReportDefinition.Sections(5)
        End Get
    End Property
    
    ''' <summary>
    ''' PageFooterSection2 is index 6, ahead of PageFooterSection1 at index 7, so section order
    ''' cannot be inferred from the names.
    ''' </summary>
    <Browsable(false),  _
     DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property PageFooterSection2() As Section
        Get
            Return ReportDefinition.Sections(6)
        End Get
    End Property
    
    ''' <summary>
    ''' Index 7 is the deepest lookup, and it requires at least eight sections in the layout.
    ''' </summary>
    <Browsable(false),  _
     DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property PageFooterSection1() As Section
        Get
            Return ReportDefinition.Sections(7)
        End Get
    End Property
    
    ''' <summary>
    ''' SHOW_SIGN, INVOICE_NO and PO_NO map to ParameterFields entries 0, 1 and 2; if the parameters
    ''' are reordered in the .rpt, these properties return different fields.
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
Public Class CachedCSRW06IC
    Inherits Component
    Implements ICachedReport
    
    ''' <summary>
    ''' Assignments have no effect, so this stays True.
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
    ''' False, with no way to change it through the empty setter; CacheTimeOut below behaves the
    ''' same way.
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
    ''' Each call yields a distinct CSRW06IC instance.
    ''' </summary>
    Public Overridable Function CreateReport() As ReportDocument Implements CrystalDecisions.ReportSource.ICachedReport.CreateReport
        Dim report As CSRW06IC
        report = New CSRW06IC()
        ' With the Site copied, the report reaches the same container and services as this
        ' component.
        report.Site = Me.Site
        Return report
    End Function
    
    ''' <summary>
    ''' Produces Nothing for every request, since the request is not examined.
    ''' </summary>
    Public Overridable Function GetCustomizedCacheKey(ByVal request As RequestContext) As String Implements CrystalDecisions.ReportSource.ICachedReport.GetCustomizedCacheKey
        Dim key As String
        key = Nothing
        Return key
    End Function
End Class
