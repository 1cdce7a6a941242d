Imports SmartGenHEM

Public Module ModCommon
    ''' <summary>当前语言下 X 的提示文字。</summary>
    Public Function Info(ByVal X As ParaSet.info_Text) As String
        ' The selected language's array is indexed by the enum value; any language other than the
        ' two Chinese ones gets English.
        Select Case Common.Language
            Case Common._Language.简体中文
                Return ParaSet.info_Text_C(X)
            Case Common._Language.繁体中文
                Return ParaSet.info_Text_TW(X)
            Case Else
                Return ParaSet.info_Text_E(X)
        End Select
    End Function
End Module
