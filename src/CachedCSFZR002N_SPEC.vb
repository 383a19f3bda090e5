''' <summary>
''' Lets Crystal's report cache obtain CSFZR002N_SPEC reports through the ICachedReport interface.
''' The cache asks CreateReport for each instance and reads the properties for its caching choices.
''' All property values are fixed in the getters, and the setters ignore what they are given.
''' </summary>
<Global.System.Drawing.ToolboxBitmapAttribute(GetType(Global.CrystalDecisions.Shared.ExportOptions), "report.bmp")>  _
Public Class CachedCSFZR002N_SPEC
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
    ''' Returning False means database logon details are not shared with other cached reports.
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
    ''' Every call constructs a separate CSFZR002N_SPEC and hands it this component's Site, which is
    ''' Nothing if the component has not been sited.
    ''' </summary>
    Public Overridable Function CreateReport() As Global.CrystalDecisions.CrystalReports.Engine.ReportDocument Implements Global.CrystalDecisions.ReportSource.ICachedReport.CreateReport
        Dim report As CSFZR002N_SPEC = New CSFZR002N_SPEC
        report.Site = Site
        Return report
    End Function

    ''' <summary>
    ''' No custom key is built, so the request argument goes unread.
    ''' </summary>
    Public Overridable Function GetCustomizedCacheKey(ByVal request As Global.CrystalDecisions.Shared.RequestContext) As String Implements Global.CrystalDecisions.ReportSource.ICachedReport.GetCustomizedCacheKey
        Dim key As String = Nothing
        Return key
    End Function
End Class
