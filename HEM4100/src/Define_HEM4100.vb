''' <summary>HEM4100 的配置表、实时数据、标签与字库状态，以及各数据区的寄存器地址。</summary>
Public Module Define_HEM4100
    '寄存器地址
    Public Const JianKongAddr As UShort = 100       '实时数据 112 字
    ''' <summary>
    ''' This area covers 300..324, matching the 25 words of JZSJData and JZDataBuf.
    ''' </summary>
    Public Const CompanyJZAddr As UShort = 300      '校准/累计数据 25 字
    Public Const EventLogAddr As UShort = 400       '历史记录 EventLogCount 条 × EventRecordWords 字
    ''' <summary>
    ''' Twenty records of 8 words make 160 words at 400..559, which ClearEvent writes as frames of
    ''' 100 and 60.
    ''' </summary>
    Public Const EventLogCount As Integer = 20
    Public Const EventRecordWords As Integer = 8
    Public Const FactoryPassword As UShort = 1234

    ''' <summary>
    ''' Each group ends before the next one starts. Sensor's 280 words at 1300..1579 are moved in
    ''' three frames, while Maintenance's 100 words still fit a single frame.
    ''' </summary>
    Public BigConfig_Timer As New BigConfig("Timer", 1000, 40)
    Public BigConfig_Engine As New BigConfig("Engine", 1100, 60)
    Public BigConfig_Module As New BigConfig("Module", 1200, 40)
    Public BigConfig_Sensor As New BigConfig("Sensor", 1300, 280)
    Public BigConfig_Input As New BigConfig("Input", 1600, 80)
    Public BigConfig_Output As New BigConfig("Output", 1700, 60)
    Public BigConfig_AdjSpeed As New BigConfig("AdjSpeed", 1800, 20)
    Public BigConfig_Maintenance As New BigConfig("Maintenance", 1900, 100)

    ''' <summary>
    ''' This buffer holds 112 words, matching the area at JianKongAddr; that exceeds 100, so reading
    ''' the whole area takes two frames.
    ''' </summary>
    Public RealTimeData(111) As UShort
    Public BitData(47) As UShort
    Public JZSJData(24) As UShort
    ''' <summary>校准写入缓冲：65535 的项不写。</summary>
    Public JZDataBuf(24) As UShort

    ''' <summary>画面 Enabled 切换时的方向：True 从表读到画面，False 从画面写回表。</summary>
    Public ReadValueFlag As Boolean
    ''' <summary>标签改动后置位，写配置时交给 ZK.WriteZiKuFlag 一次。</summary>
    Public WriteZKFlag As Boolean

    Public Structure _LabelString
        Public 传感器1字符串 As String
        Public 传感器2字符串 As String
        Public 传感器3字符串 As String
        Public 传感器4字符串 As String
        Public 传感器5字符串 As String
        Public 传感器6字符串 As String
        Public 开关量输入口1显示字符串 As String
        Public 开关量输入口2显示字符串 As String
        Public 开关量输入口3显示字符串 As String
        Public 开关量输入口4显示字符串 As String
        Public 开关量输入口5显示字符串 As String
        Public 维护1标签 As String
        Public 维护2标签 As String
        Public 维护3标签 As String
        Public 维护4标签 As String
        Public 维护5标签 As String
    End Structure
    ''' <summary>
    ''' Config_string and Monitor_string share the same layout of sixteen label texts.
    ''' </summary>
    Public Config_string As _LabelString
    Public Monitor_string As _LabelString

    ''' <summary>字库与字符串表：StrWord 为汉字表，OtherStrWord 为菜单新增字，LabelStrWord 为标签新增字。</summary>
    Public Structure _ZK
        Public StrWord As String
        Public StrWordUcode As String
        Public OtherStrWord As String
        Public OtherStrWordUcode As String
        Public OtherStrAsc As String
        Public OtherStrAscUcode As String
        Public LabelStrWord As String
        Public LabelStrWordUcode As String
        Public ZK_Num_HZ As Integer
        Public ZK_Num_OHZ As Integer
        Public ZK_Num_OASC As Integer
        Public ZK_Num_Label As Integer
        Public ByteNum As String
        Public MenuString As String
        Public WriteChinese As Boolean
        Public WriteChineseFail As Boolean
        Public WriteOther As Boolean
        Public WriteZiKuFlag As Boolean
        Public WStrWordUcodeFlag As Boolean
        Public WritingZK As Boolean
        Public WritingLang As Boolean
    End Structure
    Public ZK As _ZK
End Module
