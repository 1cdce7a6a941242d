''' <summary>
''' Declares a Windows Forms form class; only the Inherits clause appears here.
''' </summary>
Public Class Frm_Volt
    Inherits System.Windows.Forms.Form
End Class
