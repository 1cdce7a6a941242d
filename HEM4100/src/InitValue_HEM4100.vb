Imports SmartGenHEM

Public Module InitValue_HEM4100
    ''' <summary>
    ''' 出厂值：各画面都能接受的默认配置（在 Frm_Engine 等画面控件的范围和选项数之内），标签为空格；
    ''' 同时把密码和历史记录区的位置交给公共部分。
    ''' </summary>
    Public Sub SetInitvalue()
        ' The password address is the module block's start address plus 3, the same ConfigList
        ' index that SetInit seeds with FactoryPassword below.
        Common.PasswordAddr = BigConfig_Module.StartAddr + 3
        Common.FactoryPassword = FactoryPassword
        Common.EventLogAddr = EventLogAddr
        Common.EventLogCount = EventLogCount
        Common.EventRecordWords = EventRecordWords

        SetInit(BigConfig_Module, 3, FactoryPassword)
        ' Values are raw register words; the trailing comments give the scaling, so 904 means 9.04
        ' (hundredths) and 1180 means 118.0 (tenths).
        SetInit(BigConfig_Engine, 2, 904)       'W/L 变比 9.04
        SetInit(BigConfig_Engine, 3, 1180)      '齿数 118.0
        SetInit(BigConfig_Engine, 4, 1500)      '额定转速
        SetInit(BigConfig_Engine, 34, 3)        '起动次数
        SetInit(BigConfig_Engine, 37, 24)       '起动成功转速 %
        SetInit(BigConfig_Engine, 38, 200)      '起动成功油压 kPa
        SetInit(BigConfig_Engine, 54, 5)
        SetInit(BigConfig_Engine, 55, 300)
        SetInit(BigConfig_Engine, 56, 50)       '怠速 %
        SetInit(BigConfig_Engine, Config_Engine.涡轮增压排气压力显示单位, 1)
        SetInit(BigConfig_AdjSpeed, 12, 10)
        SetInit(BigConfig_Sensor, 1, 1)
        SetInit(BigConfig_Sensor, Config_Sensor.燃油压力单位, 1)
        ' Each index is the first of a ten-register label, so SetLabel on sensor 3's 130 blanks
        ' entries 130-139.
        For Each N In New Integer() {Config_Sensor.传感器1字符串, Config_Sensor.传感器2字符串, Config_Sensor.传感器3字符串, Config_Sensor.传感器4字符串, Config_Sensor.传感器5字符串, Config_Sensor.传感器6字符串}
            SetLabel(BigConfig_Sensor, N)
        Next
        For Each N In New Integer() {Config_Input.开关量输入口1显示字符串, Config_Input.开关量输入口2显示字符串, Config_Input.开关量输入口3显示字符串, Config_Input.开关量输入口4显示字符串, Config_Input.开关量输入口5显示字符串}
            SetLabel(BigConfig_Input, N)
        Next
        ' b takes 0, 20, 40, 60 and 80, one 20-entry block per maintenance item; for b = 20
        ' entries 21, 23 and 25 get 500, 50 and 20, and the label fills 30-39.
        For b As Integer = 0 To 80 Step 20
            SetInit(BigConfig_Maintenance, b + 1, 500)
            SetInit(BigConfig_Maintenance, b + 3, 50)
            SetInit(BigConfig_Maintenance, b + 5, 20)
            SetLabel(BigConfig_Maintenance, b + 10)
        Next
    End Sub

    ''' <summary>
    ''' All three copies receive the same value so the default, read-in and edited values agree
    ''' until something changes one; an index outside ConfigList throws.
    ''' </summary>
    Private Sub SetInit(ByVal Con As BigConfig, ByVal i As Integer, ByVal Value As UShort)
        Con.ConfigList(i).InitValue = Value
        Con.ConfigList(i).IndataValue = Value
        Con.ConfigList(i).ModValue = Value
    End Sub

    ''' <summary>标签的 10 个寄存器置为空格。</summary>
    Private Sub SetLabel(ByVal Con As BigConfig, ByVal N As Integer)
        ' &H2020 packs two space bytes into one 16-bit word, so ten registers hold twenty blank
        ' characters.
        For i As Integer = N To N + 9
            SetInit(Con, i, &H2020)
        Next
    End Sub
End Module
