''' <summary>HEM4100 的提示文字表和下拉框选项表（_C 简体、_TW 繁体、_E 英文）。</summary>
Public Module ParaSet_HEM4100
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
    Public info_Text_E As New Dictionary(Of Integer, String) From {
        {info_Text.提示, "Prompt"}, {info_Text.读取数据失败, "Failed to read data!"}, {info_Text.读取配置完成, "Configuration read!"},
        {info_Text.写入数据失败, "Failed to write data!"}, {info_Text.模块配置写入完成, "Module configuration written!"},
        {info_Text.读历史记录成功, "Event log read!"}, {info_Text.读历史记录失败, "Failed to read the event log!"},
        {info_Text.清除历史记录成功, "Event log cleared!"}, {info_Text.清除历史记录失败, "Failed to clear the event log!"},
        {info_Text.缺少字库文件_请与厂家联系, "The font file is missing, please contact the manufacturer!"}, {info_Text.输入维护标签, "Enter maintenance label"}}

    '发动机画面
    Public EngineType_C() As String = {"常规发动机", "电喷发动机"}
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
    Public MaintainAction_C() As String = {"警告", "报警停机", "指示"}
    Public MaintainAction_TW() As String = {"警告", "報警停機", "指示"}
    Public MaintainAction_E() As String = {"Warning", "Shutdown", "Indication"}
End Module
