''' <summary>
''' Panel shown on the charts while a gauge is connected by USB.
''' </summary>
Public Class UC_USB_Connection_Message

End Class
