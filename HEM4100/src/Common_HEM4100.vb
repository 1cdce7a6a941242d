Imports SmartGenHEM

Public Module Common_HEM4100
    ''' <summary>当前语言下 X 的提示文字。</summary>
    Public Function Info(ByVal X As ParaSet_HEM4100.info_Text) As String
        ' The selected language's array is indexed by the enum value; any other language falls
        ' back to English.
        Select Case Common.Language
            Case Common._Language.简体中文
                Return ParaSet_HEM4100.info_Text_C(X)
            Case Common._Language.繁体中文
                Return ParaSet_HEM4100.info_Text_TW(X)
            Case Else
                Return ParaSet_HEM4100.info_Text_E(X)
        End Select
    End Function

    ''' <summary>按当前语言填充下拉框选项。</summary>
    Public Sub AddComboItem(ByVal Cbo As ComboBox, ByVal Items_C() As String, ByVal Items_TW() As String, ByVal Items_E() As String)
        ' The list is cleared first, so repeated calls do not duplicate items.
        Cbo.Items.Clear()
        Select Case Common.Language
            Case Common._Language.简体中文
                Cbo.Items.AddRange(Items_C)
            Case Common._Language.繁体中文
                Cbo.Items.AddRange(Items_TW)
            Case Else
                Cbo.Items.AddRange(Items_E)
        End Select
    End Sub

    ''' <summary>文本按字节计（汉字 2 字节）超过 MaxByte 时截去尾部。</summary>
    Public Sub ChkTxtMaxByte(ByVal Txt As TextBox, ByVal MaxByte As Integer)
        Dim n As Integer = 0
        For i As Integer = 0 To Txt.Text.Length - 1
            ' With MaxByte 5 and the text "ab中文", the running count is 1, 2, 4 and then 6, which
            ' exceeds the limit at index 3.
            n += IIf(AscW(Txt.Text(i)) >= 128, 2, 1)
            If n > MaxByte Then
                ' The text is cut before the character that overflowed, so "ab中文" becomes "ab中"
                ' with the caret at 3.
                Txt.Text = Txt.Text.Substring(0, i)
                Txt.SelectionStart = i
                Exit For
            End If
        Next
    End Sub
End Module
