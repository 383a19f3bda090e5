''' <summary>
''' The report list (CS_Report) and the chosen report's parameters (CS_Report_Param), with the
''' columns Da1 and Da2 map.
''' </summary>
Public Class ReportDs
    Inherits DataSet

    Public ReadOnly CS_Report As New ReportTable("CS_Report", "Report_id", "Report_desc", "Report_note", "Report_type")
    Public ReadOnly CS_Report_Param As New ReportTable("CS_Report_Param", "Report_id", "Param_id", "Param_Name", "Param_desc", "Param_no", "Require_Valid", "Cal_Pattern", "Default")

    Public Sub New()
        Tables.Add(CS_Report)
        Tables.Add(CS_Report_Param)
        ' The report list takes no new rows: Mono's DataGrid would otherwise edit a row that an
        ' empty read-only MenuGrid never made, as it takes the focus.
        CType(CType(CS_Report, System.ComponentModel.IListSource).GetList(), DataView).AllowNew = False
    End Sub
End Class

''' <summary>
''' A table with the named columns; Count is its number of rows. Grids bind to it through a
''' RowsFirstView.
''' </summary>
Public Class ReportTable
    Inherits DataTable
    Implements System.ComponentModel.IListSource

    Private View As RowsFirstView

    Public Sub New(ByVal Name As String, ByVal ParamArray Columns() As String)
        MyBase.New(Name)
        For Each Column As String In Columns
            Me.Columns.Add(Column)
        Next
    End Sub

    Public ReadOnly Property Count() As Integer
        Get
            Return Rows.Count
        End Get
    End Property

    Private Function GetList() As IList Implements System.ComponentModel.IListSource.GetList
        If View Is Nothing Then View = New RowsFirstView(Me)
        Return View
    End Function

    Private ReadOnly Property ContainsListCollection() As Boolean Implements System.ComponentModel.IListSource.ContainsListCollection
        Get
            Return False
        End Get
    End Property

    ''' <summary>
    ''' Mono's DataGrid moves to the first row of a list before it has made room for that row, and
    ''' a grid without an edit row, such as MenuGrid, then takes no current cell any more. Telling
    ''' the grid first that the whole list changed makes the room.
    ''' </summary>
    Private Class RowsFirstView
        Inherits DataView

        Public Sub New(ByVal Table As DataTable)
            MyBase.New(Table)
        End Sub

        Protected Overrides Sub OnListChanged(ByVal e As System.ComponentModel.ListChangedEventArgs)
            If Count > 0 AndAlso (e.ListChangedType = System.ComponentModel.ListChangedType.ItemAdded OrElse e.ListChangedType = System.ComponentModel.ListChangedType.Reset) Then
                MyBase.OnListChanged(New System.ComponentModel.ListChangedEventArgs(System.ComponentModel.ListChangedType.ItemDeleted, Count))
            End If
            MyBase.OnListChanged(e)
        End Sub
    End Class
End Class

''' <summary>
''' The machine list, CS_MACHINE_CODE, keyed on MC_CODE so that a new Fill refreshes its rows.
''' </summary>
Public Class MCDS
    Inherits DataSet

    Public ReadOnly CS_MACHINE_CODE As New ReportTable("CS_MACHINE_CODE", "MC_CODE", "REPORT_FLAG")

    Public Sub New()
        Tables.Add(CS_MACHINE_CODE)
        CS_MACHINE_CODE.PrimaryKey = New DataColumn() {CS_MACHINE_CODE.Columns("MC_CODE")}
    End Sub
End Class

''' <summary>
''' The accounting period, CS_ACDATE.
''' </summary>
Public Class ACDATE
    Inherits DataSet

    Public ReadOnly CS_ACDATE As New ReportTable("CS_ACDATE", "BDATE", "EDATE")

    Public Sub New()
        Tables.Add(CS_ACDATE)
    End Sub
End Class
