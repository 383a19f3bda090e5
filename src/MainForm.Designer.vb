Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.MainMenu1 = New System.Windows.Forms.MainMenu
        Me.MenuItem1 = New System.Windows.Forms.MenuItem
        Me.MenuItem2 = New System.Windows.Forms.MenuItem
        Me.MenuItem3 = New System.Windows.Forms.MenuItem
        Me.MenuItem4 = New System.Windows.Forms.MenuItem
        Me.MenuItem5 = New System.Windows.Forms.MenuItem
        Me.MenuItem6 = New System.Windows.Forms.MenuItem
        Me.MenuItem7 = New System.Windows.Forms.MenuItem
        Me.MenuItem8 = New System.Windows.Forms.MenuItem
        Me.MenuItem9 = New System.Windows.Forms.MenuItem
        Me.MenuItem10 = New System.Windows.Forms.MenuItem
        Me.MenuItem11 = New System.Windows.Forms.MenuItem
        Me.MenuItem12 = New System.Windows.Forms.MenuItem
        Me.MenuItem13 = New System.Windows.Forms.MenuItem
        Me.FileGroup = New System.Windows.Forms.GroupBox
        Me.ShowBtn = New System.Windows.Forms.Button
        Me.MenuItemGroup = New System.Windows.Forms.ComboBox
        Me.MenuGrid = New System.Windows.Forms.DataGrid
        Me.ReportDs1 = New MidaFen.ReportDs
        Me.DataGridTableStyle1 = New System.Windows.Forms.DataGridTableStyle
        Me.DataGridTextBoxColumn5 = New System.Windows.Forms.DataGridTextBoxColumn
        Me.DataGridTextBoxColumn1 = New System.Windows.Forms.DataGridTextBoxColumn
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.CrystalReportViewer1 = New CrystalDecisions.Windows.Forms.CrystalReportViewer
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.McBtn = New System.Windows.Forms.Button
        Me.ParamGrid = New System.Windows.Forms.DataGrid
        Me.DataGridTableStyle2 = New System.Windows.Forms.DataGridTableStyle
        Me.DataGridTextBoxColumn2 = New System.Windows.Forms.DataGridTextBoxColumn
        Me.DataGridTextBoxColumn3 = New System.Windows.Forms.DataGridTextBoxColumn
        Me.DataGridTextBoxColumn4 = New System.Windows.Forms.DataGridTextBoxColumn
        Me.Button3 = New System.Windows.Forms.Button
        Me.Button2 = New System.Windows.Forms.Button
        Me.Button1 = New System.Windows.Forms.Button
        Me.OleConn = New System.Data.OleDb.OleDbConnection
        Me.Da1 = New System.Data.OleDb.OleDbDataAdapter
        Me.OleDbSelectCommand1 = New System.Data.OleDb.OleDbCommand
        Me.Da2 = New System.Data.OleDb.OleDbDataAdapter
        Me.OleDbSelectCommand2 = New System.Data.OleDb.OleDbCommand
        Me.OleDbConnection1 = New System.Data.OleDb.OleDbConnection
        Me.MCPanel = New System.Windows.Forms.Panel
        Me.Button5 = New System.Windows.Forms.Button
        Me.OKBtn = New System.Windows.Forms.Button
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.MCGrid = New System.Windows.Forms.DataGrid
        Me.Mcds1 = New MidaFen.MCDS
        Me.DataGridTableStyle3 = New System.Windows.Forms.DataGridTableStyle
        Me.DataGridTextBoxColumn6 = New System.Windows.Forms.DataGridTextBoxColumn
        Me.DataGridTextBoxColumn7 = New System.Windows.Forms.DataGridTextBoxColumn
        Me.Da3 = New System.Data.OleDb.OleDbDataAdapter
        Me.OleDbSelectCommand3 = New System.Data.OleDb.OleDbCommand
        Me.OleDbConnection2 = New System.Data.OleDb.OleDbConnection
        Me.Da4 = New System.Data.OleDb.OleDbDataAdapter
        Me.OleDbSelectCommand4 = New System.Data.OleDb.OleDbCommand
        Me.Da5 = New System.Data.OleDb.OleDbDataAdapter
        Me.OleDbSelectCommand5 = New System.Data.OleDb.OleDbCommand
        Me.Acdate1 = New MidaFen.ACDATE
        Me.SeqDa = New System.Data.OleDb.OleDbDataAdapter
        Me.OleDbSelectCommand6 = New System.Data.OleDb.OleDbCommand
        Me.ClearDa = New System.Data.OleDb.OleDbDataAdapter
        Me.OleDbSelectCommand7 = New System.Data.OleDb.OleDbCommand
        Me.V2Da = New System.Data.OleDb.OleDbDataAdapter
        Me.OleDbSelectCommand8 = New System.Data.OleDb.OleDbCommand
        Me.A16Da = New System.Data.OleDb.OleDbDataAdapter
        Me.OleDbSelectCommand9 = New System.Data.OleDb.OleDbCommand
        Me.OleDbConnection3 = New System.Data.OleDb.OleDbConnection
        Me.FZ_SEQ11Da = New System.Data.OleDb.OleDbDataAdapter
        Me.OleDbSelectCommand10 = New System.Data.OleDb.OleDbCommand
        Me.OleDbConnection4 = New System.Data.OleDb.OleDbConnection
        Me.FZ_SEQ12Da = New System.Data.OleDb.OleDbDataAdapter
        Me.OleDbSelectCommand11 = New System.Data.OleDb.OleDbCommand
        Me.FZ_CSRFZ11Da = New System.Data.OleDb.OleDbDataAdapter
        Me.OleDbSelectCommand12 = New System.Data.OleDb.OleDbCommand
        Me.FZ_CSRFZ12Da = New System.Data.OleDb.OleDbDataAdapter
        Me.OleDbSelectCommand13 = New System.Data.OleDb.OleDbCommand
        Me.FileGroup.SuspendLayout()
        CType(Me.MenuGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ReportDs1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.ParamGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MCPanel.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        CType(Me.MCGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Mcds1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Acdate1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MainMenu1
        '
        Me.MainMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem1, Me.MenuItem3, Me.MenuItem8, Me.MenuItem10, Me.MenuItem11})
        '
        'MenuItem1
        '
        Me.MenuItem1.Index = 0
        Me.MenuItem1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem2})
        Me.MenuItem1.Text = "&File"
        '
        'MenuItem2
        '
        Me.MenuItem2.Index = 0
        Me.MenuItem2.Text = "&Close"
        '
        'MenuItem3
        '
        Me.MenuItem3.Index = 1
        Me.MenuItem3.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem4, Me.MenuItem5, Me.MenuItem6, Me.MenuItem7})
        Me.MenuItem3.Text = "E&xport"
        Me.MenuItem3.Visible = False
        '
        'MenuItem4
        '
        Me.MenuItem4.Index = 0
        Me.MenuItem4.Text = "&Word"
        '
        'MenuItem5
        '
        Me.MenuItem5.Index = 1
        Me.MenuItem5.Text = "&Exel"
        '
        'MenuItem6
        '
        Me.MenuItem6.Index = 2
        Me.MenuItem6.Text = "&PDF"
        '
        'MenuItem7
        '
        Me.MenuItem7.Index = 3
        Me.MenuItem7.Text = "&CSV"
        '
        'MenuItem8
        '
        Me.MenuItem8.Index = 2
        Me.MenuItem8.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem9})
        Me.MenuItem8.Text = "&Process"
        '
        'MenuItem9
        '
        Me.MenuItem9.Index = 0
        Me.MenuItem9.Text = "ประมวลผลข้อมูลสำหรับบัญชี"
        '
        'MenuItem10
        '
        Me.MenuItem10.Index = 3
        Me.MenuItem10.Text = "&Help"
        '
        'MenuItem11
        '
        Me.MenuItem11.Index = 4
        Me.MenuItem11.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem12, Me.MenuItem13})
        Me.MenuItem11.Text = "Language"
        '
        'MenuItem12
        '
        Me.MenuItem12.Checked = True
        Me.MenuItem12.Index = 0
        Me.MenuItem12.RadioCheck = True
        Me.MenuItem12.Text = "Thai"
        '
        'MenuItem13
        '
        Me.MenuItem13.Index = 1
        Me.MenuItem13.RadioCheck = True
        Me.MenuItem13.Text = "English"
        '
        'FileGroup
        '
        Me.FileGroup.Anchor = (System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left)
        Me.FileGroup.Controls.Add(Me.ShowBtn)
        Me.FileGroup.Controls.Add(Me.MenuItemGroup)
        Me.FileGroup.Controls.Add(Me.MenuGrid)
        Me.FileGroup.Location = New System.Drawing.Point(8, 0)
        Me.FileGroup.Name = "FileGroup"
        Me.FileGroup.Size = New System.Drawing.Size(160, 712)
        Me.FileGroup.TabIndex = 7
        Me.FileGroup.TabStop = False
        Me.FileGroup.Text = "เลือกรายงาน"
        '
        'ShowBtn
        '
        Me.ShowBtn.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ShowBtn.Location = New System.Drawing.Point(144, 320)
        Me.ShowBtn.Name = "ShowBtn"
        Me.ShowBtn.Size = New System.Drawing.Size(16, 128)
        Me.ShowBtn.TabIndex = 11
        Me.ShowBtn.Text = ">>>"
        '
        'MenuItemGroup
        '
        Me.MenuItemGroup.Items.AddRange(New Object() {"พิมพ์ข้อมูลแฟ้มอ้างอิง", "รายงานของ STORE", "รายงานของ PLANNING", "การทำงานของ SALES", "รายงาน STOCK ตรวจนับจริง", "รายงานสำหรับบัญชี", "พิมพ์สติกเกอร์", "รายงาน FREE ZONE", "รายงาน CUSTOMS", "รายงาน DETAIL DELIVERY", "รายงาน STEEL PALLET"})
        Me.MenuItemGroup.Location = New System.Drawing.Point(8, 16)
        Me.MenuItemGroup.MaxDropDownItems = 9
        Me.MenuItemGroup.Name = "MenuItemGroup"
        Me.MenuItemGroup.Size = New System.Drawing.Size(136, 21)
        Me.MenuItemGroup.TabIndex = 0
        Me.MenuItemGroup.Text = "เลือกกลุ่มของรายงาน"
        '
        'MenuGrid
        '
        Me.MenuGrid.Anchor = (System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left)
        Me.MenuGrid.CaptionVisible = False
        Me.MenuGrid.DataMember = ""
        Me.MenuGrid.DataSource = Me.ReportDs1.CS_Report
        Me.MenuGrid.Font = New System.Drawing.Font("BrowalliaUPC", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.MenuGrid.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.MenuGrid.Location = New System.Drawing.Point(8, 40)
        Me.MenuGrid.Name = "MenuGrid"
        Me.MenuGrid.ReadOnly = True
        Me.MenuGrid.Size = New System.Drawing.Size(136, 664)
        Me.MenuGrid.TabIndex = 10
        Me.MenuGrid.TableStyles.AddRange(New System.Windows.Forms.DataGridTableStyle() {Me.DataGridTableStyle1})
        '
        'ReportDs1
        '
        Me.ReportDs1.DataSetName = "ReportDs"
        Me.ReportDs1.Locale = New System.Globalization.CultureInfo("th-TH")
        '
        'DataGridTableStyle1
        '
        Me.DataGridTableStyle1.DataGrid = Me.MenuGrid
        Me.DataGridTableStyle1.GridColumnStyles.AddRange(New System.Windows.Forms.DataGridColumnStyle() {Me.DataGridTextBoxColumn5, Me.DataGridTextBoxColumn1})
        Me.DataGridTableStyle1.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGridTableStyle1.MappingName = "CS_Report"
        '
        'DataGridTextBoxColumn5
        '
        Me.DataGridTextBoxColumn5.Format = ""
        Me.DataGridTextBoxColumn5.FormatInfo = Nothing
        Me.DataGridTextBoxColumn5.HeaderText = "ID"
        Me.DataGridTextBoxColumn5.MappingName = "Report_id"
        Me.DataGridTextBoxColumn5.ReadOnly = True
        Me.DataGridTextBoxColumn5.Width = 150
        '
        'DataGridTextBoxColumn1
        '
        Me.DataGridTextBoxColumn1.Format = ""
        Me.DataGridTextBoxColumn1.FormatInfo = Nothing
        Me.DataGridTextBoxColumn1.HeaderText = "Menu(s)"
        Me.DataGridTextBoxColumn1.MappingName = "Report_desc"
        Me.DataGridTextBoxColumn1.ReadOnly = True
        Me.DataGridTextBoxColumn1.Width = 800
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = (System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right)
        Me.GroupBox1.Controls.Add(Me.CrystalReportViewer1)
        Me.GroupBox1.Location = New System.Drawing.Point(176, 224)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(840, 488)
        Me.GroupBox1.TabIndex = 8
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "รายงาน"
        '
        'CrystalReportViewer1
        '
        Me.CrystalReportViewer1.ActiveViewIndex = -1
        Me.CrystalReportViewer1.Anchor = (System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right)
        Me.CrystalReportViewer1.DisplayBackgroundEdge = False
        Me.CrystalReportViewer1.DisplayGroupTree = False
        Me.CrystalReportViewer1.Location = New System.Drawing.Point(8, 24)
        Me.CrystalReportViewer1.Name = "CrystalReportViewer1"
        Me.CrystalReportViewer1.ReportSource = Nothing
        Me.CrystalReportViewer1.ShowCloseButton = False
        Me.CrystalReportViewer1.ShowRefreshButton = False
        Me.CrystalReportViewer1.Size = New System.Drawing.Size(824, 456)
        Me.CrystalReportViewer1.TabIndex = 0
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = (System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right)
        Me.GroupBox2.Controls.Add(Me.McBtn)
        Me.GroupBox2.Controls.Add(Me.ParamGrid)
        Me.GroupBox2.Controls.Add(Me.Button3)
        Me.GroupBox2.Controls.Add(Me.Button2)
        Me.GroupBox2.Controls.Add(Me.Button1)
        Me.GroupBox2.Location = New System.Drawing.Point(176, 0)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(840, 216)
        Me.GroupBox2.TabIndex = 9
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "ระบุรายละเอียดของรายงานที่จะแสดง"
        '
        'McBtn
        '
        Me.McBtn.Anchor = (System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right)
        Me.McBtn.Location = New System.Drawing.Point(664, 80)
        Me.McBtn.Name = "McBtn"
        Me.McBtn.Size = New System.Drawing.Size(112, 23)
        Me.McBtn.TabIndex = 5
        Me.McBtn.Text = "เลือกเครื่อง"
        '
        'ParamGrid
        '
        Me.ParamGrid.AllowNavigation = False
        Me.ParamGrid.AllowSorting = False
        Me.ParamGrid.Anchor = (System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right)
        Me.ParamGrid.DataMember = ""
        Me.ParamGrid.DataSource = Me.ReportDs1.CS_Report_Param
        Me.ParamGrid.Font = New System.Drawing.Font("BrowalliaUPC", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.ParamGrid.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.ParamGrid.Location = New System.Drawing.Point(8, 16)
        Me.ParamGrid.Name = "ParamGrid"
        Me.ParamGrid.ParentRowsVisible = False
        Me.ParamGrid.RowHeadersVisible = False
        Me.ParamGrid.Size = New System.Drawing.Size(648, 192)
        Me.ParamGrid.TabIndex = 3
        Me.ParamGrid.TableStyles.AddRange(New System.Windows.Forms.DataGridTableStyle() {Me.DataGridTableStyle2})
        '
        'DataGridTableStyle2
        '
        Me.DataGridTableStyle2.AllowSorting = False
        Me.DataGridTableStyle2.DataGrid = Me.ParamGrid
        Me.DataGridTableStyle2.GridColumnStyles.AddRange(New System.Windows.Forms.DataGridColumnStyle() {Me.DataGridTextBoxColumn2, Me.DataGridTextBoxColumn3, Me.DataGridTextBoxColumn4})
        Me.DataGridTableStyle2.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGridTableStyle2.MappingName = "CS_Report_Param"
        Me.DataGridTableStyle2.RowHeadersVisible = False
        '
        'DataGridTextBoxColumn2
        '
        Me.DataGridTextBoxColumn2.Format = ""
        Me.DataGridTextBoxColumn2.FormatInfo = Nothing
        Me.DataGridTextBoxColumn2.HeaderText = "ตัวแปร"
        Me.DataGridTextBoxColumn2.MappingName = "Param_name"
        Me.DataGridTextBoxColumn2.ReadOnly = True
        Me.DataGridTextBoxColumn2.Width = 200
        '
        'DataGridTextBoxColumn3
        '
        Me.DataGridTextBoxColumn3.Format = ""
        Me.DataGridTextBoxColumn3.FormatInfo = Nothing
        Me.DataGridTextBoxColumn3.HeaderText = "กรอกค่าที่ต้องการ"
        Me.DataGridTextBoxColumn3.MappingName = "Default"
        Me.DataGridTextBoxColumn3.NullText = ""
        Me.DataGridTextBoxColumn3.Width = 150
        '
        'DataGridTextBoxColumn4
        '
        Me.DataGridTextBoxColumn4.Format = ""
        Me.DataGridTextBoxColumn4.FormatInfo = Nothing
        Me.DataGridTextBoxColumn4.HeaderText = "คำอธิบาย"
        Me.DataGridTextBoxColumn4.MappingName = "Param_desc"
        Me.DataGridTextBoxColumn4.NullText = "-"
        Me.DataGridTextBoxColumn4.ReadOnly = True
        Me.DataGridTextBoxColumn4.Width = 1500
        '
        'Button3
        '
        Me.Button3.Anchor = (System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right)
        Me.Button3.Location = New System.Drawing.Point(712, 16)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(64, 24)
        Me.Button3.TabIndex = 2
        Me.Button3.Text = "ค่าเรี่มต้น"
        '
        'Button2
        '
        Me.Button2.Anchor = (System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right)
        Me.Button2.Location = New System.Drawing.Point(664, 16)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(40, 24)
        Me.Button2.TabIndex = 1
        Me.Button2.Text = "ล้าง"
        '
        'Button1
        '
        Me.Button1.Anchor = (System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right)
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Button1.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Button1.Location = New System.Drawing.Point(664, 112)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(112, 24)
        Me.Button1.TabIndex = 0
        Me.Button1.Text = "แสดงรายงาน"
        '
        'OleConn
        '
        Me.OleConn.ConnectionString = "User ID=sa;Data Source=localhost;Tag with column collation when possible=False;I" & _
            "nitial Catalog=AlviRex;Use Procedure for Prepare=1;Auto Translate=True;Persist " & _
            "Security Info=False;Provider=""SQLOLEDB.1"";Workstation ID=devpc.example;Use Encryption " & _
            "for Data=False;Packet Size=4096"
        '
        'Da1
        '
        Me.Da1.SelectCommand = Me.OleDbSelectCommand1
        Me.Da1.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "CS_Report", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("Report_id", "Report_id"), New System.Data.Common.DataColumnMapping("Report_desc", "Report_desc"), New System.Data.Common.DataColumnMapping("Report_note", "Report_note"), New System.Data.Common.DataColumnMapping("Report_type", "Report_type")})})
        '
        'OleDbSelectCommand1
        '
        Me.OleDbSelectCommand1.CommandText = "SELECT Report_id, Report_desc, Report_note, Report_type FROM CS_Report"
        Me.OleDbSelectCommand1.Connection = Me.OleConn
        '
        'Da2
        '
        Me.Da2.SelectCommand = Me.OleDbSelectCommand2
        Me.Da2.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "CS_Report_Param", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("Report_id", "Report_id"), New System.Data.Common.DataColumnMapping("Param_id", "Param_id"), New System.Data.Common.DataColumnMapping("Param_Name", "Param_Name"), New System.Data.Common.DataColumnMapping("Param_desc", "Param_desc"), New System.Data.Common.DataColumnMapping("Param_no", "Param_no"), New System.Data.Common.DataColumnMapping("Require_Valid", "Require_Valid"), New System.Data.Common.DataColumnMapping("Cal_Pattern", "Cal_Pattern"), New System.Data.Common.DataColumnMapping("Default", "Default")})})
        '
        'OleDbSelectCommand2
        '
        Me.OleDbSelectCommand2.CommandText = "SELECT Report_id, Param_id, Param_Name, Param_desc, Param_no, Require_Valid, Cal_" & _
            "Pattern, [Default] FROM CS_Report_Param"
        Me.OleDbSelectCommand2.Connection = Me.OleConn
        '
        'OleDbConnection1
        '
        Me.OleDbConnection1.ConnectionString = "User ID=sa;Data Source=localhost;Tag with column collation when possible=False;I" & _
            "nitial Catalog=AlviRex;Use Procedure for Prepare=1;Auto Translate=True;Persist " & _
            "Security Info=False;Provider=""SQLOLEDB.1"";Workstation ID=devpc.example;Use Encryption " & _
            "for Data=False;Packet Size=4096"
        '
        'MCPanel
        '
        Me.MCPanel.Anchor = (System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right)
        Me.MCPanel.Controls.Add(Me.Button5)
        Me.MCPanel.Controls.Add(Me.OKBtn)
        Me.MCPanel.Controls.Add(Me.GroupBox3)
        Me.MCPanel.Location = New System.Drawing.Point(832, 232)
        Me.MCPanel.Name = "MCPanel"
        Me.MCPanel.Size = New System.Drawing.Size(176, 448)
        Me.MCPanel.TabIndex = 5
        Me.MCPanel.Visible = False
        '
        'Button5
        '
        Me.Button5.Anchor = (System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right)
        Me.Button5.Location = New System.Drawing.Point(16, 408)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(64, 23)
        Me.Button5.TabIndex = 2
        Me.Button5.Text = "ปิด"
        '
        'OKBtn
        '
        Me.OKBtn.Anchor = (System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right)
        Me.OKBtn.Location = New System.Drawing.Point(96, 408)
        Me.OKBtn.Name = "OKBtn"
        Me.OKBtn.Size = New System.Drawing.Size(64, 23)
        Me.OKBtn.TabIndex = 1
        Me.OKBtn.Text = "OK"
        '
        'GroupBox3
        '
        Me.GroupBox3.Anchor = (System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right)
        Me.GroupBox3.Controls.Add(Me.MCGrid)
        Me.GroupBox3.Location = New System.Drawing.Point(8, 8)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(160, 384)
        Me.GroupBox3.TabIndex = 0
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "รายการเครื่องจักร"
        '
        'MCGrid
        '
        Me.MCGrid.Anchor = (System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left)
        Me.MCGrid.DataMember = ""
        Me.MCGrid.DataSource = Me.Mcds1.CS_MACHINE_CODE
        Me.MCGrid.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.MCGrid.Location = New System.Drawing.Point(16, 24)
        Me.MCGrid.Name = "MCGrid"
        Me.MCGrid.RowHeadersVisible = False
        Me.MCGrid.Size = New System.Drawing.Size(130, 344)
        Me.MCGrid.TabIndex = 0
        Me.MCGrid.TableStyles.AddRange(New System.Windows.Forms.DataGridTableStyle() {Me.DataGridTableStyle3})
        '
        'Mcds1
        '
        Me.Mcds1.DataSetName = "MCDS"
        Me.Mcds1.Locale = New System.Globalization.CultureInfo("en-US")
        '
        'DataGridTableStyle3
        '
        Me.DataGridTableStyle3.DataGrid = Me.MCGrid
        Me.DataGridTableStyle3.GridColumnStyles.AddRange(New System.Windows.Forms.DataGridColumnStyle() {Me.DataGridTextBoxColumn6, Me.DataGridTextBoxColumn7})
        Me.DataGridTableStyle3.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGridTableStyle3.MappingName = "CS_MACHINE_CODE"
        Me.DataGridTableStyle3.RowHeadersVisible = False
        '
        'DataGridTextBoxColumn6
        '
        Me.DataGridTextBoxColumn6.Alignment = System.Windows.Forms.HorizontalAlignment.Center
        Me.DataGridTextBoxColumn6.Format = ""
        Me.DataGridTextBoxColumn6.FormatInfo = Nothing
        Me.DataGridTextBoxColumn6.HeaderText = "เครื่อง"
        Me.DataGridTextBoxColumn6.MappingName = "MC_CODE"
        Me.DataGridTextBoxColumn6.NullText = ""
        Me.DataGridTextBoxColumn6.ReadOnly = True
        Me.DataGridTextBoxColumn6.Width = 75
        '
        'DataGridTextBoxColumn7
        '
        Me.DataGridTextBoxColumn7.Alignment = System.Windows.Forms.HorizontalAlignment.Center
        Me.DataGridTextBoxColumn7.Format = ""
        Me.DataGridTextBoxColumn7.FormatInfo = Nothing
        Me.DataGridTextBoxColumn7.HeaderText = "ใช้"
        Me.DataGridTextBoxColumn7.MappingName = "REPORT_FLAG"
        Me.DataGridTextBoxColumn7.NullText = ""
        Me.DataGridTextBoxColumn7.Width = 50
        '
        'Da3
        '
        Me.Da3.SelectCommand = Me.OleDbSelectCommand3
        Me.Da3.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "CS_MACHINE_CODE", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("MC_CODE", "MC_CODE"), New System.Data.Common.DataColumnMapping("REPORT_FLAG", "REPORT_FLAG")})})
        '
        'OleDbSelectCommand3
        '
        Me.OleDbSelectCommand3.CommandText = "SELECT MC_CODE, REPORT_FLAG FROM CS_MACHINE_CODE"
        Me.OleDbSelectCommand3.Connection = Me.OleConn
        '
        'OleDbConnection2
        '
        Me.OleDbConnection2.ConnectionString = "User ID=sa;Data Source=dbserver1.example;Tag with column collation when possible=False;Ini" & _
            "tial Catalog=AlviRex;Use Procedure for Prepare=1;Auto Translate=True;Persist Se" & _
            "curity Info=False;Provider=""SQLOLEDB.1"";Workstation ID=devpc.example;Use Encryption f" & _
            "or Data=False;Packet Size=4096"
        '
        'Da4
        '
        Me.Da4.SelectCommand = Me.OleDbSelectCommand4
        Me.Da4.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "CS_TMP_MACHINE", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("Machine", "Machine")})})
        '
        'OleDbSelectCommand4
        '
        Me.OleDbSelectCommand4.CommandText = "SELECT Machine FROM CS_TMP_MACHINE"
        Me.OleDbSelectCommand4.Connection = Me.OleConn
        '
        'Da5
        '
        Me.Da5.SelectCommand = Me.OleDbSelectCommand5
        Me.Da5.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "CS_ACDATE", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("BDATE", "BDATE"), New System.Data.Common.DataColumnMapping("EDATE", "EDATE")})})
        '
        'OleDbSelectCommand5
        '
        Me.OleDbSelectCommand5.CommandText = "SELECT BDATE, EDATE FROM CS_ACDATE"
        Me.OleDbSelectCommand5.Connection = Me.OleConn
        '
        'Acdate1
        '
        Me.Acdate1.DataSetName = "ACDATE"
        Me.Acdate1.Locale = New System.Globalization.CultureInfo("en-US")
        '
        'SeqDa
        '
        Me.SeqDa.SelectCommand = Me.OleDbSelectCommand6
        '
        'OleDbSelectCommand6
        '
        Me.OleDbSelectCommand6.CommandText = "[SEQ__CSR038_SEQNO]"
        Me.OleDbSelectCommand6.CommandType = System.Data.CommandType.StoredProcedure
        Me.OleDbSelectCommand6.Connection = Me.OleConn
        Me.OleDbSelectCommand6.Parameters.Add(New System.Data.OleDb.OleDbParameter("@RETURN_VALUE", System.Data.OleDb.OleDbType.[Integer], 4, System.Data.ParameterDirection.ReturnValue, False, CType(0, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        Me.OleDbSelectCommand6.Parameters.Add(New System.Data.OleDb.OleDbParameter("@p_seqNo", System.Data.OleDb.OleDbType.VarChar, 255, System.Data.ParameterDirection.Output, False, CType(0, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        '
        'ClearDa
        '
        Me.ClearDa.SelectCommand = Me.OleDbSelectCommand7
        '
        'OleDbSelectCommand7
        '
        Me.OleDbSelectCommand7.CommandText = "[UP_CSR038_CLEAR]"
        Me.OleDbSelectCommand7.CommandType = System.Data.CommandType.StoredProcedure
        Me.OleDbSelectCommand7.Connection = Me.OleConn
        Me.OleDbSelectCommand7.Parameters.Add(New System.Data.OleDb.OleDbParameter("@RETURN_VALUE", System.Data.OleDb.OleDbType.[Integer], 4, System.Data.ParameterDirection.ReturnValue, False, CType(0, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        Me.OleDbSelectCommand7.Parameters.Add(New System.Data.OleDb.OleDbParameter("@p_seqNo", System.Data.OleDb.OleDbType.VarChar, 255))
        '
        'V2Da
        '
        Me.V2Da.SelectCommand = Me.OleDbSelectCommand8
        '
        'OleDbSelectCommand8
        '
        Me.OleDbSelectCommand8.CommandText = "[UP_CSR038_V2]"
        Me.OleDbSelectCommand8.CommandType = System.Data.CommandType.StoredProcedure
        Me.OleDbSelectCommand8.Connection = Me.OleConn
        Me.OleDbSelectCommand8.Parameters.Add(New System.Data.OleDb.OleDbParameter("@RETURN_VALUE", System.Data.OleDb.OleDbType.[Integer], 4, System.Data.ParameterDirection.ReturnValue, False, CType(0, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        Me.OleDbSelectCommand8.Parameters.Add(New System.Data.OleDb.OleDbParameter("@p_seqNo", System.Data.OleDb.OleDbType.VarChar, 255))
        Me.OleDbSelectCommand8.Parameters.Add(New System.Data.OleDb.OleDbParameter("@p_matNoFrom", System.Data.OleDb.OleDbType.VarChar, 255))
        Me.OleDbSelectCommand8.Parameters.Add(New System.Data.OleDb.OleDbParameter("@p_matNoTo", System.Data.OleDb.OleDbType.VarChar, 255))
        Me.OleDbSelectCommand8.Parameters.Add(New System.Data.OleDb.OleDbParameter("@p_invNo", System.Data.OleDb.OleDbType.VarChar, 255))
        Me.OleDbSelectCommand8.Parameters.Add(New System.Data.OleDb.OleDbParameter("@p_userId", System.Data.OleDb.OleDbType.VarChar, 255))
        '
        'A16Da
        '
        Me.A16Da.SelectCommand = Me.OleDbSelectCommand9
        '
        'OleDbSelectCommand9
        '
        Me.OleDbSelectCommand9.CommandText = "[UP_CSA016]"
        Me.OleDbSelectCommand9.CommandTimeout = 120
        Me.OleDbSelectCommand9.CommandType = System.Data.CommandType.StoredProcedure
        Me.OleDbSelectCommand9.Connection = Me.OleConn
        Me.OleDbSelectCommand9.Parameters.Add(New System.Data.OleDb.OleDbParameter("@RETURN_VALUE", System.Data.OleDb.OleDbType.[Integer], 4, System.Data.ParameterDirection.ReturnValue, False, CType(0, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        Me.OleDbSelectCommand9.Parameters.Add(New System.Data.OleDb.OleDbParameter("@p_BDate", System.Data.OleDb.OleDbType.VarChar, 16))
        Me.OleDbSelectCommand9.Parameters.Add(New System.Data.OleDb.OleDbParameter("@p_EDate", System.Data.OleDb.OleDbType.VarChar, 16))
        Me.OleDbSelectCommand9.Parameters.Add(New System.Data.OleDb.OleDbParameter("@totalRow", System.Data.OleDb.OleDbType.[Integer], 4, System.Data.ParameterDirection.Output, False, CType(0, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        '
        'OleDbConnection3
        '
        Me.OleDbConnection3.ConnectionString = "User ID=sa;Data Source=dbserver2.example;Tag with column collation when possible=False;Initia" & _
            "l Catalog=AlviRex_WELLGROW;Use Procedure for Prepare=1;Auto Translate=True;Pers" & _
            "ist Security Info=False;Provider=""SQLOLEDB.1"";Workstation ID=devpc.example;Use Encry" & _
            "ption for Data=False;Packet Size=4096"
        '
        'FZ_SEQ11Da
        '
        Me.FZ_SEQ11Da.SelectCommand = Me.OleDbSelectCommand10
        '
        'OleDbSelectCommand10
        '
        Me.OleDbSelectCommand10.CommandText = "[SEQ__CSFZR011_SEQNO]"
        Me.OleDbSelectCommand10.CommandType = System.Data.CommandType.StoredProcedure
        Me.OleDbSelectCommand10.Connection = Me.OleConn
        Me.OleDbSelectCommand10.Parameters.Add(New System.Data.OleDb.OleDbParameter("@RETURN_VALUE", System.Data.OleDb.OleDbType.[Integer], 4, System.Data.ParameterDirection.ReturnValue, False, CType(0, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        Me.OleDbSelectCommand10.Parameters.Add(New System.Data.OleDb.OleDbParameter("@p_seqNo", System.Data.OleDb.OleDbType.VarChar, 255, System.Data.ParameterDirection.Output, False, CType(0, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        '
        'OleDbConnection4
        '
        Me.OleDbConnection4.ConnectionString = "User ID=sa;Tag with column collation when possible=False;Data Source=devpc.example;Pas" & _
            "sword=<password>;Initial Catalog=AlviRex_NavaFZ;Use Procedure for Prepare=1;Auto T" & _
            "ranslate=True;Persist Security Info=True;Provider=""SQLOLEDB.1"";Workstation ID=de" & _
            "vpc.example;Use Encryption for Data=False;Packet Size=4096"
        '
        'FZ_SEQ12Da
        '
        Me.FZ_SEQ12Da.SelectCommand = Me.OleDbSelectCommand11
        '
        'OleDbSelectCommand11
        '
        Me.OleDbSelectCommand11.CommandText = "[SEQ__CSFZR012_SEQNO]"
        Me.OleDbSelectCommand11.CommandType = System.Data.CommandType.StoredProcedure
        Me.OleDbSelectCommand11.Connection = Me.OleConn
        Me.OleDbSelectCommand11.Parameters.Add(New System.Data.OleDb.OleDbParameter("@RETURN_VALUE", System.Data.OleDb.OleDbType.[Integer], 4, System.Data.ParameterDirection.ReturnValue, False, CType(0, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        Me.OleDbSelectCommand11.Parameters.Add(New System.Data.OleDb.OleDbParameter("@p_seqNo", System.Data.OleDb.OleDbType.VarChar, 255, System.Data.ParameterDirection.Output, False, CType(0, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        '
        'FZ_CSRFZ11Da
        '
        Me.FZ_CSRFZ11Da.SelectCommand = Me.OleDbSelectCommand12
        '
        'OleDbSelectCommand12
        '
        Me.OleDbSelectCommand12.CommandText = "[UP_CSFZR011]"
        Me.OleDbSelectCommand12.CommandType = System.Data.CommandType.StoredProcedure
        Me.OleDbSelectCommand12.Connection = Me.OleConn
        Me.OleDbSelectCommand12.Parameters.Add(New System.Data.OleDb.OleDbParameter("@RETURN_VALUE", System.Data.OleDb.OleDbType.[Integer], 4, System.Data.ParameterDirection.ReturnValue, False, CType(0, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        Me.OleDbSelectCommand12.Parameters.Add(New System.Data.OleDb.OleDbParameter("@p_seqNo", System.Data.OleDb.OleDbType.VarChar, 255))
        Me.OleDbSelectCommand12.Parameters.Add(New System.Data.OleDb.OleDbParameter("@p_TFSNo", System.Data.OleDb.OleDbType.VarChar, 255))
        Me.OleDbSelectCommand12.Parameters.Add(New System.Data.OleDb.OleDbParameter("@p_TFSType", System.Data.OleDb.OleDbType.VarChar, 255))
        Me.OleDbSelectCommand12.Parameters.Add(New System.Data.OleDb.OleDbParameter("@p_userId", System.Data.OleDb.OleDbType.VarChar, 255))
        '
        'FZ_CSRFZ12Da
        '
        Me.FZ_CSRFZ12Da.SelectCommand = Me.OleDbSelectCommand13
        '
        'OleDbSelectCommand13
        '
        Me.OleDbSelectCommand13.CommandText = "[UP_CSFZR012]"
        Me.OleDbSelectCommand13.CommandType = System.Data.CommandType.StoredProcedure
        Me.OleDbSelectCommand13.Connection = Me.OleConn
        Me.OleDbSelectCommand13.Parameters.Add(New System.Data.OleDb.OleDbParameter("@RETURN_VALUE", System.Data.OleDb.OleDbType.[Integer], 4, System.Data.ParameterDirection.ReturnValue, False, CType(0, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        Me.OleDbSelectCommand13.Parameters.Add(New System.Data.OleDb.OleDbParameter("@p_seqNo", System.Data.OleDb.OleDbType.VarChar, 255))
        Me.OleDbSelectCommand13.Parameters.Add(New System.Data.OleDb.OleDbParameter("@p_TFSNo", System.Data.OleDb.OleDbType.VarChar, 255))
        Me.OleDbSelectCommand13.Parameters.Add(New System.Data.OleDb.OleDbParameter("@p_TFSType", System.Data.OleDb.OleDbType.VarChar, 255))
        Me.OleDbSelectCommand13.Parameters.Add(New System.Data.OleDb.OleDbParameter("@p_userId", System.Data.OleDb.OleDbType.VarChar, 255))
        '
        'MainForm
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(1024, 725)
        Me.Controls.Add(Me.MCPanel)
        Me.Controls.Add(Me.FileGroup)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Menu = Me.MainMenu1
        Me.Name = "MainForm"
        Me.Text = "(BRANCH2) CS.Metal Report Center"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.FileGroup.ResumeLayout(False)
        CType(Me.MenuGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ReportDs1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        CType(Me.ParamGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MCPanel.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        CType(Me.MCGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Mcds1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Acdate1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
