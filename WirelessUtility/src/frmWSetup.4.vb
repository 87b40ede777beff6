Imports System.Threading

Partial Public Class FrmWSetup
    Inherits System.Windows.Forms.Form

    'Select Cell and move to Edit Screen
    Private Sub DGWirelessInfo_CellMouseDoubleClick(sender As Object, e As DataGridViewCellMouseEventArgs) Handles DGWirelessInfo.CellMouseDoubleClick
        Dim strGaugeModel As String
        Dim ModelDesignation As String
        Dim intSearch As Integer
        Dim ByteValue As Byte
        Dim Mask As Byte
        Dim iCntr As Integer

        ' Header cells report a row or column index of -1. Double-clicks on them are ignored.
        If e.RowIndex >= 0 AndAlso e.ColumnIndex >= 0 Then

            Dim Rowcombo = DGWirelessInfo.Rows(e.RowIndex)
            ' Port settings are applied only when this handler opens the port. An already open
            ' port keeps whatever settings it was opened with.
            If serialCOMDiscover.IsOpen Then
                ' port is open
            Else
                ' Open Com Port
                serialCOMDiscover.PortName = Selected_COM_Port ' setting COM port
                ' Parity and stop bits are left at the SerialPort defaults, None and One.
                serialCOMDiscover.BaudRate = 9600
                serialCOMDiscover.DataBits = 8
                serialCOMDiscover.RtsEnable = True

                serialCOMDiscover.Open()

            End If

            ' The model and designation come from the grid row that was clicked.
            strGaugeModel = Rowcombo.Cells(0).Value
            ModelDesignation = Rowcombo.Cells(1).Value
            Edit_Mode_Active = True
            Grid_Selected = True


            _CurrentWID = ModelDesignation
            'Send Comand to Gauge to get Information, Button Press, or Nonx0, Reset

            If _GaugeAssociated = True Then  'REPLACEMENT FOR GAUGE

                ' The branch order matters. An exact "G-200" is taken first, so it never reaches
                ' the broader "200" test below. "200BLE" is excluded from that test so that it
                ' falls through to its own branch. Anything else falls to the G-WHIZ path.
                If strGaugeModel = String.Empty Then
                    MessageBox.Show("Not a valid Gauge Model", "Not a Valid Gauge Model", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                ElseIf strGaugeModel.Equals("G-200") Then
                    '---------------WGauge Module------------
                    ' Setup Mode, with just the issuing of the Info command, the Command is sent more efficently.
                    'Unless asked, the replies back are immediate. The Gauge went into SetupMode at the point of Button Pressing prior to 
                    'entry on this part of the Program
                    ' Clear Read Buffer
                    strDataCOM1 = String.Empty
                    If Wireless_BaseModel.Contains("MC") Then
                        ' Reset Base to Selected COMM Channel
                        Thread.Sleep(1000)
                        ' An MC base is returned to OriginaBaseRFChannel before the gauge is
                        ' queried. There is a pause before and after the channel command.
                        serialCOMDiscover.Write("<#C" & OriginaBaseRFChannel)
                        Thread.Sleep(500)
                    End If

                    ' Send Command to Active Selected Wireless Gauge and get Information
                    ' STEP 1: Select_GageInGrid is True to Stop REST Timer to Complete Wireless Gage Data Reads
                    ' STEP 2: INFOCommandSent to True: Turn On passive Read of Serial Buffer looking for Wireless G-200 data
                    ' STEP 3: Send Info Command to Active Gauge in Setup Mode

                    Select_GageInGrid = True
                    INFOCommandSent = False
                    ' GWHIZDevice must not be Nothing here, or Contains throws. If it lacks
                    ' "G-200", strDataCOM1 stays empty from the clear above. The test further down
                    ' then takes its Else path and no edit form opens.
                    If GWHIZDevice.Contains("G-200") Then
                        value = 0
                        Dim MSG As MsgBoxResult = MessageBox.Show("Make sure G-200 Wireless Gage is in Setup Mode." & vbNewLine & vbNewLine & "Please wait while INFO Command is sent to the Wireless Gages. This may require 30 seconds to process....", "Wireless G-200 Program Screen", MessageBoxButtons.OKCancel)

                        ' MessageBox.Show returns a DialogResult. Its OK value is 1, the same as
                        ' vbOK, so this comparison holds.
                        If MSG = vbOK Then
                            Me.Cursor = Cursors.WaitCursor
                            Application.DoEvents()
                            value += 10
                            ' This is a fixed 30-second wait, matching the dialog text. DoEvents
                            ' keeps the form repainting during the Thread.Sleep calls. The value
                            ' counter goes from 10 to 40.
                            Me.Enabled = False
                            For iCntr = 0 To 29
                                Thread.Sleep(1000)
                                Application.DoEvents()
                                value += 1
                            Next
                            Me.Enabled = True
                            ' Send Command to Active Selected Gage 
                            Me.Cursor = Cursors.Arrow
                            ' Both buffers are emptied so that ReadExisting returns only the reply
                            ' to this INFO command, not earlier detection traffic.
                            serialCOMDiscover.DiscardInBuffer()
                            serialCOMDiscover.DiscardOutBuffer()
                            ' ReadExisting does not block. It returns only what arrived during the
                            ' sleep, so a slow reply is read partially or not at all. That partial
                            ' read is what the retries below make up for.
                            serialCOMDiscover.Write("<@:L" & ModelDesignation & "06<INFO>")

                            Thread.Sleep(1500) ' Wait for 1.5 seconds

                            Me.Cursor = Cursors.Arrow
                            strDataCOM1 = serialCOMDiscover.ReadExisting()

                            Thread.Sleep(1000) ' Wait for 1 second
                            Application.DoEvents()
                            value += 10
                            ' INFO is sent at most three times before the operator is told the
                            ' signal was lost. INFOCommandSent stays False on that path.
                            If strDataCOM1 = String.Empty Then
                                Me.Cursor = Cursors.WaitCursor

                                serialCOMDiscover.Write("<@:L" & ModelDesignation & "06<INFO>")
                                Thread.Sleep(1000) ' Wait for 1 second
                                Application.DoEvents()
                                value += 10
                                Me.Cursor = Cursors.Arrow
                                strDataCOM1 = serialCOMDiscover.ReadExisting()
                                Thread.Sleep(500) ' Wait for 1/2 second

                                If strDataCOM1 = String.Empty Then
                                    Me.Cursor = Cursors.WaitCursor
                                    serialCOMDiscover.Write("<@:L" & ModelDesignation & "06<INFO>")
                                    Thread.Sleep(1000) ' Wait for 1 second
                                    Me.Cursor = Cursors.Arrow
                                    strDataCOM1 = serialCOMDiscover.ReadExisting()
                                End If
                                If strDataCOM1 = String.Empty Then
                                    INFOCommandSent = False
                                    MessageBox.Show("Wireless signal was not received.... " & vbNewLine & vbNewLine &
                           "Check to make sure the G-200 is still in setup mode or the Gauge has not timed out. Check the LCD screen of the device.", "Wireless G-WHIZ Wireless Signal", MessageBoxButtons.OK)
                                    Me.Cursor = Cursors.Arrow
                                    Exit Sub
                                End If
                            End If


                            ' Fields in the reply are separated by CR. Empty entries are dropped,
                            ' so repeated CRs do not change the field count.
                            WirelessArrayGWHIZ = strDataCOM1.Split(vbCr, System.StringSplitOptions.RemoveEmptyEntries)
                            wirelessArray = strDataCOM1.Split(vbCr, System.StringSplitOptions.RemoveEmptyEntries)
                            Dim fcntr As Integer = 0
                            ' A complete G-200 reply has exactly 14 fields. Anything else is
                            ' re-queried every 1.5 seconds.
                            While WirelessArrayGWHIZ.Length <> 14
                                Me.Cursor = Cursors.WaitCursor
                                'Send Comand to Gauge to get Information-Info Command, Button Press, or Nonx0, Reset
                                serialCOMDiscover.Write("<@:L" & ModelDesignation & "06<INFO>")

                                Thread.Sleep(1500) ' Wait for 1.5 seconds
                                Me.Cursor = Cursors.Arrow
                                strDataCOM1 = serialCOMDiscover.ReadExisting()

                                WirelessArrayGWHIZ = strDataCOM1.Split(vbCr, System.StringSplitOptions.RemoveEmptyEntries)
                                wirelessArray = strDataCOM1.Split(vbCr, System.StringSplitOptions.RemoveEmptyEntries)

                                'Stop after 5 tries.
                                fcntr = fcntr + 1
                                ' The routine gives up after five re-sends. It flags
                                ' _GWHIZMessageSent and leaves without opening the edit form.
                                If fcntr = 5 Then
                                    _GWHIZMessageSent = True
                                    value = 0
                                    Exit Sub
                                End If
                            End While

                            Application.DoEvents()
                            value += 10
                            ' The automatic INFO output is stopped first. After a 5-second pause
                            ' the reset is sent, so these two commands are not issued back to
                            ' back.
                            serialCOMDiscover.Write("<W") 'Stop Automatic Display of Info Command

                            Application.DoEvents()
                            value = 0
                            For iCntr = 0 To 4
                                Thread.Sleep(1000) ' Wait for 1 second
                                Application.DoEvents()
                                Me.Cursor = Cursors.WaitCursor
                                value += 10
                            Next
                            serialCOMDiscover.Write("<RS") 'RESET Command
                            ' INFOCommandSent becomes True only after a complete reply has been
                            ' received and the stop and reset commands have been sent.
                            INFOCommandSent = True
                            Me.Cursor = Cursors.Arrow
                        Else
                            Me.Cursor = Cursors.Arrow
                            ' On Cancel the base is put back into detection mode before returning.
                            ' Grid_Selected is cleared at the same time.
                            serialCOMDiscover.Write(Send_UpdateDetection_channel) 'Put the Base back in detection Mode
                            Grid_Selected = False
                            Exit Sub
                        End If

                    End If
                    If strDataCOM1 <> String.Empty Then
                        value = 0
                        Application.DoEvents()
                        value += 10

                        Me.Cursor = Cursors.WaitCursor
                        Application.DoEvents()
                        value += 20
                        Application.DoEvents()
                        Dim frmMainDisplay As FrmWGaugeEdit
                        frmMainDisplay = New FrmWGaugeEdit
                        ' The port is closed here, before the edit form is shown.
                        serialCOMDiscover.Close()

                        _GWHIZMessageSent = True
                        Me.Cursor = Cursors.Arrow
                        Edit_Mode_Active = False
                        Grid_Selected = False

                        ' In this branch the model is always "G-200", so this test is always true
                        ' and the setup screen is hidden.
                        If strGaugeModel.Contains("200") Or strGaugeModel.Contains("SG") Or strGaugeModel.Contains("TP") Or strGaugeModel.StartsWith("241") Then
                            Me.Visible = False
                        End If

                        value = 0
                        frmMainDisplay.Show()

                        Select_GageInGrid = False

                    Else
                        Me.Cursor = Cursors.Arrow
                        value = 0
                    End If
                ElseIf (strGaugeModel.Contains("200") And Not strGaugeModel.Contains("200BLE")) Or strGaugeModel.Contains("SG") Or strGaugeModel.Contains("TP") Or strGaugeModel.StartsWith("241") Then
                    ' Clear Read Buffer
                    strDataCOM1 = String.Empty
                    If Wireless_BaseModel.Contains("MC") Then
                        ' Unlike the G-200 and G-WHIZ paths, the MC base is set to the fixed
                        ' channel "21" here, not to OriginaBaseRFChannel.
                        serialCOMDiscover.Write("<#C" & "21")
                    End If

                    ' Send Command to Active Selected Wireless Gauge and get Information
                    ' STEP 1: Select_GageInGrid is True to Stop REST Timer to Complete Wireless Gage Data Reads
                    ' STEP 2: INFOCommandSent to True: Turn On passive Read of Serial Buffer looking for Wireless G-200 data
                    ' STEP 3: Send Info Command to Active Gauge in Setup Mode

                    Select_GageInGrid = True
                    INFOCommandSent = False
                    ReadOutWirelessInformation()

                    Thread.Sleep(1000) ' Wait for 1 second

                    strDataCOM1 = serialCOMDiscover.ReadExisting()
                    ' Confirm Command was received
                    ' if no command was received then
                    ' Inform the Operator to place Wireless Gage in Setup of Push the Setup Button on Wireless Gauge
                    If (strDataCOM1 = String.Empty) Or (strDataCOM1.Length < 5) Then 'No Response, display Dialog Box and Return to Screen
                        MessageBox.Show("Please place the EVDARIA Wireless Gauge in Setup Mode: Hold Button untill LED light flashes",
                                "EVDARIA Wireless -Setup Mode Notice")
                    Else
                        wirelessArray = strDataCOM1.Split(vbCr, System.StringSplitOptions.RemoveEmptyEntries)


                        ' A complete reply has more than 15 fields. The model is read from field 3
                        ' and the configuration byte from field 6.
                        If wirelessArray.Length > 15 Then
                            If wirelessArray(3).Contains("200") Or wirelessArray(3).Contains("241") Or
                            wirelessArray(3).Contains("TP") Or wirelessArray(3).Contains("SG") Then


                                ' Field 6 carries the configuration byte as one raw character. It
                                ' is rewritten as a hex literal so that CByte can parse it. For
                                ' example, "A" has Asc 65, which becomes "&H41", and CByte gives
                                ' 65.
                                wirelessArray(6) = "&H" & Hex(Asc(wirelessArray(6)))
                                intarrayindex = 0
                                Button_Push_Associte_W_Gage = False
                                AssociationMessgeComplete = False

                                ' Each bit is stored in ConfigurationByteArray, lowest bit first,
                                ' starting at index 0. For example, 65 is binary 01000001, so
                                ' indices 0 and 6 get 1 and indices 1 to 5 and 7 get 0.
                                ByteValue = CByte(wirelessArray(6))
                                Mask = 1
                                ' The mask doubles 1, 2, 4 … 128. Doubling 128 gives 256, and
                                ' CByte raises an overflow. Err.Number then becomes non-zero and
                                ' the loop ends after eight bits. The same exit happens if
                                ' intarrayindex runs past the end of ConfigurationByteArray. On
                                ' Error Resume Next stays in effect for the rest of this handler.
                                On Error Resume Next
                                Dim strValue = ""
                                Dim bitValue As Integer
                                Do While Err.Number = 0
                                    strValue = String.Empty
                                    If (ByteValue And Mask) <> 0 Then
                                        strValue = "1" & strValue
                                        bitValue = CInt(strValue)
                                        ConfigurationByteArray(intarrayindex) = bitValue
                                    Else
                                        strValue = "0" & strValue
                                        bitValue = CInt(strValue)
                                        ConfigurationByteArray(intarrayindex) = bitValue
                                    End If
                                    Mask = CByte(Mask + Mask)
                                    intarrayindex = intarrayindex + 1
                                Loop

                                If (ByteValue And &H8000) <> 0 Then
                                    strValue = "1" & strValue
                                Else
                                    strValue = "0" & strValue
                                End If
                            End If

                            ' The edit form is opened whenever there are more than 15 fields, even
                            ' if field 3 matched none of the listed models.
                            _WGaugeEditLoad = True
                            Dim frmMainDisplay As FrmWGaugeEdit
                            frmMainDisplay = New FrmWGaugeEdit
                            serialCOMDiscover.Close()

                            Edit_Mode_Active = False
                            Grid_Selected = False

                            'Hide Setup Screen
                            Me.Visible = False
                            INFOCommandSent = False

                            frmMainDisplay.Show()

                            Select_GageInGrid = False
                        Else
                            ' Up to 11 more queries are made, 0.5 seconds apart. If none returns
                            ' more than 15 fields, the operator is asked to place the gauge in
                            ' setup mode.
                            For intSearch = 0 To 10
                                'Send Comand to Gage to get Information
                                INFOCommandSent = False
                                ReadOutWirelessInformation()
                                Thread.Sleep(500) ' Wait for 1/2 second
                                strDataCOM1 = serialCOMDiscover.ReadExisting()
                                wirelessArray = strDataCOM1.Split(vbCr, System.StringSplitOptions.RemoveEmptyEntries)
                                If wirelessArray.Length > 15 Then
                                    Dim frmMainDisplay As FrmWGaugeEdit
                                    frmMainDisplay = New FrmWGaugeEdit
                                    serialCOMDiscover.Close()

                                    Edit_Mode_Active = False
                                    Grid_Selected = False

                                    'Hide Setup Screen
                                    Me.Visible = False

                                    frmMainDisplay.Show()

                                    Select_GageInGrid = False
                                    Exit For
                                End If
                            Next
                            If wirelessArray.Length <= 15 Then
                                MessageBox.Show("Please place the EVDARIA Wireless Gauge in Setup Mode: Hold Button untill LED light flashes",
                                "EVDARIA Wireless -Setup Mode Notice")
                            End If

                        End If
                    End If
                ElseIf strGaugeModel.Contains("200BLE") Then
                    ' Clear Read Buffer
                    strDataCOM1 = String.Empty
                    ' Send Command to Active Selected Wireless Gauge and get Information
                    ' STEP 1: Select_GageInGrid is True to Stop REST Timer to Complete Wireless Gage Data Reads
                    ' STEP 2: INFOCommandSent to True: Turn On passive Read of Serial Buffer looking for Wireless G-200 data
                    ' STEP 3: Send Info Command to Active Gauge in Setup Mode

                    Select_GageInGrid = True
                    BLECommunication_EditScreen = True
                    ' For BLE gauges the INFO request is written and the port is closed at once.
                    ' No reply is read and no edit form is opened here.
                    serialCOMDiscover.Write("<" & "<INFO>" & vbCr)
                    value = 0
                    Edit_Mode_Active = False
                    Grid_Selected = False

                    'Hide Setup Screen
                    Me.Visible = False
                    serialCOMDiscover.Close()

                Else
                    If GWHIZDevice.Contains("G-WHIZ") Then
                        ' Clear Read Buffer
                        strDataCOM1 = String.Empty

                        If Wireless_BaseModel.Contains("MC") Then
                            ' Reset Base to Selected COMM Channel
                            Thread.Sleep(1000)
                            serialCOMDiscover.Write("<#C" & OriginaBaseRFChannel)
                            Thread.Sleep(500)
                        End If

                        ' Send Command to Active Selected Wireless Gauge and get Information
                        ' STEP 1: Select_GageInGrid is True to Stop REST Timer to Complete Wireless Gage Data Reads
                        ' STEP 2: INFOCommandSent to True: Turn On passive Read of Serial Buffer looking for Wireless G-200 data
                        ' STEP 3: Send Info Command to Active Gauge in Setup Mode

                        Select_GageInGrid = True
                        INFOCommandSent = False
                        If GWHIZDevice.Contains("G-WHIZ") Then
                            value = 0
                            Dim MSG As MsgBoxResult = MessageBox.Show("Make sure G-WHIZ Wireless Gage is in Setup Mode." & vbNewLine & vbNewLine & "Please wait while INFO Command is sent to the Wireless Gages. This may require 30 seconds to process....", "Wireless G-WHIZ Program Screen", MessageBoxButtons.OKCancel)

                            If MSG = vbOK Then
                                Me.Cursor = Cursors.WaitCursor
                                Application.DoEvents()
                                value += 10
                                ' The 30-second wait is skipped when
                                ' WirelessGaugeAlreadyInSetupMode is set.
                                If WirelessGaugeAlreadyInSetupMode = False Then
                                    Me.Enabled = False
                                    For iCntr = 0 To 29
                                        Thread.Sleep(1000)
                                        Application.DoEvents()
                                        value += 1
                                    Next
                                    Me.Enabled = True
                                End If
                                ' Send Command to Active Selected Gage 
                                Me.Cursor = Cursors.Arrow
                                serialCOMDiscover.DiscardInBuffer()
                                serialCOMDiscover.DiscardOutBuffer()
                                serialCOMDiscover.Write("<@:L" & ModelDesignation & "06<INFO>")
                                Thread.Sleep(1000) ' Wait for 1 second
                                Me.Cursor = Cursors.Arrow
                                strDataCOM1 = serialCOMDiscover.ReadExisting()

                                Thread.Sleep(1000) ' Wait for 1 second
                                Application.DoEvents()
                                value += 10
                                If strDataCOM1 = String.Empty Then
                                    Me.Cursor = Cursors.WaitCursor
                                    serialCOMDiscover.Write("<@:L" & ModelDesignation & "06<INFO>")
                                    Thread.Sleep(1000) ' Wait for 1 second
                                    Application.DoEvents()
                                    value += 10
                                    Me.Cursor = Cursors.Arrow
                                    strDataCOM1 = serialCOMDiscover.ReadExisting()
                                    Thread.Sleep(500) ' Wait for 1/2 second
                                    If strDataCOM1 = String.Empty Then
                                        Me.Cursor = Cursors.WaitCursor
                                        serialCOMDiscover.Write("<@:L" & ModelDesignation & "06<INFO>")
                                        Thread.Sleep(1000) ' Wait for 1 second
                                        Me.Cursor = Cursors.Arrow
                                        strDataCOM1 = serialCOMDiscover.ReadExisting()
                                    End If
                                    If strDataCOM1 = String.Empty Then
                                        INFOCommandSent = False
                                        MessageBox.Show("Wireless signal was not received.... " & vbNewLine & vbNewLine &
                               "Check to make sure the G-WHIZ is still in setup mode or the Gauge has not timed out. Check the LCD screen of the device.", "Wireless G-WHIZ Wireless Signal", MessageBoxButtons.OK)
                                        Me.Cursor = Cursors.Arrow
                                        Exit Sub
                                    End If
                                End If


                                WirelessArrayGWHIZ = strDataCOM1.Split(vbCr, System.StringSplitOptions.RemoveEmptyEntries)
                                wirelessArray = strDataCOM1.Split(vbCr, System.StringSplitOptions.RemoveEmptyEntries)
                                ' A complete G-WHIZ reply has exactly 26 fields. Unlike the G-200
                                ' path, there is no retry loop: a wrong count flags
                                ' _GWHIZMessageSent and the routine leaves.
                                If WirelessArrayGWHIZ.Length <> 26 Then
                                    ' If string length is wrong then send messeage and wait for next loop
                                    _GWHIZMessageSent = True
                                    Exit Sub
                                End If

                                Application.DoEvents()
                                value += 10
                                serialCOMDiscover.Write("<W") 'Stop Automatic Display of Info Command

                                Application.DoEvents()
                                value = 0
                                ' As in the G-200 path, there is a 5-second pause between the stop
                                ' command and the reset command.
                                For iCntr = 0 To 4
                                    Thread.Sleep(1000) ' Wait for 1 second
                                    Application.DoEvents()
                                    value += 10
                                Next
                                serialCOMDiscover.Write("<RS") 'RESET Command
                                INFOCommandSent = True
                                Me.Cursor = Cursors.Arrow
                            Else
                                Me.Cursor = Cursors.Arrow
                                serialCOMDiscover.Write(Send_UpdateDetection_channel) 'Put the Base back in detection Mode
                                Grid_Selected = False
                                Exit Sub
                            End If


                        End If
                        If strDataCOM1 <> String.Empty Then
                            value = 0
                            Application.DoEvents()
                            value += 10

                            Me.Cursor = Cursors.WaitCursor
                            Application.DoEvents()
                            value += 20
                            Application.DoEvents()
                            Dim frmMainDisplay As FrmWGaugeEdit
                            frmMainDisplay = New FrmWGaugeEdit
                            serialCOMDiscover.Close()

                            _GWHIZMessageSent = True
                            Me.Cursor = Cursors.Arrow
                            Edit_Mode_Active = False
                            Grid_Selected = False

                            ' Models that reach this branch contain none of these markers, so this
                            ' test is false and the setup screen stays visible.
                            If strGaugeModel.Contains("200") Or strGaugeModel.Contains("SG") Or strGaugeModel.Contains("TP") Or strGaugeModel.StartsWith("241") Then
                                Me.Visible = False
                            End If

                            value = 0
                            frmMainDisplay.Show()

                            Select_GageInGrid = False
                        Else
                            Me.Cursor = Cursors.Arrow
                            value = 0
                        End If
                        ' This runs after the block above, which may already have closed the port.
                        If WUBLESetupForm Then
                            serialCOMDiscover.DiscardInBuffer()
                            serialCOMDiscover.DiscardOutBuffer()
                            serialCOMDiscover.Write("<INFO>")
                            Thread.Sleep(1000) ' Wait for 1 second
                            Me.Cursor = Cursors.Arrow
                            strDataCOM1 = serialCOMDiscover.ReadExisting()
                        End If
                    End If

                End If
                '-------------------------------------------------------------
            Else
                Dim MSG As MsgBoxResult = MessageBox.Show("This Gauge does not require additional configuration. If completed with the Association please close the WU Software.", "Addtional Step Warning", MessageBoxButtons.OK)
            End If

        End If
    End Sub

End Class
