Imports SmartGenHEM

''' <summary>
''' 主窗口：左侧画面树，右侧 MDI 区显示所选画面；菜单打开/保存 .hgm、读/写配置、检查更新；
''' 定时器驱动型号的通讯周期 Main_Cycle。
''' </summary>
Public Class FrmMain
    ''' <summary>程序启动时交给主窗口的型号。</summary>
    Public Shared Hem As Common

    Private Sub FrmMain_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The form's controls are handed to Common's shared fields so that shared routines, such
        ' as ReadEventlog and BigConfig.WriteConfig, can drive the progress bar. Hem must already
        ' be assigned, because LoadTree is called below.
        Common.Frm_MDI = Me
        Common.TopLable = TopLable
        Common.ProgressBar = ProgressBar1
        Common.BtnCancel = BtnCancel
        'Mono 下最大化的 MDI 子窗体若随内容自动伸缩会不停地改变大小；最大化时由 AutoScroll 显示超出部分
        AddHandler Controls.OfType(Of MdiClient)().First().ControlAdded, Sub(s, ev) ev.Control.AutoSize = False
        Linguister()
        Hem.LoadTree(TreeView1)
        ' The communication cycle starts only after the tree is loaded.
        Timer1.Enabled = True
    End Sub

    Private Sub Linguister()
        ' The Else branch covers English and any other stored value.
        Select Case Common.Language
            Case Common._Language.简体中文
                SetTexts("文件", "打开", "保存", "通讯", "读取配置", "写入配置", "帮助", "检查更新", "取消")
            Case Common._Language.繁体中文
                SetTexts("文件", "打開", "保存", "通訊", "讀取配置", "寫入配置", "幫助", "檢查更新", "取消")
            Case Else
                SetTexts("File", "Open", "Save", "Communication", "Read Configuration", "Write Configuration", "Help", "Check for Updates", "Cancel")
        End Select
        Me.Text = Common.ContrConfigName
    End Sub

    Private Sub SetTexts(ByVal ParamArray T() As String)
        ' The texts must arrive in this fixed order of nine entries.
        MnuFile.Text = T(0) : MnuOpen.Text = T(1) : MnuSave.Text = T(2)
        MnuCom.Text = T(3) : MnuRead.Text = T(4) : MnuWrite.Text = T(5)
        MnuHelp.Text = T(6) : MnuUpdate.Text = T(7) : BtnCancel.Text = T(8)
    End Sub

    Private Sub TreeView1_AfterSelect(ByVal sender As Object, ByVal e As TreeViewEventArgs) Handles TreeView1.AfterSelect
        Hem.TreeViewEvents(e)
    End Sub

    Private Sub MnuOpen_Click(ByVal sender As Object, ByVal e As EventArgs) Handles MnuOpen.Click
        Using dlg As New OpenFileDialog With {.Filter = "HGM (*.hgm)|*.hgm"}
            If dlg.ShowDialog(Me) <> DialogResult.OK Then Return
            If Not Hem.LoadFile(dlg.FileName) Then MsgBox(Info(ParaSet.info_Text.打开文件失败), MsgBoxStyle.Information)
        End Using
    End Sub

    Private Sub MnuSave_Click(ByVal sender As Object, ByVal e As EventArgs) Handles MnuSave.Click
        Using dlg As New SaveFileDialog With {.Filter = "HGM (*.hgm)|*.hgm"}
            If dlg.ShowDialog(Me) <> DialogResult.OK Then Return
            If Not Hem.SaveFile(dlg.FileName) Then MsgBox(Info(ParaSet.info_Text.保存文件失败), MsgBoxStyle.Information)
        End Using
    End Sub

    Private Sub MnuRead_Click(ByVal sender As Object, ByVal e As EventArgs) Handles MnuRead.Click
        ProgressBar1.Visible = True
        ' The handler only shows the bar and raises the request flag; nothing is read here.
        Common.ComCmd.RConfig = True
    End Sub

    Private Sub MnuWrite_Click(ByVal sender As Object, ByVal e As EventArgs) Handles MnuWrite.Click
        Common.ComCmd.WConfig = True
    End Sub

    Private Sub MnuUpdate_Click(ByVal sender As Object, ByVal e As EventArgs) Handles MnuUpdate.Click
        Common.Click_OnLineUpdate = True
        Using dlg As New Frm_UpDate
            dlg.ShowDialog(Me)
        End Using
    End Sub

    Private Sub BtnCancel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnCancel.Click
        ' Cancelling clears only a pending write request; RConfig is left untouched.
        Common.ComCmd.WConfig = False
        BtnCancel.Visible = False
    End Sub

    ''' <summary>通讯周期中会调用 DoEvents，执行期间停表以免重入。</summary>
    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Timer1.Tick
        Timer1.Enabled = False
        Try
            Hem.Main_Cycle()
        Finally
            ' The timer is re-enabled even when the cycle threw, unless the form was disposed
            ' while the cycle pumped messages.
            Timer1.Enabled = Not IsDisposed
        End Try
    End Sub

    Private Sub FrmMain_FormClosed(ByVal sender As Object, ByVal e As FormClosedEventArgs) Handles Me.FormClosed
        Timer1.Enabled = False
        ' ExitThread ends the message loop of the current thread.
        Application.ExitThread()
    End Sub
End Class
