Imports System.IO
Imports System.IO.Ports

Namespace Global.SmartGenHEM

    ''' <summary>
    ''' 各型号控制器的公共基类：设置文件、共享状态、通讯链路（串口 Modbus RTU 或 USB HID）。
    ''' 型号类重写 LoadTree、TreeViewEvents、SaveFile、LoadFile 和 Main_Cycle。
    ''' </summary>
    Public MustInherit Class Common

        ''' <summary>
        ''' The selected language is stored in the settings file as its number, and ReadInitValue
        ''' converts it back with Val. Renumbering or reordering these members therefore changes
        ''' what an existing file selects.
        ''' </summary>
        Public Enum _Language
            简体中文 = 0
            English = 1
            繁体中文 = 2
        End Enum

        Public Enum _AlarmType
            无 = 0
            停机
            紧急停机
            报警
            警告
        End Enum

        ''' <summary>
        ''' ReadModulePassword returns 通讯失败 only when the one-register read fails, and it does so
        ''' before any prompt is shown.
        ''' </summary>
        Public Enum ReadPWResult
            通讯失败 = 0
            密码错误
            密码正确
        End Enum

        ''' <summary>通讯周期里待执行的命令。</summary>
        Public Class ComCmd
            ''' <summary>
            ''' Common's own methods never read these flags. FrmMain raises RConfig and WConfig from
            ''' its menus and clears WConfig from the cancel button.
            ''' </summary>
            Public Shared RConfig As Boolean
            Public Shared WConfig As Boolean
            Public Shared RData As Integer
            Public Shared WriteClearFlash As Boolean
            Public Shared WriteChars As Boolean
            Public Shared WriteLangString As Boolean
            Public Shared RLCDDisPlay As Boolean
            Public Shared RModeConfig As Boolean
            Public Shared ReadUcode As Boolean
            Public Shared WriteJZData As ULong
            Public Shared ReadJZData As Boolean
            Public Shared RemoteControl As Integer
            Public Shared ReadEventLog As Boolean
            Public Shared ClrEventLog As Boolean
            Public Shared WritePicture As Boolean
            Public Shared ReadMonitorData As Boolean
        End Class

        '---------------- 设置 ----------------
        Public Shared Language As _Language = _Language.简体中文
        Public Shared StartUpdate As Boolean = True
        Public Shared Click_OnLineUpdate As Boolean = False
        Public Shared UpdateServer As String = ""
        Public Shared PortName As String = "COM1"
        Public Shared BaudRate As Integer = 9600
        Public Shared ModAddr As Byte = 1
        Public Shared ComStyle As Integer = 0

        '---------------- 型号与界面 ----------------
        Public Shared ContrConfigName As String = ""
        Public Shared ContrMonitorName As String = ""
        Public Shared MonitorName As String = ""
        Public Shared fr As Form
        Public Shared Frm_MDI As Form
        Public Shared TopLable As Label
        Public Shared ProgressBar As ProgressBar
        Public Shared BtnCancel As Button

        '---------------- 通讯周期状态 ----------------
        Public Shared WorkNum As Integer
        Public Shared AlarmType As _AlarmType = _AlarmType.无
        Public Shared IFWriteContrPassword As Boolean
        Public Shared ReadModdataCount As Integer
        Public Shared RemoteContorlFlag As Integer
        ''' <summary>模块密码所在寄存器及出厂值，由型号设定。</summary>
        Public Shared PasswordAddr As UShort
        Public Shared FactoryPassword As UShort
        ''' <summary>历史记录区：起始寄存器、记录条数、每条字数，由型号设定。</summary>
        Public Shared EventLogAddr As UShort
        Public Shared EventLogCount As Integer
        Public Shared EventRecordWords As Integer
        ''' <summary>
        ''' Each entry is its own copy of one record, and only records whose first word is non-zero
        ''' are added.
        ''' </summary>
        Public Shared EventLog As New List(Of UShort())

        '---------------- 链路 ----------------
        Public Shared COM As New SerialPort
        ''' <summary>
        ''' Com_Err starts True, so Transfer refuses every frame until Main_Cycle has opened a link
        ''' and cleared it.
        ''' </summary>
        Public Shared Com_Err As Boolean = True
        Public Shared ComData_Err As Boolean
        ''' <summary>
        ''' Com_Hold is True only while Transfer exchanges a frame. Its Finally block resets it on
        ''' every return path and on exceptions.
        ''' </summary>
        Public Shared Com_Hold As Boolean
        Public Shared Com_Refresh As Boolean
        ''' <summary>
        ''' Both buffers start at 128 words. ReadWriteData, ClearEvent and BigConfig.WriteConfig
        ''' grow them with ReDim when a transfer needs more, and they never shrink.
        ''' </summary>
        Public Shared InData(127) As UShort
        Public Shared OutData(127) As UShort
        ''' <summary>
        ''' Calc_CRC uses these two bytes as a running accumulator. A new checksum must first set
        ''' both to 255, as Transfer does for each request and each reply.
        ''' </summary>
        Public Shared CRCH As Byte
        Public Shared CRCL As Byte
        ''' <summary>
        ''' In HID mode this value replaces the address byte of every frame. It counts 1..255 and
        ''' wraps back to 1, and the reply must echo it.
        ''' </summary>
        Public Shared YzCode As Byte
        ''' <summary>
        ''' This is a Windows Forms timer, so its Tick only runs while messages are pumped. That is
        ''' why both wait loops in Transfer call Application.DoEvents.
        ''' </summary>
        Public Shared WithEvents Tmr_Rxd As New Timer
        Public Shared Tmr_Rxd_Flag As Boolean
        ''' <summary>
        ''' Main_Cycle opens the stream once, and every later transfer reuses it.
        ''' </summary>
        Private Shared HidStream As HidSharp.HidStream
        ''' <summary>一帧 Modbus 最多读写的寄存器数，更长的读写分帧进行。</summary>
        Private Const MaxWords As Integer = 100

        ''' <summary>
        ''' FrmMain calls LoadTree once on load and TreeViewEvents on every tree selection. It calls
        ''' LoadFile and SaveFile with the chosen .hgm path and shows a failure message when they
        ''' return False.
        ''' </summary>
        Public MustOverride Sub LoadTree(ByRef TV As TreeView)
        Public MustOverride Sub TreeViewEvents(ByVal e As TreeViewEventArgs)
        Public MustOverride Function SaveFile(ByVal FileName As String) As Boolean
        Public MustOverride Function LoadFile(ByVal FileName As String) As Boolean

        ''' <summary>共享部分：按设置打开链路，打不开时 Com_Err。</summary>
        Public Overridable Sub Main_Cycle()
            ' A ComStyle of 1 selects USB HID; any other value uses the serial port.
            If ComStyle = 1 Then
                ' Devices are searched only while no stream is held. Once a stream is open it is
                ' kept for later cycles.
                If HidStream Is Nothing Then
                    Try
                        For Each d As HidSharp.HidDevice In HidSharp.DeviceList.Local.GetHidDevices()
                            ' The first device whose product name contains "HEM" is opened, and
                            ' Exit For ends the search there.
                            If d.GetProductName().Contains("HEM") Then HidStream = d.Open() : Exit For
                        Next
                    Catch ex As Exception
                        ' Any failure in enumerating or opening leaves no stream. Com_Err then
                        ' stays True, and the next cycle searches again.
                        HidStream = Nothing
                    End Try
                End If
                Com_Err = HidStream Is Nothing
            Else
                ' Port name and baud rate are applied only while the port is closed. Settings
                ' changed while it is open take effect only after it closes.
                If Not COM.IsOpen Then
                    Try
                        COM.PortName = PortName
                        COM.BaudRate = BaudRate
                        ' Open failures such as a missing or busy port are swallowed; the outcome
                        ' is read back through IsOpen.
                        COM.Open()
                    Catch ex As Exception
                    End Try
                End If
                Com_Err = Not COM.IsOpen
            End If
        End Sub

        '======================== 设置文件 ========================
        Private Shared ReadOnly Property SettingFile As String
            Get
                ' The path is resolved against the executable's directory, not the current working
                ' directory.
                Return Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "HEM.ini")
            End Get
        End Property

        ''' <summary>读取程序旁的设置文件（键=值，每行一项）；缺少的项保持默认。</summary>
        Public Shared Sub ReadInitValue()
            If Not File.Exists(SettingFile) Then Return
            For Each line As String In File.ReadAllLines(SettingFile)
                Dim p As Integer = line.IndexOf("="c)
                ' Lines without "=" or with "=" as the first character (an empty key) are skipped.
                If p < 1 Then Continue For
                Dim v As String = line.Substring(p + 1).Trim()
                ' Key and value are both trimmed. Unknown keys are ignored, and a repeated key
                ' keeps its last value.
                Select Case line.Substring(0, p).Trim()
                    ' Val reads a leading number and yields 0 for text without one, so
                    ' "Language=abc" selects 简体中文.
                    Case "Language" : Language = CType(Val(v), _Language)
                    Case "StartUpdate" : StartUpdate = (Val(v) <> 0)
                    Case "PortName" : PortName = v
                    Case "BaudRate" : BaudRate = CInt(Val(v))
                    ' CByte raises OverflowException for values outside 0..255, such as
                    ' ModAddr=300, and nothing here catches it.
                    Case "ModAddr" : ModAddr = CByte(Val(v))
                    Case "ComStyle" : ComStyle = CInt(Val(v))
                    Case "UpdateServer" : UpdateServer = v
                End Select
            Next
        End Sub

        ''' <summary>把用户改过的提醒设置写回设置文件，其余行不变。</summary>
        Public Shared Sub SaveInitValue()
            Dim lines As New List(Of String)
            If File.Exists(SettingFile) Then lines.AddRange(File.ReadAllLines(SettingFile))
            ' Every line whose trimmed text starts with "StartUpdate" is removed. One fresh entry
            ' is then appended at the end, and all other lines keep their order.
            lines.RemoveAll(Function(l) l.Trim().StartsWith("StartUpdate"))
            ' IIf returns 1 or 0 as Object, and the concatenation yields text such as
            ' "StartUpdate=1".
            lines.Add("StartUpdate=" & IIf(StartUpdate, 1, 0))
            ' If the file did not exist, it is created holding only this line.
            File.WriteAllLines(SettingFile, lines)
        End Sub

        '======================== 工具 ========================
        Public Shared Function BitDataN(ByVal Data As UShort, ByVal N As Integer) As Boolean
            ' The shift binds tighter than And, so bit N is isolated. For example, Data=6 with N=1
            ' gives 3 And 1 = 1, which is True; with N=0 it gives False.
            Return (Data >> N And 1) = 1
        End Function

        ''' <summary>Modbus CRC-16（多项式 A001），逐字节累积到 CRCH/CRCL，初值由调用者置 255。</summary>
        Public Shared Sub Calc_CRC(ByVal Data As Byte)
            ' The 16-bit register is rebuilt from the two shared bytes, which lets a checksum be
            ' fed one byte per call.
            Dim crc As Integer = (CInt(CRCH) << 8) Or CRCL
            crc = crc Xor Data
            For i As Integer = 0 To 7
                ' Each of the eight rounds shifts right and XORs in A001 when the bit shifted out
                ' was 1.
                If (crc And 1) = 1 Then crc = (crc >> 1) Xor &HA001 Else crc >>= 1
            Next
            CRCH = CByte(crc >> 8)
            CRCL = CByte(crc And &HFF)
        End Sub

        ''' <summary>
        ''' The handler only sets the flag; Transfer's wait loops poll it.
        ''' </summary>
        Private Shared Sub Tmr_Rxd_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Tmr_Rxd.Tick
            Tmr_Rxd_Flag = True
        End Sub

        '======================== USB HID ========================
        Public Shared Function WriteReport(ByVal value() As Byte) As Boolean
            If HidStream Is Nothing Then Return False
            Try
                ' The buffer is sized to the device's maximum output report. Byte 0 stays 0, the
                ' payload starts at byte 1, and a payload longer than length − 1 is cut.
                Dim buf(HidStream.Device.GetMaxOutputReportLength() - 1) As Byte
                Array.Copy(value, 0, buf, 1, Math.Min(value.Length, buf.Length - 1))
                HidStream.Write(buf)
                Return True
            Catch ex As Exception
                Return False
            End Try
        End Function

        Public Shared Function ReadReport(ByRef value() As Byte) As Boolean
            If HidStream Is Nothing Then Return False
            Try
                ' A 20 ms timeout keeps each poll short, so Transfer's loop can watch its own 300
                ' ms limit. A timed-out Read throws, which becomes False.
                HidStream.ReadTimeout = 20
                Dim buf() As Byte = HidStream.Read()
                ' The leading report byte is dropped and at most value.Length bytes are copied. A
                ' shorter report leaves the tail of value unchanged.
                Array.Copy(buf, 1, value, 0, Math.Min(value.Length, buf.Length - 1))
                Return True
            Catch ex As Exception
                Return False
            End Try
        End Function

        '======================== Modbus RTU ========================
        ''' <summary>
        ''' 功能码 3 读 Num 个寄存器到 InData；5 写线圈、6 写单个寄存器（Num 为写入值）；
        ''' 16 把 OutData(DataIndex..) 的 Num 个字写到 StartAddr。应答校验不过返回 False 并置 ComData_Err。
        ''' </summary>
        Public Shared Function ReadWriteData(ByVal Addr As Byte, ByVal FunNum As Byte, ByVal StartAddr As UShort, ByVal Num As UShort, ByVal DataIndex As Integer) As Boolean
            Dim ok As Boolean = True
            '读 0 个寄存器无需通讯
            If FunNum = 3 And Num = 0 Then ComData_Err = False : Return True
            ' Only function 3 and function 16 are split; functions 5 and 6 always go as a single
            ' frame.
            If (FunNum = 3 Or FunNum = 16) AndAlso Num > MaxWords Then
                '分帧：读的结果按序拼到 InData
                Dim all(Num - 1) As UShort
                Dim done As Integer = 0
                ' The loop stops at the first failed chunk. Chunks of a write already accepted by
                ' the controller stay written.
                Do While ok And done < Num
                    Dim n As Integer = Math.Min(MaxWords, Num - done)
                    ' For Num=280 at 1300, frames of 100, 100 and 80 words go to 1300, 1400 and
                    ' 1500. A write takes its words from OutData at DataIndex, DataIndex+100 and
                    ' DataIndex+200.
                    ok = Transfer(Addr, FunNum, CUShort(StartAddr + done), CUShort(n), DataIndex + done)
                    ' The chunk is copied out before the next Transfer reuses InData.
                    If ok And FunNum = 3 Then Array.Copy(InData, 0, all, done, n)
                    done += n
                Loop
                If ok And FunNum = 3 Then
                    ' InData grows to Num words when it is smaller; it starts at 128 and is never
                    ' shrunk.
                    If InData.Length < Num Then ReDim InData(Num - 1)
                    Array.Copy(all, InData, Num)
                End If
            Else
                ok = Transfer(Addr, FunNum, StartAddr, Num, DataIndex)
            End If
            ' ComData_Err reflects the outcome of the most recent call and is cleared on success.
            ComData_Err = Not ok
            Return ok
        End Function

        Private Shared Function Transfer(ByVal Addr As Byte, ByVal FunNum As Byte, ByVal StartAddr As UShort, ByVal Num As UShort, ByVal DataIndex As Integer) As Boolean
            ' The header holds the address, function, start address (high byte, low byte) and
            ' count (high byte, low byte); for functions 5 and 6 the count field carries the value
            ' written. Reading 10 registers from 1000 at address 1 gives 01 03 03 E8 00 0A.
            Dim frame As New List(Of Byte) From {Addr, FunNum, CByte(StartAddr >> 8), CByte(StartAddr And &HFF), CByte(Num >> 8), CByte(Num And &HFF)}
            ' Replies to functions 5, 6 and 16 are 8 bytes. A function 3 reply is 5 bytes plus 2
            ' per register, so 10 registers give 25 bytes.
            Dim replyLen As Integer = 8
            If FunNum = 3 Then replyLen = 5 + Num * 2
            If FunNum = 16 Then
                ' The byte count is 2 per word. ReadWriteData keeps Num at 100 or less for
                ' function 16, so the value fits a byte.
                frame.Add(CByte(Num * 2))
                For i As Integer = 0 To Num - 1
                    ' Each word goes high byte first, taken from OutData starting at DataIndex.
                    frame.Add(CByte(OutData(DataIndex + i) >> 8))
                    frame.Add(CByte(OutData(DataIndex + i) And &HFF))
                Next
            End If
            CRCH = 255 : CRCL = 255
            For Each b As Byte In frame
                Calc_CRC(b)
            Next
            ' The CRC is appended low byte first.
            frame.Add(CRCL) : frame.Add(CRCH)

            ' The reply buffer is sized for exactly the expected length.
            Dim reply(replyLen - 1) As Byte
            Try
                ' This check sits inside Try, so Finally still resets Com_Hold.
                If Com_Err Then Return False
                Com_Hold = True
                If ComStyle = 1 Then
                    ' The counter wraps from 255 back to 1, so it never sends 0.
                    If YzCode = 255 Then YzCode = 0
                    YzCode = YzCode + 1
                    ' The address byte is replaced after the CRC has been appended. The sent CRC
                    ' therefore covers Addr, while reply(0) is matched against YzCode below.
                    frame(0) = YzCode
                    If Not WriteReport(frame.ToArray()) Then Return False
                    Tmr_Rxd_Flag = False
                    ' HID replies are awaited for up to 300 ms, and any report that arrives ends
                    ' the wait before validation below.
                    Tmr_Rxd.Interval = 300
                    Tmr_Rxd.Enabled = True
                    Do Until Tmr_Rxd_Flag
                        If ReadReport(reply) Then Exit Do
                        Application.DoEvents()
                    Loop
                    Tmr_Rxd.Enabled = False
                    ' If the flag is set, the timer fired before any report was read.
                    If Tmr_Rxd_Flag Then Return False
                Else
                    ' Write blocks for up to 2 s before throwing, and the Catch turns that into
                    ' False.
                    COM.WriteTimeout = 2000
                    ' Stale bytes are discarded, so the bytes counted below belong to this
                    ' request.
                    COM.DiscardInBuffer()
                    COM.Write(frame.ToArray(), 0, frame.Count)
                    Tmr_Rxd_Flag = False
                    Tmr_Rxd.Interval = 1000
                    Tmr_Rxd.Enabled = True
                    Do Until Tmr_Rxd_Flag
                        ' The loop waits until the full expected length is buffered or the 1 s
                        ' timer fires. Sleep(1) keeps it from spinning.
                        If COM.BytesToRead >= replyLen Then Exit Do
                        Application.DoEvents()
                        Threading.Thread.Sleep(1)
                    Loop
                    Tmr_Rxd.Enabled = False
                    '超时（含只有 5 字节的异常应答）
                    If COM.BytesToRead < replyLen Then Return False
                    ' Exactly replyLen bytes are read; any extra bytes stay buffered until the
                    ' next DiscardInBuffer.
                    COM.Read(reply, 0, replyLen)
                End If
                '校验：地址、功能码、CRC
                If reply(0) <> frame(0) Or reply(1) <> FunNum Then Return False
                CRCH = 255 : CRCL = 255
                ' The CRC is recomputed over everything but the last two bytes and then compared
                ' low byte first.
                For i As Integer = 0 To replyLen - 3
                    Calc_CRC(reply(i))
                Next
                If reply(replyLen - 2) <> CRCL Or reply(replyLen - 1) <> CRCH Then Return False
                If FunNum = 3 Then
                    ' The byte count must equal 2 × Num; a 25-byte reply for 10 registers carries
                    ' 20 here.
                    If reply(2) <> Num * 2 Then Return False
                    For i As Integer = 0 To Num - 1
                        ' Big-endian words from byte 3 onward fill InData(0..Num-1), and the rest
                        ' of InData is left as it was.
                        InData(i) = CUShort(reply(3 + i * 2)) << 8 Or reply(4 + i * 2)
                    Next
                End If
                Return True
            Catch ex As Exception
                ' Any exception, such as a port closed mid-transfer, makes the exchange fail with
                ' False.
                Return False
            Finally
                Com_Hold = False
            End Try
        End Function

        '======================== 密码与历史记录 ========================
        ''' <summary>读控制器密码；非出厂值时要求输入，输错则拒绝。</summary>
        Public Shared Function ReadModulePassword() As ReadPWResult
            ' The model must set PasswordAddr and FactoryPassword before this call. Exactly one
            ' register is read.
            If Not ReadWriteData(ModAddr, 3, PasswordAddr, 1, 0) Then Return ReadPWResult.通讯失败
            Dim pw As UShort = InData(0)
            ' A controller still holding the factory value is accepted without any prompt.
            If pw = FactoryPassword Then Return ReadPWResult.密码正确
            ' Cancelling the InputBox yields an empty string, which is rejected below with the
            ' wrong-password message.
            Dim s As String = InputBox(Global.HEM.ModCommon.Info(Global.HEM.ParaSet.info_Text.请输入密码))
            ' Val compares numerically, so an input of "01234" matches a stored 1234.
            If s.Trim() <> "" AndAlso Val(s) = pw Then Return ReadPWResult.密码正确
            MsgBox(Global.HEM.ModCommon.Info(Global.HEM.ParaSet.info_Text.密码错误), MsgBoxStyle.Information)
            Return ReadPWResult.密码错误
        End Function

        ''' <summary>读历史记录区，把非空记录（首字非 0）存入 EventLog。</summary>
        Public Shared Function ReadEventlog() As Boolean
            ' The list is cleared first, so after a failure it holds only the records read before
            ' the failure.
            EventLog.Clear()
            ' Common.ProgressBar must be assigned beforehand; FrmMain does this on load.
            ProgressBar.Visible = True
            For i As Integer = 0 To EventLogCount - 1
                ' With 20 records, i=5 shows 25, and the bar stops at 95 here. A count of 0 skips
                ' the loop, so no division by zero occurs.
                ProgressBar.Value = i * 100 \ EventLogCount
                ' One request is made per record. With 8-word records starting at 400, record 3 is
                ' read from 424.
                If Not ReadWriteData(ModAddr, 3, CUShort(EventLogAddr + i * EventRecordWords), CUShort(EventRecordWords), 0) Then Return False
                If InData(0) <> 0 Then
                    Dim rec(EventRecordWords - 1) As UShort
                    ' The record is copied because the next read overwrites InData.
                    Array.Copy(InData, rec, EventRecordWords)
                    EventLog.Add(rec)
                End If
            Next
            Return True
        End Function

        ''' <summary>把历史记录区全部写 0。</summary>
        Public Shared Function ClearEvent() As Boolean
            ' The whole area goes out as one function 16 call, which ReadWriteData splits into
            ' frames; 20 × 8 = 160 words become 100 + 60.
            Dim total As Integer = EventLogCount * EventRecordWords
            If OutData.Length < total Then ReDim OutData(total - 1)
            Array.Clear(OutData, 0, total)
            If Not ReadWriteData(ModAddr, 16, EventLogAddr, CUShort(total), 0) Then Return False
            ' The local list is emptied only after the controller accepted the write.
            EventLog.Clear()
            Return True
        End Function
    End Class

End Namespace
