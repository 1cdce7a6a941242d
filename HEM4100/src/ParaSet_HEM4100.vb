''' <summary>HEM4100 的提示文字表和下拉框选项表（_C 简体、_TW 繁体、_E 英文）。</summary>
Public Module ParaSet_HEM4100
    ''' <summary>
    ''' Members after 提示 auto-number 1-9, while 输入维护标签 jumps to 72; every member must appear as a
    ''' key in all three dictionaries, since reading a missing key through the indexer throws
    ''' KeyNotFoundException.
    ''' </summary>
    Public Enum info_Text
        提示 = 0
        读取数据失败
        读取配置完成
        写入数据失败
        模块配置写入完成
        读历史记录成功
        读历史记录失败
        清除历史记录成功
        清除历史记录失败
        缺少字库文件_请与厂家联系
        输入维护标签 = 72
    End Enum

    ''' <summary>
    ''' Each table holds the same 11 keys; a repeated key in the From initializer makes Add throw
    ''' ArgumentException when the module initializes.
    ''' </summary>
    Public info_Text_C As New Dictionary(Of Integer, String) From {
        {info_Text.提示, "提示"}, {info_Text.读取数据失败, "读取数据失败！"}, {info_Text.读取配置完成, "读取配置完成！"},
        {info_Text.写入数据失败, "写入数据失败！"}, {info_Text.模块配置写入完成, "模块配置写入完成！"},
        {info_Text.读历史记录成功, "读历史记录成功！"}, {info_Text.读历史记录失败, "读历史记录失败！"},
        {info_Text.清除历史记录成功, "清除历史记录成功！"}, {info_Text.清除历史记录失败, "清除历史记录失败！"},
        {info_Text.缺少字库文件_请与厂家联系, "缺少字库文件，请与厂家联系！"}, {info_Text.输入维护标签, "输入维护标签"}}
    Public info_Text_TW As New Dictionary(Of Integer, String) From {
        {info_Text.提示, "提示"}, {info_Text.读取数据失败, "讀取數據失敗！"}, {info_Text.读取配置完成, "讀取配置完成！"},
        {info_Text.写入数据失败, "寫入數據失敗！"}, {info_Text.模块配置写入完成, "模塊配置寫入完成！"},
        {info_Text.读历史记录成功, "讀歷史記錄成功！"}, {info_Text.读历史记录失败, "讀歷史記錄失敗！"},
        {info_Text.清除历史记录成功, "清除歷史記錄成功！"}, {info_Text.清除历史记录失败, "清除歷史記錄失敗！"},
        {info_Text.缺少字库文件_请与厂家联系, "缺少字庫文件，請與廠家聯繫！"}, {info_Text.输入维护标签, "輸入維護標籤"}}
    ''' <summary>
    ''' English entries mirror the simplified and traditional tables key for key, so a new message
    ''' needs adding to all three.
    ''' </summary>
    Public info_Text_E As New Dictionary(Of Integer, String) From {
        {info_Text.提示, "Prompt"}, {info_Text.读取数据失败, "Failed to read data!"}, {info_Text.读取配置完成, "Configuration read!"},
        {info_Text.写入数据失败, "Failed to write data!"}, {info_Text.模块配置写入完成, "Module configuration written!"},
        {info_Text.读历史记录成功, "Event log read!"}, {info_Text.读历史记录失败, "Failed to read the event log!"},
        {info_Text.清除历史记录成功, "Event log cleared!"}, {info_Text.清除历史记录失败, "Failed to clear the event log!"},
        {info_Text.缺少字库文件_请与厂家联系, "The font file is missing, please contact the manufacturer!"}, {info_Text.输入维护标签, "Enter maintenance label"}}

    '发动机画面
    Public EngineType_C() As String = {"常规发动机", "电喷发动机"}
    ''' <summary>
    ''' The _C, _TW and _E arrays of each option set are parallel, with the same count and order, so
    ''' index i names the same choice in every language.
    ''' </summary>
    Public EngineType_TW() As String = {"常規發動機", "電噴發動機"}
    Public EngineType_E() As String = {"Conventional Engine", "ECU Engine"}
    Public SelfprimingPumpType_C() As String = {"无", "柴驱吸水泵", "电控吸水泵"}
    Public SelfprimingPumpType_TW() As String = {"無", "柴驅吸水泵", "電控吸水泵"}
    Public SelfprimingPumpType_E() As String = {"None", "D-driven Suction Pump", "E-driven Suction Pump"}
    Public SpeedSignal_C() As String = {"转速传感器", "W/L"}
    Public SpeedSignal_TW() As String = {"轉速傳感器", "W/L"}
    Public SpeedSignal_E() As String = {"Speed Sensor", "W/L"}
    Public AdjSpeedType_C() As String = {"无", "调速板", "CAN调速"}
    Public AdjSpeedType_TW() As String = {"無", "調速板", "CAN調速"}
    Public AdjSpeedType_E() As String = {"None", "Speed Board", "CAN Adj Speed"}

    '维护画面
    Public ClockType_C() As String = {"运行时间", "实时时钟"}
    Public ClockType_TW() As String = {"運行時間", "實時時鐘"}
    Public ClockType_E() As String = {"Running Time", "Real-time Clock"}
    ''' <summary>
    ''' This order (0 warning, 1 shutdown, 2 indication) differs from AlarmTable's Kind numbering (0
    ''' shutdown, 1 warning), so an index from one must not be used for the other.
    ''' </summary>
    Public MaintainAction_C() As String = {"警告", "报警停机", "指示"}
    Public MaintainAction_TW() As String = {"警告", "報警停機", "指示"}
    Public MaintainAction_E() As String = {"Warning", "Shutdown", "Indication"}

    '发动机状态画面
    ' 报警表的固定位置（停机、警告、指示三表相同）：32-36 输入口1-5，48-52 维护1-5到期；停机表 0 为
    ' 紧急停机，停机和警告表 40-47 为可编程传感器1-4的高、低（传感器N在 40+2(N-1) 高、41+2(N-1) 低）。
    ' 输入口和传感器项有用户标签时由 Frm_GensState.UserConfiguredStr 换成标签。其余位置按序号命名。
    Public Const AlarmInputBase As Integer = 32
    ''' <summary>
    ''' Four sensors with a high and a low slot each fill 40-47, which is why the maintenance slots
    ''' start right at 48.
    ''' </summary>
    Public Const AlarmSensorBase As Integer = 40
    Public Const AlarmMaintainBase As Integer = 48

    ''' <summary>Lang：0 简体、1 英文、2 繁体；Kind：0 停机、1 警告、2 指示。</summary>
    Private Function AlarmTable(ByVal Lang As Integer, ByVal Kind As Integer, ByVal Count As Integer) As String()
        ' Count must be at least 53 because the maintenance slots reach index 52; a smaller table
        ' throws IndexOutOfRangeException, while 64 and 96 both fit.
        Dim T(Count - 1) As String
        ' Choose is 1-based, hence Kind + 1 and Lang + 1; an index outside 0-2 returns Nothing,
        ' leaving the generic names as bare numbers. The English prefixes end in a space so the
        ' number reads apart.
        Dim 类别 As String = Choose(Kind + 1, Choose(Lang + 1, "停机报警", "Shutdown ", "停機報警"), Choose(Lang + 1, "警告", "Warning ", "警告"), Choose(Lang + 1, "指示", "Indication ", "指示"))
        Dim i As Integer
        For i = 0 To Count - 1
            ' Names are numbered from 1, so slot 5 of the English warning table becomes "Warning
            ' 6".
            T(i) = 类别 & (i + 1)
        Next
        ' These fixed names overwrite the generic ones; for i = 3, slot 34 becomes input 3's alarm
        ' and slot 50 maintenance 3 due.
        For i = 1 To 5
            T(AlarmInputBase + i - 1) = Choose(Lang + 1, "输入口" & i & "报警", "Input " & i & " Alarm", "輸入口" & i & "報警")
            T(AlarmMaintainBase + i - 1) = Choose(Lang + 1, "维护" & i & "到期", "Maintenance " & i & " Due", "維護" & i & "到期")
        Next
        ' Only shutdown and warning tables get sensor names; the indication table keeps generic
        ' names at 40-47, e.g. "Indication 41" at slot 40.
        If Kind < 2 Then
            For i = 1 To 4
                ' For sensor i the high slot is 40 + 2i - 2 and the low slot the next one, so
                ' sensor 2 uses 42 and 43.
                T(AlarmSensorBase + 2 * i - 2) = Choose(Lang + 1, "可编程传感器" & i & "高", "Flexible Sensor " & i & " High", "可編程傳感器" & i & "高")
                T(AlarmSensorBase + 2 * i - 1) = Choose(Lang + 1, "可编程传感器" & i & "低", "Flexible Sensor " & i & " Low", "可編程傳感器" & i & "低")
            Next
        End If
        ' Slot 0 overlaps none of the fixed ranges, so this override can run last without
        ' clobbering anything; without it the shutdown table would start with "停机报警1".
        If Kind = 0 Then T(0) = Choose(Lang + 1, "紧急停机", "Emergency Stop", "緊急停機")
        Return T
    End Function

    ''' <summary>首项 First，其后为 Prefix1、Prefix2……，共 Count 项。</summary>
    Private Function NumberedTable(ByVal First As String, ByVal Prefix As String, ByVal Count As Integer) As String()
        ' Count must be at least 1, since Count = 0 gives an empty array and T(0) then throws.
        Dim T(Count - 1) As String
        T(0) = First
        For i As Integer = 1 To Count - 1
            ' The index is appended directly, giving "状态1"; the English prefixes carry a trailing
            ' space, giving "State 1".
            T(i) = Prefix & i
        Next
        Return T
    End Function

    ''' <summary>
    ''' These tables are built once when the module initializes; Lang here runs 0, 1, 2 for C, E,
    ''' TW, unlike the field order elsewhere. Shutdown and warning tables have 96 slots.
    ''' </summary>
    Public ShutDown_C() As String = AlarmTable(0, 0, 96)
    Public ShutDown_E() As String = AlarmTable(1, 0, 96)
    Public ShutDown_TW() As String = AlarmTable(2, 0, 96)
    Public Warn_C() As String = AlarmTable(0, 1, 96)
    Public Warn_E() As String = AlarmTable(1, 1, 96)
    Public Warn_TW() As String = AlarmTable(2, 1, 96)
    ''' <summary>
    ''' Indication tables have 64 slots, still enough to hold maintenance slot 52.
    ''' </summary>
    Public Indicate_C() As String = AlarmTable(0, 2, 64)
    Public Indicate_E() As String = AlarmTable(1, 2, 64)
    Public Indicate_TW() As String = AlarmTable(2, 2, 64)

    ' 发动机状态（RealTimeData(46)），0 为待机
    Public GensState_C() As String = NumberedTable("待机", "状态", 32)
    ''' <summary>
    ''' 32 entries cover state values 0-31; a value of 32 or more lies outside these arrays.
    ''' </summary>
    Public GensState_TW() As String = NumberedTable("待機", "狀態", 32)
    Public GensState_E() As String = NumberedTable("Standby", "State ", 32)
    ' 远程起动状态（RealTimeData(48)，0 为无远程）和远程起动类型（RealTimeData(50)）
    Public RemoteStartState_C() As String = NumberedTable("无远程", "远程起动状态", 16)
    Public RemoteStartState_TW() As String = NumberedTable("無遠程", "遠程起動狀態", 16)
    Public RemoteStartState_E() As String = NumberedTable("No Remote", "Remote Start State ", 16)
    Public RemoteStartType_C() As String = NumberedTable("无远程起动", "远程起动类型", 16)
    Public RemoteStartType_TW() As String = NumberedTable("無遠程起動", "遠程起動類型", 16)
    Public RemoteStartType_E() As String = NumberedTable("No Remote Start", "Remote Start Type ", 16)

    ' 输入口功能（BigConfig_Input 各口的设置值），0 为未使用
    Public InputFunction_C() As String = {"未使用", "用户自定义", "远程起动", "报警复位", "升速", "降速", "怠速控制", "仪表模式", "禁止自动停机", "禁止自动开机", "禁止定时开机"}
    ''' <summary>
    ''' 11 choices, so an input setting value of 0-10 maps to a name; 0 is unused and 1 is
    ''' user-configured.
    ''' </summary>
    Public InputFunction_TW() As String = {"未使用", "用戶自定義", "遠程起動", "報警復位", "升速", "降速", "怠速控制", "儀錶模式", "禁止自動停機", "禁止自動開機", "禁止定時開機"}
    Public InputFunction_E() As String = {"Not Used", "User Configured", "Remote Start", "Alarm Reset", "Raise Speed", "Drop Speed", "Idle Control", "Instrument Mode", "Auto Stop Inhibit", "Auto Start Inhibit", "Scheduled Run Inhibit"}
    ' 输出口功能（BigConfig_Output 各口的设置值），0 为未使用；OutputRemoteControl 为远程控制，
    ' 发动机状态画面的合/分按钮只对设为它的输出口可用
    Public Const OutputRemoteControl As Integer = 1
    ''' <summary>
    ''' 18 choices per language; index 1 must stay remote control to match OutputRemoteControl,
    ''' which gates the on/off buttons.
    ''' </summary>
    Public OutputFunction_C() As String = {"未使用", "远程控制", "公共报警", "停机报警", "警告", "指示", "自定义时间段输出1", "自定义时间段输出2", "自定义时间段输出3", "自定义时间段输出4", "自定义时间段输出5", "自定义时间段输出6", "自定义组合输出1-2", "自定义组合输出3-4", "自定义组合输出5-6", "升速", "降速", "怠速控制"}
    Public OutputFunction_TW() As String = {"未使用", "遠程控制", "公共報警", "停機報警", "警告", "指示", "自定義時間段輸出1", "自定義時間段輸出2", "自定義時間段輸出3", "自定義時間段輸出4", "自定義時間段輸出5", "自定義時間段輸出6", "自定義組合輸出1-2", "自定義組合輸出3-4", "自定義組合輸出5-6", "升速", "降速", "怠速控制"}
    Public OutputFunction_E() As String = {"Not Used", "Remote Control", "Common Alarm", "Shutdown Alarm", "Warning", "Indication", "Custom Period 1", "Custom Period 2", "Custom Period 3", "Custom Period 4", "Custom Period 5", "Custom Period 6", "Custom Combined 1-2", "Custom Combined 3-4", "Custom Combined 5-6", "Raise Speed", "Drop Speed", "Idle Control"}
End Module
