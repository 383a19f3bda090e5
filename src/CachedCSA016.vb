Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports System
Imports System.ComponentModel


''' <summary>
''' Class for accessing the cached instance of the CSA016 report.
''' </summary>
<System.Drawing.ToolboxBitmapAttribute(GetType(ExportOptions), "report.bmp")> _
Public Class CachedCSA016
    Inherits Component
    Implements ICachedReport

#Region " Class constructors "
    ''' <summary>
    ''' Only the base Component constructor runs. No report exists until CreateReport is called.
    ''' </summary>
    Public Sub New()

    MyBase.New

    End Sub

#End Region

#Region " Properties and methods to satisfy the ICachedReport nterface "
    ''' <summary>
    ''' Always True. The setter drops its value, so caching stays on.
    ''' </summary>
    Public Overridable Property IsCacheable() As Boolean _
						Implements ICachedReport.IsCacheable
        Get
            Return true
        End Get
        Set
            ' do nothing
        End Set
    End Property
    
    ''' <summary>
    ''' Always False. Assigning a value changes nothing.
    ''' </summary>
    Public Overridable Property ShareDBLogonInfo() As Boolean _
						Implements ICachedReport.ShareDBLogonInfo
        Get
            Return False
        End Get
        Set
            ' do nothing
        End Set
    End Property
    
    Public Overridable Property CacheTimeOut() As TimeSpan _
						Implements ICachedReport.CacheTimeOut
        Get
            ' The shared constant is returned on every read, and an assigned timeout is ignored.
            Return CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set
            ' do nothing
        End Set
    End Property
    
    Public Overridable Function CreateReport() As ReportDocument _
						Implements ICachedReport.CreateReport
        ' A new CSA016 is created on each call, never reused.
        Dim rpt As CSA016 = New CSA016
        ' The report takes this component's site, which is Nothing when the component is not
        ' sited.
        rpt.Site = Me.Site
        Return rpt
    End Function

    Public Overridable Function GetCustomizedCacheKey(ByVal request as RequestContext) _
        As String Implements ICachedReport.GetCustomizedCacheKey
        '
        ' The default is to let the Cache Server decide on 
        ' what the Cache Key should be.  However, you can use the 
        ' request to get the parameter values and other information
        ' to customize the Cache Key
        '
        
        Dim key As String = Nothing
        ' The request argument is not read, so Nothing is returned for every request.
        Return key
    End Function
#End Region

End Class
