''' <summary>
''' Type of FrmMain's rs field; the program only declares the field.
''' </summary>
Public Class ScreenResizer

End Class
