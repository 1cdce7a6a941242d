Partial Class Frm_Maintenance
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.cboAction1B = New System.Windows.Forms.ComboBox
        Me.cboAction1A = New System.Windows.Forms.ComboBox
        Me.cboAction1 = New System.Windows.Forms.ComboBox
        Me.lblWHT_View1 = New System.Windows.Forms.Label
        Me.lblWH_View1B = New System.Windows.Forms.Label
        Me.lblWH_View1A = New System.Windows.Forms.Label
        Me.lblWH_View1 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.nudTime1B = New System.Windows.Forms.NumericUpDown
        Me.nudTime1A = New System.Windows.Forms.NumericUpDown
        Me.nudTime1 = New System.Windows.Forms.NumericUpDown
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.txtBQ1 = New System.Windows.Forms.TextBox
        Me.chkReset1 = New System.Windows.Forms.CheckBox
        Me.cboClockType1 = New System.Windows.Forms.ComboBox
        Me.lblWH_Clock1 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.lblWH_Time1 = New System.Windows.Forms.Label
        Me.lblWH_Time1B = New System.Windows.Forms.Label
        Me.lblWH_Time1A = New System.Windows.Forms.Label
        Me.chkWH1 = New System.Windows.Forms.CheckBox
        Me.GroupBox7 = New System.Windows.Forms.GroupBox
        Me.Panel8 = New System.Windows.Forms.Panel
        Me.lblWH_Time5B = New System.Windows.Forms.Label
        Me.lblWH_Time5A = New System.Windows.Forms.Label
        Me.lblWH_Time5 = New System.Windows.Forms.Label
        Me.Label61 = New System.Windows.Forms.Label
        Me.cboAction5B = New System.Windows.Forms.ComboBox
        Me.cboAction5A = New System.Windows.Forms.ComboBox
        Me.cboAction5 = New System.Windows.Forms.ComboBox
        Me.lblWH_View5B = New System.Windows.Forms.Label
        Me.lblWH_View5A = New System.Windows.Forms.Label
        Me.lblWHT_View5 = New System.Windows.Forms.Label
        Me.lblWH_View5 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label65 = New System.Windows.Forms.Label
        Me.Label66 = New System.Windows.Forms.Label
        Me.Label67 = New System.Windows.Forms.Label
        Me.nudTime5B = New System.Windows.Forms.NumericUpDown
        Me.nudTime5A = New System.Windows.Forms.NumericUpDown
        Me.nudTime5 = New System.Windows.Forms.NumericUpDown
        Me.Label68 = New System.Windows.Forms.Label
        Me.Label60 = New System.Windows.Forms.Label
        Me.Label69 = New System.Windows.Forms.Label
        Me.txtBQ5 = New System.Windows.Forms.TextBox
        Me.chkReset5 = New System.Windows.Forms.CheckBox
        Me.cboClockType5 = New System.Windows.Forms.ComboBox
        Me.Label59 = New System.Windows.Forms.Label
        Me.lblWH_Clock5 = New System.Windows.Forms.Label
        Me.Label56 = New System.Windows.Forms.Label
        Me.Label58 = New System.Windows.Forms.Label
        Me.Label57 = New System.Windows.Forms.Label
        Me.chkWH5 = New System.Windows.Forms.CheckBox
        Me.GroupBox6 = New System.Windows.Forms.GroupBox
        Me.Panel7 = New System.Windows.Forms.Panel
        Me.lblWH_Time4B = New System.Windows.Forms.Label
        Me.lblWH_Time4A = New System.Windows.Forms.Label
        Me.lblWH_Time4 = New System.Windows.Forms.Label
        Me.Label47 = New System.Windows.Forms.Label
        Me.cboAction4B = New System.Windows.Forms.ComboBox
        Me.cboAction4A = New System.Windows.Forms.ComboBox
        Me.cboAction4 = New System.Windows.Forms.ComboBox
        Me.lblWH_View4B = New System.Windows.Forms.Label
        Me.lblWH_View4A = New System.Windows.Forms.Label
        Me.lblWHT_View4 = New System.Windows.Forms.Label
        Me.lblWH_View4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label51 = New System.Windows.Forms.Label
        Me.Label52 = New System.Windows.Forms.Label
        Me.Label53 = New System.Windows.Forms.Label
        Me.nudTime4B = New System.Windows.Forms.NumericUpDown
        Me.nudTime4A = New System.Windows.Forms.NumericUpDown
        Me.nudTime4 = New System.Windows.Forms.NumericUpDown
        Me.Label54 = New System.Windows.Forms.Label
        Me.Label50 = New System.Windows.Forms.Label
        Me.Label55 = New System.Windows.Forms.Label
        Me.txtBQ4 = New System.Windows.Forms.TextBox
        Me.chkReset4 = New System.Windows.Forms.CheckBox
        Me.Label49 = New System.Windows.Forms.Label
        Me.cboClockType4 = New System.Windows.Forms.ComboBox
        Me.lblWH_Clock4 = New System.Windows.Forms.Label
        Me.Label45 = New System.Windows.Forms.Label
        Me.Label48 = New System.Windows.Forms.Label
        Me.Label46 = New System.Windows.Forms.Label
        Me.chkWH4 = New System.Windows.Forms.CheckBox
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.Panel6 = New System.Windows.Forms.Panel
        Me.lblWH_Time3B = New System.Windows.Forms.Label
        Me.lblWH_Time3A = New System.Windows.Forms.Label
        Me.lblWH_Time3 = New System.Windows.Forms.Label
        Me.Label33 = New System.Windows.Forms.Label
        Me.cboAction3B = New System.Windows.Forms.ComboBox
        Me.cboAction3A = New System.Windows.Forms.ComboBox
        Me.cboAction3 = New System.Windows.Forms.ComboBox
        Me.lblWH_View3B = New System.Windows.Forms.Label
        Me.lblWH_View3A = New System.Windows.Forms.Label
        Me.lblWHT_View3 = New System.Windows.Forms.Label
        Me.lblWH_View3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label37 = New System.Windows.Forms.Label
        Me.Label38 = New System.Windows.Forms.Label
        Me.Label39 = New System.Windows.Forms.Label
        Me.nudTime3B = New System.Windows.Forms.NumericUpDown
        Me.nudTime3A = New System.Windows.Forms.NumericUpDown
        Me.nudTime3 = New System.Windows.Forms.NumericUpDown
        Me.Label40 = New System.Windows.Forms.Label
        Me.Label44 = New System.Windows.Forms.Label
        Me.Label41 = New System.Windows.Forms.Label
        Me.txtBQ3 = New System.Windows.Forms.TextBox
        Me.Label43 = New System.Windows.Forms.Label
        Me.chkReset3 = New System.Windows.Forms.CheckBox
        Me.cboClockType3 = New System.Windows.Forms.ComboBox
        Me.lblWH_Clock3 = New System.Windows.Forms.Label
        Me.Label35 = New System.Windows.Forms.Label
        Me.Label42 = New System.Windows.Forms.Label
        Me.Label36 = New System.Windows.Forms.Label
        Me.chkWH3 = New System.Windows.Forms.CheckBox
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.Panel5 = New System.Windows.Forms.Panel
        Me.Label19 = New System.Windows.Forms.Label
        Me.cboAction2B = New System.Windows.Forms.ComboBox
        Me.cboAction2A = New System.Windows.Forms.ComboBox
        Me.cboAction2 = New System.Windows.Forms.ComboBox
        Me.lblWH_View2B = New System.Windows.Forms.Label
        Me.lblWH_View2A = New System.Windows.Forms.Label
        Me.lblWHT_View2 = New System.Windows.Forms.Label
        Me.lblWH_View2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.Label25 = New System.Windows.Forms.Label
        Me.nudTime2B = New System.Windows.Forms.NumericUpDown
        Me.nudTime2A = New System.Windows.Forms.NumericUpDown
        Me.nudTime2 = New System.Windows.Forms.NumericUpDown
        Me.Label26 = New System.Windows.Forms.Label
        Me.Label34 = New System.Windows.Forms.Label
        Me.Label27 = New System.Windows.Forms.Label
        Me.Label32 = New System.Windows.Forms.Label
        Me.txtBQ2 = New System.Windows.Forms.TextBox
        Me.chkReset2 = New System.Windows.Forms.CheckBox
        Me.cboClockType2 = New System.Windows.Forms.ComboBox
        Me.lblWH_Clock2 = New System.Windows.Forms.Label
        Me.Label29 = New System.Windows.Forms.Label
        Me.Label31 = New System.Windows.Forms.Label
        Me.Label30 = New System.Windows.Forms.Label
        Me.lblWH_Time2B = New System.Windows.Forms.Label
        Me.lblWH_Time2A = New System.Windows.Forms.Label
        Me.lblWH_Time2 = New System.Windows.Forms.Label
        Me.chkWH2 = New System.Windows.Forms.CheckBox
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Panel3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.Panel4.SuspendLayout()
        CType(Me.nudTime1B, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudTime1A, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudTime1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox7.SuspendLayout()
        Me.Panel8.SuspendLayout()
        CType(Me.nudTime5B, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudTime5A, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudTime5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox6.SuspendLayout()
        Me.Panel7.SuspendLayout()
        CType(Me.nudTime4B, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudTime4A, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudTime4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox5.SuspendLayout()
        Me.Panel6.SuspendLayout()
        CType(Me.nudTime3B, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudTime3A, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudTime3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox4.SuspendLayout()
        Me.Panel5.SuspendLayout()
        CType(Me.nudTime2B, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudTime2A, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudTime2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel3
        '
        Me.Panel3.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Panel3.Controls.Add(Me.GroupBox2)
        Me.Panel3.Controls.Add(Me.GroupBox7)
        Me.Panel3.Controls.Add(Me.GroupBox6)
        Me.Panel3.Controls.Add(Me.GroupBox5)
        Me.Panel3.Controls.Add(Me.GroupBox4)
        Me.Panel3.Location = New System.Drawing.Point(2, 4)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(782, 820)
        Me.Panel3.TabIndex = 17
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Panel4)
        Me.GroupBox2.Controls.Add(Me.chkWH1)
        Me.GroupBox2.Location = New System.Drawing.Point(4, 4)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(773, 158)
        Me.GroupBox2.TabIndex = 0
        Me.GroupBox2.TabStop = False
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.Label7)
        Me.Panel4.Controls.Add(Me.Label2)
        Me.Panel4.Controls.Add(Me.Label8)
        Me.Panel4.Controls.Add(Me.cboAction1B)
        Me.Panel4.Controls.Add(Me.cboAction1A)
        Me.Panel4.Controls.Add(Me.cboAction1)
        Me.Panel4.Controls.Add(Me.lblWHT_View1)
        Me.Panel4.Controls.Add(Me.lblWH_View1B)
        Me.Panel4.Controls.Add(Me.lblWH_View1A)
        Me.Panel4.Controls.Add(Me.lblWH_View1)
        Me.Panel4.Controls.Add(Me.Label6)
        Me.Panel4.Controls.Add(Me.Label10)
        Me.Panel4.Controls.Add(Me.nudTime1B)
        Me.Panel4.Controls.Add(Me.nudTime1A)
        Me.Panel4.Controls.Add(Me.nudTime1)
        Me.Panel4.Controls.Add(Me.Label11)
        Me.Panel4.Controls.Add(Me.Label18)
        Me.Panel4.Controls.Add(Me.Label17)
        Me.Panel4.Controls.Add(Me.Label12)
        Me.Panel4.Controls.Add(Me.txtBQ1)
        Me.Panel4.Controls.Add(Me.chkReset1)
        Me.Panel4.Controls.Add(Me.cboClockType1)
        Me.Panel4.Controls.Add(Me.lblWH_Clock1)
        Me.Panel4.Controls.Add(Me.Label14)
        Me.Panel4.Controls.Add(Me.Label13)
        Me.Panel4.Controls.Add(Me.Label15)
        Me.Panel4.Controls.Add(Me.lblWH_Time1)
        Me.Panel4.Controls.Add(Me.lblWH_Time1B)
        Me.Panel4.Controls.Add(Me.lblWH_Time1A)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel4.Location = New System.Drawing.Point(3, 17)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(767, 138)
        Me.Panel4.TabIndex = 1
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(487, 74)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(3, 25)
        Me.Label7.TabIndex = 23
        Me.Label7.Text = "Label2"
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(695, 74)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(3, 25)
        Me.Label2.TabIndex = 23
        Me.Label2.Text = "Label2"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Label8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label8.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Black
        Me.Label8.Location = New System.Drawing.Point(682, 56)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(28, 18)
        Me.Label8.TabIndex = 32
        Me.Label8.Text = "0h"
        '
        'cboAction1B
        '
        Me.cboAction1B.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAction1B.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.cboAction1B.FormattingEnabled = True
        Me.cboAction1B.Location = New System.Drawing.Point(433, 99)
        Me.cboAction1B.Name = "cboAction1B"
        Me.cboAction1B.Size = New System.Drawing.Size(110, 22)
        Me.cboAction1B.TabIndex = 29
        '
        'cboAction1A
        '
        Me.cboAction1A.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAction1A.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.cboAction1A.FormattingEnabled = True
        Me.cboAction1A.Location = New System.Drawing.Point(199, 99)
        Me.cboAction1A.Name = "cboAction1A"
        Me.cboAction1A.Size = New System.Drawing.Size(110, 22)
        Me.cboAction1A.TabIndex = 30
        '
        'cboAction1
        '
        Me.cboAction1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAction1.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.cboAction1.FormattingEnabled = True
        Me.cboAction1.Location = New System.Drawing.Point(641, 99)
        Me.cboAction1.Name = "cboAction1"
        Me.cboAction1.Size = New System.Drawing.Size(110, 22)
        Me.cboAction1.TabIndex = 31
        '
        'lblWHT_View1
        '
        Me.lblWHT_View1.AutoSize = True
        Me.lblWHT_View1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblWHT_View1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblWHT_View1.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lblWHT_View1.Location = New System.Drawing.Point(651, 33)
        Me.lblWHT_View1.Name = "lblWHT_View1"
        Me.lblWHT_View1.Size = New System.Drawing.Size(79, 16)
        Me.lblWHT_View1.TabIndex = 27
        Me.lblWHT_View1.Text = "维护时间到"
        Me.lblWHT_View1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblWH_View1B
        '
        Me.lblWH_View1B.AutoSize = True
        Me.lblWH_View1B.BackColor = System.Drawing.Color.Yellow
        Me.lblWH_View1B.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblWH_View1B.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lblWH_View1B.Location = New System.Drawing.Point(452, 33)
        Me.lblWH_View1B.Name = "lblWH_View1B"
        Me.lblWH_View1B.Size = New System.Drawing.Size(72, 16)
        Me.lblWH_View1B.TabIndex = 27
        Me.lblWH_View1B.Text = "预警B时间"
        '
        'lblWH_View1A
        '
        Me.lblWH_View1A.AutoSize = True
        Me.lblWH_View1A.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblWH_View1A.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblWH_View1A.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lblWH_View1A.Location = New System.Drawing.Point(218, 33)
        Me.lblWH_View1A.Name = "lblWH_View1A"
        Me.lblWH_View1A.Size = New System.Drawing.Size(72, 16)
        Me.lblWH_View1A.TabIndex = 28
        Me.lblWH_View1A.Text = "预警A时间"
        '
        'lblWH_View1
        '
        Me.lblWH_View1.AutoSize = True
        Me.lblWH_View1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblWH_View1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblWH_View1.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lblWH_View1.Location = New System.Drawing.Point(7, 33)
        Me.lblWH_View1.Name = "lblWH_View1"
        Me.lblWH_View1.Size = New System.Drawing.Size(93, 16)
        Me.lblWH_View1.TabIndex = 26
        Me.lblWH_View1.Text = "维护倒计时间"
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(249, 74)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(3, 25)
        Me.Label6.TabIndex = 24
        Me.Label6.Text = "Label2"
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(32, 74)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(3, 13)
        Me.Label10.TabIndex = 25
        Me.Label10.Text = "Label10"
        '
        'nudTime1B
        '
        Me.nudTime1B.Location = New System.Drawing.Point(461, 53)
        Me.nudTime1B.Maximum = New Decimal(New Integer() {30000, 0, 0, 0})
        Me.nudTime1B.Name = "nudTime1B"
        Me.nudTime1B.Size = New System.Drawing.Size(55, 21)
        Me.nudTime1B.TabIndex = 20
        Me.nudTime1B.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'nudTime1A
        '
        Me.nudTime1A.Location = New System.Drawing.Point(227, 53)
        Me.nudTime1A.Maximum = New Decimal(New Integer() {30000, 0, 0, 0})
        Me.nudTime1A.Name = "nudTime1A"
        Me.nudTime1A.Size = New System.Drawing.Size(55, 21)
        Me.nudTime1A.TabIndex = 22
        Me.nudTime1A.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'nudTime1
        '
        Me.nudTime1.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.nudTime1.Location = New System.Drawing.Point(7, 53)
        Me.nudTime1.Maximum = New Decimal(New Integer() {30000, 0, 0, 0})
        Me.nudTime1.Name = "nudTime1"
        Me.nudTime1.Size = New System.Drawing.Size(55, 21)
        Me.nudTime1.TabIndex = 21
        Me.nudTime1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.SystemColors.ControlText
        Me.Label11.Location = New System.Drawing.Point(32, 87)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(665, 3)
        Me.Label11.TabIndex = 19
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("宋体", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label18.Location = New System.Drawing.Point(137, 78)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(22, 21)
        Me.Label18.TabIndex = 34
        Me.Label18.Text = ">"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("宋体", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label17.Location = New System.Drawing.Point(385, 78)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(22, 21)
        Me.Label17.TabIndex = 34
        Me.Label17.Text = ">"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("宋体", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label12.Location = New System.Drawing.Point(682, 78)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(22, 21)
        Me.Label12.TabIndex = 34
        Me.Label12.Text = ">"
        '
        'txtBQ1
        '
        Me.txtBQ1.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.txtBQ1.Location = New System.Drawing.Point(252, 4)
        Me.txtBQ1.Name = "txtBQ1"
        Me.txtBQ1.Size = New System.Drawing.Size(265, 23)
        Me.txtBQ1.TabIndex = 18
        '
        'chkReset1
        '
        Me.chkReset1.AutoSize = True
        Me.chkReset1.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.chkReset1.Location = New System.Drawing.Point(556, 6)
        Me.chkReset1.Name = "chkReset1"
        Me.chkReset1.Size = New System.Drawing.Size(110, 18)
        Me.chkReset1.TabIndex = 17
        Me.chkReset1.Text = "重置维护时间"
        Me.chkReset1.UseVisualStyleBackColor = True
        '
        'cboClockType1
        '
        Me.cboClockType1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboClockType1.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.cboClockType1.FormattingEnabled = True
        Me.cboClockType1.Location = New System.Drawing.Point(96, 4)
        Me.cboClockType1.Name = "cboClockType1"
        Me.cboClockType1.Size = New System.Drawing.Size(127, 22)
        Me.cboClockType1.TabIndex = 16
        '
        'lblWH_Clock1
        '
        Me.lblWH_Clock1.AutoSize = True
        Me.lblWH_Clock1.Font = New System.Drawing.Font("宋体", 10.5!)
        Me.lblWH_Clock1.ForeColor = System.Drawing.Color.Black
        Me.lblWH_Clock1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblWH_Clock1.Location = New System.Drawing.Point(6, 8)
        Me.lblWH_Clock1.Name = "lblWH_Clock1"
        Me.lblWH_Clock1.Size = New System.Drawing.Size(63, 14)
        Me.lblWH_Clock1.TabIndex = 5
        Me.lblWH_Clock1.Text = "计时方式"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label14.Location = New System.Drawing.Point(64, 55)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(17, 16)
        Me.Label14.TabIndex = 36
        Me.Label14.Text = "h"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label13.Location = New System.Drawing.Point(284, 55)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(17, 16)
        Me.Label13.TabIndex = 36
        Me.Label13.Text = "h"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label15.Location = New System.Drawing.Point(518, 55)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(17, 16)
        Me.Label15.TabIndex = 36
        Me.Label15.Text = "h"
        '
        'lblWH_Time1
        '
        Me.lblWH_Time1.AutoSize = True
        Me.lblWH_Time1.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lblWH_Time1.Location = New System.Drawing.Point(622, 123)
        Me.lblWH_Time1.Name = "lblWH_Time1"
        Me.lblWH_Time1.Size = New System.Drawing.Size(56, 14)
        Me.lblWH_Time1.TabIndex = 35
        Me.lblWH_Time1.Text = "Label13"
        '
        'lblWH_Time1B
        '
        Me.lblWH_Time1B.AutoSize = True
        Me.lblWH_Time1B.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lblWH_Time1B.Location = New System.Drawing.Point(419, 123)
        Me.lblWH_Time1B.Name = "lblWH_Time1B"
        Me.lblWH_Time1B.Size = New System.Drawing.Size(56, 14)
        Me.lblWH_Time1B.TabIndex = 35
        Me.lblWH_Time1B.Text = "Label13"
        '
        'lblWH_Time1A
        '
        Me.lblWH_Time1A.AutoSize = True
        Me.lblWH_Time1A.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lblWH_Time1A.Location = New System.Drawing.Point(186, 123)
        Me.lblWH_Time1A.Name = "lblWH_Time1A"
        Me.lblWH_Time1A.Size = New System.Drawing.Size(56, 14)
        Me.lblWH_Time1A.TabIndex = 35
        Me.lblWH_Time1A.Text = "Label13"
        '
        'chkWH1
        '
        Me.chkWH1.AutoSize = True
        Me.chkWH1.Checked = True
        Me.chkWH1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkWH1.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.chkWH1.ForeColor = System.Drawing.Color.Blue
        Me.chkWH1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.chkWH1.Location = New System.Drawing.Point(8, 0)
        Me.chkWH1.Name = "chkWH1"
        Me.chkWH1.Size = New System.Drawing.Size(94, 18)
        Me.chkWH1.TabIndex = 0
        Me.chkWH1.Text = "维护1设置"
        Me.chkWH1.UseVisualStyleBackColor = True
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.Panel8)
        Me.GroupBox7.Controls.Add(Me.chkWH5)
        Me.GroupBox7.Location = New System.Drawing.Point(4, 660)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(773, 158)
        Me.GroupBox7.TabIndex = 0
        Me.GroupBox7.TabStop = False
        '
        'Panel8
        '
        Me.Panel8.Controls.Add(Me.lblWH_Time5B)
        Me.Panel8.Controls.Add(Me.lblWH_Time5A)
        Me.Panel8.Controls.Add(Me.lblWH_Time5)
        Me.Panel8.Controls.Add(Me.Label61)
        Me.Panel8.Controls.Add(Me.cboAction5B)
        Me.Panel8.Controls.Add(Me.cboAction5A)
        Me.Panel8.Controls.Add(Me.cboAction5)
        Me.Panel8.Controls.Add(Me.lblWH_View5B)
        Me.Panel8.Controls.Add(Me.lblWH_View5A)
        Me.Panel8.Controls.Add(Me.lblWHT_View5)
        Me.Panel8.Controls.Add(Me.lblWH_View5)
        Me.Panel8.Controls.Add(Me.Label9)
        Me.Panel8.Controls.Add(Me.Label65)
        Me.Panel8.Controls.Add(Me.Label66)
        Me.Panel8.Controls.Add(Me.Label67)
        Me.Panel8.Controls.Add(Me.nudTime5B)
        Me.Panel8.Controls.Add(Me.nudTime5A)
        Me.Panel8.Controls.Add(Me.nudTime5)
        Me.Panel8.Controls.Add(Me.Label68)
        Me.Panel8.Controls.Add(Me.Label60)
        Me.Panel8.Controls.Add(Me.Label69)
        Me.Panel8.Controls.Add(Me.txtBQ5)
        Me.Panel8.Controls.Add(Me.chkReset5)
        Me.Panel8.Controls.Add(Me.cboClockType5)
        Me.Panel8.Controls.Add(Me.Label59)
        Me.Panel8.Controls.Add(Me.lblWH_Clock5)
        Me.Panel8.Controls.Add(Me.Label56)
        Me.Panel8.Controls.Add(Me.Label58)
        Me.Panel8.Controls.Add(Me.Label57)
        Me.Panel8.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel8.Location = New System.Drawing.Point(3, 17)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(767, 138)
        Me.Panel8.TabIndex = 1
        '
        'lblWH_Time5B
        '
        Me.lblWH_Time5B.AutoSize = True
        Me.lblWH_Time5B.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lblWH_Time5B.Location = New System.Drawing.Point(419, 123)
        Me.lblWH_Time5B.Name = "lblWH_Time5B"
        Me.lblWH_Time5B.Size = New System.Drawing.Size(56, 14)
        Me.lblWH_Time5B.TabIndex = 35
        Me.lblWH_Time5B.Text = "Label13"
        '
        'lblWH_Time5A
        '
        Me.lblWH_Time5A.AutoSize = True
        Me.lblWH_Time5A.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lblWH_Time5A.Location = New System.Drawing.Point(186, 123)
        Me.lblWH_Time5A.Name = "lblWH_Time5A"
        Me.lblWH_Time5A.Size = New System.Drawing.Size(56, 14)
        Me.lblWH_Time5A.TabIndex = 35
        Me.lblWH_Time5A.Text = "Label13"
        '
        'lblWH_Time5
        '
        Me.lblWH_Time5.AutoSize = True
        Me.lblWH_Time5.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lblWH_Time5.Location = New System.Drawing.Point(622, 123)
        Me.lblWH_Time5.Name = "lblWH_Time5"
        Me.lblWH_Time5.Size = New System.Drawing.Size(56, 14)
        Me.lblWH_Time5.TabIndex = 35
        Me.lblWH_Time5.Text = "Label13"
        '
        'Label61
        '
        Me.Label61.AutoSize = True
        Me.Label61.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Label61.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label61.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label61.Location = New System.Drawing.Point(682, 55)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(28, 18)
        Me.Label61.TabIndex = 32
        Me.Label61.Text = "0h"
        '
        'cboAction5B
        '
        Me.cboAction5B.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAction5B.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.cboAction5B.FormattingEnabled = True
        Me.cboAction5B.Location = New System.Drawing.Point(433, 98)
        Me.cboAction5B.Name = "cboAction5B"
        Me.cboAction5B.Size = New System.Drawing.Size(110, 22)
        Me.cboAction5B.TabIndex = 29
        '
        'cboAction5A
        '
        Me.cboAction5A.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAction5A.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.cboAction5A.FormattingEnabled = True
        Me.cboAction5A.Location = New System.Drawing.Point(199, 98)
        Me.cboAction5A.Name = "cboAction5A"
        Me.cboAction5A.Size = New System.Drawing.Size(110, 22)
        Me.cboAction5A.TabIndex = 30
        '
        'cboAction5
        '
        Me.cboAction5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAction5.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.cboAction5.FormattingEnabled = True
        Me.cboAction5.Location = New System.Drawing.Point(641, 98)
        Me.cboAction5.Name = "cboAction5"
        Me.cboAction5.Size = New System.Drawing.Size(110, 22)
        Me.cboAction5.TabIndex = 31
        '
        'lblWH_View5B
        '
        Me.lblWH_View5B.AutoSize = True
        Me.lblWH_View5B.BackColor = System.Drawing.Color.Yellow
        Me.lblWH_View5B.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblWH_View5B.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lblWH_View5B.Location = New System.Drawing.Point(452, 33)
        Me.lblWH_View5B.Name = "lblWH_View5B"
        Me.lblWH_View5B.Size = New System.Drawing.Size(72, 16)
        Me.lblWH_View5B.TabIndex = 27
        Me.lblWH_View5B.Text = "预警B时间"
        '
        'lblWH_View5A
        '
        Me.lblWH_View5A.AutoSize = True
        Me.lblWH_View5A.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblWH_View5A.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblWH_View5A.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lblWH_View5A.Location = New System.Drawing.Point(218, 33)
        Me.lblWH_View5A.Name = "lblWH_View5A"
        Me.lblWH_View5A.Size = New System.Drawing.Size(72, 16)
        Me.lblWH_View5A.TabIndex = 28
        Me.lblWH_View5A.Text = "预警A时间"
        '
        'lblWHT_View5
        '
        Me.lblWHT_View5.AutoSize = True
        Me.lblWHT_View5.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblWHT_View5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblWHT_View5.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lblWHT_View5.Location = New System.Drawing.Point(651, 33)
        Me.lblWHT_View5.Name = "lblWHT_View5"
        Me.lblWHT_View5.Size = New System.Drawing.Size(79, 16)
        Me.lblWHT_View5.TabIndex = 27
        Me.lblWHT_View5.Text = "维护时间到"
        Me.lblWHT_View5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblWH_View5
        '
        Me.lblWH_View5.AutoSize = True
        Me.lblWH_View5.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblWH_View5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblWH_View5.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lblWH_View5.Location = New System.Drawing.Point(3, 33)
        Me.lblWH_View5.Name = "lblWH_View5"
        Me.lblWH_View5.Size = New System.Drawing.Size(65, 16)
        Me.lblWH_View5.TabIndex = 26
        Me.lblWH_View5.Text = "维护时间"
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(695, 73)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(3, 25)
        Me.Label9.TabIndex = 23
        Me.Label9.Text = "Label2"
        '
        'Label65
        '
        Me.Label65.BackColor = System.Drawing.SystemColors.ControlText
        Me.Label65.Location = New System.Drawing.Point(487, 73)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(3, 25)
        Me.Label65.TabIndex = 23
        Me.Label65.Text = "Label2"
        '
        'Label66
        '
        Me.Label66.BackColor = System.Drawing.SystemColors.ControlText
        Me.Label66.Location = New System.Drawing.Point(249, 73)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(3, 25)
        Me.Label66.TabIndex = 24
        Me.Label66.Text = "Label2"
        '
        'Label67
        '
        Me.Label67.BackColor = System.Drawing.SystemColors.ControlText
        Me.Label67.Location = New System.Drawing.Point(32, 73)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(3, 13)
        Me.Label67.TabIndex = 25
        Me.Label67.Text = "Label10"
        '
        'nudTime5B
        '
        Me.nudTime5B.Location = New System.Drawing.Point(461, 52)
        Me.nudTime5B.Maximum = New Decimal(New Integer() {30000, 0, 0, 0})
        Me.nudTime5B.Name = "nudTime5B"
        Me.nudTime5B.Size = New System.Drawing.Size(55, 21)
        Me.nudTime5B.TabIndex = 20
        Me.nudTime5B.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'nudTime5A
        '
        Me.nudTime5A.Location = New System.Drawing.Point(227, 52)
        Me.nudTime5A.Maximum = New Decimal(New Integer() {30000, 0, 0, 0})
        Me.nudTime5A.Name = "nudTime5A"
        Me.nudTime5A.Size = New System.Drawing.Size(55, 21)
        Me.nudTime5A.TabIndex = 22
        Me.nudTime5A.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'nudTime5
        '
        Me.nudTime5.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.nudTime5.Location = New System.Drawing.Point(7, 52)
        Me.nudTime5.Maximum = New Decimal(New Integer() {30000, 0, 0, 0})
        Me.nudTime5.Name = "nudTime5"
        Me.nudTime5.Size = New System.Drawing.Size(55, 21)
        Me.nudTime5.TabIndex = 21
        Me.nudTime5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label68
        '
        Me.Label68.BackColor = System.Drawing.SystemColors.ControlText
        Me.Label68.Location = New System.Drawing.Point(32, 85)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(665, 3)
        Me.Label68.TabIndex = 19
        '
        'Label60
        '
        Me.Label60.AutoSize = True
        Me.Label60.Font = New System.Drawing.Font("宋体", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label60.Location = New System.Drawing.Point(137, 76)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(22, 21)
        Me.Label60.TabIndex = 34
        Me.Label60.Text = ">"
        '
        'Label69
        '
        Me.Label69.AutoSize = True
        Me.Label69.Font = New System.Drawing.Font("宋体", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label69.Location = New System.Drawing.Point(682, 76)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(22, 21)
        Me.Label69.TabIndex = 34
        Me.Label69.Text = ">"
        '
        'txtBQ5
        '
        Me.txtBQ5.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.txtBQ5.Location = New System.Drawing.Point(252, 3)
        Me.txtBQ5.Name = "txtBQ5"
        Me.txtBQ5.Size = New System.Drawing.Size(265, 23)
        Me.txtBQ5.TabIndex = 18
        '
        'chkReset5
        '
        Me.chkReset5.AutoSize = True
        Me.chkReset5.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.chkReset5.Location = New System.Drawing.Point(556, 5)
        Me.chkReset5.Name = "chkReset5"
        Me.chkReset5.Size = New System.Drawing.Size(110, 18)
        Me.chkReset5.TabIndex = 17
        Me.chkReset5.Text = "重置维护时间"
        Me.chkReset5.UseVisualStyleBackColor = True
        '
        'cboClockType5
        '
        Me.cboClockType5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboClockType5.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.cboClockType5.FormattingEnabled = True
        Me.cboClockType5.Location = New System.Drawing.Point(96, 3)
        Me.cboClockType5.Name = "cboClockType5"
        Me.cboClockType5.Size = New System.Drawing.Size(127, 22)
        Me.cboClockType5.TabIndex = 16
        '
        'Label59
        '
        Me.Label59.AutoSize = True
        Me.Label59.Font = New System.Drawing.Font("宋体", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label59.Location = New System.Drawing.Point(385, 76)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(22, 21)
        Me.Label59.TabIndex = 34
        Me.Label59.Text = ">"
        '
        'lblWH_Clock5
        '
        Me.lblWH_Clock5.AutoSize = True
        Me.lblWH_Clock5.Font = New System.Drawing.Font("宋体", 10.5!)
        Me.lblWH_Clock5.ForeColor = System.Drawing.Color.Black
        Me.lblWH_Clock5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblWH_Clock5.Location = New System.Drawing.Point(6, 7)
        Me.lblWH_Clock5.Name = "lblWH_Clock5"
        Me.lblWH_Clock5.Size = New System.Drawing.Size(63, 14)
        Me.lblWH_Clock5.TabIndex = 5
        Me.lblWH_Clock5.Text = "计时方式"
        '
        'Label56
        '
        Me.Label56.AutoSize = True
        Me.Label56.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label56.Location = New System.Drawing.Point(518, 54)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(17, 16)
        Me.Label56.TabIndex = 36
        Me.Label56.Text = "h"
        '
        'Label58
        '
        Me.Label58.AutoSize = True
        Me.Label58.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label58.Location = New System.Drawing.Point(64, 54)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(17, 16)
        Me.Label58.TabIndex = 36
        Me.Label58.Text = "h"
        '
        'Label57
        '
        Me.Label57.AutoSize = True
        Me.Label57.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label57.Location = New System.Drawing.Point(284, 54)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(17, 16)
        Me.Label57.TabIndex = 36
        Me.Label57.Text = "h"
        '
        'chkWH5
        '
        Me.chkWH5.AutoSize = True
        Me.chkWH5.Checked = True
        Me.chkWH5.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkWH5.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.chkWH5.ForeColor = System.Drawing.Color.Blue
        Me.chkWH5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.chkWH5.Location = New System.Drawing.Point(8, 0)
        Me.chkWH5.Name = "chkWH5"
        Me.chkWH5.Size = New System.Drawing.Size(94, 18)
        Me.chkWH5.TabIndex = 0
        Me.chkWH5.Text = "维护5设置"
        Me.chkWH5.UseVisualStyleBackColor = True
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.Panel7)
        Me.GroupBox6.Controls.Add(Me.chkWH4)
        Me.GroupBox6.Location = New System.Drawing.Point(4, 496)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(773, 158)
        Me.GroupBox6.TabIndex = 0
        Me.GroupBox6.TabStop = False
        '
        'Panel7
        '
        Me.Panel7.Controls.Add(Me.lblWH_Time4B)
        Me.Panel7.Controls.Add(Me.lblWH_Time4A)
        Me.Panel7.Controls.Add(Me.lblWH_Time4)
        Me.Panel7.Controls.Add(Me.Label47)
        Me.Panel7.Controls.Add(Me.cboAction4B)
        Me.Panel7.Controls.Add(Me.cboAction4A)
        Me.Panel7.Controls.Add(Me.cboAction4)
        Me.Panel7.Controls.Add(Me.lblWH_View4B)
        Me.Panel7.Controls.Add(Me.lblWH_View4A)
        Me.Panel7.Controls.Add(Me.lblWHT_View4)
        Me.Panel7.Controls.Add(Me.lblWH_View4)
        Me.Panel7.Controls.Add(Me.Label5)
        Me.Panel7.Controls.Add(Me.Label51)
        Me.Panel7.Controls.Add(Me.Label52)
        Me.Panel7.Controls.Add(Me.Label53)
        Me.Panel7.Controls.Add(Me.nudTime4B)
        Me.Panel7.Controls.Add(Me.nudTime4A)
        Me.Panel7.Controls.Add(Me.nudTime4)
        Me.Panel7.Controls.Add(Me.Label54)
        Me.Panel7.Controls.Add(Me.Label50)
        Me.Panel7.Controls.Add(Me.Label55)
        Me.Panel7.Controls.Add(Me.txtBQ4)
        Me.Panel7.Controls.Add(Me.chkReset4)
        Me.Panel7.Controls.Add(Me.Label49)
        Me.Panel7.Controls.Add(Me.cboClockType4)
        Me.Panel7.Controls.Add(Me.lblWH_Clock4)
        Me.Panel7.Controls.Add(Me.Label45)
        Me.Panel7.Controls.Add(Me.Label48)
        Me.Panel7.Controls.Add(Me.Label46)
        Me.Panel7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel7.Location = New System.Drawing.Point(3, 17)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(767, 138)
        Me.Panel7.TabIndex = 1
        '
        'lblWH_Time4B
        '
        Me.lblWH_Time4B.AutoSize = True
        Me.lblWH_Time4B.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lblWH_Time4B.Location = New System.Drawing.Point(419, 123)
        Me.lblWH_Time4B.Name = "lblWH_Time4B"
        Me.lblWH_Time4B.Size = New System.Drawing.Size(56, 14)
        Me.lblWH_Time4B.TabIndex = 35
        Me.lblWH_Time4B.Text = "Label13"
        '
        'lblWH_Time4A
        '
        Me.lblWH_Time4A.AutoSize = True
        Me.lblWH_Time4A.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lblWH_Time4A.Location = New System.Drawing.Point(186, 123)
        Me.lblWH_Time4A.Name = "lblWH_Time4A"
        Me.lblWH_Time4A.Size = New System.Drawing.Size(56, 14)
        Me.lblWH_Time4A.TabIndex = 35
        Me.lblWH_Time4A.Text = "Label13"
        '
        'lblWH_Time4
        '
        Me.lblWH_Time4.AutoSize = True
        Me.lblWH_Time4.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lblWH_Time4.Location = New System.Drawing.Point(622, 123)
        Me.lblWH_Time4.Name = "lblWH_Time4"
        Me.lblWH_Time4.Size = New System.Drawing.Size(56, 14)
        Me.lblWH_Time4.TabIndex = 35
        Me.lblWH_Time4.Text = "Label13"
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Label47.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label47.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label47.Location = New System.Drawing.Point(682, 56)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(28, 18)
        Me.Label47.TabIndex = 32
        Me.Label47.Text = "0h"
        '
        'cboAction4B
        '
        Me.cboAction4B.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAction4B.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.cboAction4B.FormattingEnabled = True
        Me.cboAction4B.Location = New System.Drawing.Point(433, 98)
        Me.cboAction4B.Name = "cboAction4B"
        Me.cboAction4B.Size = New System.Drawing.Size(110, 22)
        Me.cboAction4B.TabIndex = 29
        '
        'cboAction4A
        '
        Me.cboAction4A.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAction4A.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.cboAction4A.FormattingEnabled = True
        Me.cboAction4A.Location = New System.Drawing.Point(199, 98)
        Me.cboAction4A.Name = "cboAction4A"
        Me.cboAction4A.Size = New System.Drawing.Size(110, 22)
        Me.cboAction4A.TabIndex = 30
        '
        'cboAction4
        '
        Me.cboAction4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAction4.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.cboAction4.FormattingEnabled = True
        Me.cboAction4.Location = New System.Drawing.Point(641, 98)
        Me.cboAction4.Name = "cboAction4"
        Me.cboAction4.Size = New System.Drawing.Size(110, 22)
        Me.cboAction4.TabIndex = 31
        '
        'lblWH_View4B
        '
        Me.lblWH_View4B.AutoSize = True
        Me.lblWH_View4B.BackColor = System.Drawing.Color.Yellow
        Me.lblWH_View4B.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblWH_View4B.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lblWH_View4B.Location = New System.Drawing.Point(452, 34)
        Me.lblWH_View4B.Name = "lblWH_View4B"
        Me.lblWH_View4B.Size = New System.Drawing.Size(72, 16)
        Me.lblWH_View4B.TabIndex = 27
        Me.lblWH_View4B.Text = "预警B时间"
        '
        'lblWH_View4A
        '
        Me.lblWH_View4A.AutoSize = True
        Me.lblWH_View4A.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblWH_View4A.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblWH_View4A.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lblWH_View4A.Location = New System.Drawing.Point(218, 34)
        Me.lblWH_View4A.Name = "lblWH_View4A"
        Me.lblWH_View4A.Size = New System.Drawing.Size(72, 16)
        Me.lblWH_View4A.TabIndex = 28
        Me.lblWH_View4A.Text = "预警A时间"
        '
        'lblWHT_View4
        '
        Me.lblWHT_View4.AutoSize = True
        Me.lblWHT_View4.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblWHT_View4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblWHT_View4.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lblWHT_View4.Location = New System.Drawing.Point(651, 34)
        Me.lblWHT_View4.Name = "lblWHT_View4"
        Me.lblWHT_View4.Size = New System.Drawing.Size(79, 16)
        Me.lblWHT_View4.TabIndex = 27
        Me.lblWHT_View4.Text = "维护时间到"
        Me.lblWHT_View4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblWH_View4
        '
        Me.lblWH_View4.AutoSize = True
        Me.lblWH_View4.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblWH_View4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblWH_View4.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lblWH_View4.Location = New System.Drawing.Point(3, 34)
        Me.lblWH_View4.Name = "lblWH_View4"
        Me.lblWH_View4.Size = New System.Drawing.Size(65, 16)
        Me.lblWH_View4.TabIndex = 26
        Me.lblWH_View4.Text = "维护时间"
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(695, 74)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(3, 25)
        Me.Label5.TabIndex = 23
        Me.Label5.Text = "Label2"
        '
        'Label51
        '
        Me.Label51.BackColor = System.Drawing.SystemColors.ControlText
        Me.Label51.Location = New System.Drawing.Point(487, 74)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(3, 25)
        Me.Label51.TabIndex = 23
        Me.Label51.Text = "Label2"
        '
        'Label52
        '
        Me.Label52.BackColor = System.Drawing.SystemColors.ControlText
        Me.Label52.Location = New System.Drawing.Point(249, 74)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(3, 25)
        Me.Label52.TabIndex = 24
        Me.Label52.Text = "Label2"
        '
        'Label53
        '
        Me.Label53.BackColor = System.Drawing.SystemColors.ControlText
        Me.Label53.Location = New System.Drawing.Point(32, 74)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(3, 13)
        Me.Label53.TabIndex = 25
        Me.Label53.Text = "Label10"
        '
        'nudTime4B
        '
        Me.nudTime4B.Location = New System.Drawing.Point(461, 53)
        Me.nudTime4B.Maximum = New Decimal(New Integer() {30000, 0, 0, 0})
        Me.nudTime4B.Name = "nudTime4B"
        Me.nudTime4B.Size = New System.Drawing.Size(55, 21)
        Me.nudTime4B.TabIndex = 20
        Me.nudTime4B.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'nudTime4A
        '
        Me.nudTime4A.Location = New System.Drawing.Point(227, 53)
        Me.nudTime4A.Maximum = New Decimal(New Integer() {30000, 0, 0, 0})
        Me.nudTime4A.Name = "nudTime4A"
        Me.nudTime4A.Size = New System.Drawing.Size(55, 21)
        Me.nudTime4A.TabIndex = 22
        Me.nudTime4A.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'nudTime4
        '
        Me.nudTime4.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.nudTime4.Location = New System.Drawing.Point(7, 53)
        Me.nudTime4.Maximum = New Decimal(New Integer() {30000, 0, 0, 0})
        Me.nudTime4.Name = "nudTime4"
        Me.nudTime4.Size = New System.Drawing.Size(55, 21)
        Me.nudTime4.TabIndex = 21
        Me.nudTime4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label54
        '
        Me.Label54.BackColor = System.Drawing.SystemColors.ControlText
        Me.Label54.Location = New System.Drawing.Point(32, 85)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(665, 3)
        Me.Label54.TabIndex = 19
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.Font = New System.Drawing.Font("宋体", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label50.Location = New System.Drawing.Point(137, 76)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(22, 21)
        Me.Label50.TabIndex = 34
        Me.Label50.Text = ">"
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.Font = New System.Drawing.Font("宋体", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label55.Location = New System.Drawing.Point(682, 76)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(22, 21)
        Me.Label55.TabIndex = 34
        Me.Label55.Text = ">"
        '
        'txtBQ4
        '
        Me.txtBQ4.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.txtBQ4.Location = New System.Drawing.Point(252, 3)
        Me.txtBQ4.Name = "txtBQ4"
        Me.txtBQ4.Size = New System.Drawing.Size(265, 23)
        Me.txtBQ4.TabIndex = 18
        '
        'chkReset4
        '
        Me.chkReset4.AutoSize = True
        Me.chkReset4.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.chkReset4.Location = New System.Drawing.Point(556, 5)
        Me.chkReset4.Name = "chkReset4"
        Me.chkReset4.Size = New System.Drawing.Size(110, 18)
        Me.chkReset4.TabIndex = 17
        Me.chkReset4.Text = "重置维护时间"
        Me.chkReset4.UseVisualStyleBackColor = True
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.Font = New System.Drawing.Font("宋体", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label49.Location = New System.Drawing.Point(385, 76)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(22, 21)
        Me.Label49.TabIndex = 34
        Me.Label49.Text = ">"
        '
        'cboClockType4
        '
        Me.cboClockType4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboClockType4.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.cboClockType4.FormattingEnabled = True
        Me.cboClockType4.Location = New System.Drawing.Point(96, 3)
        Me.cboClockType4.Name = "cboClockType4"
        Me.cboClockType4.Size = New System.Drawing.Size(127, 22)
        Me.cboClockType4.TabIndex = 16
        '
        'lblWH_Clock4
        '
        Me.lblWH_Clock4.AutoSize = True
        Me.lblWH_Clock4.Font = New System.Drawing.Font("宋体", 10.5!)
        Me.lblWH_Clock4.ForeColor = System.Drawing.Color.Black
        Me.lblWH_Clock4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblWH_Clock4.Location = New System.Drawing.Point(6, 7)
        Me.lblWH_Clock4.Name = "lblWH_Clock4"
        Me.lblWH_Clock4.Size = New System.Drawing.Size(63, 14)
        Me.lblWH_Clock4.TabIndex = 5
        Me.lblWH_Clock4.Text = "计时方式"
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label45.Location = New System.Drawing.Point(64, 55)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(17, 16)
        Me.Label45.TabIndex = 36
        Me.Label45.Text = "h"
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label48.Location = New System.Drawing.Point(284, 55)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(17, 16)
        Me.Label48.TabIndex = 36
        Me.Label48.Text = "h"
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label46.Location = New System.Drawing.Point(518, 55)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(17, 16)
        Me.Label46.TabIndex = 36
        Me.Label46.Text = "h"
        '
        'chkWH4
        '
        Me.chkWH4.AutoSize = True
        Me.chkWH4.Checked = True
        Me.chkWH4.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkWH4.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.chkWH4.ForeColor = System.Drawing.Color.Blue
        Me.chkWH4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.chkWH4.Location = New System.Drawing.Point(8, 0)
        Me.chkWH4.Name = "chkWH4"
        Me.chkWH4.Size = New System.Drawing.Size(94, 18)
        Me.chkWH4.TabIndex = 0
        Me.chkWH4.Text = "维护4设置"
        Me.chkWH4.UseVisualStyleBackColor = True
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.Panel6)
        Me.GroupBox5.Controls.Add(Me.chkWH3)
        Me.GroupBox5.Location = New System.Drawing.Point(4, 332)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(773, 158)
        Me.GroupBox5.TabIndex = 0
        Me.GroupBox5.TabStop = False
        '
        'Panel6
        '
        Me.Panel6.Controls.Add(Me.lblWH_Time3B)
        Me.Panel6.Controls.Add(Me.lblWH_Time3A)
        Me.Panel6.Controls.Add(Me.lblWH_Time3)
        Me.Panel6.Controls.Add(Me.Label33)
        Me.Panel6.Controls.Add(Me.cboAction3B)
        Me.Panel6.Controls.Add(Me.cboAction3A)
        Me.Panel6.Controls.Add(Me.cboAction3)
        Me.Panel6.Controls.Add(Me.lblWH_View3B)
        Me.Panel6.Controls.Add(Me.lblWH_View3A)
        Me.Panel6.Controls.Add(Me.lblWHT_View3)
        Me.Panel6.Controls.Add(Me.lblWH_View3)
        Me.Panel6.Controls.Add(Me.Label4)
        Me.Panel6.Controls.Add(Me.Label37)
        Me.Panel6.Controls.Add(Me.Label38)
        Me.Panel6.Controls.Add(Me.Label39)
        Me.Panel6.Controls.Add(Me.nudTime3B)
        Me.Panel6.Controls.Add(Me.nudTime3A)
        Me.Panel6.Controls.Add(Me.nudTime3)
        Me.Panel6.Controls.Add(Me.Label40)
        Me.Panel6.Controls.Add(Me.Label44)
        Me.Panel6.Controls.Add(Me.Label41)
        Me.Panel6.Controls.Add(Me.txtBQ3)
        Me.Panel6.Controls.Add(Me.Label43)
        Me.Panel6.Controls.Add(Me.chkReset3)
        Me.Panel6.Controls.Add(Me.cboClockType3)
        Me.Panel6.Controls.Add(Me.lblWH_Clock3)
        Me.Panel6.Controls.Add(Me.Label35)
        Me.Panel6.Controls.Add(Me.Label42)
        Me.Panel6.Controls.Add(Me.Label36)
        Me.Panel6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel6.Location = New System.Drawing.Point(3, 17)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(767, 138)
        Me.Panel6.TabIndex = 1
        '
        'lblWH_Time3B
        '
        Me.lblWH_Time3B.AutoSize = True
        Me.lblWH_Time3B.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lblWH_Time3B.Location = New System.Drawing.Point(419, 123)
        Me.lblWH_Time3B.Name = "lblWH_Time3B"
        Me.lblWH_Time3B.Size = New System.Drawing.Size(56, 14)
        Me.lblWH_Time3B.TabIndex = 35
        Me.lblWH_Time3B.Text = "Label13"
        '
        'lblWH_Time3A
        '
        Me.lblWH_Time3A.AutoSize = True
        Me.lblWH_Time3A.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lblWH_Time3A.Location = New System.Drawing.Point(186, 123)
        Me.lblWH_Time3A.Name = "lblWH_Time3A"
        Me.lblWH_Time3A.Size = New System.Drawing.Size(56, 14)
        Me.lblWH_Time3A.TabIndex = 35
        Me.lblWH_Time3A.Text = "Label13"
        '
        'lblWH_Time3
        '
        Me.lblWH_Time3.AutoSize = True
        Me.lblWH_Time3.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lblWH_Time3.Location = New System.Drawing.Point(622, 123)
        Me.lblWH_Time3.Name = "lblWH_Time3"
        Me.lblWH_Time3.Size = New System.Drawing.Size(56, 14)
        Me.lblWH_Time3.TabIndex = 35
        Me.lblWH_Time3.Text = "Label13"
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Label33.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label33.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label33.Location = New System.Drawing.Point(682, 56)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(28, 18)
        Me.Label33.TabIndex = 32
        Me.Label33.Text = "0h"
        '
        'cboAction3B
        '
        Me.cboAction3B.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAction3B.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.cboAction3B.FormattingEnabled = True
        Me.cboAction3B.Location = New System.Drawing.Point(439, 99)
        Me.cboAction3B.Name = "cboAction3B"
        Me.cboAction3B.Size = New System.Drawing.Size(110, 22)
        Me.cboAction3B.TabIndex = 29
        '
        'cboAction3A
        '
        Me.cboAction3A.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAction3A.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.cboAction3A.FormattingEnabled = True
        Me.cboAction3A.Location = New System.Drawing.Point(199, 99)
        Me.cboAction3A.Name = "cboAction3A"
        Me.cboAction3A.Size = New System.Drawing.Size(110, 22)
        Me.cboAction3A.TabIndex = 30
        '
        'cboAction3
        '
        Me.cboAction3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAction3.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.cboAction3.FormattingEnabled = True
        Me.cboAction3.Location = New System.Drawing.Point(645, 99)
        Me.cboAction3.Name = "cboAction3"
        Me.cboAction3.Size = New System.Drawing.Size(110, 22)
        Me.cboAction3.TabIndex = 31
        '
        'lblWH_View3B
        '
        Me.lblWH_View3B.AutoSize = True
        Me.lblWH_View3B.BackColor = System.Drawing.Color.Yellow
        Me.lblWH_View3B.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblWH_View3B.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lblWH_View3B.Location = New System.Drawing.Point(458, 34)
        Me.lblWH_View3B.Name = "lblWH_View3B"
        Me.lblWH_View3B.Size = New System.Drawing.Size(72, 16)
        Me.lblWH_View3B.TabIndex = 27
        Me.lblWH_View3B.Text = "预警B时间"
        '
        'lblWH_View3A
        '
        Me.lblWH_View3A.AutoSize = True
        Me.lblWH_View3A.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblWH_View3A.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblWH_View3A.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lblWH_View3A.Location = New System.Drawing.Point(218, 34)
        Me.lblWH_View3A.Name = "lblWH_View3A"
        Me.lblWH_View3A.Size = New System.Drawing.Size(72, 16)
        Me.lblWH_View3A.TabIndex = 28
        Me.lblWH_View3A.Text = "预警A时间"
        '
        'lblWHT_View3
        '
        Me.lblWHT_View3.AutoSize = True
        Me.lblWHT_View3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblWHT_View3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblWHT_View3.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lblWHT_View3.Location = New System.Drawing.Point(651, 34)
        Me.lblWHT_View3.Name = "lblWHT_View3"
        Me.lblWHT_View3.Size = New System.Drawing.Size(79, 16)
        Me.lblWHT_View3.TabIndex = 27
        Me.lblWHT_View3.Text = "维护时间到"
        Me.lblWHT_View3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblWH_View3
        '
        Me.lblWH_View3.AutoSize = True
        Me.lblWH_View3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblWH_View3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblWH_View3.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lblWH_View3.Location = New System.Drawing.Point(3, 34)
        Me.lblWH_View3.Name = "lblWH_View3"
        Me.lblWH_View3.Size = New System.Drawing.Size(65, 16)
        Me.lblWH_View3.TabIndex = 26
        Me.lblWH_View3.Text = "维护时间"
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(695, 74)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(3, 25)
        Me.Label4.TabIndex = 23
        Me.Label4.Text = "Label2"
        '
        'Label37
        '
        Me.Label37.BackColor = System.Drawing.SystemColors.ControlText
        Me.Label37.Location = New System.Drawing.Point(493, 74)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(3, 25)
        Me.Label37.TabIndex = 23
        Me.Label37.Text = "Label2"
        '
        'Label38
        '
        Me.Label38.BackColor = System.Drawing.SystemColors.ControlText
        Me.Label38.Location = New System.Drawing.Point(249, 74)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(3, 25)
        Me.Label38.TabIndex = 24
        Me.Label38.Text = "Label2"
        '
        'Label39
        '
        Me.Label39.BackColor = System.Drawing.SystemColors.ControlText
        Me.Label39.Location = New System.Drawing.Point(32, 74)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(3, 13)
        Me.Label39.TabIndex = 25
        Me.Label39.Text = "Label10"
        '
        'nudTime3B
        '
        Me.nudTime3B.Location = New System.Drawing.Point(461, 53)
        Me.nudTime3B.Maximum = New Decimal(New Integer() {30000, 0, 0, 0})
        Me.nudTime3B.Name = "nudTime3B"
        Me.nudTime3B.Size = New System.Drawing.Size(55, 21)
        Me.nudTime3B.TabIndex = 20
        Me.nudTime3B.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'nudTime3A
        '
        Me.nudTime3A.Location = New System.Drawing.Point(227, 53)
        Me.nudTime3A.Maximum = New Decimal(New Integer() {30000, 0, 0, 0})
        Me.nudTime3A.Name = "nudTime3A"
        Me.nudTime3A.Size = New System.Drawing.Size(55, 21)
        Me.nudTime3A.TabIndex = 22
        Me.nudTime3A.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'nudTime3
        '
        Me.nudTime3.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.nudTime3.Location = New System.Drawing.Point(7, 53)
        Me.nudTime3.Maximum = New Decimal(New Integer() {30000, 0, 0, 0})
        Me.nudTime3.Name = "nudTime3"
        Me.nudTime3.Size = New System.Drawing.Size(55, 21)
        Me.nudTime3.TabIndex = 21
        Me.nudTime3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label40
        '
        Me.Label40.BackColor = System.Drawing.SystemColors.ControlText
        Me.Label40.Location = New System.Drawing.Point(32, 86)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(665, 3)
        Me.Label40.TabIndex = 19
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Font = New System.Drawing.Font("宋体", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label44.Location = New System.Drawing.Point(137, 77)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(22, 21)
        Me.Label44.TabIndex = 34
        Me.Label44.Text = ">"
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Font = New System.Drawing.Font("宋体", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label41.Location = New System.Drawing.Point(682, 77)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(22, 21)
        Me.Label41.TabIndex = 34
        Me.Label41.Text = ">"
        '
        'txtBQ3
        '
        Me.txtBQ3.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.txtBQ3.Location = New System.Drawing.Point(252, 3)
        Me.txtBQ3.Name = "txtBQ3"
        Me.txtBQ3.Size = New System.Drawing.Size(265, 23)
        Me.txtBQ3.TabIndex = 18
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Font = New System.Drawing.Font("宋体", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label43.Location = New System.Drawing.Point(385, 77)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(22, 21)
        Me.Label43.TabIndex = 34
        Me.Label43.Text = ">"
        '
        'chkReset3
        '
        Me.chkReset3.AutoSize = True
        Me.chkReset3.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.chkReset3.Location = New System.Drawing.Point(556, 5)
        Me.chkReset3.Name = "chkReset3"
        Me.chkReset3.Size = New System.Drawing.Size(110, 18)
        Me.chkReset3.TabIndex = 17
        Me.chkReset3.Text = "重置维护时间"
        Me.chkReset3.UseVisualStyleBackColor = True
        '
        'cboClockType3
        '
        Me.cboClockType3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboClockType3.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.cboClockType3.FormattingEnabled = True
        Me.cboClockType3.Location = New System.Drawing.Point(96, 3)
        Me.cboClockType3.Name = "cboClockType3"
        Me.cboClockType3.Size = New System.Drawing.Size(127, 22)
        Me.cboClockType3.TabIndex = 16
        '
        'lblWH_Clock3
        '
        Me.lblWH_Clock3.AutoSize = True
        Me.lblWH_Clock3.Font = New System.Drawing.Font("宋体", 10.5!)
        Me.lblWH_Clock3.ForeColor = System.Drawing.Color.Black
        Me.lblWH_Clock3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblWH_Clock3.Location = New System.Drawing.Point(6, 7)
        Me.lblWH_Clock3.Name = "lblWH_Clock3"
        Me.lblWH_Clock3.Size = New System.Drawing.Size(63, 14)
        Me.lblWH_Clock3.TabIndex = 5
        Me.lblWH_Clock3.Text = "计时方式"
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label35.Location = New System.Drawing.Point(284, 55)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(17, 16)
        Me.Label35.TabIndex = 36
        Me.Label35.Text = "h"
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label42.Location = New System.Drawing.Point(518, 55)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(17, 16)
        Me.Label42.TabIndex = 36
        Me.Label42.Text = "h"
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label36.Location = New System.Drawing.Point(64, 55)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(17, 16)
        Me.Label36.TabIndex = 36
        Me.Label36.Text = "h"
        '
        'chkWH3
        '
        Me.chkWH3.AutoSize = True
        Me.chkWH3.Checked = True
        Me.chkWH3.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkWH3.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.chkWH3.ForeColor = System.Drawing.Color.Blue
        Me.chkWH3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.chkWH3.Location = New System.Drawing.Point(8, 0)
        Me.chkWH3.Name = "chkWH3"
        Me.chkWH3.Size = New System.Drawing.Size(94, 18)
        Me.chkWH3.TabIndex = 0
        Me.chkWH3.Text = "维护3设置"
        Me.chkWH3.UseVisualStyleBackColor = True
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.Panel5)
        Me.GroupBox4.Controls.Add(Me.chkWH2)
        Me.GroupBox4.Location = New System.Drawing.Point(4, 168)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(773, 158)
        Me.GroupBox4.TabIndex = 0
        Me.GroupBox4.TabStop = False
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.Label19)
        Me.Panel5.Controls.Add(Me.cboAction2B)
        Me.Panel5.Controls.Add(Me.cboAction2A)
        Me.Panel5.Controls.Add(Me.cboAction2)
        Me.Panel5.Controls.Add(Me.lblWH_View2B)
        Me.Panel5.Controls.Add(Me.lblWH_View2A)
        Me.Panel5.Controls.Add(Me.lblWHT_View2)
        Me.Panel5.Controls.Add(Me.lblWH_View2)
        Me.Panel5.Controls.Add(Me.Label3)
        Me.Panel5.Controls.Add(Me.Label23)
        Me.Panel5.Controls.Add(Me.Label24)
        Me.Panel5.Controls.Add(Me.Label25)
        Me.Panel5.Controls.Add(Me.nudTime2B)
        Me.Panel5.Controls.Add(Me.nudTime2A)
        Me.Panel5.Controls.Add(Me.nudTime2)
        Me.Panel5.Controls.Add(Me.Label26)
        Me.Panel5.Controls.Add(Me.Label34)
        Me.Panel5.Controls.Add(Me.Label27)
        Me.Panel5.Controls.Add(Me.Label32)
        Me.Panel5.Controls.Add(Me.txtBQ2)
        Me.Panel5.Controls.Add(Me.chkReset2)
        Me.Panel5.Controls.Add(Me.cboClockType2)
        Me.Panel5.Controls.Add(Me.lblWH_Clock2)
        Me.Panel5.Controls.Add(Me.Label29)
        Me.Panel5.Controls.Add(Me.Label31)
        Me.Panel5.Controls.Add(Me.Label30)
        Me.Panel5.Controls.Add(Me.lblWH_Time2B)
        Me.Panel5.Controls.Add(Me.lblWH_Time2A)
        Me.Panel5.Controls.Add(Me.lblWH_Time2)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel5.Location = New System.Drawing.Point(3, 17)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(767, 138)
        Me.Panel5.TabIndex = 1
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Label19.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label19.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label19.Location = New System.Drawing.Point(682, 56)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(28, 18)
        Me.Label19.TabIndex = 32
        Me.Label19.Text = "0h"
        '
        'cboAction2B
        '
        Me.cboAction2B.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAction2B.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.cboAction2B.FormattingEnabled = True
        Me.cboAction2B.Location = New System.Drawing.Point(433, 99)
        Me.cboAction2B.Name = "cboAction2B"
        Me.cboAction2B.Size = New System.Drawing.Size(110, 22)
        Me.cboAction2B.TabIndex = 29
        '
        'cboAction2A
        '
        Me.cboAction2A.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAction2A.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.cboAction2A.FormattingEnabled = True
        Me.cboAction2A.Location = New System.Drawing.Point(199, 99)
        Me.cboAction2A.Name = "cboAction2A"
        Me.cboAction2A.Size = New System.Drawing.Size(110, 22)
        Me.cboAction2A.TabIndex = 30
        '
        'cboAction2
        '
        Me.cboAction2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAction2.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.cboAction2.FormattingEnabled = True
        Me.cboAction2.Location = New System.Drawing.Point(641, 99)
        Me.cboAction2.Name = "cboAction2"
        Me.cboAction2.Size = New System.Drawing.Size(110, 22)
        Me.cboAction2.TabIndex = 31
        '
        'lblWH_View2B
        '
        Me.lblWH_View2B.AutoSize = True
        Me.lblWH_View2B.BackColor = System.Drawing.Color.Yellow
        Me.lblWH_View2B.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblWH_View2B.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lblWH_View2B.Location = New System.Drawing.Point(452, 34)
        Me.lblWH_View2B.Name = "lblWH_View2B"
        Me.lblWH_View2B.Size = New System.Drawing.Size(72, 16)
        Me.lblWH_View2B.TabIndex = 27
        Me.lblWH_View2B.Text = "预警B时间"
        '
        'lblWH_View2A
        '
        Me.lblWH_View2A.AutoSize = True
        Me.lblWH_View2A.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblWH_View2A.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblWH_View2A.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lblWH_View2A.Location = New System.Drawing.Point(218, 34)
        Me.lblWH_View2A.Name = "lblWH_View2A"
        Me.lblWH_View2A.Size = New System.Drawing.Size(72, 16)
        Me.lblWH_View2A.TabIndex = 28
        Me.lblWH_View2A.Text = "预警A时间"
        '
        'lblWHT_View2
        '
        Me.lblWHT_View2.AutoSize = True
        Me.lblWHT_View2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblWHT_View2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblWHT_View2.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lblWHT_View2.Location = New System.Drawing.Point(651, 34)
        Me.lblWHT_View2.Name = "lblWHT_View2"
        Me.lblWHT_View2.Size = New System.Drawing.Size(79, 16)
        Me.lblWHT_View2.TabIndex = 27
        Me.lblWHT_View2.Text = "维护时间到"
        Me.lblWHT_View2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblWH_View2
        '
        Me.lblWH_View2.AutoSize = True
        Me.lblWH_View2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblWH_View2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblWH_View2.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lblWH_View2.Location = New System.Drawing.Point(7, 34)
        Me.lblWH_View2.Name = "lblWH_View2"
        Me.lblWH_View2.Size = New System.Drawing.Size(65, 16)
        Me.lblWH_View2.TabIndex = 26
        Me.lblWH_View2.Text = "维护时间"
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(695, 74)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(3, 25)
        Me.Label3.TabIndex = 23
        Me.Label3.Text = "Label2"
        '
        'Label23
        '
        Me.Label23.BackColor = System.Drawing.SystemColors.ControlText
        Me.Label23.Location = New System.Drawing.Point(487, 74)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(3, 25)
        Me.Label23.TabIndex = 23
        Me.Label23.Text = "Label2"
        '
        'Label24
        '
        Me.Label24.BackColor = System.Drawing.SystemColors.ControlText
        Me.Label24.Location = New System.Drawing.Point(249, 74)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(3, 25)
        Me.Label24.TabIndex = 24
        Me.Label24.Text = "Label2"
        '
        'Label25
        '
        Me.Label25.BackColor = System.Drawing.SystemColors.ControlText
        Me.Label25.Location = New System.Drawing.Point(32, 74)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(3, 13)
        Me.Label25.TabIndex = 25
        Me.Label25.Text = "Label10"
        '
        'nudTime2B
        '
        Me.nudTime2B.Location = New System.Drawing.Point(461, 53)
        Me.nudTime2B.Maximum = New Decimal(New Integer() {30000, 0, 0, 0})
        Me.nudTime2B.Name = "nudTime2B"
        Me.nudTime2B.Size = New System.Drawing.Size(55, 21)
        Me.nudTime2B.TabIndex = 20
        Me.nudTime2B.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'nudTime2A
        '
        Me.nudTime2A.Location = New System.Drawing.Point(227, 53)
        Me.nudTime2A.Maximum = New Decimal(New Integer() {30000, 0, 0, 0})
        Me.nudTime2A.Name = "nudTime2A"
        Me.nudTime2A.Size = New System.Drawing.Size(55, 21)
        Me.nudTime2A.TabIndex = 22
        Me.nudTime2A.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'nudTime2
        '
        Me.nudTime2.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.nudTime2.Location = New System.Drawing.Point(7, 53)
        Me.nudTime2.Maximum = New Decimal(New Integer() {30000, 0, 0, 0})
        Me.nudTime2.Name = "nudTime2"
        Me.nudTime2.Size = New System.Drawing.Size(55, 21)
        Me.nudTime2.TabIndex = 21
        Me.nudTime2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label26
        '
        Me.Label26.BackColor = System.Drawing.SystemColors.ControlText
        Me.Label26.Location = New System.Drawing.Point(32, 86)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(665, 3)
        Me.Label26.TabIndex = 19
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Font = New System.Drawing.Font("宋体", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label34.Location = New System.Drawing.Point(137, 77)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(22, 21)
        Me.Label34.TabIndex = 34
        Me.Label34.Text = ">"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("宋体", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label27.Location = New System.Drawing.Point(682, 77)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(22, 21)
        Me.Label27.TabIndex = 34
        Me.Label27.Text = ">"
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Font = New System.Drawing.Font("宋体", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label32.Location = New System.Drawing.Point(385, 77)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(22, 21)
        Me.Label32.TabIndex = 34
        Me.Label32.Text = ">"
        '
        'txtBQ2
        '
        Me.txtBQ2.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.txtBQ2.Location = New System.Drawing.Point(252, 4)
        Me.txtBQ2.Name = "txtBQ2"
        Me.txtBQ2.Size = New System.Drawing.Size(265, 23)
        Me.txtBQ2.TabIndex = 18
        '
        'chkReset2
        '
        Me.chkReset2.AutoSize = True
        Me.chkReset2.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.chkReset2.Location = New System.Drawing.Point(556, 6)
        Me.chkReset2.Name = "chkReset2"
        Me.chkReset2.Size = New System.Drawing.Size(110, 18)
        Me.chkReset2.TabIndex = 17
        Me.chkReset2.Text = "重置维护时间"
        Me.chkReset2.UseVisualStyleBackColor = True
        '
        'cboClockType2
        '
        Me.cboClockType2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboClockType2.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.cboClockType2.FormattingEnabled = True
        Me.cboClockType2.Location = New System.Drawing.Point(96, 4)
        Me.cboClockType2.Name = "cboClockType2"
        Me.cboClockType2.Size = New System.Drawing.Size(127, 22)
        Me.cboClockType2.TabIndex = 16
        '
        'lblWH_Clock2
        '
        Me.lblWH_Clock2.AutoSize = True
        Me.lblWH_Clock2.Font = New System.Drawing.Font("宋体", 10.5!)
        Me.lblWH_Clock2.ForeColor = System.Drawing.Color.Black
        Me.lblWH_Clock2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblWH_Clock2.Location = New System.Drawing.Point(6, 8)
        Me.lblWH_Clock2.Name = "lblWH_Clock2"
        Me.lblWH_Clock2.Size = New System.Drawing.Size(63, 14)
        Me.lblWH_Clock2.TabIndex = 5
        Me.lblWH_Clock2.Text = "计时方式"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label29.Location = New System.Drawing.Point(518, 55)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(17, 16)
        Me.Label29.TabIndex = 36
        Me.Label29.Text = "h"
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label31.Location = New System.Drawing.Point(64, 55)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(17, 16)
        Me.Label31.TabIndex = 36
        Me.Label31.Text = "h"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label30.Location = New System.Drawing.Point(284, 55)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(17, 16)
        Me.Label30.TabIndex = 36
        Me.Label30.Text = "h"
        '
        'lblWH_Time2B
        '
        Me.lblWH_Time2B.AutoSize = True
        Me.lblWH_Time2B.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lblWH_Time2B.Location = New System.Drawing.Point(419, 123)
        Me.lblWH_Time2B.Name = "lblWH_Time2B"
        Me.lblWH_Time2B.Size = New System.Drawing.Size(56, 14)
        Me.lblWH_Time2B.TabIndex = 35
        Me.lblWH_Time2B.Text = "Label13"
        '
        'lblWH_Time2A
        '
        Me.lblWH_Time2A.AutoSize = True
        Me.lblWH_Time2A.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lblWH_Time2A.Location = New System.Drawing.Point(186, 123)
        Me.lblWH_Time2A.Name = "lblWH_Time2A"
        Me.lblWH_Time2A.Size = New System.Drawing.Size(56, 14)
        Me.lblWH_Time2A.TabIndex = 35
        Me.lblWH_Time2A.Text = "Label13"
        '
        'lblWH_Time2
        '
        Me.lblWH_Time2.AutoSize = True
        Me.lblWH_Time2.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lblWH_Time2.Location = New System.Drawing.Point(622, 123)
        Me.lblWH_Time2.Name = "lblWH_Time2"
        Me.lblWH_Time2.Size = New System.Drawing.Size(56, 14)
        Me.lblWH_Time2.TabIndex = 35
        Me.lblWH_Time2.Text = "Label13"
        '
        'chkWH2
        '
        Me.chkWH2.AutoSize = True
        Me.chkWH2.Checked = True
        Me.chkWH2.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkWH2.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.chkWH2.ForeColor = System.Drawing.Color.Blue
        Me.chkWH2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.chkWH2.Location = New System.Drawing.Point(8, 0)
        Me.chkWH2.Name = "chkWH2"
        Me.chkWH2.Size = New System.Drawing.Size(94, 18)
        Me.chkWH2.TabIndex = 0
        Me.chkWH2.Text = "维护2设置"
        Me.chkWH2.UseVisualStyleBackColor = True
        '
        'Timer1
        '
        Me.Timer1.Interval = 1000
        '
        'Frm_Maintenance
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(789, 825)
        Me.Controls.Add(Me.Panel3)
        Me.Name = "Frm_Maintenance"
        Me.Text = "Frm_Maintenance"
        Me.Panel3.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        CType(Me.nudTime1B, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudTime1A, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudTime1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.Panel8.ResumeLayout(False)
        Me.Panel8.PerformLayout()
        CType(Me.nudTime5B, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudTime5A, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudTime5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.Panel7.ResumeLayout(False)
        Me.Panel7.PerformLayout()
        CType(Me.nudTime4B, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudTime4A, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudTime4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        CType(Me.nudTime3B, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudTime3A, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudTime3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        CType(Me.nudTime2B, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudTime2A, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudTime2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
