' A Windows Forms page for editing engine, cranking, self-priming pump and speed-adjust settings
' that live in the shared Define_HEM4100 configuration lists. On load it fills the four combo
' boxes, sets captions for the current language, copies the stored values into the controls
' through ReadValue and starts a timer that shows one live reading. Whenever the form becomes
' enabled it either reloads from the lists or writes back to them, depending on
' Define_HEM4100.ReadValueFlag, and closing the form always writes back. The combo and check box
' handlers only enable or disable dependent controls, so stored values change only in WriteValue.
Imports SmartGenHEM

Public Class Frm_Engine
    ''' <summary>
    ''' Holds the start-success condition code that WriteValue stores in ConfigList(35). Being a
    ''' form field, it keeps its last value (0 at first) whenever none of the three check-box cases
    ''' in WriteValue matches.
    ''' </summary>
    Dim sucessIndex As Byte

    ''' <summary>
    ''' Nothing happens when the form is disabled. On re-enable, the shared flag decides whether the
    ''' controls are refreshed from the lists or the lists are updated from the controls.
    ''' </summary>
    Private Sub Frm_Engine_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.EnabledChanged
        If Me.Enabled = True Then
            If Define_HEM4100.ReadValueFlag = True Then
                Call ReadValue()
            Else
                Call WriteValue()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Writing on close keeps edits in the shared lists even if the form is never re-enabled.
    ''' </summary>
    Private Sub Frm_Engine_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Call WriteValue()
    End Sub

    ''' <summary>
    ''' The combo boxes must be filled before ReadValue runs, because setting SelectedIndex on an
    ''' empty ComboBox raises ArgumentOutOfRangeException. The timer starts last, so the live label
    ''' is only polled once the controls hold their values.
    ''' </summary>
    Private Sub Frm_Engine_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Common_HEM4100.AddComboItem(ComboBox1, ParaSet_HEM4100.EngineType_C, ParaSet_HEM4100.EngineType_TW, ParaSet_HEM4100.EngineType_E)
        Common_HEM4100.AddComboItem(ComboBox2, ParaSet_HEM4100.SelfprimingPumpType_C, ParaSet_HEM4100.SelfprimingPumpType_TW, ParaSet_HEM4100.SelfprimingPumpType_E)
        Common_HEM4100.AddComboItem(ComboBox3, ParaSet_HEM4100.SpeedSignal_C, ParaSet_HEM4100.SpeedSignal_TW, ParaSet_HEM4100.SpeedSignal_E)
        Common_HEM4100.AddComboItem(ComboBox4, ParaSet_HEM4100.AdjSpeedType_C, ParaSet_HEM4100.AdjSpeedType_TW, ParaSet_HEM4100.AdjSpeedType_E)

        Call Linguister()
        Call ReadValue()
        Timer1.Enabled = True
    End Sub

    ''' <summary>
    ''' Setting each SelectedIndex raises that combo's SelectedIndexChanged, so the dependent panels
    ''' and groups are enabled to match the stored values. Scaled entries are divided back for
    ''' display: a stored 1185 in ConfigList(3) appears as 118.5. NumericUpDown.Value raises an
    ''' exception if the result falls outside the control's range.
    ''' </summary>
    Private Sub ReadValue()
        ' Any nonzero stored value checks the box, but WriteValue always stores exactly 1 or 0.
        CheckBox1.Checked = Define_HEM4100.BigConfig_Engine.ConfigList(41).IndataValue <> 0

        ComboBox1.SelectedIndex = Define_HEM4100.BigConfig_Engine.ConfigList(0).IndataValue
        NumericUpDown1.Value = Define_HEM4100.BigConfig_Engine.ConfigList(3).IndataValue / 10
        EditConfig_1.CValue = Define_HEM4100.BigConfig_Engine.ConfigList(4).IndataValue
        EditConfig_6.CValue = Define_HEM4100.BigConfig_Engine.ConfigList(56).IndataValue
        ComboBox3.SelectedIndex = Define_HEM4100.BigConfig_Engine.ConfigList(1).IndataValue
        NumericUpDown3.Value = Define_HEM4100.BigConfig_Engine.ConfigList(2).IndataValue / 100

        NumericUpDown2.Value = Define_HEM4100.BigConfig_Engine.ConfigList(34).IndataValue
        EditConfig_4.CValue = Define_HEM4100.BigConfig_Engine.ConfigList(37).IndataValue
        EditConfig_5.CValue = Define_HEM4100.BigConfig_Engine.ConfigList(38).IndataValue

        ComboBox2.SelectedIndex = Define_HEM4100.BigConfig_Engine.ConfigList(53).IndataValue
        EditConfig_2.CValue = Define_HEM4100.BigConfig_Engine.ConfigList(54).IndataValue
        EditConfig_3.CValue = Define_HEM4100.BigConfig_Engine.ConfigList(55).IndataValue

        ' These two values come from the speed-adjust list, not the engine list, and WriteValue
        ' writes them back to the same entries.
        ComboBox4.SelectedIndex = Define_HEM4100.BigConfig_AdjSpeed.ConfigList(6).IndataValue
        EditConfig_7.CValue = Define_HEM4100.BigConfig_AdjSpeed.ConfigList(12).IndataValue

        ' ConfigList(35) is not copied directly; selectCheck turns its code into the two check-box
        ' states.
        Call selectCheck()
    End Sub

    ''' <summary>
    ''' Mirrors ReadValue with the same indices and the inverse scaling, so 118.5 is stored as 1185
    ''' and 0.25 in NumericUpDown3 is stored as 25. The start-success code in ConfigList(35) is
    ''' rebuilt from the two check boxes.
    ''' </summary>
    Private Sub WriteValue()
        ' IIf returns an Object that holds 1 or 0, which is then assigned to IndataValue.
        Define_HEM4100.BigConfig_Engine.ConfigList(41).IndataValue = Microsoft.VisualBasic.IIf(CheckBox1.Checked = True, 1, 0)

        Define_HEM4100.BigConfig_Engine.ConfigList(0).IndataValue = ComboBox1.SelectedIndex
        Define_HEM4100.BigConfig_Engine.ConfigList(3).IndataValue = NumericUpDown1.Value * 10
        Define_HEM4100.BigConfig_Engine.ConfigList(4).IndataValue = EditConfig_1.CValue
        Define_HEM4100.BigConfig_Engine.ConfigList(56).IndataValue = EditConfig_6.CValue
        Define_HEM4100.BigConfig_Engine.ConfigList(1).IndataValue = ComboBox3.SelectedIndex
        Define_HEM4100.BigConfig_Engine.ConfigList(2).IndataValue = NumericUpDown3.Value * 100

        Define_HEM4100.BigConfig_Engine.ConfigList(34).IndataValue = NumericUpDown2.Value
        Define_HEM4100.BigConfig_Engine.ConfigList(37).IndataValue = EditConfig_4.CValue
        Define_HEM4100.BigConfig_Engine.ConfigList(38).IndataValue = EditConfig_5.CValue

        ' Only CheckBox2 gives 0, only CheckBox3 gives 1, and both give 2, matching the decoding
        ' in selectCheck. With neither box checked, no case applies and the previous sucessIndex
        ' is written again.
        If CheckBox2.Checked = True And CheckBox3.Checked = False Then
            sucessIndex = 0
        End If

        If CheckBox2.Checked = False And CheckBox3.Checked = True Then
            sucessIndex = 1
        End If

        If CheckBox2.Checked = True And CheckBox3.Checked = True Then
            sucessIndex = 2
        End If
        Define_HEM4100.BigConfig_Engine.ConfigList(35).IndataValue = sucessIndex

        Define_HEM4100.BigConfig_Engine.ConfigList(53).IndataValue = ComboBox2.SelectedIndex
        Define_HEM4100.BigConfig_Engine.ConfigList(54).IndataValue = EditConfig_2.CValue
        Define_HEM4100.BigConfig_Engine.ConfigList(55).IndataValue = EditConfig_3.CValue

        Define_HEM4100.BigConfig_AdjSpeed.ConfigList(6).IndataValue = ComboBox4.SelectedIndex
        Define_HEM4100.BigConfig_AdjSpeed.ConfigList(12).IndataValue = EditConfig_7.CValue

    End Sub

    ''' <summary>
    ''' Decodes the start-success code: 0 checks CheckBox2 only, 1 checks CheckBox3 only, and 2
    ''' checks both. Any other code leaves both boxes as they were. The two edit fields are enabled
    ''' afterwards from whatever the boxes then show.
    ''' </summary>
    Private Sub selectCheck()
        Select Case Val(Define_HEM4100.BigConfig_Engine.ConfigList(35).IndataValue)
            Case 0
                CheckBox2.Checked = True
                CheckBox3.Checked = False
            Case 1
                CheckBox2.Checked = False
                CheckBox3.Checked = True
            Case 2
                CheckBox2.Checked = True
                CheckBox3.Checked = True
        End Select

        EditConfig_4.Enabled = CheckBox2.Checked
        EditConfig_5.Enabled = CheckBox3.Checked

    End Sub

    ''' <summary>
    ''' Index 0 only greys out CheckBox1. Its checked state is kept, and WriteValue still stores it.
    ''' </summary>
    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        If ComboBox1.SelectedIndex = 0 Then
            CheckBox1.Enabled = False
        Else
            CheckBox1.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Index 0 disables both pump groups, 1 enables only GroupBox5, and 2 enables only GroupBox6.
    ''' Any other index, including -1, leaves both groups unchanged.
    ''' </summary>
    Private Sub ComboBox2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox2.SelectedIndexChanged
        If ComboBox2.SelectedIndex = 0 Then
            GroupBox5.Enabled = False
            GroupBox6.Enabled = False
        ElseIf ComboBox2.SelectedIndex = 1 Then
            GroupBox5.Enabled = True
            GroupBox6.Enabled = False
        ElseIf ComboBox2.SelectedIndex = 2 Then
            GroupBox5.Enabled = False
            GroupBox6.Enabled = True
        End If

    End Sub

    ''' <summary>
    ''' Index 0 and index 1 enable opposite panels. Other indices leave both panels as they are.
    ''' </summary>
    Private Sub ComboBox3_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox3.SelectedIndexChanged
        If ComboBox3.SelectedIndex = 0 Then
            Panel5.Enabled = False
            Panel6.Enabled = True
        ElseIf ComboBox3.SelectedIndex = 1 Then
            Panel5.Enabled = True
            Panel6.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Panel7 is enabled only for index 2. Indices 0 and 1 disable it, and anything else leaves it
    ''' unchanged.
    ''' </summary>
    Private Sub ComboBox4_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox4.SelectedIndexChanged
        If ComboBox4.SelectedIndex = 0 Or ComboBox4.SelectedIndex = 1 Then
            Panel7.Enabled = False
        ElseIf ComboBox4.SelectedIndex = 2 Then
            Panel7.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Shows a placeholder whenever either communication error flag is set, so a stale value from
    ''' RealTimeData is not shown as current.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        If SmartGenHEM.Common.ComData_Err = True Or SmartGenHEM.Common.Com_Err = True Then
            Label11.Text = "- - -"
        Else
            Label11.Text = Define_HEM4100.RealTimeData(5)
        End If
    End Sub

    ''' <summary>
    ''' The displayed text pairs the percentage with the matching speed taken from EditConfig_1. For
    ''' example, 50 with 1501 gives 750.5, and CLng rounds half to even, so the text is
    ''' "50%(750r/min)".
    ''' </summary>
    Private Sub EditConfig_4_CValueChange(ByVal sender As Object, ByVal e As System.EventArgs) Handles EditConfig_4.CValueChange
        EditConfig_4.CView = EditConfig_4.CValue.ToString & "%(" & CLng(EditConfig_1.CValue * EditConfig_4.CValue / 100).ToString & "r/min)"
    End Sub

    ''' <summary>
    ''' A change to EditConfig_1 changes the speed shown by both percentage fields, so both displays
    ''' are rebuilt here.
    ''' </summary>
    Private Sub EditConfig_1_CValueChange(ByVal sender As Object, ByVal e As System.EventArgs) Handles EditConfig_1.CValueChange
        EditConfig_4.CView = EditConfig_4.CValue.ToString & "%(" & CLng(EditConfig_1.CValue * EditConfig_4.CValue / 100).ToString & "r/min)"
        EditConfig_6.CView = EditConfig_6.CValue.ToString & "%(" & CLng(EditConfig_1.CValue * EditConfig_6.CValue / 100).ToString & "r/min)"
    End Sub

    Private Sub EditConfig_6_CValueChange(ByVal sender As Object, ByVal e As System.EventArgs) Handles EditConfig_6.CValueChange
        EditConfig_6.CView = EditConfig_6.CValue.ToString & "%(" & CLng(EditConfig_1.CValue * EditConfig_6.CValue / 100).ToString & "r/min)"
    End Sub

    ''' <summary>
    ''' Click fires after the box has already toggled. If this click would leave both boxes
    ''' unchecked, the box is checked again, so at least one success condition always remains
    ''' selected through clicks.
    ''' </summary>
    Private Sub CheckBox2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox2.Click
        If CheckBox3.Checked <> True Then CheckBox2.Checked = True
        EditConfig_4.Enabled = CheckBox2.Checked
    End Sub
    ''' <summary>
    ''' Uses the same rule as CheckBox2_Click with the two boxes swapped, so CheckBox3 cannot be
    ''' cleared while CheckBox2 is unchecked.
    ''' </summary>
    Private Sub CheckBox3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox3.Click

        If CheckBox2.Checked <> True Then CheckBox3.Checked = True
        EditConfig_5.Enabled = CheckBox3.Checked
    End Sub


    ''' <summary>
    ''' Sets only captions and field names. Simplified and Traditional Chinese are matched
    ''' explicitly, and every other language falls back to English. Combo item texts are chosen
    ''' separately by AddComboItem during Load.
    ''' </summary>
    Private Sub Linguister()
        If Common.Language = Common._Language.简体中文 Then
            GroupBox1.Text = "发动机选项"
            CheckBox1.Text = "ECU停机使能"
            Label1.Text = "发动机类型"
            Label2.Text = "发动机齿数"
            EditConfig_1.CName = "发动机额定转速"
            EditConfig_6.CName = "发动机怠速"
            GroupBox2.Text = "起动"
            Label3.Text = "起动次数"
            Label4.Text = "(1-10)次"
            GroupBox3.Text = "起动成功条件内容"
            EditConfig_4.CName = "转速"
            EditConfig_5.CName = "油压"
            GroupBox4.Text = "吸水泵起动"
            Label5.Text = "吸水泵类型"
            GroupBox5.Text = "柴驱吸水泵"
            EditConfig_2.CName = "故障停机报警延时"
            GroupBox6.Text = "电控吸水泵"
            EditConfig_3.CName = "停机出水压力"
            Label6.Text = "速度信号来源"
            Label7.Text = "W/L变比"
            Label10.Text = "W/L频率"
            GroupBox7.Text = "调速设置"
            Label9.Text = "调速接口类型"
            EditConfig_7.CName = "CAN调速步进系数"
        ElseIf Common.Language = Common._Language.繁体中文 Then
            GroupBox1.Text = "發動機選項"
            CheckBox1.Text = "ECU停機使能"
            Label1.Text = "發動機類型"
            Label2.Text = "發動機齒數"
            EditConfig_1.CName = "發動機額定轉速"
            EditConfig_6.CName = "發動機怠速"
            GroupBox2.Text = "起動"
            Label3.Text = "起動次數"
            Label4.Text = "(1-10)次"
            GroupBox3.Text = "起動成功條件內容"
            EditConfig_4.CName = "轉速"
            EditConfig_5.CName = "油壓"
            GroupBox4.Text = "吸水泵起動"
            Label5.Text = "吸水泵類型"
            GroupBox5.Text = "柴驅吸水泵"
            EditConfig_2.CName = "故障停機報警延時"
            GroupBox6.Text = "電控吸水泵"
            EditConfig_3.CName = "停機出水壓力"
            Label6.Text = "速度信號來源"
            Label7.Text = "W/L變比"
            Label10.Text = "W/L頻率"
            GroupBox7.Text = "調速設置"
            Label9.Text = "調速接口類型"
            EditConfig_7.CName = "CAN調速步進係數"

        Else
            GroupBox1.Text = "Engine Options"
            CheckBox1.Text = "Enable ECU Shutdown"
            Label1.Text = "Engine Type"
            Label2.Text = "Flywheel Teeth"
            EditConfig_1.CName = "Rated Speed"
            EditConfig_6.CName = "Engine Idle"
            GroupBox2.Text = "Cranking"
            Label3.Text = "Start Attempts"
            Label4.Text = "(1-10)times"
            GroupBox3.Text = "Crank Disconnect"
            EditConfig_4.CName = "Speed"
            EditConfig_5.CName = "Oil Pressure"
            GroupBox4.Text = "Self-priming Pump Crank"
            Label5.Text = "Self-priming Pump Type"
            GroupBox5.Text = "D-driven Suction Pump"
            EditConfig_2.CName = "Fault Shotdown Delay"
            GroupBox6.Text = "E-driven Suction Pump "
            EditConfig_3.CName = "Outlet Pressure Stop"
            Label6.Text = "Source Of Speed Signal"
            Label7.Text = "W/L Ratio"
            Label10.Text = "W/L Frequency"
            GroupBox7.Text = "Adjust Speed"
            Label9.Text = "Adj Speed Type"
            EditConfig_7.CName = "CAN Adj Speed Ratio"
        End If
    End Sub

End Class
