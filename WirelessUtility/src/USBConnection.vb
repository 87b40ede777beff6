Imports System.IO.Ports

Namespace Classes

    ''' <summary>
    ''' The settings and identity of the USB connection to the BLE dongle, as the main window shows them.
    ''' </summary>
    Public Class USBConnection
        Public Property BaudRate As Integer
        Public Property Parity As Parity
        Public Property DataBits As Integer
        Public Property StopBits As StopBits
        Public Property BaseUpTime As Integer
        Public Property BaseSerialNumber As String = String.Empty
        Public Property COMPort As String = String.Empty
    End Class

End Namespace
