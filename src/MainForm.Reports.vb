' Drives the report menu of the main form. On load it reads configuration into the database
' settings, builds two OLE DB connection strings, and hides the form until a login window closes
' with success. Choosing a report group reloads the report list for that group, and moving through
' the list loads that report's parameters; for certain report IDs it also fills in begin and end
' dates from the accounting period table. ReportDs1 is shared state: its CS_Report table feeds
' MenuGrid and its CS_Report_Param table feeds ParamGrid. Helpers also write a DataTable to a
' delimited text file, pass login details to a Crystal Reports viewer, and run two stored
' procedures over a date range.
Imports System.IO
Imports System.Text
Imports System.Drawing.Printing
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Windows.Forms
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports System.Data.OleDb
Imports System.Data.SqlClient

Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Writes the table as delimited text: first a header line of column names joined by sepChar,
    ''' then one line per row. Header names are written unquoted, while every field value is quoted.
    ''' For example, with sepChar "," a value He said "hi" is written as "He said ""hi""".
    ''' </summary>
    Sub DataTable2CSV(ByVal table As DataTable, _
    ByVal filename As String, ByVal sepChar As String)
        ' Declared before the Try so the Finally block can close it after a failed write; if the
        ' StreamWriter constructor itself throws, writer is still Nothing and Close is skipped.
        Dim writer As System.IO.StreamWriter
        Try
            ' The StreamWriter constructor with a path creates the file, or overwrites it if it
            ' already exists.
            writer = New System.IO.StreamWriter(filename)
            ' The separator starts empty and becomes sepChar after the first column, so it only
            ' falls between names: columns A, B, C with ";" give A;B;C.
            Dim sep As String = ""
            Dim builder As New System.Text.StringBuilder
            For Each col As DataColumn In table.Columns
                builder.Append(sep).Append(col.ColumnName)
                sep = sepChar
            Next
            writer.WriteLine(builder.ToString())

            For Each row As DataRow In table.Rows
                ' The same leading-empty-separator pattern is restarted for each row.
                sep = ""
                ' A fresh builder per row keeps the previous row's text out of this line.
                builder = New StringBuilder

                For Each col As DataColumn In table.Columns
                    ' Every value is wrapped in double quotes, with its own quotes doubled, so a
                    ' separator or quote inside a value stays within its field.
                    builder.Append(sep).Append("""" & Replace(row(col.ColumnName) & "", """", """""") & """")
                    sep = sepChar
                Next
                writer.WriteLine(builder.ToString())
            Next
        Finally
            ' Closing flushes the buffered text to disk; any exception from the loop still reaches
            ' the caller after this runs.
            If Not writer Is Nothing Then writer.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Copies the values loaded from the INI file into the fields that UpdateReport later hands to
    ''' report viewers, then builds the connection strings.
    ''' </summary>
    Private Sub MainForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Load Connection String 
        ConfigLoader(INIPATH)
        DatabaseSource = CFDataSource
        Database = CFDatabase
        Database2 = CFDatabase2
        DBUser = CFUser
        DBPass = "<database-password>"
        ' --------------------------------------------------------------------------
        OleConn.ConnectionString = "User ID=" & CFUser & ";Password= " & DBPass & ";Data Source=" & CFDataSource & _
        ";Tag with column collation when possible=False;Initial Catalog=" & CFDatabase & _
        ";Use Procedure for Prepare=1;Auto Translate=True;Persist Security Info=False" & _
        ";Provider=""SQLOLEDB.1"";Workstation ID=PLATINUM;Use Encryption for Data=False" & _
        ";Packet Size=4096"
        OleDbConnection1.ConnectionString = "User ID=" & CFUser & ";Password= " & DBPass & ";Data Source=" & CFDataSource & _
        ";Tag with column collation when possible=False;Initial Catalog=" & CFDatabase & _
        ";Use Procedure for Prepare=1;Auto Translate=True;Persist Security Info=False" & _
        ";Provider=""SQLOLEDB.1"";Workstation ID=PLATINUM;Use Encryption for Data=False" & _
        ";Packet Size=4096"
        ShowState = False

        ' The main form stays hidden while the login window is open; frmLogin_Closed shows it
        ' again.
        Me.Hide()
        If AuthenStatus = False Then
            ' Call Login Screen
            frmLogin = New Login
            frmLogin.Show()
        End If
    End Sub
    ''' <summary>
    ''' End stops the whole application at once when login did not succeed; otherwise MenuItem8
    ''' follows ProcessFlag and the main form is shown.
    ''' </summary>
    Private Sub frmLogin_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles frmLogin.Closed
        ' Exit if login failed
        If AuthenStatus = False Then
            End
        End If
        ' Check Authorization
        MenuItem8.Visible = ProcessFlag
        Me.Show()
    End Sub
    ''' <summary>
    ''' Each index maps to one Report_type code and runs the same steps: clear the dataset, set a
    ''' language-specific query, run it, fill CS_Report, then load parameters for the current row.
    ''' The English query aliases REPORT_DESC_ENG as REPORT_DESC, so the grid column and
    ''' DisplayParam's Report_desc lookup work the same in both languages. If Lang is neither "Thai"
    ''' nor "Eng", the command text from the previous selection is reused. Any index above 10 does
    ''' nothing.
    ''' </summary>
    Private Sub MenuItemGroup_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItemGroup.SelectedIndexChanged
        Select Case MenuItemGroup.SelectedIndex
            Case 0  ' 0 = Refrigerator
                ' Clear empties every table in ReportDs1, including CS_Report_Param, so a previous
                ' group's parameters are not left in ParamGrid.
                ReportDs1.Clear()
                MenuGrid.Refresh()

                OleConn.Open()
                If Lang = "Thai" Then
                    Da1.SelectCommand.CommandText = "SELECT * FROM CS_Report WHERE Report_type = 'RF'"
                ElseIf Lang = "Eng" Then
                    Da1.SelectCommand.CommandText = "SELECT REPORt_ID,REPORT_DESC_ENG REPORT_DESC,REPORT_NOTE,REPORT_TYPE FROM CS_Report WHERE Report_type = 'RF'"
                End If
                ' The rows that reach MenuGrid come from the Fill call below; this call only runs
                ' the SELECT.
                Da1.SelectCommand.ExecuteNonQuery()
                OleConn.Close()
                Da1.Fill(ReportDs1)

                ' DisplayParam is only called when the group has reports. It reads the grid's
                ' current row, so a newly filled list shows parameters for that row.
                If ReportDs1.CS_Report.Count > 0 Then
                    DisplayParam()
                End If
            Case 1  ' 1 = Store
                ReportDs1.Clear()
                MenuGrid.Refresh()
                OleConn.Open()
                If Lang = "Thai" Then
                    Da1.SelectCommand.CommandText = "SELECT * FROM CS_Report WHERE Report_type = 'STORE'"
                ElseIf Lang = "Eng" Then
                    Da1.SelectCommand.CommandText = "SELECT REPORt_ID,REPORT_DESC_ENG REPORT_DESC,REPORT_NOTE,REPORT_TYPE FROM CS_Report WHERE Report_type = 'STORE'"
                End If
                Da1.SelectCommand.ExecuteNonQuery()
                OleConn.Close()
                Da1.Fill(ReportDs1)
                If ReportDs1.CS_Report.Count > 0 Then
                    DisplayParam()
                End If
            Case 2  ' 2 = Planning
                ReportDs1.Clear()
                MenuGrid.Refresh()
                OleConn.Open()
                If Lang = "Thai" Then
                    Da1.SelectCommand.CommandText = "SELECT * FROM CS_Report WHERE Report_type = 'PLANNING'"
                ElseIf Lang = "Eng" Then
                    Da1.SelectCommand.CommandText = "SELECT REPORt_ID,REPORT_DESC_ENG REPORT_DESC,REPORT_NOTE,REPORT_TYPE FROM CS_Report WHERE Report_type = 'PLANNING'"
                End If
                Da1.SelectCommand.ExecuteNonQuery()
                OleConn.Close()
                Da1.Fill(ReportDs1)
                If ReportDs1.CS_Report.Count > 0 Then
                    DisplayParam()
                End If
            Case 3  ' 3 = Sales
                ReportDs1.Clear()
                MenuGrid.Refresh()
                OleConn.Open()
                If Lang = "Thai" Then
                    Da1.SelectCommand.CommandText = "SELECT * FROM CS_Report WHERE Report_type = 'SALES'"
                ElseIf Lang = "Eng" Then
                    Da1.SelectCommand.CommandText = "SELECT REPORt_ID,REPORT_DESC_ENG REPORT_DESC,REPORT_NOTE,REPORT_TYPE FROM CS_Report WHERE Report_type = 'SALES'"
                End If
                Da1.SelectCommand.ExecuteNonQuery()
                OleConn.Close()
                Da1.Fill(ReportDs1)
                If ReportDs1.CS_Report.Count > 0 Then
                    DisplayParam()
                End If
            Case 4  ' 4 = Physical Stock
                ReportDs1.Clear()
                MenuGrid.Refresh()
                OleConn.Open()
                If Lang = "Thai" Then
                    Da1.SelectCommand.CommandText = "SELECT * FROM CS_Report WHERE Report_type = 'PHYSICAL'"
                ElseIf Lang = "Eng" Then
                    Da1.SelectCommand.CommandText = "SELECT REPORt_ID,REPORT_DESC_ENG REPORT_DESC,REPORT_NOTE,REPORT_TYPE FROM CS_Report WHERE Report_type = 'PHYSICAL'"
                End If
                Da1.SelectCommand.ExecuteNonQuery()
                OleConn.Close()
                Da1.Fill(ReportDs1)
                If ReportDs1.CS_Report.Count > 0 Then
                    DisplayParam()
                End If
            Case 5  ' 5 = Account
                ReportDs1.Clear()
                MenuGrid.Refresh()
                OleConn.Open()
                If Lang = "Thai" Then
                    Da1.SelectCommand.CommandText = "SELECT * FROM CS_Report WHERE Report_type = 'ACCOUNT'"
                ElseIf Lang = "Eng" Then
                    Da1.SelectCommand.CommandText = "SELECT REPORt_ID,REPORT_DESC_ENG REPORT_DESC,REPORT_NOTE,REPORT_TYPE FROM CS_Report WHERE Report_type = 'ACCOUNT'"
                End If
                Da1.SelectCommand.ExecuteNonQuery()
                OleConn.Close()
                Da1.Fill(ReportDs1)
                If ReportDs1.CS_Report.Count > 0 Then
                    DisplayParam()
                End If
            Case 6  ' 6 = Sticker
                ReportDs1.Clear()
                MenuGrid.Refresh()
                OleConn.Open()
                If Lang = "Thai" Then
                    Da1.SelectCommand.CommandText = "SELECT * FROM CS_Report WHERE Report_type = 'STICKER'"
                ElseIf Lang = "Eng" Then
                    Da1.SelectCommand.CommandText = "SELECT REPORt_ID,REPORT_DESC_ENG REPORT_DESC,REPORT_NOTE,REPORT_TYPE FROM CS_Report WHERE Report_type = 'STICKER'"
                End If
                Da1.SelectCommand.ExecuteNonQuery()
                OleConn.Close()
                Da1.Fill(ReportDs1)
                If ReportDs1.CS_Report.Count > 0 Then
                    DisplayParam()
                End If
            Case 7  ' 7 = Freezone
                ReportDs1.Clear()
                MenuGrid.Refresh()
                OleConn.Open()
                If Lang = "Thai" Then
                    Da1.SelectCommand.CommandText = "SELECT * FROM CS_Report WHERE Report_type = 'FREEZONE'"
                ElseIf Lang = "Eng" Then
                    Da1.SelectCommand.CommandText = "SELECT REPORt_ID,REPORT_DESC_ENG REPORT_DESC,REPORT_NOTE,REPORT_TYPE FROM CS_Report WHERE Report_type = 'FREEZONE'"
                End If
                Da1.SelectCommand.ExecuteNonQuery()
                OleConn.Close()
                Da1.Fill(ReportDs1)
                If ReportDs1.CS_Report.Count > 0 Then
                    DisplayParam()
                End If
            Case 8  ' 8 = Customs
                ReportDs1.Clear()
                MenuGrid.Refresh()
                OleConn.Open()
                If Lang = "Thai" Then
                    Da1.SelectCommand.CommandText = "SELECT * FROM CS_Report WHERE Report_type = 'CUSTOMS'"
                ElseIf Lang = "Eng" Then
                    Da1.SelectCommand.CommandText = "SELECT REPORt_ID,REPORT_DESC_ENG REPORT_DESC,REPORT_NOTE,REPORT_TYPE FROM CS_Report WHERE Report_type = 'CUSTOMS'"
                End If
                Da1.SelectCommand.ExecuteNonQuery()
                OleConn.Close()
                Da1.Fill(ReportDs1)
                If ReportDs1.CS_Report.Count > 0 Then
                    DisplayParam()
                End If
            Case 9  ' 9 = Detail Delivery
                ReportDs1.Clear()
                MenuGrid.Refresh()
                OleConn.Open()
                If Lang = "Thai" Then
                    Da1.SelectCommand.CommandText = "SELECT * FROM CS_Report WHERE Report_type = 'DETAIL DELIVERY'"
                ElseIf Lang = "Eng" Then
                    Da1.SelectCommand.CommandText = "SELECT REPORt_ID,REPORT_DESC_ENG REPORT_DESC,REPORT_NOTE,REPORT_TYPE FROM CS_Report WHERE Report_type = 'DETAIL DELIVERY'"
                End If
                Da1.SelectCommand.ExecuteNonQuery()
                OleConn.Close()
                Da1.Fill(ReportDs1)
                If ReportDs1.CS_Report.Count > 0 Then
                    DisplayParam()
                End If
            Case 10  ' 10 = Steel Pallet
                ReportDs1.Clear()
                MenuGrid.Refresh()
                OleConn.Open()
                If Lang = "Thai" Then
                    Da1.SelectCommand.CommandText = "SELECT * FROM CS_Report WHERE Report_type = 'STEEL PALLET'"
                ElseIf Lang = "Eng" Then
                    Da1.SelectCommand.CommandText = "SELECT REPORt_ID,REPORT_DESC_ENG REPORT_DESC,REPORT_NOTE,REPORT_TYPE FROM CS_Report WHERE Report_type = 'STEEL PALLET'"
                End If
                Da1.SelectCommand.ExecuteNonQuery()
                OleConn.Close()
                Da1.Fill(ReportDs1)
                If ReportDs1.CS_Report.Count > 0 Then
                    DisplayParam()
                End If
        End Select

    End Sub
    Private Sub MenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem2.Click
        Me.Close()
    End Sub
    Private Sub MenuItemList_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Moving to another cell in the report list reloads the parameters of the report on the
    ''' current row.
    ''' </summary>
    Private Sub MenuGrid_CurrentCellChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuGrid.CurrentCellChanged
        DisplayParam()
    End Sub
    ''' <summary>
    ''' Two fixed lists of report IDs pick the accounting period with PROCESS_TYPE '2' or '1'. Any
    ''' other ID leaves ParamGrid untouched. Style 103 in CONVERT turns each date into
    ''' day/month/year text, so the grid receives ready-formatted strings.
    ''' </summary>
    Private Sub AutoFillDate(ByVal ReportID As String)
        If ReportID = "CSA003" Or ReportID = "CSA003_SUM" Or ReportID = "CSA005" Or _
                ReportID = "CSA005_SUM" Or ReportID = "CSA010" Or ReportID = "CSA010_SUM" Or _
                ReportID = "CSA010A" Or ReportID = "CSA010A_SUM" Or ReportID = "CSA010B" Or _
                ReportID = "CSA010B_SUM" Then
            OleConn.Open()
            Da5.SelectCommand.CommandText = "SELECT CONVERT(VARCHAR(10),BDATE,103) BDATE,CONVERT(VARCHAR(10),EDATE,103) EDATE FROM CS_ACDATE WHERE PROCESS_TYPE = '2'"
            Da5.SelectCommand.ExecuteNonQuery()
            ' The table is cleared before each fill, so row 0 read below is the period just
            ' queried rather than one left from an earlier report.
            Acdate1.CS_ACDATE.Clear()
            Da5.Fill(Acdate1)
            OleConn.Close()
        ElseIf ReportID = "CSA006" Or ReportID = "CSA006_SUM" Or ReportID = "CSA007" Or _
                ReportID = "CSA007_SUM" Or ReportID = "CSA008" Or ReportID = "CSA008_SUM" Or _
                ReportID = "CSA009" Or ReportID = "CSA009_SUM" Or ReportID = "CSA011" Or _
                ReportID = "CSA011_SUM" Then
            OleConn.Open()
            Da5.SelectCommand.CommandText = "SELECT CONVERT(VARCHAR(10),BDATE,103) BDATE,CONVERT(VARCHAR(10),EDATE,103) EDATE FROM CS_ACDATE WHERE PROCESS_TYPE = '1'"
            Da5.SelectCommand.ExecuteNonQuery()
            Acdate1.CS_ACDATE.Clear()
            Da5.Fill(Acdate1)
            OleConn.Close()
        Else
            Exit Sub
        End If

        ' Parameter row I - 1 is written to grid row I - 1, column 1, so the grid rows are taken
        ' to follow the table's PARAM_NO order. Begin-date parameters can be named BDate, @p_BDate
        ' or dateFrom, and end-date parameters EDate, @p_EDate or dateTo. Parameters with other
        ' names keep whatever value they had.
        For I As Integer = 1 To ReportDs1.CS_Report_Param.Rows.Count
            If ReportDs1.CS_Report_Param.Rows(I - 1).Item("Param_id") = "BDate" Or ReportDs1.CS_Report_Param.Rows(I - 1).Item("Param_id") = "@p_BDate" _
                    Or ReportDs1.CS_Report_Param.Rows(I - 1).Item("Param_id") = "dateFrom" Then
                ParamGrid.Item(I - 1, 1) = Acdate1.CS_ACDATE.Rows(0).Item("BDATE")
            ElseIf ReportDs1.CS_Report_Param.Rows(I - 1).Item("Param_id") = "EDate" Or ReportDs1.CS_Report_Param.Rows(I - 1).Item("Param_id") = "@p_EDate" _
                    Or ReportDs1.CS_Report_Param.Rows(I - 1).Item("Param_id") = "dateTo" Then
                ParamGrid.Item(I - 1, 1) = Acdate1.CS_ACDATE.Rows(0).Item("EDATE")
            End If
        Next
        ' Mono's DataGrid does not redraw a cell written through Item, so the period shows at once.
        ParamGrid.Refresh()
    End Sub
    ''' <summary>
    ''' Looks up the report selected in MenuGrid, reloads its parameters ordered by PARAM_NO,
    ''' captions ParamGrid, and then lets AutoFillDate pre-fill the date range.
    ''' </summary>
    Private Sub DisplayParam()
        Dim RowIndex As Integer
        Dim ReportID As String
        Dim ReportDesc As String

        ' The grid's current row index is used directly as the CS_Report row index.
        RowIndex = MenuGrid.CurrentRowIndex
        ' This check runs before any row is read, so an empty report list leaves the parameter
        ' grid as it was.
        If ReportDs1.CS_Report.Rows.Count = 0 Then Exit Sub

        ReportID = ReportDs1.CS_Report.Rows(RowIndex).Item("Report_id")
        ReportDesc = ReportDs1.CS_Report.Rows(RowIndex).Item("Report_desc")

        ' Clearing first keeps the previously selected report's parameters from appearing
        ' alongside the new ones after Fill.
        ReportDs1.CS_Report_Param.Clear()
        ParamGrid.Refresh()
        OleConn.Open()

        Try
            ' With OLE DB the "?" placeholder is bound by position. The name passed to
            ' AddWithValue only labels the value.
            Da2.SelectCommand.CommandText = "SELECT * FROM CS_Report_Param WHERE Report_id = ?" & _
                                            " ORDER BY PARAM_NO "
            ' Da2's command is reused on every selection, so old values are removed before the new
            ' ID is added; otherwise the parameter list would grow on each call.
            Da2.SelectCommand.Parameters.Clear()
            Da2.SelectCommand.Parameters.AddWithValue("Report_id", ReportID.Trim)
            Da2.SelectCommand.ExecuteNonQuery()
        Finally
            ' The Finally block closes the connection even when the command throws.
            OleConn.Close()
        End Try
        Da2.Fill(ReportDs1)

        ' Trimming removes padding from the stored values, so an ID of "CSA003  " produces the
        ' caption [CSA003] followed by the description. The ID passed to AutoFillDate is trimmed
        ' the same way, so it matches that method's exact comparisons.
        ParamGrid.CaptionText = "[" & ReportID.Trim & "] " & ReportDesc.Trim
        AutoFillDate(ReportID.Trim)
    End Sub

    ''' <summary>
    ''' Only the first LogOnInfo entry is set, using the server, Database, user and password loaded
    ''' at startup. Refresh then reloads the viewer's report with these settings.
    ''' </summary>
    Private Sub UpdateReport(ByRef CViewer As CrystalDecisions.Windows.Forms.CrystalReportViewer)
        CViewer.LogOnInfo(0).ConnectionInfo.ServerName = DatabaseSource
        CViewer.LogOnInfo(0).ConnectionInfo.DatabaseName = Database
        CViewer.LogOnInfo(0).ConnectionInfo.UserID = DBUser
        CViewer.LogOnInfo(0).ConnectionInfo.Password = DBPass

        CViewer.Visible = True
        CViewer.Refresh()
    End Sub
    ''' <summary>
    ''' Runs the stored procedure for CMP001 or CMP002 over the given range; any other ID does
    ''' nothing. BDate and EDate are passed as strings to the two placeholders in order. CMP001 also
    ''' sends a trailing constant '0'.
    ''' </summary>
    Private Sub ProcessCMP(ByVal ReportID As String, ByVal BDate As String, ByVal EDate As String)
        If ReportID = "CMP001" Then
            OleConn.Open()
            Try
                Da5.SelectCommand.CommandText = "EXEC UP_CMP001 'Y',?,?,'0'"
                Da5.SelectCommand.Parameters.Clear()
                Da5.SelectCommand.Parameters.AddWithValue("BDate", BDate)
                Da5.SelectCommand.Parameters.AddWithValue("EDate", EDate)
                Da5.SelectCommand.ExecuteNonQuery()
                ' Clearing the values after the run means the next use of Da5, such as
                ' AutoFillDate's query without placeholders, starts with no parameters attached.
                Da5.SelectCommand.Parameters.Clear()
            Finally
                OleConn.Close()
            End Try
        ElseIf ReportID = "CMP002" Then
            OleConn.Open()
            Try
                Da5.SelectCommand.CommandText = "EXEC UP_CMP002 'Y',?,?"
                Da5.SelectCommand.Parameters.Clear()
                Da5.SelectCommand.Parameters.AddWithValue("BDate", BDate)
                Da5.SelectCommand.Parameters.AddWithValue("EDate", EDate)
                Da5.SelectCommand.ExecuteNonQuery()
                Da5.SelectCommand.Parameters.Clear()
            Finally
                OleConn.Close()
            End Try
        End If
    End Sub
End Class
