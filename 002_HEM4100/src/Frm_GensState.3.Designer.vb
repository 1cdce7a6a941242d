Partial Class Frm_GensState
    Inherits System.Windows.Forms.Form

    Friend WithEvents PictureBox13 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox12 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox11 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox10 As System.Windows.Forms.PictureBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents LblC_54 As System.Windows.Forms.Label
    Friend WithEvents LblV_54 As System.Windows.Forms.Label
End Class
