Imports System.Diagnostics
Imports System.IO

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Namespace Wireless_Utility.Tests

    ''' <summary>
    ''' Starts the device stand-in (stubs/start.sh --device-only) on a pseudo-terminal linked as
    ''' /dev/ttyUSB8, a name the program's own port discovery lists, for the tests of the "Device"
    ''' collection; Send writes a control line to it (push SG, conn 1, xread, ...).
    ''' </summary>
    Public Class DeviceFixture
        Implements IDisposable

        Public ReadOnly Port As String = If(Environment.GetEnvironmentVariable("WU_TEST_PORT"), "/dev/ttyUSB8")
        Public ReadOnly Control As String
        Private ReadOnly Script As Process

        Public Sub New()
            Dim Root As String = AppDomain.CurrentDomain.BaseDirectory
            Do Until File.Exists(Path.Combine(Root, "stubs", "start.sh"))
                Root = Path.GetDirectoryName(Root.TrimEnd("/"c))
            Loop
            Script = Process.Start(New ProcessStartInfo("bash", """" & Path.Combine(Root, "stubs", "start.sh") & """ --device-only --port " & Port) With {.UseShellExecute = False, .RedirectStandardOutput = True})
            Do
                Dim Line As String = Script.StandardOutput.ReadLine()
                If Line Is Nothing Then Throw New InvalidOperationException("the device stand-in did not start")
                If Line.StartsWith("CONTROL=") Then Control = Line.Substring(8)
                If Line.StartsWith("LOG=") Then Exit Do
            Loop
        End Sub

        ''' <summary>Opens serialCOMDiscover on the stand-in, as the program's start does.</summary>
        Public Sub Open(Optional BaudRate As Integer = 9600)
            If serialCOMDiscover.IsOpen Then serialCOMDiscover.Close()
            serialCOMDiscover.PortName = Port
            serialCOMDiscover.BaudRate = BaudRate
            serialCOMDiscover.Open()
            serialCOMDiscover.DiscardInBuffer()
            Selected_COM_Port = Port
        End Sub

        Public Sub Send(Line As String)
            Using Fifo As New StreamWriter(New FileStream(Control, FileMode.Open, FileAccess.Write))
                Fifo.Write(Line & vbLf)
            End Using
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            If serialCOMDiscover.IsOpen Then serialCOMDiscover.Close()
            Process.Start("kill", "-TERM " & Script.Id).WaitForExit()
            Script.WaitForExit(10000)
        End Sub
    End Class

    <CollectionDefinition("Device")>
    Public Class DeviceCollection
        Implements ICollectionFixture(Of DeviceFixture)
    End Class

End Namespace
