' Wraps the embedded layout CSRW06IB.rpt in a typed report class, paired with a component through
' which the Crystal Reports cache creates it. CSRW06IB gives names to eight sections and three
' parameter fields, each bound to a fixed index in the loaded definitions. Reordering the .rpt
' therefore silently changes what a name returns. CachedCSRW06IB reports constant cache settings
' and produces one new CSRW06IB per CreateReport call.
Option Strict Off
Option Explicit On

Imports CrystalDecisions
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports System.ComponentModel

Public Class CSRW06IB
    Inherits ReportClass
    
    ''' <summary>
    ''' Resolves to the embedded CSRW06IB.rpt resource that the base class loads; the property
    ''' cannot be redirected, because assignments are ignored.
    ''' </summary>
    Public Overrides Property ResourceName() As String
        Get
            Return "CSRW06IB.rpt"
        End Get
        Set
            'Do nothing
        End Set
    End Property
    
    ''' <summary>
    ''' Not shown in the property grid and never written out by the designer; position 0 holds the
    ''' report header.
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
    ''' Page headers occupy positions 1 to 3 in name order, and the detail section is position 4.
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
    ''' Position 6 holds PageFooterSection2 and position 7 holds PageFooterSection1, so the number
    ''' in the name is not the layout order.
    ''' </summary>
    <Browsable(false),  _
     DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property PageFooterSection2() As Section
        Get
            Return ReportDefinition.Sections(6)
        End Get
    End Property
    
    ''' <summary>
    ''' Reading position 7 depends on the layout having at least eight sections.
    ''' </summary>
    <Browsable(false),  _
     DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property PageFooterSection1() As Section
        Get
            Return ReportDefinition.Sections(7)
        End Get
    End Property
    
    ''' <summary>
    ''' The three parameter properties take entries 0, 1 and 2 of ParameterFields for SHOW_SIGN,
    ''' INVOICE_NO and PO_NO; that mapping holds only while the .rpt keeps this parameter order.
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
Public Class CachedCSRW06IB
    Inherits Component
    Implements ICachedReport
    
    ''' <summary>
    ''' The empty setter means the value is always True.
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
    ''' Fixed at False; the timeout below is fixed to the library default in the same way.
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
    ''' Builds a separate CSRW06IB for every call rather than reusing one.
    ''' </summary>
    Public Overridable Function CreateReport() As ReportDocument Implements CrystalDecisions.ReportSource.ICachedReport.CreateReport
        Dim report As CSRW06IB
        report = New CSRW06IB()
        ' Sharing the Site gives the new report the same container and services as this component.
        report.Site = Me.Site
        Return report
    End Function
    
    ''' <summary>
    ''' The request argument is never read, and Nothing is the only result.
    ''' </summary>
    Public Overridable Function GetCustomizedCacheKey(ByVal request As RequestContext) As String Implements CrystalDecisions.ReportSource.ICachedReport.GetCustomizedCacheKey
        Dim key As String
        key = Nothing
        Return key
    End Function
End Class
