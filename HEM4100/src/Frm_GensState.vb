' A Windows Forms screen that shows generator state, with labels in simplified Chinese,
' traditional Chinese or English. It turns clicks on the relay output buttons and the panel-key
' pictures into command numbers. Each command number goes through RemoteCommand into
' Common.ComCmd.RemoteControl. On load it sets the texts with Linguister first, then runs
' InitView, and only then enables Timer1.
#Region "Option Statements"

Option Strict Off
Option Explicit On

#End Region

#Region "Imports Statements"

Imports System.Windows.Forms.Form
Imports System.Drawing
Imports System.Drawing.Color
Imports System.Windows.Forms.BorderStyle
Imports SmartGenHEM

#End Region

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Frm_GensState
    Inherits System.Windows.Forms.Form

#Region "Windows Form Designer generated code "
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
        ' The Finally makes sure the base form is disposed even if disposing the component
        ' container throws.
        Try
            If Disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(Disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

#End Region

    ''' <summary>
    ''' Each alarm array is declared with an upper bound of 20, so it has 21 slots, indexed 0 to 20.
    ''' </summary>
    Public Alarms1Str(20) As String
    Public Alarms2Str(20) As String
    Public Alarms3Str(20) As String
    Public Alarms4Str(20) As String
    Public Alarms5Str(20) As String
    ''' <summary>
    ''' Linguister fills slots 0 to 3 with the flexible sensor names, slot 4 with temperature and
    ''' slot 5 with oil pressure.
    ''' </summary>
    Private ConfigSensorStr(5) As String
    ''' <summary>
    ''' Linguister fills only slots 0 to 4 of InputStr and WHStr, and all six slots of OutputStr.
    ''' </summary>
    Private InputStr(5) As String
    Private OutputStr(5) As String
    Private WHStr(5) As String
    Private AlarmLbl(4) As String
    Private FlexibleFlowUnit As String
    Private FlowUnit As UShort
    Private Capacity As Integer

    ''' <summary>
    ''' 远程命令号（线圈地址）：面板键 0 停机、1 自动、2 手动、3 报警复位、4 起动；输出口 N 合闸
    ''' 3+2N（5、7、9、11、13、15），分闸 4+2N（6、8、10、12、14、16）。ComCmd.RemoteControl 置为命令号
    ''' + 1，由 Main_BigCycle 的 Case 4 以功能码 5 写到线圈（RemoteControl - 1）。
    ''' </summary>
    Private Sub RemoteCommand(ByVal CmdNo As Integer)
        ' The stored value is the command number plus one, so command 0 (stop) is stored as 1.
        Common.ComCmd.RemoteControl = CmdNo + 1
    End Sub

    Private Sub Btn_Output_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Btn_11.Click, Btn_12.Click, Btn_21.Click, Btn_22.Click, Btn_31.Click, Btn_32.Click, Btn_41.Click, Btn_42.Click, Btn_51.Click, Btn_52.Click, Btn_61.Click, Btn_62.Click
        ' Btn_N1 合闸、Btn_N2 分闸，N 为输出口号
        Dim Name As String = CType(sender, System.Windows.Forms.Button).Name
        ' Index 4 is the digit right after "Btn_", so only single-digit port numbers are read. For
        ' example, Btn_32 gives 3 + 2*3 = 9, plus 1 because the name ends in "2", so command 10
        ' (output 3 off) and RemoteControl becomes 11. With Option Strict Off, the Object that IIf
        ' returns is added by late binding.
        RemoteCommand(3 + 2 * CInt(Name.Substring(4, 1)) + IIf(Name.EndsWith("2"), 1, 0))
    End Sub

    ''' <summary>
    ''' All five panel-key pictures share this handler. The command comes from the name, so renaming
    ''' a picture changes the command it sends.
    ''' </summary>
    Private Sub PictureBox_Key_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox10.Click, PictureBox11.Click, PictureBox12.Click, PictureBox13.Click, PictureBox14.Click
        ' PictureBox10 停机、11 自动、12 手动、13 报警复位、14 起动
        RemoteCommand(CInt(CType(sender, System.Windows.Forms.PictureBox).Name.Substring(10)) - 10)
    End Sub

    ''' <summary>
    ''' Texts are set before InitView, and Timer1 is enabled only after both have run.
    ''' </summary>
    Private Sub Frm_GensState_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call Linguister()
        Call InitView()
        Timer1.Enabled = True
    End Sub

    ''' <summary>当前语言下的文字：简体、繁体、英文。</summary>
    Private Function T(ByVal C As String, ByVal TW As String, ByVal E As String) As String
        ' Any language other than the two Chinese options falls back to the English text.
        If Common.Language = Common._Language.简体中文 Then
            Return C
        ElseIf Common.Language = Common._Language.繁体中文 Then
            Return TW
        Else
            Return E
        End If
    End Function

    Private Sub Linguister()
        Dim i As Integer
        For i = 0 To 3
            ' The English text ends with a space, so it reads "Flexible Sensor 1". The Chinese
            ' text has no space, so the number follows directly.
            ConfigSensorStr(i) = T("可编程传感器", "可編程傳感器", "Flexible Sensor ") & (i + 1)
        Next
        ConfigSensorStr(4) = T("温度", "溫度", "Temperature")
        ConfigSensorStr(5) = T("油压", "油壓", "Oil Pressure")
        For i = 0 To 4
            InputStr(i) = T("输入口", "輸入口", "Input ") & (i + 1)
            WHStr(i) = T("维护", "維護", "Maintenance ") & (i + 1)
        Next
        For i = 0 To 5
            OutputStr(i) = T("输出口", "輸出口", "Output ") & (i + 1)
        Next
        AlarmLbl(0) = T("停机报警", "停機報警", "Shutdown Alarms")
        AlarmLbl(1) = T("紧急停机", "緊急停機", "Emergency Stop")
        AlarmLbl(2) = T("报警", "報警", "Alarms")
        AlarmLbl(3) = T("警告", "警告", "Warnings")
        AlarmLbl(4) = T("指示", "指示", "Indications")

        GroupBox1.Text = T("发动机", "發動機", "Engine")
        LblC_11.Text = T("转速", "轉速", "Engine Speed")
        LblC_12.Text = T("电池电压", "電池電壓", "Battery Voltage")
        LblC_13.Text = T("充电机电压", "充電機電壓", "Charger Voltage")
        GroupBox2.Text = T("传感器", "傳感器", "Sensors")
        ' The sensor labels reuse ConfigSensorStr, with temperature and oil pressure shown first,
        ' followed by flexible sensors 1 to 4.
        LblC_20.Text = ConfigSensorStr(4)
        LblC_21.Text = ConfigSensorStr(5)
        LblC_22.Text = ConfigSensorStr(0)
        LblC_23.Text = ConfigSensorStr(1)
        LblC_24.Text = ConfigSensorStr(2)
        LblC_25.Text = ConfigSensorStr(3)
        GroupBox3.Text = T("ECU数据", "ECU數據", "ECU Data")
        LblC_31.Text = T("增压压力", "增壓壓力", "Boost Pressure")
        LblC_32.Text = T("冷却液温度", "冷卻液溫度", "Coolant Temperature")
        LblC_33.Text = T("排气1温度", "排氣1溫度", "Exhaust 1 Temperature")
        LblC_34.Text = T("排气2温度", "排氣2溫度", "Exhaust 2 Temperature")
        LblC_35.Text = T("环境温度", "環境溫度", "Ambient Temperature")
        LblC_36.Text = T("环境压力", "環境壓力", "Ambient Pressure")
        LblC_37.Text = T("涡轮增压器转速", "渦輪增壓器轉速", "Turbo Speed")
        LblC_38.Text = T("排气背压", "排氣背壓", "Exhaust Back Pressure")
        LblC_39.Text = T("即时油耗", "即時油耗", "Fuel Rate")
        LblC_310.Text = T("累计油耗", "累計油耗", "Total Fuel Used")
        GroupBox4.Text = T("输入口", "輸入口", "Digital Inputs")
        LblC_411.Text = T("急停", "急停", "Emergency Stop")
        GroupBox8.Text = T("输出口", "輸出口", "Relay Outputs")
        ' The "On" and "Off" captions apply to the same Btn_N1 and Btn_N2 pairs that
        ' Btn_Output_Click maps to on and off commands.
        For Each Btn As System.Windows.Forms.Button In New System.Windows.Forms.Button() {Btn_11, Btn_21, Btn_31, Btn_41, Btn_51, Btn_61}
            Btn.Text = T("闭合", "閉合", "On")
        Next
        For Each Btn As System.Windows.Forms.Button In New System.Windows.Forms.Button() {Btn_12, Btn_22, Btn_32, Btn_42, Btn_52, Btn_62}
            Btn.Text = T("断开", "斷開", "Off")
        Next
        LblC_Start.Text = T("远程起动", "遠程起動", "Remote Start")
        GroupBox5.Text = T("累计数据", "累計數據", "Accumulation")
        LblC_51.Text = T("本次运行时间", "本次運行時間", "Run Time")
        LblC_52.Text = T("累计运行时间", "累計運行時間", "Total Run Time")
        LblC_53.Text = T("累计起动次数", "累計起動次數", "Total Starts")
        LblC_54.Text = T("累计停机次数", "累計停機次數", "Total Stops")
        LblC_73.Text = T("累计流量", "累計流量", "Accumulated Flow")
        LblC_74.Text = T("总累计流量", "總累計流量", "Total Flow")
        GroupBox7.Text = T("水泵", "水泵", "Pump")
        LblC_71.Text = T("水位", "水位", "Water Level")
        LblC_72.Text = T("流量", "流量", "Flow")
        GroupBox10.Text = T("日期/时间", "日期/時間", "Date/Time")
        LblC_101.Text = T("日期", "日期", "Date")
        LblC_102.Text = T("时间", "時間", "Time")
        GroupBox11.Text = T("控制器状态", "控制器狀態", "Controller Status")
        LblC_111.Text = T("状态", "狀態", "Status")
        LblC_112.Text = T("延时", "延時", "Delay")
        LblC_113.Text = T("远程起动", "遠程起動", "Remote Start")
        LblC_114.Text = T("远程延时", "遠程延時", "Remote Delay")
        GroupBox12.Text = T("维护倒计时", "維護倒計時", "Maintenance Due In")
        GroupBox15.Text = T("报警", "報警", "Alarms")
        ' 面板键（PictureBox10 至 14）及其旁的键名条（PictureBox1 至 5）
        Dim Keys() As String = {T("停机", "停機", "Stop"), T("自动", "自動", "Auto"), T("手动", "手動", "Manual"), T("报警复位", "報警復位", "Alarm Reset"), T("起动", "起動", "Start")}
        Dim KeyPics() As System.Windows.Forms.PictureBox = {PictureBox10, PictureBox11, PictureBox12, PictureBox13, PictureBox14}
        Dim NamePics() As System.Windows.Forms.PictureBox = {PictureBox1, PictureBox2, PictureBox3, PictureBox4, PictureBox5}
        ' Index i in Keys, KeyPics and NamePics refers to the same key. That index also equals the
        ' command number PictureBox_Key_Click sends for PictureBox1i, so reordering one array
        ' without the others would mislabel the keys.
        For i = 0 To 4
            ToolTip1.SetToolTip(KeyPics(i), Keys(i))
            ToolTip1.SetToolTip(NamePics(i), Keys(i))
        Next
    End Sub

End Class
