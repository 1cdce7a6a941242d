' Converts label strings between text and packed 16-bit register words, and uploads the character
' data needed to show them. WriteZiKu adds non-ASCII characters missing from ZK.StrWord to
' ZK.OtherStrWord or ZK.LabelStrWord, with their 4-digit codes, and outside label mode appends
' each character's hex encoding to ZK.MenuString. string_Conversion_A packs text into ten
' IndataValue words and string_Conversion_B unpacks ModValue words with the same index scheme, so
' the three tables must hold the same characters in the same order for both. ClrFlashZK,
' WriteFlashZK, WriteUcode and WriteFlashString push data through ReadWriteZiKu, which splits it
' into CRC-terminated frames; their progress-bar values rise in that order.
Imports SmartGenHEM.Common

Module RWWords_HEM4100
    ''' <summary>
    ''' Decodes each configured string from its ten-register block into Config_string: the 传感器 and
    ''' 开关量输入口 strings at offsets from Config_Sensor and Config_Input, and the five 维护 labels at
    ''' fixed offsets.
    ''' </summary>
    Public Sub Get_Config_string()
        Config_string.传感器1字符串 = string_Conversion_B(BigConfig_Sensor, Config_Sensor.传感器1字符串)
        Config_string.传感器2字符串 = string_Conversion_B(BigConfig_Sensor, Config_Sensor.传感器2字符串)
        Config_string.传感器3字符串 = string_Conversion_B(BigConfig_Sensor, Config_Sensor.传感器3字符串)
        Config_string.传感器4字符串 = string_Conversion_B(BigConfig_Sensor, Config_Sensor.传感器4字符串)
        Config_string.传感器5字符串 = string_Conversion_B(BigConfig_Sensor, Config_Sensor.传感器5字符串)
        Config_string.传感器6字符串 = string_Conversion_B(BigConfig_Sensor, Config_Sensor.传感器6字符串)
        Config_string.开关量输入口1显示字符串 = string_Conversion_B(BigConfig_Input, Config_Input.开关量输入口1显示字符串)
        Config_string.开关量输入口2显示字符串 = string_Conversion_B(BigConfig_Input, Config_Input.开关量输入口2显示字符串)
        Config_string.开关量输入口3显示字符串 = string_Conversion_B(BigConfig_Input, Config_Input.开关量输入口3显示字符串)
        Config_string.开关量输入口4显示字符串 = string_Conversion_B(BigConfig_Input, Config_Input.开关量输入口4显示字符串)
        Config_string.开关量输入口5显示字符串 = string_Conversion_B(BigConfig_Input, Config_Input.开关量输入口5显示字符串)

        ' The 维护 label blocks start 20 registers apart, and each uses ten of them (for example 10
        ' to 19), since string_Conversion_B always reads ten.
        Config_string.维护1标签 = string_Conversion_B(BigConfig_Maintenance, 10)
        Config_string.维护2标签 = string_Conversion_B(BigConfig_Maintenance, 30)
        Config_string.维护3标签 = string_Conversion_B(BigConfig_Maintenance, 50)
        Config_string.维护4标签 = string_Conversion_B(BigConfig_Maintenance, 70)
        Config_string.维护5标签 = string_Conversion_B(BigConfig_Maintenance, 90)

    End Sub
    ''' <summary>
    ''' Same decoding as Get_Config_string but into Monitor_string; both read ModValue, not the
    ''' IndataValue that string_Conversion_A writes.
    ''' </summary>
    Public Sub Get_Monitor_string()
        Monitor_string.传感器1字符串 = string_Conversion_B(BigConfig_Sensor, Config_Sensor.传感器1字符串)
        Monitor_string.传感器2字符串 = string_Conversion_B(BigConfig_Sensor, Config_Sensor.传感器2字符串)
        Monitor_string.传感器3字符串 = string_Conversion_B(BigConfig_Sensor, Config_Sensor.传感器3字符串)
        Monitor_string.传感器4字符串 = string_Conversion_B(BigConfig_Sensor, Config_Sensor.传感器4字符串)
        Monitor_string.传感器5字符串 = string_Conversion_B(BigConfig_Sensor, Config_Sensor.传感器5字符串)
        Monitor_string.传感器6字符串 = string_Conversion_B(BigConfig_Sensor, Config_Sensor.传感器6字符串)
        Monitor_string.开关量输入口1显示字符串 = string_Conversion_B(BigConfig_Input, Config_Input.开关量输入口1显示字符串)
        Monitor_string.开关量输入口2显示字符串 = string_Conversion_B(BigConfig_Input, Config_Input.开关量输入口2显示字符串)
        Monitor_string.开关量输入口3显示字符串 = string_Conversion_B(BigConfig_Input, Config_Input.开关量输入口3显示字符串)
        Monitor_string.开关量输入口4显示字符串 = string_Conversion_B(BigConfig_Input, Config_Input.开关量输入口4显示字符串)
        Monitor_string.开关量输入口5显示字符串 = string_Conversion_B(BigConfig_Input, Config_Input.开关量输入口5显示字符串)
        Monitor_string.维护1标签 = string_Conversion_B(BigConfig_Maintenance, 10)
        Monitor_string.维护2标签 = string_Conversion_B(BigConfig_Maintenance, 30)
        Monitor_string.维护3标签 = string_Conversion_B(BigConfig_Maintenance, 50)
        Monitor_string.维护4标签 = string_Conversion_B(BigConfig_Maintenance, 70)
        Monitor_string.维护5标签 = string_Conversion_B(BigConfig_Maintenance, 90)
    End Sub
    ''' <summary>
    ''' Reads registers N to N+9 and rebuilds up to ten wide characters or twenty single-byte
    ''' characters. Each register's low byte holds the first character byte, so a is the word with
    ''' its bytes swapped. Chr0 carries the first half of a glyph index into the next register; it
    ''' is local and starts at 0, so every call decodes independently.
    ''' </summary>
    Public Function string_Conversion_B(ByVal RWcon As BigConfig, ByVal N As Short) As String '20个字节转成10个汉子
        Dim i As Byte
        Dim a As UShort
        Dim Chr0 As UShort
        Dim xx As UShort
        Dim stx As String
        Dim stz As String

        stz = ""
        i = 0
        Do
            xx = RWcon.ConfigList(N + i).ModValue
            ' Example: ModValue &H4241 gives a = &H4142, so 'A' is emitted before 'B'.
            a = (xx And &HFF) * 256 + (xx \ 256)
            ' With no pending byte, a value of 64000 (&HFA00) or more means both bytes form one
            ' glyph index: the high byte minus 250 selects a 256-entry page and the low byte the
            ' entry. Example: a = &HFB03 gives xx = 1 * 256 + 3 = 259.
            If Chr0 = 0 Then
                If a >= 64000 Then
                    xx = (a \ 256 - 250) * 256 + (a And &HFF)
                    ' The index runs through StrWord, then OtherStrWord, then LabelStrWord as one
                    ' sequence; an index past all three decodes as two spaces, and Mid takes xx +
                    ' 1 because it is 1-based.
                    If xx >= Len(ZK.StrWord) + Len(ZK.OtherStrWord) + Len(ZK.LabelStrWord) Then
                        stz = stz & "  "
                    ElseIf xx >= Len(ZK.StrWord) + Len(ZK.OtherStrWord) Then
                        xx = xx - Len(ZK.StrWord) - Len(ZK.OtherStrWord)
                        stz = stz & Mid(ZK.LabelStrWord, xx + 1, 1)
                    ElseIf xx >= Len(ZK.StrWord) Then
                        xx = xx - Len(ZK.StrWord)
                        stz = stz & Mid(ZK.OtherStrWord, xx + 1, 1)
                    Else
                        stz = stz & Mid(ZK.StrWord, xx + 1, 1)
                    End If
                Else
                    ' Otherwise the first byte is a plain character. A second byte of 250 or more
                    ' starts a glyph index whose other half is the next register's first byte, so
                    ' it is held in Chr0 instead of being printed.
                    stz = stz & Chr(a \ 256)
                    If (a And &HFF) >= 250 Then
                        Chr0 = (a And &HFF)
                    Else
                        stz = stz & Chr(a And &HFF)
                        Chr0 = 0
                    End If
                End If
            Else
                ' A pending byte combines with this register's first byte; e.g. Chr0 = 250 and
                ' first byte 5 give xx = 5. The second byte is then handled like the second byte
                ' in the branch above.
                xx = (Chr0 - 250) * 256 + (a \ 256)
                If xx >= Len(ZK.StrWord) + Len(ZK.OtherStrWord) Then
                    xx = xx - Len(ZK.StrWord) - Len(ZK.OtherStrWord)
                    stz = stz & Mid(ZK.LabelStrWord, xx + 1, 1)
                ElseIf xx >= Len(ZK.StrWord) Then
                    xx = xx - Len(ZK.StrWord)
                    stz = stz & Mid(ZK.OtherStrWord, xx + 1, 1)
                Else
                    stz = stz & Mid(ZK.StrWord, xx + 1, 1)
                End If
                If (a And &HFF) >= 250 Then
                    Chr0 = (a And &HFF)
                Else
                    stz = stz & Chr((a And &HFF))
                    Chr0 = 0
                End If
            End If
            i = i + 1
        Loop Until i > 9
        ' Trim drops leading and trailing spaces, including the padding string_Conversion_A writes
        ' after short strings.
        stx = Trim(stz)
        Return stx
    End Function
    ''' <summary>
    ''' Encodes every configured string back into IndataValue at the offsets Get_Config_string
    ''' reads. ZK.ByteNum is cleared first because WriteZiKu appends each newly added character to
    ''' it.
    ''' </summary>
    Public Sub Set_Config_string_Position() '汉子转成20个字节+1修改位置信息15个字节
        ZK.ByteNum = ""
        ' WriteZiKu runs before each encode so a new wide character is already in LabelStrWord;
        ' otherwise string_Conversion_A would find no index and write spaces in its place.
        WriteZiKu(Config_string.传感器1字符串, True)
        string_Conversion_A(Config_string.传感器1字符串, BigConfig_Sensor, Config_Sensor.传感器1字符串)
        WriteZiKu(Config_string.传感器2字符串, True)
        string_Conversion_A(Config_string.传感器2字符串, BigConfig_Sensor, Config_Sensor.传感器2字符串)
        WriteZiKu(Config_string.传感器3字符串, True)
        string_Conversion_A(Config_string.传感器3字符串, BigConfig_Sensor, Config_Sensor.传感器3字符串)
        WriteZiKu(Config_string.传感器4字符串, True)
        string_Conversion_A(Config_string.传感器4字符串, BigConfig_Sensor, Config_Sensor.传感器4字符串)
        WriteZiKu(Config_string.传感器5字符串, True)
        string_Conversion_A(Config_string.传感器5字符串, BigConfig_Sensor, Config_Sensor.传感器5字符串)
        WriteZiKu(Config_string.传感器6字符串, True)
        string_Conversion_A(Config_string.传感器6字符串, BigConfig_Sensor, Config_Sensor.传感器6字符串)
        WriteZiKu(Config_string.开关量输入口1显示字符串, True)
        string_Conversion_A(Config_string.开关量输入口1显示字符串, BigConfig_Input, Config_Input.开关量输入口1显示字符串)
        WriteZiKu(Config_string.开关量输入口2显示字符串, True)
        string_Conversion_A(Config_string.开关量输入口2显示字符串, BigConfig_Input, Config_Input.开关量输入口2显示字符串)
        WriteZiKu(Config_string.开关量输入口3显示字符串, True)
        string_Conversion_A(Config_string.开关量输入口3显示字符串, BigConfig_Input, Config_Input.开关量输入口3显示字符串)
        WriteZiKu(Config_string.开关量输入口4显示字符串, True)
        string_Conversion_A(Config_string.开关量输入口4显示字符串, BigConfig_Input, Config_Input.开关量输入口4显示字符串)
        WriteZiKu(Config_string.开关量输入口5显示字符串, True)
        string_Conversion_A(Config_string.开关量输入口5显示字符串, BigConfig_Input, Config_Input.开关量输入口5显示字符串)

        WriteZiKu(Config_string.维护1标签, True)
        string_Conversion_A(Config_string.维护1标签, BigConfig_Maintenance, 10)
        WriteZiKu(Config_string.维护2标签, True)
        string_Conversion_A(Config_string.维护2标签, BigConfig_Maintenance, 30)
        WriteZiKu(Config_string.维护3标签, True)
        string_Conversion_A(Config_string.维护3标签, BigConfig_Maintenance, 50)
        WriteZiKu(Config_string.维护4标签, True)
        string_Conversion_A(Config_string.维护4标签, BigConfig_Maintenance, 70)
        WriteZiKu(Config_string.维护5标签, True)
        string_Conversion_A(Config_string.维护5标签, BigConfig_Maintenance, 90)
    End Sub
    ''' <summary>
    ''' Scans 22 byte positions of DataGridstr, padding with spaces past its end; a wide character
    ''' takes two positions because Num is advanced once more for it. New wide characters go to
    ''' OtherStrWord, or in label mode to LabelStrWord, with their code added to the matching Ucode
    ''' string and the character added to ZK.ByteNum.
    ''' </summary>
    Public Sub WriteZiKu(ByVal DataGridstr As String, Optional ByVal LabelStr As Boolean = False) 'DataGridstr是原字符串，取ZK.StrWord和ZK.OtherStrWord的值，汉内码升序排序ZK.StrWord，其他字库ZK.OtherStrWord
        Dim i As Integer
        Dim StrData As String
        Dim Num As Integer
        Dim N As Integer

        StrData = ""
        N = 1
        Num = 1 '一个字符串最大是10个汉字
        Do
            If Len(DataGridstr) >= N Then
                StrData = Mid(DataGridstr, N, 1)
                N = N + 1
            Else
                StrData = " "
            End If
            ' Only characters with a negative Asc or an AscW of 128 or more qualify; of those, Asc
            ' = 128 or AscW below 247 stay out of the tables and fall through to the single-byte
            ' encoding below.
            If Asc(StrData) < 0 Or AscW(StrData) >= 128 Then '汉字
                If Asc(StrData) = 128 Or AscW(StrData) < 247 Then
                Else
                    ' A wide character that would start at the 22nd position has no room for its
                    ' second byte, so it becomes a space.
                    If Num = 22 Then StrData = " "
                    Num = Num + 1
                    If StrData <> " " And InStr(ZK.StrWord, StrData, CompareMethod.Text) = 0 And InStr(ZK.OtherStrWord, StrData, CompareMethod.Text) = 0 Then
                        If LabelStr = False Then
                            ZK.OtherStrWord = ZK.OtherStrWord & StrData
                            ' Adding 65536 before Hex guarantees five digits, and Mid keeps the
                            ' last four; e.g. AscW &H4E2D gives "14E2D" and then "4E2D".
                            ZK.OtherStrWordUcode = ZK.OtherStrWordUcode & Mid(Hex(AscW(StrData) + 65536), 2, 4)
                            ZK.ByteNum = ZK.ByteNum & StrData
                            ZK.ZK_Num_OHZ = ZK.ZK_Num_OHZ + 1
                        Else
                            If InStr(ZK.LabelStrWord, StrData, CompareMethod.Text) = 0 Then
                                ZK.LabelStrWord = ZK.LabelStrWord & StrData
                                ZK.LabelStrWordUcode = ZK.LabelStrWordUcode & Mid(Hex(AscW(StrData) + 65536), 2, 4)
                                ZK.ByteNum = ZK.ByteNum & StrData
                                ZK.ZK_Num_Label = ZK.ZK_Num_Label + 1
                            End If
                        End If
                    End If
                    ' Set for every qualifying wide character, new or not, which makes ClrFlashZK
                    ' and WriteFlashZK take their font branch.
                    ZK.WriteChinese = True
                End If
            End If
            If LabelStr = False Then
                If InStr(ZK.StrWord, StrData, CompareMethod.Text) > 0 Then
                    ' StrWord position p (1-based) is written as Hex(63999 + p), so the first
                    ' entry becomes "FA00"; OtherStrWord entries continue after the last StrWord
                    ' value, matching the index order string_Conversion_B decodes.
                    ZK.MenuString = ZK.MenuString & Hex(InStr(ZK.StrWord, StrData, CompareMethod.Text) + 64000 - 1)
                ElseIf InStr(ZK.OtherStrWord, StrData, CompareMethod.Text) > 0 Then
                    ZK.MenuString = ZK.MenuString & Hex(InStr(ZK.OtherStrWord, StrData, CompareMethod.Text) + 64000 + Len(ZK.StrWord) - 1)
                Else
                    ' Any other character is written as Hex of its Asc value, e.g. a padding space
                    ' as "20".
                    i = Asc(StrData)
                    ZK.MenuString = ZK.MenuString & Hex(i)
                End If
            End If
            Num = Num + 1
        Loop Until Num > 22 '菜单设置参数最大是10个字符串
    End Sub
    ''' <summary>
    ''' Packs inString into ten registers from N, two bytes per register with the first byte in the
    ''' low half. A wide character takes two bytes, 250 plus its index divided by 256 and then the
    ''' index modulo 256; &amp;H1FF marks an empty byte slot, because no byte can equal it.
    ''' </summary>
    Public Sub string_Conversion_A(ByVal inString As String, ByVal RWcon As BigConfig, ByVal N As UShort) '10个汉子转成20个字节
        Dim St As String
        Dim i As Short
        Dim ii As Short
        Dim i0 As UShort
        Dim Zi As UShort
        Dim Zi0 As UShort
        Dim k As UShort
        Zi = &H1FF
        Zi0 = &H1FF
        i0 = &H1FF
        If Len(inString) > 0 Then
            For i = 1 To Len(inString)
                St = Mid(inString, i, 1)
                ' Wide characters are counted in ii because each uses one byte more than its
                ' single character in inString, which the padding loop below needs.
                If AscW(St) >= 250 Or Asc(St) < 0 Then
                    ii = ii + 1
                    Zi0 = InStr(ZK.StrWord, St, CompareMethod.Text)
                    If Zi0 = 0 Then
                        Zi0 = InStr(ZK.OtherStrWord, St, CompareMethod.Text) + Len(ZK.StrWord)
                        ' When InStr misses, Zi0 equals Len(StrWord), which is how a miss in
                        ' OtherStrWord is detected before LabelStrWord is tried. A miss there too
                        ' leaves Zi0 at 0.
                        If Zi0 = Len(ZK.StrWord) Then
                            Zi0 = InStr(ZK.LabelStrWord, St, CompareMethod.Text)
                            If Zi0 > 0 Then Zi0 = Zi0 + Len(ZK.StrWord) + Len(ZK.OtherStrWord)
                        End If
                    End If
                    ' A character found in none of the three tables is written as two spaces.
                    If Zi0 = 0 Then
                        Zi0 = &H20
                        i0 = &H20
                    Else
                        ' Example: table position 260 gives index 259, so the bytes are 251 and 3.
                        Zi0 = Zi0 - 1
                        i0 = Zi0 Mod 256
                        Zi0 = 250 + Zi0 \ 256 '把汉字在字库ZK.StrWord、ZK.OtherStrWord中的位置换成汉字的区码、位码
                    End If
                Else
                    ' A single-byte character fills Zi0 and leaves i0 empty.
                    Zi0 = Asc(St)
                    i0 = &H1FF
                End If
                ' When no byte is waiting from an earlier character, the new first byte moves into
                ' Zi and the rest shift down one slot.
                If Zi = &H1FF Then
                    Zi = Zi0
                    Zi0 = i0
                    i0 = &H1FF
                End If
                ' Once Zi and Zi0 both hold bytes a register is complete, and a leftover i0
                ' becomes the waiting byte. Example: "A" followed by a glyph at index 5 writes
                ' &HFA41 and leaves 5 waiting.
                If Zi0 <> &H1FF Then
                    ' In the tenth register a glyph start byte would lose its second half, so a
                    ' space is written there instead.
                    If k = 9 And Zi0 >= 250 Then Zi0 = &H20
                    RWcon.ConfigList(N + k).IndataValue = (Zi0 << 8) + Zi
                    If k >= 9 Then
                        Exit Sub
                    Else
                        Zi = i0
                        Zi0 = &H1FF
                        i0 = &H1FF
                        k = k + 1
                    End If
                End If
            Next
            ' Pads the rest: i starts at bytes used plus one (characters plus ii), and each even i
            ' completes one register, flushing any waiting byte first. For "AB" this writes &H2020
            ' to registers 1 to 9; for "A" plus a glyph it writes &H2005 to register 1, then
            ' &H2020.
            If Zi = &H1FF Then Zi = &H20
            Zi0 = &H20 : i0 = &H20
            For i = ii + i To 20
                If (i - 1) Mod 2 = 1 Then  '偶数个字节是汉字的话，下一个字符也成为一个位置，若是奇数字节，其下一个字符的低位置补个空格成为一个位置
                    RWcon.ConfigList(N + k).IndataValue = (Zi0 << 8) + Zi
                    k = k + 1
                    Zi = &H20
                End If
            Next
        Else
            ' An empty string sets all ten registers to two spaces.
            For i = 0 To 9
                RWcon.ConfigList(N + i).IndataValue = &H2020
            Next
        End If
    End Sub
    ''' <summary>
    ''' Sends DataLeng units from StartAddr in frames of at most MaxLen and returns True only if no
    ''' frame failed to send and no error jump happened. For function 10, DataLeng and ByteNum count
    ''' hex digits, so a frame carries Num/2 bytes; for function 9 the length field is Num itself.
    ''' Com_Hold stays True during the exchange.
    ''' </summary>
    Public Function ReadWriteZiKu(ByVal Addr As Byte, ByVal FunNum As Byte, ByVal StartAddr As ULong, ByVal DataLeng As UShort, Optional ByVal ByteNum As String = "0") As Boolean
        Dim value(0) As Byte
        Dim Num As UShort
        Dim MaxLen As UShort
        Dim n As UShort
        Dim i As Byte
        Dim ii As Byte
        Dim SentLen As UShort
        Dim TotalLen As UShort

        SentLen = 0
        TotalLen = DataLeng
        ReadWriteZiKu = False
        ''串口通讯协议地址0-15，Modbus: 地址1-247，0是广播地址
        On Error GoTo TimeOutExit
        Com_Hold = True
LableA:
        ' With ComStyle 1 the address byte becomes a sequence number in YzCode that runs 1 to 255
        ' and wraps to 1, and a frame may carry twice the serial amount.
        If ComStyle = 1 Then
            If YzCode = 255 Then YzCode = 0
            YzCode = YzCode + 1
            Addr = YzCode
            MaxLen = 104
        Else
            MaxLen = 52
        End If
        If DataLeng > MaxLen Then Num = MaxLen Else Num = DataLeng
        ReadWriteZiKu = False
        If Com_Err Then GoTo TimeOutExit
        ' Function 9 frame: address, function, 32-bit address high byte first, 16-bit length, then
        ' CRC low byte and high byte, ten bytes in all.
        If FunNum = 9 Then '读取数据
            ReDim value(9)
            value(0) = Addr
            value(1) = FunNum
            value(2) = StartAddr >> 24
            value(3) = (StartAddr >> 16) And &HFF
            value(4) = (StartAddr >> 8) And &HFF
            value(5) = StartAddr And &HFF
            value(6) = Num \ 256
            value(7) = Num And &HFF
            'crc
            CRCH = 255
            CRCL = 255
            For n = 0 To 7
                Calc_CRC(value(n))
            Next n
            value(8) = CRCL
            value(9) = CRCH  '写入报文到串口，发送报文
        ElseIf FunNum = 10 Then
            ' Function 10 frame: the same address header, a one-byte byte count, Num/2 data bytes
            ' and the two CRC bytes.
            ReDim value(7 + Num / 2 + 1)
            value(0) = Addr
            value(1) = FunNum
            ' SentLen counts hex digits already sent, so SentLen/2 is this chunk's byte offset. Example
            ' on serial with DataLeng 250: four chunks of 52 digits go to +0, +26, +52 and +78
            ' bytes, then 42 digits go to +104.
            value(2) = (StartAddr + SentLen / 2) >> 24
            value(3) = ((StartAddr + SentLen / 2) >> 16) And &HFF
            value(4) = ((StartAddr + SentLen / 2) >> 8) And &HFF
            value(5) = (StartAddr + SentLen / 2) And &HFF
            value(6) = Num / 2
            If ZK.WritingZK And TotalLen >= MaxLen Then   '不足一帧时不算进度（否则除以 0）
                If ZK.WritingLang Then
                    ' Progress runs from 15 toward 45 for language writes and from 30 toward 70
                    ' otherwise. Example: TotalLen 520 on serial is 10 frames; on the fourth,
                    ' DataLeng is 364, so 30 + (10 - 7) * 40 / 10 = 42.
                    ProgressBar.Value = 15 + (((TotalLen \ MaxLen) - (DataLeng \ MaxLen)) * 30) / (TotalLen \ MaxLen)
                Else
                    ProgressBar.Value = 30 + (((TotalLen \ MaxLen) - (DataLeng \ MaxLen)) * 40) / (TotalLen \ MaxLen)
                End If
            End If

            If Num = 0 Then
                value(7) = CByte("&h" & ByteNum.Substring(SentLen * 2, 2))
            ElseIf Num / 2 >= 1 Then
                ' Data byte n comes from hex digits SentLen + 2n and SentLen + 2n + 1 of ByteNum.
                For n = 0 To Num / 2 - 1
                    value(7 + n) = CByte("&h" & ByteNum.Substring((n * 2) + SentLen, 2))
                Next n
            End If
            'crc
            CRCH = 255
            CRCL = 255
            For n = 0 To 6 + Num / 2
                Calc_CRC(value(n))
            Next n
            value(7 + Num / 2) = CRCL
            value(8 + Num / 2) = CRCH  '写入报文到串口，发送报文
        End If
        ' ComStyle 1 sends through WriteReport; otherwise both serial buffers are cleared first so
        ' stale bytes do not mix with the reply.
        If ComStyle = 1 Then
            If WriteReport(value) = False Then GoTo TimeOutExit
        Else
            COM.WriteTimeout = 2000
            COM.ReadTimeout = 2000
            COM.DiscardOutBuffer()
            COM.DiscardInBuffer()
            COM.Write(value, 0, value.Length)
        End If
        ' The reply buffer is sized for the expected answer: ten bytes, or Num + 9 for function
        ' 10.
        ReDim value(9)
        If FunNum = 10 Then ReDim value(7 + Num + 1)
        ' Polls ReadReport until it succeeds or Tmr_Rxd_Flag is set; this code only clears the
        ' flag, and DoEvents keeps the window responsive while waiting.
        If ComStyle = 1 Then
            Tmr_Rxd_Flag = False
            Tmr_Rxd.Interval = 300 '接收超时时间
            Tmr_Rxd.Enabled = True
            Do Until Tmr_Rxd_Flag
                If ReadReport(value) = True Then Exit Do
                If Tmr_Rxd_Flag Then Exit Do
                System.Windows.Forms.Application.DoEvents()
            Loop
            Tmr_Rxd.Enabled = False
        Else
            ' On serial the loop waits until exactly the expected byte count is buffered or
            ' Tmr_Rxd_Flag is set, then reads and discards the rest.
            Tmr_Rxd_Flag = False
            Tmr_Rxd.Interval = 1000 '接收超时时间
            Tmr_Rxd.Enabled = True
            Do Until Tmr_Rxd_Flag
                If COM.BytesToRead = value.Length Then Exit Do
                System.Windows.Forms.Application.DoEvents()
            Loop
            Tmr_Rxd.Enabled = False
            COM.Read(value, 0, value.Length)
            COM.DiscardInBuffer()
        End If
        ' More remains: SentLen advances one frame and control loops back, so the next frame gets
        ' a new address offset and, with ComStyle 1, a new sequence number.
        If DataLeng > MaxLen Then
            SentLen = SentLen + MaxLen
            DataLeng = DataLeng - MaxLen
            GoTo LableA
        End If
        ReadWriteZiKu = True
' Reached on success and from every error jump; ComData_Err mirrors the result and Com_Hold is
' released either way.
TimeOutExit:
        If ReadWriteZiKu = False Then
            ComData_Err = True
        Else
            ComData_Err = False
        End If
        Com_Hold = False
    End Function
    ''' <summary>
    ''' Sends two function-9 requests, with lengths 0 and 1, to &amp;H803E000 when WriteChinese is
    ''' set, else to &amp;H803E800 when WriteOther is set; WriteChinese wins if both are set. Any
    ''' failure sets WorkNum to 0 and stops.
    ''' </summary>
    Public Sub ClrFlashZK()
        If ZK.WriteChinese Then
            If Not ReadWriteZiKu(0, 9, &H803E000, 0) Then WorkNum = 0 : Exit Sub '清理掉之前数据
            If Not ReadWriteZiKu(0, 9, &H803E000, 1) Then WorkNum = 0 : Exit Sub
            ' Progress ends at 10 for language writes and 15 otherwise, the values WriteFlashZK
            ' starts from.
            ProgressBar.Value = 5
            If ZK.WritingLang Then
                ProgressBar.Value = 10
            Else
                ProgressBar.Value = 15
            End If
        ElseIf ZK.WriteOther Then
            If Not ReadWriteZiKu(0, 9, &H803E800, 0) Then WorkNum = 0 : Exit Sub
            If Not ReadWriteZiKu(0, 9, &H803E800, 1) Then WorkNum = 0 : Exit Sub
        End If
    End Sub
    ''' <summary>
    ''' Builds one 48-hex-digit bitmap per character with GetZiku and writes them all to
    ''' &amp;H803E000; the WriteOther branch writes the current ZK.ByteNum to &amp;H803E800
    ''' unchanged.
    ''' </summary>
    Public Sub WriteFlashZK()
        Dim i As UShort
        If ZK.WriteChinese Then
            ZK.ByteNum = ""
            ' Starts at StrWord position &H101, so its first 256 characters get no bitmap here.
            ' Example: 300 StrWord, 3 other and 2 label characters give (44 + 5) * 48 = 2352 hex
            ' digits.
            For i = &H101 To Len(ZK.StrWord)
                ZK.ByteNum = ZK.ByteNum & GetZiku(AscW(Mid(ZK.StrWord, i, 1)))
            Next
            For i = 1 To Len(ZK.OtherStrWord)
                ZK.ByteNum = ZK.ByteNum & GetZiku(AscW(Mid(ZK.OtherStrWord, i, 1)))
            Next
            For i = 1 To Len(ZK.LabelStrWord)
                ZK.ByteNum = ZK.ByteNum & GetZiku(AscW(Mid(ZK.LabelStrWord, i, 1)))
            Next
            If ZK.WritingLang Then
                ProgressBar.Value = 15
            Else
                ProgressBar.Value = 30
            End If
            ' WritingZK lets ReadWriteZiKu drive the progress bar for this long write only; it is
            ' reset on both paths so later calls do not.
            ZK.WritingZK = True
            If Not ReadWriteZiKu(0, 10, &H803E000, Len(ZK.ByteNum), ZK.ByteNum) Then '区码
                MsgBox(Common_HEM4100.Info(ParaSet_HEM4100.info_Text.写入数据失败), MsgBoxStyle.OkOnly)
                ZK.WriteChineseFail = True
                ZK.WritingZK = False
                WorkNum = 0
                Exit Sub
            End If
            ZK.WritingZK = False
            ' A function-9 request of length 2 follows the data; a failure there stops without a
            ' message.
            If Not ReadWriteZiKu(0, 9, &H803E000, 2) Then WorkNum = 0 : Exit Sub
            If ZK.WritingLang Then
                ProgressBar.Value = 42
            Else
                ProgressBar.Value = 70
            End If
        ElseIf ZK.WriteOther Then
            If Not ReadWriteZiKu(0, 10, &H803E800, Len(ZK.ByteNum), ZK.ByteNum) Then '区码
                MsgBox(Common_HEM4100.Info(ParaSet_HEM4100.info_Text.写入数据失败), MsgBoxStyle.OkOnly) : WorkNum = 0 : Exit Sub
            End If
            If Not ReadWriteZiKu(0, 9, &H803E800, 2) Then WorkNum = 0 : Exit Sub
        End If
        ' ZK.ByteNum is cleared only here; the early exits leave it as it was.
        ZK.ByteNum = ""
    End Sub
    ''' <summary>
    ''' Writes the table sizes and the 4-digit code tables to addresses based at 20000, then sets
    ''' ComCmd.ReadUcode.
    ''' </summary>
    Public Sub WriteUcode()
        Dim k As UShort
        ' Three 4-digit counts, 12 hex digits or 6 bytes written at 20002: lengths of
        ' OtherStrWord, OtherStrAsc and LabelStrWord; e.g. a length of 3 gives Hex(65539) =
        ' "10003", kept as "0003".
        ZK.ByteNum = Mid(Hex(Len(ZK.OtherStrWord) + 65536), 2, 4) & Mid(Hex(Len(ZK.OtherStrAsc) + 65536), 2, 4) & Mid(Hex(Len(ZK.LabelStrWord) + 65536), 2, 4)
        ' When WStrWordUcodeFlag is set, ReadWriteData is first called with 20000 and the StrWord
        ' length; k is 2 on both paths.
        If ZK.WStrWordUcodeFlag Then
            k = 2
            ReadWriteData(0, 6, k + 19998, Len(ZK.StrWord), 0)
        Else
            k = 2
        End If
        If ZK.WritingLang Then
            ProgressBar.Value = 44
        Else
            ProgressBar.Value = 80
        End If
        If Not ReadWriteZiKu(0, 10, 20000 + k, Len(ZK.ByteNum), ZK.ByteNum) Then '常量前2字节是0
            MsgBox(Common_HEM4100.Info(ParaSet_HEM4100.info_Text.写入数据失败), MsgBoxStyle.OkOnly) : WorkNum = 0 : Exit Sub '第一个传感器字符串1变量个数，2变量个数OHZSTR
        End If
        If ZK.WritingLang Then
            ProgressBar.Value = 46
        Else
            ProgressBar.Value = 85
        End If
        ' Each code takes two bytes, so codes start at 20008. Without the flag, StrWord's codes
        ' are skipped; e.g. a 300-character StrWord puts the first OtherStrWord code at 20608.
        If ZK.WStrWordUcodeFlag Then
            ZK.ByteNum = ZK.StrWordUcode & ZK.OtherStrWordUcode & ZK.LabelStrWordUcode
            k = 8
        Else
            ZK.ByteNum = ZK.OtherStrWordUcode & ZK.LabelStrWordUcode
            k = Len(ZK.StrWord) * 2 + 8
        End If
        ' Nothing is sent when both added tables are empty.
        If Len(ZK.ByteNum) > 0 Then
            If Not ReadWriteZiKu(0, 10, 20000 + k, Len(ZK.ByteNum), ZK.ByteNum) Then
                MsgBox(Common_HEM4100.Info(ParaSet_HEM4100.info_Text.写入数据失败), MsgBoxStyle.OkOnly) : WorkNum = 0 : Exit Sub
            End If
        End If
        If ZK.WritingLang Then
            ProgressBar.Value = 50
        Else
            ProgressBar.Value = 90
        End If
        ' The flag is cleared only after both writes succeed, so a failure leaves it set for the
        ' next attempt.
        ZK.WStrWordUcodeFlag = False
        ComCmd.ReadUcode = True
    End Sub
    ''' <summary>
    ''' Writes ZK.MenuString, as hex digits, to 2048-byte pages from &amp;H8038000: each page first
    ''' gets function-9 requests of length 0 and 1, then function-10 writes of 4096 hex digits, with
    ''' a shorter final page.
    ''' </summary>
    Public Sub WriteFlashString()
        Dim Num As Integer
        Dim i As Integer
        Dim k As Integer
        Dim ii As Integer

        ZK.ByteNum = ZK.MenuString
        ' Num counts full pages. Example: 10000 hex digits are 5000 bytes, so Num = 2; pages 0 and
        ' 1 take 4096 digits each and the last 1808 go to &H8038000 + 4096.
        Num = Len(ZK.ByteNum) \ 2 \ 2048
        ' An exact multiple of a page needs no partial page; an empty MenuString sends nothing.
        If Len(ZK.ByteNum) / 2 Mod 2048 = 0 Then
            For i = 0 To Num - 1
                If Not ReadWriteZiKu(0, 9, &H8038000 + (i * 2048), 0) Then WorkNum = 0 : Exit Sub
                If Not ReadWriteZiKu(0, 9, &H8038000 + (i * 2048), 1) Then WorkNum = 0 : Exit Sub
                ' Preparation moves the bar from 50 toward 55, and the writes below from 57 toward
                ' 97.
                ProgressBar.Value = 50 + (i * 5 / Num)
            Next i
        Else
            For i = 0 To Num - 1
                If Not ReadWriteZiKu(0, 9, &H8038000 + (i * 2048), 0) Then WorkNum = 0 : Exit Sub
                If Not ReadWriteZiKu(0, 9, &H8038000 + (i * 2048), 1) Then WorkNum = 0 : Exit Sub
                ProgressBar.Value = 50 + (i * 5 / Num)
            Next i
            If Not ReadWriteZiKu(0, 9, &H8038000 + (Num * 2048), 0) Then WorkNum = 0 : Exit Sub
            If Not ReadWriteZiKu(0, 9, &H8038000 + (Num * 2048), 1) Then WorkNum = 0 : Exit Sub
        End If
        If Len(ZK.ByteNum) / 2 Mod 2048 = 0 Then
            For i = 0 To Num - 1
                If Not ReadWriteZiKu(0, 10, &H8038000 + (i * 2048), 4096, ZK.ByteNum.Substring(i * 4096, 4096)) Then '区码
                    MsgBox(Common_HEM4100.Info(ParaSet_HEM4100.info_Text.写入数据失败), MsgBoxStyle.OkOnly) : WorkNum = 0 : Exit Sub
                End If
                ProgressBar.Value = 57 + (i * 40 / Num)
            Next i
        Else '把最后一部分分开写
            For i = 0 To Num - 1
                If Not ReadWriteZiKu(0, 10, &H8038000 + (i * 2048), 4096, ZK.ByteNum.Substring(i * 4096, 4096)) Then
                    MsgBox(Common_HEM4100.Info(ParaSet_HEM4100.info_Text.写入数据失败), MsgBoxStyle.OkOnly) : WorkNum = 0 : Exit Sub
                End If
                ProgressBar.Value = 57 + (i * 40 / Num)
            Next i
            If Not ReadWriteZiKu(0, 10, &H8038000 + (Num * 2048), Len(ZK.ByteNum) Mod 4096, ZK.ByteNum.Substring(Num * 4096, (Len(ZK.ByteNum) - Num * 4096))) Then
                MsgBox(Common_HEM4100.Info(ParaSet_HEM4100.info_Text.写入数据失败), MsgBoxStyle.OkOnly) : WorkNum = 0 : Exit Sub
            End If
        End If
        ' Only a language write completes the bar, shows the completion message and clears
        ' WritingLang.
        If ZK.WritingLang Then
            ProgressBar.Value = 100
            MsgBox(Common_HEM4100.Info(ParaSet_HEM4100.info_Text.模块配置写入完成), MsgBoxStyle.OkOnly)
            ZK.WritingLang = False
        End If
        ZK.ByteNum = ""
    End Sub
    ''' <summary>
    ''' Returns a 24-byte bitmap as 48 hex digits for StrUcode, read from hzk12f.dat beside the
    ''' executable. Codes below 12288 (&amp;H3000), offsets past the file's end and a missing file
    ''' all give 48 zero digits.
    ''' </summary>
    Public Function GetZiku(ByVal StrUcode As UShort) As String '汉子位码
        Dim stForReading As System.IO.FileStream 'Creates a variable name for the file
        Dim i As Integer
        Dim a(), b() As Byte
        Dim ks As Long '  Count of bytes in the file.
        Dim Strpath As String
        Dim BytZK() As Byte
        Dim St As System.Text.StringBuilder
        Dim sboutdata() As String = New String(47) {}
        Dim strBuffer() As String = New String(47) {}
        Dim ByteIndex As Integer = 0
        Dim QuCode As Byte
        Dim MA As Byte
        Dim k, W As UInteger


        St = New System.Text.StringBuilder
        ReDim BytZK(23)
        QuCode = (StrUcode And &HFF00) / 256
        MA = (StrUcode And &HFF)
        If StrUcode < 12288 Then Return "000000000000000000000000000000000000000000000000"
        ' Each glyph takes 24 bytes from code 12288 on; e.g. code &H4E2D (20013) starts at (20013
        ' - 12288) * 24 = 185400.
        W = (StrUcode - 12288) * 24
        Strpath = Application.StartupPath & "\" & "hzk12f.dat"
        If System.IO.File.Exists(Strpath) Then
            ' The whole file is read on every call, once per character from WriteFlashZK.
            stForReading = New System.IO.FileStream(Strpath, System.IO.FileMode.Open, System.IO.FileAccess.Read)
            ks = stForReading.Length
            ReDim a(0 To ks - 1)
            stForReading.Read(a, 0, a.Length)
            stForReading.Close()
            If W >= a.Length Then Return "000000000000000000000000000000000000000000000000"
        Else
            MsgBox(Common_HEM4100.Info(ParaSet_HEM4100.info_Text.缺少字库文件_请与厂家联系))
            Return "000000000000000000000000000000000000000000000000"
        End If
        ReDim b(23)
        ByteIndex = 0
        Do
            BytZK(ByteIndex) = a(W + ByteIndex)
            ByteIndex = ByteIndex + 1
        Loop Until ByteIndex > 23
        ' The 24 bytes are read as 12 rows of two bytes, using all 8 bits of the first and the top
        ' 4 of the second. Output is by column: b(0) to b(11) hold rows 0 to 5 with row r at bit r
        ' + 2 after multiplying by 4, and b(12) to b(23) hold rows 6 to 11 with row r at bit r -
        ' 6.
        For k = 0 To 7
            b(k) = 0
            For W = 0 To 5
                b(k) = b(k) * 2 + (BytZK((5 - W) * 2) And (2 ^ (7 - k))) / (2 ^ (7 - k))
            Next W
            b(k) = b(k) * 4
        Next k
        For k = 8 To 11
            b(k) = 0
            For W = 0 To 5
                b(k) = b(k) * 2 + (BytZK((5 - W) * 2 + 1) And (2 ^ (15 - k))) / (2 ^ (15 - k))
            Next W
            b(k) = b(k) * 4
        Next k
        For k = 12 To 19
            b(k) = 0
            For W = 0 To 5
                b(k) = b(k) * 2 + (BytZK((3 - W) * 2 + 16) And (2 ^ (19 - k))) / (2 ^ (19 - k))
            Next W
        Next k
        For k = 20 To 23
            b(k) = 0
            For W = 0 To 5
                b(k) = b(k) * 2 + (BytZK((3 - W) * 2 + 17) And (2 ^ (27 - k))) / (2 ^ (27 - k))
            Next W
        Next k
        ' Each byte becomes two hex digits, with a leading zero added to single digits.
        For k = 0 To 23
            If Len(Hex(b(k))) = 1 Then
                St.Append("0" & Hex(b(k)))
            ElseIf Len(Hex(b(k))) = 2 Then
                St.Append(Hex(b(k)))
            End If
        Next k
        Return St.ToString
    End Function
End Module
