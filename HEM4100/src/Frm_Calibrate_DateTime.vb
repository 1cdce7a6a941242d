Imports SmartGenHEM

''' <summary>
''' 日期/时间及累计数据。控制器时间取自 RealTimeData(73..79)：年(yy)、月、日、(76 星期，不用)、时、分、秒。
''' 累计数据区 CompanyJZAddr 起 25 字（读到 JZSJData，写时填 JZDataBuf，第 kp 项写到 CompanyJZAddr + kp）：
'''   0..5   年(yy)、月、日、时、分、秒（只写，用于设置控制器时钟）
'''   6, 7   累计运行时间(时)，高字、低字
'''   8      累计运行时间(分)
'''   9      累计起动次数
'''   10, 11 累计流量，高字、低字
'''   12..24 不用
''' JZDataBuf 中 65535 的项不写，所以某一字恰为 65535 的值写不进去。
''' </summary>
Public Class Frm_Calibrate_DateTime
    ''' <summary>用户改过计数框后，计数框不再随控制器的值刷新，直到写入。</summary>
    Private Edited As Boolean
    ''' <summary>Timer1 刷新计数框时为 True，此时的 ValueChanged 不算用户改动。</summary>
    Private Filling As Boolean

    ''' <summary>
    ''' ReadJZData stays set for as long as the form is open and is cleared again in FormClosed.
    ''' Until the first read lands, the counter boxes show whatever JZSJData already holds.
    ''' </summary>
    Private Sub Frm_Calibrate_DateTime_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' 画面打开期间通讯周期的 Case 2 读累计数据到 JZSJData。
        Common.ComCmd.ReadJZData = True
        Call Linguister()
        Timer1.Enabled = True
    End Sub

    Private Sub Frm_Calibrate_DateTime_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Common.ComCmd.ReadJZData = False
    End Sub

    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' With either error flag set, only the clock label changes. The counter boxes below are
        ' still refilled from JZSJData.
        If Common.ComData_Err = True Or Common.Com_Err = True Then
            lblContrTime.Text = "- - -"
        Else
            ' Each field is zero padded to two digits, so a minute of 5 shows as "05". Word 76 is
            ' skipped.
            lblContrTime.Text = String.Format("20{0:00}-{1:00}-{2:00} {3:00}:{4:00}:{5:00}", RealTimeData(73) Mod 100, RealTimeData(74), RealTimeData(75), RealTimeData(77), RealTimeData(78), RealTimeData(79))
        End If
        ' The tick stops here once the user has changed a box, so a typed value is not overwritten
        ' before Write is pressed.
        If Edited Then Exit Sub
        ' Setting Nud.Value raises ValueChanged. Without this flag, the first tick would mark the
        ' form as Edited and freeze the refresh.
        Filling = True
        ' The CLng makes the multiply run in Long. A high word of 1 and a low word of 500 give 1 *
        ' 65536 + 500 = 66036.
        ShowValue(nudRunHours, CLng(JZSJData(6)) * 65536 + JZSJData(7))
        ShowValue(nudRunMinutes, JZSJData(8))
        ShowValue(nudStarts, JZSJData(9))
        ShowValue(nudFlow, CLng(JZSJData(10)) * 65536 + JZSJData(11))
        Filling = False
    End Sub

    ''' <summary>超出计数框范围的值按最大值显示。</summary>
    Private Sub ShowValue(ByVal Nud As NumericUpDown, ByVal Value As Long)
        ' The value is compared with the box's Decimal Maximum. With a Maximum of 99999, a value
        ' of 120000 shows as 99999.
        Nud.Value = Math.Min(Value, Nud.Maximum)
    End Sub

    Private Sub nud_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudRunHours.ValueChanged, nudRunMinutes.ValueChanged, nudStarts.ValueChanged, nudFlow.ValueChanged
        ' Only changes made while Filling is False count as user edits.
        If Not Filling Then Edited = True
    End Sub

    Private Sub btnSetClock_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSetClock.Click
        ' The clock is taken from the PC's local time.
        Dim T As Date = Date.Now
        ' Items 6 to 11 stay at 65535, so setting the clock leaves the counters untouched.
        Call ClearBuf()
        JZDataBuf(0) = T.Year Mod 100
        JZDataBuf(1) = T.Month
        JZDataBuf(2) = T.Day
        JZDataBuf(3) = T.Hour
        JZDataBuf(4) = T.Minute
        JZDataBuf(5) = T.Second
        ' This only queues the write; the comm cycle sends the buffer later. Edited is left as it
        ' is, so pending counter edits survive.
        Common.ComCmd.WriteJZData = CompanyJZAddr
    End Sub

    Private Sub btnWrite_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnWrite.Click
        ' The two 32-bit totals are split into high and low words. For example, 66036 becomes
        ' 66036 \ 65536 = 1 and 66036 Mod 65536 = 500.
        Dim RunHours As Long = nudRunHours.Value
        Dim Flow As Long = nudFlow.Value
        Call ClearBuf()
        JZDataBuf(6) = RunHours \ 65536
        JZDataBuf(7) = RunHours Mod 65536
        JZDataBuf(8) = nudRunMinutes.Value
        JZDataBuf(9) = nudStarts.Value
        JZDataBuf(10) = Flow \ 65536
        JZDataBuf(11) = Flow Mod 65536
        Common.ComCmd.WriteJZData = CompanyJZAddr
        ' The boxes go back to showing JZSJData, which changes only when the comm cycle reads it
        ' again.
        Edited = False
    End Sub

    ''' <summary>全部置 65535（不写），再由调用者填要写的项。</summary>
    Private Sub ClearBuf()
        ' Every slot is covered, including 12 to 24, so unused items are never written.
        For i As Integer = 0 To JZDataBuf.Length - 1
            JZDataBuf(i) = 65535
        Next
    End Sub

    ''' <summary>
    ''' Any language other than the two Chinese ones gets the English captions.
    ''' </summary>
    Private Sub Linguister()
        If Common.Language = Common._Language.简体中文 Then
            GroupBox1.Text = "日期/时间"
            Label1.Text = "控制器时间"
            btnSetClock.Text = "设为电脑时间"
            GroupBox2.Text = "累计数据"
            Label2.Text = "累计运行时间(时)"
            Label3.Text = "累计运行时间(分)"
            Label4.Text = "累计起动次数"
            Label5.Text = "累计流量"
            btnWrite.Text = "写入"
        ElseIf Common.Language = Common._Language.繁体中文 Then
            GroupBox1.Text = "日期/時間"
            Label1.Text = "控制器時間"
            btnSetClock.Text = "設為電腦時間"
            GroupBox2.Text = "累計數據"
            Label2.Text = "累計運行時間(時)"
            Label3.Text = "累計運行時間(分)"
            Label4.Text = "累計起動次數"
            Label5.Text = "累計流量"
            btnWrite.Text = "寫入"
        Else
            GroupBox1.Text = "Date/Time"
            Label1.Text = "Controller Time"
            btnSetClock.Text = "Set to PC Time"
            GroupBox2.Text = "Accumulation"
            Label2.Text = "Total Run Hours"
            Label3.Text = "Total Run Minutes"
            Label4.Text = "Total Starts"
            Label5.Text = "Total Flow"
            btnWrite.Text = "Write"
        End If
    End Sub
End Class
