Public Class CSA001P

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
    End Sub

    Private Sub CSA001P_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim SvrIni As String
        SvrIni = ".\CFG.INI"

        ' The relative path is passed unchanged to ConfigLoader, and the connection string below
        ' is built only after that call, from the CFUser, CFDataSource and CFDatabase values.
        Configuration.ConfigLoader(SvrIni)

        ' The connection string is built once per form load; each button handler then opens and
        ' closes this same connection object.
        OleDbConnection1.ConnectionString = _
        "User ID=" + Configuration.CFUser + ";Password=" + "<DB_PASSWORD>" + ";Data Source=" + Configuration.CFDataSource + _
        ";Tag with column collation when possible=False;In" & _
        "itial Catalog=" + Configuration.CFDatabase + ";Use Procedure for Prepare=1;Auto Translate=True;Persist Se" & _
        "curity Info=False;Provider=""SQLOLEDB.1"";Workstation ID=ws01.example;Use Encryption for Data=False;Packet Size=4096"
    End Sub


    Private Sub CSA001Btn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CSA001Btn.Click
        Dim FromDate As String
        Dim ToDate As String
        Dim D As Date
        Dim AccountFromDate As String
        Dim AccountToDate As String


        ' Month-first strings go to the processing command. For example, day 05, month 03 and year
        ' 2024 give "03/05/2024".
        FromDate = FromMMTbx.Text + "/" + FromDDTbx.Text + "/" + FromYYTbx.Text
        ToDate = ToMMTbx.Text + "/" + ToDDTbx.Text + "/" + ToYYTbx.Text

        ' The same boxes in year-month-day order, "2024-03-05" for the example above, are what
        ' CS_ACDATE receives.
        AccountFromDate = FromYYTbx.Text + "-" + FromMMTbx.Text + "-" + FromDDTbx.Text
        AccountToDate = ToYYTbx.Text + "-" + ToMMTbx.Text + "-" + ToDDTbx.Text

        Try
            ' Both month-first parses only check that the strings parse; D is discarded and the
            ' strings are what get sent. Entering 05/01/2024 as day/month/year gives FromDate
            ' "01/05/2024" for the procedure and AccountFromDate "2024-01-05" for CS_ACDATE.
            D = Date.Parse(FromDate, Globalization.CultureInfo.InvariantCulture)
            D = Date.Parse(ToDate, Globalization.CultureInfo.InvariantCulture)

        Catch ex As Exception
            ' Exit Sub returns before the same-month check and before any connection is opened.
            MessageBox.Show("กรุณาใส่วันที่ให้ถูกรูปแบบ")
            Exit Sub

        End Try


        ' The boxes are compared as text, so a month typed as "3" in one box and "03" in the other
        ' counts as different months even though both parse.
        If FromMMTbx.Text <> ToMMTbx.Text Or FromYYTbx.Text <> ToYYTbx.Text Then
            MessageBox.Show("กรุณาใส่วันที่ให้อยู่ในเดือนเดียวกัน")

        Else
            ' If the command throws, Finally still closes the connection; the exception is not
            ' caught here and leaves the handler.
            OleDbConnection1.Open()
            Try
                OleDbSelectCommand1.Parameters("@p_BDate").Value = FromDate
                OleDbSelectCommand1.Parameters("@p_EDate").Value = ToDate
                ' @totalRow is read only after ExecuteNonQuery, so the label shows whatever value
                ' the command left on that parameter.
                OleDbSelectCommand1.ExecuteNonQuery()

                FGLbl.Text = "ประมวลผลข้อมูล FG เสร็จแล้ว ข้อมูลทั้งหมด " & OleDbSelectCommand1.Parameters("@totalRow").Value & " แถว"

                ' Da4's select command is reused to run an UPDATE. OLE DB binds the ? markers by
                ' position, so only the order BDATE then EDATE matters, not the names given below.
                Da4.SelectCommand.CommandText = "UPDATE CS_ACDATE SET BDATE = ?, EDATE = ?" & " WHERE PROCESS_TYPE = '1'"
                ' Clearing is needed because both buttons add parameters to the same command;
                ' otherwise values from an earlier click would pile up ahead of these positional
                ' ones.
                Da4.SelectCommand.Parameters.Clear()
                Da4.SelectCommand.Parameters.AddWithValue("@BDATE", AccountFromDate)
                Da4.SelectCommand.Parameters.AddWithValue("@EDATE", AccountToDate)
                Da4.SelectCommand.ExecuteNonQuery()
            Finally
                OleDbConnection1.Close()
            End Try
        End If

    End Sub

    ''' <summary>
    ''' Each date box checks its range once it holds two digits (four for the year) and then
    ''' moves focus on: day, month, year, from the start date to the end date, then the F/G
    ''' button. Shorter entries are neither checked nor advanced. The 1 to 31 day check ignores
    ''' month length; the month-first parse in the click handlers rejects dates like 31/02.
    ''' </summary>
    Private Sub FromDDTbx_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FromDDTbx.TextChanged
        Dim A As Integer
        If FromDDTbx.Text.Length = 2 Then
            Try
                A = Convert.ToInt32(FromDDTbx.Text)
                If A > 31 Or A < 1 Then
                    MessageBox.Show("กรุณาใส่วันที่ให้ถูกรูปแบบ")
                Else
                    FromMMTbx.Focus()
                End If
            Catch ex As Exception
                MessageBox.Show("กรุณาใส่วันที่ให้ถูกรูปแบบ")
            End Try

        End If
    End Sub

    Private Sub FromMMTbx_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FromMMTbx.TextChanged
        Dim A As Integer
        If FromMMTbx.Text.Length = 2 Then
            Try
                A = Convert.ToInt32(FromMMTbx.Text)
                If A > 12 Or A < 1 Then
                    MessageBox.Show("กรุณาใส่วันที่ให้ถูกรูปแบบ")
                Else
                    FromYYTbx.Focus()
                End If
            Catch ex As Exception
                MessageBox.Show("กรุณาใส่วันที่ให้ถูกรูปแบบ")
            End Try

        End If
    End Sub

    Private Sub FromYYTbx_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FromYYTbx.TextChanged
        Dim A As Integer
        If FromYYTbx.Text.Length = 4 Then
            Try
                A = Convert.ToInt32(FromYYTbx.Text)
                ' A four-digit year outside 2000 to 2050, such as 1999, shows the message and
                ' leaves focus in place. Text such as "20a4" fails Convert.ToInt32 and shows the
                ' same message from the Catch.
                If A > 2050 Or A < 2000 Then
                    MessageBox.Show("กรุณาใส่วันที่ให้ถูกรูปแบบ")
                Else
                    ToDDTbx.Focus()
                End If
            Catch ex As Exception
                MessageBox.Show("กรุณาใส่วันที่ให้ถูกรูปแบบ")
            End Try

        End If
    End Sub

    Private Sub ToDDTbx_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToDDTbx.TextChanged
        Dim A As Integer
        If ToDDTbx.Text.Length = 2 Then
            Try
                A = Convert.ToInt32(ToDDTbx.Text)
                If A > 31 Or A < 1 Then
                    MessageBox.Show("กรุณาใส่วันที่ให้ถูกรูปแบบ")
                Else
                    ToMMTbx.Focus()
                End If
            Catch ex As Exception
                MessageBox.Show("กรุณาใส่วันที่ให้ถูกรูปแบบ")
            End Try

        End If
    End Sub

    Private Sub ToMMTbx_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToMMTbx.TextChanged
        Dim A As Integer
        If ToMMTbx.Text.Length = 2 Then
            Try
                A = Convert.ToInt32(ToMMTbx.Text)
                If A > 12 Or A < 1 Then
                    MessageBox.Show("กรุณาใส่วันที่ให้ถูกรูปแบบ")
                Else
                    ToYYTbx.Focus()
                End If
            Catch ex As Exception
                MessageBox.Show("กรุณาใส่วันที่ให้ถูกรูปแบบ")
            End Try

        End If
    End Sub

    Private Sub ToYYTbx_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToYYTbx.TextChanged
        Dim A As Integer
        If ToYYTbx.Text.Length = 4 Then
            Try
                A = Convert.ToInt32(ToYYTbx.Text)
                If A > 2050 Or A < 2000 Then
                    MessageBox.Show("กรุณาใส่วันที่ให้ถูกรูปแบบ")
                Else
                    CSA001Btn.Focus()
                End If
            Catch ex As Exception
                MessageBox.Show("กรุณาใส่วันที่ให้ถูกรูปแบบ")
            End Try

        End If
    End Sub

    ''' <summary>
    ''' Repeats the F/G handler's steps, but runs OleDbSelectCommand2, reports in RMLbl and updates
    ''' the PROCESS_TYPE '2' row of CS_ACDATE.
    ''' </summary>
    Private Sub CSA002Btn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CSA002Btn.Click
        Dim FromDate As String
        Dim ToDate As String
        Dim D As Date
        Dim AccountFromDate As String
        Dim AccountToDate As String

        FromDate = FromMMTbx.Text + "/" + FromDDTbx.Text + "/" + FromYYTbx.Text
        ToDate = ToMMTbx.Text + "/" + ToDDTbx.Text + "/" + ToYYTbx.Text

        AccountFromDate = FromYYTbx.Text + "-" + FromMMTbx.Text + "-" + FromDDTbx.Text
        AccountToDate = ToYYTbx.Text + "-" + ToMMTbx.Text + "-" + ToDDTbx.Text

        Try
            D = Date.Parse(FromDate, Globalization.CultureInfo.InvariantCulture)
            D = Date.Parse(ToDate, Globalization.CultureInfo.InvariantCulture)

        Catch ex As Exception
            MessageBox.Show("กรุณาใส่วันที่ให้ถูกรูปแบบ")
            Exit Sub

        End Try

        If (FromMMTbx.Text <> ToMMTbx.Text) Or (FromYYTbx.Text <> ToYYTbx.Text) Then
            MessageBox.Show("กรุณาใส่วันที่ให้อยู่ในเดือนเดียวกัน")

        Else
            OleDbConnection1.Open()
            Try
                OleDbSelectCommand2.Parameters("@p_BDate").Value = FromDate
                OleDbSelectCommand2.Parameters("@p_EDate").Value = ToDate
                OleDbSelectCommand2.ExecuteNonQuery()

                RMLbl.Text = "ประมวลผลข้อมูล R/M เสร็จแล้ว ข้อมูลทั้งหมด " & OleDbSelectCommand2.Parameters("@totalRow").Value & " แถว"

                ' Only the PROCESS_TYPE literal differs from the F/G handler, so each process
                ' keeps its own date range row.
                Da4.SelectCommand.CommandText = "UPDATE CS_ACDATE SET BDATE = ?, EDATE = ?" & " WHERE PROCESS_TYPE = '2'"
                Da4.SelectCommand.Parameters.Clear()
                Da4.SelectCommand.Parameters.AddWithValue("@BDATE", AccountFromDate)
                Da4.SelectCommand.Parameters.AddWithValue("@EDATE", AccountToDate)
                Da4.SelectCommand.ExecuteNonQuery()
            Finally
                OleDbConnection1.Close()
            End Try

        End If

    End Sub

    ''' <summary>
    ''' Does nothing unless LockCbx is checked. The handler then runs the same parse and same-month
    ''' checks as the processing buttons.
    ''' </summary>
    Private Sub LockBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LockBtn.Click
        Dim FromDate, ToDate As String
        Dim B As Date

        If LockCbx.Checked = True Then

            FromDate = FromMMTbx.Text + "/" + FromDDTbx.Text + "/" + FromYYTbx.Text
            ToDate = ToMMTbx.Text + "/" + ToDDTbx.Text + "/" + ToYYTbx.Text

            Try
                B = Date.Parse(FromDate, Globalization.CultureInfo.InvariantCulture)
                ' B keeps the parsed end date. Because the same-month check follows, its year and
                ' month also match the start date.
                B = Date.Parse(ToDate, Globalization.CultureInfo.InvariantCulture)

            Catch ex As Exception
                MessageBox.Show("กรุณาใส่วันที่ให้ถูกรูปแบบ")
                Exit Sub

            End Try

            If FromMMTbx.Text <> ToMMTbx.Text Or FromYYTbx.Text <> ToYYTbx.Text Then
                MessageBox.Show("กรุณาใส่วันที่ให้อยู่ในเดือนเดียวกัน")

            Else
                ' Choosing Cancel jumps to BB at the end of the method, skipping the connection,
                ' the update and the success message.
                If MessageBox.Show("ยืนยันการ Lock ข้อมูล", "ยืนยัน", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Cancel Then
                    GoTo BB
                End If
                OleDbConnection1.Open()

                Try
                    ' Year and month are inserted as plain integers. For example, an end date of
                    ' 31/01/2024 gives "LOCK_YEAR = 2024 AND LOCK_MONTH = 1", with no leading zero
                    ' on the month.
                    OleDbSelectCommand3.CommandText = "UPDATE CS_YEARMONTH_LOCK SET LOCK_FLAG='*', ACCOUNT_LOCK_FLAG='*' " & _
                    " WHERE LOCK_YEAR = " & B.Year.ToString & " AND LOCK_MONTH = " & B.Month.ToString
                    OleDbSelectCommand3.ExecuteNonQuery()
                Finally
                    OleDbConnection1.Close()
                End Try

                ' The message follows the Finally block, so it appears only if ExecuteNonQuery
                ' returned without throwing, however many rows it changed.
                MessageBox.Show("Lock ข้อมูลเรียบร้อยแล้ว")

            End If
        End If
BB:
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Closes the form without touching the connection, which every handler has already closed.
        Me.Close()

    End Sub
End Class
