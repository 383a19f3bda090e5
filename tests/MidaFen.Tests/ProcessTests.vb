''' <summary>
''' Drives CSA001P, opened from MainForm's MenuItem9, through FG processing (CSA001Btn), R/M
''' processing (CSA002Btn), locking and the date checks. The asserts read back the label texts, the
''' period CS_ACDATE keeps for PROCESS_TYPE 1 and 2, the flags in CS_YEARMONTH_LOCK and the message
''' texts Answer returns. The R/M run must leave type 1's period as the FG run stored it.
''' </summary>
Public Class ProcessTests
    ''' <summary>
    ''' The process window as the Process menu opens it, with the dates typed day by day.
    ''' </summary>
    Private Shared Function Opened(ByVal Main As MainForm, ByVal FromDate As String, ByVal ToDate As String) As CSA001P
        Main.MenuItem9.PerformClick()
        ' Last takes the most recently opened CSA001P, so an earlier window still open is not the
        ' one filled.
        Dim Window As CSA001P = Application.OpenForms.OfType(Of CSA001P).Last
        Dim Boxes As TextBox() = {Window.FromDDTbx, Window.FromMMTbx, Window.FromYYTbx, Window.ToDDTbx, Window.ToMMTbx, Window.ToYYTbx}
        ' "01/05/24" and "31/05/24" give 01, 05, 24, 31, 05, 24, filled into From day, month, year
        ' then To day, month, year; a string with fewer slashes leaves Parts too short and
        ' Parts(I) throws.
        Dim Parts As String() = (FromDate & "/" & ToDate).Split("/"c)
        For I As Integer = 0 To 5
            Boxes(I).Text = Parts(I)
        Next
        Return Window
    End Function

    ''' <summary>
    ''' Does the steps under a day-first culture, as a Thai or British machine has.
    ''' </summary>
    Private Shared Sub DayFirst(ByVal Stepping As Action)
        Dim Culture As Globalization.CultureInfo = Threading.Thread.CurrentThread.CurrentCulture
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("en-GB")
        Try
            Stepping()
        Finally
            ' Restored in Finally so that a failing assertion does not leave en-GB set for later
            ' code on this thread.
            Threading.Thread.CurrentThread.CurrentCulture = Culture
        End Try
    End Sub

    Private Shared Function Period(ByVal ProcessType As String) As Object
        ' For BDATE 2024-05-01 and EDATE 2024-05-31 this gives "01/05/2024-31/05/2024", the form
        ' the asserts compare against.
        Return Db("SELECT to_char(BDATE, 'DD/MM/YYYY') || '-' || to_char(EDATE, 'DD/MM/YYYY') FROM CS_ACDATE WHERE PROCESS_TYPE = '" & ProcessType & "'")
    End Function

    <Fact>
    Public Sub ProcessingCountsTheMonthsRowsAndStoresThePeriod()
        UI.Run(Sub()
                   ' Every period is first set to January 2000, so the Period asserts below can
                   ' pass only if processing wrote the new dates.
                   Db("UPDATE CS_ACDATE SET BDATE = '2000-01-01', EDATE = '2000-01-31'")
                   Dim Main As MainForm = LoggedIn()
                   Dim Window As CSA001P = Opened(Main, "01/05/24", "31/05/24")
                   ' A two-digit year passes the date check but not the server; the next run works.
                   Assert.ThrowsAny(Of Exception)(Sub() Window.CSA001Btn.PerformClick())
                   Window.FromYYTbx.Text = "2024"
                   Window.ToYYTbx.Text = "2024"
                   Window.CSA001Btn.PerformClick()
                   Assert.Equal("ประมวลผลข้อมูล FG เสร็จแล้ว ข้อมูลทั้งหมด 3 แถว", Window.FGLbl.Text)
                   Assert.Equal("01/05/2024-31/05/2024", Period("1"))
                   Window.Close()
                   Window = Opened(Main, "01/04/24", "30/04/24")
                   Assert.ThrowsAny(Of Exception)(Sub() Window.CSA002Btn.PerformClick())
                   Window.FromYYTbx.Text = "2024"
                   Window.ToYYTbx.Text = "2024"
                   Window.CSA002Btn.PerformClick()
                   Assert.Equal("ประมวลผลข้อมูล R/M เสร็จแล้ว ข้อมูลทั้งหมด 1 แถว", Window.RMLbl.Text)
                   Assert.Equal("01/04/2024-30/04/2024", Period("2"))
                   ' Type 1 keeps May after the April R/M run, so that run wrote only type 2's
                   ' period.
                   Assert.Equal("01/05/2024-31/05/2024", Period("1"))
                   Window.Button1.PerformClick()
                   Assert.True(Window.IsDisposed)
                   Main.Dispose()
               End Sub)
    End Sub

    <Fact>
    Public Sub LockSetsBothFlagsOfTheMonthAfterConfirmation()
        UI.Run(Sub() DayFirst(Sub()
                   ' Both flags are cleared on every row, so the counts below start from none.
                   Db("UPDATE CS_YEARMONTH_LOCK SET LOCK_FLAG = NULL, ACCOUNT_LOCK_FLAG = NULL")
                   Dim Main As MainForm = LoggedIn()
                   Dim Window As CSA001P = Opened(Main, "01/05/2024", "31/05/2024")
                   Window.LockBtn.PerformClick()
                   Window.LockCbx.Checked = True
                   Answer(Sub() Window.LockBtn.PerformClick(), DialogResult.Cancel)
                   Assert.Equal(0L, Db("SELECT COUNT(*) FROM CS_YEARMONTH_LOCK WHERE LOCK_FLAG = '*'"))
                   Assert.Equal({"ยืนยันการ Lock ข้อมูล", "Lock ข้อมูลเรียบร้อยแล้ว"}, Answer(Sub() Window.LockBtn.PerformClick()))
                   ' string_agg would list every flagged row, so "2024/5" means only May 2024 got
                   ' both flags, with the month unpadded.
                   Assert.Equal("2024/5", Db("SELECT string_agg(LOCK_YEAR || '/' || LOCK_MONTH, ',') FROM CS_YEARMONTH_LOCK WHERE LOCK_FLAG = '*' AND ACCOUNT_LOCK_FLAG = '*'"))
                   Window.Close()
                   Main.Dispose()
               End Sub))
    End Sub

    <Fact>
    Public Sub DatesOutOfRangeOrInTwoMonthsGetMessagesAndNothingRuns()
        UI.Run(Sub()
                   Dim Main As MainForm = LoggedIn()
                   Dim Window As CSA001P = Opened(Main, "01/05/2024", "01/06/2024")
                   ' Kept to show below that the refused run left type 1's period unchanged.
                   Dim Before As Object = Period("1")
                   Assert.Equal({"กรุณาใส่วันที่ให้อยู่ในเดือนเดียวกัน"}, Answer(Sub() Window.CSA001Btn.PerformClick()))
                   Assert.Equal("", Window.FGLbl.Text)
                   Assert.Equal(Before, Period("1"))
                   ' Answer wraps only the text assignment, so these messages come from typing
                   ' into the box, not from a button press.
                   Assert.Equal({"กรุณาใส่วันที่ให้ถูกรูปแบบ"}, Answer(Sub() Window.FromDDTbx.Text = "32"))
                   Assert.Equal({"กรุณาใส่วันที่ให้ถูกรูปแบบ"}, Answer(Sub() Window.ToMMTbx.Text = "13"))
                   ' 1999 is refused although it is a well-formed four-digit year, so the check
                   ' covers a range of years and not just the form.
                   Assert.Equal({"กรุณาใส่วันที่ให้ถูกรูปแบบ"}, Answer(Sub() Window.ToYYTbx.Text = "1999"))
                   Window.Close()
                   Main.Dispose()
               End Sub)
    End Sub
End Class
