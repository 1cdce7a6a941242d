Option Strict Off
Option Explicit On
Imports SmartGenHEM.Common

Partial Public Class Frm_GensState
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' 通讯中断时的画面：数值标签显示 - - -，指示灯全灰，急停图片清空，报警列表和倒计时隐藏，
    ''' 输出口按钮不可用。列表快照清空，链路恢复后的第一次刷新会重建列表。
    ''' </summary>
    Private Sub InitView()
        ' SetValueDashes walks every nested container, so LblV labels inside group boxes and
        ' panels are reached.
        SetValueDashes(Me)
        ' This set includes the four mode indicators PictureBox6 to PictureBox9 as well as the
        ' input and output LEDs.
        For Each Pic As PictureBox In New PictureBox() {Pic_Input1, Pic_Input2, Pic_Input3, Pic_Input4, Pic_Input5, Pic_Output1, Pic_Output2, Pic_Output3, Pic_Output4, Pic_Output5, Pic_Output6, Pic_Start, PictureBox6, PictureBox7, PictureBox8, PictureBox9}
            Pic.Image = My.Resources.Led_Q_gray
        Next
        ' The stop picture is cleared rather than greyed, because there is no grey picture for it.
        Pic_Stop.Image = Nothing
        For Each Lst As ListBox In New ListBox() {ListBox1, ListBox4, ListBox5}
            Lst.Items.Clear()
            Lst.Visible = False
        Next
        Lbl_Alarm1.Visible = False
        Lbl_Alarm4.Visible = False
        Lbl_Alarm5.Visible = False
        ' Fresh empty snapshots make the first refresh after recovery see a difference whenever an
        ' alarm is active, so each list is rebuilt.
        ReDim Alarms1Str(20), Alarms4Str(20), Alarms5Str(20)
        For Each Lbl As Label In New Label() {LblC_112, LblV_112, LblC_114, LblV_114}
            Lbl.Visible = False
        Next
        ' The remote on and off buttons come back only when RemoteOutput re-enables them from the
        ' output settings.
        For Each Btn As Button In New Button() {Btn_11, Btn_12, Btn_21, Btn_22, Btn_31, Btn_32, Btn_41, Btn_42, Btn_51, Btn_52, Btn_61, Btn_62}
            Btn.Enabled = False
        Next
    End Sub

    Private Sub SetValueDashes(ByVal Parent As Control)
        ' Controls that are neither a LblV label nor a container keep their text.
        For Each Ctrl As Control In Parent.Controls
            If TypeOf Ctrl Is Label AndAlso Ctrl.Name.StartsWith("LblV") Then
                Ctrl.Text = "- - -"
            ElseIf Ctrl.HasChildren Then
                SetValueDashes(Ctrl)
            End If
        Next
    End Sub

    ''' <summary>用户标签：去掉空格和空字符后为空则视为未设。</summary>
    Private Function IsBlankLabel(ByVal S As String) As Boolean
        ' S & "" turns Nothing into "". Removing null characters lets a label made only of spaces
        ' and nulls count as unset.
        Return Trim(Replace(S & "", vbNullChar, "")) = ""
    End Function

    ''' <summary>
    ''' 可编程传感器 N（1-4，即传感器3-6）的数值。类型 0 未使用：标签变灰，显示 - - -。类型 1 温度
    ''' （有符号 °C，单位 0 °C、1 °F），2 压力（kPa，单位 0 kPa、1 bar、2 psi），3 液位（%），4 流量
    ''' （单位随流量显示单位：m³/h 或 L/s），其他类型显示原值。曲线在控制器内换算，送来的已是结果值，
    ''' 所以曲线类型不影响显示。32767、32766 显示 ++++、####。
    ''' </summary>
    Private Sub ReadConfigSensor(ByVal N As Integer, ByVal TypeIdx As Integer, ByVal CurveIdx As Integer, ByVal UnitIdx As Integer, ByVal ValueIdx As Integer, ByVal LblC As Label, ByVal LblV As Label)
        Dim SType As Integer = BigConfig_Sensor.ConfigList(TypeIdx).ModValue
        Dim SUnit As Integer = BigConfig_Sensor.ConfigList(UnitIdx).ModValue
        Dim Raw As UShort = RealTimeData(ValueIdx)
        Dim Unit As String

        ' For type 0 the method returns before the unit and value are worked out, so the value
        ' keeps its dashes.
        If SType = 0 Then
            LblC.Enabled = False
            LblV.Enabled = False
            LblV.Text = "- - -"
            Exit Sub
        End If
        LblC.Enabled = True
        LblV.Enabled = True

        ' The shared FlexibleFlowUnit is reset on each call from the current FlowUnit.
        FlexibleFlowUnit = IIf(FlowUnit = 0, "m³/h", "L/s")
        Select Case SType
            Case 1
                Unit = IIf(SUnit = 1, "°F", "°C")
            Case 2
                ' Choose is 1-based, hence the +1. Math.Min caps the index, so any SUnit of 2 or
                ' more gives psi.
                Unit = Choose(Math.Min(SUnit, 2) + 1, "kPa", "bar", "psi")
            Case 3
                Unit = "%"
            Case 4
                Unit = FlexibleFlowUnit
            Case Else
                Unit = ""
        End Select
        ' The two marker values are checked before any conversion, so they show for every sensor
        ' type.
        If Raw = 32767 Then
            LblV.Text = "++++" & Unit
        ElseIf Raw = 32766 Then
            LblV.Text = "####" & Unit
        ElseIf SType = 1 And SUnit = 1 Then
            ' The raw word is read as signed. 65526 is -10 °C, and 32 + (-10 * 1.8) = 14, shown as
            ' "14°F".
            LblV.Text = Format(32 + Cint16(Raw) * 1.8, "0") & Unit
        ElseIf SType = 1 Then
            LblV.Text = Cint16(Raw) & Unit
        ElseIf SType = 2 And SUnit = 1 Then
            ' Bar is kPa / 100, so 250 shows "2.50bar".
            LblV.Text = Format(Raw / 100, "0.00") & Unit
        ElseIf SType = 2 And SUnit >= 2 Then
            ' This matches the psi choice above. A value of 200 gives 200 * 0.145 = 29, shown as
            ' "29.0psi".
            LblV.Text = Format(Raw * 0.145, "0.0") & Unit
        Else
            ' Level, flow, kPa and any other type show the raw number unchanged.
            LblV.Text = Raw & Unit
        End If
    End Sub

    ''' <summary>
    ''' 输入口 N 的名称：用户标签；没有标签时为输入口功能名（BigConfig_Input 设置值，0 未使用除外）；
    ''' 再不然为 InputStr(N-1)。
    ''' </summary>
    Private Function GetInputString(ByVal ConfigIdx As Integer, ByVal UserLabel As String, ByVal N As Integer) As String
        ' A label that is not blank wins, with its outer spaces trimmed.
        If Not IsBlankLabel(UserLabel) Then Return Trim(UserLabel)
        ' A setting of 0, or one beyond the table, falls back to InputStr(N - 1).
        Return TableName(BigConfig_Input.ConfigList(ConfigIdx).ModValue, InputFunction_C, InputFunction_TW, InputFunction_E, InputStr(N - 1))
    End Function

    ''' <summary>输出口 N 的名称：输出口功能名（0 未使用除外），否则 OutputStr(N-1)。</summary>
    Private Function GetOutputString(ByVal ConfigIdx As Integer, ByVal N As Integer) As String
        Return TableName(BigConfig_Output.ConfigList(ConfigIdx).ModValue, OutputFunction_C, OutputFunction_TW, OutputFunction_E, OutputStr(N - 1))
    End Function

    ''' <summary>当前语言表中第 Value 项；Value 为 0 或超出表时返回 DefaultName。</summary>
    Private Function TableName(ByVal Value As Integer, ByVal Items_C() As String, ByVal Items_TW() As String, ByVal Items_E() As String, ByVal DefaultName As String) As String
        ' Only Items_C sets the upper bound, so Items_TW and Items_E must be at least as long.
        ' Value 0 always means the default name.
        If Value <= 0 Or Value > UBound(Items_C) Then Return DefaultName
        Return T(Items_C(Value), Items_TW(Value), Items_E(Value))
    End Function

    ''' <summary>输出口设为远程控制（OutputRemoteControl）时合、分按钮才可用。</summary>
    Private Sub RemoteOutput(ByVal ConfigIdx As Integer, ByVal BtnOn As Button, ByVal BtnOff As Button)
        ' Both buttons of a pair always share the same Enabled state.
        Dim Remote As Boolean = (BigConfig_Output.ConfigList(ConfigIdx).ModValue = OutputRemoteControl)
        BtnOn.Enabled = Remote
        BtnOff.Enabled = Remote
    End Sub

    ''' <summary>
    ''' 报警名：ListNo 1 停机、4 警告、5 指示。输入口项（AlarmInputBase 起 5 项）有用户标签时显示标签；
    ''' 停机和警告表的可编程传感器项（AlarmSensorBase 起 8 项，高、低交替）有用户标签时显示标签加
    ''' 高/低。其余显示 DefaultName。
    ''' </summary>
    Private Function UserConfiguredStr(ByVal ListNo As Integer, ByVal Index As Integer, ByVal DefaultName As String) As String
        Dim Lbl As String = ""
        Dim Suffix As String = ""
        ' The input range is tested first and applies to every list, including indications (5).
        If Index >= AlarmInputBase And Index < AlarmInputBase + 5 Then
            Lbl = Choose(Index - AlarmInputBase + 1, Monitor_string.开关量输入口1显示字符串, Monitor_string.开关量输入口2显示字符串, Monitor_string.开关量输入口3显示字符串, Monitor_string.开关量输入口4显示字符串, Monitor_string.开关量输入口5显示字符串)
        ElseIf ListNo <> 5 And Index >= AlarmSensorBase And Index < AlarmSensorBase + 8 Then
            ' Indices pair up per sensor. For base + 5, the offset is 5, 5 \ 2 + 1 = 3 picks 传感器5,
            ' and the odd offset gives Low.
            Lbl = Choose((Index - AlarmSensorBase) \ 2 + 1, Monitor_string.传感器3字符串, Monitor_string.传感器4字符串, Monitor_string.传感器5字符串, Monitor_string.传感器6字符串)
            If (Index - AlarmSensorBase) Mod 2 = 0 Then
                Suffix = T("高", "高", " High")
            Else
                Suffix = T("低", "低", " Low")
            End If
        End If
        ' An index outside both ranges leaves Lbl empty, so DefaultName is returned.
        If IsBlankLabel(Lbl) Then Return DefaultName
        Return Trim(Lbl) & Suffix
    End Function

    ''' <summary>Bit 位为 1 时亮红灯，否则灰灯。</summary>
    Private Sub DigitalDisplayN(ByVal Ctrl As Control, ByVal Word As UShort, ByVal Bit As Integer)
        ' Ctrl must be a PictureBox, or the cast throws.
        If BitDataN(Word, Bit) Then
            CType(Ctrl, PictureBox).Image = My.Resources.Led_Q_red
        Else
            CType(Ctrl, PictureBox).Image = My.Resources.Led_Q_gray
        End If
    End Sub

    Private Sub LedDisplayN1(ByVal Ctrl As Control, ByVal Word As UShort, ByVal Bit As Integer)
        ' Passes its arguments straight to DigitalDisplayN.
        DigitalDisplayN(Ctrl, Word, Bit)
    End Sub

    ''' <summary>寄存器的 16 位按有符号数读：65535 为 -1。</summary>
    Private Function Cint16(ByVal Value As UShort) As Short
        ' The subtraction is done in Integer so it cannot underflow. 65535 gives -1 and 32768
        ' gives -32768.
        If Value > 32767 Then
            Return CShort(CInt(Value) - 65536)
        Else
            Return CShort(Value)
        End If
    End Function
End Class
