''' <summary>
''' A Form subclass; no controls, fields or handlers are declared in this declaration.
''' </summary>
Public Class Frm_Sensor_Flow
    Inherits System.Windows.Forms.Form
End Class
