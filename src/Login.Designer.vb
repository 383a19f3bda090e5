Partial Class Login
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents UserTbx As System.Windows.Forms.TextBox
    Friend WithEvents PassTbx As System.Windows.Forms.TextBox
    Friend WithEvents OKBtn As System.Windows.Forms.Button
    Friend WithEvents CancelBtn As System.Windows.Forms.Button
    Friend WithEvents OleDbSelectCommand1 As System.Data.OleDb.OleDbCommand
    Friend WithEvents OleDbConnection1 As System.Data.OleDb.OleDbConnection
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.UserTbx = New System.Windows.Forms.TextBox
        Me.PassTbx = New System.Windows.Forms.TextBox
        Me.OKBtn = New System.Windows.Forms.Button
        Me.CancelBtn = New System.Windows.Forms.Button
        Me.OleDbSelectCommand1 = New System.Data.OleDb.OleDbCommand
        Me.OleDbConnection1 = New System.Data.OleDb.OleDbConnection
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(16, 19)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(72, 16)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "ชื่อผู้ใช้"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(16, 51)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(72, 16)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "รหัสผ่าน"
        '
        'UserTbx
        '
        Me.UserTbx.Location = New System.Drawing.Point(96, 16)
        Me.UserTbx.Name = "UserTbx"
        Me.UserTbx.Size = New System.Drawing.Size(144, 20)
        Me.UserTbx.TabIndex = 0
        Me.UserTbx.Text = ""
        '
        'PassTbx
        '
        Me.PassTbx.Location = New System.Drawing.Point(96, 48)
        Me.PassTbx.Name = "PassTbx"
        Me.PassTbx.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.PassTbx.Size = New System.Drawing.Size(144, 20)
        Me.PassTbx.TabIndex = 1
        Me.PassTbx.Text = ""
        '
        'OKBtn
        '
        Me.OKBtn.Location = New System.Drawing.Point(96, 88)
        Me.OKBtn.Name = "OKBtn"
        Me.OKBtn.Size = New System.Drawing.Size(64, 23)
        Me.OKBtn.TabIndex = 2
        Me.OKBtn.Text = "OK"
        '
        'CancelBtn
        '
        Me.CancelBtn.Location = New System.Drawing.Point(176, 88)
        Me.CancelBtn.Name = "CancelBtn"
        Me.CancelBtn.Size = New System.Drawing.Size(64, 23)
        Me.CancelBtn.TabIndex = 3
        Me.CancelBtn.Text = "Cancel"
        '
        'OleDbSelectCommand1
        '
        Me.OleDbSelectCommand1.CommandText = "SELECT PROCESS_FLAG FROM CS_USER WHERE USER_ID = ? AND USER_PASS = ?"
        Me.OleDbSelectCommand1.Connection = Me.OleDbConnection1
        Me.OleDbSelectCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("@USER_ID", System.Data.OleDb.OleDbType.VarChar, 20))
        Me.OleDbSelectCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("@USER_PASS", System.Data.OleDb.OleDbType.VarChar, 20))
        '
        'Login
        '
        Me.AcceptButton = Me.OKBtn
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.CancelBtn
        Me.ClientSize = New System.Drawing.Size(264, 128)
        Me.Controls.Add(Me.CancelBtn)
        Me.Controls.Add(Me.OKBtn)
        Me.Controls.Add(Me.PassTbx)
        Me.Controls.Add(Me.UserTbx)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "Login"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "CS.Metal Report Center - Login"
        Me.ResumeLayout(False)

    End Sub

End Class
