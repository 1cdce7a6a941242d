Imports System.Xml
Imports SmartGenHEM
Imports HEM
Imports HEM4100

''' <summary>程序启动、画面树和 .hgm 文件。</summary>
Public Class ProgramTests
    Implements IDisposable

    ''' <summary>
    ''' Closes every form after each test, so the next StartMain or Program.Main starts clean.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        CloseAll()
    End Sub

    <Fact>
    Public Sub Start_OpensMainWindowWithTreeInSettingsLanguage()
        ' HEM.ini in the base directory is what the program reads at start. Language=2 selects the
        ' third language, PortName names a device that does not exist, and StartUpdate=0 skips the
        ' update check.
        File.WriteAllText(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "HEM.ini"), "Language=2" & vbLf & "StartUpdate=0" & vbLf & "PortName=/nonexistent" & vbLf)
        Dim nodes As String = Nothing, screen As Form = Nothing
        ' Program.Main blocks inside the message loop, so the checks must run from a timer tick
        ' within that loop.
        Dim tm As New Timer With {.Interval = 200}
        AddHandler tm.Tick, Sub()
                                Dim main As FrmMain = Application.OpenForms.OfType(Of FrmMain)().FirstOrDefault()
                                ' Ticks before the main window exists do nothing. The first tick
                                ' that finds it stops the timer, so the checks run once.
                                If main Is Nothing Then Return
                                tm.Stop()
                                Dim tv As TreeView = AllControls(main).OfType(Of TreeView).First()
                                nodes = String.Join(",", tv.Nodes.Cast(Of TreeNode).Select(Function(n) n.Text))
                                screen = Common.fr
                                ' Closing the main window ends the message loop, and Main returns.
                                main.Close()
                            End Sub
        tm.Start()
        Program.Main()     'returns when the main window closes
        ' Only the top-level nodes are compared.
        Assert.Equal("模塊配置,模塊監控,數據校準", nodes)
        Assert.IsType(Of Frm_Module)(screen)
        Assert.Equal("模塊配置", Common.TopLable.Text)
    End Sub

    <Fact>
    Public Sub EachNode_OpensItsScreenInsideMainWindow()
        Dim main = StartMain(Common._Language.English)
        Dim tv As TreeView = AllControls(main).OfType(Of TreeView).First()
        Dim all As New List(Of TreeNode)
        ' The lambda is stored in a variable declared before it, so it can call itself. It visits
        ' each node before its children, collecting every level.
        Dim walk As Action(Of TreeNodeCollection) = Sub(c)
                                                        For Each n As TreeNode In c
                                                            all.Add(n) : walk(n.Nodes)
                                                        Next
                                                    End Sub
        walk(tv.Nodes)
        Dim kinds As New Dictionary(Of String, String)
        '从最后一个节点往回选：第一个节点开始时已选中
        For Each n In Enumerable.Reverse(all)
            Dim before As Form = Common.fr
            tv.SelectedNode = n
            Pump()
            ' Selecting a node must close the previous screen, so only one screen is open inside
            ' the main window at a time.
            Assert.True(before Is Nothing OrElse before.IsDisposed, n.Name)
            Assert.Same(main, Common.fr.MdiParent)
            Assert.True(Common.fr.Visible, n.Name)
            ' The node text is copied both to the top label and to the screen's title.
            Assert.Equal(n.Text, Common.TopLable.Text)
            Assert.Equal(n.Text, Common.fr.Text)
            kinds(n.Name) = Common.fr.GetType().Name
        Next
        ' The total counts nodes at all levels, not just the top level.
        Assert.Equal(36, all.Count)
        Assert.Equal("Frm_StateDelay", kinds("Timer"))
        Assert.Equal("Frm_Engine", kinds("Engine"))
        Assert.Equal("Frm_Sensor", kinds("Flexible Sensor 3"))
        Assert.Equal("Frm_Out_Relay_Com", kinds("Custom Combined 3-4"))
        Assert.Equal("Frm_GensState", kinds("Monitor"))
        Assert.Equal("Frm_Event", kinds("Event Log and Module Info"))
        Assert.Equal("Frm_Calibrate_DateTime", kinds("TimeAdjust"))
    End Sub

    <Fact>
    Public Sub SaveAndOpen_HgmFile()
        Dim main = StartMain()
        SelectNode(main, "EngineSet")
        ' EditConfig_1 shows engine index 4, which the file stores as node N0005 because node
        ' names count from 1.
        Dim rated As EditConfig_ = Find(Of EditConfig_)(Common.fr, "EditConfig_1")
        Dim f As String = Path.Combine(Path.GetTempPath(), "t" & Guid.NewGuid().ToString("N") & ".hgm")
        rated.CValue = 1800      'the open screen's edit is written back before saving
        BigConfig_Maintenance.ConfigList(99).IndataValue = 7
        Assert.True(FrmMain.Hem.SaveFile(f))
        Dim doc As New XmlDocument
        doc.Load(f)
        Assert.Equal("HEM4100", doc.SelectSingleNode("//ConName").InnerText)
        ' Each group's element count matches its table size; for example, Engine has 60 entries.
        Dim groups = doc.SelectSingleNode("//Config").ChildNodes.Cast(Of XmlNode).Select(Function(x) x.Name & ":" & x.ChildNodes.Count)
        Assert.Equal({"Module:40", "Timer:40", "Engine:60", "Sensor:280", "Input:80", "Output:60", "AdjSpeed:20", "Maintenance:100"}, groups.ToArray())
        Assert.Equal("1800", doc.SelectSingleNode("//Engine/N0005").Attributes("Value").Value)

        'Open: the tables take the file's values and the open screen shows them
        rated.CValue = 1000
        BigConfig_Maintenance.ConfigList(99).IndataValue = 0
        ' Loading updates the tables and pushes the values into the open screen, so the edit set
        ' to 1000 goes back to 1800.
        Assert.True(FrmMain.Hem.LoadFile(f))
        Assert.Equal(7, CInt(BigConfig_Maintenance.ConfigList(99).IndataValue))
        Assert.Equal(1800, CInt(BigConfig_Engine.ConfigList(4).IndataValue))
        Assert.Equal(1800L, rated.CValue)

        'a name without .hgm, or another controller's file, is refused and changes nothing
        Assert.False(FrmMain.Hem.SaveFile(Path.ChangeExtension(f, ".xml")))
        ' Both the controller name and the value are changed, so the value staying 1800 shows the
        ' refused file changed nothing.
        File.WriteAllText(f, File.ReadAllText(f).Replace(">HEM4100<", ">HEM4200<").Replace("Value=""1800""", "Value=""900"""))
        Assert.False(FrmMain.Hem.LoadFile(f))
        Assert.Equal(1800, CInt(BigConfig_Engine.ConfigList(4).IndataValue))
        File.Delete(f)
    End Sub
End Class
