Partial Class CSA001P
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
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents CSA001Btn As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents LockCbx As System.Windows.Forms.CheckBox
    Friend WithEvents LockBtn As System.Windows.Forms.Button
    Friend WithEvents CSA002Btn As System.Windows.Forms.Button
    Friend WithEvents FGLbl As System.Windows.Forms.Label
    Friend WithEvents RMLbl As System.Windows.Forms.Label
    Friend WithEvents Da1 As System.Data.OleDb.OleDbDataAdapter
    Friend WithEvents OleDbSelectCommand1 As System.Data.OleDb.OleDbCommand
    Friend WithEvents OleDbConnection1 As System.Data.OleDb.OleDbConnection
    Friend WithEvents Da2 As System.Data.OleDb.OleDbDataAdapter
    Friend WithEvents OleDbSelectCommand2 As System.Data.OleDb.OleDbCommand
    Friend WithEvents FromDDTbx As System.Windows.Forms.TextBox
    Friend WithEvents ToDDTbx As System.Windows.Forms.TextBox
    Friend WithEvents FromMMTbx As System.Windows.Forms.TextBox
    Friend WithEvents FromYYTbx As System.Windows.Forms.TextBox
    Friend WithEvents ToMMTbx As System.Windows.Forms.TextBox
    Friend WithEvents ToYYTbx As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Da3 As System.Data.OleDb.OleDbDataAdapter
    Friend WithEvents OleDbSelectCommand3 As System.Data.OleDb.OleDbCommand
    Friend WithEvents Da4 As System.Data.OleDb.OleDbDataAdapter
    Friend WithEvents OleDbSelectCommand4 As System.Data.OleDb.OleDbCommand
    Friend WithEvents Button1 As System.Windows.Forms.Button
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label
        Me.FromDDTbx = New System.Windows.Forms.TextBox
        Me.ToDDTbx = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.CSA001Btn = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.ToYYTbx = New System.Windows.Forms.TextBox
        Me.ToMMTbx = New System.Windows.Forms.TextBox
        Me.FromYYTbx = New System.Windows.Forms.TextBox
        Me.FromMMTbx = New System.Windows.Forms.TextBox
        Me.RMLbl = New System.Windows.Forms.Label
        Me.FGLbl = New System.Windows.Forms.Label
        Me.CSA002Btn = New System.Windows.Forms.Button
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.LockCbx = New System.Windows.Forms.CheckBox
        Me.LockBtn = New System.Windows.Forms.Button
        Me.Da1 = New System.Data.OleDb.OleDbDataAdapter
        Me.OleDbSelectCommand1 = New System.Data.OleDb.OleDbCommand
        Me.OleDbConnection1 = New System.Data.OleDb.OleDbConnection
        Me.Da2 = New System.Data.OleDb.OleDbDataAdapter
        Me.OleDbSelectCommand2 = New System.Data.OleDb.OleDbCommand
        Me.Da3 = New System.Data.OleDb.OleDbDataAdapter
        Me.OleDbSelectCommand3 = New System.Data.OleDb.OleDbCommand
        Me.Da4 = New System.Data.OleDb.OleDbDataAdapter
        Me.OleDbSelectCommand4 = New System.Data.OleDb.OleDbCommand
        Me.Button1 = New System.Windows.Forms.Button
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label1.Location = New System.Drawing.Point(40, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(288, 23)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "โปรแกรมประมวลผลเพื่อออกรายงานสำหรับบัญชี"
        '
        'FromDDTbx
        '
        Me.FromDDTbx.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FromDDTbx.Location = New System.Drawing.Point(96, 40)
        Me.FromDDTbx.Name = "FromDDTbx"
        Me.FromDDTbx.Size = New System.Drawing.Size(24, 20)
        Me.FromDDTbx.TabIndex = 1
        Me.FromDDTbx.Text = ""
        '
        'ToDDTbx
        '
        Me.ToDDTbx.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ToDDTbx.Location = New System.Drawing.Point(96, 64)
        Me.ToDDTbx.Name = "ToDDTbx"
        Me.ToDDTbx.Size = New System.Drawing.Size(24, 20)
        Me.ToDDTbx.TabIndex = 2
        Me.ToDDTbx.Text = ""
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label2.Location = New System.Drawing.Point(24, 40)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(72, 23)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "ตั้งแต่วันที่"
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label3.Location = New System.Drawing.Point(40, 64)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(48, 23)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "ถึงวันที่"
        '
        'CSA001Btn
        '
        Me.CSA001Btn.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CSA001Btn.Location = New System.Drawing.Point(216, 32)
        Me.CSA001Btn.Name = "CSA001Btn"
        Me.CSA001Btn.Size = New System.Drawing.Size(88, 23)
        Me.CSA001Btn.TabIndex = 5
        Me.CSA001Btn.Text = "ประมวลผล F/G"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.ToYYTbx)
        Me.GroupBox1.Controls.Add(Me.ToMMTbx)
        Me.GroupBox1.Controls.Add(Me.FromYYTbx)
        Me.GroupBox1.Controls.Add(Me.FromMMTbx)
        Me.GroupBox1.Controls.Add(Me.RMLbl)
        Me.GroupBox1.Controls.Add(Me.FGLbl)
        Me.GroupBox1.Controls.Add(Me.CSA002Btn)
        Me.GroupBox1.Controls.Add(Me.FromDDTbx)
        Me.GroupBox1.Controls.Add(Me.ToDDTbx)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.CSA001Btn)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Location = New System.Drawing.Point(24, 40)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(320, 232)
        Me.GroupBox1.TabIndex = 12
        Me.GroupBox1.TabStop = False
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label7.Location = New System.Drawing.Point(152, 64)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(8, 24)
        Me.Label7.TabIndex = 16
        Me.Label7.Text = "/"
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label6.Location = New System.Drawing.Point(120, 64)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(8, 24)
        Me.Label6.TabIndex = 15
        Me.Label6.Text = "/"
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label5.Location = New System.Drawing.Point(152, 40)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(8, 24)
        Me.Label5.TabIndex = 14
        Me.Label5.Text = "/"
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label4.Location = New System.Drawing.Point(120, 40)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(8, 24)
        Me.Label4.TabIndex = 13
        Me.Label4.Text = "/"
        '
        'ToYYTbx
        '
        Me.ToYYTbx.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ToYYTbx.Location = New System.Drawing.Point(160, 64)
        Me.ToYYTbx.Name = "ToYYTbx"
        Me.ToYYTbx.Size = New System.Drawing.Size(40, 20)
        Me.ToYYTbx.TabIndex = 12
        Me.ToYYTbx.Text = ""
        '
        'ToMMTbx
        '
        Me.ToMMTbx.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ToMMTbx.Location = New System.Drawing.Point(128, 64)
        Me.ToMMTbx.Name = "ToMMTbx"
        Me.ToMMTbx.Size = New System.Drawing.Size(24, 20)
        Me.ToMMTbx.TabIndex = 11
        Me.ToMMTbx.Text = ""
        '
        'FromYYTbx
        '
        Me.FromYYTbx.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FromYYTbx.Location = New System.Drawing.Point(160, 40)
        Me.FromYYTbx.Name = "FromYYTbx"
        Me.FromYYTbx.Size = New System.Drawing.Size(40, 20)
        Me.FromYYTbx.TabIndex = 10
        Me.FromYYTbx.Text = ""
        '
        'FromMMTbx
        '
        Me.FromMMTbx.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FromMMTbx.Location = New System.Drawing.Point(128, 40)
        Me.FromMMTbx.Name = "FromMMTbx"
        Me.FromMMTbx.Size = New System.Drawing.Size(24, 20)
        Me.FromMMTbx.TabIndex = 9
        Me.FromMMTbx.Text = ""
        '
        'RMLbl
        '
        Me.RMLbl.Location = New System.Drawing.Point(24, 152)
        Me.RMLbl.Name = "RMLbl"
        Me.RMLbl.Size = New System.Drawing.Size(272, 23)
        Me.RMLbl.TabIndex = 8
        '
        'FGLbl
        '
        Me.FGLbl.Location = New System.Drawing.Point(24, 112)
        Me.FGLbl.Name = "FGLbl"
        Me.FGLbl.Size = New System.Drawing.Size(272, 23)
        Me.FGLbl.TabIndex = 7
        '
        'CSA002Btn
        '
        Me.CSA002Btn.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CSA002Btn.Location = New System.Drawing.Point(216, 64)
        Me.CSA002Btn.Name = "CSA002Btn"
        Me.CSA002Btn.Size = New System.Drawing.Size(88, 23)
        Me.CSA002Btn.TabIndex = 6
        Me.CSA002Btn.Text = "ประมวลผล R/M"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Button1)
        Me.GroupBox3.Controls.Add(Me.LockCbx)
        Me.GroupBox3.Controls.Add(Me.LockBtn)
        Me.GroupBox3.Location = New System.Drawing.Point(24, 304)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(320, 64)
        Me.GroupBox3.TabIndex = 15
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "ล็อกข้อมูลประจำเดือน"
        '
        'LockCbx
        '
        Me.LockCbx.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LockCbx.Location = New System.Drawing.Point(32, 24)
        Me.LockCbx.Name = "LockCbx"
        Me.LockCbx.Size = New System.Drawing.Size(120, 24)
        Me.LockCbx.TabIndex = 0
        Me.LockCbx.Text = "ล็อคข้อมูลด้วย"
        '
        'LockBtn
        '
        Me.LockBtn.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.LockBtn.Location = New System.Drawing.Point(160, 24)
        Me.LockBtn.Name = "LockBtn"
        Me.LockBtn.TabIndex = 6
        Me.LockBtn.Text = "ตกลง"
        '
        'Da1
        '
        Me.Da1.SelectCommand = Me.OleDbSelectCommand1
        Me.Da1.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "UP_CSA001", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("totalRow", "totalRow")})})
        '
        'OleDbSelectCommand1
        '
        Me.OleDbSelectCommand1.CommandText = "[UP_CSA001]"
        Me.OleDbSelectCommand1.CommandTimeout = 300
        Me.OleDbSelectCommand1.CommandType = System.Data.CommandType.StoredProcedure
        Me.OleDbSelectCommand1.Connection = Me.OleDbConnection1
        Me.OleDbSelectCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("@RETURN_VALUE", System.Data.OleDb.OleDbType.Integer, 4, System.Data.ParameterDirection.ReturnValue, False, CType(0, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        Me.OleDbSelectCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("@p_BDate", System.Data.OleDb.OleDbType.VarChar, 16))
        Me.OleDbSelectCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("@p_EDate", System.Data.OleDb.OleDbType.VarChar, 16))
        Me.OleDbSelectCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("@totalRow", System.Data.OleDb.OleDbType.VarChar, 16, System.Data.ParameterDirection.Output, False, CType(0, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        '
        'OleDbConnection1
        '
        Me.OleDbConnection1.ConnectionString = "User ID=sa;Data Source=dbserver.example;Tag with column collation when possible=False;Ini" & _
        "tial Catalog=AlviRex;Use Procedure for Prepare=1;Auto Translate=True;Persist Sec" & _
        "urity Info=False;Provider=""SQLOLEDB.1"";Workstation ID=ws01.example;Use Encryption f" & _
        "or Data=False;Packet Size=4096;Connect Timeout=180"
        '
        'Da2
        '
        Me.Da2.SelectCommand = Me.OleDbSelectCommand2
        Me.Da2.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "UP_CSA002", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("totalRow", "totalRow")})})
        '
        'OleDbSelectCommand2
        '
        Me.OleDbSelectCommand2.CommandText = "[UP_CSA002]"
        Me.OleDbSelectCommand2.CommandTimeout = 300
        Me.OleDbSelectCommand2.CommandType = System.Data.CommandType.StoredProcedure
        Me.OleDbSelectCommand2.Connection = Me.OleDbConnection1
        Me.OleDbSelectCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("@RETURN_VALUE", System.Data.OleDb.OleDbType.Integer, 4, System.Data.ParameterDirection.ReturnValue, False, CType(0, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        Me.OleDbSelectCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("@p_BDate", System.Data.OleDb.OleDbType.VarChar, 16))
        Me.OleDbSelectCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("@p_EDate", System.Data.OleDb.OleDbType.VarChar, 16))
        Me.OleDbSelectCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("@totalRow", System.Data.OleDb.OleDbType.VarChar, 16, System.Data.ParameterDirection.Output, False, CType(0, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        '
        'Da3
        '
        Me.Da3.SelectCommand = Me.OleDbSelectCommand3
        Me.Da3.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "Table", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("Expr1", "Expr1")})})
        '
        'OleDbSelectCommand3
        '
        Me.OleDbSelectCommand3.CommandText = "SELECT COUNT(*) AS Expr1 FROM TEMP02"
        Me.OleDbSelectCommand3.Connection = Me.OleDbConnection1
        '
        'Da4
        '
        Me.Da4.SelectCommand = Me.OleDbSelectCommand4
        Me.Da4.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "CS_ACDATE", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("PROCESS_TYPE", "PROCESS_TYPE"), New System.Data.Common.DataColumnMapping("BDATE", "BDATE"), New System.Data.Common.DataColumnMapping("EDATE", "EDATE")})})
        '
        'OleDbSelectCommand4
        '
        Me.OleDbSelectCommand4.CommandText = "SELECT PROCESS_TYPE, BDATE, EDATE FROM CS_ACDATE"
        Me.OleDbSelectCommand4.Connection = Me.OleDbConnection1
        '
        'Button1
        '
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Location = New System.Drawing.Point(248, 24)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(56, 23)
        Me.Button1.TabIndex = 7
        Me.Button1.Text = "ปิด"
        '
        'CSA001P
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(376, 389)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Label1)
        Me.Name = "CSA001P"
        Me.Text = "CSA001P"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
