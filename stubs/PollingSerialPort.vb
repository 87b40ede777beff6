' STAND-IN: Mono never raises SerialPort.DataReceived on Linux. This SerialPort raises its
' DataReceived itself, by polling BytesToRead, while the port is open and a handler is attached.
' ReadExisting returns what has arrived without waiting, as on Windows (Mono's waits for a first
' byte). Everything else is the real System.IO.Ports.SerialPort.
Imports System.IO.Ports
Imports System.Reflection

Namespace SerialStandIn

    Public Class PollingSerialPort
        Inherits SerialPort

        Private ReadOnly Handlers As New List(Of SerialDataReceivedEventHandler)
        Private ReadOnly Poll As New System.Threading.Timer(AddressOf PollPort, Nothing, Threading.Timeout.Infinite, Threading.Timeout.Infinite)
        Private Busy As Integer

        Public Shadows Custom Event DataReceived As SerialDataReceivedEventHandler
            AddHandler(value As SerialDataReceivedEventHandler)
                SyncLock Handlers
                    Handlers.Add(value)
                    Poll.Change(50, 50)
                End SyncLock
            End AddHandler
            RemoveHandler(value As SerialDataReceivedEventHandler)
                SyncLock Handlers
                    Handlers.Remove(value)
                    If Handlers.Count = 0 Then Poll.Change(Threading.Timeout.Infinite, Threading.Timeout.Infinite)
                End SyncLock
            End RemoveHandler
            RaiseEvent(sender As Object, e As SerialDataReceivedEventArgs)
                Dim Current As SerialDataReceivedEventHandler()
                SyncLock Handlers
                    Current = Handlers.ToArray()
                End SyncLock
                For Each Handler In Current
                    Handler(sender, e)
                Next
            End RaiseEvent
        End Event

        Private Sub PollPort(state As Object)
            ' One poll at a time: a handler that sleeps and reads must not be raised twice.
            If Threading.Interlocked.Exchange(Busy, 1) = 1 Then Exit Sub
            Try
                If IsOpen AndAlso BytesToRead > 0 Then
                    RaiseEvent DataReceived(Me, NewArgs(SerialData.Chars))
                End If
            Catch ex As Exception
            Finally
                Threading.Interlocked.Exchange(Busy, 0)
            End Try
        End Sub

        Public Shadows Function ReadExisting() As String
            If BytesToRead = 0 Then Return String.Empty
            Return MyBase.ReadExisting()
        End Function

        ' SerialDataReceivedEventArgs has only an internal constructor.
        Private Shared Function NewArgs(kind As SerialData) As SerialDataReceivedEventArgs
            Return CType(Activator.CreateInstance(GetType(SerialDataReceivedEventArgs),
                BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public, Nothing, New Object() {kind}, Nothing),
                SerialDataReceivedEventArgs)
        End Function

    End Class

End Namespace
