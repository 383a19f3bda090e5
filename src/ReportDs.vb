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
    End Sub
End Class

''' <summary>
''' A table with the named columns; Count is its number of rows.
''' </summary>
Public Class ReportTable
    Inherits DataTable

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
End Class

''' <summary>
''' The machine list, CS_MACHINE_CODE.
''' </summary>
Public Class MCDS
    Inherits DataSet

    Public ReadOnly CS_MACHINE_CODE As New ReportTable("CS_MACHINE_CODE", "MC_CODE", "REPORT_FLAG")

    Public Sub New()
        Tables.Add(CS_MACHINE_CODE)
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
