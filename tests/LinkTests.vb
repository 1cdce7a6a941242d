Imports SmartGenHEM
Imports HEM
Imports HEM4100

''' <summary>通讯周期 Main_BigCycle 对替身控制器：轮询、读写配置、历史记录、校准、字符串表。</summary>
Public Class LinkTests
    Implements IDisposable

    ''' <summary>
    ''' Runs after each test and closes every open form, so the next test's StartMain starts with no
    ''' main window or screen left over.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        CloseAll()
    End Sub

    <Fact>
    Public Sub Poll_ReadsStatusAndDeadLinkResetsCycle()
        ' With Live left False, the main window's timer is off, so the cycle moves only when this
        ' test calls Cycle or CycleUntil.
        StartMain()
        ' The Extra lines come after the factory-value lines in the store file, so they override
        ' registers 0, 102 and 165. The Device constructor also points the program's port name at
        ' its end of the pty pair.
        Using dev As New Device(DefaultStore("R 0 = 6|R 102 = 1500|R 165 = 4100"))
            ' The condition is checked before each step, so the loop stops at the first cycle
            ' after which the name has been set. If 200 steps pass without it, the result is
            ' False.
            Assert.True(CycleUntil(Function() Common.MonitorName = "HEM4100"))
            Assert.False(Common.Com_Err)
            Assert.Equal(1500, CInt(RealTimeData(2)))
            Assert.Equal(6, CInt(BitData(0)))
            ' Register 0 holds 6, binary 110, so bits 1 and 2 are both set; the alarm type
            ' asserted is the one for bit 1.
            Assert.Equal(Common._AlarmType.停机, Common.AlarmType)     'bit 1 outranks bit 2
        End Using
        'the stand-in is gone: the next transfer fails, WorkNum 0, then Case 1 drops pending commands
        Common.ComCmd.RemoteControl = 5
        ' By this point the Using block has killed the device process and closed the port. The
        ' queued remote-control value 5 must still be pending when the transfer fails, so the next
        ' step can show it being dropped.
        Assert.True(CycleUntil(Function() Common.WorkNum = 0))
        ' The test does not require a particular error flag, only that one of the two is set after
        ' the failed transfer.
        Assert.True(Common.ComData_Err Or Common.Com_Err)
        ' One cycle from WorkNum 0 is expected to land on 12, with the queued remote-control
        ' command cleared to 0.
        Cycle(1)
        Assert.Equal(12, Common.WorkNum)
        Assert.Equal(0, Common.ComCmd.RemoteControl)
    End Sub

    <Fact>
    Public Sub ReadConfig_FillsTablesAndRefreshesScreen()
        Dim main = StartMain()
        ' The engine screen is opened first so the test can check that a configuration read also
        ' refreshes the screen that is already showing.
        SelectNode(main, "EngineSet")
        Using dev As New Device(DefaultStore("R 1104 = 1800|R 1334 = 16961 8224")), dlg As New DialogCloser()
            Assert.True(CycleUntil(Function() Common.MonitorName <> ""))
            ' The test treats RConfig returning to False as the end of the whole read.
            Common.ComCmd.RConfig = True
            Assert.True(CycleUntil(Function() Not Common.ComCmd.RConfig))
            Assert.Equal(1800, CInt(BigConfig_Engine.ConfigList(4).IndataValue))
            ' After a read, both the value shown for editing and ModValue take the controller's
            ' value.
            Assert.Equal(1800, CInt(BigConfig_Engine.ConfigList(4).ModValue))
            Assert.Equal(1234, CInt(BigConfig_Module.ConfigList(3).IndataValue))
            Assert.Equal("AB", Config_string.传感器1字符串)
            ' Find searches every nested control by name. The 1800 in the engine screen's edit
            ' shows the open screen was refreshed from the tables.
            Assert.Equal(1800L, Find(Of EditConfig_)(Common.fr, "EditConfig_1").CValue)
            ' DialogCloser's timer ticks every 100 ms and only during message processing, so 300
            ' ms of pumping gives it time to catch the box.
            Pump(300)
            Assert.Contains(Common_HEM4100.Info(ParaSet_HEM4100.info_Text.读取配置完成), dlg.Texts)
        End Using
    End Sub

    <Fact>
    Public Sub WriteConfig_ChecksPasswordWritesGroupsAndNewLabelGlyphs()
        Dim main = StartMain()
        ' The store's register 1203 holds 4321, while the DialogCloser types "1111" into any input
        ' box, so the first write attempt must be refused.
        Using dev As New Device(DefaultStore("R 1203 = 4321")), dlg As New DialogCloser("1111")
            Assert.True(CycleUntil(Function() Common.MonitorName <> ""))
            ' The table now differs from the store, which still holds 1500 at register 1104.
            BigConfig_Engine.ConfigList(4).IndataValue = 1700
            'a wrong password is refused: nothing is written
            Common.ComCmd.WConfig = True
            Assert.True(CycleUntil(Function() Not Common.ComCmd.WConfig))
            Assert.Equal(1500, dev.Reg(1104))
            ' Any line starting "write 16" in the device output would mean a write reached the
            ' controller.
            Assert.DoesNotContain(dev.Output, Function(l) l.StartsWith("write 16"))

            'the right one: every group goes to the controller, labels encoded, new characters' glyphs and table sent
            dlg.Answer = "4321"
            ' 'X' is &H58 and 'Y' is &H59, so the expected &H5958 at register 1334 holds the first
            ' character in the low byte.
            Config_string.传感器1字符串 = "XY"
            ' Index 19 of the maintenance group is register 1919, so the group starts at 1900, and
            ' this label spans registers 1910 to 1919.
            BigConfig_Maintenance.ConfigList(19).IndataValue = &H4242   'left by an earlier, longer label
            Config_string.维护1标签 = "泵A"
            ' This is the flag the maintenance screen sets when a label is typed. Without it, the
            ' test would not see the flash transfer or the character table at 20003 onward.
            WriteZKFlag = True
            Common.ComCmd.WConfig = True
            ' The limit is raised to 400 steps because, after the groups are written, the
            ' character table is also read back, and ReadUcode must clear too.
            Assert.True(CycleUntil(Function() Not Common.ComCmd.WConfig And Not Common.ComCmd.ReadUcode, 400))
            ' On failure, the message lists the device output and the dialog texts, showing how
            ' far the write got.
            Assert.True(dev.Reg(1104) = 1700, String.Join(vbLf, dev.Output) & vbLf & String.Join(vbLf, dlg.Texts))
            ' Each of the eight group start addresses must receive its own multi-register write.
            For Each g In {1000, 1100, 1200, 1300, 1600, 1700, 1800, 1900}
                Assert.Contains(dev.Output, Function(l) l.StartsWith("write 16 @" & g))
            Next
            Assert.Equal(4321, dev.Reg(1203))                     'the password is kept
            Assert.Equal(&H5958, dev.Reg(1334))                   '"XY"
            Assert.Contains(dev.Output, Function(l) l.StartsWith("flash 10 @803E000"))
            ' Register 20003 holds the label-character count and 20004 holds its code. In the
            ' string-table test, 20000 to 20003 hold the four group counts.
            Assert.Equal(1, dev.Reg(20003))                       'one label character
            Assert.Equal(AscW("泵"), dev.Reg(20004))
            ' Only the low byte of the label's first register is compared.
            Assert.Equal(&HFA, dev.Reg(1910) And &HFF)            'its table index in the label
            Assert.Equal(&H2020, dev.Reg(1919))                   'the rest of the label is spaces, the tenth register too
            Assert.Equal("泵", ZK.LabelStrWord)                   'read back by Case 13
            Pump(300)
            Assert.Contains(Common_HEM4100.Info(ParaSet_HEM4100.info_Text.模块配置写入完成), dlg.Texts)
        End Using
    End Sub

    <Fact>
    Public Sub StringTable_ReadDecodesFourGroups()
        StartMain()
        ' Each character's UTF-16 code is written as a decimal number, and the numbers are
        ' separated by spaces.
        Dim codes = String.Join(" ", "中国泵A标".Select(Function(c) AscW(c)))
        ' Registers 20000 to 20003 hold the counts 2, 1, 1, 1, and the five codes follow from
        ' 20004. The codes are split in that order: two to StrWord, then one each to OtherStrWord,
        ' OtherStrAsc and LabelStrWord.
        Using dev As New Device(DefaultStore("R 20000 = 2 1 1 1 " & codes))
            Assert.True(CycleUntil(Function() Common.WorkNum = 13))
            ' The wait stops with WorkNum at 13, and this single step runs that step of the cycle.
            Cycle(1)
            Assert.Equal("中国", ZK.StrWord)
            Assert.Equal("泵", ZK.OtherStrWord)
            Assert.Equal("A", ZK.OtherStrAsc)
            Assert.Equal("标", ZK.LabelStrWord)
            ' The expected string has four hex digits per StrWord character, in the same order.
            Assert.Equal("4E2D56FD", ZK.StrWordUcode)
        End Using
    End Sub

    <Fact>
    Public Sub EventLog_ReadShowsRecordsAndClearEmptiesLog()
        Dim main = StartMain()
        SelectNode(main, "Event Log and Module Info")
        ' Each record takes eight registers: a code, six time fields with a two-digit year first,
        ' and a word that is not shown. The two records start at 400 and 408.
        Using dev As New Device(DefaultStore("R 400 = 5 26 12 16 10 20 30 0 7 26 12 17 8 0 5")), dlg As New DialogCloser()
            Assert.True(CycleUntil(Function() Common.MonitorName <> ""))
            ' The Read button sets ReadEventLog, and the test takes its clearing as the end of the
            ' read.
            Find(Of Button)(Common.fr, "btnRead").PerformClick()
            Assert.True(CycleUntil(Function() Not Common.ComCmd.ReadEventLog))
            Pump(700)
            Dim list As ListView = Find(Of ListView)(Common.fr, "ListView1")
            ' The second column shows the record code, and the third shows the time, with the year
            ' widened to four digits and the time fields zero-padded.
            Assert.Equal({"5 2026-12-16 10:20:30", "7 2026-12-17 08:00:05"}, list.Items.Cast(Of ListViewItem).Select(Function(i) i.SubItems(1).Text & " " & i.SubItems(2).Text).ToArray())
            Assert.Contains(Common_HEM4100.Info(ParaSet_HEM4100.info_Text.读历史记录成功), dlg.Texts)

            Find(Of Button)(Common.fr, "btnClear").PerformClick()
            Assert.True(CycleUntil(Function() Not Common.ComCmd.ClrEventLog))
            Pump(700)
            ' Register 414 is the second record's last time field. All three are non-negative, so
            ' a zero sum means each one was cleared.
            Assert.Equal(0, dev.Reg(400) + dev.Reg(408) + dev.Reg(414))
            Assert.Equal(0, list.Items.Count)
        End Using
    End Sub

    <Fact>
    Public Sub Calibration_WritesBufferFromStartRegisterSkipping65535()
        Dim main = StartMain()
        SelectNode(main, "TimeAdjust")
        ' JZSJData index 7 equals register 307, so the value 100 there shows the block from 300
        ' has been read.
        Using dev As New Device(DefaultStore("R 300 = 9 9 9 9 9 9 0 100 30 12 0 500"))
            Assert.True(CycleUntil(Function() JZSJData(7) = 100))
            Pump(700)
            Dim starts As NumericUpDown = Find(Of NumericUpDown)(Common.fr, "nudStarts")
            ' Index 9 of the block, register 309, feeds the starts box.
            Assert.Equal(12D, starts.Value)
            starts.Value = 15
            Find(Of Button)(Common.fr, "btnWrite").PerformClick()
            Assert.True(CycleUntil(Function() Common.ComCmd.WriteJZData = 0))
            ' Only register 309 changes, from 12 to 15, and the other eleven registers keep their
            ' stored values.
            Assert.Equal({9, 9, 9, 9, 9, 9, 0, 100, 30, 15, 0, 500}, Enumerable.Range(300, 12).Select(Function(a) dev.Reg(a)).ToArray())
            Assert.DoesNotContain(dev.Output, Function(l) l.StartsWith("write 6 @300 "))   'the clock words were 65535: skipped
            Assert.Contains(dev.Output, Function(l) l.StartsWith("write 6 @309 = 15"))
        End Using
    End Sub
End Class
