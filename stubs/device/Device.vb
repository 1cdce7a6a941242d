' Stand-in for the HEM4100 controller, for tests and tries only (not part of the program).
' Usage: mono HEMDevice.exe STOREFILE PTYPATH
' Answers Modbus RTU functions 3, 5, 6, 16 (a request to address 0, the broadcast, is carried out
' unanswered) and the flash frames 9 and 10 (address 0 answered) on PTYPATH, every
' answer computed from a register/coil/flash store loaded from STOREFILE, which is rewritten
' (atomically) after every command that changes it. Flash frames (10) below &H8000000 write the
' string table: byte (a - 20000) of the registers from 20000, high byte first. Store file lines:
'   # comment             Address=1             R 100 = 4100 5 6 (decimal)
'   C 3 = 65280 (decimal) F 8038000 = 0A0BFF    (hex address, hex bytes; FF/absent = erased)
Imports System.Threading

''' <summary>
''' Imitates the controller over a pty with two threads. ReadLoop blocks on its own read stream,
''' queues each byte under the Incoming lock and pulses the main loop. The main loop moves the
''' queued bytes into Buf, which only the main thread touches, and calls Process. It passes idle
''' when a 100 ms wait brought nothing new. Process cuts CRC-checked frames off Buf and hands each
''' to Handle, which reads or changes Regs, Coils or Flash, rewrites the store through SaveStore
''' after changes and answers through Send or Refuse. A closed or failing port ends the process with
''' exit code 1.
''' </summary>
Module Device
    Dim Address As Integer = 1
    Dim Regs(65535) As Integer
    Dim Coils As New SortedDictionary(Of Integer, Integer)
    Dim Flash As New SortedDictionary(Of Long, Byte)  ' only bytes that are not &HFF
    Dim StorePath As String
    Dim Output As FileStream
    Dim Incoming As New Queue(Of Byte)
    Dim Buf As New List(Of Byte)

    Function Main(args As String()) As Integer
        If args.Length < 2 Then
            Console.Error.WriteLine("usage: mono HEMDevice.exe STOREFILE PTYPATH")
            Return 2
        End If
        StorePath = args(0)
        LoadStore()
        ' Two streams on the pty: the reader thread blocks in Read while replies are written.
        Dim inp As New FileStream(args(1), FileMode.Open, FileAccess.Read, FileShare.ReadWrite, 1)
        Output = New FileStream(args(1), FileMode.Open, FileAccess.Write, FileShare.ReadWrite, 1)
        Dim reader As New Thread(Sub() ReadLoop(inp))
        reader.IsBackground = True
        reader.Start()
        Console.Error.WriteLine("HEMDevice: address " & Address & " on " & args(1))
        Do
            Dim got As Boolean
            SyncLock Incoming
                If Incoming.Count = 0 Then Monitor.Wait(Incoming, 100)
                got = Incoming.Count > 0
                While Incoming.Count > 0
                    Buf.Add(Incoming.Dequeue())
                End While
            End SyncLock
            Process(Not got)
        Loop
    End Function

    Sub ReadLoop(inp As FileStream)
        Dim b(255) As Byte
        Do
            Dim n As Integer
            Try
                n = inp.Read(b, 0, b.Length)
            Catch ex As IOException
                n = 0
            End Try
            If n <= 0 Then
                Console.Error.WriteLine("HEMDevice: port closed")
                Environment.Exit(1)
            End If
            SyncLock Incoming
                For i As Integer = 0 To n - 1
                    Incoming.Enqueue(b(i))
                Next
                Monitor.PulseAll(Incoming)
            End SyncLock
        Loop
    End Sub

    ' Takes whole frames off the front of Buf. When the line has gone quiet (idle) with an
    ' incomplete frame in hand, those bytes cannot start a frame: drop one and resync.
    Sub Process(idle As Boolean)
        Do While Buf.Count > 0
            If Buf(0) <> Address AndAlso Buf(0) <> 0 Then Buf.RemoveAt(0) : Continue Do
            Dim n As Integer = -1
            If Buf.Count >= 2 Then
                Select Case Buf(1)
                    Case 9 : n = 10
                    Case 10, 16 : If Buf.Count >= 7 Then n = 9 + Buf(6)
                    Case Else : n = 8
                End Select
            End If
            If n < 0 OrElse Buf.Count < n Then
                If idle Then Buf.RemoveAt(0) : Continue Do
                Exit Do
            End If
            Dim f As Byte() = Buf.GetRange(0, n).ToArray()
            If Crc(f, n - 2) = (f(n - 2) Or (CInt(f(n - 1)) << 8)) Then
                Buf.RemoveRange(0, n)
                Handle(f)
            Else
                Buf.RemoveAt(0)
            End If
        Loop
    End Sub

    Sub Handle(f As Byte())
        Dim fn As Integer = f(1)
        Dim start As Integer = (CInt(f(2)) << 8) Or f(3)
        Dim w As Integer = (CInt(f(4)) << 8) Or f(5)
        Dim r As New List(Of Byte) From {f(0), f(1)}
        Select Case fn
            Case 3
                If w < 1 OrElse w > 125 OrElse start + w > 65536 Then Refuse(f, 2) : Return
                r.Add(CByte(2 * w))
                For i As Integer = 0 To w - 1
                    r.Add(CByte(Regs(start + i) >> 8)) : r.Add(CByte(Regs(start + i) And &HFF))
                Next
                Say("read 3 @" & start & " x" & w)
            Case 6
                Regs(start) = w
                SaveStore()
                r = f.Take(6).ToList()
                Say("write 6 @" & start & " = " & w)
            Case 5
                If w <> &HFF00 AndAlso w <> 0 Then Refuse(f, 3) : Return
                Coils(start) = w
                SaveStore()
                r = f.Take(6).ToList()
                Say("coil 5 @" & start & " = " & w.ToString("X4"))
            Case 16
                If w < 1 OrElse f(6) <> 2 * w OrElse start + w > 65536 Then Refuse(f, 3) : Return
                For i As Integer = 0 To w - 1
                    Regs(start + i) = (CInt(f(7 + 2 * i)) << 8) Or f(8 + 2 * i)
                Next
                SaveStore()
                r = f.Take(6).ToList()
                Say("write 16 @" & start & " x" & w)
            Case 9
                Dim a As Long = FlashAddr(f)
                w = (CInt(f(6)) << 8) Or f(7)
                If w = 1 Then
                    Dim page As Long = a And Not 2047L
                    For Each k In Flash.Keys.Where(Function(x) x >= page AndAlso x < page + 2048).ToList()
                        Flash.Remove(k)
                    Next
                End If
                SaveStore()
                r = f.Take(8).ToList()
                Say("flash 9 @" & a.ToString("X") & " len " & w)
            Case 10
                Dim a As Long = FlashAddr(f)
                Dim n As Integer = f(6)
                r = f.Take(7).ToList()
                For i As Integer = 0 To n - 1
                    Dim v As Byte = f(7 + i)
                    If a < &H8000000L Then
                        ' below the flash: the string table, byte (a - 20000) of the registers from 20000, high byte first
                        Dim o As Long = a + i - 20000, rg As Integer = CInt(20000 + o \ 2)
                        If o Mod 2 = 0 Then Regs(rg) = (CInt(v) << 8) Or (Regs(rg) And &HFF) Else Regs(rg) = (Regs(rg) And &HFF00) Or v
                    ElseIf v = &HFF Then
                        Flash.Remove(a + i)
                    Else
                        Flash(a + i) = v
                    End If
                    r.AddRange(Encoding.ASCII.GetBytes(v.ToString("X2")))
                Next
                SaveStore()
                Say("flash 10 @" & a.ToString("X") & " x" & n)
            Case Else
                Refuse(f, 1) : Return
        End Select
        If f(0) = 0 AndAlso fn <> 9 AndAlso fn <> 10 Then Return   ' Modbus broadcast: carried out, not answered
        Send(r)
    End Sub

    Function FlashAddr(f As Byte()) As Long
        Return (CLng(f(2)) << 24) Or (CLng(f(3)) << 16) Or (CLng(f(4)) << 8) Or f(5)
    End Function

    Sub Refuse(f As Byte(), code As Byte)
        Say("exception " & f(1) & " code " & code)
        Send(New List(Of Byte) From {f(0), CByte(f(1) Or &H80), code})
    End Sub

    Sub Send(r As List(Of Byte))
        Dim c As Integer = Crc(r.ToArray(), r.Count)
        r.Add(CByte(c And &HFF)) : r.Add(CByte(c >> 8))
        Output.Write(r.ToArray(), 0, r.Count)
        Output.Flush()
    End Sub

    Function Crc(b As Byte(), n As Integer) As Integer
        Dim c As Integer = &HFFFF
        For i As Integer = 0 To n - 1
            c = c Xor b(i)
            For j As Integer = 1 To 8
                If (c And 1) <> 0 Then c = (c >> 1) Xor &HA001 Else c >>= 1
            Next
        Next
        Return c
    End Function

    Sub Say(s As String)
        Console.WriteLine(s)
        Console.Out.Flush()
    End Sub

    Sub LoadStore()
        If Not File.Exists(StorePath) Then Return
        Dim no As Integer = 0
        For Each raw As String In File.ReadAllLines(StorePath)
            no += 1
            Dim line As String = raw.Split("#"c)(0).Trim()
            If line = "" Then Continue For
            Try
                Dim p As String() = line.Split("="c)
                Dim key As String = p(0).Trim()
                Dim val As String = p(1).Trim()
                If key.Equals("Address", StringComparison.OrdinalIgnoreCase) Then
                    Address = CInt(val)
                    Continue For
                End If
                Dim at As String = key.Substring(1).Trim()
                Select Case Char.ToUpper(key(0))
                    Case "R"c
                        Dim i As Integer = CInt(at)
                        For Each v In val.Split(New Char() {" "c, ControlChars.Tab}, StringSplitOptions.RemoveEmptyEntries)
                            Regs(i) = CInt(v) And &HFFFF : i += 1
                        Next
                    Case "C"c
                        Coils(CInt(at)) = CInt(val) And &HFFFF
                    Case "F"c
                        Dim a As Long = Convert.ToInt64(at, 16)
                        Dim hex As String = val.Replace(" ", "")
                        For i As Integer = 0 To hex.Length \ 2 - 1
                            Dim v As Byte = Convert.ToByte(hex.Substring(2 * i, 2), 16)
                            If v = &HFF Then Flash.Remove(a + i) Else Flash(a + i) = v
                        Next
                    Case Else
                        Throw New FormatException()
                End Select
            Catch ex As Exception
                Console.Error.WriteLine("HEMDevice: bad line " & no & " in " & StorePath & ": " & raw)
                Environment.Exit(2)
            End Try
        Next
    End Sub

    Sub SaveStore()
        Dim sb As New StringBuilder()
        sb.AppendLine("# HEMDevice store, rewritten by the stand-in device")
        sb.AppendLine("Address=" & Address)
        Dim i As Integer = 0
        Do While i <= 65535
            If Regs(i) = 0 Then i += 1 : Continue Do
            sb.Append("R " & i & " =")
            Dim k As Integer = 0
            Do While i <= 65535 AndAlso Regs(i) <> 0 AndAlso k < 16
                sb.Append(" " & Regs(i)) : i += 1 : k += 1
            Loop
            sb.AppendLine()
        Loop
        For Each c In Coils
            sb.AppendLine("C " & c.Key & " = " & c.Value)
        Next
        Dim last As Long = -2, n As Integer = 0
        For Each b In Flash
            If b.Key <> last + 1 OrElse n = 32 Then
                If n > 0 Then sb.AppendLine()
                sb.Append("F " & b.Key.ToString("X") & " = ")
                n = 0
            End If
            sb.Append(b.Value.ToString("X2")) : last = b.Key : n += 1
        Next
        If n > 0 Then sb.AppendLine()
        Dim tmp As String = StorePath & ".tmp"
        File.WriteAllText(tmp, sb.ToString())
        If File.Exists(StorePath) Then File.Replace(tmp, StorePath, Nothing) Else File.Move(tmp, StorePath)
    End Sub
End Module
