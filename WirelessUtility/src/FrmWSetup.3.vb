' Runs the wireless part of a setup window: it reads a base station's reply and a mobile gauge's
' reply over the serial port serialCOMDiscover and parses their "label....value" lines into labels
' and fields. It then uses those values to associate the gauge with the base. The association is a
' fixed series of writes: move the base to the gauge's PAN ID and RF channel, push a configuration
' byte block built by SetupParameters, then return the base to its own PAN ID and channel. For
' bases whose serial starts with one of the listed MC- prefixes, the port is opened and the base
' reply is parsed first, and Update_Grid_After_Association ends the run with a message to the
' user. The association writes use the PAN ID bytes, RF channel and module ID that
' UpdateWirelessUnit parses from the gauge reply. Most methods swallow their exceptions, so a
' failure usually shows only as a value left unset or a step not taken.
Imports System.IO.Ports
Imports System.Threading
Imports System.Windows
Imports System.Windows.Forms
Imports Infragistics.Win.UltraWinGrid
Imports System.ComponentModel
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinTabControl
Imports System.ServiceProcess
Imports System.Management
Imports Infragistics.Win.UltraWinEditors

Partial Public Class FrmWSetup
    Inherits System.Windows.Forms.Form


#Region "Global Variables"

    ''' <summary>
    ''' Set True once an MC USB base reply has been recognised and parsed in
    ''' SerialPortCOMControl_MC_USB.
    ''' </summary>
    Dim FindBasePressed As Boolean
    ''' <summary>
    ''' PAN ID parsed from the gauge reply by UpdateWirelessUnit; the value "3249" sends
    ''' btnAddWireless_Click down the 900 MHz branch instead of an association.
    ''' </summary>
    Dim MobilePanID As String
  Public Gauge_Associated As Boolean
  Public Default_Channel_Mode As Boolean
  Public Changed_Channel As Boolean
    Public Channel_Switching As Boolean
    ''' <summary>
    ''' Holds the whole raw "Module ID" line, label included, not the trimmed value that goes to
    ''' MM_ModelNumber.
    ''' </summary>
    Private Current_Wireless_Module_ID As String

    Private Find_COM_Port_On_Button_Push As Boolean
    ''' <summary>
    ''' Gates UpdateBaseUnit_Mobile_Collect: after one clean parse it is True, and later base
    ''' replies are no longer parsed.
    ''' </summary>
    Private Wireless_Base_Updated As Boolean
    Private Wireless_Gage_Associated As Boolean

    Private Button_Push_Associte_W_Gage As Boolean
    ''' <summary>
    ''' Latches after the first base ID is read, so later replies cannot overwrite BaseStationID.
    ''' </summary>
    Private RM24BaseID As Boolean
    ''' <summary>
    ''' Becomes True after the association message has been shown and is not reset in this class, so
    ''' the message appears once per form instance.
    ''' </summary>
    Private AssociationMessgeComplete As Boolean

  ''' <summary>
  ''' Re-entry guard for Update_Grid_After_Association; it is 1 only while a call is in progress.
  ''' </summary>
  Private count As Integer

    ''' <summary>
    ''' Builds the configuration messages that btnAddWireless_Click writes (HexValues and the
    ''' related buffers) from the parsed values.
    ''' </summary>
    Private SetupParameters As New WSend_Parameters_to_Mobile_Device

#End Region


    ''' <summary>
    ''' The three output-option handlers only set their own panel to silver when checked; none of
    ''' them clears the colour of the others.
    ''' </summary>
    Private Sub rdoStandard_GlobalOutput_CheckedChanged(sender As Object, e As EventArgs) Handles rdoStandard_GlobalOutput.CheckedChanged
        If rdoStandard_GlobalOutput.Checked Then
            PnlStandardWireless.BackColor = Color.Silver
        End If
    End Sub

    Private Sub rdoOption1_GlobalOutput_CheckedChanged(sender As Object, e As EventArgs) Handles rdoOption1_GlobalOutput.CheckedChanged
        If rdoOption1_GlobalOutput.Checked Then
            PnlOption1Wireless.BackColor = Color.Silver
        End If
    End Sub

    Private Sub rdoOption2_GlobalOutput_CheckedChanged(sender As Object, e As EventArgs) Handles rdoOption2_GlobalOutput.CheckedChanged
        If rdoOption2_GlobalOutput.Checked Then
            PnlOption2Wireless.BackColor = Color.Silver
        End If
    End Sub

    Private Sub btnWirelessGaugeInfo_Click(sender As Object, e As EventArgs) Handles btnWirelessGaugeInfo.Click
        ' Both flags are set before the dialog opens so that DlgWInformation can tell it is
        ' showing gauge information rather than base information.
        _WirelessGauge = True
        _WirelessBase = False
        DlgWInformation.Show()
    End Sub

    ''' <summary>
    ''' Clearing strDataCOM1 stops an earlier reply from being parsed again, and Changed_Channel
    ''' makes the next UpdateWirelessUnit send the channel command first.
    ''' </summary>
    Private Sub Changed_Channel_Received()
        Try

            strDataCOM1 = String.Empty

            Changed_Channel = True

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Asks the gauge for its info block with the "&lt;@:L" + id + "06&lt;INFO&gt;" command. The id
    ''' comes from the module ID label for DMM serials and from GageID for other serials; nothing is
    ''' sent for DB serials.
    ''' </summary>
    Public Sub ReadOutWirelessInformation()

        ' The current gauge lines are handed to MC_Remove_AssociationInformation before a new
        ' query can refill wirelessArray.
        MC_Remove_AssociationInformation = wirelessArray

        Try
            ' The "DMM" test runs first, so a serial containing both "DMM" and "DB" takes this
            ' branch. If SerialNumber is Nothing, Contains throws and the Catch ends the method
            ' without sending anything.
            If (SerialNumber.Contains("DMM")) Then
                Thread.Sleep(2000)
                serialCOMDiscover.Write("<@:L" + lblMobileModuleID.Text + "06<INFO>")
                Thread.Sleep(500)
            Else
                If (SerialNumber.Contains("DB")) Then

                Else
                    serialCOMDiscover.Write("<@:L" + GageID + "06<INFO>")
                End If
            End If
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Walks the gauge reply lines in wirelessArray and copies selected values into labels and
    ''' fields, including the PAN ID bytes that association writes to the base.
    ''' </summary>
    Private Sub UpdateWirelessUnit()

        If Changed_Channel Then

            ' The two strings concatenate to "<#C21"; this is sent before parsing only after
            ' Changed_Channel_Received has set the flag.
            serialCOMDiscover.Write("<#C" + "2" + "1")

        End If

        Try
            ' The loop variable value is a local that shadows the form's value field, so parsing
            ' here never touches the association counter.
            For Each value As String In wirelessArray
                Try

                ' Select Case True takes the first Case whose test is True, so the order matters:
                ' "Base Network S/N" is caught by its empty Case before "Network S/N", and "Module
                ' ID" comes before "Module label".
                Select Case True
                    Case value.Contains("Model number")
                        Dim Data As String = value
                        ' Takes the text after the last "..". For "Model number....X200" the last
                        ' ".." starts at index 14, so the value begins at index 16 and is "X200".
                        ' With no ".." in the line, LastIndexOf gives -1 and only the first
                        ' character is dropped.
                        Data = Data.Substring(Data.LastIndexOf("..") + 2).Trim()
                        lblMobileModelNumber.Text = Data
                        _ModuleID = Data

                    Case value.Contains("Firmware version")

                    Case value.Contains("Firmware date")

                    Case value.Contains("Serial number")
                        SerialNumber = value
                        SerialNumber = SerialNumber.Substring(SerialNumber.LastIndexOf("..") + 2).Trim()
                        lblMobileSerial.Text = SerialNumber
                        ' MM_NetworkSN gets the serial number here, but a later "Network S/N" line
                        ' in the same reply overwrites it.
                        SerialNumber_Parse = SerialNumber
                        MM_NetworkSN = SerialNumber_Parse

                    Case value.Contains("Battery w/ radio on")

                    Case value.Contains("Description")

                    Case value.Contains("Read mode")

                    Case value.Contains("Gage type")

                    Case value.Contains("Gage cable ID")

                    ' This empty Case exists so that base lines are consumed here and do not reach
                    ' the "Network S/N" Case below.
                    Case value.Contains("Base Network S/N")

                    Case value.Contains("Module ID")
                        MM_ModelNumber = value
                        MM_ModelNumber = MM_ModelNumber.Substring(MM_ModelNumber.LastIndexOf("..") + 2).Trim()
                        Current_Wireless_Module_ID = value
                        lblMobileModuleID.Text = MM_ModelNumber

                    Case value.Contains("Module label")

                    Case value.Contains("Network S/N")
                        MM_NetworkSN = value
                        MM_NetworkSN = MM_NetworkSN.Substring(MM_NetworkSN.LastIndexOf("..") + 2).Trim()

                    Case value.Contains("Base ID")
                        MM_Base_BaseID = value
                        MM_Base_BaseID = MM_Base_BaseID.Substring(MM_Base_BaseID.LastIndexOf("..") + 2).Trim()

                    Case value.Contains("PAN ID")
                        MobilePanID = value
                        MobilePanID = MobilePanID.Substring(MobilePanID.LastIndexOf("..") + 2).Trim()
                        lblPANID.Text = MobilePanID
                        _MobilePanID = MobilePanID
                        MM_PanID = MobilePanID
                        ' CByte accepts a string in "&H" hex-literal form, so a PAN ID such as
                        ' "1A2B" becomes the two bytes &H1A (26) and &H2B (43). Fewer than 4
                        ' characters makes Substring throw, and the Try around each line then
                        ' skips only this line.
                        MM_PAN_ID_HEX_Value1 = "&H" + MM_PanID.Substring(0, 2)
                        MM_PAN_ID_HEX_Value2 = "&H" + MM_PanID.Substring(2, 2)

                        Dim dat As String = MM_PAN_ID_HEX_Value1
                        Send_MM_PAN_ID_Original_HEX = {CByte(dat), CByte(MM_PAN_ID_HEX_Value2)}

                    ' The gauge's channel is kept in MobileRFChannel and Send_Old_channel.
                    ' btnAddWireless_Click compares it with BaseRFChannel to decide whether the
                    ' base must change channel.
                    Case value.Contains("RF Channel")
                        MobileRFChannel = value
                        MobileRFChannel = MobileRFChannel.Substring(MobileRFChannel.LastIndexOf("..") + 2).Trim()
                        lblMobileRFChannel.Text = MobileRFChannel
                        Send_Old_channel = MobileRFChannel
                End Select
                Catch
                End Try

            Next

            Thread.Sleep(200)

        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Associates the parsed gauge with the base by writing a fixed command sequence to
    ''' serialCOMDiscover; which sequence depends on the PAN ID and the base serial prefix.
    ''' </summary>
    Private Sub btnAddWireless_Click(sender As Object, e As EventArgs) Handles btnAddWireless.Click
        Dim RF_Changed = False
        ' The button is disabled for the whole run, because Application.DoEvents below processes
        ' queued clicks. The Finally restores its earlier state on every exit, including the early
        ' Returns.
        Dim AddWasEnabled As Boolean = btnAddWireless.Enabled
        value = 0
        btnAddWireless.Enabled = False
        Try

            ' A BLE gauge ends the handler here; the Finally still re-enables the button.
            If BLEGageDiscovered Then
                Return
            End If

            ' A gauge on PAN ID "3249" only sets _900MhZGage. No writes are sent and the Else
            ' branch below is skipped.
            If MobilePanID = "3249" Then
                _900MhZGage = True
            ElseIf Wireless_MC_USB_Base_Serial.StartsWith("MC-USB") Or Wireless_MC_USB_Base_Serial.StartsWith("MC-MIB") Or Wireless_MC_USB_Base_Serial.StartsWith("MC-UR2") Or Wireless_MC_USB_Base_Serial.StartsWith("MC-2R2") Or Wireless_MC_USB_Base_Serial.StartsWith("MC-MR2") Or Wireless_MC_USB_Base_Serial.StartsWith("MC-BU") Or Wireless_MC_USB_Base_Serial.StartsWith("MC-BM") Then
                SerialPortCOMControl_MC_USB()
                Gauge_Associated = True

                ' Stale bytes are discarded so that the configuration writes and later reads are
                ' not mixed with an earlier reply.
                serialCOMDiscover.DiscardInBuffer()
                serialCOMDiscover.DiscardOutBuffer()

                SetupParameters.Build_Configuration_Message_Structure_MC_USB()

                ' If the configuration message could not be built, the attempt ends here.
                ' Gauge_Associated, the counter and HexValues are reset so the next click starts
                ' clean.
                If (MessagePacketDetailsError = True) Then
                    MessagePacketDetailsError = False
                    Gauge_Associated = False
                    value = 0
                    HexValues.Clear()
                    Return
                End If

                ' DoEvents lets the window repaint between blocking writes; value climbs by 10 per
                ' step, reaching 110 before it is reset.
                Application.DoEvents()
                value += 10

                SetupParameters.MC_USB_Convert_To_Byte()

                ' The PAN ID change command is followed by the gauge's two PAN bytes (from
                ' UpdateWirelessUnit), so the base talks on the gauge's network for the
                ' configuration writes.
                serialCOMDiscover.Write(Send_PAN_ID_Change)
                Application.DoEvents()
                value += 10

                serialCOMDiscover.Write(Send_MM_PAN_ID_Original_HEX, 0, 2)
                Application.DoEvents()
                value += 10

                serialCOMDiscover.Write(Send_Verbose_Message)

                ' If the two channels differ, the base moves to the gauge's channel and RF_Changed
                ' records this; otherwise the base's own channel is sent again.
                If BaseRFChannel <> MobileRFChannel Then
                    serialCOMDiscover.Write("<#C" + MobileRFChannel)
                    RF_Changed = True
                Else
                    serialCOMDiscover.Write("<#C" + lblBaseRFChannel.Text)
                End If
                Application.DoEvents()
                value += 10


                Thread.Sleep(1000)

                 serialCOMDiscover.Write(MC_USB_33333)
                Application.DoEvents()
                value += 10

                ' Exactly 86 bytes of HexValues are sent. If the list holds fewer, Write throws
                ' and the Catch path runs.
                serialCOMDiscover.Write(HexValues.ToArray, 0, 86)
                Application.DoEvents()
                value += 10

                ' The 3 seconds of sleep give the gauge time to take the configuration before the
                ' base is moved back.
                Thread.Sleep(2000)
                Thread.Sleep(1000)

                Application.DoEvents()
                value += 10
                ' Restores the base's own channel and then its own PAN ID
                ' (Send_PAN_ID_Original_HEX, parsed from the base reply), reversing the switch
                ' made above.
                serialCOMDiscover.Write("<#C" + lblBaseRFChannel.Text)

                serialCOMDiscover.Write(Send_PAN_ID_Change)
                Application.DoEvents()
                value += 10

                serialCOMDiscover.Write(Send_PAN_ID_Original_HEX, 0, 2)
                Application.DoEvents()
                value += 10

                ' The indicator message is sent twice with the same module ID, once with each
                ' finish sequence (three bytes each).
                serialCOMDiscover.Write(MC_LMI_Wireless_Indicator_StartID)
                serialCOMDiscover.Write(MC_LMI_Wireless_Indicator_Module_ID)
                serialCOMDiscover.Write(MC_LMI_Wireless_Indicator_FinishID1, 0, 3)
                serialCOMDiscover.Write(MC_LMI_Wireless_Indicator_StartID)
                serialCOMDiscover.Write(MC_LMI_Wireless_Indicator_Module_ID)
                serialCOMDiscover.Write(MC_LMI_Wireless_Indicator_FinishID2, 0, 3)
                Thread.Sleep(1000)

                serialCOMDiscover.Write(Send_Return_Normal_Mode)
                Application.DoEvents()
                value += 10
                serialCOMDiscover.Write(Send_Enter_Setup_Mode)
                Application.DoEvents()
                value += 10

                ' Runs after the base has been returned to normal and setup mode, and shows the
                ' user the association message.
                Update_Grid_After_Association()
                value = 0
                HexValues.Clear()
                MC_USB_Configuration_Data_Array.Clear()
                MC_USB_Configuration_Data_Array.Clear()
                MC_USB_Configuration_Data_Array.Clear()
                MC_USB_Configuration_Data_Array.Clear()

                ' Both branches send the base channel and then channel 14, whatever RF_Changed
                ' holds.
                If RF_Changed Then 'Original Channel
                    serialCOMDiscover.Write("<#C" + lblBaseRFChannel.Text)
                    serialCOMDiscover.Write("<#C" + "14")
                Else
                    serialCOMDiscover.Write("<#C" + lblBaseRFChannel.Text)
                    serialCOMDiscover.Write("<#C" + "14")
                End If
            Else
                ' For other bases the port is not opened here; the writes use serialCOMDiscover as
                ' it already is.
                Gauge_Associated = True
                serialCOMDiscover.DiscardInBuffer()
                serialCOMDiscover.DiscardOutBuffer()

                SetupParameters.Build_Configuration_Data_structure()
                SetupParameters.convert_To_Byte()

                Thread.Sleep(400)

                ' The same pattern as the MC branch: switch to the gauge's PAN, write 82
                ' configuration bytes in pass-through mode, then leave pass-through with a 5-byte
                ' command.
                serialCOMDiscover.Write(Send_PAN_ID_Change)
                serialCOMDiscover.Write(Send_MM_PAN_ID_Original_HEX, 0, 2)
                Thread.Sleep(400)

                serialCOMDiscover.Write(Send_Pass_Thru)
                serialCOMDiscover.Write(HexValues.ToArray, 0, 82)
                Thread.Sleep(400)


                serialCOMDiscover.Write(Remove_Pass_Thru, 0, 5)
                Thread.Sleep(400)


                serialCOMDiscover.Write(Send_Enter_Setup_Mode)


                serialCOMDiscover.Write(Send_Verbose_Message)
                ' Returns the base to its own PAN ID before the indicator messages.
                serialCOMDiscover.Write(Send_PAN_ID_Change)
                serialCOMDiscover.Write(Send_PAN_ID_Original_HEX, 0, 2)
                Thread.Sleep(400)
                serialCOMDiscover.Write(MC_LMI_Wireless_Indicator_StartID)
                ' MM_ModelNumber holds the value parsed from the gauge's "Module ID" line, so this
                ' branch sends the module ID as text.
                serialCOMDiscover.Write(MM_ModelNumber)
                serialCOMDiscover.Write(MC_LMI_Wireless_Indicator_FinishID1, 0, 3)

                serialCOMDiscover.Write(MC_LMI_Wireless_Indicator_StartID)
                serialCOMDiscover.Write(MM_ModelNumber)
                serialCOMDiscover.Write(MC_LMI_Wireless_Indicator_FinishID2, 0, 3)

                serialCOMDiscover.Write(Send_Return_Normal_Mode)
                serialCOMDiscover.Write(Send_Enter_Setup_Mode)
                serialCOMDiscover.DiscardInBuffer()
                serialCOMDiscover.DiscardOutBuffer()
                Button_Push_Associte_W_Gage = False
            End If
            Button_Push_Associte_W_Gage = False

        Catch ex As Exception
            ' These writes run after any failure. If the port itself is the cause, they throw
            ' again and that second failure is ignored.
            Try
                ' This recovery leaves pass-through mode and re-enters setup mode in case the
                ' failure happened in the middle of the sequence.
                serialCOMDiscover.Write(Remove_Pass_Thru, 0, 5)
                Thread.Sleep(400)

                serialCOMDiscover.Write(Send_Enter_Setup_Mode)
            Catch
            End Try
            MC_USB_Configuration_Data_Array.Clear()
            value = 0
            HexValues.Clear()
        Finally
            ' Restores the state saved on entry, not simply True.
            btnAddWireless.Enabled = AddWasEnabled
        End Try

    End Sub

    ''' <summary>
    ''' Configures serialCOMDiscover for 9600 baud, 8 data bits and DTR, opens it and sends the
    ''' "&lt;RS" and "&lt;*" commands. Whatever reply has arrived after one second decides whether
    ''' the base is parsed.
    ''' </summary>
    Sub SerialPortCOMControl_MC_USB()
        Try
            ' The port object is created only when it is missing. PortName is not set here, so the
            ' name already set on the object, or the class default of a new SerialPort, is used.
            If IsNothing(serialCOMDiscover) Then
                serialCOMDiscover = New SerialPort
            End If


            serialCOMDiscover.BaudRate = 9600
            serialCOMDiscover.DataBits = 8

            serialCOMDiscover.DtrEnable = True

            ' If the port is already open, Open throws and the Catch skips the query and the
            ' parsing; the caller carries on with the open port.
            serialCOMDiscover.Open()

            serialCOMDiscover.Write("<RS")
            serialCOMDiscover.Write("<*")

            ' The reply is read once after a fixed wait, so only what arrives within this second
            ' is parsed.
            Thread.Sleep(1000)

            strDataCOM1 = serialCOMDiscover.ReadExisting()

            ' Only a reply naming the MobileCollect USB Base is parsed; any other reply leaves the
            ' base fields unchanged.
            If strDataCOM1.Contains("MobileCollect USB Base") Then

                UpdateBaseUnit_Mobile_Collect()
                FindBasePressed = True
                Find_COM_Port_On_Button_Push = True

            End If

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Parses the base reply in strDataCOM1 into the base labels and fields. It succeeds only when
    ''' every matched line has a non-empty value and no line throws.
    ''' </summary>
    Private Sub UpdateBaseUnit_Mobile_Collect()
        Try
            ' After one clean parse this guard skips all later replies until Wireless_Base_Updated
            ' is reset.
            If Wireless_Base_Updated = False Then

                ' The reply is split on carriage returns and blank entries are dropped. An LF left
                ' in front of a line does not affect the Contains tests, and Trim removes it from
                ' the values.
                FindBaseStationArrayInformation = strDataCOM1.Split(New Char() {CChar(vbCr)}, StringSplitOptions.RemoveEmptyEntries)
                For Each value As String In FindBaseStationArrayInformation
                    Try

                    ' The first matching Case wins. An empty value or any exception sets
                    ' _NotCleanWirelessBaseResponse, but the remaining lines are still parsed.
                    Select Case True
                        Case value.Contains("Serial number") 'Readed Completed


                            Dim Data As String = value
                            Data = Data.Substring(Data.LastIndexOf("..") + 2).Trim()
                            lblbaseserial.Text = Data
                            Wireless_MC_USB_Base_Serial = Data

                            If (Data = String.Empty) Then
                                _NotCleanWirelessBaseResponse = True
                            End If

                        Case value.Contains("Model number") 'Read Completed
                            Wireless_BaseModel = value.Substring(value.LastIndexOf("..") + 2).Trim()
                            If (Wireless_BaseModel = String.Empty) Then
                                _NotCleanWirelessBaseResponse = True
                            End If

                        Case value.Contains("Firmware version") 'Read Completed
                            BaseStation_Version = value.Substring(value.LastIndexOf("..") + 2).Trim()

                            If (BaseStation_Version = String.Empty) Then
                                _NotCleanWirelessBaseResponse = True
                            End If

                        Case value.Contains("Firmware date") 'Read Completed
                            BaseStation_Version_Date = value.Substring(value.LastIndexOf("..") + 2).Trim()

                            If (BaseStation_Version_Date = String.Empty) Then
                                _NotCleanWirelessBaseResponse = True
                            End If

                        Case value.Contains("Run mode") 'Read Completed
                            Dim Data As String = value.Substring(value.LastIndexOf("..") + 2).Trim()

                            If (Data = String.Empty) Then
                                _NotCleanWirelessBaseResponse = True
                            End If

                        Case value.Contains("Description") 'Read Completed
                            Dim Data As String = value.Substring(value.LastIndexOf("..") + 2).Trim()

                            If (Data = String.Empty) Then
                                _NotCleanWirelessBaseResponse = True
                            End If

                        Case value.Contains("Station ID") Or value.Contains("Base ID") 'Read Completed
                            If RM24BaseID = False Then 'Forces the software to read only once the Wireless Base ID, the FW changes the Wireless Base ID everytime it initialize when you change the Room from the Collector.
                                BaseStationID = value
                                BaseStationID = BaseStationID.Substring(BaseStationID.LastIndexOf("..") + 2).Trim()
                                lblBaseStationID.Text = BaseStationID
                                If (BaseStationID = String.Empty) Then
                                    _NotCleanWirelessBaseResponse = True
                                End If

                                RM24BaseID = True
                            End If
                        Case value.Contains("Network S/N") 'Read Completed
                            BaseNetworkID = value
                            BaseNetworkID = BaseNetworkID.Substring(BaseNetworkID.LastIndexOf("..") + 2).Trim()
                            Old_Base_NetworkID = BaseNetworkID

                            If (BaseNetworkID = String.Empty) Then
                                _NotCleanWirelessBaseResponse = True
                            End If

                        Case value.Contains("PAN ID") 'Read Completed

                            BasePanID = value
                            BasePanID = BasePanID.Substring(BasePanID.LastIndexOf("..") + 2).Trim()

                            If (BasePanID = String.Empty) Then
                                _NotCleanWirelessBaseResponse = True
                            End If
                            ' The empty check above does not stop this line. An empty or short PAN
                            ' ID throws here, the reply is marked not clean, the rest of it is
                            ' still parsed, and Wireless_Base_Updated stays False.
                            Base_PAN_ID_HEX_Value1 = "&H" + BasePanID.Substring(0, 2)
                            Base_PAN_ID_HEX_Value2 = "&H" + BasePanID.Substring(2, 2)

                            Dim dat As String = Base_PAN_ID_HEX_Value1
                            Send_PAN_ID_Original_HEX = {CByte(dat), CByte(Base_PAN_ID_HEX_Value2)}
                        Case value.Contains("RF Channel") 'Read Completed

                            ' When the channel has been changed in the window, the channel the
                            ' user picked (RF_Selected) replaces the one the base reports.
                            ' Send_UpdateDetection_channel is then written and
                            ' Default_Channel_Mode is set.
                            If (WirelessBase_RF_CH_Changed = False) Then
                                BaseRFChannel = value
                                BaseRFChannel = BaseRFChannel.Substring(BaseRFChannel.LastIndexOf("..") + 2).Trim()
                                lblBaseRFChannel.Text = BaseRFChannel

                                If (BaseRFChannel = String.Empty) Then
                                    _NotCleanWirelessBaseResponse = True
                                End If
                            Else
                                lblBaseRFChannel.Text = String.Empty
                                BaseRFChannel = RF_Selected
                                lblBaseRFChannel.Text = BaseRFChannel
                                OriginaBaseRFChannel = BaseRFChannel 'RF channel Must one Channel, temporal catch variable
                                serialCOMDiscover.Write(Send_UpdateDetection_channel)
                                Default_Channel_Mode = True

                                If (BaseRFChannel = String.Empty) Then
                                    _NotCleanWirelessBaseResponse = True
                                End If
                            End If

                    End Select
                    Catch
                        _NotCleanWirelessBaseResponse = True
                    End Try


                    value = String.Empty

                Next

                ' A reply that was not clean only clears the flag. Wireless_Base_Updated stays
                ' False, so the next reply is parsed again from the start.
                If (_NotCleanWirelessBaseResponse) Then
                    _NotCleanWirelessBaseResponse = False
                Else
                    ' For any base header other than this one, the detection channel command is
                    ' sent once per form instance, guarded by Default_Channel_Mode, and the
                    ' channel in use before it is saved in OriginaBaseRFChannel.
                    If WBASE_ResponseHeader <> "MobileCollect USB Base with RM2.4 Radio @ 2.4 GHz" Then 'Check to see if the FW changes the RF channel ONCE.
                        If Not Default_Channel_Mode Then
                            OriginaBaseRFChannel = BaseRFChannel
                            serialCOMDiscover.Write(Send_UpdateDetection_channel)
                            Default_Channel_Mode = True
                        End If
                    End If

                    Wireless_Base_Updated = True

                End If

            End If

        Catch
        End Try
    End Sub


    ''' <summary>
    ''' Clears the gauge lines and shows the result of an association: a restart notice when
    ''' Channel_Switching is set, otherwise a one-time instruction message. A "~" reply resets the
    ''' base with "&lt;RS".
    ''' </summary>
    Sub Update_Grid_After_Association()
        ' The length comes from tempArray, not wirelessArray. This call is outside the Try, so an
        ' exception here reaches the caller's Catch.
        Array.Clear(wirelessArray, 0, tempArray.Length)

        Try

            If Channel_Switching Then
                MessageBox.Show("The Wireless RF Channel has been changed, Please Close Utility and Restart", "RF Channel Switch")
                lblMobileRFChannel.Text = BaseRFChannel

                Gauge_Associated = False

                ' A reply beginning with "~" resets the base and clears Channel_Switching, so the
                ' restart notice is not repeated.
                If (strDataCOM1.StartsWith("~")) Then
                    serialCOMDiscover.Write("<RS")
                    Gauge_Associated = False
                    Channel_Switching = False

                    Exit Sub
                End If

            Else
                ' The flag is set False just before it is tested, so this branch always runs when
                ' Channel_Switching is False.
                Wireless_Gage_Associated = False
                If Wireless_Gage_Associated = False Then
                    ' count is reset to 0 when the call ends, so only a call that arrives while an
                    ' earlier one is still running, for example while its message box is open,
                    ' returns here. If an exception is caught after the increment, count stays 1
                    ' and later calls also return here.
                    If count > 0 Then
                        Exit Sub
                    End If
                    count += 1
                    If AssociationMessgeComplete = False Then
                        MessageBox.Show("The current Wireless Gauge is NOW associated with the Wireless Base Station:" & vbNewLine & vbNewLine & "1. Press the Wireless Digital Indicator Button on the gauge to send the new Gauge parameters to the software." & vbNewLine & vbNewLine & "(Optional): If using an ASI Quanodex Data Collector, please make sure to re-associate the Wireless Gage to the Collector before using.", "Digitsl Indicator Association Steps", MessageBoxButtons.OK, MessageBoxIcon.Information)

                        AssociationMessgeComplete = True
                    End If
                    Gauge_Associated = False

                    WGageDesciption_Text = ""

                    Wireless_Gage_Associated = True


                    If (strDataCOM1.StartsWith("~")) Then
                        serialCOMDiscover.Write("<RS")
                        Thread.Sleep(1000)
                        Gauge_Associated = False
                        count = 0
                        Exit Sub
                    End If

                End If
            End If
            ' The normal exit resets the guard; the "~" path resets it itself before Exit Sub.
            count = 0

        Catch

        End Try

    End Sub

    Private Sub btnSwtichModes_Click(sender As Object, e As EventArgs) Handles btnSwtichModes.Click
        FrmSetup.Show()
    End Sub

    ''' <summary>
    ''' Both flags are set before the dialog opens, the reverse of the gauge button, so
    ''' DlgWInformation shows base information.
    ''' </summary>
    Private Sub btnBaseInformation_Click(sender As Object, e As EventArgs) Handles btnBaseInformation.Click
        _WirelessBase = True
        _WirelessGauge = False
        DlgWInformation.Show()


    End Sub

    Private Sub btnInfo_Click(sender As Object, e As EventArgs) Handles btnInfo.Click
        Try

            Dim Info As New About()
            ' This form is hidden, not closed, while the About window is open.
            Me.Visible = False 'Hide main form
            Info.Show() 'Show about form

        Catch ex As Exception

        End Try
    End Sub

    Private Sub btnMasterFile2_Click(sender As Object, e As EventArgs) Handles btnMasterFile2.Click
        Try
            Dim MainFile As New FrmMasterFile()
            FrmMasterFile.Show()
        Catch ex As Exception

        End Try
    End Sub
End Class
