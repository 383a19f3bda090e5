' Stand-in for the Crystal Reports runtime, a renderer that can't be had here. It holds only the
' members MidaFen calls. It reads no .rpt and renders no layout: the viewer shows as plain text
' the report's ResourceName, each parameter as name = value, and the logon server, database and
' user.

Namespace CrystalDecisions.Shared

    Public Class ExportOptions
    End Class

    Public Class RequestContext
    End Class

    Public Interface IParameterField
        ReadOnly Property Name() As String
        Property CurrentValue() As Object
    End Interface

    Public Class ParameterField
        Implements IParameterField

        Private FieldName As String

        Public Sub New(ByVal name As String)
            FieldName = name
        End Sub

        Public ReadOnly Property Name() As String Implements IParameterField.Name
            Get
                Return FieldName
            End Get
        End Property

        Public Property CurrentValue() As Object Implements IParameterField.CurrentValue
    End Class

    Public Class ConnectionInfo
        Public Property ServerName() As String
        Public Property DatabaseName() As String
        Public Property UserID() As String
        Public Property Password() As String
    End Class

    Public Class TableLogOnInfo
        Public ReadOnly Property ConnectionInfo() As New ConnectionInfo
    End Class

    Public Class TableLogOnInfos
        Inherits List(Of TableLogOnInfo)
    End Class

End Namespace

Namespace CrystalDecisions.CrystalReports.Engine

    Public Class Section
    End Class

    Public Class ReportDefinition
        Public ReadOnly Property Sections() As New List(Of Section)
    End Class

    Public Class DataDefinition
        Public ReadOnly Property ParameterFields() As New List(Of CrystalDecisions.Shared.IParameterField)
    End Class

    Public Class ReportDocument
        Inherits System.ComponentModel.Component

        Public ReadOnly Property ReportDefinition() As New ReportDefinition
        Public ReadOnly Property DataDefinition() As New DataDefinition

        ''' <summary>
        ''' Gives the named parameter its value, adding the parameter the first time it is named.
        ''' </summary>
        Public Sub SetParameterValue(ByVal name As String, ByVal val As Object)
            ' Crystal Reports throws when the name is not one of the report's parameters; this
            ' stub instead adds any new name as a field, so Refresh lists it like the others.
            Dim Field As CrystalDecisions.Shared.IParameterField = DataDefinition.ParameterFields.Find(Function(f) f.Name = name)
            If Field Is Nothing Then
                Field = New CrystalDecisions.Shared.ParameterField(name)
                DataDefinition.ParameterFields.Add(Field)
            End If
            Field.CurrentValue = val
        End Sub
    End Class

    Public Class ReportClass
        Inherits ReportDocument

        Public Overridable Property ResourceName() As String
    End Class

End Namespace

Namespace CrystalDecisions.ReportSource

    Public Interface ICachedReport
        Property IsCacheable() As Boolean
        Property ShareDBLogonInfo() As Boolean
        Property CacheTimeOut() As TimeSpan
        Function CreateReport() As CrystalDecisions.CrystalReports.Engine.ReportDocument
        Function GetCustomizedCacheKey(ByVal request As CrystalDecisions.Shared.RequestContext) As String
    End Interface

    Public Class CachedReportConstants
        Public Shared ReadOnly DEFAULT_TIMEOUT As TimeSpan = TimeSpan.FromHours(6)
    End Class

End Namespace

Namespace CrystalDecisions.Windows.Forms

    Public Class CrystalReportViewer
        Inherits Control

        Private Page As New TextBox With {.Multiline = True, .ReadOnly = True, .Dock = DockStyle.Fill}
        Private Source As Object

        Public Sub New()
            Controls.Add(Page)
        End Sub

        Public Property ActiveViewIndex() As Integer
        Public Property DisplayBackgroundEdge() As Boolean
        Public Property DisplayGroupTree() As Boolean
        Public Property ShowCloseButton() As Boolean
        Public Property ShowRefreshButton() As Boolean
        Public ReadOnly Property LogOnInfo() As New CrystalDecisions.Shared.TableLogOnInfos

        ''' <summary>
        ''' Setting a report gives LogOnInfo its one entry.
        ''' </summary>
        Public Property ReportSource() As Object
            Get
                Return Source
            End Get
            Set(ByVal value As Object)
                Source = value
                LogOnInfo.Clear()
                If value IsNot Nothing Then LogOnInfo.Add(New CrystalDecisions.Shared.TableLogOnInfo)
            End Set
        End Property

        ''' <summary>
        ''' Shows the report's name, its parameters and its logon as lines of text.
        ''' </summary>
        Public Overrides Sub Refresh()
            Dim Lines As New List(Of String)
            Dim Report As CrystalDecisions.CrystalReports.Engine.ReportClass = TryCast(Source, CrystalDecisions.CrystalReports.Engine.ReportClass)
            If Report IsNot Nothing Then
                Lines.Add(Report.ResourceName)
                For Each Field As CrystalDecisions.Shared.IParameterField In Report.DataDefinition.ParameterFields
                    Lines.Add(Field.Name & " = " & Convert.ToString(Field.CurrentValue))
                Next
            End If
            For Each Info As CrystalDecisions.Shared.TableLogOnInfo In LogOnInfo
                Lines.Add("Server = " & Info.ConnectionInfo.ServerName)
                Lines.Add("Database = " & Info.ConnectionInfo.DatabaseName)
                Lines.Add("User = " & Info.ConnectionInfo.UserID)
            Next
            Text = String.Join(Environment.NewLine, Lines)
            Page.Text = Text
            MyBase.Refresh()
        End Sub
    End Class

End Namespace
