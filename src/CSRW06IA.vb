' Exposes the embedded layout CSRW06IA.rpt as a typed report, and gives the Crystal Reports cache
' a component that creates it. CSRW06IA reads eight sections and three parameter fields by fixed
' position from the loaded definitions. Names such as PageFooterSection2 are only labels for those
' positions. CachedCSRW06IA returns constant cache settings and builds a separate CSRW06IA for
' each CreateReport call, copying its own Site onto it.
Option Strict Off
Option Explicit On

Imports CrystalDecisions
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports System.ComponentModel

Public Class CSRW06IA
    Inherits ReportClass
    
    ''' <summary>
    ''' The base class finds the layout through this name, so it has to match the embedded resource;
    ''' any assigned value is ignored.
    ''' </summary>
    Public Overrides Property ResourceName() As String
        Get
            Return "CSRW06IA.rpt"
        End Get
        Set
            'Do nothing
        End Set
    End Property
    
    ''' <summary>
    ''' Browsable(false) and the Hidden serialization setting keep each section out of the property
    ''' grid and out of designer-generated code; the report header is index 0.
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
    ''' Three page header sections sit at indices 1, 2 and 3 in name order, and the detail section
    ''' follows at index 4.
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
    ''' PageFooterSection2 comes before PageFooterSection1 in the layout (index 6 against 7), so the
    ''' digit in the name does not give the order.
    ''' </summary>
    <Browsable(false),  _
     DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property PageFooterSection2() As Section
        Get
            Return ReportDefinition.Sections(6)
        End Get
    End Property
    
    ''' <summary>
    ''' Index 7 is the last position read, which assumes the layout has at least eight sections.
    ''' </summary>
    <Browsable(false),  _
     DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property PageFooterSection1() As Section
        Get
            Return ReportDefinition.Sections(7)
        End Get
    End Property
    
    ''' <summary>
    ''' Parameter_SHOW_SIGN, Parameter_INVOICE_NO and Parameter_PO_NO are entries 0, 1 and 2 of
    ''' ParameterFields; moving a parameter in the .rpt makes these properties return another field.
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
Public Class CachedCSRW06IA
    Inherits Component
    Implements ICachedReport
    
    ''' <summary>
    ''' Assignments are dropped, so the cache always reads True here.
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
    ''' Always False, and the library default timeout below is likewise fixed, since both setters
    ''' are empty.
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
    ''' Returns a newly constructed CSRW06IA on each call, so callers never share one report object.
    ''' </summary>
    Public Overridable Function CreateReport() As ReportDocument Implements CrystalDecisions.ReportSource.ICachedReport.CreateReport
        Dim report As CSRW06IA
        report = New CSRW06IA()
        ' The copied Site gives the report access to the same container and services as this
        ' component.
        report.Site = Me.Site
        Return report
    End Function
    
    ''' <summary>
    ''' Ignores the request and returns Nothing every time, so no request-specific key is produced.
    ''' </summary>
    Public Overridable Function GetCustomizedCacheKey(ByVal request As RequestContext) As String Implements CrystalDecisions.ReportSource.ICachedReport.GetCustomizedCacheKey
        Dim key As String
        key = Nothing
        Return key
    End Function
End Class
