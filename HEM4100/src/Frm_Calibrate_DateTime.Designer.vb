<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_Calibrate_DateTime
    Inherits System.Windows.Forms.Form

    'Form 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    '注意: 以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。  
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.lblContrTime = New System.Windows.Forms.Label
        Me.btnSetClock = New System.Windows.Forms.Button
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.nudRunHours = New System.Windows.Forms.NumericUpDown
        Me.Label3 = New System.Windows.Forms.Label
        Me.nudRunMinutes = New System.Windows.Forms.NumericUpDown
        Me.Label4 = New System.Windows.Forms.Label
        Me.nudStarts = New System.Windows.Forms.NumericUpDown
        Me.Label5 = New System.Windows.Forms.Label
        Me.nudFlow = New System.Windows.Forms.NumericUpDown
        Me.btnWrite = New System.Windows.Forms.Button
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Panel1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.nudRunHours, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudRunMinutes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudStarts, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudFlow, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Panel1.Controls.Add(Me.GroupBox2)
        Me.Panel1.Controls.Add(Me.GroupBox1)
        Me.Panel1.Location = New System.Drawing.Point(12, 12)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(500, 300)
        Me.Panel1.TabIndex = 0
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.btnSetClock)
        Me.GroupBox1.Controls.Add(Me.lblContrTime)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.GroupBox1.ForeColor = System.Drawing.Color.Blue
        Me.GroupBox1.Location = New System.Drawing.Point(7, 3)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(486, 95)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "日期/时间"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("宋体", 10.5!)
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(15, 28)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(77, 14)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "控制器时间"
        '
        'lblContrTime
        '
        Me.lblContrTime.AutoSize = True
        Me.lblContrTime.Font = New System.Drawing.Font("宋体", 10.5!)
        Me.lblContrTime.ForeColor = System.Drawing.Color.Black
        Me.lblContrTime.Location = New System.Drawing.Point(200, 28)
        Me.lblContrTime.Name = "lblContrTime"
        Me.lblContrTime.Size = New System.Drawing.Size(42, 14)
        Me.lblContrTime.TabIndex = 1
        Me.lblContrTime.Text = "- - -"
        '
        'btnSetClock
        '
        Me.btnSetClock.Font = New System.Drawing.Font("宋体", 10.5!)
        Me.btnSetClock.ForeColor = System.Drawing.Color.Black
        Me.btnSetClock.Location = New System.Drawing.Point(200, 55)
        Me.btnSetClock.Name = "btnSetClock"
        Me.btnSetClock.Size = New System.Drawing.Size(150, 28)
        Me.btnSetClock.TabIndex = 2
        Me.btnSetClock.Text = "设为电脑时间"
        Me.btnSetClock.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.btnWrite)
        Me.GroupBox2.Controls.Add(Me.nudFlow)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Controls.Add(Me.nudStarts)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.nudRunMinutes)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.nudRunHours)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.GroupBox2.ForeColor = System.Drawing.Color.Blue
        Me.GroupBox2.Location = New System.Drawing.Point(7, 104)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(486, 190)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "累计数据"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("宋体", 10.5!)
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(15, 30)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(119, 14)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "累计运行时间(时)"
        '
        'nudRunHours
        '
        Me.nudRunHours.Font = New System.Drawing.Font("宋体", 10.5!)
        Me.nudRunHours.Location = New System.Drawing.Point(200, 26)
        Me.nudRunHours.Maximum = New Decimal(New Integer() {-1, 0, 0, 0})
        Me.nudRunHours.Name = "nudRunHours"
        Me.nudRunHours.Size = New System.Drawing.Size(120, 23)
        Me.nudRunHours.TabIndex = 1
        Me.nudRunHours.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("宋体", 10.5!)
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(15, 62)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(119, 14)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "累计运行时间(分)"
        '
        'nudRunMinutes
        '
        Me.nudRunMinutes.Font = New System.Drawing.Font("宋体", 10.5!)
        Me.nudRunMinutes.Location = New System.Drawing.Point(200, 58)
        Me.nudRunMinutes.Maximum = New Decimal(New Integer() {59, 0, 0, 0})
        Me.nudRunMinutes.Name = "nudRunMinutes"
        Me.nudRunMinutes.Size = New System.Drawing.Size(120, 23)
        Me.nudRunMinutes.TabIndex = 3
        Me.nudRunMinutes.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("宋体", 10.5!)
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(15, 94)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(91, 14)
        Me.Label4.TabIndex = 4
        Me.Label4.Text = "累计起动次数"
        '
        'nudStarts
        '
        Me.nudStarts.Font = New System.Drawing.Font("宋体", 10.5!)
        Me.nudStarts.Location = New System.Drawing.Point(200, 90)
        Me.nudStarts.Maximum = New Decimal(New Integer() {65534, 0, 0, 0})
        Me.nudStarts.Name = "nudStarts"
        Me.nudStarts.Size = New System.Drawing.Size(120, 23)
        Me.nudStarts.TabIndex = 5
        Me.nudStarts.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("宋体", 10.5!)
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Location = New System.Drawing.Point(15, 126)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(63, 14)
        Me.Label5.TabIndex = 6
        Me.Label5.Text = "累计流量"
        '
        'nudFlow
        '
        Me.nudFlow.Font = New System.Drawing.Font("宋体", 10.5!)
        Me.nudFlow.Location = New System.Drawing.Point(200, 122)
        Me.nudFlow.Maximum = New Decimal(New Integer() {-1, 0, 0, 0})
        Me.nudFlow.Name = "nudFlow"
        Me.nudFlow.Size = New System.Drawing.Size(120, 23)
        Me.nudFlow.TabIndex = 7
        Me.nudFlow.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'btnWrite
        '
        Me.btnWrite.Font = New System.Drawing.Font("宋体", 10.5!)
        Me.btnWrite.ForeColor = System.Drawing.Color.Black
        Me.btnWrite.Location = New System.Drawing.Point(200, 153)
        Me.btnWrite.Name = "btnWrite"
        Me.btnWrite.Size = New System.Drawing.Size(120, 28)
        Me.btnWrite.TabIndex = 8
        Me.btnWrite.Text = "写入"
        Me.btnWrite.UseVisualStyleBackColor = True
        '
        'Timer1
        '
        Me.Timer1.Interval = 500
        '
        'Frm_Calibrate_DateTime
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(524, 324)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "Frm_Calibrate_DateTime"
        Me.Text = "Frm_Calibrate_DateTime"
        Me.Panel1.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.nudRunHours, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudRunMinutes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudStarts, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudFlow, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblContrTime As System.Windows.Forms.Label
    Friend WithEvents btnSetClock As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents nudRunHours As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents nudRunMinutes As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents nudStarts As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents nudFlow As System.Windows.Forms.NumericUpDown
    Friend WithEvents btnWrite As System.Windows.Forms.Button
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
End Class
