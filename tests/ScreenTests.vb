Imports System.Drawing
Imports System.Reflection
Imports SmartGenHEM
Imports HEM
Imports HEM4100

''' <summary>配置画面经主窗口的树打开：从表读值、关闭和存取文件时写回，以及画面自身的规则。</summary>
Public Class ScreenTests
    Implements IDisposable

    ''' <summary>关闭画面（写回表）后把本类改过的共享状态恢复原样。</summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        CloseAll()
        ' Only the three groups this class edits are reset. CloseAll runs first because closing a
        ' screen writes its values back into the tables and would otherwise undo the reset.
        For Each g In {BigConfig_Engine, BigConfig_AdjSpeed, BigConfig_Maintenance}
            For Each c In g.ConfigList
                c.IndataValue = c.InitValue
            Next
        Next
        Config_string = New _LabelString
        Array.Clear(RealTimeData, 0, RealTimeData.Length)
        WriteZKFlag = False
        ReadValueFlag = False
        ' These are the same disconnected flags StartMain sets at program start.
        Common.Com_Err = True
        Common.ComData_Err = False
    End Sub

    ''' <summary>勾选框的 Click（AutoCheck 先切换再引发 Click），与鼠标点击相同。</summary>
    Private Sub Click(ByVal c As CheckBox)
        ' OnClick is protected, so it is called through reflection. Setting Checked directly would
        ' not raise Click, and the screen's rule handler would not run.
        GetType(CheckBox).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c, {EventArgs.Empty})
    End Sub

    <Fact>
    Public Sub Engine_ShowsTablesWritesBackOnCloseAndFileKeepsOneCrankCondition()
        Dim main = StartMain()
        ' The tables are filled before the node is selected because the screen reads them when it
        ' opens. The teeth count is kept in tenths, so 1250 appears as 125.
        BigConfig_Engine.ConfigList(0).IndataValue = 1          '电喷发动机
        BigConfig_Engine.ConfigList(3).IndataValue = 1250       '齿数 125.0
        BigConfig_Engine.ConfigList(4).IndataValue = 1600       '额定转速
        BigConfig_Engine.ConfigList(34).IndataValue = 4         '起动次数
        BigConfig_Engine.ConfigList(35).IndataValue = 0         '起动成功条件：只有转速
        SelectNode(main, "EngineSet")
        Dim fr As Form = Common.fr
        Assert.IsType(Of Frm_Engine)(fr)
        Assert.Equal(1, Find(Of ComboBox)(fr, "ComboBox1").SelectedIndex)
        Assert.Equal(125D, Find(Of NumericUpDown)(fr, "NumericUpDown1").Value)
        Assert.Equal(1600L, Find(Of EditConfig_)(fr, "EditConfig_1").CValue)
        Dim starts = Find(Of NumericUpDown)(fr, "NumericUpDown2")
        Assert.Equal(4D, starts.Value)

        '起动成功条件至少保留一个：取消唯一勾选的会被重新勾上；另一个勾上后才能取消
        Dim speed = Find(Of CheckBox)(fr, "CheckBox2"), oil = Find(Of CheckBox)(fr, "CheckBox3")
        ' Speed is the only condition checked (value 0), so unchecking it is reverted.
        Click(speed)
        Assert.True(speed.Checked)
        Click(oil)
        ' With oil also checked, speed may be removed, leaving oil as the only condition, which is
        ' written as 1.
        Click(speed)
        Assert.False(speed.Checked)
        Assert.True(oil.Checked)

        '关闭时写回
        starts.Value = 6
        ' Selecting another node closes the engine screen, and closing writes its values back into
        ' the tables.
        SelectNode(main, "Module")
        Assert.Equal(6, CInt(BigConfig_Engine.ConfigList(34).IndataValue))
        Assert.Equal(1, CInt(BigConfig_Engine.ConfigList(35).IndataValue))    '只有油压

        '存文件先把画面写回表，打开文件再把表读回画面
        SelectNode(main, "EngineSet")
        ' The screen was reopened as a new form, so the control has to be found again.
        starts = Find(Of NumericUpDown)(Common.fr, "NumericUpDown2")
        Assert.Equal(6D, starts.Value)
        starts.Value = 8
        Dim file As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N") & ".hgm")
        Try
            ' SaveFile first writes the open screen into the tables, so the table holds 8 before
            ' the file is written.
            Assert.True(FrmMain.Hem.SaveFile(file))
            Assert.Equal(8, CInt(BigConfig_Engine.ConfigList(34).IndataValue))
            starts.Value = 2
            ' Loading pushes the file's 8 back into the open screen, replacing the unsaved 2.
            Assert.True(FrmMain.Hem.LoadFile(file))
            Assert.Equal(8D, starts.Value)
        Finally
            IO.File.Delete(file)
        End Try
    End Sub

    <Fact>
    Public Sub Maintenance_ShowsTablesAndDueTimesFromControllerClockWritesBackOnClose()
        Dim main = StartMain()
        ' The link flags are set to the connected state before the screen reads the controller
        ' clock from the real-time data.
        Common.Com_Err = False
        Common.ComData_Err = False
        '控制器时钟 2024-05-06 13:04:05（76 为星期）
        Array.Copy(New UShort() {24, 5, 6, 1, 13, 4, 5}, 0, RealTimeData, 73, 7)
        With BigConfig_Maintenance
            ' Each maintenance item takes 20 entries: item 1 uses indexes 1, 2, 3 and 7, and item
            ' 2 uses 21 and 27. Item 3's clock-type entry is at index 47.
            .ConfigList(7).IndataValue = 1          '维护1：实时时钟
            .ConfigList(1).IndataValue = 300
            .ConfigList(3).IndataValue = 30
            .ConfigList(2).IndataValue = 2          '指示
            .ConfigList(21).IndataValue = 30000
            .ConfigList(27).IndataValue = 1
            .ConfigList(47).IndataValue = 0         '维护3：运行时间，不显示到期时间
        End With
        Config_string.维护1标签 = "泵"
        Config_string.维护2标签 = ""
        SelectNode(main, "Maintenance")
        Dim fr As Form = Common.fr
        Assert.IsType(Of Frm_Maintenance)(fr)
        Assert.Equal(300D, Find(Of NumericUpDown)(fr, "nudTime1").Value)
        Assert.Equal(2, Find(Of ComboBox)(fr, "cboAction1").SelectedIndex)
        Assert.Equal(30000D, Find(Of NumericUpDown)(fr, "nudTime2").Value)
        Assert.Equal(1, Find(Of ComboBox)(fr, "cboClockType2").SelectedIndex)
        Assert.Equal("运行时间", Find(Of ComboBox)(fr, "cboClockType3").Text)

        Dim clock As New Date(2024, 5, 6, 13, 4, 5)
        ' Minutes and seconds are dropped from the due time. For example, 300 hours after 13:04:05
        ' is 12 days and 12 hours later, so the expected text is the following day's date with
        ' "1:00:00".
        Dim due = Function(h As Integer) clock.AddHours(h).Date & " " & clock.AddHours(h).Hour & ":00:00"
        Dim time1 = Find(Of Label)(fr, "lblWH_Time1")
        Assert.Equal(due(300), time1.Text)
        ' Warning A comes earlier by index 3's 30 hours, so it is due 300 − 30 = 270 hours ahead.
        Assert.Equal(due(270), Find(Of Label)(fr, "lblWH_Time1A").Text)     '预警 A：提前 30 小时
        Assert.True(time1.Visible)
        ' Item 3 counts running time, so no due time is shown for it.
        Assert.False(Find(Of Label)(fr, "lblWH_Time3").Visible)

        Dim bq1 = Find(Of TextBox)(fr, "txtBQ1"), bq2 = Find(Of TextBox)(fr, "txtBQ2")
        Assert.Equal("泵", bq1.Text)
        ' A label with text is shown in black. An empty label shows the prompt text in grey 124,
        ' 124, 124 instead.
        Assert.Equal(Color.Black.ToArgb(), bq1.ForeColor.ToArgb())
        Assert.Equal(Common_HEM4100.Info(ParaSet_HEM4100.info_Text.输入维护标签), bq2.Text)
        Assert.Equal(Color.FromArgb(124, 124, 124).ToArgb(), bq2.ForeColor.ToArgb())
        Assert.False(WriteZKFlag)                   '读入画面不算改标签

        Find(Of NumericUpDown)(fr, "nudTime1").Value = 400
        ' The due label follows the hours box at once, without waiting for the screen to close.
        Assert.Equal(due(400), time1.Text)
        Find(Of ComboBox)(fr, "cboAction1").SelectedIndex = 0
        bq2.Text = "油"
        Assert.True(WriteZKFlag)                    '新标签的字在下次写配置时写入
        ' Closing the screen writes the numbers and both labels back.
        SelectNode(main, "Module")
        With BigConfig_Maintenance
            Assert.Equal(400, CInt(.ConfigList(1).IndataValue))
            Assert.Equal(0, CInt(.ConfigList(2).IndataValue))
            Assert.Equal(30000, CInt(.ConfigList(21).IndataValue))
            Assert.Equal(1, CInt(.ConfigList(27).IndataValue))
        End With
        ' The prompt shown in an empty box must not be saved as a label; only text the user typed
        ' is saved.
        Assert.Equal("泵", Config_string.维护1标签)
        Assert.Equal("油", Config_string.维护2标签)
    End Sub
End Class
