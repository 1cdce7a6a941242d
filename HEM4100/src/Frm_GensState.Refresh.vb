' Refreshes the generator status form on each tick of Timer1 by turning the monitor values in
' RealTimeData and the packed flag words in BitData into label text, LED images and alarm lists.
' The handler stops the timer on entry and restarts it in Finally, so ticks do not overlap and
' polling continues even after the empty Catch swallows an exception. When ComData_Err or Com_Err
' is set, the view is reset through InitView and the tick ends early. Otherwise Get_Monitor_string
' is called before any Monitor_string caption is read. Readings equal to 32767 or 32766 are shown
' as "++++" or "####" placeholders instead of numbers, and shutdown, warning and indication bits
' are mapped through language tables into three list boxes whose headers blink.
Option Strict Off
Option Explicit On
Imports SmartGenHEM.Common
Imports SmartGenHEM.Common.ComCmd

Partial Public Class Frm_GensState
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads only shared module state (RealTimeData, BitData, the BigConfig_* lists and
    ''' Monitor_string) and writes the results into the form's controls. i, j and N are Byte
    ''' counters, which is enough because no loop below collects more than 96 entries.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Dim i As Byte, j As Byte, N As Byte
        Dim i1 As UInt16, k As UInt16
        ' Disabling the timer first stops the next tick from re-entering a refresh that is still
        ' running.
        Timer1.Enabled = False
        ' ReadMonitorData is set to the inverse of WConfig on every tick, before the communication
        ' check, so it is updated even when the rest of the refresh is skipped.
        If WConfig Then
            ReadMonitorData = False
        Else
            ReadMonitorData = True
        End If
        ' Both display units are re-read from the sensor configuration on each tick, so a changed
        ' setting takes effect at the next refresh. FlowUnit chooses the flow unit suffix further
        ' down.
        FlowUnit = BigConfig_Sensor.ConfigList(Mod_Enum_HEM4100.Config_Sensor.流量显示单位).ModValue
        Capacity = BigConfig_Sensor.ConfigList(Mod_Enum_HEM4100.Config_Sensor.浓度显示单位).ModValue

        Try


            ' On a communication or data error the view is reset and GroupBox3 and Panel2 are
            ' disabled. Panel2 is enabled again only on a later tick that finds both flags clear.
            If ComData_Err Or Com_Err Then
                InitView()
                GroupBox3.Enabled = False
                Panel2.Enabled = False
                ' Exit Sub inside Try still runs Finally, so the timer restarts and the form keeps
                ' checking the error flags.
                Exit Sub
            Else
                Panel2.Enabled = True
            End If

            ' Called before any Monitor_string field is read below. The sensor, input and
            ' maintenance captions all take their custom text from Monitor_string on this tick.
            Get_Monitor_string()
            ' 3相转速
            If RealTimeData(2) = 32767 Then
                ' Every analogue reading follows the same three-way pattern: 32767 shows "++++",
                ' 32766 shows "####", and any other value shows the scaled number with its unit.
                LblV_11.Text = "++++ r/min "
            ElseIf RealTimeData(2) = 32766 Then
                LblV_11.Text = "#### r/min "
            Else
                LblV_11.Text = RealTimeData(2) & " r/min "
            End If
            ' 100%相电压
            If RealTimeData(4) = 32767 Then
                LblV_12.Text = "++++ V"
            ElseIf RealTimeData(4) = 32766 Then
                LblV_12.Text = "#### V"
            Else
                ' The raw value is in tenths of a volt: 2305 divided by 10 and formatted with
                ' "###0.0" gives "230.5 V".
                LblV_12.Text = Format(RealTimeData(4) / 10, "###0.0") & " V "
            End If
            '======3相电压========
            If RealTimeData(3) = 32767 Then
                LblV_13.Text = "++++ V"
            ElseIf RealTimeData(3) = 32766 Then
                LblV_13.Text = "#### V"
            Else
                LblV_13.Text = Format(RealTimeData(3) / 10, "###0.0") & " V"
            End If

            '==========================
            '发动机液温
            If BigConfig_Sensor.ConfigList(1).ModValue = 0 Then
                ' When the setting at ConfigList(1) is zero, the caption and value are greyed out
                ' and the placeholder is forced, so no stale reading stays on screen.
                LblC_20.Enabled = False
                LblV_20.Enabled = False
                LblV_20.Text = "++++" & "°C,++++" & "°F"
            Else
                If RealTimeData(10) = 32767 Then
                    LblV_20.Text = "++++" & "°C,++++" & "°F"
                ElseIf RealTimeData(10) = 32766 Then
                    LblV_20.Text = "####" & "°C,####" & "°F"
                Else
                    ' Celsius is the Cint16 result of the raw word, and Fahrenheit is 32 + C × 1.8
                    ' formatted with "###". A reading of 25 gives "25°C,77°F".
                    LblV_20.Text = Cint16(RealTimeData(10)) & "°C," & Format(32 + Cint16(RealTimeData(10)) * 1.8, "###") & "°F"
                End If
                LblC_20.Enabled = True
                LblV_20.Enabled = True
            End If

            '燃油压力
            If BigConfig_Sensor.ConfigList(Mod_Enum_HEM4100.Config_Sensor.燃油压力单位).ModValue = 0 Then
                LblC_21.Enabled = False
                LblV_21.Enabled = False
                LblV_21.Text = "++++kPa,++++bar,++++psi"
            Else
                If RealTimeData(12) = 32767 Then
                    LblV_21.Text = "++++kPa,++++bar,++++psi"
                ElseIf RealTimeData(12) = 32766 Then
                    LblV_21.Text = "####kPa,####bar,####psi"
                Else
                    ' Pressure arrives in kPa and is shown three ways: 350 gives
                    ' "350kPa,3.50bar,50.75psi" (350 / 100 and 350 × 0.145).
                    LblV_21.Text = RealTimeData(12) & "kPa," & Format(RealTimeData(12) / 100, "0.00") & "bar," & Format(RealTimeData(12) * 0.145, "0.00") & "psi"
                End If
                LblC_21.Enabled = True
                LblV_21.Enabled = True
            End If
            '燃油高位
            If Trim(Monitor_string.传感器3字符串) = "" Then
                ' A caption set in the controller is preferred. If it is empty or only spaces, the
                ' default name from ConfigSensorStr is used instead, and the same fallback repeats
                ' for the next three sensors.
                LblC_22.Text = ConfigSensorStr(0)
            Else
                LblC_22.Text = Monitor_string.传感器3字符串
            End If

            ' The caption is assigned first, and then the label pair goes to ReadConfigSensor. The
            ' first argument runs from 1 to 4 across the four configurable sensors, while the
            ' config enums run from sensor 3 to sensor 6.
            ReadConfigSensor(1, Mod_Enum_HEM4100.Config_Sensor.传感器3类型, Mod_Enum_HEM4100.Config_Sensor.传感器3曲线类型, Mod_Enum_HEM4100.Config_Sensor.传感器3显示单位, [Mod_Enum_HEM4100].JianKong.传感器3数值, LblC_22, LblV_22)
            '燃油低位
            If Trim(Monitor_string.传感器4字符串) = "" Then
                LblC_23.Text = ConfigSensorStr(1)
            Else
                LblC_23.Text = Monitor_string.传感器4字符串
            End If
            ReadConfigSensor(2, Mod_Enum_HEM4100.Config_Sensor.传感器4类型, Mod_Enum_HEM4100.Config_Sensor.传感器4曲线类型, Mod_Enum_HEM4100.Config_Sensor.传感器4显示单位, [Mod_Enum_HEM4100].JianKong.传感器4数值, LblC_23, LblV_23)
            '润油压力
            If Trim(Monitor_string.传感器5字符串) = "" Then
                LblC_24.Text = ConfigSensorStr(2)
            Else
                LblC_24.Text = Monitor_string.传感器5字符串
            End If
            ReadConfigSensor(3, Mod_Enum_HEM4100.Config_Sensor.传感器5类型, Mod_Enum_HEM4100.Config_Sensor.传感器5曲线类型, Mod_Enum_HEM4100.Config_Sensor.传感器5显示单位, [Mod_Enum_HEM4100].JianKong.传感器5数值, LblC_24, LblV_24)
            '排气温度
            If Trim(Monitor_string.传感器6字符串) = "" Then
                LblC_25.Text = ConfigSensorStr(3)
            Else
                LblC_25.Text = Monitor_string.传感器6字符串
            End If
            ReadConfigSensor(4, Mod_Enum_HEM4100.Config_Sensor.传感器6类型, Mod_Enum_HEM4100.Config_Sensor.传感器6曲线类型, Mod_Enum_HEM4100.Config_Sensor.传感器6显示单位, [Mod_Enum_HEM4100].JianKong.传感器6数值, LblC_25, LblV_25)


            ' One engine setting drives the whole turbo and exhaust group: zero disables GroupBox3
            ' and blanks its values, and any other value enables it and fills every reading.
            If BigConfig_Engine.ConfigList(Mod_Enum_HEM4100.Config_Engine.涡轮增压排气压力显示单位).ModValue = 0 Then
                GroupBox3.Enabled = False
                ' The loop variable is typed Label, so every control inside GroupBox3 must be a
                ' Label. Only names starting with "LblV" are blanked, which leaves the captions
                ' unchanged.
                For Each ctrl As Label In GroupBox3.Controls
                    If ctrl.Name.StartsWith("LblV") Then
                        ctrl.Text = "- - -"
                    End If
                Next
            Else
                GroupBox3.Enabled = True
                '=========
                If RealTimeData(31) = 32767 Then
                    LblV_31.Text = "++++" & "kPa"
                ElseIf RealTimeData(31) = 32766 Then
                    LblV_31.Text = "####" & "kPa"
                Else
                    LblV_31.Text = RealTimeData(31) & "kPa"
                End If
                '冷却液温度
                If RealTimeData(32) = 32767 Then
                    LblV_32.Text = "++++" & "°C,++++" & "°F"
                ElseIf RealTimeData(32) = 32766 Then
                    LblV_32.Text = "####" & "°C,####" & "°F"
                Else
                    LblV_32.Text = Cint16(RealTimeData(32)) & "°C," & Format(32 + Cint16(RealTimeData(32)) * 1.8, "###") & "°F"
                End If
                '排气1温度
                If RealTimeData(33) = 32767 Then
                    LblV_33.Text = "++++" & "°C,++++" & "°F"
                ElseIf RealTimeData(33) = 32766 Then
                    LblV_33.Text = "####" & "°C,####" & "°F"
                Else
                    LblV_33.Text = Cint16(RealTimeData(33)) & "°C" & Format(32 + Cint16(RealTimeData(33)) * 1.8, "###") & "°F"
                End If
                '排气2温度
                If RealTimeData(34) = 32767 Then
                    LblV_34.Text = "++++" & "°C,++++" & "°F"
                ElseIf RealTimeData(34) = 32766 Then
                    LblV_34.Text = "####" & "°C,####" & "°F"
                Else
                    LblV_34.Text = Cint16(RealTimeData(34)) & "°C" & Format(32 + Cint16(RealTimeData(34)) * 1.8, "###") & "°F"
                End If

                '环境温度
                If RealTimeData(36) = 32767 Then
                    ' Label numbers do not follow data indices here: LblV_35 shows
                    ' RealTimeData(36) and LblV_36 shows RealTimeData(35), so check both sides
                    ' when moving a reading.
                    LblV_35.Text = "++++" & "°C,++++" & "°F"
                ElseIf RealTimeData(36) = 32766 Then
                    LblV_35.Text = "####" & "°C,####" & "°F"
                Else
                    LblV_35.Text = Cint16(RealTimeData(36)) & "°C" & Format(32 + Cint16(RealTimeData(36)) * 1.8, "###") & "°F"
                End If
                '环境压力
                If RealTimeData(35) = 32767 Then
                    LblV_36.Text = "++++" & "kPa"
                ElseIf RealTimeData(35) = 32766 Then
                    LblV_36.Text = "####" & "kPa"
                Else
                    LblV_36.Text = RealTimeData(35) & "kPa"
                End If
                '涡轮增压器转速
                If RealTimeData(30) = 32767 Then
                    LblV_37.Text = "++++" & "%"
                ElseIf RealTimeData(30) = 32766 Then
                    LblV_37.Text = "####" & "%"
                Else
                    LblV_37.Text = RealTimeData(30) & "%"
                End If
                '排气背压 
                If RealTimeData(29) = 32767 Then
                    LblV_38.Text = "++++" & "kPa"
                ElseIf RealTimeData(29) = 32766 Then
                    LblV_38.Text = "####" & "kPa"
                Else
                    LblV_38.Text = RealTimeData(29) & "kPa"
                End If

                '即时油耗
                If RealTimeData(37) = 32767 Then
                    LblV_39.Text = "++++" & " L/h"
                ElseIf RealTimeData(37) = 32766 Then
                    LblV_39.Text = "####" & " L/h"
                Else
                    ' Fuel rate is in tenths of L/h: 125 is shown as "12.5 L/h".
                    LblV_39.Text = Format(RealTimeData(37) / 10, "#######0.0") & " L/h"
                End If
                '累计油耗
                If (CInt(RealTimeData(39)) << 16) + RealTimeData(38) = 2147483647 Then
                    LblV_310.Text = "++++" & " L"
                ElseIf (CInt(RealTimeData(39)) << 16) + RealTimeData(38) = 2147483646 Then
                    LblV_310.Text = "####" & " L"
                Else
                    LblV_310.Text = (CInt(RealTimeData(39)) << 16) + RealTimeData(38) & " L"
                End If
            End If

            '开入5
            LblC_41.Text = GetInputString([Mod_Enum_HEM4100].Config_Input.开关量输入口1设置, Monitor_string.开关量输入口1显示字符串, 1)
            '开入4
            LblC_42.Text = GetInputString([Mod_Enum_HEM4100].Config_Input.开关量输入口2设置, Monitor_string.开关量输入口2显示字符串, 2)
            '开入3
            LblC_43.Text = GetInputString([Mod_Enum_HEM4100].Config_Input.开关量输入口3设置, Monitor_string.开关量输入口3显示字符串, 3)
            '开入2
            LblC_44.Text = GetInputString([Mod_Enum_HEM4100].Config_Input.开关量输入口4设置, Monitor_string.开关量输入口4显示字符串, 4)
            '开入1
            LblC_45.Text = GetInputString([Mod_Enum_HEM4100].Config_Input.开关量输入口5设置, Monitor_string.开关量输入口5显示字符串, 5)

            ' Captions for the five inputs come from GetInputString above, using port numbers 1 to
            ' 5. Controls are matched to status bits by their position in Panel_Input.Controls:
            ' control 0 reads the JianKong36 member named "输入口1状态", control 1 reads "输入口2状态", and
            ' so on. Enum.Parse throws if the panel holds more controls than the enum has such
            ' members, and that ends the tick in the Catch.
            For i = 0 To Panel_Input.Controls.Count - 1
                DigitalDisplayN(Panel_Input.Controls(i), BitData(35), CInt([Enum].Parse(GetType(JianKong36), "输入口" & i + 1 & "状态")))
            Next

            ' Bit 0 of BitData(35) chooses between the closed and the open emergency-stop picture.
            If BitDataN(BitData(35), 0) Then
                Pic_Stop.Image = My.Resources.急停_合
            Else
                Pic_Stop.Image = My.Resources.急停_断
            End If
            ' Output captions come from GetOutputString with port numbers 1 to 6, in the same
            ' order as the six button pairs handed to RemoteOutput below.
            LblC_81.Text = GetOutputString([Mod_Enum_HEM4100].Config_Output.开关量输出口1设置, 1)
            LblC_82.Text = GetOutputString([Mod_Enum_HEM4100].Config_Output.开关量输出口2设置, 2)
            LblC_83.Text = GetOutputString([Mod_Enum_HEM4100].Config_Output.开关量输出口3设置, 3)
            LblC_84.Text = GetOutputString([Mod_Enum_HEM4100].Config_Output.开关量输出口4设置, 4)
            LblC_85.Text = GetOutputString([Mod_Enum_HEM4100].Config_Output.开关量输出口5设置, 5)
            LblC_86.Text = GetOutputString([Mod_Enum_HEM4100].Config_Output.开关量输出口6设置, 6)

            ' Uses the same position-based mapping as the inputs, with JianKong38 members named
            ' "可编程输出口n状态". Pic_Start is then driven by the 远程启动 bit of the same word, BitData(37).
            For i = 0 To Panel_Output.Controls.Count - 1
                LedDisplayN1(Panel_Output.Controls(i), BitData(37), CInt([Enum].Parse(GetType(JianKong38), "可编程输出口" & i + 1 & "状态")))
            Next
            LedDisplayN1(Pic_Start, BitData(37), JianKong38.远程启动)
            '控制时，指示灯显示。
            RemoteOutput([Mod_Enum_HEM4100].Config_Output.开关量输出口1设置, Btn_11, Btn_12)
            ' Each RemoteOutput call pairs one output setting with its two buttons, in the same 1
            ' to 6 order as the captions.
            RemoteOutput([Mod_Enum_HEM4100].Config_Output.开关量输出口2设置, Btn_21, Btn_22)
            RemoteOutput([Mod_Enum_HEM4100].Config_Output.开关量输出口3设置, Btn_31, Btn_32)
            RemoteOutput([Mod_Enum_HEM4100].Config_Output.开关量输出口4设置, Btn_41, Btn_42)
            RemoteOutput([Mod_Enum_HEM4100].Config_Output.开关量输出口5设置, Btn_51, Btn_52)
            RemoteOutput([Mod_Enum_HEM4100].Config_Output.开关量输出口6设置, Btn_61, Btn_62)

            ' The four panel LEDs mirror bits of BitData(0): red when the bit is set, grey when it
            ' is clear.
            If BitDataN(BitData(0), [Mod_Enum_HEM4100].JianKong1.停止灯) Then
                PictureBox6.Image = My.Resources.Led_Q_red
            Else
                PictureBox6.Image = My.Resources.Led_Q_gray
            End If
            If BitDataN(BitData(0), [Mod_Enum_HEM4100].JianKong1.自动灯) Then
                PictureBox7.Image = My.Resources.Led_Q_red
            Else
                PictureBox7.Image = My.Resources.Led_Q_gray
            End If
            If BitDataN(BitData(0), [Mod_Enum_HEM4100].JianKong1.手动灯) Then
                PictureBox8.Image = My.Resources.Led_Q_red
            Else
                PictureBox8.Image = My.Resources.Led_Q_gray
            End If
            If BitDataN(BitData(0), [Mod_Enum_HEM4100].JianKong1.报警复位灯) Then
                PictureBox9.Image = My.Resources.Led_Q_red
            Else
                PictureBox9.Image = My.Resources.Led_Q_gray
            End If

            ' The status text is chosen by priority. The 降速, 升速 and 怠速运行 bits of BitData(43) are
            ' checked first, then state 0 has its own override chain, and any other state uses the
            ' GensState table for the current language. Each branch repeats the same logic for
            ' simplified Chinese, traditional Chinese and English, so a change must be made in all
            ' three.
            If BitDataN(BitData(43), [Mod_Enum_HEM4100].JianKong44.降速) Then
                If Language = _Language.简体中文 Then
                    LblV_111.Text = "降速"
                ElseIf Language = _Language.繁体中文 Then
                    LblV_111.Text = "降速"
                Else
                    LblV_111.Text = "Drop Speed"
                End If
                ' While the speed is being adjusted or the engine is idling, the countdown caption
                ' and value are hidden.
                LblC_112.Visible = False
                LblV_112.Visible = False

            ElseIf BitDataN(BitData(43), [Mod_Enum_HEM4100].JianKong44.升速) Then
                If Language = _Language.简体中文 Then
                    LblV_111.Text = "升速"
                ElseIf Language = _Language.繁体中文 Then
                    LblV_111.Text = "升速"
                Else
                    LblV_111.Text = "Raise Speed"
                End If
                LblC_112.Visible = False
                LblV_112.Visible = False
            ElseIf BitDataN(BitData(43), [Mod_Enum_HEM4100].JianKong44.怠速运行) Then
                If Language = _Language.简体中文 Then
                    LblV_111.Text = "怠速运行"
                ElseIf Language = _Language.繁体中文 Then
                    LblV_111.Text = "怠速運行"
                Else
                    LblV_111.Text = "Idle Runing"
                End If
                LblC_112.Visible = False
                LblV_112.Visible = False
            ElseIf RealTimeData(46) = 0 Then  '待机状态单独考虑
                ' With RealTimeData(46) at 0, the first matching test wins: alarm-stop inhibit,
                ' then the 禁止面板停机 setting equal to 1, then the mode and inhibit bits. The table
                ' text for state 0 is used only if none of them match. Reordering the tests
                ' changes which message appears when several bits are set together.
                If Language = _Language.简体中文 Then
                    If BitDataN(BitData(43), [Mod_Enum_HEM4100].JianKong44.报警停机后将禁止开机) Then
                        LblV_111.Text = "报警停机禁止"
                    ElseIf BigConfig_Module.ConfigList(Mod_Enum_HEM4100.Config_Module.禁止面板停机).ModValue = 1 Then
                        LblV_111.Text = "越控模式"
                    ElseIf BitDataN(BitData(43), [Mod_Enum_HEM4100].JianKong44.仪表盘运行) Then
                        LblV_111.Text = "仪表模式"
                    ElseIf BitDataN(BitData(43), [Mod_Enum_HEM4100].JianKong44.怠速模式) Then
                        LblV_111.Text = "怠速模式"
                    ElseIf BitDataN(BitData(0), [Mod_Enum_HEM4100].JianKong1.停止灯) Then
                        LblV_111.Text = "停机模式"
                    ElseIf BitDataN(BitData(0), [Mod_Enum_HEM4100].JianKong1.手动灯) Then
                        LblV_111.Text = "手动模式"
                    ElseIf BitDataN(BitData(43), [Mod_Enum_HEM4100].JianKong44.自动停机禁止) Then
                        LblV_111.Text = "自动停机禁止"
                    ElseIf BitDataN(BitData(43), [Mod_Enum_HEM4100].JianKong44.自动开机禁止) Then
                        LblV_111.Text = "自动开机禁止"
                    ElseIf BitDataN(BitData(43), [Mod_Enum_HEM4100].JianKong44.定时开机禁止) Then
                        LblV_111.Text = "定时开机禁止"
                    ElseIf BitDataN(BitData(43), [Mod_Enum_HEM4100].JianKong44.定时不开机) Then
                        LblV_111.Text = "在定时不开机时间内"
                    ElseIf BitDataN(BitData(0), [Mod_Enum_HEM4100].JianKong1.自动灯) Then
                        LblV_111.Text = "自动模式"
                    Else
                        ' Fallback when no flag matches: the GensState_C entry for state 0.
                        LblV_111.Text = GensState_C(RealTimeData(46))
                    End If
                ElseIf Language = _Language.繁体中文 Then
                    If BitDataN(BitData(43), [Mod_Enum_HEM4100].JianKong44.报警停机后将禁止开机) Then
                        LblV_111.Text = "報警停機禁止"
                    ElseIf BigConfig_Module.ConfigList(Mod_Enum_HEM4100.Config_Module.禁止面板停机).ModValue = 1 Then
                        LblV_111.Text = "越控模式"
                    ElseIf BitDataN(BitData(43), [Mod_Enum_HEM4100].JianKong44.仪表盘运行) Then
                        LblV_111.Text = "儀錶模式"
                    ElseIf BitDataN(BitData(43), [Mod_Enum_HEM4100].JianKong44.怠速模式) Then
                        LblV_111.Text = "怠速模式"
                    ElseIf BitDataN(BitData(0), [Mod_Enum_HEM4100].JianKong1.停止灯) Then
                        LblV_111.Text = "停機模式"
                    ElseIf BitDataN(BitData(0), [Mod_Enum_HEM4100].JianKong1.手动灯) Then
                        LblV_111.Text = "手動模式"
                    ElseIf BitDataN(BitData(43), [Mod_Enum_HEM4100].JianKong44.自动停机禁止) Then
                        LblV_111.Text = "自動停機禁止"
                    ElseIf BitDataN(BitData(43), [Mod_Enum_HEM4100].JianKong44.自动开机禁止) Then
                        LblV_111.Text = "自動開機禁止"
                    ElseIf BitDataN(BitData(43), [Mod_Enum_HEM4100].JianKong44.定时开机禁止) Then
                        LblV_111.Text = "定時開機禁止"
                    ElseIf BitDataN(BitData(43), [Mod_Enum_HEM4100].JianKong44.定时不开机) Then
                        LblV_111.Text = "在定時不開機時間內"
                    ElseIf BitDataN(BitData(0), [Mod_Enum_HEM4100].JianKong1.自动灯) Then
                        LblV_111.Text = "自動模式"
                    Else
                        LblV_111.Text = GensState_TW(RealTimeData(46))
                    End If
                Else
                    If BitDataN(BitData(43), [Mod_Enum_HEM4100].JianKong44.报警停机后将禁止开机) Then
                        LblV_111.Text = "Alarm Stop Inhibit"
                    ElseIf BigConfig_Module.ConfigList(Mod_Enum_HEM4100.Config_Module.禁止面板停机).ModValue = 1 Then
                        LblV_111.Text = "Override Mode"
                    ElseIf BitDataN(BitData(43), [Mod_Enum_HEM4100].JianKong44.仪表盘运行) Then
                        LblV_111.Text = "Instrument Mode"
                    ElseIf BitDataN(BitData(43), [Mod_Enum_HEM4100].JianKong44.怠速模式) Then
                        LblV_111.Text = "Idle Speed Mode"
                    ElseIf BitDataN(BitData(0), [Mod_Enum_HEM4100].JianKong1.停止灯) Then
                        LblV_111.Text = "Stop Mode"
                    ElseIf BitDataN(BitData(0), [Mod_Enum_HEM4100].JianKong1.手动灯) Then
                        LblV_111.Text = "Manual Mode"
                    ElseIf BitDataN(BitData(43), [Mod_Enum_HEM4100].JianKong44.自动停机禁止) Then
                        LblV_111.Text = "Auto Stop Inhibit"
                    ElseIf BitDataN(BitData(43), [Mod_Enum_HEM4100].JianKong44.自动开机禁止) Then
                        LblV_111.Text = "Auto Start Inhibit"
                    ElseIf BitDataN(BitData(43), [Mod_Enum_HEM4100].JianKong44.定时开机禁止) Then
                        LblV_111.Text = "Scheduled Run Inhibit"
                    ElseIf BitDataN(BitData(43), [Mod_Enum_HEM4100].JianKong44.定时不开机) Then
                        LblV_111.Text = "In Scheduled Not Run"
                    ElseIf BitDataN(BitData(0), [Mod_Enum_HEM4100].JianKong1.自动灯) Then
                        LblV_111.Text = "Auto Mode"
                    Else
                        LblV_111.Text = GensState_E(RealTimeData(46))
                    End If
                End If
                LblC_112.Visible = False
                LblV_112.Visible = False
            Else
                ' Non-zero states take their text directly from the language table indexed by
                ' RealTimeData(46), so each table needs an entry for every state number the
                ' controller sends.
                If Language = _Language.简体中文 Then
                    LblV_111.Text = GensState_C(RealTimeData(46))
                ElseIf Language = _Language.繁体中文 Then
                    LblV_111.Text = GensState_TW(RealTimeData(46))
                Else
                    LblV_111.Text = GensState_E(RealTimeData(46))
                End If
                ' States 0, 11, 12 and 17 never show a countdown. For all other states, the
                ' remaining seconds in RealTimeData(47) are shown only while non-zero.
                Select Case RealTimeData(46)
                    Case 0, 11, 12, 17
                        LblC_112.Visible = False
                        LblV_112.Visible = False
                    Case Else
                        If RealTimeData(47) = 0 Then
                            LblC_112.Visible = False
                            LblV_112.Visible = False
                        Else
                            LblC_112.Visible = True
                            LblV_112.Visible = True
                        End If
                        ' The text is written even while the labels are hidden, so it is already
                        ' current when they reappear.
                        LblV_112.Text = RealTimeData(47) & " " & "s"
                End Select


            End If

            ' A non-zero remote start state takes its text from the RemoteStartState tables. When
            ' the state is 0, the RemoteStartType table indexed by RealTimeData(50) is shown
            ' instead.
            If RealTimeData(48) <> 0 Then
                If Language = _Language.简体中文 Then
                    LblV_113.Text = RemoteStartState_C(RealTimeData(48))
                ElseIf Language = _Language.繁体中文 Then
                    LblV_113.Text = RemoteStartState_TW(RealTimeData(48))
                Else
                    LblV_113.Text = RemoteStartState_E(RealTimeData(48))
                End If
            Else
                If Language = _Language.简体中文 Then
                    LblV_113.Text = RemoteStartType_C(RealTimeData(50))
                ElseIf Language = _Language.繁体中文 Then
                    LblV_113.Text = RemoteStartType_TW(RealTimeData(50))
                Else
                    LblV_113.Text = RemoteStartType_E(RealTimeData(50))
                End If

            End If

            Select Case RealTimeData(48)
                Case 0 '无远程
                    LblC_114.Visible = False
                    LblV_114.Visible = False
                Case Else
                    ' The remote countdown uses integer division by 10: 125 shows "12 s", and any
                    ' value below 10 gives 0, which hides the labels.
                    If RealTimeData(49) \ 10 = 0 Then
                        LblC_114.Visible = False
                        LblV_114.Visible = False
                    Else
                        LblC_114.Visible = True
                        LblV_114.Visible = True
                    End If
                    LblV_114.Text = RealTimeData(49) \ 10 & " " & "s"
            End Select


            ' Hours, minutes and seconds sit in three consecutive words. "######0:" leaves the
            ' hour count unpadded while minutes and seconds get two digits, so 1234, 5 and 9 give
            ' "1234:05:09".
            LblV_51.Text = Format(RealTimeData(80), "######0:") & Format(RealTimeData(81), "00:") & Format(RealTimeData(82), "00")
            LblV_52.Text = Format(RealTimeData(53), "######0:") & Format(RealTimeData(54), "00:") & Format(RealTimeData(55), "00")
            LblV_53.Text = RealTimeData(56)
            LblV_54.Text = RealTimeData(61)

            ' FlowUnit changes only the unit suffix; the raw value is shown unchanged in both
            ' cases.
            If FlowUnit = 0 Then
                LblV_72.Text = RealTimeData(7) & "m³/h"
            Else
                LblV_72.Text = RealTimeData(7) & "L/s"
            End If
            LblV_71.Text = RealTimeData(1) & "m"
            ' Both totals join a high word shifted left by 16 with a low word. The first goes
            ' through CInt and the second through CUInt, so the second is built as an unsigned
            ' value. High 2 and low 10 give 131082 m³.
            LblV_73.Text = (CInt(RealTimeData(60)) << 16) + RealTimeData(59) & " m³"
            LblV_74.Text = ((CUInt(RealTimeData(58)) << 16) + RealTimeData(57)) & " m³"


            ' Each maintenance item uses every twentieth setting (0, 20, 40, 60, 80) as its on/off
            ' switch. A zero shows "- - -"; otherwise three words starting at 87, 90, 93, 96 and
            ' 99 are shown as hours:minutes:seconds.
            If BigConfig_Maintenance.ConfigList(0).ModValue = 0 Then
                LblV_1201.Text = "- - -"
            Else
                LblV_1201.Text = Format(RealTimeData(87), "######0:") & Format(RealTimeData(88), "00:") & Format(RealTimeData(89), "00")
            End If
            If BigConfig_Maintenance.ConfigList(20).ModValue = 0 Then
                LblV_1202.Text = "- - -"
            Else
                LblV_1202.Text = Format(RealTimeData(90), "######0:") & Format(RealTimeData(91), "00:") & Format(RealTimeData(92), "00")
            End If
            If BigConfig_Maintenance.ConfigList(40).ModValue = 0 Then
                LblV_1203.Text = "- - -"
            Else
                LblV_1203.Text = Format(RealTimeData(93), "######0:") & Format(RealTimeData(94), "00:") & Format(RealTimeData(95), "00")
            End If
            If BigConfig_Maintenance.ConfigList(60).ModValue = 0 Then
                LblV_1204.Text = "- - -"
            Else
                LblV_1204.Text = Format(RealTimeData(96), "######0:") & Format(RealTimeData(97), "00:") & Format(RealTimeData(98), "00")
            End If
            If BigConfig_Maintenance.ConfigList(80).ModValue = 0 Then
                LblV_1205.Text = "- - -"
            Else
                LblV_1205.Text = Format(RealTimeData(99), "######0:") & Format(RealTimeData(100), "00:") & Format(RealTimeData(101), "00")
            End If
            ' Maintenance captions fall back to WHStr(0) through WHStr(4) when the controller's
            ' label is blank after trimming.
            If Trim(Monitor_string.维护1标签) = "" Then
                LblC_1201.Text = WHStr(0)
            Else
                LblC_1201.Text = Monitor_string.维护1标签
            End If
            If Trim(Monitor_string.维护2标签) = "" Then
                LblC_1202.Text = WHStr(1)
            Else
                LblC_1202.Text = Monitor_string.维护2标签
            End If
            If Trim(Monitor_string.维护3标签) = "" Then
                LblC_1203.Text = WHStr(2)
            Else
                LblC_1203.Text = Monitor_string.维护3标签
            End If
            If Trim(Monitor_string.维护4标签) = "" Then
                LblC_1204.Text = WHStr(3)
            Else
                LblC_1204.Text = Monitor_string.维护4标签
            End If
            If Trim(Monitor_string.维护5标签) = "" Then
                LblC_1205.Text = WHStr(4)
            Else
                LblC_1205.Text = Monitor_string.维护5标签
            End If
            ' The year is read as two digits and prefixed with "20", and every part is padded to
            ' two places.
            LblV_101.Text = "20" & Format(RealTimeData(73), "00") & "-" & Format(RealTimeData(74), "00") & "-" & Format(RealTimeData(75), "00")
            LblV_102.Text = Format(RealTimeData(77), "00") & ":" & Format(RealTimeData(78), "00") & ":" & Format(RealTimeData(79), "00")

            ' Each array is sized to the most entries it can collect: 96 shutdown bits from six
            ' words, up to 91 warning bits, and 64 indication bits. TempStr is filled from the
            ' table for the current language, so the bit loops below need no language checks.
            Dim Alarms1(95) As String, Alarms2(20) As String, Alarms3(20) As String, Alarms4(95) As String, Alarms5(63) As String, TempStr(95) As String
            N = 0

            If Language = _Language.简体中文 Then
                For i1 = 0 To UBound(TempStr)
                    TempStr(i1) = ShutDown_C(i1)
                Next i1
            ElseIf Language = _Language.繁体中文 Then
                For i1 = 0 To UBound(TempStr)
                    TempStr(i1) = ShutDown_TW(i1)
                Next i1
            Else
                For i1 = 0 To UBound(TempStr)
                    TempStr(i1) = ShutDown_E(i1)
                Next i1
            End If
            BitDataN(BitData(0), 1)
            ' Shutdown bit j of BitData(1 + i) maps to name index i × 16 + j; for example, bit 5
            ' of BitData(4) is index 53. UserConfiguredStr receives list number 1, that index and
            ' the default name. Active entries are packed into Alarms1 in bit order, with N
            ' counting them.
            For i = 0 To 5
                For j = 0 To 15
                    If BitDataN(BitData(1 + i), j) Then
                        Alarms1(N) = UserConfiguredStr(1, i * 16 + j, TempStr(i * 16 + j))
                        N = N + 1
                    End If
                Next j
            Next i

            If N > 0 Then
                ListBox1.Visible = True
                Lbl_Alarm1.Visible = True
                Lbl_Alarm1.Text = AlarmLbl(0) & "(" & N & ")"
                ' Swapping the two colours on every tick makes the header blink at the timer's
                ' rate while any shutdown is active.
                If Lbl_Alarm1.BackColor = Color.Red Then
                    Lbl_Alarm1.BackColor = Color.White
                    Lbl_Alarm1.ForeColor = Color.Red
                Else
                    Lbl_Alarm1.BackColor = Color.Red
                    Lbl_Alarm1.ForeColor = Color.White
                End If

                ' Only the first 20 entries are compared with the list shown last time. A
                ' difference there clears and refills the whole list with all N entries, and this
                ' tick's array is kept for the next comparison. A change confined to entries after
                ' index 19 does not rebuild the list.
                For j = 0 To 19
                    If Alarms1(j) <> Alarms1Str(j) Then
                        ListBox1.Items.Clear()
                        Alarms1Str = Alarms1
                        For k = 1 To N
                            ListBox1.Items.Add(Alarms1(k - 1)) '增加一行到listbox1
                        Next k
                        Exit For
                    End If
                Next j
            Else
                ListBox1.Visible = False
                Lbl_Alarm1.Visible = False
            End If


            N = 0
            ' ReDim without Preserve gives a fresh 96-entry array before the warning names are
            ' copied in.
            ReDim TempStr(95)
            If Language = _Language.简体中文 Then
                For i1 = 0 To UBound(TempStr)
                    TempStr(i1) = Warn_C(i1)
                Next i1
            ElseIf Language = _Language.繁体中文 Then
                For i1 = 0 To UBound(TempStr)
                    TempStr(i1) = Warn_TW(i1)
                Next i1
            Else
                For i1 = 0 To UBound(TempStr)
                    TempStr(i1) = Warn_E(i1)
                Next i1
            End If

            ' Warnings come from the 80 bits of BitData(20) to BitData(24), plus bits 0 to 10 of
            ' BitData(25), which map to indices 80 to 90. The list number passed to
            ' UserConfiguredStr is 4.
            For i = 0 To 4
                For j = 0 To 15
                    If BitDataN(BitData(20 + i), j) Then
                        Alarms4(N) = UserConfiguredStr(4, i * 16 + j, TempStr(i * 16 + j))
                        N = N + 1
                    End If
                Next j
            Next i
            For j = 0 To 10
                If BitDataN(BitData(25), j) Then
                    Alarms4(N) = UserConfiguredStr(4, 80 + j, TempStr(80 + j))
                    N = N + 1
                End If
            Next j

            If N > 0 Then
                ListBox4.Visible = True
                Lbl_Alarm4.Visible = True
                Lbl_Alarm4.Text = AlarmLbl(3) & "(" & N & ")"
                ' For warnings only the background toggles, so the header flashes between yellow
                ' and white.
                If Lbl_Alarm4.BackColor = Color.Yellow Then
                    Lbl_Alarm4.BackColor = Color.White
                Else
                    Lbl_Alarm4.BackColor = Color.Yellow
                End If

                For j = 0 To 19
                    If Alarms4(j) <> Alarms4Str(j) Then
                        ListBox4.Items.Clear()
                        Alarms4Str = Alarms4
                        For k = 1 To N
                            ListBox4.Items.Add(Alarms4(k - 1)) '增加一行到listbox4
                        Next k
                        Exit For
                    End If
                Next j
            Else
                ListBox4.Visible = False
                Lbl_Alarm4.Visible = False
            End If

            N = 0
            ' Indication names need only 64 entries, matching the four words BitData(31) to
            ' BitData(34) and list number 5.
            ReDim TempStr(63)
            If Language = _Language.简体中文 Then
                For i1 = 0 To UBound(TempStr)
                    TempStr(i1) = Indicate_C(i1)
                Next i1
            ElseIf Language = _Language.繁体中文 Then
                For i1 = 0 To UBound(TempStr)
                    TempStr(i1) = Indicate_TW(i1)
                Next i1
            Else
                For i1 = 0 To UBound(TempStr)
                    TempStr(i1) = Indicate_E(i1)
                Next i1
            End If

            For i = 0 To 3
                For j = 0 To 15
                    If BitDataN(BitData(31 + i), j) Then
                        Alarms5(N) = UserConfiguredStr(5, i * 16 + j, TempStr(i * 16 + j))
                        N = N + 1
                    End If
                Next j
            Next i

            ' Uses the same blink and the same 20-entry change check as the other two lists, in
            ' green.
            If N > 0 Then
                ListBox5.Visible = True
                Lbl_Alarm5.Visible = True
                Lbl_Alarm5.Text = AlarmLbl(4) & "(" & N & ")"
                If Lbl_Alarm5.BackColor = Color.LimeGreen Then
                    Lbl_Alarm5.BackColor = Color.White
                    Lbl_Alarm5.ForeColor = Color.LimeGreen
                Else
                    Lbl_Alarm5.BackColor = Color.LimeGreen
                    Lbl_Alarm5.ForeColor = Color.White
                End If


                For j = 0 To 19
                    If Alarms5(j) <> Alarms5Str(j) Then
                        ListBox5.Items.Clear()
                        Alarms5Str = Alarms5
                        For k = 1 To N
                            ListBox5.Items.Add(Alarms5(k - 1)) '增加一行到listbox5
                        Next k
                        Exit For
                    End If
                Next j
            Else
                ListBox5.Visible = False
                Lbl_Alarm5.Visible = False
            End If
        Catch ex As Exception
        Finally
            ' Because this runs after Exit Sub or a swallowed exception as well, the next tick
            ' always follows. A failing line leaves the labels updated up to that point, and the
            ' rest stay unchanged until a later tick gets through.
            Timer1.Enabled = True
        End Try
    End Sub
End Class
