''' <summary>
''' Panel shown when the wireless device is connected.
''' </summary>
Public Class UC_DeviceConnected

End Class
