Imports System.Data.OleDb
Imports CrystalDecisions.CrystalReports.Engine
Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shows the chosen report with the values of the parameter grid. A required parameter left
    ''' empty stops it with a message. CMP001, CMP002, CSA016 and CSA016_SUM first prepare their
    ''' data for the period of the begin and end date parameters.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim ReportID As String
        Dim ParamID As String
        Dim BDate As String = ""
        Dim EDate As String = ""
        Dim Values As New List(Of Object)

        If ReportDs1.CS_Report.Rows.Count = 0 Then Exit Sub
        ReportID = CStr(ReportDs1.CS_Report.Rows(MenuGrid.CurrentRowIndex).Item("Report_id")).Trim

        For I As Integer = 0 To ReportDs1.CS_Report_Param.Rows.Count - 1
            Values.Add(ParamGrid.Item(I, 1))
            If ReportDs1.CS_Report_Param.Rows(I).Item("Require_Valid").ToString = "Y" And Convert.ToString(Values(I)).Trim = "" Then
                MessageBox.Show("กรุณาใส่ค่า " & ReportDs1.CS_Report_Param.Rows(I).Item("Param_Name"))
                Exit Sub
            End If
            ' The begin and end dates are the parameters AutoFillDate fills.
            ParamID = ReportDs1.CS_Report_Param.Rows(I).Item("Param_id")
            If ParamID = "BDate" Or ParamID = "@p_BDate" Or ParamID = "dateFrom" Then BDate = Convert.ToString(Values(I))
            If ParamID = "EDate" Or ParamID = "@p_EDate" Or ParamID = "dateTo" Then EDate = Convert.ToString(Values(I))
        Next

        ProcessCMP(ReportID, BDate, EDate)
        If ReportID = "CSA016" Or ReportID = "CSA016_SUM" Then
            A16Da.SelectCommand.Parameters("@p_BDate").Value = BDate
            A16Da.SelectCommand.Parameters("@p_EDate").Value = EDate
            OleConn.Open()
            Try
                A16Da.SelectCommand.ExecuteNonQuery()
            Finally
                OleConn.Close()
            End Try
        End If

        ' Each report class carries the name of its report id.
        Dim Report As ReportClass = Activator.CreateInstance(Type.GetType("MidaFen." & ReportID))
        For I As Integer = 0 To Values.Count - 1
            Report.SetParameterValue(ReportDs1.CS_Report_Param.Rows(I).Item("Param_id"), Values(I))
        Next
        CrystalReportViewer1.ReportSource = Report
        UpdateReport(CrystalReportViewer1)
    End Sub
End Class
