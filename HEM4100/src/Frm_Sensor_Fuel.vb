''' <summary>
''' Declares a Windows Forms form; its body here is empty beyond the inheritance.
''' </summary>
Public Class Frm_Sensor_Fuel
    Inherits System.Windows.Forms.Form
End Class
