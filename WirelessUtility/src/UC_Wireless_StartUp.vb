''' <summary>
''' Panel shown while the program starts up and looks for the wireless device.
''' </summary>
Public Class UC_Wireless_StartUp

End Class
