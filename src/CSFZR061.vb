''' <summary>
''' Binds the embedded CSFZR061.rpt definition to a typed report class with five section accessors
''' and six parameter accessors, all resolved by their index in the loaded definition.
''' CachedCSFZR061 lets a report source create and cache that report through ICachedReport. It
''' returns fixed settings for every property and builds a new CSFZR061 on each CreateReport call,
''' attaching its own Site.
''' </summary>
Public Class CSFZR061
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    ''' <summary>
    ''' This is the resource name the engine loads the definition from. Assignments are dropped, so
    ''' the name cannot be redirected at run time.
    ''' </summary>
    Public Overrides Property ResourceName() As String
        Get
            Return "CSFZR061.rpt"
        End Get
        Set(ByVal value As String)
            ' Do nothing
        End Set
    End Property

    <System.ComponentModel.BrowsableAttribute(False), System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property TSection3() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' TSection3 takes index 0, the first section in the collection, even though its suffix
            ' is higher than TSection2's.
            Return Me.ReportDefinition.Sections(0)
        End Get
    End Property

    <System.ComponentModel.BrowsableAttribute(False), System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property PageHeaderSection1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(1)
        End Get
    End Property

    <System.ComponentModel.BrowsableAttribute(False), System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property DetailSection1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' The detail section sits at index 2, after the page header at 1, so adding a section
            ' above it in the .rpt would shift this lookup.
            Return Me.ReportDefinition.Sections(2)
        End Get
    End Property

    <System.ComponentModel.BrowsableAttribute(False), System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property ReportFooterSection1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' ReportFooterSection1 is at index 3, and only TSection2 follows it.
            Return Me.ReportDefinition.Sections(3)
        End Get
    End Property

    <System.ComponentModel.BrowsableAttribute(False), System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property TSection2() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Index 4 is the last of the five section positions read, so the definition needs at
            ' least five sections.
            Return Me.ReportDefinition.Sections(4)
        End Get
    End Property

    <System.ComponentModel.BrowsableAttribute(False), System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_CUSTCODE() As CrystalDecisions.Shared.IParameterField
        Get
            ' Parameters come from DataDefinition.ParameterFields by position. Index 0 here is the
            ' first parameter field, not the one with a matching name.
            Return Me.DataDefinition.ParameterFields(0)
        End Get
    End Property

    <System.ComponentModel.BrowsableAttribute(False), System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_DATEFROM() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(1)
        End Get
    End Property

    <System.ComponentModel.BrowsableAttribute(False), System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_DATETO() As CrystalDecisions.Shared.IParameterField
        Get
            ' Parameter_DATEFROM and Parameter_DATETO occupy adjacent slots 1 and 2, and each
            ' accessor depends on that order in the .rpt.
            Return Me.DataDefinition.ParameterFields(2)
        End Get
    End Property

    <System.ComponentModel.BrowsableAttribute(False), System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_GRADE() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(3)
        End Get
    End Property

    <System.ComponentModel.BrowsableAttribute(False), System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_INVNOFROM() As CrystalDecisions.Shared.IParameterField
        Get
            ' The invoice-number pair uses slots 4 and 5, after Parameter_GRADE at 3.
            Return Me.DataDefinition.ParameterFields(4)
        End Get
    End Property

    <System.ComponentModel.BrowsableAttribute(False), System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_INVNOTO() As CrystalDecisions.Shared.IParameterField
        Get
            ' Index 5 is the highest parameter position read, so six parameter fields must exist
            ' for every accessor to resolve.
            Return Me.DataDefinition.ParameterFields(5)
        End Get
    End Property

End Class

''' <summary>
''' Cache class for CSFZR061
''' </summary>
<ToolboxBitmap(GetType(CrystalDecisions.Shared.ExportOptions), "report.bmp")> _
Public Class CachedCSFZR061
    Inherits System.ComponentModel.Component
    Implements CrystalDecisions.ReportSource.ICachedReport

    ''' <summary>
    ''' Indicates if the report should be cached.
    ''' </summary>
    Public Overridable Property IsCacheable() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.IsCacheable
        Get
            ' This is fixed at True, so callers can always cache this report. Setting the property
            ' has no effect.
            Return True
        End Get
        Set(ByVal value As Boolean)
            ' Do nothing
        End Set
    End Property

    ''' <summary>
    ''' Indicates if the cached report should be shared across users.
    ''' </summary>
    Public Overridable Property ShareDBLogonInfo() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.ShareDBLogonInfo
        Get
            ' This is fixed at False, so logon information is never shared between cached uses of
            ' this report.
            Return False
        End Get
        Set(ByVal value As Boolean)
            ' Do nothing
        End Set
    End Property

    ''' <summary>
    ''' Returns how long the report stays in the cache.
    ''' </summary>
    Public Overridable Property CacheTimeOut() As TimeSpan Implements CrystalDecisions.ReportSource.ICachedReport.CacheTimeOut
        Get
            ' The timeout comes straight from the library's default constant.
            Return CrystalDecisions.ReportSource.CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set(ByVal value As TimeSpan)
            ' Do nothing
        End Set
    End Property

    ''' <summary>
    ''' Creates the report and sets all the settings
    ''' </summary>
    Public Overridable Function CreateReport() As CrystalDecisions.CrystalReports.Engine.ReportDocument Implements CrystalDecisions.ReportSource.ICachedReport.CreateReport
        Dim rpt As CSFZR061
        rpt = New CSFZR061
        ' The fresh CSFZR061 gets this component's Site, so both share the same container context.
        rpt.Site = Me.Site
        Return rpt
    End Function

    ''' <summary>
    ''' Returns the CacheKey required to cache the report.
    ''' </summary>
    Public Overridable Function GetCustomizedCacheKey(ByVal request As CrystalDecisions.Shared.RequestContext) As String Implements CrystalDecisions.ReportSource.ICachedReport.GetCustomizedCacheKey
        Dim key As String

        ' If overriding this method make sure the ReportSource property is set
        ' either by using RequestContext or within this method itself.
        key = Nothing
        ' Nothing is returned, so no customized cache key is offered for this report.
        Return key
    End Function

End Class
