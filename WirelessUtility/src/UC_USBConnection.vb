''' <summary>
''' Panel shown when a gauge is connected by USB.
''' </summary>
Public Class UC_USBConnection

End Class
