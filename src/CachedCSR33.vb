Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports System
Imports System.ComponentModel


''' <summary>
''' Class for accessing the cached instance of the CSR33 report.
''' </summary>
<System.Drawing.ToolboxBitmapAttribute(GetType(ExportOptions), "report.bmp")> _
Public Class CachedCSR33
    Inherits Component
    Implements ICachedReport

#Region " Class constructors "
    Public Sub New()

    MyBase.New

    End Sub

#End Region

#Region " Properties and methods to satisfy the ICachedReport nterface "
    ''' <summary>
    ''' Always True. The setter discards its value, so caching cannot be switched off through this
    ''' property.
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
    ''' Always False. Assigning a value has no effect.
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
            ' The timeout always comes from the shared constant. A value given to the setter is
            ' dropped.
            Return CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set
            ' do nothing
        End Set
    End Property
    
    Public Overridable Function CreateReport() As ReportDocument _
						Implements ICachedReport.CreateReport
        ' Each call builds a new CSR33 and never reuses an earlier one.
        Dim rpt As CSR33 = New CSR33
        ' Handing on this component's site gives the report the same container. Site is Nothing
        ' when the component is not sited.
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
        ' The request argument is not read, so this returns Nothing for every request.
        Return key
    End Function
#End Region

End Class
