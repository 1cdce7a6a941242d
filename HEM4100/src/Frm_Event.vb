Imports SmartGenHEM

''' <summary>
''' 历史记录及模块信息。读取、清除按钮只置命令，由通讯周期执行（Case 7 ReadEventlog、Case 8
''' ClearEvent）；列表显示 Common.EventLog，读完或清除后由 Timer1 重新填写。
''' 每条记录 EventRecordWords 个字：字 0 事件代码（非 0），字 1..6 年(yy)、月、日、时、分、秒，其余不用。
''' 显示为 "序号  事件代码  20yy-MM-dd hh:mm:ss"。
''' </summary>
Public Class Frm_Event
    ''' <summary>列表里正在显示的记录。ReadEventlog 每次读出新的数组，所以引用不同即需重填。</summary>
    Private ShownLog As UShort()() = {}

    ''' <summary>
    ''' The current Common.EventLog is shown at once. After that, Timer1 refills the list only when
    ''' the log changes.
    ''' </summary>
    Private Sub Frm_Event_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call Linguister()
        Call FillList()
        Timer1.Enabled = True
    End Sub

    Private Sub btnRead_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnRead.Click
        ' Only the flag is set. The list refreshes when Timer1 sees a different EventLog.
        Common.ComCmd.ReadEventLog = True
    End Sub

    Private Sub btnClear_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClear.Click
        ' Clearing also goes through the comm cycle. The list empties on a later tick.
        Common.ComCmd.ClrEventLog = True
    End Sub

    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' 通讯或数据出错时显示横线，和其他画面一样。
        If Common.ComData_Err = True Or Common.Com_Err = True Then
            lblModuleName.Text = "- - -"
        Else
            lblModuleName.Text = Common.MonitorName
        End If
        ' SequenceEqual compares each record array by reference. A newly read log triggers a
        ' refill, but words changed inside an existing record do not.
        If Not Common.EventLog.SequenceEqual(ShownLog) Then Call FillList()
    End Sub

    Private Sub FillList()
        ' ToArray gives ShownLog its own outer array, so the comparison above is made against this
        ' snapshot.
        ShownLog = Common.EventLog.ToArray()
        ListView1.Items.Clear()
        For i As Integer = 0 To ShownLog.Length - 1
            Dim R() As UShort = ShownLog(i)
            ' The item text is the 1-based position. The sub-items must follow the order of
            ' ColumnHeader2 and ColumnHeader3.
            With ListView1.Items.Add(CStr(i + 1))
                .SubItems.Add(CStr(R(0)))
                ' Each record needs at least 7 words, because words 1 to 6 are read. The year
                ' keeps two digits through Mod 100.
                .SubItems.Add(String.Format("20{0:00}-{1:00}-{2:00} {3:00}:{4:00}:{5:00}", R(1) Mod 100, R(2), R(3), R(4), R(5), R(6)))
            End With
        Next
    End Sub

    ''' <summary>
    ''' Languages other than the two Chinese ones use English.
    ''' </summary>
    Private Sub Linguister()
        If Common.Language = Common._Language.简体中文 Then
            GroupBox1.Text = "模块信息"
            Label1.Text = "模块名称"
            GroupBox2.Text = "历史记录"
            btnRead.Text = "读取历史记录"
            btnClear.Text = "清除历史记录"
            ColumnHeader1.Text = "序号"
            ColumnHeader2.Text = "事件代码"
            ColumnHeader3.Text = "时间"
        ElseIf Common.Language = Common._Language.繁体中文 Then
            GroupBox1.Text = "模塊信息"
            Label1.Text = "模塊名稱"
            GroupBox2.Text = "歷史記錄"
            btnRead.Text = "讀取歷史記錄"
            btnClear.Text = "清除歷史記錄"
            ColumnHeader1.Text = "序號"
            ColumnHeader2.Text = "事件代碼"
            ColumnHeader3.Text = "時間"
        Else
            GroupBox1.Text = "Module Info"
            Label1.Text = "Module Name"
            GroupBox2.Text = "Event Log"
            btnRead.Text = "Read Event Log"
            btnClear.Text = "Clear Event Log"
            ColumnHeader1.Text = "No."
            ColumnHeader2.Text = "Event Code"
            ColumnHeader3.Text = "Time"
        End If
    End Sub
End Class
