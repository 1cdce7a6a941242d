' Backs the maintenance page for five timers: it copies values between the shared
' BigConfig_Maintenance.ConfigList / Config_string tables and the form's controls, and shows each
' timer's due times against the controller clock. Load fills the combo boxes, runs ReadValue,
' reads the controller clock, then sets frmLoad and recomputes every due-time label. WriteValue
' runs on close and on re-enable when ReadValueFlag is False. ReadValue runs on re-enable when
' ReadValueFlag is True. The frmLoad flag keeps the clock-type and label-box handlers idle while
' the form is being filled for the first time. Every due-time label goes through NumDValueChanged,
' which depends on controllerClock being set first.
Imports System.Math
Partial Public Class Frm_Maintenance
    Inherits System.Windows.Forms.Form

    Private Sub Frm_Maintenance_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' 先按当前语言填下拉框，ReadValue 的 SelectedIndex 才有项可选。
        For Each Cbo As ComboBox In New ComboBox() {cboClockType1, cboClockType2, cboClockType3, cboClockType4, cboClockType5}
            AddComboItem(Cbo, ClockType_C, ClockType_TW, ClockType_E)
        Next
        For Each Cbo As ComboBox In New ComboBox() {cboAction1, cboAction1A, cboAction1B, cboAction2, cboAction2A, cboAction2B, cboAction3, cboAction3A, cboAction3B, cboAction4, cboAction4A, cboAction4B, cboAction5, cboAction5A, cboAction5B}
            AddComboItem(Cbo, MaintainAction_C, MaintainAction_TW, MaintainAction_E)
        Next
        ' No Try here, so a stored value outside a control's range or option count throws out of
        ' Load. The nudTime ValueChanged handlers have no frmLoad guard, so they already fire
        ' during this call and use whatever controllerClock holds at that moment.
        Call ReadValue()
        Call GetContrClock()
        ' Set only after ReadValue and GetContrClock, so the clock-type and text-box handlers
        ' ignore the control changes made while filling. The placeholder text put in by
        ' ReadStrValue therefore does not set WriteZKFlag.
        frmLoad = True
        ' ReadValue 时控制器时钟还未取得，到期时间按取得的时钟重算一遍。
        cboClockType1_SelectedIndexChanged(cboClockType1, EventArgs.Empty)
        cboClockType2_SelectedIndexChanged(cboClockType2, EventArgs.Empty)
        cboClockType3_SelectedIndexChanged(cboClockType3, EventArgs.Empty)
        cboClockType4_SelectedIndexChanged(cboClockType4, EventArgs.Empty)
        cboClockType5_SelectedIndexChanged(cboClockType5, EventArgs.Empty)
    End Sub

    ''' <summary>重新使能时按 ReadValueFlag 决定方向：从表读到画面，或把画面写回表。</summary>
    Private Sub Frm_Maintenance_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.EnabledChanged
        If Me.Enabled = True Then
            If Define_HEM4100.ReadValueFlag = True Then
                Call ReadValue()
            Else
                Call WriteValue()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Pushes the on-screen state back into the shared tables, so edits made since the last enable
    ''' are kept after the form closes.
    ''' </summary>
    Private Sub Frm_Maintenance_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Call WriteValue()
    End Sub

    ''' <summary>
    ''' WriteValue 的逆过程：同样每个定时器 20 项一块。表中的值须在控件的范围和选项数之内，
    ''' 否则赋值出错。
    ''' </summary>
    Private Sub ReadValue() '读取数值
        ' Slot 7 of each block is the clock type, and it is read first. Its SelectedIndexChanged
        ' handler returns early until frmLoad is set, so the order matters only after load.
        cboClockType1.SelectedIndex = BigConfig_Maintenance.ConfigList(7).IndataValue
        ' Any nonzero stored value counts as checked. WriteValue stores only 1 or 0 back.
        chkWH1.Checked = BigConfig_Maintenance.ConfigList(0).IndataValue <> 0
        nudTime1.Value = BigConfig_Maintenance.ConfigList(1).IndataValue
        cboAction1.SelectedIndex = BigConfig_Maintenance.ConfigList(2).IndataValue
        nudTime1A.Value = BigConfig_Maintenance.ConfigList(3).IndataValue
        cboAction1A.SelectedIndex = BigConfig_Maintenance.ConfigList(4).IndataValue
        nudTime1B.Value = BigConfig_Maintenance.ConfigList(5).IndataValue
        cboAction1B.SelectedIndex = BigConfig_Maintenance.ConfigList(6).IndataValue
        chkReset1.Checked = BigConfig_Maintenance.ConfigList(8).IndataValue <> 0

        cboClockType2.SelectedIndex = BigConfig_Maintenance.ConfigList(27).IndataValue
        chkWH2.Checked = BigConfig_Maintenance.ConfigList(20).IndataValue <> 0
        nudTime2.Value = BigConfig_Maintenance.ConfigList(21).IndataValue
        cboAction2.SelectedIndex = BigConfig_Maintenance.ConfigList(22).IndataValue
        nudTime2A.Value = BigConfig_Maintenance.ConfigList(23).IndataValue
        cboAction2A.SelectedIndex = BigConfig_Maintenance.ConfigList(24).IndataValue
        nudTime2B.Value = BigConfig_Maintenance.ConfigList(25).IndataValue
        cboAction2B.SelectedIndex = BigConfig_Maintenance.ConfigList(26).IndataValue
        chkReset2.Checked = BigConfig_Maintenance.ConfigList(28).IndataValue <> 0

        cboClockType3.SelectedIndex = BigConfig_Maintenance.ConfigList(47).IndataValue
        chkWH3.Checked = BigConfig_Maintenance.ConfigList(40).IndataValue <> 0
        nudTime3.Value = BigConfig_Maintenance.ConfigList(41).IndataValue
        cboAction3.SelectedIndex = BigConfig_Maintenance.ConfigList(42).IndataValue
        nudTime3A.Value = BigConfig_Maintenance.ConfigList(43).IndataValue
        cboAction3A.SelectedIndex = BigConfig_Maintenance.ConfigList(44).IndataValue
        nudTime3B.Value = BigConfig_Maintenance.ConfigList(45).IndataValue
        cboAction3B.SelectedIndex = BigConfig_Maintenance.ConfigList(46).IndataValue
        chkReset3.Checked = BigConfig_Maintenance.ConfigList(48).IndataValue <> 0

        cboClockType4.SelectedIndex = BigConfig_Maintenance.ConfigList(67).IndataValue
        chkWH4.Checked = BigConfig_Maintenance.ConfigList(60).IndataValue <> 0
        nudTime4.Value = BigConfig_Maintenance.ConfigList(61).IndataValue
        cboAction4.SelectedIndex = BigConfig_Maintenance.ConfigList(62).IndataValue
        nudTime4A.Value = BigConfig_Maintenance.ConfigList(63).IndataValue
        cboAction4A.SelectedIndex = BigConfig_Maintenance.ConfigList(64).IndataValue
        nudTime4B.Value = BigConfig_Maintenance.ConfigList(65).IndataValue
        cboAction4B.SelectedIndex = BigConfig_Maintenance.ConfigList(66).IndataValue
        chkReset4.Checked = BigConfig_Maintenance.ConfigList(68).IndataValue <> 0

        cboClockType5.SelectedIndex = BigConfig_Maintenance.ConfigList(87).IndataValue
        chkWH5.Checked = BigConfig_Maintenance.ConfigList(80).IndataValue <> 0
        nudTime5.Value = BigConfig_Maintenance.ConfigList(81).IndataValue
        cboAction5.SelectedIndex = BigConfig_Maintenance.ConfigList(82).IndataValue
        nudTime5A.Value = BigConfig_Maintenance.ConfigList(83).IndataValue
        cboAction5A.SelectedIndex = BigConfig_Maintenance.ConfigList(84).IndataValue
        nudTime5B.Value = BigConfig_Maintenance.ConfigList(85).IndataValue
        cboAction5B.SelectedIndex = BigConfig_Maintenance.ConfigList(86).IndataValue
        chkReset5.Checked = BigConfig_Maintenance.ConfigList(88).IndataValue <> 0

        ' The labels live in Config_string, outside the numeric list. An empty label is shown as
        ' the gray placeholder, and WriteValue turns that placeholder back into an empty string.
        ReadStrValue(txtBQ1, Config_string.维护1标签)
        ReadStrValue(txtBQ2, Config_string.维护2标签)
        ReadStrValue(txtBQ3, Config_string.维护3标签)
        ReadStrValue(txtBQ4, Config_string.维护4标签)
        ReadStrValue(txtBQ5, Config_string.维护5标签)
    End Sub

    ''' <summary>空标签显示灰色提示文字，否则黑色显示标签。</summary>
    Private Sub ReadStrValue(ByVal UserText As TextBox, ByVal str As String)
        ' A label made only of spaces counts as empty and is replaced by the placeholder.
        If Trim(str) = "" Then
            UserText.Text = Info(info_Text.输入维护标签)
            UserText.ForeColor = Color.FromArgb(124, 124, 124)
        Else
            UserText.Text = str
            UserText.ForeColor = Color.Black
        End If
    End Sub

    ''' <summary>
    ''' Copies every control into its ConfigList slot and the five label boxes into Config_string.
    ''' It is the inverse of ReadValue and uses the same slot numbers.
    ''' </summary>
    Private Sub WriteValue() '写入数值     
        Try
            ' Block layout for timer n starts at (n-1)*20. Offset 0 is the enable check, 1/2 the
            ' main time and action, 3/4 the A time and action, 5/6 the B time and action, 7 the
            ' clock type and 8 the reset check. For example, timer 4's B action is at 60+6 = 66.
            BigConfig_Maintenance.ConfigList(7).IndataValue = cboClockType1.SelectedIndex
            ' Checkboxes are stored as 1 or 0, the form ReadValue expects.
            BigConfig_Maintenance.ConfigList(0).IndataValue = IIf(chkWH1.Checked, 1, 0)
            BigConfig_Maintenance.ConfigList(1).IndataValue = nudTime1.Value
            BigConfig_Maintenance.ConfigList(2).IndataValue = cboAction1.SelectedIndex
            BigConfig_Maintenance.ConfigList(3).IndataValue = nudTime1A.Value
            BigConfig_Maintenance.ConfigList(4).IndataValue = cboAction1A.SelectedIndex
            BigConfig_Maintenance.ConfigList(5).IndataValue = nudTime1B.Value
            BigConfig_Maintenance.ConfigList(6).IndataValue = cboAction1B.SelectedIndex
            BigConfig_Maintenance.ConfigList(8).IndataValue = IIf(chkReset1.Checked, 1, 0)

            BigConfig_Maintenance.ConfigList(27).IndataValue = cboClockType2.SelectedIndex
            BigConfig_Maintenance.ConfigList(20).IndataValue = IIf(chkWH2.Checked, 1, 0)
            BigConfig_Maintenance.ConfigList(21).IndataValue = nudTime2.Value
            BigConfig_Maintenance.ConfigList(22).IndataValue = cboAction2.SelectedIndex
            BigConfig_Maintenance.ConfigList(23).IndataValue = nudTime2A.Value
            BigConfig_Maintenance.ConfigList(24).IndataValue = cboAction2A.SelectedIndex
            BigConfig_Maintenance.ConfigList(25).IndataValue = nudTime2B.Value
            BigConfig_Maintenance.ConfigList(26).IndataValue = cboAction2B.SelectedIndex
            BigConfig_Maintenance.ConfigList(28).IndataValue = IIf(chkReset2.Checked, 1, 0)

            BigConfig_Maintenance.ConfigList(47).IndataValue = cboClockType3.SelectedIndex
            BigConfig_Maintenance.ConfigList(40).IndataValue = IIf(chkWH3.Checked, 1, 0)
            BigConfig_Maintenance.ConfigList(41).IndataValue = nudTime3.Value
            BigConfig_Maintenance.ConfigList(42).IndataValue = cboAction3.SelectedIndex
            BigConfig_Maintenance.ConfigList(43).IndataValue = nudTime3A.Value
            BigConfig_Maintenance.ConfigList(44).IndataValue = cboAction3A.SelectedIndex
            BigConfig_Maintenance.ConfigList(45).IndataValue = nudTime3B.Value
            BigConfig_Maintenance.ConfigList(46).IndataValue = cboAction3B.SelectedIndex
            BigConfig_Maintenance.ConfigList(48).IndataValue = IIf(chkReset3.Checked, 1, 0)

            BigConfig_Maintenance.ConfigList(67).IndataValue = cboClockType4.SelectedIndex
            BigConfig_Maintenance.ConfigList(60).IndataValue = IIf(chkWH4.Checked, 1, 0)
            BigConfig_Maintenance.ConfigList(61).IndataValue = nudTime4.Value
            BigConfig_Maintenance.ConfigList(62).IndataValue = cboAction4.SelectedIndex
            BigConfig_Maintenance.ConfigList(63).IndataValue = nudTime4A.Value
            BigConfig_Maintenance.ConfigList(64).IndataValue = cboAction4A.SelectedIndex
            BigConfig_Maintenance.ConfigList(65).IndataValue = nudTime4B.Value
            BigConfig_Maintenance.ConfigList(66).IndataValue = cboAction4B.SelectedIndex
            BigConfig_Maintenance.ConfigList(68).IndataValue = IIf(chkReset4.Checked, 1, 0)

            BigConfig_Maintenance.ConfigList(87).IndataValue = cboClockType5.SelectedIndex
            BigConfig_Maintenance.ConfigList(80).IndataValue = IIf(chkWH5.Checked, 1, 0)
            BigConfig_Maintenance.ConfigList(81).IndataValue = nudTime5.Value
            BigConfig_Maintenance.ConfigList(82).IndataValue = cboAction5.SelectedIndex
            BigConfig_Maintenance.ConfigList(83).IndataValue = nudTime5A.Value
            BigConfig_Maintenance.ConfigList(84).IndataValue = cboAction5A.SelectedIndex
            BigConfig_Maintenance.ConfigList(85).IndataValue = nudTime5B.Value
            BigConfig_Maintenance.ConfigList(86).IndataValue = cboAction5B.SelectedIndex
            BigConfig_Maintenance.ConfigList(88).IndataValue = IIf(chkReset5.Checked, 1, 0)

            ' Maps only the current-language placeholder to an empty label. The WriteStrValue
            ' calls below run afterwards and set the same five fields again, so their result is
            ' what remains.
            Config_string.维护1标签 = IIf(txtBQ1.Text = Info(info_Text.输入维护标签), "", txtBQ1.Text)
            Config_string.维护2标签 = IIf(txtBQ2.Text = Info(info_Text.输入维护标签), "", txtBQ2.Text)
            Config_string.维护3标签 = IIf(txtBQ3.Text = Info(info_Text.输入维护标签), "", txtBQ3.Text)
            Config_string.维护4标签 = IIf(txtBQ4.Text = Info(info_Text.输入维护标签), "", txtBQ4.Text)
            Config_string.维护5标签 = IIf(txtBQ5.Text = Info(info_Text.输入维护标签), "", txtBQ5.Text)
            ' Also writes the left-trimmed text back into each box, so the screen shows exactly
            ' what was stored.
            WriteStrValue(txtBQ1, 1)
            WriteStrValue(txtBQ2, 2)
            WriteStrValue(txtBQ3, 3)
            WriteStrValue(txtBQ4, 4)
            WriteStrValue(txtBQ5, 5)
           
        Catch ex As Exception
            ' Any failure skips the remaining assignments, but slots already written keep their
            ' new values. The error is only shown in a message box, not rethrown, so closing or
            ' re-enabling goes on.
            MsgBox(ex.Message & vbCr & "Error:" & Me.Name & ".WriteValue", MsgBoxStyle.Critical)
        End Try
    End Sub

    ''' <summary>
    ''' Stores one label box into the Config_string field picked by inputindex (1 to 5). Any other
    ''' index stores nothing.
    ''' </summary>
    Private Sub WriteStrValue(ByRef UserText As TextBox, ByVal inputindex As Integer)
        Dim str As String

        ' The placeholder in any of the three languages counts as "no label". A placeholder left
        ' over after a language switch is therefore still saved as empty. Example: the box holds
        ' the English placeholder while the language is C, so str becomes "".
        If Not (UserText.Text = info_Text_C(info_Text.输入维护标签) Or UserText.Text = info_Text_TW(info_Text.输入维护标签) Or UserText.Text = info_Text_E(info_Text.输入维护标签)) Then
            str = LTrim(UserText.Text)
            UserText.Text = str
        Else
            str = ""
        End If
        ' Only leading spaces are removed. Trailing spaces are kept in the stored label.
        Select Case inputindex
            Case 1
                Config_string.维护1标签 = str
            Case 2
                Config_string.维护2标签 = str
            Case 3
                Config_string.维护3标签 = str
            Case 4
                Config_string.维护4标签 = str
            Case 5
                Config_string.维护5标签 = str
        End Select

    End Sub


    ''' <summary>
    ''' Updates only the main due-time label. The A and B labels of timer 1 also depend on nudTime1
    ''' but are refreshed only by their own controls or by the clock-type handler.
    ''' </summary>
    Private Sub nudTime1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudTime1.ValueChanged
        NumDValueChanged(cboClockType1, nudTime1.Value, lblWH_Time1)
    End Sub

    ''' <summary>
    ''' Sets controllerClock, the base time for every due-time label, from the controller's
    ''' real-time data. If either communication error flag is set, it falls back to the PC's local
    ''' time.
    ''' </summary>
    Private Sub GetContrClock()
        Dim str As String
        If (SmartGenHEM.Common.ComData_Err Or SmartGenHEM.Common.Com_Err) Then
            controllerClock = Date.Now
            Exit Sub
        End If
        ' Each field is formatted to at least two digits and then cut to its last two, so a value
        ' of 124 becomes "24".
        str = Microsoft.VisualBasic.Right(Format(RealTimeData(73), "00"), 2)
        ' Mod keeps each field within its width: month 0–12, day 0–31, hour 0–23, minute and
        ' second 0–59. It does not make the date valid, so month 0 or day 0 still leads to a Parse
        ' exception, which is not caught here.
        str += " - " & Microsoft.VisualBasic.Right(Format(RealTimeData(74) Mod 13, "00"), 2)
        str += " - " & Microsoft.VisualBasic.Right(Format(RealTimeData(75) Mod 32, "00"), 2)
        ' Prefixing "20" turns the two-digit year into a 21st-century year. Example: year 24,
        ' month 3, day 7, hour 9, minute 5, second 0 builds "2024 - 03 - 07 09:05:00".
        str = "20" + str
        str += " " & Microsoft.VisualBasic.Right(Format(RealTimeData(77) Mod 24, "00"), 2)
        str += ":" & Microsoft.VisualBasic.Right(Format(RealTimeData(78) Mod 60, "00"), 2)
        str += ":" & Microsoft.VisualBasic.Right(Format(RealTimeData(79) Mod 60, "00"), 2)
        ' RealTimeData index 76 is skipped when the string is built. The parsed value replaces
        ' controllerClock for all later label updates until GetContrClock runs again.
        controllerClock = DateTime.Parse(str)
    End Sub

    ''' <summary>
    ''' Shows the time numTime hours after controllerClock in lblDisplay, or hides the label when
    ''' the clock type is index 0. Passing a Decimal from a NumericUpDown narrows it to Int16, so a
    ''' value outside that range throws here.
    ''' </summary>
    Private Sub NumDValueChanged(ByVal comClockType As ComboBox, ByVal numTime As Int16, ByRef lblDisplay As Label)
        If comClockType.SelectedIndex = 0 Then
            lblDisplay.Visible = False
        Else
            Dim dat As Date
            ' numTime can be negative when an A or B time exceeds the main time. The label then
            ' shows a time before the controller clock.
            dat = DateAdd(DateInterval.Hour, numTime, controllerClock)
            ' Minutes and seconds are dropped from the shown time. Example: clock 2024-03-07 09:05
            ' plus 30 hours gives 2024-03-08 15:05, displayed as the date followed by 15:00:00.
            lblDisplay.Text = dat.Date & " " & dat.Hour & ":00:00"
            lblDisplay.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Shared by all five label boxes. A box left empty or holding only spaces gets the gray
    ''' placeholder back. If this changes the text, TextChanged also fires and sets WriteZKFlag.
    ''' </summary>
    Private Sub txtBQ1_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtBQ1.LostFocus, txtBQ2.LostFocus, txtBQ3.LostFocus, txtBQ4.LostFocus, txtBQ5.LostFocus
        If Not frmLoad Then Exit Sub

        Dim userText As TextBox = sender
        If Trim(userText.Text) = "" Or userText.Text = Info(info_Text.输入维护标签) Then
            userText.Text = Info(info_Text.输入维护标签)
            userText.ForeColor = Color.FromArgb(124, 124, 124)
        End If
    End Sub

    ''' <summary>
    ''' Only a mouse click clears the placeholder for typing. Tabbing into the box leaves the
    ''' placeholder text in place.
    ''' </summary>
    Private Sub txtBQ1_MouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtBQ1.MouseClick, txtBQ2.MouseClick, txtBQ3.MouseClick, txtBQ4.MouseClick, txtBQ5.MouseClick
        If Not frmLoad Then Exit Sub

        Dim userText As TextBox = sender
        If userText.Text = Info(info_Text.输入维护标签) Then
            userText.Text = ""
            userText.ForeColor = Color.Black
        End If
    End Sub

    Private Sub txtBQ1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtBQ1.TextChanged, txtBQ2.TextChanged, txtBQ3.TextChanged, txtBQ4.TextChanged, txtBQ5.TextChanged
        If Not frmLoad Then Exit Sub
        Define_HEM4100.WriteZKFlag = True   '标签改动：下次写配置时先写新增的字

        Dim userText As TextBox = sender
        ' The placeholder itself is not limited by ChkTxtMaxByte, so only real label text goes
        ' through the 20 check.
        If userText.Text <> Info(info_Text.输入维护标签) Then
            ChkTxtMaxByte(userText, 20)
        End If
    End Sub
    ''' <summary>
    ''' The A and B labels take the main time minus their own time. Example: main 100 and A 10 give
    ''' a label 90 hours after the controller clock.
    ''' </summary>
    Private Sub nudTime2A_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudTime2A.ValueChanged
        NumDValueChanged(cboClockType2, nudTime2.Value - nudTime2A.Value, lblWH_Time2A)
    End Sub

    Private Sub nudTime1B_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudTime1B.ValueChanged
        NumDValueChanged(cboClockType1, nudTime1.Value - nudTime1B.Value, lblWH_Time1B)
    End Sub

    Private Sub nudTime2_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudTime2.ValueChanged
        NumDValueChanged(cboClockType2, nudTime2.Value, lblWH_Time2)
    End Sub

    Private Sub nudTime2B_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudTime2B.ValueChanged
        NumDValueChanged(cboClockType2, nudTime2.Value - nudTime2B.Value, lblWH_Time2B)
    End Sub

    Private Sub nudTime3B_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudTime3B.ValueChanged
        NumDValueChanged(cboClockType3, nudTime3.Value - nudTime3B.Value, lblWH_Time3B)
    End Sub

    Private Sub nudTime3A_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudTime3A.ValueChanged
        NumDValueChanged(cboClockType3, nudTime3.Value - nudTime3A.Value, lblWH_Time3A)
    End Sub

    Private Sub nudTime4A_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudTime4A.ValueChanged
        NumDValueChanged(cboClockType4, nudTime4.Value - nudTime4A.Value, lblWH_Time4A)
    End Sub

    Private Sub nudTime4B_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudTime4B.ValueChanged
        NumDValueChanged(cboClockType4, nudTime4.Value - nudTime4B.Value, lblWH_Time4B)
    End Sub

    Private Sub nudTime5B_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudTime5B.ValueChanged
        NumDValueChanged(cboClockType5, nudTime5.Value - nudTime5B.Value, lblWH_Time5B)
    End Sub

    Private Sub nudTime5A_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudTime5A.ValueChanged
        NumDValueChanged(cboClockType5, nudTime5.Value - nudTime5A.Value, lblWH_Time5A)
    End Sub

    Private Sub nudTime5_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudTime5.ValueChanged
        NumDValueChanged(cboClockType5, nudTime5.Value, lblWH_Time5)
    End Sub

    Private Sub nudTime4_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudTime4.ValueChanged
        NumDValueChanged(cboClockType4, nudTime4.Value, lblWH_Time4)
    End Sub

    Private Sub nudTime3_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudTime3.ValueChanged
        NumDValueChanged(cboClockType3, nudTime3.Value, lblWH_Time3)
    End Sub

    Private Sub nudTime1A_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudTime1A.ValueChanged
        NumDValueChanged(cboClockType1, nudTime1.Value - nudTime1A.Value, lblWH_Time1A)
    End Sub

    ''' <summary>
    ''' Recomputes all three due-time labels of a timer at once. Choosing index 0 hides all three.
    ''' Load calls these handlers directly after GetContrClock so the labels use the controller's
    ''' clock rather than the value held during ReadValue.
    ''' </summary>
    Private Sub cboClockType1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboClockType1.SelectedIndexChanged
        If Not frmLoad Then Exit Sub

        ' The order of these three calls does not matter, because each call writes a different
        ' label. Timer 1 lists A first, while the other timers list the main label first.
        NumDValueChanged(cboClockType1, nudTime1.Value - nudTime1A.Value, lblWH_Time1A)
        NumDValueChanged(cboClockType1, nudTime1.Value, lblWH_Time1)
        NumDValueChanged(cboClockType1, nudTime1.Value - nudTime1B.Value, lblWH_Time1B)
    End Sub

    Private Sub cboClockType2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboClockType2.SelectedIndexChanged
        If Not frmLoad Then Exit Sub

        NumDValueChanged(cboClockType2, nudTime2.Value, lblWH_Time2)
        NumDValueChanged(cboClockType2, nudTime2.Value - nudTime2A.Value, lblWH_Time2A)
        NumDValueChanged(cboClockType2, nudTime2.Value - nudTime2B.Value, lblWH_Time2B)
    End Sub

    Private Sub cboClockType3_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboClockType3.SelectedIndexChanged
        If Not frmLoad Then Exit Sub

        NumDValueChanged(cboClockType3, nudTime3.Value, lblWH_Time3)
        NumDValueChanged(cboClockType3, nudTime3.Value - nudTime3A.Value, lblWH_Time3A)
        NumDValueChanged(cboClockType3, nudTime3.Value - nudTime3B.Value, lblWH_Time3B)
    End Sub

    Private Sub cboClockType4_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboClockType4.SelectedIndexChanged
        If Not frmLoad Then Exit Sub

        NumDValueChanged(cboClockType4, nudTime4.Value, lblWH_Time4)
        NumDValueChanged(cboClockType4, nudTime4.Value - nudTime4A.Value, lblWH_Time4A)
        NumDValueChanged(cboClockType4, nudTime4.Value - nudTime4B.Value, lblWH_Time4B)
    End Sub

    Private Sub cboClockType5_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboClockType5.SelectedIndexChanged
        If Not frmLoad Then Exit Sub

        NumDValueChanged(cboClockType5, nudTime5.Value, lblWH_Time5)
        NumDValueChanged(cboClockType5, nudTime5.Value - nudTime5A.Value, lblWH_Time5A)
        NumDValueChanged(cboClockType5, nudTime5.Value - nudTime5B.Value, lblWH_Time5B)
    End Sub

End Class
