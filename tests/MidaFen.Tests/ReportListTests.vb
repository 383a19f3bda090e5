''' <summary>
''' Drives a logged-in MainForm on the forms thread through UI.Run and checks the report list it
''' loads. Selecting a group in MenuItemGroup refills ReportDs1.CS_Report, and the parameters of the
''' current report fill CS_Report_Param and ParamGrid. Three shared helpers read that state back,
''' and ShowReportTests also uses Choose to put the report grid on one report. Each test builds its
''' own MainForm and disposes it, so no form state carries between tests.
''' </summary>
Public Class ReportListTests
    ''' <summary>
    ''' Gives the report id of each row in table order, trimmed so padded ids compare equal to plain
    ''' strings such as "PHV01".
    ''' </summary>
    Private Shared Function Ids(ByVal Table As DataTable) As String()
        Return Table.Rows.Cast(Of DataRow).Select(Function(r) CStr(r("Report_id")).Trim).ToArray
    End Function

    ''' <summary>
    ''' Makes ReportID the current MenuGrid row by its position in CS_Report, so grid rows are taken
    ''' to be in table order. An id that is not in the table gives IndexOf -1.
    ''' </summary>
    Friend Shared Sub Choose(ByVal Main As MainForm, ByVal ReportID As String)
        Main.MenuGrid.CurrentRowIndex = Array.IndexOf(Ids(Main.ReportDs1.CS_Report), ReportID)
    End Sub

    ''' <summary>
    ''' Reads the value column (column 1) of ParamGrid for each parameter row. Convert.ToString
    ''' turns an empty cell into an empty string instead of failing.
    ''' </summary>
    Private Shared Function Values(ByVal Main As MainForm) As String()
        Return Enumerable.Range(0, Main.ReportDs1.CS_Report_Param.Rows.Count).Select(Function(i) Convert.ToString(Main.ParamGrid.Item(i, 1))).ToArray
    End Function

    <Fact>
    Public Sub GroupListsItsReportsAndEmptyGroupStaysEmpty()
        UI.Run(Sub()
                   Dim Main As MainForm = LoggedIn()
                   Main.MenuGrid.Focus()
                   Main.MenuItemGroup.SelectedIndex = 4
                   ' The ids are sorted first, so only which reports group 4 holds is checked, not
                   ' their load order.
                   Assert.Equal({"PHV01", "PHV02", "PHV03", "PHV04"}, Ids(Main.ReportDs1.CS_Report).OrderBy(Function(s) s).ToArray)
                   Assert.Equal("[PHV01] รายงานสต็อกตรวจนับจริง PHV01", Main.ParamGrid.CaptionText)
                   Main.MenuItemGroup.SelectedIndex = 10
                   ' An empty group leaves both tables empty, so no parameters remain from group
                   ' 4.
                   Assert.Empty(Ids(Main.ReportDs1.CS_Report))
                   Assert.Equal(0, Main.ReportDs1.CS_Report_Param.Rows.Count)
                   Main.Dispose()
               End Sub)
    End Sub

    <Fact>
    Public Sub EnglishListsEnglishDescriptionsAndThaiBringsThemBack()
        UI.Run(Sub()
                   Dim Main As MainForm = LoggedIn()
                   Main.MenuItem13.PerformClick()
                   ' The group is chosen after the language switch, so the check reads
                   ' descriptions from a list loaded after it.
                   Main.MenuItemGroup.SelectedIndex = 1
                   Assert.Equal({"Warehouse stock report CSR32", "Warehouse stock report CSR33"}, Main.ReportDs1.CS_Report.Rows.Cast(Of DataRow).Select(Function(r) CStr(r("Report_desc"))).OrderBy(Function(s) s).ToArray)
                   Main.MenuItem12.PerformClick()
                   Main.MenuItemGroup.SelectedIndex = 2
                   Assert.Equal("รายงานเปรียบเทียบการผลิต CMP001", Main.ReportDs1.CS_Report.Rows(0)("Report_desc"))
                   Main.Dispose()
               End Sub)
    End Sub

    <Fact>
    Public Sub AccountReportsGetTheirPeriodAndButtonsReloadParameters()
        UI.Run(Sub()
                   Dim Main As MainForm = LoggedIn()
                   Main.MenuItemGroup.SelectedIndex = 5
                   ' The report shown first in group 5 already holds a period. CSA010 gets the
                   ' same April period, and CSA006 gets May.
                   Assert.Equal({"01/04/2024", "30/04/2024"}, Values(Main).Take(2).ToArray)
                   Choose(Main, "CSA010")
                   Assert.Equal("[CSA010] รายงานสำหรับบัญชี CSA010", Main.ParamGrid.CaptionText)
                   Assert.Equal({"01/04/2024", "30/04/2024"}, Values(Main).Take(2).ToArray)
                   Choose(Main, "CSA006")
                   Assert.Equal({"01/05/2024", "31/05/2024"}, Values(Main).Take(2).ToArray)
                   ' Each button is clicked after the same edit, and both put back 01/05/2024. So
                   ' each one reloads the current report's parameters and drops edited values.
                   Main.ParamGrid.Item(0, 1) = "15/05/2024"
                   Main.Button2.PerformClick()
                   Assert.Equal("01/05/2024", Values(Main)(0))
                   Main.ParamGrid.Item(0, 1) = "15/05/2024"
                   Main.Button3.PerformClick()
                   Assert.Equal("01/05/2024", Values(Main)(0))
                   Main.Dispose()
               End Sub)
    End Sub

    <Fact>
    Public Sub ShowButtonWidensAndNarrowsTheList()
        UI.Run(Sub()
                   Dim Main As MainForm = LoggedIn()
                   Main.ShowBtn.PerformClick()
                   ' The widened list has a group box 700 wide, a grid 678 wide and the button's
                   ' left edge at 684. The second click restores 160, 136 and 144.
                   Assert.Equal({700, 678, 684}, {Main.FileGroup.Width, Main.MenuGrid.Width, Main.ShowBtn.Left})
                   Assert.Equal("<<<", Main.ShowBtn.Text)
                   Main.ShowBtn.PerformClick()
                   Assert.Equal({160, 136, 144}, {Main.FileGroup.Width, Main.MenuGrid.Width, Main.ShowBtn.Left})
                   Assert.Equal(">>>", Main.ShowBtn.Text)
                   Main.Dispose()
               End Sub)
    End Sub

    <Fact>
    Public Sub FileCloseClosesTheWindow()
        UI.Run(Sub()
                   Dim Main As MainForm = LoggedIn()
                   ' There is no Dispose call, because closing through this menu item already
                   ' leaves the form disposed.
                   Main.MenuItem2.PerformClick()
                   Assert.True(Main.IsDisposed)
               End Sub)
    End Sub

    <Fact>
    Public Sub DataTable2CSVWritesHeaderAndQuotedRows()
        UI.Run(Sub()
                   Dim Main As MainForm = LoggedIn()
                   Main.MenuItemGroup.SelectedIndex = 1
                   ' Puts a double quote into the second row's note, to check that quotes inside a
                   ' value are doubled.
                   Main.ReportDs1.CS_Report.Rows(1)("Report_note") = "12"" roll"
                   Dim Path As String = IO.Path.GetTempFileName()
                   Main.DataTable2CSV(Main.ReportDs1.CS_Report, Path, ";")
                   Dim Lines As String() = IO.File.ReadAllLines(Path)
                   Assert.Equal("Report_id;Report_desc;Report_note;Report_type;report_desc_eng", Lines(0))
                   ' Header names are written bare. Every row field is quoted, an empty note
                   ' included, and fields are joined with the given separator.
                   Assert.Contains("""CSR32"";""รายงานสต็อกคลังสินค้า CSR32"";"""";""STORE"";""Warehouse stock report CSR32""", Lines)
                   Assert.Contains(";""12"""" roll"";", Lines(2))
                   Assert.Equal(3, Lines.Length)
                   IO.File.Delete(Path)
                   Main.Dispose()
               End Sub)
    End Sub
End Class
