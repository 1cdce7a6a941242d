Partial Class Frm_GensState
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.LblC_11 = New System.Windows.Forms.Label
        Me.LblV_11 = New System.Windows.Forms.Label
        Me.LblC_12 = New System.Windows.Forms.Label
        Me.LblV_12 = New System.Windows.Forms.Label
        Me.LblC_13 = New System.Windows.Forms.Label
        Me.LblV_13 = New System.Windows.Forms.Label
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.LblC_20 = New System.Windows.Forms.Label
        Me.LblV_20 = New System.Windows.Forms.Label
        Me.LblC_21 = New System.Windows.Forms.Label
        Me.LblV_21 = New System.Windows.Forms.Label
        Me.LblC_22 = New System.Windows.Forms.Label
        Me.LblV_22 = New System.Windows.Forms.Label
        Me.LblC_23 = New System.Windows.Forms.Label
        Me.LblV_23 = New System.Windows.Forms.Label
        Me.LblC_24 = New System.Windows.Forms.Label
        Me.LblV_24 = New System.Windows.Forms.Label
        Me.LblC_25 = New System.Windows.Forms.Label
        Me.LblV_25 = New System.Windows.Forms.Label
        Me.GroupBox7 = New System.Windows.Forms.GroupBox
        Me.LblC_71 = New System.Windows.Forms.Label
        Me.LblV_71 = New System.Windows.Forms.Label
        Me.LblC_72 = New System.Windows.Forms.Label
        Me.LblV_72 = New System.Windows.Forms.Label
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.LblC_51 = New System.Windows.Forms.Label
        Me.LblV_51 = New System.Windows.Forms.Label
        Me.LblC_52 = New System.Windows.Forms.Label
        Me.LblV_52 = New System.Windows.Forms.Label
        Me.LblC_53 = New System.Windows.Forms.Label
        Me.LblV_53 = New System.Windows.Forms.Label
        Me.LblC_54 = New System.Windows.Forms.Label
        Me.LblV_54 = New System.Windows.Forms.Label
        Me.LblC_73 = New System.Windows.Forms.Label
        Me.LblV_73 = New System.Windows.Forms.Label
        Me.LblC_74 = New System.Windows.Forms.Label
        Me.LblV_74 = New System.Windows.Forms.Label
        Me.GroupBox10 = New System.Windows.Forms.GroupBox
        Me.LblC_101 = New System.Windows.Forms.Label
        Me.LblV_101 = New System.Windows.Forms.Label
        Me.LblC_102 = New System.Windows.Forms.Label
        Me.LblV_102 = New System.Windows.Forms.Label
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.LblC_31 = New System.Windows.Forms.Label
        Me.LblV_31 = New System.Windows.Forms.Label
        Me.LblC_32 = New System.Windows.Forms.Label
        Me.LblV_32 = New System.Windows.Forms.Label
        Me.LblC_33 = New System.Windows.Forms.Label
        Me.LblV_33 = New System.Windows.Forms.Label
        Me.LblC_34 = New System.Windows.Forms.Label
        Me.LblV_34 = New System.Windows.Forms.Label
        Me.LblC_35 = New System.Windows.Forms.Label
        Me.LblV_35 = New System.Windows.Forms.Label
        Me.LblC_36 = New System.Windows.Forms.Label
        Me.LblV_36 = New System.Windows.Forms.Label
        Me.LblC_37 = New System.Windows.Forms.Label
        Me.LblV_37 = New System.Windows.Forms.Label
        Me.LblC_38 = New System.Windows.Forms.Label
        Me.LblV_38 = New System.Windows.Forms.Label
        Me.LblC_39 = New System.Windows.Forms.Label
        Me.LblV_39 = New System.Windows.Forms.Label
        Me.LblC_310 = New System.Windows.Forms.Label
        Me.LblV_310 = New System.Windows.Forms.Label
        Me.GroupBox11 = New System.Windows.Forms.GroupBox
        Me.LblC_111 = New System.Windows.Forms.Label
        Me.LblV_111 = New System.Windows.Forms.Label
        Me.LblC_112 = New System.Windows.Forms.Label
        Me.LblV_112 = New System.Windows.Forms.Label
        Me.LblC_113 = New System.Windows.Forms.Label
        Me.LblV_113 = New System.Windows.Forms.Label
        Me.LblC_114 = New System.Windows.Forms.Label
        Me.LblV_114 = New System.Windows.Forms.Label
        Me.GroupBox12 = New System.Windows.Forms.GroupBox
        Me.LblC_1201 = New System.Windows.Forms.Label
        Me.LblV_1201 = New System.Windows.Forms.Label
        Me.LblC_1202 = New System.Windows.Forms.Label
        Me.LblV_1202 = New System.Windows.Forms.Label
        Me.LblC_1203 = New System.Windows.Forms.Label
        Me.LblV_1203 = New System.Windows.Forms.Label
        Me.LblC_1204 = New System.Windows.Forms.Label
        Me.LblV_1204 = New System.Windows.Forms.Label
        Me.LblC_1205 = New System.Windows.Forms.Label
        Me.LblV_1205 = New System.Windows.Forms.Label
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.Pic_Stop = New System.Windows.Forms.PictureBox
        Me.LblC_411 = New System.Windows.Forms.Label
        Me.Panel_Input = New System.Windows.Forms.Panel
        Me.Pic_Input1 = New System.Windows.Forms.PictureBox
        Me.Pic_Input2 = New System.Windows.Forms.PictureBox
        Me.Pic_Input3 = New System.Windows.Forms.PictureBox
        Me.Pic_Input4 = New System.Windows.Forms.PictureBox
        Me.Pic_Input5 = New System.Windows.Forms.PictureBox
        Me.LblC_41 = New System.Windows.Forms.Label
        Me.LblC_42 = New System.Windows.Forms.Label
        Me.LblC_43 = New System.Windows.Forms.Label
        Me.LblC_44 = New System.Windows.Forms.Label
        Me.LblC_45 = New System.Windows.Forms.Label
        Me.GroupBox8 = New System.Windows.Forms.GroupBox
        Me.Panel_Output = New System.Windows.Forms.Panel
        Me.Pic_Output1 = New System.Windows.Forms.PictureBox
        Me.Pic_Output2 = New System.Windows.Forms.PictureBox
        Me.Pic_Output3 = New System.Windows.Forms.PictureBox
        Me.Pic_Output4 = New System.Windows.Forms.PictureBox
        Me.Pic_Output5 = New System.Windows.Forms.PictureBox
        Me.Pic_Output6 = New System.Windows.Forms.PictureBox
        Me.LblC_81 = New System.Windows.Forms.Label
        Me.Btn_11 = New System.Windows.Forms.Button
        Me.Btn_12 = New System.Windows.Forms.Button
        Me.LblC_82 = New System.Windows.Forms.Label
        Me.Btn_21 = New System.Windows.Forms.Button
        Me.Btn_22 = New System.Windows.Forms.Button
        Me.LblC_83 = New System.Windows.Forms.Label
        Me.Btn_31 = New System.Windows.Forms.Button
        Me.Btn_32 = New System.Windows.Forms.Button
        Me.LblC_84 = New System.Windows.Forms.Label
        Me.Btn_41 = New System.Windows.Forms.Button
        Me.Btn_42 = New System.Windows.Forms.Button
        Me.LblC_85 = New System.Windows.Forms.Label
        Me.Btn_51 = New System.Windows.Forms.Button
        Me.Btn_52 = New System.Windows.Forms.Button
        Me.LblC_86 = New System.Windows.Forms.Label
        Me.Btn_61 = New System.Windows.Forms.Button
        Me.Btn_62 = New System.Windows.Forms.Button
        Me.Pic_Start = New System.Windows.Forms.PictureBox
        Me.LblC_Start = New System.Windows.Forms.Label
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.PictureBox6 = New System.Windows.Forms.PictureBox
        Me.PictureBox10 = New System.Windows.Forms.PictureBox
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.PictureBox7 = New System.Windows.Forms.PictureBox
        Me.PictureBox11 = New System.Windows.Forms.PictureBox
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.PictureBox8 = New System.Windows.Forms.PictureBox
        Me.PictureBox12 = New System.Windows.Forms.PictureBox
        Me.PictureBox3 = New System.Windows.Forms.PictureBox
        Me.PictureBox9 = New System.Windows.Forms.PictureBox
        Me.PictureBox13 = New System.Windows.Forms.PictureBox
        Me.PictureBox4 = New System.Windows.Forms.PictureBox
        Me.PictureBox14 = New System.Windows.Forms.PictureBox
        Me.PictureBox5 = New System.Windows.Forms.PictureBox
        Me.GroupBox15 = New System.Windows.Forms.GroupBox
        Me.Lbl_Alarm1 = New System.Windows.Forms.Label
        Me.ListBox1 = New System.Windows.Forms.ListBox
        Me.Lbl_Alarm4 = New System.Windows.Forms.Label
        Me.ListBox4 = New System.Windows.Forms.ListBox
        Me.Lbl_Alarm5 = New System.Windows.Forms.Label
        Me.ListBox5 = New System.Windows.Forms.ListBox
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Panel1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox10.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox11.SuspendLayout()
        Me.GroupBox12.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        CType(Me.Pic_Stop, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel_Input.SuspendLayout()
        CType(Me.Pic_Input1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pic_Input2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pic_Input3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pic_Input4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pic_Input5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox8.SuspendLayout()
        Me.Panel_Output.SuspendLayout()
        CType(Me.Pic_Output1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pic_Output2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pic_Output3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pic_Output4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pic_Output5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pic_Output6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pic_Start, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox15.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.GroupBox1)
        Me.Panel1.Controls.Add(Me.GroupBox2)
        Me.Panel1.Controls.Add(Me.GroupBox7)
        Me.Panel1.Controls.Add(Me.GroupBox5)
        Me.Panel1.Controls.Add(Me.GroupBox10)
        Me.Panel1.Controls.Add(Me.GroupBox3)
        Me.Panel1.Controls.Add(Me.GroupBox11)
        Me.Panel1.Controls.Add(Me.GroupBox12)
        Me.Panel1.Controls.Add(Me.GroupBox4)
        Me.Panel1.Controls.Add(Me.GroupBox8)
        Me.Panel1.Controls.Add(Me.Panel2)
        Me.Panel1.Controls.Add(Me.GroupBox15)
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(768, 600)
        Me.Panel1.TabIndex = 0
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.LblC_11)
        Me.GroupBox1.Controls.Add(Me.LblV_11)
        Me.GroupBox1.Controls.Add(Me.LblC_12)
        Me.GroupBox1.Controls.Add(Me.LblV_12)
        Me.GroupBox1.Controls.Add(Me.LblC_13)
        Me.GroupBox1.Controls.Add(Me.LblV_13)
        Me.GroupBox1.Location = New System.Drawing.Point(4, 0)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(252, 86)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "发动机"
        '
        'LblC_11
        '
        Me.LblC_11.Location = New System.Drawing.Point(6, 16)
        Me.LblC_11.Name = "LblC_11"
        Me.LblC_11.Size = New System.Drawing.Size(96, 18)
        Me.LblC_11.TabIndex = 0
        Me.LblC_11.Text = "转速"
        Me.LblC_11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblV_11
        '
        Me.LblV_11.BackColor = System.Drawing.Color.White
        Me.LblV_11.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblV_11.Location = New System.Drawing.Point(104, 16)
        Me.LblV_11.Name = "LblV_11"
        Me.LblV_11.Size = New System.Drawing.Size(142, 18)
        Me.LblV_11.TabIndex = 1
        Me.LblV_11.Text = "- - -"
        Me.LblV_11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblC_12
        '
        Me.LblC_12.Location = New System.Drawing.Point(6, 38)
        Me.LblC_12.Name = "LblC_12"
        Me.LblC_12.Size = New System.Drawing.Size(96, 18)
        Me.LblC_12.TabIndex = 2
        Me.LblC_12.Text = "电池电压"
        Me.LblC_12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblV_12
        '
        Me.LblV_12.BackColor = System.Drawing.Color.White
        Me.LblV_12.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblV_12.Location = New System.Drawing.Point(104, 38)
        Me.LblV_12.Name = "LblV_12"
        Me.LblV_12.Size = New System.Drawing.Size(142, 18)
        Me.LblV_12.TabIndex = 3
        Me.LblV_12.Text = "- - -"
        Me.LblV_12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblC_13
        '
        Me.LblC_13.Location = New System.Drawing.Point(6, 60)
        Me.LblC_13.Name = "LblC_13"
        Me.LblC_13.Size = New System.Drawing.Size(96, 18)
        Me.LblC_13.TabIndex = 4
        Me.LblC_13.Text = "充电机电压"
        Me.LblC_13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblV_13
        '
        Me.LblV_13.BackColor = System.Drawing.Color.White
        Me.LblV_13.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblV_13.Location = New System.Drawing.Point(104, 60)
        Me.LblV_13.Name = "LblV_13"
        Me.LblV_13.Size = New System.Drawing.Size(142, 18)
        Me.LblV_13.TabIndex = 5
        Me.LblV_13.Text = "- - -"
        Me.LblV_13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.LblC_20)
        Me.GroupBox2.Controls.Add(Me.LblV_20)
        Me.GroupBox2.Controls.Add(Me.LblC_21)
        Me.GroupBox2.Controls.Add(Me.LblV_21)
        Me.GroupBox2.Controls.Add(Me.LblC_22)
        Me.GroupBox2.Controls.Add(Me.LblV_22)
        Me.GroupBox2.Controls.Add(Me.LblC_23)
        Me.GroupBox2.Controls.Add(Me.LblV_23)
        Me.GroupBox2.Controls.Add(Me.LblC_24)
        Me.GroupBox2.Controls.Add(Me.LblV_24)
        Me.GroupBox2.Controls.Add(Me.LblC_25)
        Me.GroupBox2.Controls.Add(Me.LblV_25)
        Me.GroupBox2.Location = New System.Drawing.Point(4, 88)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(252, 152)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "传感器"
        '
        'LblC_20
        '
        Me.LblC_20.Location = New System.Drawing.Point(6, 16)
        Me.LblC_20.Name = "LblC_20"
        Me.LblC_20.Size = New System.Drawing.Size(96, 18)
        Me.LblC_20.TabIndex = 0
        Me.LblC_20.Text = "温度"
        Me.LblC_20.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblV_20
        '
        Me.LblV_20.BackColor = System.Drawing.Color.White
        Me.LblV_20.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblV_20.Location = New System.Drawing.Point(104, 16)
        Me.LblV_20.Name = "LblV_20"
        Me.LblV_20.Size = New System.Drawing.Size(142, 18)
        Me.LblV_20.TabIndex = 1
        Me.LblV_20.Text = "- - -"
        Me.LblV_20.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblC_21
        '
        Me.LblC_21.Location = New System.Drawing.Point(6, 38)
        Me.LblC_21.Name = "LblC_21"
        Me.LblC_21.Size = New System.Drawing.Size(96, 18)
        Me.LblC_21.TabIndex = 2
        Me.LblC_21.Text = "油压"
        Me.LblC_21.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblV_21
        '
        Me.LblV_21.BackColor = System.Drawing.Color.White
        Me.LblV_21.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblV_21.Location = New System.Drawing.Point(104, 38)
        Me.LblV_21.Name = "LblV_21"
        Me.LblV_21.Size = New System.Drawing.Size(142, 18)
        Me.LblV_21.TabIndex = 3
        Me.LblV_21.Text = "- - -"
        Me.LblV_21.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblC_22
        '
        Me.LblC_22.Location = New System.Drawing.Point(6, 60)
        Me.LblC_22.Name = "LblC_22"
        Me.LblC_22.Size = New System.Drawing.Size(96, 18)
        Me.LblC_22.TabIndex = 4
        Me.LblC_22.Text = "可编程传感器1"
        Me.LblC_22.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblV_22
        '
        Me.LblV_22.BackColor = System.Drawing.Color.White
        Me.LblV_22.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblV_22.Location = New System.Drawing.Point(104, 60)
        Me.LblV_22.Name = "LblV_22"
        Me.LblV_22.Size = New System.Drawing.Size(142, 18)
        Me.LblV_22.TabIndex = 5
        Me.LblV_22.Text = "- - -"
        Me.LblV_22.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblC_23
        '
        Me.LblC_23.Location = New System.Drawing.Point(6, 82)
        Me.LblC_23.Name = "LblC_23"
        Me.LblC_23.Size = New System.Drawing.Size(96, 18)
        Me.LblC_23.TabIndex = 6
        Me.LblC_23.Text = "可编程传感器2"
        Me.LblC_23.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblV_23
        '
        Me.LblV_23.BackColor = System.Drawing.Color.White
        Me.LblV_23.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblV_23.Location = New System.Drawing.Point(104, 82)
        Me.LblV_23.Name = "LblV_23"
        Me.LblV_23.Size = New System.Drawing.Size(142, 18)
        Me.LblV_23.TabIndex = 7
        Me.LblV_23.Text = "- - -"
        Me.LblV_23.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblC_24
        '
        Me.LblC_24.Location = New System.Drawing.Point(6, 104)
        Me.LblC_24.Name = "LblC_24"
        Me.LblC_24.Size = New System.Drawing.Size(96, 18)
        Me.LblC_24.TabIndex = 8
        Me.LblC_24.Text = "可编程传感器3"
        Me.LblC_24.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblV_24
        '
        Me.LblV_24.BackColor = System.Drawing.Color.White
        Me.LblV_24.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblV_24.Location = New System.Drawing.Point(104, 104)
        Me.LblV_24.Name = "LblV_24"
        Me.LblV_24.Size = New System.Drawing.Size(142, 18)
        Me.LblV_24.TabIndex = 9
        Me.LblV_24.Text = "- - -"
        Me.LblV_24.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblC_25
        '
        Me.LblC_25.Location = New System.Drawing.Point(6, 126)
        Me.LblC_25.Name = "LblC_25"
        Me.LblC_25.Size = New System.Drawing.Size(96, 18)
        Me.LblC_25.TabIndex = 10
        Me.LblC_25.Text = "可编程传感器4"
        Me.LblC_25.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblV_25
        '
        Me.LblV_25.BackColor = System.Drawing.Color.White
        Me.LblV_25.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblV_25.Location = New System.Drawing.Point(104, 126)
        Me.LblV_25.Name = "LblV_25"
        Me.LblV_25.Size = New System.Drawing.Size(142, 18)
        Me.LblV_25.TabIndex = 11
        Me.LblV_25.Text = "- - -"
        Me.LblV_25.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.LblC_71)
        Me.GroupBox7.Controls.Add(Me.LblV_71)
        Me.GroupBox7.Controls.Add(Me.LblC_72)
        Me.GroupBox7.Controls.Add(Me.LblV_72)
        Me.GroupBox7.Location = New System.Drawing.Point(4, 242)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(252, 64)
        Me.GroupBox7.TabIndex = 2
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "水泵"
        '
        'LblC_71
        '
        Me.LblC_71.Location = New System.Drawing.Point(6, 16)
        Me.LblC_71.Name = "LblC_71"
        Me.LblC_71.Size = New System.Drawing.Size(96, 18)
        Me.LblC_71.TabIndex = 0
        Me.LblC_71.Text = "水位"
        Me.LblC_71.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblV_71
        '
        Me.LblV_71.BackColor = System.Drawing.Color.White
        Me.LblV_71.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblV_71.Location = New System.Drawing.Point(104, 16)
        Me.LblV_71.Name = "LblV_71"
        Me.LblV_71.Size = New System.Drawing.Size(142, 18)
        Me.LblV_71.TabIndex = 1
        Me.LblV_71.Text = "- - -"
        Me.LblV_71.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblC_72
        '
        Me.LblC_72.Location = New System.Drawing.Point(6, 38)
        Me.LblC_72.Name = "LblC_72"
        Me.LblC_72.Size = New System.Drawing.Size(96, 18)
        Me.LblC_72.TabIndex = 2
        Me.LblC_72.Text = "流量"
        Me.LblC_72.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblV_72
        '
        Me.LblV_72.BackColor = System.Drawing.Color.White
        Me.LblV_72.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblV_72.Location = New System.Drawing.Point(104, 38)
        Me.LblV_72.Name = "LblV_72"
        Me.LblV_72.Size = New System.Drawing.Size(142, 18)
        Me.LblV_72.TabIndex = 3
        Me.LblV_72.Text = "- - -"
        Me.LblV_72.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.LblC_51)
        Me.GroupBox5.Controls.Add(Me.LblV_51)
        Me.GroupBox5.Controls.Add(Me.LblC_52)
        Me.GroupBox5.Controls.Add(Me.LblV_52)
        Me.GroupBox5.Controls.Add(Me.LblC_53)
        Me.GroupBox5.Controls.Add(Me.LblV_53)
        Me.GroupBox5.Controls.Add(Me.LblC_54)
        Me.GroupBox5.Controls.Add(Me.LblV_54)
        Me.GroupBox5.Controls.Add(Me.LblC_73)
        Me.GroupBox5.Controls.Add(Me.LblV_73)
        Me.GroupBox5.Controls.Add(Me.LblC_74)
        Me.GroupBox5.Controls.Add(Me.LblV_74)
        Me.GroupBox5.Location = New System.Drawing.Point(4, 308)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(252, 152)
        Me.GroupBox5.TabIndex = 3
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "累计数据"
        '
        'LblC_51
        '
        Me.LblC_51.Location = New System.Drawing.Point(6, 16)
        Me.LblC_51.Name = "LblC_51"
        Me.LblC_51.Size = New System.Drawing.Size(96, 18)
        Me.LblC_51.TabIndex = 0
        Me.LblC_51.Text = "本次运行时间"
        Me.LblC_51.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblV_51
        '
        Me.LblV_51.BackColor = System.Drawing.Color.White
        Me.LblV_51.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblV_51.Location = New System.Drawing.Point(104, 16)
        Me.LblV_51.Name = "LblV_51"
        Me.LblV_51.Size = New System.Drawing.Size(142, 18)
        Me.LblV_51.TabIndex = 1
        Me.LblV_51.Text = "- - -"
        Me.LblV_51.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblC_52
        '
        Me.LblC_52.Location = New System.Drawing.Point(6, 38)
        Me.LblC_52.Name = "LblC_52"
        Me.LblC_52.Size = New System.Drawing.Size(96, 18)
        Me.LblC_52.TabIndex = 2
        Me.LblC_52.Text = "累计运行时间"
        Me.LblC_52.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblV_52
        '
        Me.LblV_52.BackColor = System.Drawing.Color.White
        Me.LblV_52.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblV_52.Location = New System.Drawing.Point(104, 38)
        Me.LblV_52.Name = "LblV_52"
        Me.LblV_52.Size = New System.Drawing.Size(142, 18)
        Me.LblV_52.TabIndex = 3
        Me.LblV_52.Text = "- - -"
        Me.LblV_52.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblC_53
        '
        Me.LblC_53.Location = New System.Drawing.Point(6, 60)
        Me.LblC_53.Name = "LblC_53"
        Me.LblC_53.Size = New System.Drawing.Size(96, 18)
        Me.LblC_53.TabIndex = 4
        Me.LblC_53.Text = "累计起动次数"
        Me.LblC_53.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblV_53
        '
        Me.LblV_53.BackColor = System.Drawing.Color.White
        Me.LblV_53.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblV_53.Location = New System.Drawing.Point(104, 60)
        Me.LblV_53.Name = "LblV_53"
        Me.LblV_53.Size = New System.Drawing.Size(142, 18)
        Me.LblV_53.TabIndex = 5
        Me.LblV_53.Text = "- - -"
        Me.LblV_53.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblC_54
        '
        Me.LblC_54.Location = New System.Drawing.Point(6, 82)
        Me.LblC_54.Name = "LblC_54"
        Me.LblC_54.Size = New System.Drawing.Size(96, 18)
        Me.LblC_54.TabIndex = 6
        Me.LblC_54.Text = "累计停机次数"
        Me.LblC_54.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblV_54
        '
        Me.LblV_54.BackColor = System.Drawing.Color.White
        Me.LblV_54.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblV_54.Location = New System.Drawing.Point(104, 82)
        Me.LblV_54.Name = "LblV_54"
        Me.LblV_54.Size = New System.Drawing.Size(142, 18)
        Me.LblV_54.TabIndex = 7
        Me.LblV_54.Text = "- - -"
        Me.LblV_54.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblC_73
        '
        Me.LblC_73.Location = New System.Drawing.Point(6, 104)
        Me.LblC_73.Name = "LblC_73"
        Me.LblC_73.Size = New System.Drawing.Size(96, 18)
        Me.LblC_73.TabIndex = 8
        Me.LblC_73.Text = "累计流量"
        Me.LblC_73.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblV_73
        '
        Me.LblV_73.BackColor = System.Drawing.Color.White
        Me.LblV_73.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblV_73.Location = New System.Drawing.Point(104, 104)
        Me.LblV_73.Name = "LblV_73"
        Me.LblV_73.Size = New System.Drawing.Size(142, 18)
        Me.LblV_73.TabIndex = 9
        Me.LblV_73.Text = "- - -"
        Me.LblV_73.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblC_74
        '
        Me.LblC_74.Location = New System.Drawing.Point(6, 126)
        Me.LblC_74.Name = "LblC_74"
        Me.LblC_74.Size = New System.Drawing.Size(96, 18)
        Me.LblC_74.TabIndex = 10
        Me.LblC_74.Text = "总累计流量"
        Me.LblC_74.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblV_74
        '
        Me.LblV_74.BackColor = System.Drawing.Color.White
        Me.LblV_74.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblV_74.Location = New System.Drawing.Point(104, 126)
        Me.LblV_74.Name = "LblV_74"
        Me.LblV_74.Size = New System.Drawing.Size(142, 18)
        Me.LblV_74.TabIndex = 11
        Me.LblV_74.Text = "- - -"
        Me.LblV_74.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox10
        '
        Me.GroupBox10.Controls.Add(Me.LblC_101)
        Me.GroupBox10.Controls.Add(Me.LblV_101)
        Me.GroupBox10.Controls.Add(Me.LblC_102)
        Me.GroupBox10.Controls.Add(Me.LblV_102)
        Me.GroupBox10.Location = New System.Drawing.Point(4, 462)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Size = New System.Drawing.Size(252, 64)
        Me.GroupBox10.TabIndex = 4
        Me.GroupBox10.TabStop = False
        Me.GroupBox10.Text = "日期/时间"
        '
        'LblC_101
        '
        Me.LblC_101.Location = New System.Drawing.Point(6, 16)
        Me.LblC_101.Name = "LblC_101"
        Me.LblC_101.Size = New System.Drawing.Size(96, 18)
        Me.LblC_101.TabIndex = 0
        Me.LblC_101.Text = "日期"
        Me.LblC_101.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblV_101
        '
        Me.LblV_101.BackColor = System.Drawing.Color.White
        Me.LblV_101.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblV_101.Location = New System.Drawing.Point(104, 16)
        Me.LblV_101.Name = "LblV_101"
        Me.LblV_101.Size = New System.Drawing.Size(142, 18)
        Me.LblV_101.TabIndex = 1
        Me.LblV_101.Text = "- - -"
        Me.LblV_101.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblC_102
        '
        Me.LblC_102.Location = New System.Drawing.Point(6, 38)
        Me.LblC_102.Name = "LblC_102"
        Me.LblC_102.Size = New System.Drawing.Size(96, 18)
        Me.LblC_102.TabIndex = 2
        Me.LblC_102.Text = "时间"
        Me.LblC_102.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblV_102
        '
        Me.LblV_102.BackColor = System.Drawing.Color.White
        Me.LblV_102.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblV_102.Location = New System.Drawing.Point(104, 38)
        Me.LblV_102.Name = "LblV_102"
        Me.LblV_102.Size = New System.Drawing.Size(142, 18)
        Me.LblV_102.TabIndex = 3
        Me.LblV_102.Text = "- - -"
        Me.LblV_102.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.LblC_31)
        Me.GroupBox3.Controls.Add(Me.LblV_31)
        Me.GroupBox3.Controls.Add(Me.LblC_32)
        Me.GroupBox3.Controls.Add(Me.LblV_32)
        Me.GroupBox3.Controls.Add(Me.LblC_33)
        Me.GroupBox3.Controls.Add(Me.LblV_33)
        Me.GroupBox3.Controls.Add(Me.LblC_34)
        Me.GroupBox3.Controls.Add(Me.LblV_34)
        Me.GroupBox3.Controls.Add(Me.LblC_35)
        Me.GroupBox3.Controls.Add(Me.LblV_35)
        Me.GroupBox3.Controls.Add(Me.LblC_36)
        Me.GroupBox3.Controls.Add(Me.LblV_36)
        Me.GroupBox3.Controls.Add(Me.LblC_37)
        Me.GroupBox3.Controls.Add(Me.LblV_37)
        Me.GroupBox3.Controls.Add(Me.LblC_38)
        Me.GroupBox3.Controls.Add(Me.LblV_38)
        Me.GroupBox3.Controls.Add(Me.LblC_39)
        Me.GroupBox3.Controls.Add(Me.LblV_39)
        Me.GroupBox3.Controls.Add(Me.LblC_310)
        Me.GroupBox3.Controls.Add(Me.LblV_310)
        Me.GroupBox3.Location = New System.Drawing.Point(260, 0)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(252, 240)
        Me.GroupBox3.TabIndex = 5
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "ECU数据"
        '
        'LblC_31
        '
        Me.LblC_31.Location = New System.Drawing.Point(6, 16)
        Me.LblC_31.Name = "LblC_31"
        Me.LblC_31.Size = New System.Drawing.Size(96, 18)
        Me.LblC_31.TabIndex = 0
        Me.LblC_31.Text = "增压压力"
        Me.LblC_31.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblV_31
        '
        Me.LblV_31.BackColor = System.Drawing.Color.White
        Me.LblV_31.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblV_31.Location = New System.Drawing.Point(104, 16)
        Me.LblV_31.Name = "LblV_31"
        Me.LblV_31.Size = New System.Drawing.Size(142, 18)
        Me.LblV_31.TabIndex = 1
        Me.LblV_31.Text = "- - -"
        Me.LblV_31.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblC_32
        '
        Me.LblC_32.Location = New System.Drawing.Point(6, 38)
        Me.LblC_32.Name = "LblC_32"
        Me.LblC_32.Size = New System.Drawing.Size(96, 18)
        Me.LblC_32.TabIndex = 2
        Me.LblC_32.Text = "冷却液温度"
        Me.LblC_32.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblV_32
        '
        Me.LblV_32.BackColor = System.Drawing.Color.White
        Me.LblV_32.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblV_32.Location = New System.Drawing.Point(104, 38)
        Me.LblV_32.Name = "LblV_32"
        Me.LblV_32.Size = New System.Drawing.Size(142, 18)
        Me.LblV_32.TabIndex = 3
        Me.LblV_32.Text = "- - -"
        Me.LblV_32.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblC_33
        '
        Me.LblC_33.Location = New System.Drawing.Point(6, 60)
        Me.LblC_33.Name = "LblC_33"
        Me.LblC_33.Size = New System.Drawing.Size(96, 18)
        Me.LblC_33.TabIndex = 4
        Me.LblC_33.Text = "排气1温度"
        Me.LblC_33.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblV_33
        '
        Me.LblV_33.BackColor = System.Drawing.Color.White
        Me.LblV_33.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblV_33.Location = New System.Drawing.Point(104, 60)
        Me.LblV_33.Name = "LblV_33"
        Me.LblV_33.Size = New System.Drawing.Size(142, 18)
        Me.LblV_33.TabIndex = 5
        Me.LblV_33.Text = "- - -"
        Me.LblV_33.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblC_34
        '
        Me.LblC_34.Location = New System.Drawing.Point(6, 82)
        Me.LblC_34.Name = "LblC_34"
        Me.LblC_34.Size = New System.Drawing.Size(96, 18)
        Me.LblC_34.TabIndex = 6
        Me.LblC_34.Text = "排气2温度"
        Me.LblC_34.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblV_34
        '
        Me.LblV_34.BackColor = System.Drawing.Color.White
        Me.LblV_34.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblV_34.Location = New System.Drawing.Point(104, 82)
        Me.LblV_34.Name = "LblV_34"
        Me.LblV_34.Size = New System.Drawing.Size(142, 18)
        Me.LblV_34.TabIndex = 7
        Me.LblV_34.Text = "- - -"
        Me.LblV_34.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblC_35
        '
        Me.LblC_35.Location = New System.Drawing.Point(6, 104)
        Me.LblC_35.Name = "LblC_35"
        Me.LblC_35.Size = New System.Drawing.Size(96, 18)
        Me.LblC_35.TabIndex = 8
        Me.LblC_35.Text = "环境温度"
        Me.LblC_35.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblV_35
        '
        Me.LblV_35.BackColor = System.Drawing.Color.White
        Me.LblV_35.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblV_35.Location = New System.Drawing.Point(104, 104)
        Me.LblV_35.Name = "LblV_35"
        Me.LblV_35.Size = New System.Drawing.Size(142, 18)
        Me.LblV_35.TabIndex = 9
        Me.LblV_35.Text = "- - -"
        Me.LblV_35.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblC_36
        '
        Me.LblC_36.Location = New System.Drawing.Point(6, 126)
        Me.LblC_36.Name = "LblC_36"
        Me.LblC_36.Size = New System.Drawing.Size(96, 18)
        Me.LblC_36.TabIndex = 10
        Me.LblC_36.Text = "环境压力"
        Me.LblC_36.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblV_36
        '
        Me.LblV_36.BackColor = System.Drawing.Color.White
        Me.LblV_36.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblV_36.Location = New System.Drawing.Point(104, 126)
        Me.LblV_36.Name = "LblV_36"
        Me.LblV_36.Size = New System.Drawing.Size(142, 18)
        Me.LblV_36.TabIndex = 11
        Me.LblV_36.Text = "- - -"
        Me.LblV_36.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblC_37
        '
        Me.LblC_37.Location = New System.Drawing.Point(6, 148)
        Me.LblC_37.Name = "LblC_37"
        Me.LblC_37.Size = New System.Drawing.Size(96, 18)
        Me.LblC_37.TabIndex = 12
        Me.LblC_37.Text = "涡轮增压器转速"
        Me.LblC_37.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblV_37
        '
        Me.LblV_37.BackColor = System.Drawing.Color.White
        Me.LblV_37.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblV_37.Location = New System.Drawing.Point(104, 148)
        Me.LblV_37.Name = "LblV_37"
        Me.LblV_37.Size = New System.Drawing.Size(142, 18)
        Me.LblV_37.TabIndex = 13
        Me.LblV_37.Text = "- - -"
        Me.LblV_37.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblC_38
        '
        Me.LblC_38.Location = New System.Drawing.Point(6, 170)
        Me.LblC_38.Name = "LblC_38"
        Me.LblC_38.Size = New System.Drawing.Size(96, 18)
        Me.LblC_38.TabIndex = 14
        Me.LblC_38.Text = "排气背压"
        Me.LblC_38.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblV_38
        '
        Me.LblV_38.BackColor = System.Drawing.Color.White
        Me.LblV_38.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblV_38.Location = New System.Drawing.Point(104, 170)
        Me.LblV_38.Name = "LblV_38"
        Me.LblV_38.Size = New System.Drawing.Size(142, 18)
        Me.LblV_38.TabIndex = 15
        Me.LblV_38.Text = "- - -"
        Me.LblV_38.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblC_39
        '
        Me.LblC_39.Location = New System.Drawing.Point(6, 192)
        Me.LblC_39.Name = "LblC_39"
        Me.LblC_39.Size = New System.Drawing.Size(96, 18)
        Me.LblC_39.TabIndex = 16
        Me.LblC_39.Text = "即时油耗"
        Me.LblC_39.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblV_39
        '
        Me.LblV_39.BackColor = System.Drawing.Color.White
        Me.LblV_39.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblV_39.Location = New System.Drawing.Point(104, 192)
        Me.LblV_39.Name = "LblV_39"
        Me.LblV_39.Size = New System.Drawing.Size(142, 18)
        Me.LblV_39.TabIndex = 17
        Me.LblV_39.Text = "- - -"
        Me.LblV_39.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblC_310
        '
        Me.LblC_310.Location = New System.Drawing.Point(6, 214)
        Me.LblC_310.Name = "LblC_310"
        Me.LblC_310.Size = New System.Drawing.Size(96, 18)
        Me.LblC_310.TabIndex = 18
        Me.LblC_310.Text = "累计油耗"
        Me.LblC_310.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblV_310
        '
        Me.LblV_310.BackColor = System.Drawing.Color.White
        Me.LblV_310.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblV_310.Location = New System.Drawing.Point(104, 214)
        Me.LblV_310.Name = "LblV_310"
        Me.LblV_310.Size = New System.Drawing.Size(142, 18)
        Me.LblV_310.TabIndex = 19
        Me.LblV_310.Text = "- - -"
        Me.LblV_310.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox11
        '
        Me.GroupBox11.Controls.Add(Me.LblC_111)
        Me.GroupBox11.Controls.Add(Me.LblV_111)
        Me.GroupBox11.Controls.Add(Me.LblC_112)
        Me.GroupBox11.Controls.Add(Me.LblV_112)
        Me.GroupBox11.Controls.Add(Me.LblC_113)
        Me.GroupBox11.Controls.Add(Me.LblV_113)
        Me.GroupBox11.Controls.Add(Me.LblC_114)
        Me.GroupBox11.Controls.Add(Me.LblV_114)
        Me.GroupBox11.Location = New System.Drawing.Point(260, 242)
        Me.GroupBox11.Name = "GroupBox11"
        Me.GroupBox11.Size = New System.Drawing.Size(252, 108)
        Me.GroupBox11.TabIndex = 6
        Me.GroupBox11.TabStop = False
        Me.GroupBox11.Text = "控制器状态"
        '
        'LblC_111
        '
        Me.LblC_111.Location = New System.Drawing.Point(6, 16)
        Me.LblC_111.Name = "LblC_111"
        Me.LblC_111.Size = New System.Drawing.Size(96, 18)
        Me.LblC_111.TabIndex = 0
        Me.LblC_111.Text = "状态"
        Me.LblC_111.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblV_111
        '
        Me.LblV_111.BackColor = System.Drawing.Color.White
        Me.LblV_111.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblV_111.Location = New System.Drawing.Point(104, 16)
        Me.LblV_111.Name = "LblV_111"
        Me.LblV_111.Size = New System.Drawing.Size(142, 18)
        Me.LblV_111.TabIndex = 1
        Me.LblV_111.Text = "- - -"
        Me.LblV_111.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblC_112
        '
        Me.LblC_112.Location = New System.Drawing.Point(6, 38)
        Me.LblC_112.Name = "LblC_112"
        Me.LblC_112.Size = New System.Drawing.Size(96, 18)
        Me.LblC_112.TabIndex = 2
        Me.LblC_112.Text = "延时"
        Me.LblC_112.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblV_112
        '
        Me.LblV_112.BackColor = System.Drawing.Color.White
        Me.LblV_112.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblV_112.Location = New System.Drawing.Point(104, 38)
        Me.LblV_112.Name = "LblV_112"
        Me.LblV_112.Size = New System.Drawing.Size(142, 18)
        Me.LblV_112.TabIndex = 3
        Me.LblV_112.Text = "- - -"
        Me.LblV_112.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblC_113
        '
        Me.LblC_113.Location = New System.Drawing.Point(6, 60)
        Me.LblC_113.Name = "LblC_113"
        Me.LblC_113.Size = New System.Drawing.Size(96, 18)
        Me.LblC_113.TabIndex = 4
        Me.LblC_113.Text = "远程起动"
        Me.LblC_113.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblV_113
        '
        Me.LblV_113.BackColor = System.Drawing.Color.White
        Me.LblV_113.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblV_113.Location = New System.Drawing.Point(104, 60)
        Me.LblV_113.Name = "LblV_113"
        Me.LblV_113.Size = New System.Drawing.Size(142, 18)
        Me.LblV_113.TabIndex = 5
        Me.LblV_113.Text = "- - -"
        Me.LblV_113.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblC_114
        '
        Me.LblC_114.Location = New System.Drawing.Point(6, 82)
        Me.LblC_114.Name = "LblC_114"
        Me.LblC_114.Size = New System.Drawing.Size(96, 18)
        Me.LblC_114.TabIndex = 6
        Me.LblC_114.Text = "远程延时"
        Me.LblC_114.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblV_114
        '
        Me.LblV_114.BackColor = System.Drawing.Color.White
        Me.LblV_114.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblV_114.Location = New System.Drawing.Point(104, 82)
        Me.LblV_114.Name = "LblV_114"
        Me.LblV_114.Size = New System.Drawing.Size(142, 18)
        Me.LblV_114.TabIndex = 7
        Me.LblV_114.Text = "- - -"
        Me.LblV_114.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox12
        '
        Me.GroupBox12.Controls.Add(Me.LblC_1201)
        Me.GroupBox12.Controls.Add(Me.LblV_1201)
        Me.GroupBox12.Controls.Add(Me.LblC_1202)
        Me.GroupBox12.Controls.Add(Me.LblV_1202)
        Me.GroupBox12.Controls.Add(Me.LblC_1203)
        Me.GroupBox12.Controls.Add(Me.LblV_1203)
        Me.GroupBox12.Controls.Add(Me.LblC_1204)
        Me.GroupBox12.Controls.Add(Me.LblV_1204)
        Me.GroupBox12.Controls.Add(Me.LblC_1205)
        Me.GroupBox12.Controls.Add(Me.LblV_1205)
        Me.GroupBox12.Location = New System.Drawing.Point(260, 352)
        Me.GroupBox12.Name = "GroupBox12"
        Me.GroupBox12.Size = New System.Drawing.Size(252, 130)
        Me.GroupBox12.TabIndex = 7
        Me.GroupBox12.TabStop = False
        Me.GroupBox12.Text = "维护倒计时"
        '
        'LblC_1201
        '
        Me.LblC_1201.Location = New System.Drawing.Point(6, 16)
        Me.LblC_1201.Name = "LblC_1201"
        Me.LblC_1201.Size = New System.Drawing.Size(96, 18)
        Me.LblC_1201.TabIndex = 0
        Me.LblC_1201.Text = "维护1"
        Me.LblC_1201.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblV_1201
        '
        Me.LblV_1201.BackColor = System.Drawing.Color.White
        Me.LblV_1201.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblV_1201.Location = New System.Drawing.Point(104, 16)
        Me.LblV_1201.Name = "LblV_1201"
        Me.LblV_1201.Size = New System.Drawing.Size(142, 18)
        Me.LblV_1201.TabIndex = 1
        Me.LblV_1201.Text = "- - -"
        Me.LblV_1201.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblC_1202
        '
        Me.LblC_1202.Location = New System.Drawing.Point(6, 38)
        Me.LblC_1202.Name = "LblC_1202"
        Me.LblC_1202.Size = New System.Drawing.Size(96, 18)
        Me.LblC_1202.TabIndex = 2
        Me.LblC_1202.Text = "维护2"
        Me.LblC_1202.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblV_1202
        '
        Me.LblV_1202.BackColor = System.Drawing.Color.White
        Me.LblV_1202.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblV_1202.Location = New System.Drawing.Point(104, 38)
        Me.LblV_1202.Name = "LblV_1202"
        Me.LblV_1202.Size = New System.Drawing.Size(142, 18)
        Me.LblV_1202.TabIndex = 3
        Me.LblV_1202.Text = "- - -"
        Me.LblV_1202.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblC_1203
        '
        Me.LblC_1203.Location = New System.Drawing.Point(6, 60)
        Me.LblC_1203.Name = "LblC_1203"
        Me.LblC_1203.Size = New System.Drawing.Size(96, 18)
        Me.LblC_1203.TabIndex = 4
        Me.LblC_1203.Text = "维护3"
        Me.LblC_1203.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblV_1203
        '
        Me.LblV_1203.BackColor = System.Drawing.Color.White
        Me.LblV_1203.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblV_1203.Location = New System.Drawing.Point(104, 60)
        Me.LblV_1203.Name = "LblV_1203"
        Me.LblV_1203.Size = New System.Drawing.Size(142, 18)
        Me.LblV_1203.TabIndex = 5
        Me.LblV_1203.Text = "- - -"
        Me.LblV_1203.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblC_1204
        '
        Me.LblC_1204.Location = New System.Drawing.Point(6, 82)
        Me.LblC_1204.Name = "LblC_1204"
        Me.LblC_1204.Size = New System.Drawing.Size(96, 18)
        Me.LblC_1204.TabIndex = 6
        Me.LblC_1204.Text = "维护4"
        Me.LblC_1204.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblV_1204
        '
        Me.LblV_1204.BackColor = System.Drawing.Color.White
        Me.LblV_1204.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblV_1204.Location = New System.Drawing.Point(104, 82)
        Me.LblV_1204.Name = "LblV_1204"
        Me.LblV_1204.Size = New System.Drawing.Size(142, 18)
        Me.LblV_1204.TabIndex = 7
        Me.LblV_1204.Text = "- - -"
        Me.LblV_1204.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblC_1205
        '
        Me.LblC_1205.Location = New System.Drawing.Point(6, 104)
        Me.LblC_1205.Name = "LblC_1205"
        Me.LblC_1205.Size = New System.Drawing.Size(96, 18)
        Me.LblC_1205.TabIndex = 8
        Me.LblC_1205.Text = "维护5"
        Me.LblC_1205.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblV_1205
        '
        Me.LblV_1205.BackColor = System.Drawing.Color.White
        Me.LblV_1205.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblV_1205.Location = New System.Drawing.Point(104, 104)
        Me.LblV_1205.Name = "LblV_1205"
        Me.LblV_1205.Size = New System.Drawing.Size(142, 18)
        Me.LblV_1205.TabIndex = 9
        Me.LblV_1205.Text = "- - -"
        Me.LblV_1205.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.Pic_Stop)
        Me.GroupBox4.Controls.Add(Me.LblC_411)
        Me.GroupBox4.Controls.Add(Me.Panel_Input)
        Me.GroupBox4.Controls.Add(Me.LblC_41)
        Me.GroupBox4.Controls.Add(Me.LblC_42)
        Me.GroupBox4.Controls.Add(Me.LblC_43)
        Me.GroupBox4.Controls.Add(Me.LblC_44)
        Me.GroupBox4.Controls.Add(Me.LblC_45)
        Me.GroupBox4.Location = New System.Drawing.Point(516, 0)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(252, 152)
        Me.GroupBox4.TabIndex = 8
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "输入口"
        '
        'Pic_Stop
        '
        Me.Pic_Stop.Image = Global.HEM4100.My.Resources.Resources.急停_断
        Me.Pic_Stop.Location = New System.Drawing.Point(6, 15)
        Me.Pic_Stop.Name = "Pic_Stop"
        Me.Pic_Stop.Size = New System.Drawing.Size(20, 20)
        Me.Pic_Stop.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.Pic_Stop.TabIndex = 0
        Me.Pic_Stop.TabStop = False
        '
        'LblC_411
        '
        Me.LblC_411.Location = New System.Drawing.Point(30, 16)
        Me.LblC_411.Name = "LblC_411"
        Me.LblC_411.Size = New System.Drawing.Size(214, 18)
        Me.LblC_411.TabIndex = 1
        Me.LblC_411.Text = "急停"
        Me.LblC_411.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel_Input
        '
        Me.Panel_Input.Controls.Add(Me.Pic_Input1)
        Me.Panel_Input.Controls.Add(Me.Pic_Input2)
        Me.Panel_Input.Controls.Add(Me.Pic_Input3)
        Me.Panel_Input.Controls.Add(Me.Pic_Input4)
        Me.Panel_Input.Controls.Add(Me.Pic_Input5)
        Me.Panel_Input.Location = New System.Drawing.Point(6, 37)
        Me.Panel_Input.Name = "Panel_Input"
        Me.Panel_Input.Size = New System.Drawing.Size(20, 108)
        Me.Panel_Input.TabIndex = 2
        '
        'Pic_Input1
        '
        Me.Pic_Input1.Image = Global.HEM4100.My.Resources.Resources.Led_Q_gray
        Me.Pic_Input1.Location = New System.Drawing.Point(0, 0)
        Me.Pic_Input1.Name = "Pic_Input1"
        Me.Pic_Input1.Size = New System.Drawing.Size(20, 20)
        Me.Pic_Input1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.Pic_Input1.TabIndex = 0
        Me.Pic_Input1.TabStop = False
        '
        'Pic_Input2
        '
        Me.Pic_Input2.Image = Global.HEM4100.My.Resources.Resources.Led_Q_gray
        Me.Pic_Input2.Location = New System.Drawing.Point(0, 22)
        Me.Pic_Input2.Name = "Pic_Input2"
        Me.Pic_Input2.Size = New System.Drawing.Size(20, 20)
        Me.Pic_Input2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.Pic_Input2.TabIndex = 1
        Me.Pic_Input2.TabStop = False
        '
        'Pic_Input3
        '
        Me.Pic_Input3.Image = Global.HEM4100.My.Resources.Resources.Led_Q_gray
        Me.Pic_Input3.Location = New System.Drawing.Point(0, 44)
        Me.Pic_Input3.Name = "Pic_Input3"
        Me.Pic_Input3.Size = New System.Drawing.Size(20, 20)
        Me.Pic_Input3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.Pic_Input3.TabIndex = 2
        Me.Pic_Input3.TabStop = False
        '
        'Pic_Input4
        '
        Me.Pic_Input4.Image = Global.HEM4100.My.Resources.Resources.Led_Q_gray
        Me.Pic_Input4.Location = New System.Drawing.Point(0, 66)
        Me.Pic_Input4.Name = "Pic_Input4"
        Me.Pic_Input4.Size = New System.Drawing.Size(20, 20)
        Me.Pic_Input4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.Pic_Input4.TabIndex = 3
        Me.Pic_Input4.TabStop = False
        '
        'Pic_Input5
        '
        Me.Pic_Input5.Image = Global.HEM4100.My.Resources.Resources.Led_Q_gray
        Me.Pic_Input5.Location = New System.Drawing.Point(0, 88)
        Me.Pic_Input5.Name = "Pic_Input5"
        Me.Pic_Input5.Size = New System.Drawing.Size(20, 20)
        Me.Pic_Input5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.Pic_Input5.TabIndex = 4
        Me.Pic_Input5.TabStop = False
        '
        'LblC_41
        '
        Me.LblC_41.Location = New System.Drawing.Point(30, 38)
        Me.LblC_41.Name = "LblC_41"
        Me.LblC_41.Size = New System.Drawing.Size(214, 18)
        Me.LblC_41.TabIndex = 3
        Me.LblC_41.Text = "输入口1"
        Me.LblC_41.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblC_42
        '
        Me.LblC_42.Location = New System.Drawing.Point(30, 60)
        Me.LblC_42.Name = "LblC_42"
        Me.LblC_42.Size = New System.Drawing.Size(214, 18)
        Me.LblC_42.TabIndex = 4
        Me.LblC_42.Text = "输入口2"
        Me.LblC_42.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblC_43
        '
        Me.LblC_43.Location = New System.Drawing.Point(30, 82)
        Me.LblC_43.Name = "LblC_43"
        Me.LblC_43.Size = New System.Drawing.Size(214, 18)
        Me.LblC_43.TabIndex = 5
        Me.LblC_43.Text = "输入口3"
        Me.LblC_43.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblC_44
        '
        Me.LblC_44.Location = New System.Drawing.Point(30, 104)
        Me.LblC_44.Name = "LblC_44"
        Me.LblC_44.Size = New System.Drawing.Size(214, 18)
        Me.LblC_44.TabIndex = 6
        Me.LblC_44.Text = "输入口4"
        Me.LblC_44.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblC_45
        '
        Me.LblC_45.Location = New System.Drawing.Point(30, 126)
        Me.LblC_45.Name = "LblC_45"
        Me.LblC_45.Size = New System.Drawing.Size(214, 18)
        Me.LblC_45.TabIndex = 7
        Me.LblC_45.Text = "输入口5"
        Me.LblC_45.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.Panel_Output)
        Me.GroupBox8.Controls.Add(Me.LblC_81)
        Me.GroupBox8.Controls.Add(Me.Btn_11)
        Me.GroupBox8.Controls.Add(Me.Btn_12)
        Me.GroupBox8.Controls.Add(Me.LblC_82)
        Me.GroupBox8.Controls.Add(Me.Btn_21)
        Me.GroupBox8.Controls.Add(Me.Btn_22)
        Me.GroupBox8.Controls.Add(Me.LblC_83)
        Me.GroupBox8.Controls.Add(Me.Btn_31)
        Me.GroupBox8.Controls.Add(Me.Btn_32)
        Me.GroupBox8.Controls.Add(Me.LblC_84)
        Me.GroupBox8.Controls.Add(Me.Btn_41)
        Me.GroupBox8.Controls.Add(Me.Btn_42)
        Me.GroupBox8.Controls.Add(Me.LblC_85)
        Me.GroupBox8.Controls.Add(Me.Btn_51)
        Me.GroupBox8.Controls.Add(Me.Btn_52)
        Me.GroupBox8.Controls.Add(Me.LblC_86)
        Me.GroupBox8.Controls.Add(Me.Btn_61)
        Me.GroupBox8.Controls.Add(Me.Btn_62)
        Me.GroupBox8.Controls.Add(Me.Pic_Start)
        Me.GroupBox8.Controls.Add(Me.LblC_Start)
        Me.GroupBox8.Location = New System.Drawing.Point(516, 154)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(252, 174)
        Me.GroupBox8.TabIndex = 9
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "输出口"
        '
        'Panel_Output
        '
        Me.Panel_Output.Controls.Add(Me.Pic_Output1)
        Me.Panel_Output.Controls.Add(Me.Pic_Output2)
        Me.Panel_Output.Controls.Add(Me.Pic_Output3)
        Me.Panel_Output.Controls.Add(Me.Pic_Output4)
        Me.Panel_Output.Controls.Add(Me.Pic_Output5)
        Me.Panel_Output.Controls.Add(Me.Pic_Output6)
        Me.Panel_Output.Location = New System.Drawing.Point(6, 15)
        Me.Panel_Output.Name = "Panel_Output"
        Me.Panel_Output.Size = New System.Drawing.Size(20, 130)
        Me.Panel_Output.TabIndex = 0
        '
        'Pic_Output1
        '
        Me.Pic_Output1.Image = Global.HEM4100.My.Resources.Resources.Led_Q_gray
        Me.Pic_Output1.Location = New System.Drawing.Point(0, 0)
        Me.Pic_Output1.Name = "Pic_Output1"
        Me.Pic_Output1.Size = New System.Drawing.Size(20, 20)
        Me.Pic_Output1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.Pic_Output1.TabIndex = 0
        Me.Pic_Output1.TabStop = False
        '
        'Pic_Output2
        '
        Me.Pic_Output2.Image = Global.HEM4100.My.Resources.Resources.Led_Q_gray
        Me.Pic_Output2.Location = New System.Drawing.Point(0, 22)
        Me.Pic_Output2.Name = "Pic_Output2"
        Me.Pic_Output2.Size = New System.Drawing.Size(20, 20)
        Me.Pic_Output2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.Pic_Output2.TabIndex = 1
        Me.Pic_Output2.TabStop = False
        '
        'Pic_Output3
        '
        Me.Pic_Output3.Image = Global.HEM4100.My.Resources.Resources.Led_Q_gray
        Me.Pic_Output3.Location = New System.Drawing.Point(0, 44)
        Me.Pic_Output3.Name = "Pic_Output3"
        Me.Pic_Output3.Size = New System.Drawing.Size(20, 20)
        Me.Pic_Output3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.Pic_Output3.TabIndex = 2
        Me.Pic_Output3.TabStop = False
        '
        'Pic_Output4
        '
        Me.Pic_Output4.Image = Global.HEM4100.My.Resources.Resources.Led_Q_gray
        Me.Pic_Output4.Location = New System.Drawing.Point(0, 66)
        Me.Pic_Output4.Name = "Pic_Output4"
        Me.Pic_Output4.Size = New System.Drawing.Size(20, 20)
        Me.Pic_Output4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.Pic_Output4.TabIndex = 3
        Me.Pic_Output4.TabStop = False
        '
        'Pic_Output5
        '
        Me.Pic_Output5.Image = Global.HEM4100.My.Resources.Resources.Led_Q_gray
        Me.Pic_Output5.Location = New System.Drawing.Point(0, 88)
        Me.Pic_Output5.Name = "Pic_Output5"
        Me.Pic_Output5.Size = New System.Drawing.Size(20, 20)
        Me.Pic_Output5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.Pic_Output5.TabIndex = 4
        Me.Pic_Output5.TabStop = False
        '
        'Pic_Output6
        '
        Me.Pic_Output6.Image = Global.HEM4100.My.Resources.Resources.Led_Q_gray
        Me.Pic_Output6.Location = New System.Drawing.Point(0, 110)
        Me.Pic_Output6.Name = "Pic_Output6"
        Me.Pic_Output6.Size = New System.Drawing.Size(20, 20)
        Me.Pic_Output6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.Pic_Output6.TabIndex = 5
        Me.Pic_Output6.TabStop = False
        '
        'LblC_81
        '
        Me.LblC_81.Location = New System.Drawing.Point(30, 16)
        Me.LblC_81.Name = "LblC_81"
        Me.LblC_81.Size = New System.Drawing.Size(94, 18)
        Me.LblC_81.TabIndex = 1
        Me.LblC_81.Text = "输出口1"
        Me.LblC_81.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Btn_11
        '
        Me.Btn_11.Enabled = False
        Me.Btn_11.Location = New System.Drawing.Point(128, 14)
        Me.Btn_11.Name = "Btn_11"
        Me.Btn_11.Size = New System.Drawing.Size(56, 22)
        Me.Btn_11.TabIndex = 2
        Me.Btn_11.Text = "闭合"
        Me.Btn_11.UseVisualStyleBackColor = True
        '
        'Btn_12
        '
        Me.Btn_12.Enabled = False
        Me.Btn_12.Location = New System.Drawing.Point(188, 14)
        Me.Btn_12.Name = "Btn_12"
        Me.Btn_12.Size = New System.Drawing.Size(56, 22)
        Me.Btn_12.TabIndex = 3
        Me.Btn_12.Text = "断开"
        Me.Btn_12.UseVisualStyleBackColor = True
        '
        'LblC_82
        '
        Me.LblC_82.Location = New System.Drawing.Point(30, 38)
        Me.LblC_82.Name = "LblC_82"
        Me.LblC_82.Size = New System.Drawing.Size(94, 18)
        Me.LblC_82.TabIndex = 4
        Me.LblC_82.Text = "输出口2"
        Me.LblC_82.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Btn_21
        '
        Me.Btn_21.Enabled = False
        Me.Btn_21.Location = New System.Drawing.Point(128, 36)
        Me.Btn_21.Name = "Btn_21"
        Me.Btn_21.Size = New System.Drawing.Size(56, 22)
        Me.Btn_21.TabIndex = 5
        Me.Btn_21.Text = "闭合"
        Me.Btn_21.UseVisualStyleBackColor = True
        '
        'Btn_22
        '
        Me.Btn_22.Enabled = False
        Me.Btn_22.Location = New System.Drawing.Point(188, 36)
        Me.Btn_22.Name = "Btn_22"
        Me.Btn_22.Size = New System.Drawing.Size(56, 22)
        Me.Btn_22.TabIndex = 6
        Me.Btn_22.Text = "断开"
        Me.Btn_22.UseVisualStyleBackColor = True
        '
        'LblC_83
        '
        Me.LblC_83.Location = New System.Drawing.Point(30, 60)
        Me.LblC_83.Name = "LblC_83"
        Me.LblC_83.Size = New System.Drawing.Size(94, 18)
        Me.LblC_83.TabIndex = 7
        Me.LblC_83.Text = "输出口3"
        Me.LblC_83.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Btn_31
        '
        Me.Btn_31.Enabled = False
        Me.Btn_31.Location = New System.Drawing.Point(128, 58)
        Me.Btn_31.Name = "Btn_31"
        Me.Btn_31.Size = New System.Drawing.Size(56, 22)
        Me.Btn_31.TabIndex = 8
        Me.Btn_31.Text = "闭合"
        Me.Btn_31.UseVisualStyleBackColor = True
        '
        'Btn_32
        '
        Me.Btn_32.Enabled = False
        Me.Btn_32.Location = New System.Drawing.Point(188, 58)
        Me.Btn_32.Name = "Btn_32"
        Me.Btn_32.Size = New System.Drawing.Size(56, 22)
        Me.Btn_32.TabIndex = 9
        Me.Btn_32.Text = "断开"
        Me.Btn_32.UseVisualStyleBackColor = True
        '
        'LblC_84
        '
        Me.LblC_84.Location = New System.Drawing.Point(30, 82)
        Me.LblC_84.Name = "LblC_84"
        Me.LblC_84.Size = New System.Drawing.Size(94, 18)
        Me.LblC_84.TabIndex = 10
        Me.LblC_84.Text = "输出口4"
        Me.LblC_84.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Btn_41
        '
        Me.Btn_41.Enabled = False
        Me.Btn_41.Location = New System.Drawing.Point(128, 80)
        Me.Btn_41.Name = "Btn_41"
        Me.Btn_41.Size = New System.Drawing.Size(56, 22)
        Me.Btn_41.TabIndex = 11
        Me.Btn_41.Text = "闭合"
        Me.Btn_41.UseVisualStyleBackColor = True
        '
        'Btn_42
        '
        Me.Btn_42.Enabled = False
        Me.Btn_42.Location = New System.Drawing.Point(188, 80)
        Me.Btn_42.Name = "Btn_42"
        Me.Btn_42.Size = New System.Drawing.Size(56, 22)
        Me.Btn_42.TabIndex = 12
        Me.Btn_42.Text = "断开"
        Me.Btn_42.UseVisualStyleBackColor = True
        '
        'LblC_85
        '
        Me.LblC_85.Location = New System.Drawing.Point(30, 104)
        Me.LblC_85.Name = "LblC_85"
        Me.LblC_85.Size = New System.Drawing.Size(94, 18)
        Me.LblC_85.TabIndex = 13
        Me.LblC_85.Text = "输出口5"
        Me.LblC_85.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Btn_51
        '
        Me.Btn_51.Enabled = False
        Me.Btn_51.Location = New System.Drawing.Point(128, 102)
        Me.Btn_51.Name = "Btn_51"
        Me.Btn_51.Size = New System.Drawing.Size(56, 22)
        Me.Btn_51.TabIndex = 14
        Me.Btn_51.Text = "闭合"
        Me.Btn_51.UseVisualStyleBackColor = True
        '
        'Btn_52
        '
        Me.Btn_52.Enabled = False
        Me.Btn_52.Location = New System.Drawing.Point(188, 102)
        Me.Btn_52.Name = "Btn_52"
        Me.Btn_52.Size = New System.Drawing.Size(56, 22)
        Me.Btn_52.TabIndex = 15
        Me.Btn_52.Text = "断开"
        Me.Btn_52.UseVisualStyleBackColor = True
        '
        'LblC_86
        '
        Me.LblC_86.Location = New System.Drawing.Point(30, 126)
        Me.LblC_86.Name = "LblC_86"
        Me.LblC_86.Size = New System.Drawing.Size(94, 18)
        Me.LblC_86.TabIndex = 16
        Me.LblC_86.Text = "输出口6"
        Me.LblC_86.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Btn_61
        '
        Me.Btn_61.Enabled = False
        Me.Btn_61.Location = New System.Drawing.Point(128, 124)
        Me.Btn_61.Name = "Btn_61"
        Me.Btn_61.Size = New System.Drawing.Size(56, 22)
        Me.Btn_61.TabIndex = 17
        Me.Btn_61.Text = "闭合"
        Me.Btn_61.UseVisualStyleBackColor = True
        '
        'Btn_62
        '
        Me.Btn_62.Enabled = False
        Me.Btn_62.Location = New System.Drawing.Point(188, 124)
        Me.Btn_62.Name = "Btn_62"
        Me.Btn_62.Size = New System.Drawing.Size(56, 22)
        Me.Btn_62.TabIndex = 18
        Me.Btn_62.Text = "断开"
        Me.Btn_62.UseVisualStyleBackColor = True
        '
        'Pic_Start
        '
        Me.Pic_Start.Image = Global.HEM4100.My.Resources.Resources.Led_Q_gray
        Me.Pic_Start.Location = New System.Drawing.Point(6, 147)
        Me.Pic_Start.Name = "Pic_Start"
        Me.Pic_Start.Size = New System.Drawing.Size(20, 20)
        Me.Pic_Start.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.Pic_Start.TabIndex = 19
        Me.Pic_Start.TabStop = False
        '
        'LblC_Start
        '
        Me.LblC_Start.Location = New System.Drawing.Point(30, 148)
        Me.LblC_Start.Name = "LblC_Start"
        Me.LblC_Start.Size = New System.Drawing.Size(214, 18)
        Me.LblC_Start.TabIndex = 20
        Me.LblC_Start.Text = "远程起动"
        Me.LblC_Start.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.PictureBox6)
        Me.Panel2.Controls.Add(Me.PictureBox10)
        Me.Panel2.Controls.Add(Me.PictureBox1)
        Me.Panel2.Controls.Add(Me.PictureBox7)
        Me.Panel2.Controls.Add(Me.PictureBox11)
        Me.Panel2.Controls.Add(Me.PictureBox2)
        Me.Panel2.Controls.Add(Me.PictureBox8)
        Me.Panel2.Controls.Add(Me.PictureBox12)
        Me.Panel2.Controls.Add(Me.PictureBox3)
        Me.Panel2.Controls.Add(Me.PictureBox9)
        Me.Panel2.Controls.Add(Me.PictureBox13)
        Me.Panel2.Controls.Add(Me.PictureBox4)
        Me.Panel2.Controls.Add(Me.PictureBox14)
        Me.Panel2.Controls.Add(Me.PictureBox5)
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Location = New System.Drawing.Point(516, 330)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(252, 80)
        Me.Panel2.TabIndex = 10
        '
        'PictureBox6
        '
        Me.PictureBox6.Image = Global.HEM4100.My.Resources.Resources.Led_Q_gray
        Me.PictureBox6.Location = New System.Drawing.Point(18, 4)
        Me.PictureBox6.Name = "PictureBox6"
        Me.PictureBox6.Size = New System.Drawing.Size(20, 20)
        Me.PictureBox6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox6.TabIndex = 0
        Me.PictureBox6.TabStop = False
        '
        'PictureBox10
        '
        Me.PictureBox10.BackColor = System.Drawing.Color.IndianRed
        Me.PictureBox10.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PictureBox10.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox10.Location = New System.Drawing.Point(10, 28)
        Me.PictureBox10.Name = "PictureBox10"
        Me.PictureBox10.Size = New System.Drawing.Size(36, 36)
        Me.PictureBox10.TabIndex = 1
        Me.PictureBox10.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.IndianRed
        Me.PictureBox1.Location = New System.Drawing.Point(10, 68)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(36, 6)
        Me.PictureBox1.TabIndex = 2
        Me.PictureBox1.TabStop = False
        '
        'PictureBox7
        '
        Me.PictureBox7.Image = Global.HEM4100.My.Resources.Resources.Led_Q_gray
        Me.PictureBox7.Location = New System.Drawing.Point(66, 4)
        Me.PictureBox7.Name = "PictureBox7"
        Me.PictureBox7.Size = New System.Drawing.Size(20, 20)
        Me.PictureBox7.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox7.TabIndex = 3
        Me.PictureBox7.TabStop = False
        '
        'PictureBox11
        '
        Me.PictureBox11.BackColor = System.Drawing.Color.Silver
        Me.PictureBox11.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PictureBox11.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox11.Location = New System.Drawing.Point(58, 28)
        Me.PictureBox11.Name = "PictureBox11"
        Me.PictureBox11.Size = New System.Drawing.Size(36, 36)
        Me.PictureBox11.TabIndex = 4
        Me.PictureBox11.TabStop = False
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.Silver
        Me.PictureBox2.Location = New System.Drawing.Point(58, 68)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(36, 6)
        Me.PictureBox2.TabIndex = 5
        Me.PictureBox2.TabStop = False
        '
        'PictureBox8
        '
        Me.PictureBox8.Image = Global.HEM4100.My.Resources.Resources.Led_Q_gray
        Me.PictureBox8.Location = New System.Drawing.Point(114, 4)
        Me.PictureBox8.Name = "PictureBox8"
        Me.PictureBox8.Size = New System.Drawing.Size(20, 20)
        Me.PictureBox8.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox8.TabIndex = 6
        Me.PictureBox8.TabStop = False
        '
        'PictureBox12
        '
        Me.PictureBox12.BackColor = System.Drawing.Color.Silver
        Me.PictureBox12.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PictureBox12.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox12.Location = New System.Drawing.Point(106, 28)
        Me.PictureBox12.Name = "PictureBox12"
        Me.PictureBox12.Size = New System.Drawing.Size(36, 36)
        Me.PictureBox12.TabIndex = 7
        Me.PictureBox12.TabStop = False
        '
        'PictureBox3
        '
        Me.PictureBox3.BackColor = System.Drawing.Color.Silver
        Me.PictureBox3.Location = New System.Drawing.Point(106, 68)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(36, 6)
        Me.PictureBox3.TabIndex = 8
        Me.PictureBox3.TabStop = False
        '
        'PictureBox9
        '
        Me.PictureBox9.Image = Global.HEM4100.My.Resources.Resources.Led_Q_gray
        Me.PictureBox9.Location = New System.Drawing.Point(162, 4)
        Me.PictureBox9.Name = "PictureBox9"
        Me.PictureBox9.Size = New System.Drawing.Size(20, 20)
        Me.PictureBox9.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox9.TabIndex = 9
        Me.PictureBox9.TabStop = False
        '
        'PictureBox13
        '
        Me.PictureBox13.BackColor = System.Drawing.Color.Silver
        Me.PictureBox13.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PictureBox13.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox13.Location = New System.Drawing.Point(154, 28)
        Me.PictureBox13.Name = "PictureBox13"
        Me.PictureBox13.Size = New System.Drawing.Size(36, 36)
        Me.PictureBox13.TabIndex = 10
        Me.PictureBox13.TabStop = False
        '
        'PictureBox4
        '
        Me.PictureBox4.BackColor = System.Drawing.Color.Silver
        Me.PictureBox4.Location = New System.Drawing.Point(154, 68)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(36, 6)
        Me.PictureBox4.TabIndex = 11
        Me.PictureBox4.TabStop = False
        '
        'PictureBox14
        '
        Me.PictureBox14.BackColor = System.Drawing.Color.LimeGreen
        Me.PictureBox14.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PictureBox14.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox14.Location = New System.Drawing.Point(202, 28)
        Me.PictureBox14.Name = "PictureBox14"
        Me.PictureBox14.Size = New System.Drawing.Size(36, 36)
        Me.PictureBox14.TabIndex = 12
        Me.PictureBox14.TabStop = False
        '
        'PictureBox5
        '
        Me.PictureBox5.BackColor = System.Drawing.Color.LimeGreen
        Me.PictureBox5.Location = New System.Drawing.Point(202, 68)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Size = New System.Drawing.Size(36, 6)
        Me.PictureBox5.TabIndex = 13
        Me.PictureBox5.TabStop = False
        '
        'GroupBox15
        '
        Me.GroupBox15.Controls.Add(Me.Lbl_Alarm1)
        Me.GroupBox15.Controls.Add(Me.ListBox1)
        Me.GroupBox15.Controls.Add(Me.Lbl_Alarm4)
        Me.GroupBox15.Controls.Add(Me.ListBox4)
        Me.GroupBox15.Controls.Add(Me.Lbl_Alarm5)
        Me.GroupBox15.Controls.Add(Me.ListBox5)
        Me.GroupBox15.Location = New System.Drawing.Point(260, 486)
        Me.GroupBox15.Name = "GroupBox15"
        Me.GroupBox15.Size = New System.Drawing.Size(508, 114)
        Me.GroupBox15.TabIndex = 11
        Me.GroupBox15.TabStop = False
        Me.GroupBox15.Text = "报警"
        '
        'Lbl_Alarm1
        '
        Me.Lbl_Alarm1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Lbl_Alarm1.Location = New System.Drawing.Point(6, 16)
        Me.Lbl_Alarm1.Name = "Lbl_Alarm1"
        Me.Lbl_Alarm1.Size = New System.Drawing.Size(162, 18)
        Me.Lbl_Alarm1.TabIndex = 0
        Me.Lbl_Alarm1.Text = "停机报警"
        Me.Lbl_Alarm1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Lbl_Alarm1.Visible = False
        '
        'ListBox1
        '
        Me.ListBox1.FormattingEnabled = True
        Me.ListBox1.ItemHeight = 12
        Me.ListBox1.Location = New System.Drawing.Point(6, 36)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.Size = New System.Drawing.Size(162, 72)
        Me.ListBox1.TabIndex = 1
        Me.ListBox1.Visible = False
        '
        'Lbl_Alarm4
        '
        Me.Lbl_Alarm4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Lbl_Alarm4.Location = New System.Drawing.Point(173, 16)
        Me.Lbl_Alarm4.Name = "Lbl_Alarm4"
        Me.Lbl_Alarm4.Size = New System.Drawing.Size(162, 18)
        Me.Lbl_Alarm4.TabIndex = 2
        Me.Lbl_Alarm4.Text = "警告"
        Me.Lbl_Alarm4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Lbl_Alarm4.Visible = False
        '
        'ListBox4
        '
        Me.ListBox4.FormattingEnabled = True
        Me.ListBox4.ItemHeight = 12
        Me.ListBox4.Location = New System.Drawing.Point(173, 36)
        Me.ListBox4.Name = "ListBox4"
        Me.ListBox4.Size = New System.Drawing.Size(162, 72)
        Me.ListBox4.TabIndex = 3
        Me.ListBox4.Visible = False
        '
        'Lbl_Alarm5
        '
        Me.Lbl_Alarm5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Lbl_Alarm5.Location = New System.Drawing.Point(340, 16)
        Me.Lbl_Alarm5.Name = "Lbl_Alarm5"
        Me.Lbl_Alarm5.Size = New System.Drawing.Size(162, 18)
        Me.Lbl_Alarm5.TabIndex = 4
        Me.Lbl_Alarm5.Text = "指示"
        Me.Lbl_Alarm5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Lbl_Alarm5.Visible = False
        '
        'ListBox5
        '
        Me.ListBox5.FormattingEnabled = True
        Me.ListBox5.ItemHeight = 12
        Me.ListBox5.Location = New System.Drawing.Point(340, 36)
        Me.ListBox5.Name = "ListBox5"
        Me.ListBox5.Size = New System.Drawing.Size(162, 72)
        Me.ListBox5.TabIndex = 5
        Me.ListBox5.Visible = False
        '
        'Timer1
        '
        Me.Timer1.Interval = 500
        '
        'Frm_GensState
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(768, 600)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "Frm_GensState"
        Me.Text = "发动机状态"
        Me.Panel1.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox10.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox11.ResumeLayout(False)
        Me.GroupBox12.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        CType(Me.Pic_Stop, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel_Input.ResumeLayout(False)
        CType(Me.Pic_Input1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Pic_Input2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Pic_Input3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Pic_Input4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Pic_Input5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox8.ResumeLayout(False)
        Me.Panel_Output.ResumeLayout(False)
        CType(Me.Pic_Output1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Pic_Output2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Pic_Output3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Pic_Output4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Pic_Output5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Pic_Output6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Pic_Start, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox15.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents LblV_23 As System.Windows.Forms.Label
    Friend WithEvents LblV_22 As System.Windows.Forms.Label
    Friend WithEvents LblC_23 As System.Windows.Forms.Label
    Friend WithEvents LblC_22 As System.Windows.Forms.Label
    Friend WithEvents LblV_13 As System.Windows.Forms.Label
    Friend WithEvents LblV_11 As System.Windows.Forms.Label
    Friend WithEvents LblC_12 As System.Windows.Forms.Label
    Friend WithEvents LblC_13 As System.Windows.Forms.Label
    Friend WithEvents LblC_11 As System.Windows.Forms.Label
    Friend WithEvents LblV_12 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents LblV_36 As System.Windows.Forms.Label
    Friend WithEvents LblV_35 As System.Windows.Forms.Label
    Friend WithEvents LblV_34 As System.Windows.Forms.Label
    Friend WithEvents LblV_32 As System.Windows.Forms.Label
    Friend WithEvents LblV_33 As System.Windows.Forms.Label
    Friend WithEvents LblV_37 As System.Windows.Forms.Label
    Friend WithEvents LblV_310 As System.Windows.Forms.Label
    Friend WithEvents LblV_31 As System.Windows.Forms.Label
    Friend WithEvents LblV_38 As System.Windows.Forms.Label
    Friend WithEvents LblV_39 As System.Windows.Forms.Label
    Friend WithEvents LblC_38 As System.Windows.Forms.Label
    Friend WithEvents LblC_31 As System.Windows.Forms.Label
    Friend WithEvents LblC_33 As System.Windows.Forms.Label
    Friend WithEvents LblC_37 As System.Windows.Forms.Label
    Friend WithEvents LblC_310 As System.Windows.Forms.Label
    Friend WithEvents LblC_32 As System.Windows.Forms.Label
    Friend WithEvents LblC_39 As System.Windows.Forms.Label
    Friend WithEvents LblC_34 As System.Windows.Forms.Label
    Friend WithEvents LblC_36 As System.Windows.Forms.Label
    Friend WithEvents LblC_35 As System.Windows.Forms.Label
    Friend WithEvents GroupBox15 As System.Windows.Forms.GroupBox
    Friend WithEvents ListBox5 As System.Windows.Forms.ListBox
    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
    Friend WithEvents Lbl_Alarm4 As System.Windows.Forms.Label
    Friend WithEvents Lbl_Alarm5 As System.Windows.Forms.Label
    Friend WithEvents ListBox4 As System.Windows.Forms.ListBox
    Friend WithEvents Lbl_Alarm1 As System.Windows.Forms.Label
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents Pic_Stop As System.Windows.Forms.PictureBox
    Friend WithEvents Panel_Input As System.Windows.Forms.Panel
    Friend WithEvents Pic_Input1 As System.Windows.Forms.PictureBox
    Friend WithEvents Pic_Input2 As System.Windows.Forms.PictureBox
    Friend WithEvents Pic_Input3 As System.Windows.Forms.PictureBox
    Friend WithEvents Pic_Input4 As System.Windows.Forms.PictureBox
    Friend WithEvents Pic_Input5 As System.Windows.Forms.PictureBox
    Friend WithEvents LblC_45 As System.Windows.Forms.Label
    Friend WithEvents LblC_44 As System.Windows.Forms.Label
    Friend WithEvents LblC_43 As System.Windows.Forms.Label
    Friend WithEvents LblC_41 As System.Windows.Forms.Label
    Friend WithEvents LblC_42 As System.Windows.Forms.Label
    Friend WithEvents LblC_411 As System.Windows.Forms.Label
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents Btn_62 As System.Windows.Forms.Button
    Friend WithEvents Btn_52 As System.Windows.Forms.Button
    Friend WithEvents Btn_42 As System.Windows.Forms.Button
    Friend WithEvents Btn_32 As System.Windows.Forms.Button
    Friend WithEvents Btn_22 As System.Windows.Forms.Button
    Friend WithEvents Btn_12 As System.Windows.Forms.Button
    Friend WithEvents Btn_61 As System.Windows.Forms.Button
    Friend WithEvents Btn_51 As System.Windows.Forms.Button
    Friend WithEvents Btn_41 As System.Windows.Forms.Button
    Friend WithEvents Btn_31 As System.Windows.Forms.Button
    Friend WithEvents Btn_21 As System.Windows.Forms.Button
    Friend WithEvents Btn_11 As System.Windows.Forms.Button
    Friend WithEvents Panel_Output As System.Windows.Forms.Panel
    Friend WithEvents Pic_Output1 As System.Windows.Forms.PictureBox
    Friend WithEvents Pic_Output2 As System.Windows.Forms.PictureBox
    Friend WithEvents Pic_Output3 As System.Windows.Forms.PictureBox
End Class
