''' <summary>
''' Checks what Button1 does for a report chosen through Showing. The viewer's text names the .rpt
''' file, the period parameters and the database logon. Preparation writes rows into CS_REPORT_WORK,
''' and a blank required value stops with a message. Every ICachedReport type in the program's
''' assembly is also checked, outside the forms thread.
''' </summary>
Public Class ShowReportTests
    ''' <summary>
    ''' Returns a logged-in form with the group selected and ReportID made current. The caller must
    ''' dispose it.
    ''' </summary>
    Private Shared Function Showing(ByVal Group As Integer, ByVal ReportID As String) As MainForm
        Dim Main As MainForm = LoggedIn()
        Main.MenuItemGroup.SelectedIndex = Group
        ReportListTests.Choose(Main, ReportID)
        Return Main
    End Function

    <Fact>
    Public Sub ReportShowsWithItsPeriodAndLogon()
        UI.Run(Sub()
                   Dim Main As MainForm = Showing(5, "CSA010")
                   Main.Button1.PerformClick()
                   Assert.Equal({"CSA010.rpt", "dateFrom = 01/04/2024", "dateTo = 30/04/2024", "Server = localhost", "Database = AlviRex", "User = sa"},
                                Main.CrystalReportViewer1.Text.Split({Environment.NewLine}, StringSplitOptions.None))
                   Main.Dispose()
               End Sub)
    End Sub

    <Fact>
    Public Sub PreparationsRunForThePeriod()
        UI.Run(Sub()
                   ' The table is emptied first, so the counts below see only this test's shows.
                   Db("DELETE FROM CS_REPORT_WORK")
                   Dim Main As MainForm = Showing(2, "CMP001")
                   ' A date the procedure cannot read fails there; the next show still runs.
                   Main.ParamGrid.Item(0, 1) = "10/13/2024"
                   Assert.ThrowsAny(Of Exception)(Sub() Main.Button1.PerformClick())
                   Main.ParamGrid.Item(0, 1) = "10/05/2024"
                   Main.Button1.PerformClick()
                   ' There are exactly two CMP001 rows after one failed show and one successful
                   ' show.
                   Assert.Equal(2L, Db("SELECT COUNT(*) FROM CS_REPORT_WORK WHERE REPORT_ID = 'CMP001'"))
                   Assert.Contains("dateFrom = 10/05/2024", Main.CrystalReportViewer1.Text)
                   Main.Dispose()
                   Main = Showing(5, "CSA016_SUM")
                   Main.Button1.PerformClick()
                   ' CSA016_SUM writes its work rows under the id CSA016, yet the viewer opens its
                   ' own .rpt file.
                   Assert.Equal(5L, Db("SELECT COUNT(*) FROM CS_REPORT_WORK WHERE REPORT_ID = 'CSA016'"))
                   Assert.StartsWith("CSA016_SUM.rpt", Main.CrystalReportViewer1.Text)
                   Main.Dispose()
               End Sub)
    End Sub

    <Fact>
    Public Sub MissingRequiredValueGetsMessageAndNoReport()
        UI.Run(Sub()
                   Dim Main As MainForm = Showing(4, "PHV02")
                   Main.ParamGrid.Item(1, 1) = ""
                   ' Expects exactly one message box, naming the blanked parameter, and no report
                   ' source is set.
                   Assert.Equal({"กรุณาใส่ค่า " & CStr(Main.ReportDs1.CS_Report_Param.Rows(1)("Param_Name"))}, Answer(Sub() Main.Button1.PerformClick()))
                   Assert.Null(Main.CrystalReportViewer1.ReportSource)
                   Main.Dispose()
               End Sub)
    End Sub

    <Fact>
    Public Sub CachedWrappersHandOutNewReportsOfTheirClass()
        For Each Wrapper As Type In GetType(MainForm).Assembly.GetTypes.Where(Function(t) GetType(CrystalDecisions.ReportSource.ICachedReport).IsAssignableFrom(t))
            Dim Cached As CrystalDecisions.ReportSource.ICachedReport = Activator.CreateInstance(Wrapper)
            Dim First As Object = Cached.CreateReport()
            ' Each wrapper's name is "Cached" plus its report class name, and every CreateReport
            ' call returns a new object.
            Assert.Equal(Wrapper.Name, "Cached" & First.GetType.Name)
            Assert.NotSame(First, Cached.CreateReport())
        Next
    End Sub
End Class
