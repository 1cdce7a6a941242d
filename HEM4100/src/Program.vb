Imports SmartGenHEM
Imports HEM

Public Module Program
    ''' <summary>
    ''' 读设置，建立型号并交给主窗口，先显示升级检测窗口（由它显示主窗口）。主窗口关闭时程序结束；
    ''' 升级窗口关闭而主窗口未显示时程序也结束。
    ''' </summary>
    <STAThread()>
    Public Sub Main()
        Application.EnableVisualStyles()
        Common.ReadInitValue()
        FrmMain.Hem = New HEM4100("HEM4100")
        Dim upd As New Frm_UpDate
        ' Open forms are checked only when the update window closes, so an already shown FrmMain
        ' keeps the program running.
        AddHandler upd.FormClosed, Sub(s, e)
                                       If Not Application.OpenForms.OfType(Of FrmMain)().Any() Then Application.ExitThread()
                                   End Sub
        upd.Show()
        ' Run is given no form, so closing the update window does not end the message loop by
        ' itself; ExitThread is what stops it.
        Application.Run()
    End Sub
End Module
