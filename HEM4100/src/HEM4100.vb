' Implements the HEM4100 controller on top of the shared Common base class. LoadTree builds a
' navigation tree in one of three languages, and TreeViewEvents maps each node key to a form that
' it opens as a maximized MDI child. SaveFile writes the BigConfig_* lists to an indented XML file
' with an .hgm extension, and LoadFile reads them back by section name and position. All of these
' share the current form in fr, along with ReadValueFlag and IFWriteContrPassword. SaveFile and
' LoadFile toggle fr.Enabled, so a form must already have been opened by TreeViewEvents before
' either is called.
Imports SmartGenHEM
Imports System.Xml

Public Class HEM4100
    Inherits Common


    ''' <summary>
    ''' Uses the same name for both configuration and monitoring, then calls
    ''' InitValue_HEM4100.SetInitvalue once at construction, before any tree, file or cycle method
    ''' runs.
    ''' </summary>
    Sub New(ByVal _Name As String)
        ContrConfigName = _Name
        ContrMonitorName = ContrConfigName
        InitValue_HEM4100.SetInitvalue()
    End Sub

    ''' <summary>
    ''' Clears the tree and rebuilds it. Every language branch adds the same node keys (the first
    ''' Add argument) and differs only in the display text. TreeViewEvents dispatches on those keys,
    ''' so a key changed in one branch must change in all three and in its Select Case.
    ''' </summary>
    Public Overrides Sub LoadTree(ByRef TV As TreeView)

        TV.Nodes.Clear()
        ' Case Else covers English and any other Language value, so an unknown language falls back
        ' to the English texts.
        Select Case Language
            Case Common._Language.简体中文
                TV.Nodes.Add("Config", "模块配置")

                With TV.Nodes("Config").Nodes
                    .Add("Module", "模块设置")
                    .Add("Timer", "定时器设置")
                    .Add("Engine", "发动机设置")
                    .Add("Sensor", "传感器设置")
                    .Add("Input", "输入口设置")
                    .Add("Output", "输出口设置")
                    .Add("Maintenance", "维护设置")
                    .Add("Scheduled Run", "定时开机设置")
                    .Add("Scheduled Not Run", "定时不开机设置")
                End With

                ' Child nodes are reached by key lookup on parents added just above. The parent
                ' keys "Config" and "Engine" must be added first and spelled identically, or the
                ' lookup finds no node and .Nodes fails.
                With TV.Nodes("Config").Nodes("Engine").Nodes
                    .Add("EngineSet", "发动机选项")
                    .Add("EngineBat", "发动机电池电压")
                    .Add("EngineSpend", "发动机转速")
                End With

                With TV.Nodes("Config").Nodes("Sensor").Nodes
                    .Add("TemperatureSensor", "温度传感器")
                    .Add("PressureSensor", "油压传感器")
                    .Add("Flexible Sensor 1", "可编程传感器1")
                    .Add("Flexible Sensor 2", "可编程传感器2")
                    .Add("Flexible Sensor 3", "可编程传感器3")
                    .Add("Flexible Sensor 4", "可编程传感器4")
                    .Add("Fuel Level Correlate", "燃油位传感器关联设置")
                    .Add("Outlet Press Correlate", "出水压力关联设置")
                End With

                With TV.Nodes("Config").Nodes("Output").Nodes
                    .Add("Relay Outputs", "继电器输出口设置")
                    .Add("Custom Period 1", "自定义时间段输出1")
                    .Add("Custom Period 2", "自定义时间段输出2")
                    .Add("Custom Period 3", "自定义时间段输出3")
                    .Add("Custom Period 4", "自定义时间段输出4")
                    .Add("Custom Period 5", "自定义时间段输出5")
                    .Add("Custom Period 6", "自定义时间段输出6")
                    .Add("Custom Combined 1-2", "自定义组合输出1-2")
                    .Add("Custom Combined 3-4", "自定义组合输出3-4")
                    .Add("Custom Combined 5-6", "自定义组合输出5-6")
                End With

                TV.Nodes.Add("Monitor", "模块监控")
                With TV.Nodes("Monitor").Nodes
                    .Add("Engine Status", "发动机状态")
                    .Add("Event Log and Module Info", "历史记录及模块信息")
                End With

                TV.Nodes.Add("Adjust", "数据校准")
                With TV.Nodes("Adjust").Nodes
                    .Add("TimeAdjust", "日期/时间及累计数据")
                End With

            ' Mirrors the simplified-Chinese branch key for key; only the display strings are
            ' traditional characters.
            Case Common._Language.繁体中文        '繁体中文显示
                TV.Nodes.Add("Config", "模塊配置")

                With TV.Nodes("Config").Nodes
                    .Add("Module", "模塊設置")
                    .Add("Timer", "定時器設置")
                    .Add("Engine", "發動機設置")
                    .Add("Sensor", "傳感器設置")
                    .Add("Input", "輸入口設置")
                    .Add("Output", "輸出口設置")
                    .Add("Maintenance", "維護設置")
                    .Add("Scheduled Run", "定時開機設置")
                    .Add("Scheduled Not Run", "定時不開機設置")
                End With

                With TV.Nodes("Config").Nodes("Engine").Nodes
                    .Add("EngineSet", "發動機選項")
                    .Add("EngineBat", "發動機電池電壓")
                    .Add("EngineSpend", "發動機轉速")
                End With

                With TV.Nodes("Config").Nodes("Sensor").Nodes
                    .Add("TemperatureSensor", "溫度傳感器")
                    .Add("PressureSensor", "油壓傳感器")
                    .Add("Flexible Sensor 1", "可編程傳感器1")
                    .Add("Flexible Sensor 2", "可編程傳感器2")
                    .Add("Flexible Sensor 3", "可編程傳感器3")
                    .Add("Flexible Sensor 4", "可編程傳感器4")
                    .Add("Fuel Level Correlate", "燃油位傳感器關聯設置")
                    .Add("Outlet Press Correlate", "出水壓力關聯設置")
                End With

                With TV.Nodes("Config").Nodes("Output").Nodes
                    .Add("Relay Outputs", "繼電器輸出口設置")
                    .Add("Custom Period 1", "自定義時間段輸出1")
                    .Add("Custom Period 2", "自定義時間段輸出2")
                    .Add("Custom Period 3", "自定義時間段輸出3")
                    .Add("Custom Period 4", "自定義時間段輸出4")
                    .Add("Custom Period 5", "自定義時間段輸出5")
                    .Add("Custom Period 6", "自定義時間段輸出6")
                    .Add("Custom Combined 1-2", "自定義組合輸出1-2")
                    .Add("Custom Combined 3-4", "自定義組合輸出3-4")
                    .Add("Custom Combined 5-6", "自定義組合輸出5-6")
                End With

                TV.Nodes.Add("Monitor", "模塊監控")
                With TV.Nodes("Monitor").Nodes
                    .Add("Engine Status", "發動機狀態")
                    .Add("Event Log and Module Info", "歷史記錄及模塊信息")
                   
                End With

                TV.Nodes.Add("Adjust", "數據校準")
                With TV.Nodes("Adjust").Nodes
                    .Add("TimeAdjust", "日期/時間及累計數據")

                End With
            Case Else
                ' English texts. Several keys differ from their texts: "Config" shows "Module",
                ' and "Module" shows "Module Set".
                TV.Nodes.Add("Config", "Module")

                With TV.Nodes("Config").Nodes
                    .Add("Module", "Module Set")
                    .Add("Timer", "Timers Set")
                    .Add("Engine", "Engine Set")
                    .Add("Sensor", "Sensor Set")
                    .Add("Input", "Digital Inputs Set")
                    .Add("Output", "Relay Outputs Set")
                    .Add("Maintenance", "Maintenance")
                    .Add("Scheduled Run", "Scheduled Run")
                    .Add("Scheduled Not Run", "Scheduled Not Run")
                End With

                With TV.Nodes("Config").Nodes("Engine").Nodes
                    .Add("EngineSet", "Engine Options")
                    .Add("EngineBat", "Engine Battery Voltage")
                    .Add("EngineSpend", "Engine Speed ")
                End With

                With TV.Nodes("Config").Nodes("Sensor").Nodes
                    .Add("TemperatureSensor", "Temperature Sensor")
                    .Add("PressureSensor", "Oil Pressure Sensor")
                    .Add("Flexible Sensor 1", "Flexible Sensor 1")
                    .Add("Flexible Sensor 2", "Flexible Sensor 2")
                    .Add("Flexible Sensor 3", "Flexible Sensor 3")
                    .Add("Flexible Sensor 4", "Flexible Sensor 4")
                    .Add("Fuel Level Correlate", "Fuel Level Correlate")
                    .Add("Outlet Press Correlate", "Outlet Press Correlate")
                End With

                With TV.Nodes("Config").Nodes("Output").Nodes
                    .Add("Relay Outputs", "Relay Outputs")
                    .Add("Custom Period 1", "Custom Period 1")
                    .Add("Custom Period 2", "Custom Period 2")
                    .Add("Custom Period 3", "Custom Period 3")
                    .Add("Custom Period 4", "Custom Period 4")
                    .Add("Custom Period 5", "Custom Period 5")
                    .Add("Custom Period 6", "Custom Period 6")
                    .Add("Custom Combined 1-2", "Custom Combined 1-2")
                    .Add("Custom Combined 3-4", "Custom Combined 3-4")
                    .Add("Custom Combined 5-6", "Custom Combined 5-6")
                End With

                TV.Nodes.Add("Monitor", "Module Monitoring")
                With TV.Nodes("Monitor").Nodes
                    .Add("Engine Status", "Engine Status")
                    .Add("Event Log and Module Info", "Event Log and Module Info")

                End With

                TV.Nodes.Add("Adjust", "Module Calibrate")
                With TV.Nodes("Adjust").Nodes
                    .Add("TimeAdjust", "Data/Time and Accumulation")

                End With

        End Select


        ' Node 0 is always "Config", since it is the first root added in every branch. It is
        ' expanded and made the initial selection.
        TV.Nodes(0).Expand()
        TV.SelectedNode = TV.Nodes(0)
    End Sub

    ''' <summary>
    ''' Closes the previously opened form before choosing a new one, so at most one child form from
    ''' this method is open at a time. A group node opens the same form as its first child. For
    ''' example, "Engine" and "EngineSet" both open Frm_Engine, and "Sensor" opens the
    ''' temperature-sensor form.
    ''' </summary>
    Public Overrides Sub TreeViewEvents(ByVal e As TreeViewEventArgs)
        If fr IsNot Nothing Then
            fr.Close()
        End If

        ' The header label shows the node's display text, so it follows the language chosen in
        ' LoadTree.
        TopLable.Text = e.Node.Text

        Select Case e.Node.Name

            Case "Config", "Module"
                fr = New Frm_Module
            Case "Timer"
                fr = New Frm_StateDelay
            Case "Engine", "EngineSet"
                fr = New Frm_Engine
            Case "EngineBat"
                fr = New Frm_Volt
            Case "EngineSpend"
                fr = New Frm_Engine_Speed
            Case "Sensor", "TemperatureSensor"
                fr = New Frm_Sensor_Temp
            Case "PressureSensor"
                fr = New Frm_Sensor_Oil
            ' The four flexible-sensor keys each create a plain new Frm_Sensor. Nothing passed
            ' here tells the instances apart.
            Case "Flexible Sensor 1"
                fr = New Frm_Sensor
            Case "Flexible Sensor 2"
                fr = New Frm_Sensor
            Case "Flexible Sensor 3"
                fr = New Frm_Sensor
            Case "Flexible Sensor 4"
                fr = New Frm_Sensor
            Case "Fuel Level Correlate"
                fr = New Frm_Sensor_Fuel
            Case "Outlet Press Correlate"
                fr = New Frm_Sensor_Flow
            Case "Input"
                fr = New Frm_Input
            Case "Output", "Relay Outputs"

                fr = New Frm_Output
            ' The six period keys all create Frm_Out_Delay_User, and the three combined keys below
            ' all create Frm_Out_Relay_Com, with no argument distinguishing them.
            Case "Custom Period 1"
                fr = New Frm_Out_Delay_User
            Case "Custom Period 2"
                fr = New Frm_Out_Delay_User
            Case "Custom Period 3"
                fr = New Frm_Out_Delay_User
            Case "Custom Period 4"
                fr = New Frm_Out_Delay_User
            Case "Custom Period 5"
                fr = New Frm_Out_Delay_User
            Case "Custom Period 6"
                fr = New Frm_Out_Delay_User
            Case "Custom Combined 1-2"
                fr = New Frm_Out_Relay_Com
            Case "Custom Combined 3-4"
                fr = New Frm_Out_Relay_Com
            Case "Custom Combined 5-6"
                fr = New Frm_Out_Relay_Com
            Case "Scheduled Run"
                fr = New Frm_Start
            Case "Scheduled Not Run"
                fr = New Frm_Stop
            Case "Maintenance"
                fr = New Frm_Maintenance

            Case "Monitor", "Engine Status"
                fr = New Frm_GensState
            Case "Event Log and Module Info"
                fr = New Frm_Event
            Case "Adjust", "TimeAdjust"
                fr = New Frm_Calibrate_DateTime
            Case "DataAdjust"
                fr = New Frm_Calibrate_VoltCurrent


        End Select
        ' fr is still Nothing here only if no form was ever assigned and the key matched no case.
        If fr Is Nothing Then Exit Sub

        ' The form title repeats the node text. The form is docked into Frm_MDI as a maximized
        ' child without a control box, so it is replaced by selecting another node rather than
        ' closed from its own title bar.
        fr.Text = e.Node.Text
        fr.AutoScroll = True
        fr.AutoSize = True
        fr.AutoSizeMode = AutoSizeMode.GrowAndShrink
        fr.MdiParent = Frm_MDI
        fr.ControlBox = False
        fr.WindowState = FormWindowState.Maximized
        fr.Show()
    End Sub


    ''' <summary>
    ''' Returns False without writing if the name is shorter than five characters or does not end in
    ''' ".hgm". For "a.HGM", Len is 5, so Mid$ starts at position 2 and takes ".HGM", which LCase
    ''' turns into ".hgm" and accepts.
    ''' </summary>
    Public Overrides Function SaveFile(ByVal FileName As String) As Boolean
        Dim i As Integer = 0

        If Len(FileName) < 5 Then Return False
        If LCase(Mid$(FileName, Len(FileName) - 3, 4)) <> ".hgm" Then Return False
        ' ReadValueFlag is cleared, then fr is disabled and re-enabled. Each change raises the
        ' form's EnabledChanged event, and the form ends up enabled. The open form therefore gets
        ' a signal while the flag is False, the opposite of what LoadFile sets.
        ReadValueFlag = False
        fr.Enabled = False
        fr.Enabled = True
        Dim XMLSet As XmlWriterSettings = New XmlWriterSettings()
        XMLSet.Indent = True

        Using writer As XmlWriter = XmlWriter.Create(FileName, XMLSet)
            ' Layout: a Controller root holding an Info element (Version, ConName, and a 1/0
            ' password flag) and a Config element. Config holds one element per BigConfig, named
            ' by its Name, whose children N0001, N0002, … each carry one value in a Value
            ' attribute.
            writer.WriteStartElement("Controller")

            writer.WriteStartElement("Info")
            writer.WriteElementString("Version", Application.ProductVersion)
            writer.WriteElementString("ConName", ContrConfigName)
            ' IIf yields 1 or 0, which is written as the text "1" or "0". LoadFile treats only a
            ' value of 1 as True.
            writer.WriteElementString("IFWriteContrPassword", IIf(IFWriteContrPassword = True, 1, 0))
            writer.WriteEndElement()

            writer.WriteStartElement("Config")

            'Module
            writer.WriteStartElement(BigConfig_Module.Name)
            ' The counter restarts for every section, so each section numbers its children from
            ' N0001. Format pads to four digits, so entry 12 becomes N0012. LoadFile ignores these
            ' names and uses child order instead.
            i = 0
            For Each E In BigConfig_Module.ConfigList
                i += 1
                writer.WriteStartElement("N" & Format(i, "0000"))
                writer.WriteAttributeString("Value", E.IndataValue)
                writer.WriteEndElement()
            Next
            writer.WriteEndElement() '模块

            'Timer
            writer.WriteStartElement(BigConfig_Timer.Name)
            i = 0
            For Each E In BigConfig_Timer.ConfigList
                i += 1
                writer.WriteStartElement("N" & Format(i, "0000"))
                writer.WriteAttributeString("Value", E.IndataValue)
                writer.WriteEndElement()
            Next
            writer.WriteEndElement() '定时器

            'Engine
            writer.WriteStartElement(BigConfig_Engine.Name)
            i = 0
            For Each E In BigConfig_Engine.ConfigList
                i += 1
                writer.WriteStartElement("N" & Format(i, "0000"))
                writer.WriteAttributeString("Value", E.IndataValue)
                writer.WriteEndElement()
            Next
            writer.WriteEndElement() '发动机

            'Sensor
            writer.WriteStartElement(BigConfig_Sensor.Name)
            i = 0
            For Each E In BigConfig_Sensor.ConfigList
                i += 1
                writer.WriteStartElement("N" & Format(i, "0000"))
                writer.WriteAttributeString("Value", E.IndataValue)
                writer.WriteEndElement()
            Next
            writer.WriteEndElement() '传感器

            'Input
            writer.WriteStartElement(BigConfig_Input.Name)
            i = 0
            For Each E In BigConfig_Input.ConfigList
                i += 1
                writer.WriteStartElement("N" & Format(i, "0000"))
                writer.WriteAttributeString("Value", E.IndataValue)
                writer.WriteEndElement()
            Next
            writer.WriteEndElement() '输入口设置

            'output
            writer.WriteStartElement(BigConfig_Output.Name)
            i = 0
            For Each E In BigConfig_Output.ConfigList
                i += 1
                writer.WriteStartElement("N" & Format(i, "0000"))
                writer.WriteAttributeString("Value", E.IndataValue)
                writer.WriteEndElement()
            Next
            writer.WriteEndElement() '输出口设置

            'clear
            writer.WriteStartElement(BigConfig_AdjSpeed.Name)
            ' The AdjSpeed list is written under its own Name, like the other sections. Each
            ' section must be a distinct element name for LoadFile's name lookup to find the right
            ' one.
            i = 0
            For Each E In BigConfig_AdjSpeed.ConfigList
                i += 1
                writer.WriteStartElement("N" & Format(i, "0000"))
                writer.WriteAttributeString("Value", E.IndataValue)
                writer.WriteEndElement()
            Next
            writer.WriteEndElement() '清除设置

            ' The sections are written in the order Module, Timer, Engine, Sensor, Input, Output,
            ' AdjSpeed, Maintenance. LoadFile reads them in a different order, which works only
            ' because it locates each section by name.
            writer.WriteStartElement(BigConfig_Maintenance.Name)
            i = 0
            For Each E In BigConfig_Maintenance.ConfigList
                i += 1
                writer.WriteStartElement("N" & Format(i, "0000"))
                writer.WriteAttributeString("Value", E.IndataValue)
                writer.WriteEndElement()
            Next
            writer.WriteEndElement() '维护设置

            writer.WriteEndElement()  '配置
            writer.WriteEndElement()  '控制器

            ' Returning inside Using still disposes the writer, which closes the file.
            writer.Flush()
            Return True
        End Using


    End Function

    ''' <summary>
    ''' Returns False for a file whose ConName text is not exactly "HEM4100", and for any exception.
    ''' Exceptions include an unreadable or malformed file, a missing ConName or password node, and
    ''' a value outside the UShort range. Sections loaded before a failure keep their new values.
    ''' </summary>
    Public Overrides Function LoadFile(ByVal FileName As String) As Boolean
        Dim ConName As XmlNode
        Dim xmlDoc As New XmlDocument

        Try
            xmlDoc.Load(FileName)
            ' The "//" XPath finds the first ConName element anywhere in the document.
            ConName = xmlDoc.SelectSingleNode("//ConName")
            If ConName.InnerText <> "HEM4100" Then Return False


            ConName = xmlDoc.SelectSingleNode("//IFWriteContrPassword")
            ' Val reads the leading number, so "1" gives True and any other number or text gives
            ' False.
            IFWriteContrPassword = IIf(Val(ConName.InnerText) = 1, True, False)

            ' Each call searches the document by section name, so the order of these calls need
            ' not match the order SaveFile writes.
            LoadBigConfig(BigConfig_Timer, xmlDoc)
            LoadBigConfig(BigConfig_Engine, xmlDoc)
            LoadBigConfig(BigConfig_Module, xmlDoc)
            LoadBigConfig(BigConfig_Sensor, xmlDoc)
            LoadBigConfig(BigConfig_Input, xmlDoc)
            LoadBigConfig(BigConfig_Output, xmlDoc)
            LoadBigConfig(BigConfig_AdjSpeed, xmlDoc)
            LoadBigConfig(BigConfig_Maintenance, xmlDoc)

            ' Sets ReadValueFlag to True, then toggles fr.Enabled the same way SaveFile does. The
            ' open form thus sees the change with the flag raised after a load.
            ReadValueFlag = True
            fr.Enabled = False
            fr.Enabled = True
            Return True

        Catch ex As Exception
            Return False
        Finally
            ' Finally runs after either Return, dropping the document reference.
            xmlDoc = Nothing
        End Try
    End Function

    ''' <summary>
    ''' Copies the values from the first element named after BigCon.Name into ConfigList by
    ''' position. A missing section leaves the list unchanged. Fewer children than list entries
    ''' leave the remaining entries as they were. Extra children index past the end of ConfigList
    ''' and throw, which LoadFile turns into False.
    ''' </summary>
    Private Sub LoadBigConfig(ByRef BigCon As BigConfig, ByVal xmlDoc As XmlDocument)

        Dim IndexOfList As Integer = 0
        Dim BigConfigNote As XmlNode
        Dim SmallConfigNote As XmlNode

        BigConfigNote = xmlDoc.SelectSingleNode("//" & BigCon.Name)
        If BigConfigNote Is Nothing Then Exit Sub
        For Each SmallConfigNote In BigConfigNote.ChildNodes
            ' For a section with children Value="30" then Value="5", this sets ConfigList(0) to 30
            ' and ConfigList(1) to 5. CUShort throws on a negative value or one above 65535.
            BigCon.ConfigList(IndexOfList).IndataValue = CUShort(Val(SmallConfigNote.Attributes("Value").Value))
            IndexOfList += 1
        Next
    End Sub

    ''' <summary>
    ''' Runs the base class cycle first, then the HEM4100-specific work, on every call.
    ''' </summary>
    Public Overrides Sub Main_Cycle()
        MyBase.Main_Cycle()
        WorkMain_HEM4100.Main_BigCycle()
    End Sub


End Class
