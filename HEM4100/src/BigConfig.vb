Imports SmartGenHEM.Common

''' <summary>
''' 一组配置：Name 是保存文件里的组名，ConfigList 的第 i 项对应控制器寄存器 StartAddr + i。
''' IndataValue 是界面编辑的值，ModValue 是控制器里的值，InitValue 是出厂值。
''' </summary>
Public Class BigConfig
    Public Class ConfigItem
        Public IndataValue As UShort
        Public ModValue As UShort
        Public InitValue As UShort
    End Class

    Public Name As String
    Public StartAddr As UShort
    Public ConfigList() As ConfigItem

    Public Sub New(ByVal _Name As String, ByVal _StartAddr As UShort, ByVal Count As Integer)
        Name = _Name
        StartAddr = _StartAddr
        ' A Count of 0 gives an empty list.
        ReDim ConfigList(Count - 1)
        For i As Integer = 0 To Count - 1
            ConfigList(i) = New ConfigItem
        Next
    End Sub

    ''' <summary>读控制器里的值到 ModValue。</summary>
    Public Function ReadModValue() As Boolean
        ' The whole group is read in one ReadWriteData call, which splits it above 100 words, and
        ' the values come from InData(0) onward.
        If Not ReadWriteData(ModAddr, 3, StartAddr, CUShort(ConfigList.Length), 0) Then Return False
        For i As Integer = 0 To ConfigList.Length - 1
            ConfigList(i).ModValue = InData(i)
        Next
        Return True
    End Function

    ''' <summary>读控制器里的值到 ModValue 和 IndataValue。</summary>
    Public Function ReadConfig() As Boolean
        If Not ReadModValue() Then Return False
        For Each E In ConfigList
            ' Any unsaved edits in IndataValue are overwritten.
            E.IndataValue = E.ModValue
        Next
        Return True
    End Function

    ''' <summary>
    ''' 把 IndataValue 写入控制器，进度条从 ProgStart 走过 ProgSpan。模块组的密码项只在
    ''' IFWriteContrPassword 时写入，否则写回控制器原值。
    ''' </summary>
    Public Function WriteConfig(ByVal ProgStart As Integer, ByVal ProgSpan As Integer) As Boolean
        Dim n As Integer = ConfigList.Length
        If OutData.Length < n Then ReDim OutData(n - 1)
        For i As Integer = 0 To n - 1
            OutData(i) = ConfigList(i).IndataValue
        Next
        ' Index 3 is the password item when the group starts three registers below PasswordAddr,
        ' for example StartAddr 1200 with PasswordAddr 1203.
        If StartAddr + 3 = PasswordAddr AndAlso Not IFWriteContrPassword Then OutData(3) = ConfigList(3).ModValue
        ' ProgStart and ProgStart + ProgSpan must lie within the bar's range, otherwise setting
        ' Value throws ArgumentOutOfRangeException.
        ProgressBar.Value = ProgStart
        If Not ReadWriteData(ModAddr, 16, StartAddr, CUShort(n), 0) Then Return False
        For i As Integer = 0 To n - 1
            ' ModValue changes only after a successful write, and it is taken from OutData, so a
            ' skipped password item keeps the controller's value.
            ConfigList(i).ModValue = OutData(i)
        Next
        ProgressBar.Value = ProgStart + ProgSpan
        Return True
    End Function
End Class
