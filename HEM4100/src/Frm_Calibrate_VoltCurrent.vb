''' <summary>
''' A Windows Forms form with no members of its own declared here.
''' </summary>
Public Class Frm_Calibrate_VoltCurrent
    Inherits System.Windows.Forms.Form
End Class
