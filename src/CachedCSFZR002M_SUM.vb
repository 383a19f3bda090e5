''' <summary>
''' Supplies CSFZR002M_SUM reports to Crystal's report cache through the ICachedReport interface.
''' The cache calls CreateReport for an instance and reads the properties to decide how to cache it.
''' Every property getter returns a fixed value, and every setter discards its argument.
''' </summary>
<Global.System.Drawing.ToolboxBitmapAttribute(GetType(Global.CrystalDecisions.Shared.ExportOptions), "report.bmp")>  _
Public Class CachedCSFZR002M_SUM
    Inherits Global.System.ComponentModel.Component
    Implements Global.CrystalDecisions.ReportSource.ICachedReport
    Public Overridable Property IsCacheable() As Boolean Implements Global.CrystalDecisions.ReportSource.ICachedReport.IsCacheable
        Get
            Return True
        End Get
        Set (ByVal Value As Boolean)
        End Set
    End Property

    ''' <summary>
    ''' False keeps this report from sharing database logon details with other cached reports.
    ''' </summary>
    Public Overridable Property ShareDBLogonInfo() As Boolean Implements Global.CrystalDecisions.ReportSource.ICachedReport.ShareDBLogonInfo
        Get
            Return False
        End Get
        Set (ByVal Value As Boolean)
        End Set
    End Property
    Public Overridable Property CacheTimeOut() As Global.System.TimeSpan Implements Global.CrystalDecisions.ReportSource.ICachedReport.CacheTimeOut
        Get
            Return Global.CrystalDecisions.ReportSource.CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set (ByVal Value As Global.System.TimeSpan)
        End Set
    End Property

    ''' <summary>
    ''' Builds a new report on every call and passes on this component's Site, which is Nothing when
    ''' the component is not sited.
    ''' </summary>
    Public Overridable Function CreateReport() As Global.CrystalDecisions.CrystalReports.Engine.ReportDocument Implements Global.CrystalDecisions.ReportSource.ICachedReport.CreateReport
        Dim report As CSFZR002M_SUM = New CSFZR002M_SUM
        report.Site = Site
        Return report
    End Function

    ''' <summary>
    ''' Supplies no per-request key, and the request argument is never read.
    ''' </summary>
    Public Overridable Function GetCustomizedCacheKey(ByVal request As Global.CrystalDecisions.Shared.RequestContext) As String Implements Global.CrystalDecisions.ReportSource.ICachedReport.GetCustomizedCacheKey
        Dim key As String = Nothing
        Return key
    End Function
End Class
