' Talks to a controller module one step per call, using register reads and writes through
' ReadWriteData. Main_BigCycle advances the shared WorkNum counter and runs the matching case.
' Repeated calls therefore sweep through polling, remote control, configuration read and write,
' event-log, calibration and character-table steps. Requests arrive as ComCmd flags set elsewhere;
' each handler case checks its own flag, returns at once when idle and clears the flag when
' finished. Results land in shared arrays and ZK fields, and progress and outcomes go to
' ProgressBar, BtnCancel and message boxes. Many failure paths set WorkNum to 0 so that the next
' call runs the reset case, which drops every pending request.
Imports SmartGenHEM.Common

Module WorkMain_HEM4100

    ''' <summary>
    ''' Runs one step per call. WorkNum is raised before the Select, so a case that wants handler N
    ''' next stores N-1, and a case that stores nothing lets the next call run case N+1. After case
    ''' 13 the value 14 falls to Case Else, which stores 1, so the following call polls again in
    ''' case 2. Storing 0 makes the next call run the reset in case 1. Handler cases that find their
    ''' flag clear simply return, so an idle sweep does no transfers.
    ''' </summary>
    Public Sub Main_BigCycle()
        WorkNum += 1
        ' A pending calibration write takes over whatever step was due. Any nonzero WriteJZData
        ' forces case 9 in this same call, and keeps doing so on every call until case 9 sets
        ' WriteJZData back to 0, which each of its exit paths does.
        If ComCmd.WriteJZData > 0 Then
            WorkNum = 9
        End If
        Select Case WorkNum
            Case 1

                ' Reset state: every pending request is dropped. RLCDDisPlay, RModeConfig and
                ' ReadUcode are raised, so the mode and character code table are read again after
                ' start-up or after any failure that stored 0.
                ComCmd.RConfig = False
                ComCmd.WConfig = False
                ComCmd.RData = 0
                ComCmd.WriteClearFlash = False
                ComCmd.WriteChars = False
                ComCmd.RLCDDisPlay = True
                ComCmd.RModeConfig = True
                ComCmd.ReadUcode = True
                ComCmd.WriteJZData = 0
                ComCmd.RemoteControl = 0
                ComCmd.ReadEventLog = False
                ComCmd.ClrEventLog = False
                ComCmd.WritePicture = False
                AlarmType = _AlarmType.无
                ProgressBar.Visible = False
                ProgressBar.Value = 0
                ' A refresh is requested only when no communication error is flagged.
                If Not Com_Err Then Com_Refresh = True
                ' 12 plus the next call's increment gives 13, so the code-table read runs straight
                ' after the reset instead of waiting for a poll.
                WorkNum = 12
            ' Regular poll: 48 status registers from address 0, then 112 live-value registers from
            ' JianKongAddr. If either read fails, the cycle goes to the reset case and this poll
            ' leaves everything after it undone.
            Case 2
                ' ReadWriteData's second argument is 3 for each read in this module, 5 for the
                ' coil write in case 4 and 6 for the register writes in case 9. Read values arrive
                ' in InData and are copied out before the next transfer.
                If Not ReadWriteData(ModAddr, 3, 0, 48, 0) Then
                    WorkNum = 0
                    Exit Sub
                Else
                    Dim i As Integer
                    For i = 0 To 47
                        BitData(i) = InData(i)
                    Next i
                End If
                If Not ReadWriteData(ModAddr, 3, JianKongAddr, 112, 0) Then
                    WorkNum = 0
                    Exit Sub
                Else
                    Dim i As Integer
                    For i = 0 To 111
                        RealTimeData(i) = InData(i)
                    Next i
                End If
                ' Register 65 of the live block is checked against 4100: a match gives the fixed
                ' model name, and any other value is shown as its number, so 4120 becomes "4120".
                If RealTimeData(65) = 4100 Then
                    MonitorName = "HEM4100"
                Else
                    MonitorName = CStr(RealTimeData(65))
                End If

                ' Flags 1 to 4 of BitData(0) are tested in that order and the first set one wins.
                ' A word carrying both flag 1 and flag 3 reports 停机, not 报警; with none set the
                ' alarm type returns to 无.
                If BitDataN(BitData(0), 1) = True Then
                    AlarmType = _AlarmType.停机
                ElseIf BitDataN(BitData(0), 2) = True Then
                    AlarmType = _AlarmType.紧急停机
                ElseIf BitDataN(BitData(0), 3) = True Then
                    AlarmType = _AlarmType.报警
                ElseIf BitDataN(BitData(0), 4) = True Then
                    AlarmType = _AlarmType.警告
                Else
                    AlarmType = _AlarmType.无
                End If
                ' The 25 calibration registers at CompanyJZAddr are read only while ReadJZData is
                ' set; a failure here also resets the cycle.
                If ComCmd.ReadJZData Then
                    If Not ReadWriteData(ModAddr, 3, CompanyJZAddr, 25, 0) Then
                        WorkNum = 0
                        Exit Sub
                    Else
                        Dim i As Integer
                        For i = 0 To 24
                            JZSJData(i) = InData(i)
                        Next i
                    End If
                End If
                ' With ReadMonitorData clear, the poll stops here and skips the dispatch below.
                ' WorkNum stays 2, so the next calls still walk cases 3 to 13 in turn and each
                ' raised flag is served in that sequence instead of by jump.
                If Not ComCmd.ReadMonitorData Then Exit Sub
                ' The five parameter groups are re-read only once every seven polls. Starting from
                ' 0, the counter climbs to 6 over six polls, and the seventh resets it and reads.
                ' Any group failure resets the cycle.
                If ReadModdataCount <= 5 Then
                    ReadModdataCount += 1
                Else
                    ReadModdataCount = 0
                    If Not BigConfig_Module.ReadModValue Then
                        WorkNum = 0
                        Exit Sub
                    End If
                    If Not BigConfig_Input.ReadModValue Then
                        WorkNum = 0
                        Exit Sub
                    End If
                    If Not BigConfig_Output.ReadModValue Then
                        WorkNum = 0
                        Exit Sub
                    End If
                    If Not BigConfig_Sensor.ReadModValue Then
                        WorkNum = 0
                        Exit Sub
                    End If
                    If Not BigConfig_Maintenance.ReadModValue Then
                        WorkNum = 0
                        Exit Sub
                    End If
                End If
                '检测运行模式
                If ComCmd.RModeConfig Then
                    ' Each target is one below its handler case because of the increment at the
                    ' top: 2 runs case 3, 4 runs case 5 and 12 runs case 13. The value 1 means
                    ' nothing is pending, so the next call polls again. Only the highest-priority
                    ' raised request in this list is dispatched per poll.
                    WorkNum = 2
                ElseIf ComCmd.RemoteControl <> 0 Then
                    WorkNum = 3
                ElseIf ComCmd.RConfig Then
                    WorkNum = 4
                ElseIf ComCmd.WConfig Then
                    WorkNum = 5
                ElseIf ComCmd.ReadEventLog Then
                    WorkNum = 6
                ElseIf ComCmd.ClrEventLog Then
                    WorkNum = 7
                ElseIf ComCmd.WriteJZData = ULong.MaxValue Then
                    WorkNum = 8
                ElseIf ComCmd.WriteClearFlash Then
                    WorkNum = 9
                ElseIf ComCmd.WriteChars Then
                    WorkNum = 10
                ElseIf ComCmd.WriteLangString Then
                    WorkNum = 11
                ElseIf ComCmd.ReadUcode Then
                    WorkNum = 12
                Else
                    WorkNum = 1
                End If

            Case 3

                ' Only clears the mode request; this step makes no transfer.
                If Not ComCmd.RModeConfig Then Exit Sub
                ComCmd.RModeConfig = False

            Case 4
                If ComCmd.RemoteControl = 0 Then
                    '不执行远程控制
                Else
                    ' The coil at RemoteControl - 1 is written, so a request of 3 addresses coil
                    ' 2, and 0 means no request. While RemoteContorlFlag is 0 the value written is
                    ' 0, otherwise &HFF00, the off and on values of a Modbus single-coil write.
                    ' This step sets the flag to 1 after any successful write.
                    If RemoteContorlFlag = 0 Then
                        If Not ReadWriteData(ModAddr, 5, CUShort(ComCmd.RemoteControl - 1), &H0&, 0) Then
                            WorkNum = 0
                            Exit Sub
                        End If
                    Else
                        If Not ReadWriteData(ModAddr, 5, CUShort(ComCmd.RemoteControl - 1), &HFF00&, 0) Then
                            WorkNum = 0
                            Exit Sub
                        End If
                    End If
                    RemoteContorlFlag = 1
                    ComCmd.RemoteControl = 0
                End If

            Case 5
                ' The configuration read waits while a code-table read is pending or Com_Hold is
                ' set. RConfig stays raised, so a later dispatch returns here.
                If Not ComCmd.RConfig Then Exit Sub
                If ComCmd.ReadUcode Then
                    Exit Sub
                End If
                If Com_Hold Then Exit Sub
                ' The eight groups are read in a fixed order while the bar moves from 20 to 95.
                ' The first failure stops the chain, clears RConfig, hides the bar, reports 读取数据失败
                ' and stores WorkNum 0, so the next call resets.
                ProgressBar.Value = 20
                If Not BigConfig_Timer.ReadConfig Then
                    WorkNum = 0
                    ComCmd.RConfig = False
                    ProgressBar.Visible = False
                    RestoreInitPassword()
                    MsgBox(Info(ParaSet_HEM4100.info_Text.读取数据失败), MsgBoxStyle.Information, Info(ParaSet_HEM4100.info_Text.提示))
                Else
                    ProgressBar.Value = 35
                    If Not BigConfig_Engine.ReadConfig Then
                        WorkNum = 0
                        ComCmd.RConfig = False
                        ProgressBar.Visible = False
                        MsgBox(Info(ParaSet_HEM4100.info_Text.读取数据失败), MsgBoxStyle.Information, Info(ParaSet_HEM4100.info_Text.提示))
                    Else
                        ProgressBar.Value = 50
                        If Not BigConfig_Module.ReadConfig Then
                            WorkNum = 0
                            ComCmd.RConfig = False
                            ProgressBar.Visible = False
                            MsgBox(Info(ParaSet_HEM4100.info_Text.读取数据失败), MsgBoxStyle.Information, Info(ParaSet_HEM4100.info_Text.提示))
                        Else
                            ' Once the module group has been read, its entry 3 is put back to its
                            ' initial value before the remaining groups. The Timer failure path
                            ' does the same.
                            RestoreInitPassword()
                            ProgressBar.Value = 60
                            If Not BigConfig_Sensor.ReadConfig Then
                                WorkNum = 0
                                ComCmd.RConfig = False
                                ProgressBar.Visible = False
                                MsgBox(Info(ParaSet_HEM4100.info_Text.读取数据失败), MsgBoxStyle.Information, Info(ParaSet_HEM4100.info_Text.提示))
                            Else
                                ProgressBar.Value = 70
                                If Not BigConfig_Input.ReadConfig Then
                                    WorkNum = 0
                                    ComCmd.RConfig = False
                                    ProgressBar.Visible = False
                                    MsgBox(Info(ParaSet_HEM4100.info_Text.读取数据失败), MsgBoxStyle.Information, Info(ParaSet_HEM4100.info_Text.提示))
                                Else
                                    ProgressBar.Value = 75
                                    If Not BigConfig_Output.ReadConfig Then
                                        WorkNum = 0
                                        ComCmd.RConfig = False
                                        ProgressBar.Visible = False
                                        MsgBox(Info(ParaSet_HEM4100.info_Text.读取数据失败), MsgBoxStyle.Information, Info(ParaSet_HEM4100.info_Text.提示))
                                    Else
                                        ProgressBar.Value = 80
                                        If Not BigConfig_AdjSpeed.ReadConfig Then
                                            WorkNum = 0
                                            ComCmd.RConfig = False
                                            ProgressBar.Visible = False
                                            MsgBox(Info(ParaSet_HEM4100.info_Text.读取数据失败), MsgBoxStyle.Information, Info(ParaSet_HEM4100.info_Text.提示))
                                        Else
                                            ProgressBar.Value = 85
                                            If Not BigConfig_Maintenance.ReadConfig Then
                                                WorkNum = 0
                                                ComCmd.RConfig = False
                                                ProgressBar.Visible = False
                                                MsgBox(Info(ParaSet_HEM4100.info_Text.读取数据失败), MsgBoxStyle.Information, Info(ParaSet_HEM4100.info_Text.提示))
                                            Else
                                                ProgressBar.Value = 95
                                                ' After every group has loaded, Get_Config_string
                                                ' runs and the bar is reset. ReadValueFlag is True
                                                ' only across the fr.Enabled off/on toggle and is
                                                ' False again before the completion message.
                                                Get_Config_string()
                                                ProgressBar.Value = 100
                                                ProgressBar.Visible = False
                                                ProgressBar.Value = 0
                                                ComCmd.RConfig = False
                                                ReadValueFlag = True
                                                fr.Enabled = False
                                                fr.Enabled = True
                                                ReadValueFlag = False
                                                MsgBox(Info(ParaSet_HEM4100.info_Text.读取配置完成), MsgBoxStyle.Information, Info(ParaSet_HEM4100.info_Text.提示))
                                            End If
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If
            Case 6
                If Not ComCmd.WConfig Then Exit Sub
                If ComCmd.ReadUcode Then
                    Exit Sub
                End If
                ' The module password is checked on every write attempt. A communication failure
                ' reports 写入数据失败 and drops the request. A 密码错误 result drops it and hides the bar
                ' with no message here. Neither path changes WorkNum.
                Select Case ReadModulePassword()
                    Case ReadPWResult.通讯失败
                        ComCmd.WConfig = False
                        MsgBox(Info(ParaSet_HEM4100.info_Text.写入数据失败), MsgBoxStyle.Information, Info(ParaSet_HEM4100.info_Text.提示))
                        Exit Sub
                    Case ReadPWResult.密码错误
                        ComCmd.WConfig = False
                        ProgressBar.Visible = False
                        Exit Sub
                    Case Else
                        '写入时上电不再读取
                        ReadValueFlag = False
                        fr.Enabled = False
                        fr.Enabled = True
                        ' With Com_Hold set the write waits; WConfig stays raised, so the dispatch
                        ' brings the cycle back to this case.
                        If Com_Hold Then Exit Sub
                        ' A pending WriteZKFlag is moved into ZK.WriteZiKuFlag, which decides
                        ' below whether character data must be flashed before the parameters.
                        If WriteZKFlag Then
                            ZK.WriteZiKuFlag = True
                            WriteZKFlag = False
                        End If
                        Set_Config_string_Position()
                        ' When font bytes are waiting and a font write is flagged, clearing and
                        ' character writing are requested and this step returns with WConfig still
                        ' set. In the same sweep, cases 10, 11 and 12 clear the flash, write the
                        ' characters and store the strings, and case 11 clears WriteZiKuFlag. The
                        ' next dispatch to this case then takes the first branch and continues
                        ' with the parameter write. Otherwise ByteNum is emptied, so no stale
                        ' bytes are flashed later.
                        If Len(ZK.ByteNum) = 0 Or ZK.WriteZiKuFlag = False Then
                            ZK.ByteNum = ""
                        ElseIf Len(ZK.ByteNum) <> 0 And ZK.WriteZiKuFlag = True Then
                            ComCmd.WriteClearFlash = True
                            ComCmd.WriteChars = True
                        End If
                        If ComCmd.WriteChars Then Exit Sub
                        ' The bar and cancel button are shown before the long chain. Current
                        ' module values of all eight groups are read first, with the bar going
                        ' from 5 to 30, then each group is written in the same order.
                        ProgressBar.Visible = True
                        ProgressBar.Value = 5
                        BtnCancel.Visible = True
                        ProgressBar.Visible = True
                        ProgressBar.Value = 5
                        ' Any failure in the read or write chain stops it, clears WConfig, hides
                        ' the bar and cancel button, restores config entry 3 and reports 写入数据失败.
                        ' WorkNum 0 makes the next call reset.
                        If Not BigConfig_Timer.ReadModValue Then
                            WorkNum = 0
                            ComCmd.WConfig = False
                            ProgressBar.Visible = False
                            BtnCancel.Visible = False
                            RestoreInitPassword()
                            MsgBox(Info(ParaSet_HEM4100.info_Text.写入数据失败), MsgBoxStyle.Information, Info(ParaSet_HEM4100.info_Text.提示))
                        Else
                            ProgressBar.Value = 8
                            If Not BigConfig_Engine.ReadModValue Then
                                WorkNum = 0
                                ComCmd.WConfig = False
                                ProgressBar.Visible = False
                                BtnCancel.Visible = False
                                RestoreInitPassword()
                                MsgBox(Info(ParaSet_HEM4100.info_Text.写入数据失败), MsgBoxStyle.Information, Info(ParaSet_HEM4100.info_Text.提示))
                            Else
                                ProgressBar.Value = 11
                                If Not BigConfig_Module.ReadModValue Then
                                    WorkNum = 0
                                    ComCmd.WConfig = False
                                    ProgressBar.Visible = False
                                    BtnCancel.Visible = False
                                    RestoreInitPassword()
                                    MsgBox(Info(ParaSet_HEM4100.info_Text.写入数据失败), MsgBoxStyle.Information, Info(ParaSet_HEM4100.info_Text.提示))
                                Else
                                    ProgressBar.Value = 15
                                    If Not BigConfig_Sensor.ReadModValue Then
                                        WorkNum = 0
                                        ComCmd.WConfig = False
                                        ProgressBar.Visible = False
                                        BtnCancel.Visible = False
                                        RestoreInitPassword()
                                        MsgBox(Info(ParaSet_HEM4100.info_Text.写入数据失败), MsgBoxStyle.Information, Info(ParaSet_HEM4100.info_Text.提示))
                                    Else
                                        ProgressBar.Value = 20
                                        If Not BigConfig_Input.ReadModValue Then
                                            WorkNum = 0
                                            ComCmd.WConfig = False
                                            ProgressBar.Visible = False
                                            BtnCancel.Visible = False
                                            RestoreInitPassword()
                                            MsgBox(Info(ParaSet_HEM4100.info_Text.写入数据失败), MsgBoxStyle.Information, Info(ParaSet_HEM4100.info_Text.提示))
                                        Else
                                            ProgressBar.Value = 25
                                            If Not BigConfig_Output.ReadModValue Then
                                                WorkNum = 0
                                                ComCmd.WConfig = False
                                                ProgressBar.Visible = False
                                                BtnCancel.Visible = False
                                                RestoreInitPassword()
                                                MsgBox(Info(ParaSet_HEM4100.info_Text.写入数据失败), MsgBoxStyle.Information, Info(ParaSet_HEM4100.info_Text.提示))
                                            Else
                                                ProgressBar.Value = 28
                                                If Not BigConfig_AdjSpeed.ReadModValue Then
                                                    WorkNum = 0
                                                    ComCmd.WConfig = False
                                                    ProgressBar.Visible = False
                                                    BtnCancel.Visible = False
                                                    RestoreInitPassword()
                                                    MsgBox(Info(ParaSet_HEM4100.info_Text.写入数据失败), MsgBoxStyle.Information, Info(ParaSet_HEM4100.info_Text.提示))
                                                Else
                                                    ProgressBar.Value = 30
                                                    If Not BigConfig_Maintenance.ReadModValue Then
                                                        WorkNum = 0
                                                        ComCmd.WConfig = False
                                                        ProgressBar.Visible = False
                                                        BtnCancel.Visible = False
                                                        RestoreInitPassword()
                                                        MsgBox(Info(ParaSet_HEM4100.info_Text.写入数据失败), MsgBoxStyle.Information, Info(ParaSet_HEM4100.info_Text.提示))
                                                    Else
                                                        ' Each WriteConfig call gets two numbers. The first
                                                        ' climbs 30, 40, 45, 50, 70, 80, 90, 95 in chain
                                                        ' order, starting where the reads left the bar at
                                                        ' 30; keep that order when adding or moving a group.
                                                        If Not BigConfig_Timer.WriteConfig(30, 10) Then
                                                            WorkNum = 0
                                                            ComCmd.WConfig = False
                                                            ProgressBar.Visible = False
                                                            BtnCancel.Visible = False
                                                            RestoreInitPassword()
                                                            MsgBox(Info(ParaSet_HEM4100.info_Text.写入数据失败), MsgBoxStyle.Information, Info(ParaSet_HEM4100.info_Text.提示))
                                                        Else
                                                            '写入发动机
                                                            If Not BigConfig_Engine.WriteConfig(40, 5) Then
                                                                WorkNum = 0
                                                                ComCmd.WConfig = False
                                                                ProgressBar.Visible = False
                                                                BtnCancel.Visible = False
                                                                RestoreInitPassword()
                                                                MsgBox(Info(ParaSet_HEM4100.info_Text.写入数据失败), MsgBoxStyle.Information, Info(ParaSet_HEM4100.info_Text.提示))
                                                            Else
                                                                '写入模块
                                                                If Not BigConfig_Module.WriteConfig(45, 5) Then
                                                                    WorkNum = 0
                                                                    ComCmd.WConfig = False
                                                                    ProgressBar.Visible = False
                                                                    BtnCancel.Visible = False
                                                                    RestoreInitPassword()
                                                                    MsgBox(Info(ParaSet_HEM4100.info_Text.写入数据失败), MsgBoxStyle.Information, Info(ParaSet_HEM4100.info_Text.提示))
                                                                Else
                                                                    '写入传感器
                                                                    If Not BigConfig_Sensor.WriteConfig(50, 20) Then
                                                                        WorkNum = 0
                                                                        ComCmd.WConfig = False
                                                                        ProgressBar.Visible = False
                                                                        BtnCancel.Visible = False
                                                                        RestoreInitPassword()
                                                                        MsgBox(Info(ParaSet_HEM4100.info_Text.写入数据失败), MsgBoxStyle.Information, Info(ParaSet_HEM4100.info_Text.提示))
                                                                    ElseIf Not BigConfig_Input.WriteConfig(70, 10) Then
                                                                        WorkNum = 0
                                                                        ComCmd.WConfig = False
                                                                        ProgressBar.Visible = False
                                                                        BtnCancel.Visible = False
                                                                        RestoreInitPassword()
                                                                        MsgBox(Info(ParaSet_HEM4100.info_Text.写入数据失败), MsgBoxStyle.Information, Info(ParaSet_HEM4100.info_Text.提示))
                                                                    ElseIf Not BigConfig_Output.WriteConfig(80, 5) Then
                                                                        WorkNum = 0
                                                                        ComCmd.WConfig = False
                                                                        ProgressBar.Visible = False
                                                                        BtnCancel.Visible = False
                                                                        RestoreInitPassword()
                                                                        MsgBox(Info(ParaSet_HEM4100.info_Text.写入数据失败), MsgBoxStyle.Information, Info(ParaSet_HEM4100.info_Text.提示))
                                                                    ElseIf Not BigConfig_AdjSpeed.WriteConfig(90, 5) Then
                                                                        WorkNum = 0
                                                                        ComCmd.WConfig = False
                                                                        ProgressBar.Visible = False
                                                                        BtnCancel.Visible = False
                                                                        RestoreInitPassword()
                                                                        MsgBox(Info(ParaSet_HEM4100.info_Text.写入数据失败), MsgBoxStyle.Information, Info(ParaSet_HEM4100.info_Text.提示))
                                                                    ElseIf Not BigConfig_Maintenance.WriteConfig(95, 5) Then
                                                                        WorkNum = 0
                                                                        ComCmd.WConfig = False
                                                                        ProgressBar.Visible = False
                                                                        BtnCancel.Visible = False
                                                                        RestoreInitPassword()
                                                                        MsgBox(Info(ParaSet_HEM4100.info_Text.写入数据失败), MsgBoxStyle.Information, Info(ParaSet_HEM4100.info_Text.提示))
                                                                    Else
                                                                        ' Only full success skips RestoreInitPassword, so
                                                                        ' entry 3 keeps whatever value it held during the
                                                                        ' write.
                                                                        ComCmd.WConfig = False
                                                                        ProgressBar.Visible = False
                                                                        BtnCancel.Visible = False
                                                                        MsgBox(Info(ParaSet_HEM4100.info_Text.模块配置写入完成), MsgBoxStyle.Information, Info(ParaSet_HEM4100.info_Text.提示))
                                                                    End If
                                                                End If
                                                            End If
                                                        End If
                                                    End If
                                                End If
                                            End If
                                        End If
                                    End If
                                End If
                            End If
                        End If
                End Select
            Case 7
                If Not ComCmd.ReadEventLog Then Exit Sub
                ' ReadEventlog's Boolean result picks the branch. The flag is cleared either way,
                ' and only a failure resets the cycle.
                Select Case ReadEventlog()
                    Case True
                        ProgressBar.Visible = False
                        ComCmd.ReadEventLog = False
                        MsgBox(Info(ParaSet_HEM4100.info_Text.读历史记录成功))
                    Case False
                        WorkNum = 0
                        ComCmd.ReadEventLog = False
                        ProgressBar.Visible = False
                        MsgBox(Info(ParaSet_HEM4100.info_Text.读历史记录失败))
                End Select
            Case 8
                If Not ComCmd.ClrEventLog Then Exit Sub
                ' Clearing the event log uses the same password check as the configuration write.
                ' The flag ends cleared on every path, and a failed clear reports 清除历史记录失败 without
                ' resetting the cycle.
                Select Case ReadModulePassword()
                    Case ReadPWResult.通讯失败
                        ComCmd.ClrEventLog = False
                        MsgBox(Info(ParaSet_HEM4100.info_Text.清除历史记录失败), MsgBoxStyle.Information, Info(ParaSet_HEM4100.info_Text.提示))
                        Exit Sub
                    Case ReadPWResult.密码错误
                        ComCmd.ClrEventLog = False
                        ProgressBar.Visible = False
                        Exit Sub
                    Case Else
                        If Not ClearEvent() Then
                            MsgBox(Info(ParaSet_HEM4100.info_Text.清除历史记录失败), MsgBoxStyle.Information, Info(ParaSet_HEM4100.info_Text.提示))
                            ComCmd.ClrEventLog = False
                        Else
                            MsgBox(Info(ParaSet_HEM4100.info_Text.清除历史记录成功), MsgBoxStyle.Information, Info(ParaSet_HEM4100.info_Text.提示))
                        End If
                        ComCmd.ClrEventLog = False
                End Select
            Case 9
                '-------------------校准改变液位时写入数据
                If ComCmd.WriteJZData <> 0 Then
                    ' The password is checked before any calibration write. Every exit path sets
                    ' WriteJZData to 0, which ends the forcing at the top of the method.
                    Select Case ReadModulePassword()
                        Case ReadPWResult.通讯失败
                            ComCmd.WriteJZData = 0
                            MsgBox(Info(ParaSet_HEM4100.info_Text.写入数据失败), MsgBoxStyle.Information, Info(ParaSet_HEM4100.info_Text.提示))
                            Exit Sub
                        Case ReadPWResult.密码错误
                            ComCmd.WriteJZData = 0
                            ProgressBar.Visible = False
                            Exit Sub
                        Case Else
                            Dim kp As Integer
                            ' The low 16 bits of WriteJZData give the first register, and entry kp
                            ' goes to that register plus kp. Entries equal to 65535 are skipped,
                            ' leaving their register untouched: with base &H0100 and buffer {5,
                            ' 65535, 7}, only &H0100 and &H0102 are written. CUShort throws
                            ' OverflowException if base plus index passes 65535.
                            For kp = 0 To JZDataBuf.Length - 1
                                If JZDataBuf(kp) <> 65535 Then
                                    If Not ReadWriteData(ModAddr, 6, CUShort((ComCmd.WriteJZData And &HFFFF&) + kp), JZDataBuf(kp), 0) Then
                                        WorkNum = 0
                                        ComCmd.WriteJZData = 0
                                        Exit Sub
                                    End If
                                End If
                            Next kp
                            ComCmd.WriteJZData = 0
                    End Select
                End If

            Case 10
                ' Shows the bar from 0, runs ClrFlashZK and clears its own flag, which lets case
                ' 11 go ahead on the next call.
                If Not ComCmd.WriteClearFlash Then Exit Sub
                ProgressBar.Value = 0
                ProgressBar.Visible = True
                ClrFlashZK()
                ComCmd.WriteClearFlash = False
            Case 11
                ' Character writing waits until flash clearing is done. On ZK.WriteChineseFail,
                ' both font flags are dropped and WorkNum 0 sends the cycle to reset, which also
                ' drops WConfig. On success the code table is written and WriteLangString is
                ' raised, so case 12 runs WriteFlashString on the very next call.
                If Not ComCmd.WriteChars Then Exit Sub
                If ComCmd.WriteClearFlash Then Exit Sub
                WriteFlashZK()
                If ZK.WriteChineseFail Then
                    ZK.WriteChineseFail = False
                    ZK.WriteZiKuFlag = False
                    WorkNum = 0
                Else
                    WriteUcode()
                    ComCmd.WriteChars = False
                    ComCmd.WriteLangString = True
                    ZK.WriteZiKuFlag = False
                End If
            Case 12
                ' String flashing runs only after both the clear step and the character step have
                ' finished.
                If ComCmd.WriteClearFlash Then Exit Sub
                If ComCmd.WriteChars Then Exit Sub
                If Not ComCmd.WriteLangString Then Exit Sub
                WriteFlashString()
                ComCmd.WriteLangString = False
            Case 13
                ' Code-table read: four counts at register 20000, then all the code units from
                ' 20004 in one block, which is split in order into four groups. For example,
                ' counts 3, 2, 1, 0 read six registers, and InData 0 to 2, 3 to 4 and 5 go to the
                ' first three groups.
                If Not ComCmd.ReadUcode Then Exit Sub
                ComCmd.ReadUcode = False
                If Not ReadWriteData(ModAddr, 3, 20000, 4, 0) Then
                    WorkNum = 0
                Else
                    ' A first count above 1000 is treated as an unusable table. WStrWordUcodeFlag
                    ' is set and the stored counts and strings stay as they were.
                    If InData(0) > 1000 Then
                        ZK.WStrWordUcodeFlag = True
                        Exit Sub
                    End If
                    ZK.ZK_Num_HZ = InData(0)
                    ZK.ZK_Num_OHZ = InData(1)
                    ZK.ZK_Num_OASC = InData(2)
                    ZK.ZK_Num_Label = InData(3)
                    ' The block length is the sum of the four counts, so the groups sit back to
                    ' back, and each loop below offsets its index by the counts before it.
                    If Not ReadWriteData(ModAddr, 3, 20004, ZK.ZK_Num_HZ + ZK.ZK_Num_OHZ + ZK.ZK_Num_OASC + ZK.ZK_Num_Label, 0) Then
                        WorkNum = 0
                    Else
                        Dim StrUcode As String
                        Dim i, j, k, i1 As Integer
                        ZK.StrWord = ""
                        ZK.StrWordUcode = ""
                        ZK.OtherStrWord = ""
                        ZK.OtherStrWordUcode = ""
                        ZK.OtherStrAsc = ""
                        ZK.OtherStrAscUcode = ""
                        ZK.LabelStrWord = ""
                        ZK.LabelStrWordUcode = ""
                        For i = 0 To ZK.ZK_Num_HZ - 1
                            ' Adding 65536 makes Hex$ return five digits, so Mid$ from position 2
                            ' gives a zero-padded four-digit code: &H41 becomes 10041 and then
                            ' 0041. This holds for register values 0 to 65535. Each code is kept
                            ' both as hex text and as the character ChrW makes of it.
                            StrUcode = Mid$(Hex$(InData(i) + 65536), 2, 4)
                            ZK.StrWordUcode &= StrUcode
                            ZK.StrWord &= ChrW(CInt("&h" & StrUcode))
                        Next i
                        For j = 0 To ZK.ZK_Num_OHZ - 1
                            StrUcode = Mid$(Hex$(InData(j + ZK.ZK_Num_HZ) + 65536), 2, 4)
                            ZK.OtherStrWordUcode &= StrUcode
                            ZK.OtherStrWord &= ChrW(CInt("&h" & StrUcode))
                        Next j
                        For k = 0 To ZK.ZK_Num_OASC - 1
                            StrUcode = Mid$(Hex$(InData(k + ZK.ZK_Num_HZ + ZK.ZK_Num_OHZ) + 65536), 2, 4)
                            ZK.OtherStrAscUcode &= StrUcode
                            ZK.OtherStrAsc &= ChrW(CInt("&h" & StrUcode))
                        Next k
                        For i1 = 0 To ZK.ZK_Num_Label - 1
                            StrUcode = Mid$(Hex$(InData(i1 + ZK.ZK_Num_HZ + ZK.ZK_Num_OHZ + ZK.ZK_Num_OASC) + 65536), 2, 4)
                            ZK.LabelStrWordUcode &= StrUcode
                            ZK.LabelStrWord &= ChrW(CInt("&h" & StrUcode))
                        Next i1
                        ComCmd.ReadUcode = False
                    End If
                End If

            Case Else
                ' Values past 13 (14 after case 13, or any other stray value) store 1, so the next
                ' call polls in case 2.
                WorkNum = 1
        End Select
    End Sub

    ''' <summary>
    ''' Sets IFWriteContrPassword False and puts entry 3 of BigConfig_Module.ConfigList back to its
    ''' InitValue, discarding its IndataValue. Called after failed configuration reads or writes,
    ''' and once partway through a successful configuration read.
    ''' </summary>
    Public Sub RestoreInitPassword()
        '恢复初始密码
        IFWriteContrPassword = False
        BigConfig_Module.ConfigList(3).IndataValue = BigConfig_Module.ConfigList(3).InitValue
    End Sub
End Module
