' Shows setup information read from a wireless base over the serial port and sends it text
' commands. On load, FindBaseInformation parses the lines already held in
' FindBaseStationArrayInformation into labels and shared globals, then converts the PAN ID into
' two bytes. After that, DataReceivedHandler is attached to serialCOMDiscover, which every method
' here shares. The buttons send fixed command sequences with sleeps between writes, and closing
' writes the original RF channel back before the application exits.
#Region "Detailed Description"
#Region "Imports"
Imports System.Array
Imports System.Threading
Imports System.ComponentModel
Imports Microsoft.VisualBasic.PowerPacks
Imports Microsoft.VisualBasic.PowerPacks.Printing.Compatibility.VB6
Imports System.Drawing.Drawing2D
#End Region
#End Region

Partial Public Class FrmWSetup
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Controls declared WithEvents so handlers can attach to them with Handles clauses.
    ''' </summary>
    Friend WithEvents btnInfo As System.Windows.Forms.Button
    Friend WithEvents btnBaseInformation As System.Windows.Forms.Button
    Friend WithEvents PnlBaseQueryCount As System.Windows.Forms.Panel
    Friend WithEvents lblBaseQueryCount As System.Windows.Forms.Label


#Region "Variables Declaration"
#Region "Integer Declaration"
    ''' <summary>
    ''' This value is added to ConfigurationByteArray nine times on load, so the list is seeded with
    ''' copies of whatever it holds at that point.
    ''' </summary>
    Public intarrayindex As Integer
#End Region
#Region "String Declaration"

#End Region
#Region "Boolean Declaration"

#End Region
#Region "Delegate Declaration"

#End Region
#End Region

    Private Sub btnReset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReset.Click
        ' Restarting builds a new process, so the load sequence, including base discovery, runs
        ' again from scratch.
        Application.Restart()
    End Sub

    ''' <summary>
    ''' The serial port raises this on a worker thread, so grid updates go back to the UI thread
    ''' through Invoke.
    ''' </summary>
    Public Sub DataReceivedHandler(ByVal sender As Object, ByVal e As System.IO.Ports.SerialDataReceivedEventArgs)
        Try


            strDataCOM1 = String.Empty
            ' Waiting one second lets more of the base's reply collect in the buffer before
            ' ReadExisting takes all of it at once.
            Thread.Sleep(1000)
            strDataCOM1 = serialCOMDiscover.ReadExisting()
            ' Only a reply containing this marker text refreshes the grid; any other data read
            ' here is dropped.
            If strDataCOM1.Contains("EVDARIA Mobile Module") Then
                Me.Invoke(New myDelegate(AddressOf UpdateGrid))
            End If

        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Each radio choice writes its own format command and shows its own message. With no choice
    ''' selected, the method returns before the follow-up writes.
    ''' </summary>
    Private Sub btnOutputFormat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOutputFormat.Click
        Try
            Try
                If rdoStandard_GlobalOutput.Checked = True Then
                    Thread.Sleep(500)
                    ' The 500 ms pause before each format command spaces it from earlier port
                    ' traffic.
                    serialCOMDiscover.Write("<@F00")
                    MessageBox.Show("The Global Output has Changed" & vbNewLine & vbNewLine & "The new Wireless Output will be the following: Measurement Reading" & vbNewLine & "This Option is used for Wireless SealGap Gauges.", "Updated Global Output", MessageBoxButtons.OK, MessageBoxIcon.Information)
                ElseIf rdoOption1_GlobalOutput.Checked = True Then
                    Thread.Sleep(500)
                    serialCOMDiscover.Write("<@F05")
                    MessageBox.Show("The Global Output has Changed" & vbNewLine & vbNewLine & "The new Wireless Output will be the following: Measurement Reading, Gauge Wireless ID, Units, Signal Strength.", "Updated Global Output", MessageBoxButtons.OK, MessageBoxIcon.Information)
                ElseIf rdoOption2_GlobalOutput.Checked = True Then
                    Thread.Sleep(500)
                    serialCOMDiscover.Write("<@F06")
                    MessageBox.Show("The Global Output has Changed" & vbNewLine & vbNewLine & "The new Wireless Output will be the following: Measurement Reading, Gauge Wireless ID.", "Updated Global Output", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Else
                    MessageBox.Show("No Option was selected and no change will be sent to the Wireless Base.", "Global Output Change", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Return
                End If
                ' This sequence runs only when an option was chosen, and "<W", "<RS" and "<#C14"
                ' are sent after the message box closes.
                Thread.Sleep(1500)
                serialCOMDiscover.Write("<W")
                Thread.Sleep(2500)
                serialCOMDiscover.Write("<RS")
                Thread.Sleep(500)
                serialCOMDiscover.Write("<#C14")
            Catch ex As Exception

            End Try
        Catch ex As Exception
            serialCOMDiscover.Write("<#C21")
        End Try
    End Sub

    ''' <summary>
    ''' The order matters: the list is filled, FrmMain is hidden, then SerialPortCOMControl_MC_USB
    ''' runs before FindBaseInformation writes to serialCOMDiscover. An exception in any step
    ''' silently skips the steps after it.
    ''' </summary>
    Private Sub FrmWSetup_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            Dim iTraverse As Integer = 0

            ' iTraverse runs from 0 through 8, which gives nine additions.
            While (iTraverse <= 8)
                ConfigurationByteArray.Add(intarrayindex)

                iTraverse = iTraverse + 1
            End While
            FrmMain.Opacity = 0

            SerialPortCOMControl_MC_USB()
            FindBaseInformation()

            ' The handler is attached only after the base information has been parsed and shown.
            AddHandler serialCOMDiscover.DataReceived, AddressOf DataReceivedHandler

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Both branches send the same sequence: the saved original RF channel, the first five bytes of
    ''' Remove_Pass_Thru, then "&lt;RN" and, after one second, "&lt;W". If the port is closed, it is
    ''' first opened at 9600 baud with 8 data bits and RTS on.
    ''' </summary>
    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Try
            If serialCOMDiscover.IsOpen = True Then
                serialCOMDiscover.Write("<#C" & OriginaBaseRFChannel)
                serialCOMDiscover.Write(Remove_Pass_Thru, 0, 5)
                serialCOMDiscover.Write("<RN")
                Thread.Sleep(1000)
                serialCOMDiscover.Write("<W")
            Else
                serialCOMDiscover.PortName = Selected_COM_Port
                serialCOMDiscover.BaudRate = 9600
                serialCOMDiscover.DataBits = 8
                serialCOMDiscover.RtsEnable = True
                serialCOMDiscover.Open()
                serialCOMDiscover.Write("<#C" & OriginaBaseRFChannel)
                serialCOMDiscover.Write(Remove_Pass_Thru, 0, 5)
                serialCOMDiscover.Write("<RN")
                Thread.Sleep(1000)
                serialCOMDiscover.Write("<W")
            End If
            ' The application exits whether or not the writes succeed, because the Catch exits
            ' too.
            Application.Exit()
        Catch ex As Exception
            Application.Exit()
        End Try
    End Sub

    Private Sub PicChannelChange_Click(sender As Object, e As EventArgs)
        Try
            ' Show opens the dialog modelessly, so this form stays usable while it is open.
            DlgWChannelUpdate.Show()

        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Each line's value is the trimmed text after its last "..". For example, "Serial
    ''' number....12345" gives "12345". A line without ".." gives LastIndexOf -1, so the substring
    ''' starts at index 1. Select Case True takes only the first matching Case, so case order
    ''' decides which key a line is assigned to.
    ''' </summary>
    Public Sub FindBaseInformation()
        Dim flagPanID As Boolean = False
        Try
            For Each _WirelessBaseResponse As String In FindBaseStationArrayInformation
                Select Case True

                    Case _WirelessBaseResponse.Contains("Serial number")
                        Dim strValue As String = _WirelessBaseResponse
                        strValue = strValue.Substring(strValue.LastIndexOf("..") + 2).Trim()
                        lblbaseserial.Text = strValue               'THIS IS THE SERIAL NUMBER OF THE BASE
                        Wireless_MC_USB_Base_Serial = strValue
                    Case _WirelessBaseResponse.Contains("Firmware version")
                        Dim strValue As String = _WirelessBaseResponse
                        strValue = strValue.Substring(strValue.LastIndexOf("..") + 2).Trim()
                        lblBaseFirmwareVersion.Text = strValue  'THIS IS THE FIRMWARE VERSION
                    ' flagPanID guards both the "Station ID" and "Base ID" tests, so only the
                    ' first matching line is used.
                    Case (_WirelessBaseResponse.Contains("Station ID") Or _WirelessBaseResponse.Contains("Base ID")) And flagPanID = False
                        Dim strValue As String = _WirelessBaseResponse
                        strValue = strValue.Substring(strValue.LastIndexOf("..") + 2).Trim()
                        lblBaseStationID.Text = strValue      'THIS IS THE STATION ID
                        BaseStationID = strValue
                        flagPanID = True

                    Case _WirelessBaseResponse.Contains("RF Channel")
                        Dim strValue = _WirelessBaseResponse.Substring(_WirelessBaseResponse.LastIndexOf("..") + 2).Trim()
                        _WirelessBaseRFChannel = strValue.ToString()
                        lblBaseRFChannel.Text = _WirelessBaseRFChannel.ToString()  'THIS IS THE RF CHANNEL THE BASE IS LOOKING FOR.
                        BaseRFChannel = strValue.ToString()
                    Case _WirelessBaseResponse.Contains("Network S/N")
                        Dim strValue = _WirelessBaseResponse.Substring(_WirelessBaseResponse.LastIndexOf("..") + 2).Trim()
                        BaseNetworkID = strValue
                    Case _WirelessBaseResponse.Contains("PAN ID")
                        _WirelessBasePANID = _WirelessBaseResponse.Substring(_WirelessBaseResponse.LastIndexOf("..") + 2).Trim()
                        BasePanID = _WirelessBasePANID
                        lblPANID.Text = _WirelessBasePANID
                    Case _WirelessBaseResponse.Contains("Description")
                        _WirelessBaseDescription = _WirelessBaseResponse.Substring(_WirelessBaseResponse.LastIndexOf("..") + 2).Trim()
                    Case _WirelessBaseResponse.Contains("Model number")
                        Wireless_BaseModel = _WirelessBaseResponse.Substring(_WirelessBaseResponse.LastIndexOf("..") + 2).Trim()

                End Select
            Next

            ' BasePanID is split into two two-character hex pairs. For example, "1A2B" gives
            ' "&H1A" and "&H2B", and CByte turns these into 26 and 43. Fewer than four characters,
            ' or non-hex text, throws and sends control to the failure status, so "<#C14" is not
            ' sent and PicOK stays hidden.
            Base_PAN_ID_HEX_Value1 = "&H" & BasePanID.Substring(0, 2)
            Base_PAN_ID_HEX_Value2 = "&H" & BasePanID.Substring(2, 2)
            Send_PAN_ID_Original_HEX = New Byte() {CByte(Base_PAN_ID_HEX_Value1), CByte(Base_PAN_ID_HEX_Value2)}

            ' This channel command is written only after every line has been parsed and the PAN
            ' bytes have been built.
            serialCOMDiscover.Write("<#C14")
            PicOK.Visible = True
            lblFormStatus.Text = "All Wireless Base Information has been downloaded..."
        Catch ex As Exception
            lblFormStatus.Text = "There was an issue with communicating to the Wirless Base..."
        End Try
    End Sub

    ''' <summary>
    ''' Parses the same array as FindBaseInformation but only fills three labels. It tests "Station
    ''' ID" alone, sets no globals and builds no PAN ID bytes. On failure, the status label is left
    ''' unchanged.
    ''' </summary>
    Public Sub FindWirelessGaugeInformation()

        Try
            For Each _WirelessBaseResponse As String In FindBaseStationArrayInformation
                Select Case True

                    Case _WirelessBaseResponse.Contains("Serial number")
                        Dim strValue As String = _WirelessBaseResponse
                        strValue = strValue.Substring(strValue.LastIndexOf("..") + 2).Trim()
                        lblbaseserial.Text = strValue               'THIS IS THE SERIAL NUMBER OF THE BASE
                    Case _WirelessBaseResponse.Contains("Firmware version")
                        Dim strValue As String = _WirelessBaseResponse
                        strValue = strValue.Substring(strValue.LastIndexOf("..") + 2).Trim()
                        lblBaseFirmwareVersion.Text = strValue  'THIS IS THE FIRMWARE VERSION
                    Case _WirelessBaseResponse.Contains("Station ID")
                        Dim strValue As String = _WirelessBaseResponse
                        strValue = strValue.Substring(strValue.LastIndexOf("..") + 2).Trim()
                        lblBaseStationID.Text = strValue      'THIS IS THE STATION ID

                End Select
            Next


            ' "<#C14" is written here as well, once parsing has finished.
            serialCOMDiscover.Write("<#C14")
            PicOK.Visible = True
            lblFormStatus.Text = "All Wireless Base Information has been downloaded..."
        Catch ex As Exception
        End Try
    End Sub

End Class
