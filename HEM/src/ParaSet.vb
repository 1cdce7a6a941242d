''' <summary>公共提示文字表：info_Text 的每一项在三种语言中的文字。</summary>
Public Module ParaSet
    ''' <summary>
    ''' Each of the three arrays below must hold one string per member, in exactly this order. A
    ''' member added without a string in all three makes Info throw IndexOutOfRangeException.
    ''' </summary>
    Public Enum info_Text
        网络检测失败 = 0
        该型号控制器的测试软件尚未上传
        文件错误请与厂家联系
        网络连接超时
        请输入密码
        密码错误
        打开文件失败
        保存文件失败
    End Enum

    Public info_Text_C() As String = {"网络检测失败！", "该型号控制器的测试软件尚未上传！", "文件错误，请与厂家联系！", "网络连接超时！", "请输入模块密码", "密码错误！", "打开文件失败！", "保存文件失败！"}
    Public info_Text_TW() As String = {"網絡檢測失敗！", "該型號控制器的測試軟件尚未上傳！", "文件錯誤，請與廠家聯繫！", "網絡連接超時！", "請輸入模塊密碼", "密碼錯誤！", "打開文件失敗！", "保存文件失敗！"}
    Public info_Text_E() As String = {"Network check failed!", "The test software of this controller has not been uploaded yet!", "File error, please contact the manufacturer!", "Network connection timed out!", "Please enter the module password", "Wrong password!", "Failed to open the file!", "Failed to save the file!"}
End Module
