''' <summary>
''' A form class deriving from System.Windows.Forms.Form, with no members of its own here.
''' </summary>
Public Class Frm_Out_Delay_User
    Inherits System.Windows.Forms.Form
End Class
