Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports System
Imports System.ComponentModel


''' <summary>
''' Class for accessing the cached instance of the CSR32 report.
''' </summary>
<System.Drawing.ToolboxBitmapAttribute(GetType(ExportOptions), "report.bmp")> _
Public Class CachedCSR32
    Inherits Component
    Implements ICachedReport

#Region " Class constructors "
    ''' <summary>
    ''' Only the base Component constructor runs. No report is built until CreateReport is
    ''' called.
    ''' </summary>
    Public Sub New()

        MyBase.New()

    End Sub

#End Region

#Region " Properties and methods to satisfy the ICachedReport nterface "
    ''' <summary>
    ''' Always True. Any value assigned is discarded, so caching cannot be turned off here.
    ''' </summary>
    Public Overridable Property IsCacheable() As Boolean _
                        Implements ICachedReport.IsCacheable
        Get
            Return True
        End Get
        Set(ByVal Value As Boolean)
            ' do nothing
        End Set
    End Property

    ''' <summary>
    ''' Always False. The setter discards its value.
    ''' </summary>
    Public Overridable Property ShareDBLogonInfo() As Boolean _
                        Implements ICachedReport.ShareDBLogonInfo
        Get
            Return False
        End Get
        Set(ByVal Value As Boolean)
            ' do nothing
        End Set
    End Property

    Public Overridable Property CacheTimeOut() As TimeSpan _
                        Implements ICachedReport.CacheTimeOut
        Get
            ' The shared constant is returned on every read, and an assigned timeout is
            ' ignored.
            Return CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set(ByVal Value As TimeSpan)
            ' do nothing
        End Set
    End Property

    Public Overridable Function CreateReport() As ReportDocument _
                        Implements ICachedReport.CreateReport
        ' A fresh CSR32 is built on every call rather than reusing a previous instance.
        Dim rpt As CSR32 = New CSR32
        ' The report takes this component's site and so its container. Site is Nothing when
        ' the component is not sited.
        rpt.Site = Me.Site
        Return rpt
    End Function

    Public Overridable Function GetCustomizedCacheKey(ByVal request As RequestContext) _
        As String Implements ICachedReport.GetCustomizedCacheKey
        '
        ' The default is to let the Cache Server decide on 
        ' what the Cache Key should be.  However, you can use the 
        ' request to get the parameter values and other information
        ' to customize the Cache Key
        '

        Dim key As String = Nothing
        ' The request is never read, so Nothing is returned whatever the request holds.
        Return key
    End Function
#End Region

End Class
