''' <summary>
''' Declares a form class that inherits Form and defines nothing further here.
''' </summary>
Public Class Frm_Sensor
    Inherits System.Windows.Forms.Form
End Class
