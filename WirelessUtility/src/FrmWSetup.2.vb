' Parses the text last read from the wireless base serial port and turns it into gauge grid rows,
' status labels and a set of form-level flags. UpdateGrid splits the received buffer strDataCOM1
' on carriage returns into two parallel arrays. It uses the line count to decide whether the reply
' is a channel notice, a partial reply or a gauge information block, then checks the PAN ID and RF
' channel against the base before adding or filling a row in DGWirelessInfo. On some paths it
' writes a request to serialCOMDiscover, waits with Thread.Sleep and reads the reply back in the
' same call, so the caller is blocked for up to a few seconds. State passes between calls through
' shared fields such as INFOCommandSent, Button_Push_Associte_W_Gage, GageID_Discovery,
' intcurrentrow and the model flags, so the order of replies changes what each call does.
Imports System.ComponentModel
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinTabControl
Imports System.Threading

Partial Public Class FrmWSetup
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Expects strDataCOM1 to hold a complete reply from the base before it is called. Most paths
    ''' end by clearing strDataCOM1 and the two arrays, so the next reply starts from an empty
    ''' buffer. Paths that leave early with Exit Sub keep anything they did not clear themselves.
    ''' The method reads and writes many form fields, so reordering its branches changes what the
    ''' next call sees.
    ''' </summary>
    Sub UpdateGrid()

        ' colnmbr is the running grid column index. Each row-building branch sets or advances it
        ' before every cell write. The information-request branch starts writing from this initial
        ' 0 because nothing on its path assigns it first.
        Dim colnmbr As Integer = 0
        ' b1 holds the configuration byte and bit1 is the mask walked across it. Both are Byte,
        ' and the bit loop below depends on that type to stop.
        Dim bit1 As Byte, b1 As Byte
        ' Scratch values for the bit loop: num holds a one-digit text "0" or "1" and value is its
        ' integer form, which is stored into ConfigurationByteArray.
        Dim num As String
        Dim value As Integer
        ' _MMUnit and _sign keep the unit and sign texts so the duplicate-module branch can pass
        ' them to Rows.Add as well as writing them into cells.
        Dim _MMUnit As String
        Dim _sign As String
        ' intRowCount is the last row index (RowCount - 1), and rowcnt walks from 0 up to it in
        ' the Do Until loops. With an empty grid intRowCount is -1, so those loops run zero times.
        Dim intRowCount As Integer
        Dim rowcnt As Integer

        ' Cleared on every call, before any of the checks below decide whether the reply is
        ' processed at all.
        ProbeTypeGage = String.Empty

        Dim MyForm = New Form


        ' Changed_Channel starts each call as True only while the grid association is recorded as
        ' "NO". Later branches may overwrite it.
        If GridGageAssociation = "NO" Then
            Changed_Channel = True
        Else
            Changed_Channel = False
        End If

        ' Each of these two flags swallows exactly one call. When a flag is set, it is cleared and
        ' the rest of the method is skipped, so strDataCOM1 is neither parsed nor emptied here.
        If _StuckinCH14 = True Then
            _StuckinCH14 = False
        ElseIf _NotCleanWirelessBaseResponse = True Then
            _NotCleanWirelessBaseResponse = False
        Else

            ' Shows the port name and baud rate, for example "COM3 - 9600". The text is refreshed
            ' on every processed reply, and later steps usually overwrite it.
            lblFormStatus.Text = "Connection Status:  COM Port Enabled: " + serialCOMDiscover.PortName + " - " & serialCOMDiscover.BaudRate


            ' Both arrays come from the same split on Chr(13) with empty entries dropped, so "A",
            ' CR, CR, "B", CR gives two lines. tempArray is shifted and overwritten by the field
            ' parsing, while wirelessArray is scanned for keyword lines. They start with equal
            ' lengths, which is why later Array.Clear calls on wirelessArray pass
            ' tempArray.Length.
            tempArray = strDataCOM1.Split(New Char() {Chr(13)}, StringSplitOptions.RemoveEmptyEntries)
            wirelessArray = strDataCOM1.Split(New Char() {Chr(13)}, StringSplitOptions.RemoveEmptyEntries)

            ' Keyword pre-scan over every line. Select Case True runs only the first case whose
            ' test is True, so each line is handled once. A line starting with a model prefix and
            ' a space marks the reply as an information block through INFOCommandSent. Battery and
            ' read-mode lines keep only the text after their last "..", so "  Battery
            ' voltage....3.7 V" yields "3.7 V".
            For Each foo As String In wirelessArray
                Select Case True
                    Case foo.StartsWith("SG ")
                        INFOCommandSent = True
                    Case foo.StartsWith("200 ")
                        INFOCommandSent = True
                    Case foo.StartsWith("241 ")
                        INFOCommandSent = True
                    Case foo.StartsWith("TP ")
                        INFOCommandSent = True
                    Case foo.Contains(" Battery voltage")
                        _BatteryLife = foo.Substring(foo.LastIndexOf("..") + 2).Trim
                    Case foo.Contains(" Read mode")
                        _Status = foo.Substring(foo.LastIndexOf("..") + 2).Trim

                End Select
            Next foo
            ' The line count selects how the reply is handled. Two or three lines go to
            ' Changed_Channel_Received and are then blanked, fifteen lines are blanked without
            ' processing, and any other count continues below. Array.Clear sets entries to Nothing
            ' but keeps the length, so later Length tests still see the original count.
            If tempArray.Length = 2 Or tempArray.Length = 3 Then
                Changed_Channel_Received()
                Array.Clear(wirelessArray, 0, tempArray.Length)
                Array.Clear(tempArray, 0, tempArray.Length)
            ElseIf tempArray.Length = 15 Then
                Array.Clear(wirelessArray, 0, tempArray.Length)
                Array.Clear(tempArray, 0, tempArray.Length)
            Else
                ' For an 18-line information reply, copying from index 2 down to index 0 drops the
                ' first two lines and moves every later line two places toward the front.
                ' Array.Copy handles the overlapping copy inside tempArray. The length stays 18,
                ' and the last two slots still hold their earlier entries.
                If tempArray.Length = 18 And INFOCommandSent = True Then
                    Array.Copy(tempArray, 2, wirelessArray, 0, tempArray.Length - 2)
                    Array.Copy(tempArray, 2, tempArray, 0, tempArray.Length - 2)
                End If
                If tempArray.Length = 23 Or tempArray.Length = 22 And INFOCommandSent = True Then
                    Array.Copy(tempArray, 2, wirelessArray, 0, tempArray.Length - 2)
                    Array.Copy(tempArray, 2, tempArray, 0, tempArray.Length - 2)
                End If
                If tempArray.Length = 19 Or tempArray.Length = 24 And INFOCommandSent = True Then
                    Exit Sub
                End If
                ' A 20-line reply clears the button-push pairing flag before the usual processing.
                If tempArray.Length = 20 Then
                    Button_Push_Associte_W_Gage = False
                End If
                ' A four-line reply is also handed to Changed_Channel_Received and skips the rest
                ' of the method. A single line is ignored. Every other count goes on to the gauge
                ' handling in the Else branch.
                If tempArray.Length = 4 Then
                    Changed_Channel_Received()
                ElseIf tempArray.Length = 1 Then

                    Exit Sub
                ElseIf tempArray.Length = 3 Then
                    Exit Sub
                Else
                    ' When no gauge update is pending, the module ID is taken from a "Module ID"
                    ' or a "Module label" line and shown on lblMobileModelNumber. Both cases
                    ' overwrite the same fields, so the matching line that comes last in the reply
                    ' wins.
                    If _GaugeUpdated = False Then
                        For Each foo As String In wirelessArray
                            Select Case True
                                Case foo.Contains("Module ID")
                                    EVDARIA_Wireless_Label = foo
                                    EVDARIA_Wireless_Label = EVDARIA_Wireless_Label.Substring(EVDARIA_Wireless_Label.LastIndexOf("..") + 2).Trim
                                    lblMobileModelNumber.Text = EVDARIA_Wireless_Label
                                    _ModuleID = EVDARIA_Wireless_Label
                                Case foo.Contains("Module label")
                                    EVDARIA_Wireless_Label = foo
                                    EVDARIA_Wireless_Label = EVDARIA_Wireless_Label.Substring(EVDARIA_Wireless_Label.LastIndexOf("..") + 2).Trim
                                    lblMobileModelNumber.Text = EVDARIA_Wireless_Label
                                    _ModuleID = EVDARIA_Wireless_Label

                            End Select
                        Next foo

                        intRowCount = DGWirelessInfo.RowCount - 1
                        rowcnt = 0

                        ' The empty-ID check sits inside a loop over the grid rows, so it fires
                        ' only when the grid has at least one row. With zero rows intRowCount is
                        ' -1 and the body never runs. When it fires, the buffer is dropped, the
                        ' notification label turns yellow and the call ends.
                        Do Until rowcnt > intRowCount
                            If _ModuleID = String.Empty Then
                                strDataCOM1 = String.Empty
                                lblGRidNotification.Text = "Requested Serial String was incorrectly sent to the Wireless Gauge missing Wireless ID!"
                                lblGRidNotification.BackColor = Color.Yellow
                                Exit Sub
                            End If
                            rowcnt += 1
                        Loop

                    Else
                        If _GaugeUpdated = True Then

                        Else
                            If _NewGage = True Then


                            End If

                        End If

                    End If
                    ' With no module ID and no earlier reply of correct length, the buffer is
                    ' dropped and pending port input is discarded. If the reply also had fewer
                    ' than ten lines, the incomplete-base-signal text replaces the status message.
                    If _ModuleID = String.Empty And Rec_Correct_Lenght_Data = False Then


                        strDataCOM1 = String.Empty
                        Rec_Correct_Lenght_Data = False
                        lblFormStatus.Text = "Requested Serial String was incorrectly sent to the Wireless Gauge. Please re-send with a button push."
                        serialCOMDiscover.DiscardInBuffer()
                        If tempArray.Length < 10 And Rec_Correct_Lenght_Data = False Then
                            lblFormStatus.Text = "The Wireless Base Signal was not complete. Please restart the program."
                        End If

                    Else
                        If WirelessGaugeGridSCreenShowTab = 0 Then

                        Else
                        End If

                        ' Reached only when a module ID is known or a correct-length reply was
                        ' already seen. An empty split sets Message to 1 and discards pending
                        ' input. An empty module ID only clears the status line. Otherwise the ID
                        ' is parsed for discovery.
                        If tempArray.Length = 0 Then
                            Message = 1
                            lblFormStatus.Text = "The wireless string contained no data. Please re-send with a button push."

                            serialCOMDiscover.DiscardInBuffer()

                        ElseIf _ModuleID = String.Empty Then

                            lblFormStatus.Text = String.Empty

                        Else

                            Dim tHolder As String

                            ' A pending information flag is consumed here together with the
                            ' button-push flag. The next reply is therefore not treated as an
                            ' information block unless the pre-scan sets the flag again.
                            If INFOCommandSent = True Then
                                INFOCommandSent = False
                                Button_Push_Associte_W_Gage = False
                            End If

                            ' tHolder keeps the raw reply text with its separators, because the L0
                            ' branch searches that text directly rather than the split lines.
                            tHolder = strDataCOM1
                            ' With no RF realignment in progress, the module ID and the
                            ' description are read from their lines. Each keeps only the text
                            ' after its last "..".
                            If ReAlignWirelessRF = False Then
                                For Each foo As String In wirelessArray

                                    Select Case True
                                        Case foo.Contains("Module ID")
                                            EVDARIA_Wireless_Label = foo
                                            EVDARIA_Wireless_Label = EVDARIA_Wireless_Label.Substring(EVDARIA_Wireless_Label.LastIndexOf("..") + 2).Trim
                                            lblMobileModelNumber.Text = EVDARIA_Wireless_Label
                                            _ModuleID = EVDARIA_Wireless_Label
                                        Case foo.Contains("Description")
                                            WGageDesciption_Text = foo
                                            WGageDesciption_Text = WGageDesciption_Text.Substring(WGageDesciption_Text.LastIndexOf("..") + 2).Trim

                                    End Select
                                Next foo

                                ' IDs that start with "L0" get GageID cut from the raw text, from
                                ' the first "L0" up to the next space, so raw text "...ID..L0AB12
                                ' OK" gives "L0AB12". Other IDs are kept in GWHIZDevice. Both
                                ' paths set GageID_Discovery and Rec_Correct_Lenght_Data, which
                                ' the next block and later calls read.
                                If EVDARIA_Wireless_Label.StartsWith("L0") Then

                                    GageID = tHolder.Substring(tHolder.IndexOf("L0"), tHolder.Substring(tHolder.IndexOf("L0")).IndexOf(" "))
                                    ' Strips control characters from the ID. CR LF pairs first
                                    ' become tabs, then Ctrl-Z, form feed and any remaining CR
                                    ' characters are deleted.
                                    GageID = GageID.Replace(vbCrLf, vbTab).Replace(vbCtrlZ, "").Replace(Chr(12), "").Replace(Chr(13), "")

                                    GageID_Discovery = True
                                    Rec_Correct_Lenght_Data = True
                                    INFOCommandSent = False
                                Else
                                    GWHIZDevice = EVDARIA_Wireless_Label
                                    GageID_Discovery = True
                                    Rec_Correct_Lenght_Data = True
                                    INFOCommandSent = False
                                End If
                            End If
                        End If

                    End If
                    ' Without realignment, discovery toggles Button_Push_Associte_W_Gage across
                    ' calls. When the flag is False, UpdateWirelessUnit runs, the flag becomes
                    ' True and discovery is cleared. The next discovering call sees True, sets the
                    ' flag back to False and returns. A pushed hot key returns before either step.
                    ' With realignment pending, ReadOutWirelessInformation runs instead.
                    If GageID_Discovery = True Then

                        If ReAlignWirelessRF = False Then
                            Changed_Channel = True
                            If Hot_Key_Pushed = True Then
                                Exit Sub
                            Else


                            End If
                            If Button_Push_Associte_W_Gage = False Then
                                UpdateWirelessUnit()
                                Application.DoEvents()                      ' This is to make sure the update label shows to = "The wireless gauge info was sent to the Wireless Base now, Push Button 1 on the wireless metrology gauge to send to the Wireless Base
                                Thread.Sleep(200)
                                ' Setting the flag only after the update is what sends the next
                                ' discovering call into the reset branch instead of updating
                                ' again.
                                Button_Push_Associte_W_Gage = True
                                GageID_Discovery = False
                                intRowCount = DGWirelessInfo.RowCount - 1
                                rowcnt = 0
                                Do Until rowcnt > intRowCount

                                    rowcnt += 1
                                Loop
                                ' When _OneRowDown is True the call ends here. Otherwise
                                ' processing continues with the PAN ID checks below.
                                If _OneRowDown = True Then
                                    Exit Sub
                                Else
                                End If
                            Else
                                Button_Push_Associte_W_Gage = False
                                Exit Sub

                            End If
                        Else
                            ' During RF realignment the discovered gauge is not updated. The reply
                            ' is passed on to ReadOutWirelessInformation.
                            ReadOutWirelessInformation()
                        End If
                    End If
                    ' A PAN ID equal to the literal "3249" takes the branch that compares the base
                    ' ID fields. The ElseIf chain further down handles RF channel and PAN
                    ' mismatches for every other PAN ID.
                    If MobilePanID = "3249" Then
                        ' With MM_Base_BaseID equal to "BASE" the gauge is treated as not
                        ' associated. Unless realigning, the user sees the association steps, and
                        ' the flags and grid association are set to the unassociated state.
                        If MM_Base_BaseID = "BASE" Then


                            If ReAlignWirelessRF = False Then
                                MyForm.TopMost = True
                                MessageBox.Show("The Wireless Gauge is not associated with the current base station. Please follow the steps below to associate the EVDARIA Wireless Gauge:" & vbCrLf & vbCrLf & _
                                                "1. Make sure The Wireless Gauge is turned on." & vbCrLf & _
                                                "2. Select the Association Gauge(+) button in the upper toolbar." & vbCrLf & _
                                                "3. Wait for a confirmation response from the Gauge." & vbCrLf & _
                                                "4. Press the Wireless Button on the Gauge to send the updated reading to the Grid.", "Association Steps", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                ' These resets make the next reply start outside an information
                                ' block and mark the grid association as "NO" until the user
                                ' associates the gauge again.
                                INFOCommandSent = False
                                _GaugeAssociated = False
                                GridGageAssociation = "NO"
                                lblFormStatus.Text = "The Current Wireless Gauge is not Associated with the Selected Base Unit."
                            Else
                            End If
                        Else
                            ' Here the base RF channel is compared with MM_Base_BaseID. A mismatch
                            ' calls Remove_900Mhz_Radio_Association before showing the steps, and
                            ' a match only updates the status line.
                            If _WirelessBaseRFChannel <> MM_Base_BaseID Then
                                Remove_900Mhz_Radio_Association()

                                MyForm.TopMost = True
                                MessageBox.Show("The Wireless Gauge is not associated with the current base station. Please follow the steps below to associate the EVDARIA Wireless Gauge:" & vbCrLf & vbCrLf & _
                                    "1. Make sure The Wireless Gauge is turned on." & vbCrLf & _
                                    "2. Select the Association Gauge (+) button in the upper toolbar." & vbCrLf & _
                                    "3. Wait for a confirmation response from the Gauge." & vbCrLf & _
                                    "4. Press the Wireless Button on the Gauge to send the updated reading to the Grid.", "Association Steps", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                INFOCommandSent = False
                                _GaugeAssociated = False
                                GridGageAssociation = "NO"
                                lblFormStatus.Text = "The Current Wireless Gauge is not Associated with the Selected Base Unit."
                            Else
                                lblFormStatus.Text = " The Current Wireless Gauge is Associated with the Selected Base Unit."
                            End If
                            ' A six-character module ID that does not start with "L0" is written
                            ' into the row at intcurrentrow. The first loop repeats the Module ID
                            ' scan once per grid row. It clears tempArray and leaves the method
                            ' when column 0 of the scanned row equals the ID.
                            If EVDARIA_Wireless_Label.StartsWith("L0") = False And EVDARIA_Wireless_Label.Length = 6 Then
                                intRowCount = DGWirelessInfo.RowCount - 1
                                rowcnt = 0
                                Do Until rowcnt > intRowCount
                                    For Each foo As String In wirelessArray
                                        Select Case True
                                            Case foo.Contains("Module ID")
                                                EVDARIA_Wireless_Label = foo
                                                EVDARIA_Wireless_Label = EVDARIA_Wireless_Label.Substring(EVDARIA_Wireless_Label.LastIndexOf("..") + 2).Trim
                                                lblMobileModelNumber.Text = EVDARIA_Wireless_Label
                                                _ModuleID = EVDARIA_Wireless_Label
                                                EVDARIA_Wireless_Label = foo
                                                colnmbr = 1
                                                EVDARIA_Wireless_Label = EVDARIA_Wireless_Label.Substring(EVDARIA_Wireless_Label.LastIndexOf("..") + 2).Trim
                                                DGWirelessInfo.Item(colnmbr, intcurrentrow).Value = EVDARIA_Wireless_Label
                                                If DGWirelessInfo.Item(0, rowcnt).Value = EVDARIA_Wireless_Label Then
                                                    Array.Clear(tempArray, 0, tempArray.Length)
                                                    Exit Sub
                                                End If
                                        End Select
                                    Next foo
                                    rowcnt += 1
                                Loop
                                rowcnt = 0
                                intRowCount = DGWirelessInfo.RowCount - 1
                                rowcnt = 0

                                ' Picks the target row. For each row with a non-empty column 2
                                ' whose column 0 differs from the ID, intcurrentrow becomes that
                                ' row index plus one and _GaugeUpdated is cleared, so
                                ' intcurrentrow ends one past the last such row. For example, rows
                                ' 0 and 1 holding other gauges give intcurrentrow 2.
                                Do Until rowcnt > intRowCount
                                    If DGWirelessInfo.Item(2, rowcnt).Value = "" Then
                                    ElseIf DGWirelessInfo.Item(0, rowcnt).Value <> EVDARIA_Wireless_Label Then
                                        intcurrentrow = rowcnt + 1
                                        _GaugeUpdated = False
                                    Else
                                    End If
                                    rowcnt += 1
                                Loop
                                ' Fills the row from the reply: the module ID goes to column 1, a
                                ' model name chosen from the description goes to column 0 and the
                                ' serial number goes to column 2. A description without any of the
                                ' three recognised markers writes whatever model value is current,
                                ' which a preceding "Module label" line in the reply sets.
                                For Each foo As String In wirelessArray

                                    Select Case True
                                        Case foo.Contains("Module ID")
                                            EVDARIA_Wireless_Label = foo
                                            EVDARIA_Wireless_Label = EVDARIA_Wireless_Label.Substring(EVDARIA_Wireless_Label.LastIndexOf("..") + 2).Trim
                                            lblMobileModelNumber.Text = EVDARIA_Wireless_Label
                                            _ModuleID = EVDARIA_Wireless_Label
                                            EVDARIA_Wireless_Label = foo
                                            colnmbr = 1
                                            EVDARIA_Wireless_Label = EVDARIA_Wireless_Label.Substring(EVDARIA_Wireless_Label.LastIndexOf("..") + 2).Trim
                                            DGWirelessInfo.Item(colnmbr, intcurrentrow).Value = EVDARIA_Wireless_Label
                                        Case foo.Contains("Module label")
                                            EVDARIA_Wireless_Indicator_Model = foo
                                            EVDARIA_Wireless_Indicator_Model = EVDARIA_Wireless_Indicator_Model.Substring(EVDARIA_Wireless_Indicator_Model.LastIndexOf("..") + 2).Trim
                                        Case foo.Contains("Description")

                                            ' The description markers are tested in order, so a
                                            ' description containing two markers takes the name of
                                            ' the first one. The text after ".." is kept in a
                                            ' separate field, apart from the fixed name written to
                                            ' the grid.
                                            If foo.Contains("G-WHIZ") Then
                                                EVDARIA_Wireless_Indicator_Model = "G-WHIZ"
                                                GWHIZDevice = foo
                                                GWHIZDevice = GWHIZDevice.Substring(GWHIZDevice.LastIndexOf("..") + 2).Trim
                                                colnmbr = 0
                                                DGWirelessInfo.Item(colnmbr, intcurrentrow).Value = EVDARIA_Wireless_Indicator_Model
                                            ElseIf foo.Contains("DIGITAL INDICATOR") Then
                                                EVDARIA_Wireless_Indicator_Model = "Digital Indicator"
                                                GWHIZDevice = foo
                                                GWHIZDevice = GWHIZDevice.Substring(GWHIZDevice.LastIndexOf("..") + 2).Trim
                                                colnmbr = 0
                                                DGWirelessInfo.Item(colnmbr, intcurrentrow).Value = EVDARIA_Wireless_Indicator_Model
                                            ElseIf foo.Contains("G-200") Then
                                                EVDARIA_Wireless_Indicator_Model = "G-200"
                                                GWHIZDevice = foo
                                                GWHIZDevice = GWHIZDevice.Substring(GWHIZDevice.LastIndexOf("..") + 2).Trim
                                                colnmbr = 0
                                                DGWirelessInfo.Item(colnmbr, intcurrentrow).Value = EVDARIA_Wireless_Indicator_Model

                                            Else
                                                colnmbr = 0
                                                DGWirelessInfo.Item(colnmbr, intcurrentrow).Value = EVDARIA_Wireless_Indicator_Model

                                            End If
                                        Case foo.Contains("Serial number")
                                            EVDARIA_Wireless_Indicator_Serial_Number = foo
                                            EVDARIA_Wireless_Indicator_Serial_Number = EVDARIA_Wireless_Indicator_Serial_Number.Substring(EVDARIA_Wireless_Indicator_Serial_Number.LastIndexOf("..") + 2).Trim
                                            colnmbr = 2
                                            DGWirelessInfo.Item(colnmbr, intcurrentrow).Value = EVDARIA_Wireless_Indicator_Serial_Number

                                    End Select
                                Next foo
                                ' Columns 3 to 10 receive fixed default texts. The trailing notes
                                ' name each column.
                                colnmbr = 3
                                DGWirelessInfo.Item(colnmbr, intcurrentrow).Value = "Yes"         'Trigger
                                colnmbr = 4
                                DGWirelessInfo.Item(colnmbr, intcurrentrow).Value = "N/A"         'Peak
                                colnmbr = 5
                                DGWirelessInfo.Item(colnmbr, intcurrentrow).Value = "N/A"         'HOLD

                                colnmbr = 6
                                DGWirelessInfo.Item(colnmbr, intcurrentrow).Value = "N/A"         'Upper Limit
                                colnmbr = 7
                                DGWirelessInfo.Item(colnmbr, intcurrentrow).Value = "N/A"         'LOWER Limit

                                colnmbr = 8
                                DGWirelessInfo.Item(colnmbr, intcurrentrow).Value = "N/A"         'TARE
                                colnmbr = 9
                                DGWirelessInfo.Item(colnmbr, intcurrentrow).Value = "N/A"         'TARE P/F
                                colnmbr = 10
                                DGWirelessInfo.Item(colnmbr, intcurrentrow).Value = "N/A"         'UNITS               **FOR TP only**
                                ' From here the row counts as associated: the status line ends on
                                ' the connected text, the association fields are set to "YES" and
                                ' True, and GageID_Discovery is raised again for the next call.
                                _GWHIZMessageSent = False
                                lblFormStatus.Text = " The Current Wireless Gauge is Associated with the Selected Base Unit."
                                lblFormStatus.Text = "The Wireless Gage is Currently Connected."
                                GridGageAssociation = "YES"
                                _GaugeAssociated = True
                                GageID_Discovery = True
                                ' After a half-second pause, bases whose model text contains "MC"
                                ' are sent Send_UpdateDetection_channel. Other bases get no
                                ' command.
                                Thread.Sleep(500)
                                If Wireless_BaseModel.Contains("MC") Then
                                    serialCOMDiscover.Write(Send_UpdateDetection_channel)


                                End If

                            Else
                                ' Otherwise the gauge is asked for its information block directly.
                                ' The arrays and buffer are cleared, both port buffers are
                                ' discarded with 300 ms pauses between steps, and the request is
                                ' built from MM_ModelNumber, so "X1" gives "<@:LX106<INFO>".
                                Array.Clear(wirelessArray, 0, tempArray.Length)
                                Array.Clear(tempArray, 0, tempArray.Length)
                                strDataCOM1 = String.Empty

                                Thread.Sleep(300)
                                serialCOMDiscover.DiscardInBuffer()

                                Thread.Sleep(300)
                                serialCOMDiscover.DiscardOutBuffer()
                                Thread.Sleep(300)

                                btnWirelessGaugeInfo.Visible = True
                                serialCOMDiscover.Write("<@:L" + MM_ModelNumber + "06" + "<INFO" + ">")

                                ' The reply is collected by waiting one second and taking whatever
                                ' ReadExisting returns. Only text that arrived within that second
                                ' is split and parsed.
                                Thread.Sleep(1000)
                                strDataCOM1 = serialCOMDiscover.ReadExisting


                                Array.Clear(wirelessArray, 0, tempArray.Length)
                                Array.Clear(tempArray, 0, tempArray.Length)

                                tempArray = strDataCOM1.Split(New Char() {Chr(13)}, StringSplitOptions.RemoveEmptyEntries)
                                wirelessArray = strDataCOM1.Split(New Char() {Chr(13)}, StringSplitOptions.RemoveEmptyEntries)

                                ' No reply text ends the call with the missing-ID message and the
                                ' information flag cleared.
                                If strDataCOM1 = String.Empty Then
                                    lblFormStatus.Text = "The Gauge ID is missing. Please re-send with a button push."

                                    strDataCOM1 = String.Empty
                                    INFOCommandSent = False
                                    Exit Sub
                                Else

                                    ' With at least four lines, a tempArray(3) containing 200,
                                    ' 241, TP or SG marks this as an information reply. AndAlso
                                    ' keeps tempArray(3) from being read on shorter replies.
                                    If tempArray.Length > 3 AndAlso (tempArray(3).Contains("200") Or tempArray(3).Contains("241") Or tempArray(3).Contains("TP") Or tempArray(3).Contains("SG")) Then
                                        INFOCommandSent = True
                                        lblFormStatus.Text = " The Current Wireless Gauge is Associated with the Selected Base Unit."
                                        lblFormStatus.Text = "The Wireless Gage is Currently Connected."

                                    End If

                                    ' A reply made only of carriage returns splits into zero lines
                                    ' and ends here. Fewer than ten lines is handed to
                                    ' ReadOutWirelessInformation instead of being parsed.
                                    If tempArray.Length = 0 Then
                                        INFOCommandSent = False

                                        Exit Sub
                                    ElseIf tempArray.Length < 10 Then
                                        lblFormStatus.Text = String.Empty
                                        INFOCommandSent = False

                                        ReadOutWirelessInformation()
                                        Exit Sub
                                    Else
                                        ' The parsing below reads tempArray positions 3 to 12,
                                        ' plus 13 to 17 for descriptions containing TP or 241. By
                                        ' the trailing notes, 3 is the description, 4 the
                                        ' revision, 5 the serial, 6 the configuration character, 8
                                        ' and 9 the tare values, and 10 to 12 the RPH, hold and
                                        ' unit values. Without a marker in tempArray(3), the reply
                                        ' is dropped and both port buffers are discarded.
                                        If INFOCommandSent = True Then
                                            If tempArray(3).Contains("200") Or tempArray(3).Contains("241") Or tempArray(3).Contains("TP") Or tempArray(3).Contains("SG") Then
                                            Else
                                                Array.Clear(wirelessArray, 0, tempArray.Length)
                                                Array.Clear(tempArray, 0, tempArray.Length)
                                                strDataCOM1 = String.Empty

                                                Thread.Sleep(300)
                                                serialCOMDiscover.DiscardInBuffer()

                                                Thread.Sleep(300)
                                                serialCOMDiscover.DiscardOutBuffer()
                                                lblFormStatus.Text = "Requested Serial String was incorrectly sent to the Wireless Gauge. Please re-send with a button push."
                                                strDataCOM1 = String.Empty
                                                INFOCommandSent = False
                                                Exit Sub
                                            End If
                                            ' The configuration character becomes a hex literal
                                            ' text. A character with code 65 becomes "&H41", which
                                            ' the conversion to Byte below reads back as 65.
                                            tempArray(6) = "&H" + Hex(Asc(tempArray(6)))

                                            'Config BitArray
                                            intarrayindex = 0
                                            Button_Push_Associte_W_Gage = False
                                            b1 = tempArray(6)
                                            ' Bit loop: bit1 doubles from 1 through 128, and each
                                            ' pass stores 1 or 0 for that bit in
                                            ' ConfigurationByteArray, starting at index 0.
                                            ' Doubling 128 overflows the Byte. On Error Resume
                                            ' Next turns that into a nonzero Err.Number, which
                                            ' ends the loop after eight entries. For b1 = 65,
                                            ' binary 01000001, indexes 0 and 6 get 1 and the
                                            ' others 0. The handler stays active for the rest of
                                            ' the method, so later failing statements are skipped
                                            ' rather than thrown.
                                            bit1 = &H1

                                            On Error Resume Next 'needed to eliminate exception when testing the next bit
                                            num = ""
                                            While Err.Number = 0
                                                num = String.Empty
                                                If (b1 And bit1) Then
                                                    num = "1" + num
                                                    value = CInt(num)

                                                    ConfigurationByteArray(intarrayindex) = value
                                                Else
                                                    num = "0" + num
                                                    value = CInt(num)
                                                    ConfigurationByteArray(intarrayindex) = value
                                                End If
                                                bit1 += bit1
                                                intarrayindex = intarrayindex + 1
                                            End While

                                            If (b1 And &H8000) Then

                                                num = "1" + num

                                            Else
                                                num = "0" + num

                                            End If
                                            If _GaugeUpdated = True Then        'Check to see if the wirelss gauge is replaced with a new one, then grid needs to be udapted to have unique labels
                                                intcurrentrow = intcurrentrow - 1
                                            End If
                                            ' Cells are written left to right from column 0 on
                                            ' this path: 0 description, 1 serial, 2 revision, 3
                                            ' association "YES", 4 tare, 5 tare P/F, 6 RPH, 7
                                            ' hold, 8 unit value, 9 MM or Inches, 10 sign. For
                                            ' descriptions containing TP or 241, the value cells
                                            ' hold two values joined with " / ".
                                            GridGageAssociation = "YES"
                                            DGWirelessInfo.Item(colnmbr, intcurrentrow).Value = tempArray(3)      'Model Description
                                            colnmbr = colnmbr + 1
                                            DGWirelessInfo.Item(colnmbr, intcurrentrow).Value = tempArray(5)                   'Serial number. 

                                            colnmbr = colnmbr + 1
                                            If tempArray(4).Contains("L") = False Then
                                                DGWirelessInfo.Item(colnmbr, intcurrentrow).Value = tempArray(4)      'EVDARIA Rev
                                                colnmbr = colnmbr + 1
                                            Else
                                                DGWirelessInfo.Item(colnmbr, intcurrentrow).Value = tempArray(4)      'EVDARIA Rev

                                                colnmbr = colnmbr + 1
                                            End If

                                            DGWirelessInfo.Item(colnmbr, intcurrentrow).Value = GridGageAssociation       'Wireless Gauge Association
                                            colnmbr = colnmbr + 1

                                            If tempArray(3).Contains("TP") Or tempArray(3).Contains("241") Then 'THIS SEGMENT IS ONLY FOR THE TPS 300 MODEL unit = MM, settings are enabled 

                                                tempArray(9) = (Convert.ToDouble((tempArray(9))) / 100).ToString      'Tare value 1
                                                tempArray(14) = (Convert.ToDouble((tempArray(14))) / 100).ToString    'Tare value 2

                                                DGWirelessInfo.Item(colnmbr, intcurrentrow).Value = GridGageAssociation       'Wireless Gauge Association 1
                                                DGWirelessInfo.Item(colnmbr, intcurrentrow).Value = tempArray(9) & " / " & tempArray(14)      ' Tare Value 1 & 2
                                                colnmbr = colnmbr + 1
                                            Else
                                                tempArray(9) = (Convert.ToDouble((tempArray(9))) / 100).ToString

                                                DGWirelessInfo.Item(colnmbr, intcurrentrow).Value = tempArray(9)               'Tare value 1

                                                colnmbr = colnmbr + 1
                                            End If
                                            If tempArray(3).Contains("TP") Or tempArray(3).Contains("241") Then 'THIS SEGMENT IS ONLY FOR THE TPS 300 MODEL unit = MM, settings are enabled 

                                                tempArray(8) = (Convert.ToDouble((tempArray(8))) / 100).ToString      'Tare value P/F 

                                                tempArray(13) = (Convert.ToDouble((tempArray(13))) / 100).ToString 'Tare value P/F 2
                                                DGWirelessInfo.Item(colnmbr, intcurrentrow).Value = tempArray(8) & " / " & tempArray(13)              'Tare value P/F 1 & 2.

                                                colnmbr = colnmbr + 1
                                            Else
                                                tempArray(8) = (Convert.ToDouble((tempArray(8))) / 100).ToString

                                                DGWirelessInfo.Item(colnmbr, intcurrentrow).Value = tempArray(8)                  'Tare value P/F 1.

                                                colnmbr = colnmbr + 1
                                            End If

                                            If tempArray(3).Contains("TP") Or tempArray(3).Contains("241") Then 'THIS SEGMENT IS ONLY FOR THE TPS 300 MODEL unit = MM, settings are enabled 
                                                ' RPH, hold and unit values are copied as received,
                                                ' without scaling. Only the TP and 241 descriptions
                                                ' add the second value of each pair.
                                                DGWirelessInfo.Item(colnmbr, intcurrentrow).Value = tempArray(10) & " / " & tempArray(15)          'RPH Values
                                                colnmbr = colnmbr + 1
                                            Else
                                                DGWirelessInfo.Item(colnmbr, intcurrentrow).Value = tempArray(10)
                                                colnmbr = colnmbr + 1
                                            End If

                                            If tempArray(3).Contains("TP") Or tempArray(3).Contains("241") Then 'THIS SEGMENT IS ONLY FOR THE TPS 300 MODEL unit = MM, settings are enabled 
                                                DGWirelessInfo.Item(colnmbr, intcurrentrow).Value = tempArray(11) & " / " & tempArray(16)              'Hold values if applicable 
                                                colnmbr = colnmbr + 1
                                            Else
                                                DGWirelessInfo.Item(colnmbr, intcurrentrow).Value = tempArray(11)
                                                colnmbr = colnmbr + 1
                                            End If

                                            If tempArray(3).Contains("TP") Or tempArray(3).Contains("241") Then 'THIS SEGMENT IS ONLY FOR THE TPS 300 MODEL unit = MM, settings are enabled 
                                                DGWirelessInfo.Item(colnmbr, intcurrentrow).Value = tempArray(12) & " / " & tempArray(17)      'Unit value
                                                colnmbr = colnmbr + 1
                                            Else
                                                DGWirelessInfo.Item(colnmbr, intcurrentrow).Value = tempArray(12)
                                                colnmbr = colnmbr + 1
                                            End If

                                            ' Bit 0 of the configuration byte selects the unit
                                            ' text (1 gives "MM") and bit 2 selects the sign text
                                            ' (1 gives "(+) Sign").
                                            If ConfigurationByteArray(0) = 1 Then
                                                DGWirelessInfo.Item(colnmbr, intcurrentrow).Value = "MM"
                                            Else
                                                DGWirelessInfo.Item(colnmbr, intcurrentrow).Value = "Inches"
                                            End If
                                            colnmbr = colnmbr + 1

                                            If ConfigurationByteArray(2) = 1 Then
                                                DGWirelessInfo.Item(colnmbr, intcurrentrow).Value = "(+) Sign"
                                            Else
                                                DGWirelessInfo.Item(colnmbr, intcurrentrow).Value = "(-) Sign"
                                            End If

                                            Dim wrhtvalue As Integer

                                            ' The model flags record which model types earlier
                                            ' calls have seen. Each block below runs only for its
                                            ' own description marker and always ends by setting
                                            ' its own flag. wrhtvalue starts at 375 and adds 120,
                                            ' 122 or 98 for each other flag already set. A sum
                                            ' from 690 to 810 is replaced by 250 (200 in the TP
                                            ' block), a sum of 812 or more by 148 or 150, and
                                            ' smaller sums stay as they are. For example, SG after
                                            ' 200 and TP gives 375 + 98 + 98 = 571.
                                            wrhtvalue = 375
                                            ' DualSG is matched with Contains but SG with
                                            ' StartsWith, so a description beginning "DualSG" does
                                            ' not also enter the SG block. The 200 block skips
                                            ' descriptions containing "200BLE".
                                            If tempArray(3).Contains("DualSG") Then
                                                If WSGGauge = True Then
                                                    wrhtvalue = wrhtvalue + 120

                                                End If
                                                If W200Gauge = True Then
                                                    wrhtvalue = wrhtvalue + 98

                                                End If
                                                If W241Probe = True Then
                                                    wrhtvalue = wrhtvalue + 98

                                                End If
                                                If WTPProbe = True Then
                                                    wrhtvalue = wrhtvalue + 98

                                                End If
                                                If wrhtvalue >= 690 And wrhtvalue <= 810 Then
                                                    wrhtvalue = 250
                                                    WDualSGGauge = True
                                                ElseIf wrhtvalue >= 812 Then
                                                    wrhtvalue = 148
                                                    WDualSGGauge = True
                                                Else
                                                    WDualSGGauge = True
                                                End If

                                            End If
                                            If tempArray(3).StartsWith("SG") Then
                                                If WDualSGGauge = True Then
                                                    wrhtvalue = wrhtvalue + 120
                                                End If
                                                If W200Gauge = True Then
                                                    wrhtvalue = wrhtvalue + 98
                                                End If
                                                If W241Probe = True Then
                                                    wrhtvalue = wrhtvalue + 98
                                                End If
                                                If WTPProbe = True Then
                                                    wrhtvalue = wrhtvalue + 98
                                                End If
                                                If wrhtvalue >= 690 And wrhtvalue <= 810 Then
                                                    wrhtvalue = 250
                                                    WSGGauge = True
                                                ElseIf wrhtvalue >= 812 Then
                                                    wrhtvalue = 148
                                                    WSGGauge = True
                                                Else
                                                    WSGGauge = True
                                                End If
                                            End If

                                            If tempArray(3).Contains("200") And tempArray(3).Contains("200BLE") = False Then
                                                If WDualSGGauge = True Then
                                                    wrhtvalue = wrhtvalue + 120

                                                End If
                                                If WSGGauge = True Then
                                                    wrhtvalue = wrhtvalue + 122

                                                End If
                                                If W241Probe = True Then
                                                    wrhtvalue = wrhtvalue + 98

                                                End If
                                                If WTPProbe = True Then
                                                    wrhtvalue = wrhtvalue + 98

                                                End If
                                                If wrhtvalue >= 690 And wrhtvalue <= 810 Then
                                                    wrhtvalue = 250
                                                    W200Gauge = True
                                                ElseIf wrhtvalue >= 812 Then
                                                    wrhtvalue = 150
                                                    W200Gauge = True
                                                Else
                                                    W200Gauge = True
                                                End If

                                            End If

                                            If tempArray(3).Contains("241") Then
                                                If WDualSGGauge = True Then
                                                    wrhtvalue = wrhtvalue + 120

                                                End If
                                                If WSGGauge = True Then
                                                    wrhtvalue = wrhtvalue + 122

                                                End If
                                                If W200Gauge = True Then
                                                    wrhtvalue = wrhtvalue + 98

                                                End If
                                                If WTPProbe = True Then
                                                    wrhtvalue = wrhtvalue + 98

                                                End If
                                                If wrhtvalue >= 690 And wrhtvalue <= 810 Then
                                                    wrhtvalue = 250
                                                    W241Probe = True
                                                ElseIf wrhtvalue >= 812 Then
                                                    wrhtvalue = 150
                                                    W241Probe = True
                                                Else
                                                    W241Probe = True
                                                End If
                                            End If

                                            If tempArray(3).Contains("TP") Then
                                                If WDualSGGauge = True Then
                                                    wrhtvalue = wrhtvalue + 120
                                                End If
                                                If WSGGauge = True Then
                                                    wrhtvalue = wrhtvalue + 122
                                                End If
                                                If W200Gauge = True Then
                                                    wrhtvalue = wrhtvalue + 98
                                                End If
                                                If W241Probe = True Then
                                                    wrhtvalue = wrhtvalue + 98
                                                End If
                                                If wrhtvalue >= 690 And wrhtvalue <= 810 Then
                                                    wrhtvalue = 200
                                                    WTPProbe = True
                                                ElseIf wrhtvalue >= 812 Then
                                                    wrhtvalue = 150
                                                    WTPProbe = True
                                                Else
                                                    WTPProbe = True
                                                End If
                                            End If


                                            ' Parsing is finished: association is recorded,
                                            ' realignment, channel-change and default-channel
                                            ' modes are cleared, and WirelessOKMessage returns to
                                            ' 0.
                                            colnmbr = colnmbr + 1
                                            _GaugeAssociated = True
                                            ReAlignWirelessRF = False
                                            Changed_Channel = False
                                            Default_Channel_Mode = False
                                            WirelessOKMessage = 0
                                            INFOCommandSent = False

                                            ' The reply is fully consumed: the arrays and buffer
                                            ' are cleared, and both port buffers are discarded
                                            ' with 300 ms pauses around each step.
                                            Array.Clear(wirelessArray, 0, tempArray.Length)
                                            Array.Clear(tempArray, 0, tempArray.Length)
                                            strDataCOM1 = String.Empty
                                            Thread.Sleep(300)
                                            serialCOMDiscover.DiscardInBuffer()

                                            Thread.Sleep(300)
                                            serialCOMDiscover.DiscardOutBuffer()
                                            Button_Push_Associte_W_Gage = False
                                            Thread.Sleep(300)

                                            ' When _Updated_Gauge is set, the gauge named by
                                            ' GageID is sent the EXIT request, so "L0AB12" gives
                                            ' "<@:LL0AB1206<EXIT>". WriteLine appends the port's
                                            ' NewLine text. Both branches jump to the same label,
                                            ' so the call continues after it either way.
                                            If _Updated_Gauge = True Then
                                                serialCOMDiscover.WriteLine("<@:L" & GageID & "06" & "<EXIT>")
                                                _Updated_Gauge = False
                                                GoTo SkipallFine
                                            Else
                                                GoTo SkipallFine

                                            End If
SkipallFine:


                                        Else
                                            ' A reply of ten or more lines without a model marker
                                            ' in tempArray(3) is discarded with the
                                            ' incorrect-request message.
                                            Array.Clear(wirelessArray, 0, tempArray.Length)
                                            Array.Clear(tempArray, 0, tempArray.Length)
                                            strDataCOM1 = String.Empty

                                            Thread.Sleep(300)
                                            serialCOMDiscover.DiscardInBuffer()

                                            Thread.Sleep(300)
                                            serialCOMDiscover.DiscardOutBuffer()
                                            lblFormStatus.Text = "Requested Serial String was incorrectly sent to the Wireless Gauge. Please re-send with a button push."
                                            strDataCOM1 = String.Empty
                                            INFOCommandSent = False
                                        End If
                                    End If


                                End If
                            End If

                        End If

                    ElseIf _WirelessBaseRFChannel <> MobileRFChannel And MobileRFChannel <> String.Empty Then  'This is for the 900Mhz radio codes
                        ' For other PAN IDs, a non-empty gauge RF channel that differs from the
                        ' base channel asks the user to match channels. Yes calls
                        ' btnAddWireless_Click directly with Nothing for sender and event
                        ' arguments, then sets Channel_Switching. No exits the whole application.
                        Channel_Switching = False

                        strMessage = "The Wireless Gauge RF Channel does not match the Base Channel. Do you wish to match the RF Channels?"

                        result = MessageBox.Show(Me, strMessage, "Wireless Base\Wireless Gauge Channel Mismatch", MessageBoxButtons.YesNo, MessageBoxIcon.Information)

                        If result = DialogResult.Yes Then
                            _GaugeAssociated = False

                            btnAddWireless_Click(Nothing, Nothing)
                            Channel_Switching = True
                        ElseIf result = DialogResult.No Then
                            Application.Exit()
                        End If
                    ElseIf MobileRFChannel = String.Empty Then
                        ' An empty gauge RF channel resets discovery, clears the information flag
                        ' and points intcurrentrow back at row 0.
                        lblFormStatus.Text = "Received wireless signal did not match requested wireless signal. Please retry sending Wireless Gauge Parameters."
                        INFOCommandSent = False
                        intcurrentrow = 0
                        lblFormStatus.Text = ""
                        GageID_Discovery = False
                    Else
                        ' Mismatched PAN IDs: an empty gauge PAN ID steps intcurrentrow back one
                        ' row, never below 0, and ends the call without the array cleanup at the
                        ' end. Otherwise, unless realigning, the association steps are shown and
                        ' the association fields are set to the unassociated state.
                        If MobilePanID <> _WirelessBasePANID Then
                            If MobilePanID = String.Empty Then
                                If intcurrentrow > 0 Then
                                    intcurrentrow = intcurrentrow - 1
                                End If
                                strDataCOM1 = String.Empty
                                INFOCommandSent = False
                                Exit Sub
                            End If

                            If ReAlignWirelessRF = False Then


                                ' The form is minimized before the dialog and is restored once
                                ' the dialog is closed with OK.
                                Me.WindowState = FormWindowState.Minimized

                                Dim dr As DialogResult = MessageBox.Show("The Wireless Gauge is not associated with the current base station. Please follow the steps below to associate the EVDARIA Wireless Gauge:" & vbCrLf & vbCrLf & _
                                    "1. Make sure The Wireless Gauge is turned on." & vbCrLf & _
                                    "2. Select the Association Gauge (+) button in the upper toolbar." & vbCrLf & _
                                    "3. Wait for a confirmation response from the Gauge." & vbCrLf & _
                                    "4. Press the Wireless Button on the Gauge to send the updated reading to the Grid.", "Association Steps", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                INFOCommandSent = False
                                GageID_Discovery = False
                                _GaugeAssociated = False
                                btnAddWireless.Enabled = True
                                ' An OK result shows the form again and restores it from the
                                ' minimized state set before the message box.
                                If dr = DialogResult.OK Then
                                    Me.Show()
                                    Me.WindowState = FormWindowState.Normal
                                ElseIf result = DialogResult.No Then

                                End If
                                GridGageAssociation = "NO"
                                lblFormStatus.Text = "The Current Wireless Gauge is not Associated with the Selected Base Unit"

                            Else

                            End If
                        ElseIf _WirelessBaseRFChannel <> MobileRFChannel And MobileRFChannel <> String.Empty And _WirelessBaseDescription.StartsWith("MobileCollect USB Base") = True Then
                            If ReAlignWirelessRF = False Then
                                Me.WindowState = FormWindowState.Minimized

                                Dim dr As DialogResult = MessageBox.Show("The Wireless Gauge is not associated with the current base station. Please follow the steps below to associate the EVDARIA Wireless Gauge:" & vbCrLf & vbCrLf & _
                                    "1. Make sure The Wireless Gauge is turned on." & vbCrLf & _
                                    "2. Select the Association Gauge (+) button in the upper toolbar." & vbCrLf & _
                                    "3. Wait for a confirmation response from the Gauge." & vbCrLf & _
                                    "4. Press the Wireless Button on the Gauge to send the updated reading to the Grid.", "Association Steps", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                INFOCommandSent = False
                                _GaugeAssociated = False
                                Wireless_Gage_Associated = False
                                If dr = DialogResult.OK Then
                                    Me.Show()
                                    Me.WindowState = FormWindowState.Normal

                                ElseIf result = DialogResult.No Then

                                End If
                                GridGageAssociation = "NO"
                                btnAddWireless.Enabled = True
                                lblFormStatus.Text = "The Current Wireless Gauge is not Associated with the Selected Base Unit"

                            Else

                            End If                      ' ReAlignWirelessRF = False Then
                        ElseIf EVDARIA_Wireless_Label.StartsWith("L0") = False And EVDARIA_Wireless_Label.Length = 6 Then
                            ' Same row build as the "3249" branch, for a six-character ID without
                            ' "L0", in a new row. This duplicate test compares column 1 of that row
                            ' with column 1 of each other row, not with column 0; a duplicate
                            ' removes the new row again.
                            intcurrentrow = DGWirelessInfo.Rows.Add()
                            ' intRowCount is taken after Rows.Add, so it includes the new row. The
                            ' rowcnt <> intcurrentrow test keeps the new row from matching itself.
                            intRowCount = DGWirelessInfo.RowCount - 1
                            rowcnt = 0
                            Do Until rowcnt > intRowCount
                                For Each foo As String In wirelessArray
                                    Select Case True
                                        Case foo.Contains("Module ID")
                                            EVDARIA_Wireless_Label = foo
                                            EVDARIA_Wireless_Label = EVDARIA_Wireless_Label.Substring(EVDARIA_Wireless_Label.LastIndexOf("..") + 2).Trim
                                            lblMobileModelNumber.Text = EVDARIA_Wireless_Label
                                            _ModuleID = EVDARIA_Wireless_Label
                                            EVDARIA_Wireless_Label = foo
                                            colnmbr = 1
                                            EVDARIA_Wireless_Label = EVDARIA_Wireless_Label.Substring(EVDARIA_Wireless_Label.LastIndexOf("..") + 2).Trim
                                            DGWirelessInfo.Item(colnmbr, intcurrentrow).Value = EVDARIA_Wireless_Label
                                            If rowcnt <> intcurrentrow AndAlso DGWirelessInfo.Item(colnmbr, intcurrentrow).Value = DGWirelessInfo.Item(colnmbr, rowcnt).Value Then
                                                DGWirelessInfo.Rows.RemoveAt(intcurrentrow)
                                                Array.Clear(tempArray, 0, tempArray.Length)
                                                Exit Sub
                                            End If
                                    End Select
                                Next foo
                                rowcnt += 1
                            Loop
                            rowcnt = 0
                            intRowCount = DGWirelessInfo.RowCount - 1
                            rowcnt = 0

                            ' Same target-row rule as in the "3249" branch. When a row qualifies,
                            ' intcurrentrow ends one past the last row with a non-empty column 2
                            ' whose column 0 differs from the ID, replacing the index that
                            ' Rows.Add returned.
                            Do Until rowcnt > intRowCount
                                If DGWirelessInfo.Item(2, rowcnt).Value = "" Then
                                ElseIf DGWirelessInfo.Item(0, rowcnt).Value <> EVDARIA_Wireless_Label Then
                                    intcurrentrow = rowcnt + 1
                                    _GaugeUpdated = False
                                Else

                                End If
                                rowcnt += 1
                            Loop

                            ' Fills columns 0 to 2 from the reply with the same marker and ".."
                            ' rules as the "3249" branch.
                            For Each foo As String In wirelessArray

                                Select Case True
                                    Case foo.Contains("Module ID")
                                        EVDARIA_Wireless_Label = foo
                                        EVDARIA_Wireless_Label = EVDARIA_Wireless_Label.Substring(EVDARIA_Wireless_Label.LastIndexOf("..") + 2).Trim
                                        lblMobileModelNumber.Text = EVDARIA_Wireless_Label
                                        _ModuleID = EVDARIA_Wireless_Label
                                        EVDARIA_Wireless_Label = foo
                                        colnmbr = 1
                                        EVDARIA_Wireless_Label = EVDARIA_Wireless_Label.Substring(EVDARIA_Wireless_Label.LastIndexOf("..") + 2).Trim
                                        DGWirelessInfo.Item(colnmbr, intcurrentrow).Value = EVDARIA_Wireless_Label
                                    Case foo.Contains("Module label")
                                        EVDARIA_Wireless_Indicator_Model = foo
                                        EVDARIA_Wireless_Indicator_Model = EVDARIA_Wireless_Indicator_Model.Substring(EVDARIA_Wireless_Indicator_Model.LastIndexOf("..") + 2).Trim
                                    Case foo.Contains("Description")

                                        If foo.Contains("G-WHIZ") Then
                                            EVDARIA_Wireless_Indicator_Model = "G-WHIZ"
                                            GWHIZDevice = foo
                                            GWHIZDevice = GWHIZDevice.Substring(GWHIZDevice.LastIndexOf("..") + 2).Trim
                                            colnmbr = 0
                                            DGWirelessInfo.Item(colnmbr, intcurrentrow).Value = EVDARIA_Wireless_Indicator_Model
                                        ElseIf foo.Contains("DIGITAL INDICATOR") Then
                                            EVDARIA_Wireless_Indicator_Model = "Digital Indicator"
                                            GWHIZDevice = foo
                                            GWHIZDevice = GWHIZDevice.Substring(GWHIZDevice.LastIndexOf("..") + 2).Trim
                                            colnmbr = 0
                                            DGWirelessInfo.Item(colnmbr, intcurrentrow).Value = EVDARIA_Wireless_Indicator_Model
                                        ElseIf foo.Contains("G-200") Then
                                            EVDARIA_Wireless_Indicator_Model = "G-200"
                                            GWHIZDevice = foo
                                            GWHIZDevice = GWHIZDevice.Substring(GWHIZDevice.LastIndexOf("..") + 2).Trim
                                            colnmbr = 0
                                            DGWirelessInfo.Item(colnmbr, intcurrentrow).Value = EVDARIA_Wireless_Indicator_Model

                                        Else
                                            colnmbr = 0
                                            DGWirelessInfo.Item(colnmbr, intcurrentrow).Value = EVDARIA_Wireless_Indicator_Model

                                        End If
                                    Case foo.Contains("Serial number")
                                        EVDARIA_Wireless_Indicator_Serial_Number = foo
                                        EVDARIA_Wireless_Indicator_Serial_Number = EVDARIA_Wireless_Indicator_Serial_Number.Substring(EVDARIA_Wireless_Indicator_Serial_Number.LastIndexOf("..") + 2).Trim
                                        colnmbr = 2
                                        DGWirelessInfo.Item(colnmbr, intcurrentrow).Value = EVDARIA_Wireless_Indicator_Serial_Number

                                End Select
                            Next foo
                            colnmbr = 3
                            DGWirelessInfo.Item(colnmbr, intcurrentrow).Value = "Yes"         'Trigger
                            colnmbr = 4
                            DGWirelessInfo.Item(colnmbr, intcurrentrow).Value = "N/A"         'Peak
                            colnmbr = 5
                            DGWirelessInfo.Item(colnmbr, intcurrentrow).Value = "N/A"         'HOLD
                            colnmbr = 6
                            DGWirelessInfo.Item(colnmbr, intcurrentrow).Value = "N/A"         'Upper Limit
                            colnmbr = 7
                            DGWirelessInfo.Item(colnmbr, intcurrentrow).Value = "N/A"         'LOWER Limit

                            colnmbr = 8
                            DGWirelessInfo.Item(colnmbr, intcurrentrow).Value = "N/A"         'TARE
                            colnmbr = 9
                            DGWirelessInfo.Item(colnmbr, intcurrentrow).Value = "N/A"         'TARE P/F
                            colnmbr = 10
                            DGWirelessInfo.Item(colnmbr, intcurrentrow).Value = "N/A"         'UNITS               **FOR TP only**
                            ' Same fixed defaults, status text, association fields and discovery
                            ' flag as the "3249" branch. The status line ends on the association
                            ' text set last.
                            _GWHIZMessageSent = False
                            lblFormStatus.Text = " The Current Wireless Gauge is Associated with the Selected Base Unit."
                            lblFormStatus.Text = "The Wireless Gage is Currently Connected."

                            lblFormStatus.Text = " The Current Wireless Gauge is Associated with the Selected Base Unit"
                            GridGageAssociation = "YES"
                            _GaugeAssociated = True
                            GageID_Discovery = True
                            Thread.Sleep(500)
                            ' After a 500 ms pause, bases with "MC" in their model text get the
                            ' update detection command.
                            If Wireless_BaseModel.Contains("MC") Then
                                serialCOMDiscover.Write(Send_UpdateDetection_channel)


                            End If

                        Else        ' else of Duplicate Module
                            ' Any other module ID is queried directly. After the state is cleared,
                            ' the fixed "<#C21" command is written and both port buffers are
                            ' discarded. After another second, the INFO request is addressed with
                            ' the current label, so "AB1234" gives "<@:LAB123406<INFO>". The reply
                            ' is whatever arrives within the next two seconds.
                            Array.Clear(wirelessArray, 0, tempArray.Length)
                            Array.Clear(tempArray, 0, tempArray.Length)
                            strDataCOM1 = String.Empty
                            serialCOMDiscover.Write("<#C21")
                            Thread.Sleep(300)
                            serialCOMDiscover.DiscardInBuffer()

                            Thread.Sleep(300)
                            serialCOMDiscover.DiscardOutBuffer()

                            Thread.Sleep(1000)

                            serialCOMDiscover.Write("<@:L" + EVDARIA_Wireless_Label + "06" + "<INFO" + ">")

                            Thread.Sleep(2000)

                            strDataCOM1 = serialCOMDiscover.ReadExisting

                            Dim lblLength As Integer = lblMobileModuleID.Text.Length
                            tempArray = strDataCOM1.Split(New Char() {Chr(13)}, StringSplitOptions.RemoveEmptyEntries)
                            wirelessArray = strDataCOM1.Split(New Char() {Chr(13)}, StringSplitOptions.RemoveEmptyEntries)
                            ' No reply text steps intcurrentrow back one row, never below 0, and
                            ' ends the call.
                            If strDataCOM1 = String.Empty Then
                                lblFormStatus.Text = "The Gauge ID is missing. Please re-send with a button push."

                                If intcurrentrow > 0 Then
                                    intcurrentrow = intcurrentrow - 1
                                End If
                                strDataCOM1 = String.Empty
                                INFOCommandSent = False
                                Exit Sub
                            Else

                                ' This check also accepts "00001" in tempArray(3), in addition to
                                ' the four model markers.
                                If tempArray.Length > 3 AndAlso (tempArray(3).Contains("200") Or tempArray(3).Contains("241") Or tempArray(3).Contains("TP") Or tempArray(3).Contains("SG") Or tempArray(3).Contains("00001")) Then
                                    INFOCommandSent = True
                                    lblFormStatus.Text = " The Current Wireless Gauge is Associated with the Selected Base Unit."
                                    lblFormStatus.Text = "The Wireless Gage is Currently Connected."

                                End If

                                If tempArray.Length = 0 Then
                                    INFOCommandSent = False
                                    Exit Sub
                                ElseIf tempArray.Length < 10 Then
                                    lblFormStatus.Text = String.Empty
                                    INFOCommandSent = False

                                    ReadOutWirelessInformation()
                                    Exit Sub
                                Else
                                    m = m + 1
                                    ' An information reply that fails the marker test is dropped:
                                    ' both port buffers are discarded, and the button-push and
                                    ' information flags are cleared.
                                    If INFOCommandSent = True Then
                                        If tempArray(3).Contains("200") Or tempArray(3).Contains("241") Or tempArray(3).Contains("TP") Or tempArray(3).Contains("SG") Or tempArray(3).Contains("00001") Then

                                        Else

                                            Array.Clear(wirelessArray, 0, tempArray.Length)
                                            Array.Clear(tempArray, 0, tempArray.Length)
                                            strDataCOM1 = String.Empty

                                            Thread.Sleep(300)
                                            serialCOMDiscover.DiscardInBuffer()

                                            Thread.Sleep(300)
                                            serialCOMDiscover.DiscardOutBuffer()
                                            lblFormStatus.Text = "Requested Serial String was incorrectly sent to the Wireless Gauge. Please re-send with a button push."
                                            Button_Push_Associte_W_Gage = False
                                            strDataCOM1 = String.Empty
                                            INFOCommandSent = False
                                            Exit Sub
                                        End If
                                        ' Same conversion of the configuration character and the
                                        ' same bit loop as the "3249" branch. CByte reads the "&H"
                                        ' text back to the byte value. AssociationMessgeComplete
                                        ' is cleared first.
                                        tempArray(6) = "&H" + Hex(Asc(tempArray(6)))

                                        'Config BitArray
                                        intarrayindex = 0
                                        AssociationMessgeComplete = False
                                        Button_Push_Associte_W_Gage = False
                                        b1 = CByte(tempArray(6))
                                        bit1 = &H1

                                        On Error Resume Next 'needed to eliminate exception when testing the next bit
                                        num = ""
                                        While Err.Number = 0
                                            num = String.Empty
                                            If (b1 And bit1) Then
                                                num = "1" + num
                                                value = CInt(num)

                                                ConfigurationByteArray(intarrayindex) = value
                                            Else
                                                num = "0" + num
                                                value = CInt(num)
                                                ConfigurationByteArray(intarrayindex) = value
                                            End If
                                            bit1 += bit1
                                            intarrayindex = intarrayindex + 1
                                        End While

                                        If (b1 And &H8000) Then
                                            num = "1" + num
                                        Else
                                            num = "0" + num
                                        End If
                                        If _GaugeUpdated = True Then        'Check to see if the wirelss gauge is replaced with a new one, then grid needs to be udapted to have unique labels
                                            intcurrentrow = intcurrentrow - 1
                                        End If
                                        GridGageAssociation = "YES"
                                        colnmbr = colnmbr + 1
                                        colnmbr += 10
                                        DGWirelessInfo.Item(colnmbr, intcurrentrow).Value = tempArray(5)                 'Serial number. 

                                        colnmbr = colnmbr + 1
                                        If tempArray(4).Contains("L") = False Then
                                            DGWirelessInfo.Item(colnmbr, intcurrentrow).Value = tempArray(4)      'EVDARIA Rev

                                            colnmbr = colnmbr + 1
                                        Else
                                            DGWirelessInfo.Item(colnmbr, intcurrentrow).Value = tempArray(4)      'EVDARIA Rev

                                            colnmbr = colnmbr + 1
                                        End If

                                        DGWirelessInfo.Item(colnmbr, intcurrentrow).Value = GridGageAssociation       'Wireless Gauge Association
                                        colnmbr = colnmbr + 1

                                        ' Tare texts are divided by 100 as in the "3249" branch.
                                        ' The scaled entries are reused by the Rows.Add call
                                        ' below.
                                        If tempArray(3).Contains("TP") Or tempArray(3).Contains("241") Then 'THIS SEGMENT IS ONLY FOR THE TPS 300 MODEL unit = MM, settings are enabled
                                            tempArray(9) = (Convert.ToDouble((tempArray(9))) / 100).ToString      'Tare value 1
                                            tempArray(14) = (Convert.ToDouble((tempArray(14))) / 100).ToString    'Tare value 2

                                            DGWirelessInfo.Item(colnmbr, intcurrentrow).Value = GridGageAssociation       'Wireless Gauge Association 1
                                            DGWirelessInfo.Item(colnmbr, intcurrentrow).Value = tempArray(9) & " / " & tempArray(14)      ' Tare Value 1 & 2
                                            colnmbr = colnmbr + 1
                                        Else
                                            tempArray(9) = (Convert.ToDouble((tempArray(9))) / 100).ToString

                                            DGWirelessInfo.Item(colnmbr, intcurrentrow).Value = tempArray(9)               'Tare value 1

                                            colnmbr = colnmbr + 1
                                        End If
                                        If tempArray(3).Contains("TP") Or tempArray(3).Contains("241") Then 'THIS SEGMENT IS ONLY FOR THE TPS 300 MODEL unit = MM, settings are enabled
                                            tempArray(8) = (Convert.ToDouble((tempArray(8))) / 100).ToString      'Tare value P/F 

                                            tempArray(13) = (Convert.ToDouble((tempArray(13))) / 100).ToString 'Tare value P/F 2
                                            DGWirelessInfo.Item(colnmbr, intcurrentrow).Value = tempArray(8) & " / " & tempArray(13)              'Tare value P/F 1 & 2.

                                            colnmbr = colnmbr + 1
                                        Else
                                            tempArray(8) = (Convert.ToDouble((tempArray(8))) / 100).ToString

                                            DGWirelessInfo.Item(colnmbr, intcurrentrow).Value = tempArray(8)                  'Tare value P/F 1.

                                            colnmbr = colnmbr + 1

                                            colnmbr += 10
                                        End If

                                        If tempArray(3).Contains("TP") Or tempArray(3).Contains("241") Then 'THIS SEGMENT IS ONLY FOR THE TPS 300 MODEL unit = MM, settings are enabled
                                            DGWirelessInfo.Item(colnmbr, intcurrentrow).Value = tempArray(10) & " / " & tempArray(15)          'RPH Values
                                            colnmbr = colnmbr + 1
                                        Else
                                            DGWirelessInfo.Item(colnmbr, intcurrentrow).Value = tempArray(10)
                                            colnmbr = colnmbr + 1
                                        End If

                                        If tempArray(3).Contains("TP") Or tempArray(3).Contains("241") Then 'THIS SEGMENT IS ONLY FOR THE TPS 300 MODEL unit = MM, settings are enabled
                                            DGWirelessInfo.Item(colnmbr, intcurrentrow).Value = tempArray(11) & " / " & tempArray(16)              'Hold values if applicable 
                                            colnmbr = colnmbr + 1
                                        Else
                                            DGWirelessInfo.Item(colnmbr, intcurrentrow).Value = tempArray(11)
                                            colnmbr = colnmbr + 1
                                        End If

                                        If tempArray(3).Contains("TP") Or tempArray(3).Contains("241") Then 'THIS SEGMENT IS ONLY FOR THE TPS 300 MODEL unit = MM, settings are enabled
                                            DGWirelessInfo.Item(colnmbr, intcurrentrow).Value = tempArray(12) & " / " & tempArray(17)      'Unit value
                                            colnmbr = colnmbr + 1
                                        Else
                                            DGWirelessInfo.Item(colnmbr, intcurrentrow).Value = tempArray(12)
                                            colnmbr = colnmbr + 1
                                        End If

                                        ' Besides the cell, the unit and sign texts are kept in
                                        ' _MMUnit and _sign for the Rows.Add call below.
                                        If ConfigurationByteArray(0) = 1 Then
                                            DGWirelessInfo.Item(colnmbr, intcurrentrow).Value = "MM"
                                            _MMUnit = "MM"
                                        Else
                                            DGWirelessInfo.Item(colnmbr, intcurrentrow).Value = "Inches"
                                            _MMUnit = "Inches"
                                        End If
                                        colnmbr = colnmbr + 1

                                        If ConfigurationByteArray(2) = 1 Then
                                            DGWirelessInfo.Item(colnmbr, intcurrentrow).Value = "(+) Sign"
                                            _sign = "+"
                                        Else
                                            DGWirelessInfo.Item(colnmbr, intcurrentrow).Value = "(-) Sign"
                                            _sign = "-"
                                        End If

                                        ' ffrd follows the same sums and thresholds as wrhtvalue
                                        ' in the "3249" branch. Each block again ends by setting
                                        ' its own model flag, so later calls add that model's
                                        ' amount.
                                        Dim ffrd As Integer = 375
                                        If tempArray(3).Contains("DualSG") Then
                                            If WSGGauge = True Then
                                                ffrd = ffrd + 120
                                            End If
                                            If W200Gauge = True Then
                                                ffrd = ffrd + 98
                                            End If
                                            If W241Probe = True Then
                                                ffrd = ffrd + 98
                                            End If
                                            If WTPProbe = True Then
                                                ffrd = ffrd + 98
                                            End If
                                            If ffrd >= 690 And ffrd <= 810 Then
                                                ffrd = 250
                                                WDualSGGauge = True
                                            ElseIf ffrd >= 812 Then
                                                ffrd = 148
                                                WDualSGGauge = True
                                            Else
                                                WDualSGGauge = True
                                            End If

                                        End If
                                        If tempArray(3).StartsWith("SG") Then
                                            If WDualSGGauge = True Then
                                                ffrd = ffrd + 120
                                            End If
                                            If W200Gauge = True Then
                                                ffrd = ffrd + 98
                                            End If
                                            If W241Probe = True Then
                                                ffrd = ffrd + 98
                                            End If
                                            If WTPProbe = True Then
                                                ffrd = ffrd + 98
                                            End If
                                            If ffrd >= 690 And ffrd <= 810 Then
                                                ffrd = 250
                                                WSGGauge = True
                                            ElseIf ffrd >= 812 Then
                                                ffrd = 148
                                                WSGGauge = True
                                            Else
                                                WSGGauge = True
                                            End If
                                        End If

                                        If tempArray(3).Contains("200") And tempArray(3).Contains("200BLE") = False Then
                                            If WDualSGGauge = True Then
                                                ffrd = ffrd + 120

                                            End If
                                            If WSGGauge = True Then
                                                ffrd = ffrd + 122

                                            End If
                                            If W241Probe = True Then
                                                ffrd = ffrd + 98

                                            End If
                                            If WTPProbe = True Then
                                                ffrd = ffrd + 98

                                            End If
                                            If ffrd >= 690 And ffrd <= 810 Then
                                                ffrd = 250
                                                W200Gauge = True
                                            ElseIf ffrd >= 812 Then
                                                ffrd = 150
                                                W200Gauge = True
                                            Else
                                                W200Gauge = True
                                            End If

                                        End If

                                        If tempArray(3).Contains("241") Then
                                            If WDualSGGauge = True Then
                                                ffrd = ffrd + 120

                                            End If
                                            If WSGGauge = True Then
                                                ffrd = ffrd + 122

                                            End If
                                            If W200Gauge = True Then
                                                ffrd = ffrd + 98

                                            End If
                                            If WTPProbe = True Then
                                                ffrd = ffrd + 98

                                            End If
                                            If ffrd >= 690 And ffrd <= 810 Then
                                                ffrd = 250
                                                W241Probe = True
                                            ElseIf ffrd >= 812 Then
                                                ffrd = 150
                                                W241Probe = True
                                            Else
                                                W241Probe = True
                                            End If
                                        End If

                                        If tempArray(3).Contains("TP") Then
                                            If WDualSGGauge = True Then
                                                ffrd = ffrd + 120

                                            End If
                                            If WSGGauge = True Then
                                                ffrd = ffrd + 122

                                            End If
                                            If W200Gauge = True Then
                                                ffrd = ffrd + 98

                                            End If
                                            If W241Probe = True Then
                                                ffrd = ffrd + 98

                                            End If
                                            If ffrd >= 690 And ffrd <= 810 Then
                                                ffrd = 200
                                                WTPProbe = True
                                            ElseIf ffrd >= 812 Then
                                                ffrd = 150
                                                WTPProbe = True
                                            Else
                                                WTPProbe = True
                                            End If
                                        End If

                                        ' Same state reset as the "3249" branch once parsing
                                        ' succeeds: association recorded, realign, channel-change
                                        ' and default-channel modes cleared, information flag
                                        ' consumed.
                                        _GaugeAssociated = True
                                        ReAlignWirelessRF = False
                                        Changed_Channel = False
                                        Default_Channel_Mode = False
                                        WirelessOKMessage = 0
                                        INFOCommandSent = False

                                        ' Appends a new grid row with description, serial,
                                        ' revision, "YES", tare, tare P/F, RPH, hold, unit value,
                                        ' unit text and sign. For TP or 241 descriptions it gets
                                        ' only the first value of each pair, because the joined
                                        ' pairs exist only in the individual cell writes above.
                                        DGWirelessInfo.Rows.Add(tempArray(3), tempArray(5), tempArray(4), "YES", tempArray(9), tempArray(8), tempArray(10), tempArray(11), tempArray(12), _MMUnit, _sign)
                                        ' The grid is shown filling its container, and the gauge
                                        ' and base labels turn light green to mark the
                                        ' association.
                                        DGWirelessInfo.Visible = True
                                        DGWirelessInfo.Dock = DockStyle.Fill


                                        lblMobileRFChannel.Visible = True
                                        lblMobileModuleID.BackColor = Color.LightGreen
                                        lblMobileRFChannel.BackColor = Color.LightGreen
                                        lblBaseRFChannel.BackColor = Color.LightGreen
                                        Array.Clear(wirelessArray, 0, tempArray.Length)
                                        Array.Clear(tempArray, 0, tempArray.Length)
                                        lblGRidNotification.Visible = False
                                        btnAddWireless.Enabled = True
                                        strDataCOM1 = String.Empty
                                        Thread.Sleep(300)
                                        serialCOMDiscover.DiscardInBuffer()

                                        Thread.Sleep(300)
                                        serialCOMDiscover.DiscardOutBuffer()
                                        Button_Push_Associte_W_Gage = False
                                        Thread.Sleep(300)
                                        ' As in the "3249" branch, a pending gauge update sends
                                        ' EXIT to GageID, and both branches continue at the label.
                                        If _Updated_Gauge = True Then
                                            serialCOMDiscover.WriteLine("<@:L" & GageID & "06" & "<EXIT>")
                                            _Updated_Gauge = False
                                            GoTo SkipallFine2
                                        Else
                                            GoTo SkipallFine2

                                        End If

SkipallFine2:


                                    Else
                                        ' Chooses the message: the missing-label text when
                                        ' tempArray(3) lacks "200" or contains 241, TP or SG,
                                        ' otherwise the incorrect-request text.
                                        If tempArray(3).Contains("200") = False Or tempArray(3).Contains("241") Or tempArray(3).Contains("TP") Or tempArray(3).Contains("SG") Then
                                            lblFormStatus.Text = "The gauge label is missing or the wireless string length is not complete....Please re-send with a button push."
                                        Else
                                            lblFormStatus.Text = "Requested serial string was incorrectly sent to the wireless gauge. Please re-send with a button push."


                                        End If


                                        Array.Clear(wirelessArray, 0, tempArray.Length)
                                        Array.Clear(tempArray, 0, tempArray.Length)
                                        strDataCOM1 = String.Empty

                                        Thread.Sleep(300)
                                        serialCOMDiscover.DiscardInBuffer()

                                        Thread.Sleep(300)
                                        serialCOMDiscover.DiscardOutBuffer()
                                        Button_Push_Associte_W_Gage = False
                                        strDataCOM1 = String.Empty
                                        INFOCommandSent = False
                                    End If
                                End If

                            End If
                        End If

                    End If
                    ' Final cleanup for the gauge-handling branch: the arrays are blanked, the
                    ' buffer is emptied and both port buffers are discarded, with no pauses. Paths
                    ' above that return with Exit Sub skip this step.
                    Array.Clear(wirelessArray, 0, tempArray.Length)
                    Array.Clear(tempArray, 0, tempArray.Length)
                    strDataCOM1 = String.Empty
                    serialCOMDiscover.DiscardInBuffer()
                    serialCOMDiscover.DiscardOutBuffer()
                End If

            End If

        End If

    End Sub

End Class
