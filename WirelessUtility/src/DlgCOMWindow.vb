''' <summary>
''' Type of FrmMain's dlgCOM field; the program only declares the field.
''' </summary>
Public Class DlgCOMWindow

End Class
