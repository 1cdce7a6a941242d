Imports SmartGenHEM.Common
Imports System.Net
Imports System.Xml
Imports System.Text.RegularExpressions

Public Class Frm_UpDate
    ''' <summary>
    ''' ReadInformation returns one of these values. OK is 0, and the other members follow in
    ''' declared order from 1. CheckForUpdate turns each non-OK value into a message and disables
    ''' Button1.
    ''' </summary>
    Public Enum ReturnInfo
        OK = 0
        网络连接失败
        软件还未上传
        文件格式错误
        网络连接超时
    End Enum

    ''' <summary>
    ''' UpDate_Load swaps the host in both URLs for UpdateServer when it is set. Button1_Click
    ''' appends NetVersion and ".rar" to httpURL_Exe to build the download address.
    ''' </summary>
    Private httpURL_XML As String = "https://www.vendor.example/data/download/HEM4100.xml"
    Private httpURL_Exe As String = "https://www.vendor.example/data/download/HEM4100"
    ''' <summary>
    ''' When UpdateServer is set, this becomes the part of UpdateServer before the first colon. For
    ''' example, "host:8080" pings "host".
    ''' </summary>
    Private httpIP_Ping As String = "203.0.113.10"
    ''' <summary>
    ''' ReadInformation fills this document. GetPara and LoadTreeview read it afterwards, so they
    ''' only give meaningful results after a load has succeeded.
    ''' </summary>
    Private xmlDoc As New XmlDocument()
    ''' <summary>
    ''' GetPara and LoadTreeview both overwrite this node, so its value reflects whichever of them
    ''' ran last.
    ''' </summary>
    Dim CurXmlNode As XmlNode
    Private Net_Info As ReturnInfo
    ''' <summary>
    ''' ReadInformation sets this from the VersionNumber element with every space removed.
    ''' ChkVersionType and the download URL both use it.
    ''' </summary>
    Private NetVersion As String
    Private ExitErr As Boolean = False
    Public ChkType_Result() As String = {"有最新版本是否更新?", "您的测试软件已经是最新版本!", "您的版本号有误，请通知厂商！", "版本号有误，请通知厂商！"}

    ''' <summary>
    ''' Button2's caption depends on Click_OnLineUpdate: "cancel" for a check the user asked for,
    ''' "later" for the check run at startup.
    ''' </summary>
    Private Sub Linguister()
        If Language = _Language.简体中文 Then   '中文
            Button1.Text = "升级"
            If Click_OnLineUpdate Then
                Button2.Text = "取消"
            Else
                Button2.Text = "暂不升级"
            End If

            CheckBox1.Text = "以后不再提醒"
            Me.Text = "检测更新"
        ElseIf Language = _Language.繁体中文 Then   '台语
            Button1.Text = "升級"
            If Click_OnLineUpdate Then
                Button2.Text = "取消"
            Else
                Button2.Text = "暫不升級"
            End If

            CheckBox1.Text = "以後不再提醒"
            Me.Text = "檢測更新"
        Else
            Button1.Text = "Upgrade"
            If Click_OnLineUpdate Then
                Button2.Text = "Cancel"
            Else
                Button2.Text = "Later"
            End If

            CheckBox1.Text = "Don't remind anymore."
            Me.Text = "Check for Updates"
        End If
    End Sub


    ''' <summary>
    ''' Settings are read here only on the startup path. Then the server address is applied,
    ''' captions are set and the check runs.
    ''' </summary>
    Private Sub UpDate_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.PictureBox1.Controls.Add(Me.LinkLabel1)
        If Click_OnLineUpdate = False Then
            ReadInitValue()
        End If
        '升级服务器地址取自设置文件，缺省用上面的地址
        If UpdateServer <> "" Then
            httpURL_XML = httpURL_XML.Replace("www.vendor.example", UpdateServer)
            httpURL_Exe = httpURL_Exe.Replace("www.vendor.example", UpdateServer)
            httpIP_Ping = UpdateServer.Split(":"c)(0)
        End If

        Linguister()
        CheckForUpdate()
    End Sub


    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If Click_OnLineUpdate = False Then
            OpenURL(httpURL_Exe + NetVersion + ".rar")
        Else
            OpenURL(httpURL_Exe + NetVersion + ".rar")
        End If

        Me.Close()

    End Sub

    ''' <summary>
    ''' On the startup path this form stands in front of FrmMain, so FrmMain must be shown before
    ''' closing. Otherwise no window would remain.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        If Click_OnLineUpdate = False Then
            FrmMain.Show()
            Me.Close()
        Else
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' The checked state is stored inverted in StartUpdate and saved at once. CheckForUpdate
    ''' setting Checked on the manual path also reaches this handler and saves.
    ''' </summary>
    Private Sub CheckBox1_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles CheckBox1.CheckedChanged
        If CheckBox1.Checked = True Then
            SmartGenHEM.Common.StartUpdate = False
        Else
            SmartGenHEM.Common.StartUpdate = True
        End If
        SaveInitValue()
    End Sub

    ''' <summary>
    ''' There are two paths. At startup the check is silent and this form stays open only when a
    ''' newer version exists. On a manual check every outcome is reported in Label1.
    ''' </summary>
    Private Sub CheckForUpdate()
        Dim Ver1 As String
        Dim ChkType As Byte
        Ver1 = Application.ProductVersion

        If Click_OnLineUpdate = False Then
            ' When reminders are off, the startup path skips the network entirely and goes
            ' straight to FrmMain.
            If SmartGenHEM.Common.StartUpdate = False Then
                FrmMain.Show()
                Me.Close()
                Return
            End If

            Net_Info = ReadInformation()
            If Net_Info = ReturnInfo.OK Then
                ChkType = ChkVersionType(Ver1, NetVersion)
                If ChkType = 0 Then
                    If SmartGenHEM.Common.Language = _Language.简体中文 Then '中文
                        Label1.Text = "当前版本:" & "V" & Ver1 & Chr(13) & Chr(10) & "最新版本:" & NetVersion
                    ElseIf SmartGenHEM.Common.Language = _Language.繁体中文 Then   '台语
                        Label1.Text = "當前版本:" & "V" & Ver1 & Chr(13) & Chr(10) & "最新版本:" & NetVersion
                    Else
                        Label1.Text = "Current Version:" & "V" & Ver1 & Chr(13) & Chr(10) & "Latest  Version:" & NetVersion
                    End If
                Else
                    ' At startup, ChkType values 1 to 3 are not shown to the user, and neither is
                    ' any network or file failure below.
                    FrmMain.Show()
                    Me.Close()
                End If
            Else
                FrmMain.Show()
                Me.Close()
            End If
        Else

            If SmartGenHEM.Common.StartUpdate = False Then
                CheckBox1.Checked = True
            Else
                CheckBox1.Checked = False
            End If

            ' Each failure returns early with Button1 disabled. This means the download button is
            ' never enabled without a NetVersion from this read.
            Net_Info = ReadInformation()
            Select Case Net_Info
                Case ReturnInfo.网络连接失败
                    Label1.Text = ModCommon.Info(ParaSet.info_Text.网络检测失败)
                    Button1.Enabled = False
                    Return
                Case ReturnInfo.软件还未上传
                    Label1.Text = ModCommon.Info(ParaSet.info_Text.该型号控制器的测试软件尚未上传)
                    Button1.Enabled = False
                    Return
                Case ReturnInfo.文件格式错误
                    Label1.Text = ModCommon.Info(ParaSet.info_Text.文件错误请与厂家联系)
                    Button1.Enabled = False
                    Return
                Case ReturnInfo.网络连接超时
                    Label1.Text = ModCommon.Info(ParaSet.info_Text.网络连接超时)
                    Button1.Enabled = False
                    Return
            End Select

            ' The codes are: 0 for a newer server version, 1 for up to date, 2 for a malformed
            ' local version, 3 for a malformed server version. Only 0 enables Button1.
            ChkType = ChkVersionType(Ver1, NetVersion)
            Select Case ChkType
                Case 0
                    Button1.Enabled = True
                    If SmartGenHEM.Common.Language = _Language.简体中文 Then '中文
                        Label1.Text = "当前版本:" & "V" & Ver1 & Chr(13) & Chr(10) & "最新版本:" & NetVersion
                    ElseIf SmartGenHEM.Common.Language = _Language.繁体中文 Then   '台语
                        Label1.Text = "當前版本:" & "V" & Ver1 & Chr(13) & Chr(10) & "最新版本:" & NetVersion
                    Else
                        Label1.Text = "Current Version:" & "V" & Ver1 & Chr(13) & Chr(10) & "Latest  Version:" & NetVersion
                    End If
                Case 1
                    Me.TreeView1.Nodes.Clear()   '清空文本框
                    Button1.Enabled = False
                    If SmartGenHEM.Common.Language = _Language.简体中文 Then '中文
                        Label1.Text = "当前版本:" & "V" & Ver1 & Chr(13) & Chr(10) & "您的测试软件已经是最新版本!"
                    ElseIf SmartGenHEM.Common.Language = _Language.繁体中文 Then   '台语
                        Label1.Text = "當前版本:" & "V" & Ver1 & Chr(13) & Chr(10) & "您的測試軟件已經是最新版本!"
                    Else
                        Label1.Text = "Current Version:" & "V" & Ver1 & Chr(13) & Chr(10) & "Your test software is the latest version!"
                    End If
                Case 2
                    Me.TreeView1.Nodes.Clear()   '清空文本框
                    Button1.Enabled = False
                    If SmartGenHEM.Common.Language = _Language.简体中文 Then '中文
                        Label1.Text = "您的版本号有误，请通知厂商！"
                    ElseIf SmartGenHEM.Common.Language = _Language.繁体中文 Then   '台语
                        Label1.Text = "您的版本號有誤，請通知廠商！"
                    Else
                        Label1.Text = "The version is wrong,inform the manufacturer  please!"
                    End If
                Case 3
                    Me.TreeView1.Nodes.Clear()   '清空文本框
                    Button1.Enabled = False
                    If SmartGenHEM.Common.Language = _Language.简体中文 Then '中文
                        Label1.Text = "版本号有误，请通知厂商！"
                    ElseIf SmartGenHEM.Common.Language = _Language.繁体中文 Then   '台语
                        Label1.Text = "版本號有誤，請通知廠商！"
                    Else
                        Label1.Text = "The version is wrong,inform the manufacturer  please!"
                    End If
            End Select
        End If
    End Sub

    '功能：         读取出网上的最新APP的版本号
    Public Function ReadInformation() As ReturnInfo
        ' Steps in order: clear the tree, check network availability, ping the host with a 1000 ms
        ' limit, then GET the XML with a 3 s (startup) or 5 s (manual) timeout. After that it
        ' loads xmlDoc, fills the tree for the current language and reads VersionNumber. Any step
        ' that fails returns a non-OK value, leaving NetVersion unchanged from before.
        Dim httpRequest As HttpWebRequest
        Dim httpResponse As HttpWebResponse

        '清零内容
        Me.TreeView1.Nodes.Clear()   '清空文本框

        Dim WC As New WebClient
        Try
            If My.Computer.Network.IsAvailable Then
                If My.Computer.Network.Ping(httpIP_Ping, 1000) = False Then
                    Return ReturnInfo.网络连接失败
                End If
                httpRequest = WebRequest.Create(httpURL_XML)
                httpRequest.Method = "GET"
                If Click_OnLineUpdate = False Then
                    httpRequest.Timeout = 3000
                Else
                    httpRequest.Timeout = 5000
                End If

                httpRequest.KeepAlive = False
                httpResponse = httpRequest.GetResponse

                Try
                    ' With no resolver, external DTDs and entities referenced by the downloaded
                    ' XML are not fetched.
                    xmlDoc.XmlResolver = Nothing
                    xmlDoc.Load(httpResponse.GetResponseStream())
                Catch ex As Exception
                    Return ReturnInfo.文件格式错误
                Finally
                    httpResponse.Close()    '释放连接，否则再检测两次后请求等不到连接而超时
                End Try

                Try

                    ' The language sections are looked up by the element names "Chinese",
                    ' "Traditional" and "English".
                    If SmartGenHEM.Common.Language = _Language.简体中文 Then '中文
                        LoadTreeview("Chinese")
                    ElseIf SmartGenHEM.Common.Language = _Language.繁体中文 Then   '台语
                        LoadTreeview("Traditional")
                    Else
                        LoadTreeview("English")
                    End If

                    ' If the Controller root or the VersionNumber element is missing, the lookup
                    ' throws. The Catch below turns that into 文件格式错误.
                    NetVersion = GetPara("VersionNumber")            '获得版本号
                    NetVersion = NetVersion.Replace(" ", "")

                Catch ex As Exception
                    Return ReturnInfo.文件格式错误
                End Try
            Else
                Return ReturnInfo.网络连接失败   '没联网
            End If

        Catch ex As WebException
            ' ProtocolError means the server answered with an HTTP error status such as 404, which
            ' maps to 软件还未上传. A timeout maps to 网络连接超时. Every other WebException maps to 网络连接失败,
            ' as do non-web errors such as a ping exception caught below.
            If ex.Response IsNot Nothing Then ex.Response.Close()   '服务器答了错误（如 404）也释放连接
            Select Case ex.Status
                Case WebExceptionStatus.ProtocolError
                    Return ReturnInfo.软件还未上传
                Case WebExceptionStatus.Timeout
                    Return ReturnInfo.网络连接超时
                Case Else
                    Return ReturnInfo.网络连接失败

            End Select
        Catch ex As Exception
            Return ReturnInfo.网络连接失败
        Finally
            WC.Dispose()
        End Try
        Return ReturnInfo.OK
    End Function
    ''' <summary>
    ''' The root element must be named Controller. Because the path starts with "//", the search
    ''' covers the whole document and returns the first element with that name wherever it sits.
    ''' </summary>
    Public Function GetPara(ByVal NodeName As String) As String
        '功能：         根据节点名称获取XML的内容
        If xmlDoc Is Nothing Then
            Return Nothing
        End If

        Dim NodeHem As XmlNode = xmlDoc.SelectSingleNode("Controller")
        CurXmlNode = NodeHem.SelectSingleNode("//" + NodeName)
        Return CurXmlNode.InnerText

    End Function


    ''' <summary>
    ''' Each element child of the named section becomes a root tree node labelled with its name, two
    ''' spaces and its "time" attribute. The label ends after the spaces when that attribute is
    ''' absent. Each root node's own subtree is built by RecTreeNode.
    ''' </summary>
    Public Sub LoadTreeview(ByVal NodeName As String)
        '功能：         根据参数名字加载参数值

        Dim Tn As TreeNode
        Dim XN As XmlNode
        Dim XNList As XmlNodeList
        Dim I As Integer
        Dim NodeTime As String


        '如果已经有子节点，清空所有子节点

        Me.TreeView1.Nodes.Clear()   '清空文本框

        CurXmlNode = xmlDoc.SelectSingleNode("//" + NodeName)  '定位到具体的节点

        If CurXmlNode IsNot Nothing Then
            XNList = CurXmlNode.ChildNodes
            I = 0
            NodeTime = ""
            For Each XN In XNList
                If XN.NodeType = XmlNodeType.Element Then
                    If XN.Attributes("time") IsNot Nothing Then
                        NodeTime = XN.Attributes("time").Value
                    Else
                        NodeTime = ""
                    End If

                    Tn = New TreeNode(XN.Name + "  " + NodeTime)
                    Me.TreeView1.Nodes.Add(Tn)
                    RecTreeNode(Tn, XN)
                End If
                I = I + 1
                ' The counter advances for every child node, including comments and whitespace, so
                ' at most 10 child nodes are examined and at most 10 root entries appear.
                If I >= 10 Then
                    Exit For
                End If
            Next
        End If
        ' Only the first entry is expanded, so it is the only one shown open.
        If Me.TreeView1.Nodes.Count > 0 Then Me.TreeView1.Nodes(0).ExpandAll()
    End Sub

    ''' <summary>
    ''' Each child element is labelled with its InnerText, which joins the text of all its
    ''' descendants. The recursion depth follows the XML nesting.
    ''' </summary>
    Private Sub RecTreeNode(ByVal TNode As TreeNode, ByVal XN As XmlNode)
        Dim ChildXN As XmlNode
        Dim ChildXNList As XmlNodeList
        Dim ChildTnode As TreeNode

        If Not XN.HasChildNodes Then '说明该节点下面没有子节点
            Exit Sub
        End If

        ChildXNList = XN.ChildNodes
        For Each ChildXN In ChildXNList
            If ChildXN.NodeType = XmlNodeType.Element Then
                ChildTnode = New TreeNode(ChildXN.InnerText)   '设置树状结构的名字

                TNode.Nodes.Add(ChildTnode)
                RecTreeNode(ChildTnode, ChildXN)
            End If
        Next

    End Sub

    Public Function ChkVersionType(Ver1 As String, Ver2 As String) As Byte
        '功能：         检查的版本是哪一种

        Dim arrVer1() As String
        Dim arrVer2() As String

        Dim i As Byte
        Dim ChkExp As String = "^(\d+\.){3}\d+$"   '版本号测试正则
        Dim reg1 As New Regex(ChkExp)

        Ver1 = Trim(Ver1.Replace("V", ""))
        Ver1 = Trim(Ver1.Replace("v", ""))

        Ver2 = Trim(Ver2.Replace("V", ""))
        Ver2 = Trim(Ver2.Replace("v", ""))

        If Not reg1.Match(Ver1).Success Then
            Return 2  '当前版本格式错误
        End If

        If Not reg1.Match(Ver2).Success Then
            Return 3 '服务版本格式错误

        End If

        arrVer1 = Ver1.Split(".")
        arrVer2 = Ver2.Split(".")

        For i = 0 To arrVer1.Length - 1
            ' Val compares the parts as numbers, so "10" counts as greater than "9" here.
            If Val(arrVer1(i)) < Val(arrVer2(i)) Then
                Exit For  '说明有最新版要更新
            ElseIf Val(arrVer1(i)) > Val(arrVer2(i)) Then
                Return 1 '已经是最新版本了
            End If
        Next
        ' When all four parts are equal the loop runs to completion, which leaves i at 4, and 1 is
        ' returned. An early Exit For leaves i at the differing index, and 0 is returned.
        If i > arrVer1.Length - 1 Then
            Return 1 '已经是最新版本了
        Else
            Return 0 '要升级
        End If
    End Function

    Private Sub LinkLabel1_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        ' The link opens the vendor's home page through the same platform-aware helper used for
        ' downloads.
        OpenURL("http://www.vendor.example")
    End Sub

    '在浏览器中打开网址（Mono 下 Process.Start(网址) 不调用浏览器，改由 xdg-open 打开）
    Private Sub OpenURL(ByVal URL As String)
        If Environment.OSVersion.Platform = PlatformID.Unix Then
            System.Diagnostics.Process.Start("xdg-open", URL)
        Else
            System.Diagnostics.Process.Start(URL)
        End If
    End Sub
    
End Class
