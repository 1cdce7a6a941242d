''' <summary>
''' 配置表下标（Config_*，对应 BigConfig 的 ConfigList 序号）和监控量（JianKong 为 RealTimeData
''' 下标，JianKongN 为 BitData(N-1) 的位号）。
''' </summary>
Public Module Mod_Enum_HEM4100
    ''' <summary>
    ''' Every Config_* value is a ConfigList index, not a register address; SetInitvalue passes them
    ''' to SetInit and SetLabel, so renumbering one moves which entry gets its factory value.
    ''' Strides follow from the values: input N starts at 15(N-1), e.g. input 4 at 45 with its label
    ''' at 50-59, and sensor 3-6 types step by 44 (120, 164, 208, 252).
    ''' </summary>
    Public Enum Config_Module
        禁止面板停机 = 10
    End Enum

    ''' <summary>
    ''' SetInitvalue reaches the other engine entries (2-4, 34, 37, 38, 54-56) by bare number and
    ''' seeds this one, right after idle speed at 56, with 1.
    ''' </summary>
    Public Enum Config_Engine
        涡轮增压排气压力显示单位 = 57
    End Enum

    ''' <summary>传感器 N(3-6) 占 44 项：类型、曲线类型、显示单位从 10 项前开始，标签 10 个寄存器。</summary>
    Public Enum Config_Sensor
        燃油压力单位 = 2
        传感器1字符串 = 34
        传感器2字符串 = 86
        传感器3类型 = 120
        传感器3曲线类型 = 121
        传感器3显示单位 = 122
        传感器3字符串 = 130
        传感器4类型 = 164
        传感器4曲线类型 = 165
        传感器4显示单位 = 166
        传感器4字符串 = 174
        传感器5类型 = 208
        传感器5曲线类型 = 209
        传感器5显示单位 = 210
        传感器5字符串 = 218
        传感器6类型 = 252
        传感器6曲线类型 = 253
        传感器6显示单位 = 254
        传感器6字符串 = 262
        浓度显示单位 = 272
        流量显示单位 = 273
    End Enum

    ''' <summary>输入口 N 占 15 项：设置在块首，显示字符串从第 5 项起 10 个寄存器。</summary>
    Public Enum Config_Input
        开关量输入口1设置 = 0
        开关量输入口1显示字符串 = 5
        开关量输入口2设置 = 15
        开关量输入口2显示字符串 = 20
        开关量输入口3设置 = 30
        开关量输入口3显示字符串 = 35
        开关量输入口4设置 = 45
        开关量输入口4显示字符串 = 50
        开关量输入口5设置 = 60
        开关量输入口5显示字符串 = 65
    End Enum

    ''' <summary>
    ''' Output settings are consecutive, one entry per port, unlike the 15-entry input blocks; index
    ''' N-1 holds port N, whose value selects from OutputFunction_*, e.g. 1 is OutputRemoteControl.
    ''' </summary>
    Public Enum Config_Output
        开关量输出口1设置 = 0
        开关量输出口2设置 = 1
        开关量输出口3设置 = 2
        开关量输出口4设置 = 3
        开关量输出口5设置 = 4
        开关量输出口6设置 = 5
    End Enum

    ''' <summary>RealTimeData 下标。</summary>
    Public Enum JianKong
        传感器3数值 = 14
        传感器4数值 = 16
        传感器5数值 = 18
        传感器6数值 = 20
    End Enum

    ''' <summary>BitData(0)：位 1-4 为报警类型（Main_BigCycle），位 8-11 为面板指示灯。</summary>
    Public Enum JianKong1
        停止灯 = 8
        自动灯 = 9
        手动灯 = 10
        报警复位灯 = 11
    End Enum

    ''' <summary>BitData(35)：位 0 为急停，位 1-5 为输入口 1-5。</summary>
    Public Enum JianKong36
        输入口1状态 = 1
        输入口2状态 = 2
        输入口3状态 = 3
        输入口4状态 = 4
        输入口5状态 = 5
    End Enum

    ''' <summary>BitData(37)：位 0-5 为可编程输出口 1-6，位 6 为远程启动。</summary>
    Public Enum JianKong38
        可编程输出口1状态 = 0
        可编程输出口2状态 = 1
        可编程输出口3状态 = 2
        可编程输出口4状态 = 3
        可编程输出口5状态 = 4
        可编程输出口6状态 = 5
        远程启动 = 6
    End Enum

    ''' <summary>BitData(43)：运行状态位。</summary>
    Public Enum JianKong44
        降速 = 0
        升速 = 1
        怠速运行 = 2
        报警停机后将禁止开机 = 3
        仪表盘运行 = 4
        怠速模式 = 5
        自动停机禁止 = 6
        自动开机禁止 = 7
        定时开机禁止 = 8
        定时不开机 = 9
    End Enum
End Module
