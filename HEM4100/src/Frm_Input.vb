''' <summary>
''' Declares a Windows Forms window class derived from the standard Form.
''' </summary>
Public Class Frm_Input
    Inherits System.Windows.Forms.Form
End Class
