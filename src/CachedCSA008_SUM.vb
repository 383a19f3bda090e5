''' <summary>
''' The toolbox icon comes from the assembly that defines ExportOptions.
''' </summary>
<Global.System.Drawing.ToolboxBitmapAttribute(GetType(CrystalDecisions.Shared.ExportOptions), "report.bmp")> _
Public Class CachedCSA008_SUM
    Inherits System.ComponentModel.Component
    Implements CrystalDecisions.ReportSource.ICachedReport

    ''' <summary>
    ''' This is always True, and the setter discards assignments.
    ''' </summary>
    Public Overridable Property IsCacheable() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.IsCacheable
        Get
            Return True
        End Get
        Set(ByVal value As Boolean)
        End Set
    End Property

    ''' <summary>
    ''' This is fixed at False, and setting it has no effect.
    ''' </summary>
    Public Overridable Property ShareDBLogonInfo() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.ShareDBLogonInfo
        Get
            Return False
        End Get

        Set(ByVal value As Boolean)
        End Set
    End Property

    ''' <summary>
    ''' The library default timeout is always returned, and assignments are ignored.
    ''' </summary>
    Public Overridable Property CacheTimeOut() As TimeSpan Implements CrystalDecisions.ReportSource.ICachedReport.CacheTimeOut
        Get
            Return CrystalDecisions.ReportSource.CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set(ByVal value As TimeSpan)
        End Set
    End Property

    ''' <summary>
    ''' Each call builds a fresh report that shares this component's Site.
    ''' </summary>
    Public Overridable Function CreateReport() As CrystalDecisions.CrystalReports.Engine.ReportDocument Implements CrystalDecisions.ReportSource.ICachedReport.CreateReport
        Dim rpt As CSA008_SUM = New CSA008_SUM
        rpt.Site = Me.Site
        Return rpt
    End Function

    Public Overridable Function GetCustomizedCacheKey(ByVal request As CrystalDecisions.Shared.RequestContext) As String Implements CrystalDecisions.ReportSource.ICachedReport.GetCustomizedCacheKey
        ' Any key built here must include both dates and all three options, or differently
        ' filtered runs would return the same output.
        Dim key As String = Nothing

        'If you want to customize your caching scheme, you must implement that here.
        'This code must return unique key for the report and its parameters. 
        'If there is no unique key, this report instance will not be cached. 
        'Returning nothing is safe, and simply indicate that the report should execute every time.

        Return key
    End Function
End Class
