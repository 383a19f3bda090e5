''' <summary>
''' Logs in through MainForm and Login and checks the AuthenStatus flag together with which windows
''' and menu items end up visible. The sample account sees MenuItem8 and the "user" account does
''' not; a wrong password must leave Login open with AuthenStatus False and one message text from
''' Answer; Cancel must hide Login with AuthenStatus still False.
''' </summary>
Public Class LoginTests
    <Fact>
    Public Sub SampleUserReachesMainWindowWithProcessMenu()
        UI.Run(Sub()
                   Dim Main As MainForm = LoggedIn()
                   Assert.True(AuthenStatus)
                   Assert.True(Main.Visible)
                   Assert.False(Main.frmLogin.Visible)
                   Assert.True(Main.MenuItem8.Visible)
                   Main.Dispose()
               End Sub)
    End Sub

    <Fact>
    Public Sub UserWithoutProcessRightGetsNoProcessMenu()
        UI.Run(Sub()
                   Dim Main As MainForm = LoggedIn("user", "user123")
                   Assert.True(AuthenStatus)
                   Assert.False(Main.MenuItem8.Visible)
                   Main.Dispose()
               End Sub)
    End Sub

    <Fact>
    Public Sub WrongPasswordGetsMessageAndNoLogin()
        UI.Run(Sub()
                   Dim Messages As List(Of String) = Nothing
                   Dim Main As New MainForm
                   ' Set before the window shows so that the Assert.False below reflects only this
                   ' attempt and not a value left by an earlier login.
                   AuthenStatus = False
                   Main.Show()
                   Main.frmLogin.UserTbx.Text = "admin"
                   Main.frmLogin.PassTbx.Text = "wrong"
                   Messages = Answer(Sub() Main.frmLogin.OKBtn.PerformClick())
                   Assert.Equal({"ชื่อผู้ใช้หรือรหัสผ่านไม่ถูกต้อง"}, Messages)
                   Assert.False(AuthenStatus)
                   Assert.True(Main.frmLogin.Visible)
                   Main.frmLogin.Dispose()
                   Main.Dispose()
               End Sub)
    End Sub

    <Fact>
    Public Sub CancelClosesLoginWithoutLogin()
        UI.Run(Sub()
                   Dim Window As New Login
                   AuthenStatus = False
                   Window.Show()
                   Window.CancelBtn.PerformClick()
                   Assert.False(Window.Visible)
                   Assert.False(AuthenStatus)
               End Sub)
    End Sub
End Class
