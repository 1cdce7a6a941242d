''' <summary>
''' Declares a Form subclass; this declaration adds no members, events or state.
''' </summary>
Public Class Frm_Out_Relay_Com
    Inherits System.Windows.Forms.Form
End Class
