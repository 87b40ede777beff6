Partial Public Class FrmWSetup
    Inherits System.Windows.Forms.Form

    Public INFOCommandSent As Boolean
    Public Select_GageInGrid As Boolean
    Public Edit_Mode_Active As Boolean
    Public Grid_Selected As Boolean
    Private Button_Push_Remove_W_from_List As Boolean
    Public GWHIZDevice As String
    Dim BLECommunication_EditScreen As Boolean
    Private WUBLESetupForm As Boolean


    ''' <summary>
    ''' Handles a click in the gauge grid. Only gauges with _GaugeAssociated set go on. The model
    ''' decides the path: an exact "G-200" match is tested first, so it never reaches the broader
    ''' "200" branch. "200BLE" is kept out of that branch so it falls to its own. The G-WHIZ branch
    ''' is chosen by GWHIZDevice, not by the model.
    ''' </summary>
    Private Sub DGWirelessInfo_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGWirelessInfo.CellContentClick
        ' Header and row-header clicks report an index of -1 and are ignored here.
        If e.RowIndex >= 0 AndAlso e.ColumnIndex >= 0 Then
            Dim row As DataGridViewRow = Me.DGWirelessInfo.Rows(e.RowIndex)

            Dim count As Integer = 0

            'check to see if the COM Port is not open
            If serialCOMDiscover.IsOpen = True Then
            Else
                'If the COM port is not open.. open it
                'set the communication parameters
                'Make sure the Baud is set to 9600... 2400 is invalid
                'see windows device manager
                serialCOMDiscover.PortName = Selected_COM_Port
                serialCOMDiscover.BaudRate = 9600
                serialCOMDiscover.DataBits = 8
                serialCOMDiscover.RtsEnable = True
                serialCOMDiscover.Open()
            End If

            Dim strGageModel As String
            Dim StrWID_Info As String

            strGageModel = row.Cells(0).Value
            StrWID_Info = CStr(row.Cells(1).Value)

            Edit_Mode_Active = True
            Grid_Selected = True 'Set this = to true ... the Grid of the Wireless Gauges has been selected 


            ' The WID is stored before any reply arrives, so it stays set even when the gauge
            ' never answers.
            _CurrentWID = StrWID_Info

            Dim cnt As Integer = 0
            If _GaugeAssociated = True Then
                If strGageModel = String.Empty Then
                    MessageBox.Show("Not a valid Gauge Model", "Not a Valid Gauge Model", MessageBoxButtons.OK, MessageBoxIcon.Warning)

                ElseIf strGageModel.Equals("G-200") Then '1/12/2016
                    strDataCOM1 = String.Empty

                    'Launching a new com port causes an issue with G-200 gauge NOT RECEIVING THE EDIT MODE INFO COMMAND    
                    '============================================================================================================================
                    If Wireless_BaseModel.Contains("MC") = True Then
                        System.Threading.Thread.Sleep(1000)
                        serialCOMDiscover.Write("<#C" & OriginaBaseRFChannel)
                        System.Threading.Thread.Sleep(500)
                    End If
                    Me.Select_GageInGrid = True
                    Me.INFOCommandSent = False

                    ' When GWHIZDevice does not contain "G-200", nothing is sent and strDataCOM1
                    ' stays empty, so the Else at the end of this branch runs and no edit screen
                    ' opens.
                    If GWHIZDevice.Contains("G-200") = True Then
                        'If the G-WHIZ is selected.. send the request to the G-Base to look for the G-WHIZ attached to it
                        value = 0
                        Dim loginMessageResult As MsgBoxResult = MessageBox.Show("Make sure G-200 Wireless Gage is in Setup Mode." & vbCrLf & vbCrLf & "Please wait while INFO Command is sent to the Wireless Gages. This may require 30 seconds to process...." _
                                , "Wireless G-200 Program Screen", MessageBoxButtons.OKCancel)

                        If loginMessageResult = MsgBoxResult.Ok Then
                            Me.Cursor = Cursors.WaitCursor

                            Application.DoEvents()
                            value += 10
                            ' 30 passes of 1 second give the roughly 30 seconds promised in the
                            ' prompt. DoEvents keeps the form repainting while the UI thread
                            ' sleeps.
                            Me.Enabled = False
                            Do
                                System.Threading.Thread.Sleep(1000)
                                Application.DoEvents()
                                value += 1
                                count += 1
                            Loop Until count = 30
                            Me.Enabled = True
                            Me.Cursor = Cursors.Arrow

                            'Clear all COM Port Data
                            serialCOMDiscover.DiscardInBuffer()
                            serialCOMDiscover.DiscardOutBuffer()

                            serialCOMDiscover.Write("<@:L" & StrWID_Info & "06<INFO>") 'Send a query to the G-Base Unit for the WID that we are trying to process
                            ' ReadExisting returns only bytes already received, so this wait is
                            ' the whole time the gauge has to answer.
                            System.Threading.Thread.Sleep(1500)

                            Me.Cursor = Cursors.Arrow


                            strDataCOM1 = serialCOMDiscover.ReadExisting() 'Read the Serial Port for the G-Base response
                            System.Threading.Thread.Sleep(1000)
                            Application.DoEvents()
                            value += 10

                            ' The query is sent at most three times in total. If all three reads
                            ' come back empty, the user is warned and the handler returns with
                            ' INFOCommandSent False.
                            If strDataCOM1 = String.Empty Then
                                Me.Cursor = Cursors.WaitCursor
                                serialCOMDiscover.Write("<@:L" & StrWID_Info & "06<INFO>")
                                System.Threading.Thread.Sleep(1000)
                                Application.DoEvents()
                                value += 10
                                Me.Cursor = Cursors.Arrow
                                strDataCOM1 = serialCOMDiscover.ReadExisting()

                                System.Threading.Thread.Sleep(500)
                                If strDataCOM1 = String.Empty Then
                                    Me.Cursor = Cursors.WaitCursor
                                    serialCOMDiscover.Write("<@:L" & StrWID_Info & "06<INFO>")
                                    System.Threading.Thread.Sleep(1000)
                                    Me.Cursor = Cursors.Arrow
                                    strDataCOM1 = serialCOMDiscover.ReadExisting()
                                End If
                                If strDataCOM1 = String.Empty Then
                                    Me.INFOCommandSent = False
                                    MessageBox.Show("Wireless signal was not received.... " & vbNewLine & vbNewLine & "Check to make sure the G-200 is still in setup mode or the Gauge has not timed out. Check the LCD screen of the device.", "Wireless G-WHIZ Wireless Signal", MessageBoxButtons.OK)
                                    Me.Cursor = Cursors.Arrow
                                    Exit Sub
                                End If
                            End If

                            '4-5-2021
                            WirelessArrayGWHIZ = strDataCOM1.Split(vbCr, StringSplitOptions.RemoveEmptyEntries)
                            wirelessArray = strDataCOM1.Split(vbCr, StringSplitOptions.RemoveEmptyEntries)

                            ' A complete G-200 reply has exactly 14 lines. The query is resent up
                            ' to 5 more times. If it still fails, the handler returns without a
                            ' message and with _GWHIZMessageSent set to True.
                            If WirelessArrayGWHIZ.Length <> 14 Then
                                Do
                                    Me.Cursor = Cursors.WaitCursor
                                    serialCOMDiscover.Write("<@:L" & StrWID_Info & "06<INFO>")
                                    System.Threading.Thread.Sleep(1500)
                                    Me.Cursor = Cursors.Arrow
                                    strDataCOM1 = serialCOMDiscover.ReadExisting()
                                    WirelessArrayGWHIZ = strDataCOM1.Split(vbCr, StringSplitOptions.RemoveEmptyEntries)
                                    wirelessArray = strDataCOM1.Split(vbCr, StringSplitOptions.RemoveEmptyEntries)
                                    cnt += 1
                                Loop Until WirelessArrayGWHIZ.Length = 14 Or cnt = 5

                                If cnt = 5 Then
                                    _GWHIZMessageSent = True
                                    value = 0
                                    Exit Sub
                                End If
                            End If

                            Application.DoEvents()
                            value += 10
                            ' The 5 loop passes below put about 5 seconds between this write and
                            ' the "<RS" write.
                            serialCOMDiscover.Write("<W")
                            Application.DoEvents()
                            value = 0
                            count = 0
                            Do
                                System.Threading.Thread.Sleep(1000)
                                Application.DoEvents()
                                Me.Cursor = Cursors.WaitCursor
                                value += 10
                                count += 1
                            Loop Until count = 5
                            serialCOMDiscover.Write("<RS")
                            Me.INFOCommandSent = True
                            Me.Cursor = Cursors.Arrow
                        Else
                            ' On Cancel the detection channel is sent and Grid_Selected is
                            ' cleared, but Edit_Mode_Active stays True.
                            Me.Cursor = Cursors.Arrow
                            serialCOMDiscover.Write(Send_UpdateDetection_channel)
                            Grid_Selected = False
                            Exit Sub 'User selected No to go into the setup mode for the G-Whiz
                        End If
                    End If

                    If strDataCOM1 <> String.Empty Then

                        'NEW AUTO EDIT ROUTINE
                        '=====================================================
                        'NO need to enter Setup Mode
                        'Changes will be enabled immediately
                        'NO need for C-102
                        'When GWhiz is connected NO setup - configure all from this window
                        '====================================================================

                        value = 0
                        Application.DoEvents()
                        value += 10
                        Me.Cursor = Cursors.WaitCursor
                        Application.DoEvents()
                        value += 20
                        Application.DoEvents()


                        Dim FrmGaugeEditBaseWhip As New FrmWGaugeEdit
                        serialCOMDiscover.Close() 'Close the COM Port to alow a new screen to open a new COM Port

                        _GWHIZMessageSent = True

                        Me.Cursor = Cursors.Arrow

                        Edit_Mode_Active = False 'Set to false to allow the re-open of Edit form
                        Grid_Selected = False 'Set this = to false.. the Grid of the Wireless Gauges as no longer selected 


                        ' ISOLATION ____________________________________________ added 9/26/2018
                        If strGageModel.Contains("200") = True Or strGageModel.Contains("SG") = True Or strGageModel.Contains("TP") = True Or strGageModel.StartsWith("241") Then
                            Me.Visible = False
                        End If

                        value = 0
                        FrmGaugeEditBaseWhip.Show()

                        Me.Select_GageInGrid = False
                    Else
                        Me.Cursor = Cursors.Arrow
                        value = 0
                    End If

                ElseIf ((strGageModel.Contains("200") And Not strGageModel.Contains("200BLE")) = True Or strGageModel.Contains("SG") = True Or strGageModel.Contains("TP") = True Or strGageModel.StartsWith("241")) Then
                    strDataCOM1 = String.Empty

                    'Launching a new com port causes an issue with G-200 gauge NOT RECEIVING THE EDIT MODE INFO COMMAND    
                    '============================================================================================================================
                    If Wireless_BaseModel.Contains("MC") = True Then
                        ' This branch sends a fixed channel string, while the G-200 and G-WHIZ
                        ' branches send OriginaBaseRFChannel.
                        serialCOMDiscover.Write("<#C21")
                    End If
                    Me.Select_GageInGrid = True
                    Me.INFOCommandSent = False
                    ReadOutWirelessInformation()
                    System.Threading.Thread.Sleep(1000)

                    strDataCOM1 = serialCOMDiscover.ReadExisting()

                    ' A reply shorter than 5 characters counts as no answer.
                    If strDataCOM1 = String.Empty Or strDataCOM1.Length < 5 Then
                        MessageBox.Show("Please place the EVDARIA Wireless Gauge in Setup Mode: Hold Button untill LED light flashes", "EVDARIA Wireless -Setup Mode Notice")
                    Else

                        wirelessArray = strDataCOM1.Split(vbCr, StringSplitOptions.RemoveEmptyEntries)
                        ' More than 15 lines are required. This also guarantees that indexes 3 and
                        ' 6 used below exist.
                        If wirelessArray.Length > 15 Then 'changed from 7 & 14
                            '4/12201
                            '=========================================
                            ' REDISIGN PAGER REMOVAL PROCESSING
                            '================
                            If wirelessArray(3).Contains("200") = True Or wirelessArray(3).Contains("241") = True Or wirelessArray(3).Contains("TP") = True Or wirelessArray(3).Contains("SG") = True Then ' 4/12/2016

                                '6/2/2021
                                '======================================
                                wirelessArray(6) = "&H" & Hex(Asc(wirelessArray(6)))
                                'NOTE MODBUS - ISOLATION MODE OFF or ON ?
                                'Back to all EEPROM ENABLED
                                intarrayindex = 0
                                Button_Push_Associte_W_Gage = False
                                AssociationMessgeComplete = False

                                Dim b As Byte
                                Dim n As Byte

                                b = wirelessArray(6)
                                n = 1 '1 | 2 | 4 | 8 | 16 | 32 | 64 | 128


                                ' On Error Resume Next stays in effect until this Sub returns, so
                                ' later errors in the handler are skipped rather than raised.
                                On Error Resume Next
                                Dim strOutput0 As String = ""

                                Dim intOutput1 As Integer


                                ' The loop ends through an overflow. After n reaches 128, n + n
                                ' exceeds the Byte range and raises an error. Resume Next records
                                ' it in Err, so the While test stops. ConfigurationByteArray(0) to
                                ' (7) then hold bits 0 to 7 of b, lowest first. For example, b =
                                ' &H41 gives 1,0,0,0,0,0,1,0. An error while storing into the
                                ' array also ends the loop early.
                                While Err.Number = 0

                                    ' strOutput0 is reset every pass, so it holds only the single
                                    ' digit for the current bit.
                                    strOutput0 = String.Empty
                                    If (b And n) Then
                                        strOutput0 = "1" + strOutput0

                                        intOutput1 = strOutput0
                                        ConfigurationByteArray(intarrayindex) = intOutput1
                                    Else
                                        strOutput0 = "0" + strOutput0

                                        intOutput1 = strOutput0
                                        ConfigurationByteArray(intarrayindex) = intOutput1
                                    End If

                                    n = n + n
                                    intarrayindex += 1

                                End While

                                If (b And 32768) Then
                                    strOutput0 = "1" + strOutput0
                                Else
                                    strOutput0 = "0" + strOutput0
                                End If

                            End If

                            ' Set even when the model check above did not match, so the edit
                            ' screen opens either way.
                            _WGaugeEditLoad = True

                            Dim FrmGaugeEditBaseWhip As New FrmWGaugeEdit
                            serialCOMDiscover.Close() 'Close the COM Port to alow a new screen to open a new COM Port
                            Edit_Mode_Active = False 'Set to false to allow the re-open of Edit form
                            Grid_Selected = False 'Set this = to false.. the Grid of the Wireless Gauges as no longer selected 

                            Me.Visible = False
                            INFOCommandSent = False
                            FrmGaugeEditBaseWhip.Show()

                            Me.Select_GageInGrid = False
                        Else
                            ' Up to 11 more attempts, at least 500 ms each. If none gives more
                            ' than 15 lines, no edit screen opens and the operator is asked to place
                            ' the gauge in setup mode.
                            Dim cntr As Integer = 0
                            Do
                                Me.INFOCommandSent = False
                                ReadOutWirelessInformation()
                                System.Threading.Thread.Sleep(500)

                                strDataCOM1 = serialCOMDiscover.ReadExisting()

                                wirelessArray = strDataCOM1.Split(vbCr, StringSplitOptions.RemoveEmptyEntries)
                                If wirelessArray.Length > 15 Then 'changed from 7 & 14

                                    Dim FrmGaugeEditBaseWhip As New FrmWGaugeEdit
                                    serialCOMDiscover.Close() 'Close the COM Port to alow a new screen to open a new COM Port
                                    Edit_Mode_Active = False 'Set to false to allow the re-open of Edit form
                                    Grid_Selected = False 'Set this = to false.. the Grid of the Wireless Gauges as no longer selected 

                                    Me.Visible = False
                                    FrmGaugeEditBaseWhip.Show()

                                    Me.Select_GageInGrid = False
                                    Exit Do 'Exit the Do While looop...
                                End If
                                cntr += 1
                                'Just exit after a few attempts
                            Loop Until cntr > 10
                            If wirelessArray.Length <= 15 Then
                                MessageBox.Show("Please place the EVDARIA Wireless Gauge in Setup Mode: Hold Button untill LED light flashes",
                                "EVDARIA Wireless -Setup Mode Notice")
                            End If

                        End If
                    End If

                ElseIf strGageModel.Contains("200BLE") = True Then
                    'Program the BLE 200 Wireless Gage
                    strDataCOM1 = String.Empty
                    ' No reply is read in this branch. The query is written, the form is hidden
                    ' and the port closed right away.
                    Me.Select_GageInGrid = True
                    BLECommunication_EditScreen = True

                    serialCOMDiscover.Write("<<INFO>" & vbCr)

                    value = 0

                    Edit_Mode_Active = False 'Set to false to allow the re-open of Edit form
                    Grid_Selected = False 'Set this = to false.. the Grid of the Wireless Gauges as no longer selected 
                    Me.Visible = False

                    serialCOMDiscover.Close()
                ElseIf GWHIZDevice.Contains("G-WHIZ") = True Then
                    'If the G-WHIZ is selected.. send the request to the G-Base to look for the G-WHIZ attached to it

                    'Launching a new com port causes an issue with G-200 gauge NOT RECEIVING THE EDIT MODE INFO COMMAND    
                    '============================================================================================================================
                    strDataCOM1 = String.Empty
                    If Wireless_BaseModel.Contains("MC") = True Then
                        System.Threading.Thread.Sleep(1000)
                        serialCOMDiscover.Write("<#C" & OriginaBaseRFChannel)
                        System.Threading.Thread.Sleep(500)
                    End If
                    Me.Select_GageInGrid = True
                    Me.INFOCommandSent = False

                    If GWHIZDevice.Contains("G-WHIZ") = True Then
                        'If the G-WHIZ is selected.. send the request to the G-Base to look for the G-WHIZ attached to it
                        value = 0
                        Dim loginMessageResult As MsgBoxResult = MessageBox.Show("Make sure G-WHIZ Wireless Gage is in Setup Mode." & vbCrLf & vbCrLf & "Please wait while INFO Command is sent to the Wireless Gages. This may require 30 seconds to process...." _
                                , "Wireless G-WHIZ Program Screen", MessageBoxButtons.OKCancel)

                        If loginMessageResult = MsgBoxResult.Ok Then
                            Me.Cursor = Cursors.WaitCursor

                            Application.DoEvents()
                            value += 10
                            ' A gauge already in setup mode skips the 30 second wait.
                            If WirelessGaugeAlreadyInSetupMode = False Then
                                Me.Enabled = False
                                Do
                                    System.Threading.Thread.Sleep(1000)
                                    Application.DoEvents()
                                    value += 1
                                    count += 1
                                Loop Until count = 30
                                Me.Enabled = True
                            End If
                            Me.Cursor = Cursors.Arrow

                            'Clear all COM Port Data
                            serialCOMDiscover.DiscardInBuffer()
                            serialCOMDiscover.DiscardOutBuffer()

                            serialCOMDiscover.Write("<@:L" & StrWID_Info & "06<INFO>") 'Send a query to the G-Base Unit for the WID that we are trying to process
                            System.Threading.Thread.Sleep(1000)

                            Me.Cursor = Cursors.Arrow
                            strDataCOM1 = serialCOMDiscover.ReadExisting() 'Read the Serial Port for the G-Base response

                            System.Threading.Thread.Sleep(1000)
                            Application.DoEvents()
                            value += 10

                            If strDataCOM1 = String.Empty Then
                                Me.Cursor = Cursors.WaitCursor
                                serialCOMDiscover.Write("<@:L" & StrWID_Info & "06<INFO>")
                                System.Threading.Thread.Sleep(1000)
                                Application.DoEvents()
                                value += 10
                                Me.Cursor = Cursors.Arrow
                                strDataCOM1 = serialCOMDiscover.ReadExisting()

                                System.Threading.Thread.Sleep(500)
                                If strDataCOM1 = String.Empty Then
                                    Me.Cursor = Cursors.WaitCursor
                                    serialCOMDiscover.Write("<@:L" & StrWID_Info & "06<INFO>")
                                    System.Threading.Thread.Sleep(1000)
                                    Me.Cursor = Cursors.Arrow
                                    strDataCOM1 = serialCOMDiscover.ReadExisting()
                                End If
                                If strDataCOM1 = String.Empty Then
                                    Me.INFOCommandSent = False
                                    MessageBox.Show("Wireless signal was not received.... " & vbNewLine & vbNewLine & "Check to make sure the G-WHIZ is still in setup mode or the Gauge has not timed out. Check the LCD screen of the device.", "Wireless G-WHIZ Wireless Signal", MessageBoxButtons.OK)
                                    Me.Cursor = Cursors.Arrow
                                    Exit Sub
                                End If
                            End If

                            WirelessArrayGWHIZ = strDataCOM1.Split(vbCr, StringSplitOptions.RemoveEmptyEntries)
                            wirelessArray = strDataCOM1.Split(vbCr, StringSplitOptions.RemoveEmptyEntries)
                            ' A complete G-WHIZ reply has exactly 26 lines. Unlike the G-200 path
                            ' there is no retry, and the handler returns without a message.
                            If WirelessArrayGWHIZ.Length <> 26 Then
                                _GWHIZMessageSent = True

                                Exit Sub
                            End If

                            Application.DoEvents()
                            value += 10
                            serialCOMDiscover.Write("<W")
                            Application.DoEvents()
                            value = 0
                            count = 0
                            Do
                                System.Threading.Thread.Sleep(1000)
                                Application.DoEvents()
                                value += 10
                                count += 1
                            Loop Until count = 5
                            serialCOMDiscover.Write("<RS")
                            Me.INFOCommandSent = True
                            Me.Cursor = Cursors.Arrow
                        Else
                            Me.Cursor = Cursors.Arrow
                            serialCOMDiscover.Write(Send_UpdateDetection_channel)
                            Grid_Selected = False

                            Exit Sub 'User selected No to go into the setup mode for the G-Whiz
                        End If
                    End If
                    '2/5/2021 Check to Close PORt ---- Since END of INFO command send to WIPP485------------------------------------------
                    If strDataCOM1 <> String.Empty Then

                        'NEW AUTO EDIT ROUTINE
                        '=====================================================
                        'NO need to enter Setup Mode
                        'Changes will be enabled immediately
                        'NO need for C-102
                        'When GWhiz is connected NO setup - configure all from this window
                        '====================================================================
                        value = 0


                        Application.DoEvents()
                        value += 10
                        Me.Cursor = Cursors.WaitCursor
                        Application.DoEvents()
                        value += 20
                        Application.DoEvents()


                        Dim FrmGaugeEditBaseWhip As New FrmWGaugeEdit
                        serialCOMDiscover.Close() 'Close the COM Port to alow a new screen to open a new COM Port

                        _GWHIZMessageSent = True

                        Me.Cursor = Cursors.Arrow
                        Edit_Mode_Active = False 'Set to false to allow the re-open of Edit form
                        Grid_Selected = False 'Set this = to false.. the Grid of the Wireless Gauges as no longer selected 

                        ' ISOLATION ____________________________________________ added 9/26/2018
                        If strGageModel.Contains("200") = True Or strGageModel.Contains("SG") = True Or strGageModel.Contains("TP") = True Or strGageModel.StartsWith("241") Then
                            Me.Visible = False
                        End If

                        value = 0
                        FrmGaugeEditBaseWhip.Show()

                        Me.Select_GageInGrid = False
                    Else
                        Me.Cursor = Cursors.Arrow
                        value = 0
                    End If

                    '12/16/2020-old was 1/11/2020
                    If WUBLESetupForm = True Then
                        '12/16/2020
                        'Adding gage only for the BLE Association form
                        serialCOMDiscover.DiscardInBuffer()
                        serialCOMDiscover.DiscardOutBuffer()

                        serialCOMDiscover.Write("<INFO>")
                        System.Threading.Thread.Sleep(1000)
                        Me.Cursor = Cursors.Arrow
                        strDataCOM1 = serialCOMDiscover.ReadExisting() 'Read the Serial Port for the G-Base response
                    End If
                End If
            Else
                ' A gauge that is not associated gets this notice only. No port traffic follows
                ' it.
                Dim loginMessageResult As MsgBoxResult = MessageBox.Show("This Gauge does not require additional configuration. If completed with the Association please close the WU Software.", "Addtional Step Warning", MessageBoxButtons.OK)
                Exit Sub '2/8/2021
            End If

        End If

    End Sub


    ''' <summary>
    ''' Runs in two stages. The first call only shows the steps and arms
    ''' Button_Push_Remove_W_from_List. A later call sends the removal sequence.
    ''' </summary>
    Private Sub Remove_900Mhz_Radio_Association()
        Try
            If Button_Push_Remove_W_from_List = False Then
                MessageBox.Show("The Wireless Gauge is currently associated with the current base station. Please follow the steps below to De-associate the selected EVDARIA Wireless Gauge:" & vbCrLf & vbCrLf & "1. Make sure The Wireless Gauge is turned on." & vbCrLf & "2. Send the parameter signal to the Wireless Base by pushing down on the button." & vbCrLf & "3. Wait for the top information portion of the screen to change ." & vbCrLf & "4. Press the Remove Association button in the software to confirm the De-Association of the selected Wireless Gage.", "De-association Steps", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Button_Push_Remove_W_from_List = True
                Exit Sub
            End If

            ' Set before any write, so it stays True even when the Catch runs.
            _GaugeRemoved = True

            serialCOMDiscover.DiscardInBuffer()
            serialCOMDiscover.DiscardOutBuffer()

            ' Both lists are cleared and refilled. With _GaugeRemoved set, the frame carries the
            ' default base ID and PAN.
            SetupParameters.Build_900Mhz_Radio_struture()
            SetupParameters.convert_To_Byte_900mhz()
            System.Threading.Thread.Sleep(400)
            ' The order matters: pass-through on, then the two payloads, then pass-through off,
            ' then setup mode.
            serialCOMDiscover.Write(Send_Pass_Thru)

            System.Threading.Thread.Sleep(400)
            ' A Write with a fixed count needs a buffer of at least that many bytes, here 18 and
            ' 65. A shorter buffer throws ArgumentException and lands in the Catch.
            serialCOMDiscover.Write(HexValues_900mHz.ToArray(), 0, 18)
            serialCOMDiscover.Write(HexValues.ToArray(), 0, 65)
            System.Threading.Thread.Sleep(400)
            serialCOMDiscover.Write(Remove_Pass_Thru, 0, 5)
            System.Threading.Thread.Sleep(400)

            serialCOMDiscover.Write(Send_Enter_Setup_Mode)

            serialCOMDiscover.DiscardInBuffer()
            serialCOMDiscover.DiscardOutBuffer()

            Button_Push_Associte_W_Gage = False
            lblFormStatus.Text = "The current selected Wireless Gauge has been removed from the Grid and is not currently associated with the Wireless Base Unit."
            ' Reached only when every write above succeeded.
            _RemoveAssociation_Base = True
        Catch ex As Exception
            ' On any failure the closing pass-through and setup-mode writes are still sent, in the
            ' same order as above. An error raised here is not caught.
            serialCOMDiscover.Write(Remove_Pass_Thru, 0, 5)
            System.Threading.Thread.Sleep(400)

            serialCOMDiscover.Write(Send_Enter_Setup_Mode)
        End Try

    End Sub

    Public Delegate Sub myDelegate()
End Class
