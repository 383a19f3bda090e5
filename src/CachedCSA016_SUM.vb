Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports System
Imports System.ComponentModel


''' <summary>
''' Class for accessing the cached instance of the CSA016_SUM report.
''' </summary>
<System.Drawing.ToolboxBitmapAttribute(GetType(ExportOptions), "report.bmp")> _
Public Class CachedCSA016_SUM
    Inherits Component
    Implements ICachedReport

#Region " Class constructors "
    ''' <summary>
    ''' Only the base Component constructor runs. The report is built later by CreateReport.
    ''' </summary>
    Public Sub New()

    MyBase.New

    End Sub

#End Region

#Region " Properties and methods to satisfy the ICachedReport nterface "
    ''' <summary>
    ''' Always True. The setter discards its value, so caching cannot be disabled here.
    ''' </summary>
    Public Overridable Property IsCacheable() As Boolean _
						Implements ICachedReport.IsCacheable
        Get
            Return True
        End Get
        Set
            ' do nothing
        End Set
    End Property
    
    ''' <summary>
    ''' Always False. An assigned value has no effect.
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
            ' The shared constant is returned on every read, and the setter ignores its value.
            Return CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set
            ' do nothing
        End Set
    End Property
    
    Public Overridable Function CreateReport() As ReportDocument _
						Implements ICachedReport.CreateReport
        ' Each call returns a new CSA016_SUM instead of a reused one.
        Dim rpt As CSA016_SUM = New CSA016_SUM
        ' The report shares this component's site, which is Nothing when the component is not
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
        ' The request is not read, so this is Nothing for every request.
        Return key
    End Function
#End Region

End Class
