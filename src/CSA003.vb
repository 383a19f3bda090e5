' Binds the embedded report layout CSA003.rpt to a typed class and supplies a cacheable component
' that builds it. CSA003 inherits ReportClass, which loads its layout through ResourceName. It
' exposes seven sections and four parameter fields by fixed position in the loaded definition.
' CachedCSA003 implements ICachedReport: a report source asks it whether to cache, for how long
' and under what key, then calls CreateReport to get a fresh CSA003. Nothing here looks sections
' or parameters up by name, so the positions must match the order stored in the .rpt file.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports System.ComponentModel

''' <summary>
''' Every accessor in this class reads from ReportDefinition or DataDefinition, which the base class
''' fills from the layout named by ResourceName.
''' </summary>
Public Class CSA003
    Inherits ReportClass

    Public Sub New()
        MyBase.New
    End Sub

    Public Overrides Property ResourceName() As String
        Get
            ' The base class finds the layout by this name, so renaming the embedded .rpt without
            ' changing this string leaves every accessor below without a definition to read.
            Return "CSA003.rpt"
        End Get
        Set
            'Do nothing
        End Set
    End Property

    ''' <summary>
    ''' These attributes hide the accessor from the property grid and stop the designer from writing
    ''' it into serialized code; the same pair is on every accessor below.
    ''' </summary>
    <Browsable(false),  _
     DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property TSection3() As Section
        Get
            ' Position 0 is the first section stored in the layout; adding or reordering sections
            ' in the .rpt makes this index and those below return different sections.
            Return Me.ReportDefinition.Sections(0)
        End Get
    End Property

    <Browsable(false),  _
     DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property PageHeaderSection1() As Section
        Get
            Return Me.ReportDefinition.Sections(1)
        End Get
    End Property

    <Browsable(false),  _
     DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property GroupHeaderSection1() As Section
        Get
            Return Me.ReportDefinition.Sections(2)
        End Get
    End Property

    <Browsable(false),  _
     DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property DetailSection1() As Section
        Get
            Return Me.ReportDefinition.Sections(3)
        End Get
    End Property

    <Browsable(false),  _
     DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property GroupFooterSection1() As Section
        Get
            Return Me.ReportDefinition.Sections(4)
        End Get
    End Property

    <Browsable(false),  _
     DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property ReportFooterSection1() As Section
        Get
            Return Me.ReportDefinition.Sections(5)
        End Get
    End Property

    <Browsable(false),  _
     DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property TSection2() As Section
        Get
            Return Me.ReportDefinition.Sections(6)
        End Get
    End Property

    <Browsable(false),  _
     DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Parameter_dateFrom() As IParameterField
        Get
            ' Parameters are also taken by position; going by the names, 0 and 1 are the date
            ' range and 2 and 3 the two option values, in the order the .rpt defines them.
            Return Me.DataDefinition.ParameterFields(0)
        End Get
    End Property

    <Browsable(false),  _
     DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Parameter_dateTo() As IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(1)
        End Get
    End Property

    <Browsable(false),  _
     DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Parameter_OPT1() As IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(2)
        End Get
    End Property

    <Browsable(false),  _
     DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Parameter_OPT2() As IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(3)
        End Get
    End Property

End Class

''' <summary>
''' The toolbox icon is the report.bmp resource looked up beside the ExportOptions type.
''' </summary>
<Global.System.Drawing.ToolboxBitmapAttribute(GetType(ExportOptions), "report.bmp")>  _
Public Class CachedCSA003
    Inherits Component
    Implements ICachedReport

    Public Sub New()
        MyBase.New
    End Sub

    ''' <summary>
    ''' Each property in this class returns a constant, and its setter discards the assigned value,
    ''' so assigning false here leaves caching on.
    ''' </summary>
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
            ' False tells the caching layer not to share database logon information between report
            ' instances.
            Return false
        End Get
        Set
            'do nothing
        End Set
    End Property

    Public Overridable Property CacheTimeOut() As TimeSpan Implements ICachedReport.CacheTimeOut
        Get
            ' The timeout is the library's shared default constant, not a value chosen for this
            ' report.
            Return CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set
            'do nothing
        End Set
    End Property

    ''' <summary>
    ''' Builds a new CSA003 on every call and passes on this component's Site, so the report is
    ''' sited in the same container as the component.
    ''' </summary>
    Public Overridable Function CreateReport() As ReportDocument Implements ICachedReport.CreateReport
        Dim report As CSA003
        report = New CSA003
        report.Site = Me.Site
        Return report
    End Function

    ''' <summary>
    ''' Returns Nothing for every request, so no customized key is supplied.
    ''' </summary>
    Public Overridable Function GetCustomizedCacheKey(ByVal request As RequestContext) As String Implements ICachedReport.GetCustomizedCacheKey
        Dim key As String
        key = Nothing
        Return key
    End Function
End Class
