''' <summary>
''' Whether the user has logged in, and whether that user may run the accounting process.
''' MainForm reads both when the Login window closes.
''' </summary>
Public Module LoginStatus
    Public AuthenStatus As Boolean = False
    Public ProcessFlag As Boolean = False
End Module

Public Class Login

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
    End Sub

    Private Sub Login_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Built from the values MainForm_Load read from CFG.INI, as CSA001P builds its own.
        OleDbConnection1.ConnectionString = _
        "User ID=" + Configuration.CFUser + ";Password=" + Configuration.CFPasswd + ";Data Source=" + Configuration.CFDataSource + _
        ";Initial Catalog=" + Configuration.CFDatabase + ";Provider=""SQLOLEDB.1"""
    End Sub

    ''' <summary>
    ''' A user found with this password logs in and the window closes; otherwise the message
    ''' shows and the window stays.
    ''' </summary>
    Private Sub OKBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OKBtn.Click
        Dim Flag As Object

        OleDbConnection1.Open()
        OleDbSelectCommand1.Parameters("@USER_ID").Value = UserTbx.Text
        OleDbSelectCommand1.Parameters("@USER_PASS").Value = PassTbx.Text
        Flag = OleDbSelectCommand1.ExecuteScalar()
        OleDbConnection1.Close()

        If Flag Is Nothing Then
            MessageBox.Show("ชื่อผู้ใช้หรือรหัสผ่านไม่ถูกต้อง")
        Else
            AuthenStatus = True
            ProcessFlag = Flag
            Me.Close()
        End If
    End Sub

    Private Sub CancelBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CancelBtn.Click
        Me.Close()
    End Sub
End Class
