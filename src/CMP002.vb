''' <summary>
''' Typed view over the embedded CMP002.rpt, the report CachedCMP002 hands out.
''' </summary>
Public Class CMP002
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    Public Overrides Property ResourceName() As String
        Get
            Return "CMP002.rpt"
        End Get
        Set
            'Do nothing
        End Set
    End Property
End Class
