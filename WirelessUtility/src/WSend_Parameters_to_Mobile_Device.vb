''' <summary>
''' Builds outgoing configuration messages for a wireless gauge as lists of numeric entries in
''' shared collections, then turns those lists into byte lists for sending. There are three layouts:
''' a standard message that ends in a checksum, a 900 MHz message split over two lists whose
''' combined checksum ends the main list, and an MC USB message with no checksum. Each builder
''' clears its list and calls Convert_* helpers in a fixed order; every helper appends a fixed
''' number of entries, so a field's position depends only on that order. The helpers read shared
''' settings such as MM_NetworkSN, MM_ModelNumber, the base IDs and the _GaugeRemoved flag, and
''' several write back to them, for example stripping dashes or zeroing BaseNetworkID. A conversion
''' routine must run after its builder; the standard and 900 MHz conversions escape 17 and 19, while
''' the MC USB one does not.
''' </summary>
Public Class WSend_Parameters_to_Mobile_Device
    Public MM_Configuration_CheckSum_Value As String

    ''' <summary>
    ''' Working text fields that the two MC USB parse routines fill just before the Convert_MC_*
    ''' helper that reads each one. old_PAN_ID must start with four hex digits, and the network ID
    ''' must hold sixteen hex digits once dashes are removed.
    ''' </summary>
    Dim old_PAN_ID As String
    Dim EVDARIA_Wireless_Network_ID As String
    Dim EVDARIA_Wireless_ID As String
    Dim EVDARIA_Wireless_Label As String

    ''' <summary>
    ''' Base station values for the MC USB message, read either from FindBaseStationArrayInformation
    ''' or from the current base settings; the base ID, network ID, PAN and channel converters each
    ''' read one of them.
    ''' </summary>
    Dim MC_USB_Base_ID As String
    Dim MC_USB_Base_Network_ID As String
    Dim MC_USB_Base_PAN_ID As String
    Dim MC_USB_Base_Channel As String


    ''' <summary>
    ''' Rebuilds MM_Configuration_Data_Array as the standard configuration message: five fixed
    ''' header entries, the gauge's 8-byte address, options and 109, then the IDs, label, base
    ''' address, PAN, channel, fifteen settings, read command, match string, future data and finally
    ''' a checksum. When every helper succeeds the list holds 79 entries. Any exception, such as a
    ''' model number shorter than six characters or a network ID that is not hex, ends the build
    ''' early and shows a message.
    ''' </summary>
    Sub Build_Configuration_Data_structure()

        Try


            ' Clearing first matters because every helper only appends; building twice without it
            ' would hold two messages back to back.
            MM_Configuration_Data_Array.Clear()

            ' Each fixed header value passes through a String variable. Asc gives the character
            ' code and CInt converts it back, but assigning to the String makes it text again, so
            ' the list gets strings such as "126" here while the helpers add Byte values. Both
            ' kinds end up the same, because the checksum and convert_To_Byte work on the text
            ' form.
            Dim MM_UC_Dollar_Sign As String = "~"
            MM_UC_Dollar_Sign = Asc(MM_UC_Dollar_Sign)
            MM_UC_Dollar_Sign = CInt(MM_UC_Dollar_Sign)
            MM_Configuration_Data_Array.Add(MM_UC_Dollar_Sign)

            ' Entries 1 to 4 are 0, 75, 0 and 109. The checksum sums only from index 3, so the
            ' 126, this 0 and the 75 are left out of it.
            Dim MM_UC_Extra_Char As String = Chr(0)
            MM_UC_Extra_Char = Asc(MM_UC_Extra_Char)
            MM_UC_Extra_Char = CInt(MM_UC_Extra_Char)
            MM_Configuration_Data_Array.Add(MM_UC_Extra_Char)

            Dim MM_UC_Address As String = Chr(75)
            MM_UC_Address = Asc(MM_UC_Address)
            MM_UC_Address = CInt(MM_UC_Address)
            MM_Configuration_Data_Array.Add(MM_UC_Address)

            Dim MM_UC_Zero_Character As String = Chr(0)
            MM_UC_Zero_Character = Asc(MM_UC_Zero_Character)
            MM_UC_Zero_Character = CInt(MM_UC_Zero_Character)
            MM_Configuration_Data_Array.Add(MM_UC_Zero_Character)

            Dim MM_UC_Mobile_Dev As String = Chr(109)
            MM_UC_Mobile_Dev = Asc(MM_UC_Mobile_Dev)
            MM_UC_Mobile_Dev = CInt(MM_UC_Mobile_Dev)
            MM_Configuration_Data_Array.Add(MM_UC_Mobile_Dev)



            ' Appends the gauge's address as eight bytes taken from MM_NetworkSN, in the order its
            ' hex pairs are written.
            Convert_UC_Des_addr()


            ' Asc takes the code of the first character of MM_UC_Options's text and stores it back
            ' into the field, so the field holds that code afterward.
            MM_UC_Options = Asc(MM_UC_Options)
            MM_Configuration_Data_Array.Add(MM_UC_Options)

            ' A second 109 follows the options entry, just before the six-character mobile ID.
            Dim MM_UC_Escape As String = Chr(109)
            MM_UC_Escape = Asc(MM_UC_Escape)
            MM_Configuration_Data_Array.Add(MM_UC_Escape)


            ' The next seven helpers each append a fixed count: 6 mobile ID characters, 1 label
            ' length, 8 label bytes, 6 base ID characters, 8 base address bytes, 2 PAN bytes and 1
            ' channel. Changing any count shifts every later field.
            Convert_UC_SZMobile_ID()

            Convert_UC_Label_Bytes()

            Convert_UC_Label()

            Convert_szbaseID()

            Convert_UC_Des_addr_Base()

            Convert_PanID()

            Convert_ChanID()

            ' Fifteen single settings follow in fixed order, each added as the value its field
            ' holds; convert_To_Byte later needs each one to read as a whole number from 0 to 255.
            MM_Configuration_Data_Array.Add(MM_UC_Read)

            MM_Configuration_Data_Array.Add(MM_wCont_Rd_Gap_msec)

            MM_Configuration_Data_Array.Add(MM_UC_First_Delay_Read)

            MM_Configuration_Data_Array.Add(MM_UC_wTotal_Number_of_Reads)

            MM_Configuration_Data_Array.Add(MM_UC_wTotal_read_time)

            MM_Configuration_Data_Array.Add(MM_UCGage_Cable_ID_setup)

            MM_Configuration_Data_Array.Add(MM_UC_BaudRate_Code)

            MM_Configuration_Data_Array.Add(MM_UC_Comm_Param_code)

            MM_Configuration_Data_Array.Add(MM_UC_UseUMM_Read_button)

            MM_Configuration_Data_Array.Add(MM_UC_AutoTimeOff)

            MM_Configuration_Data_Array.Add(MM_UC_UseMatch_string)

            MM_Configuration_Data_Array.Add(MM_UC_Char_pos_Start)

            MM_Configuration_Data_Array.Add(MM_UC_Char_pos_End)

            MM_Configuration_Data_Array.Add(MM_UC_EOP_Character)

            MM_Configuration_Data_Array.Add(MM_UC_Ctrl_Bits_1)

            ' The read command and match string are each repeated five times, then come one
            ' future-data value and five zeros, giving 16 entries before the checksum.
            Convert_MM_UC_Read_cmd()

            Conver_MM_UC_Match_string()

            convert_UC_FuturesData()

            ' This must be the last step: the checksum covers every entry already in the list from
            ' index 3 on, so anything appended after it would not be covered.
            Convert_CheckSUM_Values()

        Catch ex As Exception
            ' Unlike the MC USB builders, this Catch neither clears the list nor sets
            ' MessagePacketDetailsError, so a caller sees whatever entries were added before the
            ' failure.
            MessageBox.Show("Requested Serial String was incorrectly sent to the Wireless Gauge")
        End Try

    End Sub

    ''' <summary>
    ''' Picks the base address source in priority order: _GaugeRemoved gives sixteen zero digits,
    ''' otherwise _RemoveAssociation_Base uses Old_Base_NetworkID, otherwise BaseNetworkID is used.
    ''' Each source is split into eight hex pairs, so "01-23-45-67-89-AB-CD-EF" becomes 1, 35, 69,
    ''' 103, 137, 171, 205, 239. All three branches overwrite BaseNetworkID, with zeros or with the
    ''' dashless copy, and later readers of that field see the new value.
    ''' </summary>
    Private Sub Convert_UC_Des_addr_Base()

        If _GaugeRemoved Then
            BaseNetworkID = "0000000000000000"

            MM_UC_Des_Addr_Base(0) = Byte.Parse(BaseNetworkID.Substring(0, 2), Globalization.NumberStyles.HexNumber)
            MM_UC_Des_Addr_Base(1) = Byte.Parse(BaseNetworkID.Substring(2, 2), Globalization.NumberStyles.HexNumber)
            MM_UC_Des_Addr_Base(2) = Byte.Parse(BaseNetworkID.Substring(4, 2), Globalization.NumberStyles.HexNumber)
            MM_UC_Des_Addr_Base(3) = Byte.Parse(BaseNetworkID.Substring(6, 2), Globalization.NumberStyles.HexNumber)
            MM_UC_Des_Addr_Base(4) = Byte.Parse(BaseNetworkID.Substring(8, 2), Globalization.NumberStyles.HexNumber)
            MM_UC_Des_Addr_Base(5) = Byte.Parse(BaseNetworkID.Substring(10, 2), Globalization.NumberStyles.HexNumber)
            MM_UC_Des_Addr_Base(6) = Byte.Parse(BaseNetworkID.Substring(12, 2), Globalization.NumberStyles.HexNumber)
            MM_UC_Des_Addr_Base(7) = Byte.Parse(BaseNetworkID.Substring(14, 2), Globalization.NumberStyles.HexNumber)
        ElseIf _RemoveAssociation_Base Then


            ' Old_Base_NetworkID keeps its dashes; only BaseNetworkID receives the stripped copy.
            BaseNetworkID = Old_Base_NetworkID.Replace("-", "")

            MM_UC_Des_Addr_Base(0) = Byte.Parse(BaseNetworkID.Substring(0, 2), Globalization.NumberStyles.HexNumber)
            MM_UC_Des_Addr_Base(1) = Byte.Parse(BaseNetworkID.Substring(2, 2), Globalization.NumberStyles.HexNumber)
            MM_UC_Des_Addr_Base(2) = Byte.Parse(BaseNetworkID.Substring(4, 2), Globalization.NumberStyles.HexNumber)
            MM_UC_Des_Addr_Base(3) = Byte.Parse(BaseNetworkID.Substring(6, 2), Globalization.NumberStyles.HexNumber)
            MM_UC_Des_Addr_Base(4) = Byte.Parse(BaseNetworkID.Substring(8, 2), Globalization.NumberStyles.HexNumber)
            MM_UC_Des_Addr_Base(5) = Byte.Parse(BaseNetworkID.Substring(10, 2), Globalization.NumberStyles.HexNumber)
            MM_UC_Des_Addr_Base(6) = Byte.Parse(BaseNetworkID.Substring(12, 2), Globalization.NumberStyles.HexNumber)
            MM_UC_Des_Addr_Base(7) = Byte.Parse(BaseNetworkID.Substring(14, 2), Globalization.NumberStyles.HexNumber)
        Else

            BaseNetworkID = BaseNetworkID.Replace("-", "")

            MM_UC_Des_Addr_Base(0) = Byte.Parse(BaseNetworkID.Substring(0, 2), Globalization.NumberStyles.HexNumber)
            MM_UC_Des_Addr_Base(1) = Byte.Parse(BaseNetworkID.Substring(2, 2), Globalization.NumberStyles.HexNumber)
            MM_UC_Des_Addr_Base(2) = Byte.Parse(BaseNetworkID.Substring(4, 2), Globalization.NumberStyles.HexNumber)
            MM_UC_Des_Addr_Base(3) = Byte.Parse(BaseNetworkID.Substring(6, 2), Globalization.NumberStyles.HexNumber)
            MM_UC_Des_Addr_Base(4) = Byte.Parse(BaseNetworkID.Substring(8, 2), Globalization.NumberStyles.HexNumber)
            MM_UC_Des_Addr_Base(5) = Byte.Parse(BaseNetworkID.Substring(10, 2), Globalization.NumberStyles.HexNumber)
            MM_UC_Des_Addr_Base(6) = Byte.Parse(BaseNetworkID.Substring(12, 2), Globalization.NumberStyles.HexNumber)
            MM_UC_Des_Addr_Base(7) = Byte.Parse(BaseNetworkID.Substring(14, 2), Globalization.NumberStyles.HexNumber)

        End If


        ' The eight bytes are added in parsed order, after the base ID and before the PAN bytes.
        For intloop As Integer = 0 To 7
            MM_Configuration_Data_Array.Add(MM_UC_Des_Addr_Base(intloop))
        Next

    End Sub


    ''' <summary>
    ''' Removes the dashes from MM_NetworkSN and writes the result back to the shared field, so
    ''' later readers such as the MC USB parse get the dashless form. Fewer than sixteen hex digits
    ''' after that makes Substring throw, and a non-hex pair makes Byte.Parse throw; either one
    ''' sends the build into its Catch.
    ''' </summary>
    Private Sub Convert_UC_Des_addr()

        MM_NetworkSN = MM_NetworkSN.Replace("-", "")

        MM_UC_Des_addr_Wireless(0) = Byte.Parse(MM_NetworkSN.Substring(0, 2), Globalization.NumberStyles.HexNumber)
        MM_UC_Des_addr_Wireless(1) = Byte.Parse(MM_NetworkSN.Substring(2, 2), Globalization.NumberStyles.HexNumber)
        MM_UC_Des_addr_Wireless(2) = Byte.Parse(MM_NetworkSN.Substring(4, 2), Globalization.NumberStyles.HexNumber)
        MM_UC_Des_addr_Wireless(3) = Byte.Parse(MM_NetworkSN.Substring(6, 2), Globalization.NumberStyles.HexNumber)
        MM_UC_Des_addr_Wireless(4) = Byte.Parse(MM_NetworkSN.Substring(8, 2), Globalization.NumberStyles.HexNumber)
        MM_UC_Des_addr_Wireless(5) = Byte.Parse(MM_NetworkSN.Substring(10, 2), Globalization.NumberStyles.HexNumber)
        MM_UC_Des_addr_Wireless(6) = Byte.Parse(MM_NetworkSN.Substring(12, 2), Globalization.NumberStyles.HexNumber)
        MM_UC_Des_addr_Wireless(7) = Byte.Parse(MM_NetworkSN.Substring(14, 2), Globalization.NumberStyles.HexNumber)

        For intloop As Integer = 0 To 7
            MM_Configuration_Data_Array.Add(MM_UC_Des_addr_Wireless(intloop))
        Next


    End Sub

    ''' <summary>
    ''' Only the first six characters of MM_ModelNumber are used. A shorter model number throws on
    ''' sbarray, characters past the sixth are ignored, and a character code above 255 cannot become
    ''' a byte later.
    ''' </summary>
    Private Sub Convert_UC_SZMobile_ID()

        Dim sbarray() As Char = MM_ModelNumber.ToCharArray()

        MM_UC_SZMobile_ID(0) = AscW(sbarray(0))
        MM_UC_SZMobile_ID(1) = AscW(sbarray(1))
        MM_UC_SZMobile_ID(2) = AscW(sbarray(2))
        MM_UC_SZMobile_ID(3) = AscW(sbarray(3))
        MM_UC_SZMobile_ID(4) = AscW(sbarray(4))
        MM_UC_SZMobile_ID(5) = AscW(sbarray(5))

        For intloop As Integer = 0 To 5
            MM_Configuration_Data_Array.Add(MM_UC_SZMobile_ID(intloop))
        Next

    End Sub


    ''' <summary>
    ''' Uses the same six model-number characters as the mobile ID, then adds two zeros to fill the
    ''' eight-entry label field.
    ''' </summary>
    Private Sub Convert_UC_Label()

        Dim sbarray() As Char = MM_ModelNumber.ToCharArray()

        MM_UC_Label(0) = AscW(sbarray(0))
        MM_UC_Label(1) = AscW(sbarray(1))
        MM_UC_Label(2) = AscW(sbarray(2))
        MM_UC_Label(3) = AscW(sbarray(3))
        MM_UC_Label(4) = AscW(sbarray(4))
        MM_UC_Label(5) = AscW(sbarray(5))
        MM_UC_Label(6) = 0
        MM_UC_Label(7) = 0

        For intloop As Integer = 0 To 7
            MM_Configuration_Data_Array.Add(MM_UC_Label(intloop))
        Next

    End Sub

    ''' <summary>
    ''' Appends MM_UC_Label_Bytes unchanged as one entry, between the mobile ID and the label.
    ''' </summary>
    Sub Convert_UC_Label_Bytes()

        MM_Configuration_Data_Array.Add(MM_UC_Label_Bytes)

    End Sub

    ''' <summary>
    ''' Produces exactly six entries either way. When _GaugeRemoved is set it also sets the shared
    ''' DefaultBaseStationID to "BASE" and pads the four letters with two zeros; otherwise it takes
    ''' the first six characters of BaseStationID, which must be at least that long.
    ''' </summary>
    Private Sub Convert_szbaseID()

        If _GaugeRemoved Then
            DefaultBaseStationID = "BASE"
            Dim sbarray() As Char = DefaultBaseStationID.ToCharArray()

            _szBase_ID(0) = AscW(sbarray(0))
            _szBase_ID(1) = AscW(sbarray(1))
            _szBase_ID(2) = AscW(sbarray(2))
            _szBase_ID(3) = AscW(sbarray(3))
            _szBase_ID(4) = 0
            _szBase_ID(5) = 0
        Else

            Dim sbarray() As Char = BaseStationID.ToCharArray()

            _szBase_ID(0) = AscW(sbarray(0))
            _szBase_ID(1) = AscW(sbarray(1))
            _szBase_ID(2) = AscW(sbarray(2))
            _szBase_ID(3) = AscW(sbarray(3))
            _szBase_ID(4) = AscW(sbarray(4))
            _szBase_ID(5) = AscW(sbarray(5))
        End If


        For intloop As Integer = 0 To 5
            MM_Configuration_Data_Array.Add(_szBase_ID(intloop))
        Next

    End Sub

    ''' <summary>
    ''' Fills _UC_Base_NW_Addr from MM_NetworkSN with the same dash removal and hex-pair split as
    ''' Convert_UC_Des_addr, but appends nothing to any list.
    ''' </summary>
    Private Sub Convert_baseNetworkSN()

        MM_NetworkSN = MM_NetworkSN.Replace("-", "")

        _UC_Base_NW_Addr(0) = Byte.Parse(MM_NetworkSN.Substring(0, 2), Globalization.NumberStyles.HexNumber)
        _UC_Base_NW_Addr(1) = Byte.Parse(MM_NetworkSN.Substring(2, 2), Globalization.NumberStyles.HexNumber)
        _UC_Base_NW_Addr(2) = Byte.Parse(MM_NetworkSN.Substring(4, 2), Globalization.NumberStyles.HexNumber)
        _UC_Base_NW_Addr(3) = Byte.Parse(MM_NetworkSN.Substring(6, 2), Globalization.NumberStyles.HexNumber)
        _UC_Base_NW_Addr(4) = Byte.Parse(MM_NetworkSN.Substring(8, 2), Globalization.NumberStyles.HexNumber)
        _UC_Base_NW_Addr(5) = Byte.Parse(MM_NetworkSN.Substring(10, 2), Globalization.NumberStyles.HexNumber)
        _UC_Base_NW_Addr(6) = Byte.Parse(MM_NetworkSN.Substring(12, 2), Globalization.NumberStyles.HexNumber)
        _UC_Base_NW_Addr(7) = Byte.Parse(MM_NetworkSN.Substring(14, 2), Globalization.NumberStyles.HexNumber)

    End Sub


    ''' <summary>
    ''' Takes two PAN bytes from the first four hex digits of the chosen text, in written order, so
    ''' "1A2B" gives 26 then 43. A removed gauge uses BasePanID when _900MhZGage is set and
    ''' DefaultBasePANID otherwise; an attached gauge uses BasePanID. Dashes are not stripped here,
    ''' so the text must start with four hex digits.
    ''' </summary>
    Private Sub Convert_PanID()

        If _GaugeRemoved Then
            If _900MhZGage Then
                _UC_Pan_ID(0) = Byte.Parse(BasePanID.Substring(0, 2), Globalization.NumberStyles.HexNumber)
                _UC_Pan_ID(1) = Byte.Parse(BasePanID.Substring(2, 2), Globalization.NumberStyles.HexNumber)
            Else
                _UC_Pan_ID(0) = Byte.Parse(DefaultBasePANID.Substring(0, 2), Globalization.NumberStyles.HexNumber)
                _UC_Pan_ID(1) = Byte.Parse(DefaultBasePANID.Substring(2, 2), Globalization.NumberStyles.HexNumber)
            End If
        Else
            _UC_Pan_ID(0) = Byte.Parse(BasePanID.Substring(0, 2), Globalization.NumberStyles.HexNumber)
            _UC_Pan_ID(1) = Byte.Parse(BasePanID.Substring(2, 2), Globalization.NumberStyles.HexNumber)
        End If

        For intloop As Integer = 0 To 1
            MM_Configuration_Data_Array.Add(_UC_Pan_ID(intloop))
        Next

    End Sub

    ''' <summary>
    ''' Adds one channel entry from MobileRFChannel. The 900 MHz build calls Convert_900Mhz_ChanID
    ''' instead, which puts a fixed value in this same position.
    ''' </summary>
    Private Sub Convert_ChanID()

        _UC_Chan_ID(0) = MobileRFChannel

        MM_Configuration_Data_Array.Add(_UC_Chan_ID(0))


    End Sub

    ''' <summary>
    ''' Appends the same MM_UC_Read_cmd value five times, once for each loop index 0 to 4.
    ''' </summary>
    Sub Convert_MM_UC_Read_cmd()

        For intloop = 0 To 4
            MM_Configuration_Data_Array.Add(MM_UC_Read_cmd)
        Next


    End Sub

    ''' <summary>
    ''' As with the read command, the single MM_UC_Match_string value is repeated to fill five
    ''' entries.
    ''' </summary>
    Sub Conver_MM_UC_Match_string()

        For intloop = 0 To 4
            MM_Configuration_Data_Array.Add(MM_UC_Match_string)
        Next

    End Sub

    ''' <summary>
    ''' Adds six entries: UC_Futures_Data, stored back after CInt so that text becomes a number,
    ''' then five zeros written into MM_UC_Futures_Data first. Both the standard and the 900 MHz
    ''' builders call this.
    ''' </summary>
    Private Sub convert_UC_FuturesData()

        UC_Futures_Data = CInt(UC_Futures_Data)


        MM_Configuration_Data_Array.Add(UC_Futures_Data)


        MM_UC_Futures_Data(0) = 0
        MM_UC_Futures_Data(1) = 0
        MM_UC_Futures_Data(2) = 0
        MM_UC_Futures_Data(3) = 0
        MM_UC_Futures_Data(4) = 0

        For intloop As Integer = 0 To 4
            MM_Configuration_Data_Array.Add(MM_UC_Futures_Data(intloop))
        Next

    End Sub

    ''' <summary>
    ''' Sums every entry from index 3 to the current end, then takes the low byte of 0xFF minus that
    ''' sum. Each entry is turned into hex text and read back as a number through the "&amp;H"
    ''' prefix, so strings and bytes add alike. Example: a sum of 4660 (0x1234) gives 255 - 4660 =
    ''' -4405, whose 16-digit hex form is FFFFFFFFFFFFEECB; dropping 14 digits leaves CB, so the
    ''' checksum is 203.
    ''' </summary>
    Sub Convert_CheckSUM_Values()
        Dim A As Integer
        Dim decvalue, hexvalue As String
        Dim Sum2 As Int64

        For A = 3 To MM_Configuration_Data_Array.Count - 1
            hexvalue = Hex(CStr(MM_Configuration_Data_Array.Item(A)))
            Sum2 += "&H" & hexvalue
        Next

        Sum2 = &HFF - Sum2

        ' Remove(0, 14) expects the 16-digit form that ToString("X") gives for a negative Int64,
        ' which is the case when the summed entries exceed 255. The two remaining digits are the
        ' low byte, the same as (255 - sum) mod 256.
        _UC_Data_checkSum = Byte.Parse((Sum2.ToString("X").Remove(0, 14)).Substring(0, 2), Globalization.NumberStyles.HexNumber)

        ' add checksum value to the configuration array
        MM_Configuration_Data_Array.Add(_UC_Data_checkSum)



    End Sub


    ''' <summary>
    ''' Turns every entry of MM_Configuration_Data_Array into bytes in the shared HexValues list,
    ''' which it clears first. convert_To_Byte_900mhz and MC_USB_Convert_To_Byte clear and refill
    ''' the same list, so only the most recent conversion survives.
    ''' </summary>
    Sub convert_To_Byte()

        HexValues.Clear()

        Dim i As Integer
        For i = 0 To MM_Configuration_Data_Array.Count - 1
            Dim HexVal As String = CStr(MM_Configuration_Data_Array(i))

            ' Matching is on the text form, so only entries whose text is exactly "19" or "17" are
            ' escaped. The leading 126 and every other value pass through as one byte each, and
            ' each escape makes the output one byte longer than the list.
            Select Case HexVal



                ' 17 and 19 are each replaced by MM_UC_Escape_Byte then the value Xor &H20
                ' (MM_UC_Extra_Byte for 17). The checksum was computed on unescaped values, so this
                ' must run after Convert_CheckSUM_Values. The checksum entry is escaped too if it
                ' equals 17 or 19.
                Case "19"
                    HexValues.Add(MM_UC_Escape_Byte)
                    ' 19 Xor &H20 is 51.
                    HexValues.Add(19 Xor &H20)


                Case "17"

                    HexValues.Add(MM_UC_Escape_Byte)

                    HexValues.Add(MM_UC_Extra_Byte)

                Case Else

                    ' Byte.Parse reads the entry's text as a decimal number. A value above 255, or
                    ' text that is not a number, throws; there is no Catch here, so the exception
                    ' reaches the caller with HexValues partly filled.
                    HexValues.Add(Byte.Parse(MM_Configuration_Data_Array(i)))

            End Select

        Next

    End Sub

#Region "900Mhz User Interface Configuration Sending Data Info"
    ''' <summary>
    ''' Builds the 900 MHz form as two lists. MM_900MHz_configuration_Data_Array gets the 126 start
    ''' value, four fixed values, the gauge address, two fixed address bytes, the radius and the
    ''' options. MM_Configuration_Data_Array gets 126, 109 and the same configuration fields as the
    ''' standard build with a fixed channel, plus one checksum covering both lists. There is no Try
    ''' here, so a short model number or a bad hex ID throws to the caller with both lists partly
    ''' built.
    ''' </summary>
    Sub Build_900Mhz_Radio_struture()


        ' Both lists must be cleared, because the helpers and the checksum only append to them.
        MM_Configuration_Data_Array.Clear()

        MM_900MHz_configuration_Data_Array.Clear()

        Dim MM_UC_Dollar_Sign As String = "~"
        MM_UC_Dollar_Sign = Asc(MM_UC_Dollar_Sign)
        MM_UC_Dollar_Sign = CInt(MM_UC_Dollar_Sign)
        MM_Configuration_Data_Array.Add(MM_UC_Dollar_Sign)
        ' The 126 goes into both lists; convert_To_Byte_900mhz later skips it in
        ' MM_Configuration_Data_Array, so it is converted only once.
        MM_900MHz_configuration_Data_Array.Add(MM_UC_Dollar_Sign)


        ' Here 109 directly follows 126 in the main list; the standard header entries and the
        ' gauge address go to the 900 MHz list instead.
        Dim MM_UC_Mobile_Dev As String = Chr(109)
        MM_UC_Mobile_Dev = Asc(MM_UC_Mobile_Dev)
        MM_UC_Mobile_Dev = CInt(MM_UC_Mobile_Dev)
        MM_Configuration_Data_Array.Add(MM_UC_Mobile_Dev)


        Convert_UC_SZMobile_ID()

        Convert_UC_Label_Bytes()

        Convert_UC_Label()

        Convert_szbaseID()

        Convert_UC_Des_addr_Base()

        Convert_PanID()

        ' The helper sequence is the same as in the standard build, except that the channel comes
        ' from Convert_900Mhz_ChanID.
        Convert_900Mhz_ChanID()

        MM_Configuration_Data_Array.Add(MM_UC_Read)

        MM_Configuration_Data_Array.Add(MM_wCont_Rd_Gap_msec)

        MM_Configuration_Data_Array.Add(MM_UC_First_Delay_Read)

        MM_Configuration_Data_Array.Add(MM_UC_wTotal_Number_of_Reads)

        MM_Configuration_Data_Array.Add(MM_UC_wTotal_read_time)

        MM_Configuration_Data_Array.Add(MM_UCGage_Cable_ID_setup)

        MM_Configuration_Data_Array.Add(MM_UC_BaudRate_Code)

        MM_Configuration_Data_Array.Add(MM_UC_Comm_Param_code)

        MM_Configuration_Data_Array.Add(MM_UC_UseUMM_Read_button)

        MM_Configuration_Data_Array.Add(MM_UC_AutoTimeOff)

        MM_Configuration_Data_Array.Add(MM_UC_UseMatch_string)

        MM_Configuration_Data_Array.Add(MM_UC_Char_pos_Start)

        MM_Configuration_Data_Array.Add(MM_UC_Char_pos_End)

        MM_Configuration_Data_Array.Add(MM_UC_EOP_Character)

        MM_Configuration_Data_Array.Add(MM_UC_Ctrl_Bits_1)

        Convert_MM_UC_Read_cmd()

        Conver_MM_UC_Match_string()

        convert_UC_FuturesData()

        ' After its 126, the 900 MHz list continues with 0, 78, 16 and 109; its index 3 is the 16,
        ' where the checksum starts summing.
        Dim MM_UC_Power_Mode As String = Chr(0)
        MM_UC_Power_Mode = Asc(MM_UC_Power_Mode)
        MM_UC_Power_Mode = CInt(MM_UC_Power_Mode)
        MM_900MHz_configuration_Data_Array.Add(MM_UC_Power_Mode)


        Dim MM_UC_Network As String = Chr(78)
        MM_UC_Network = Asc(MM_UC_Network)
        MM_UC_Network = CInt(MM_UC_Network)
        MM_900MHz_configuration_Data_Array.Add(MM_UC_Network)

        Dim MM_UC_Data_Key As String = Chr(16)
        MM_UC_Data_Key = Asc(MM_UC_Data_Key)
        MM_UC_Data_Key = CInt(MM_UC_Data_Key)
        MM_900MHz_configuration_Data_Array.Add(MM_UC_Data_Key)

        Dim MM_UC_Mobile_Dev_900 As String = Chr(109)
        MM_UC_Mobile_Dev_900 = Asc(MM_UC_Mobile_Dev_900)
        MM_UC_Mobile_Dev_900 = CInt(MM_UC_Mobile_Dev_900)
        MM_900MHz_configuration_Data_Array.Add(MM_UC_Mobile_Dev_900)


        ' The gauge address (eight bytes) and then the two fixed bytes 255 and 254 both go into
        ' the 900 MHz list.
        Convert_UC_Des_addr_900Mhz()

        Convert_UCDest_NW_Addr_900Mhz()

        ' As with MM_UC_Options, Asc stores the first character's code back into MM_UC_Radius
        ' before it is added.
        MM_UC_Radius = Asc(MM_UC_Radius)
        MM_900MHz_configuration_Data_Array.Add(MM_UC_Radius)

        MM_UC_Options = Asc(MM_UC_Options)
        MM_900MHz_configuration_Data_Array.Add(MM_UC_Options)


        ' Both lists must be complete here, since this sums both and appends the result to
        ' MM_Configuration_Data_Array, which is therefore the list that ends with the checksum.
        Convert_900MhzCheckSUM_Values_Configuration()


    End Sub

    ''' <summary>
    ''' Stores 255 and 254 as text through String variables, the same way the header values are
    ''' handled, and appends them to the 900 MHz list in that order.
    ''' </summary>
    Sub Convert_UCDest_NW_Addr_900Mhz()

        Dim UC_Des_addr1 As String = Chr(255)
        Dim UC_Des_addr2 As String = Chr(254)

        UC_Des_addr1 = Asc(UC_Des_addr1)
        UC_Des_addr1 = CInt(UC_Des_addr1)

        UC_Des_addr2 = Asc(UC_Des_addr2)
        UC_Des_addr2 = CInt(UC_Des_addr2)


        MM_UC_Des_addr_900Mhz(0) = UC_Des_addr1
        MM_UC_Des_addr_900Mhz(1) = UC_Des_addr2

        For intloop As Integer = 0 To 1
            MM_900MHz_configuration_Data_Array.Add(MM_UC_Des_addr_900Mhz(intloop))
        Next

    End Sub

    ''' <summary>
    ''' Uses the same dash removal and hex split of MM_NetworkSN as Convert_UC_Des_addr, but the
    ''' eight bytes go to the 900 MHz list; it also overwrites MM_UC_Des_addr_Wireless and
    ''' MM_NetworkSN.
    ''' </summary>
    Private Sub Convert_UC_Des_addr_900Mhz()

        MM_NetworkSN = MM_NetworkSN.Replace("-", "")

        MM_UC_Des_addr_Wireless(0) = Byte.Parse(MM_NetworkSN.Substring(0, 2), Globalization.NumberStyles.HexNumber)
        MM_UC_Des_addr_Wireless(1) = Byte.Parse(MM_NetworkSN.Substring(2, 2), Globalization.NumberStyles.HexNumber)
        MM_UC_Des_addr_Wireless(2) = Byte.Parse(MM_NetworkSN.Substring(4, 2), Globalization.NumberStyles.HexNumber)
        MM_UC_Des_addr_Wireless(3) = Byte.Parse(MM_NetworkSN.Substring(6, 2), Globalization.NumberStyles.HexNumber)
        MM_UC_Des_addr_Wireless(4) = Byte.Parse(MM_NetworkSN.Substring(8, 2), Globalization.NumberStyles.HexNumber)
        MM_UC_Des_addr_Wireless(5) = Byte.Parse(MM_NetworkSN.Substring(10, 2), Globalization.NumberStyles.HexNumber)
        MM_UC_Des_addr_Wireless(6) = Byte.Parse(MM_NetworkSN.Substring(12, 2), Globalization.NumberStyles.HexNumber)
        MM_UC_Des_addr_Wireless(7) = Byte.Parse(MM_NetworkSN.Substring(14, 2), Globalization.NumberStyles.HexNumber)

        For intloop As Integer = 0 To 7
            MM_900MHz_configuration_Data_Array.Add(MM_UC_Des_addr_Wireless(intloop))
        Next


    End Sub

    ''' <summary>
    ''' Writes the fixed value 204 into the channel position that Convert_ChanID fills in the
    ''' standard build, without reading MobileRFChannel.
    ''' </summary>
    Private Sub Convert_900Mhz_ChanID()

        _UC_Chan_ID(0) = 204

        MM_Configuration_Data_Array.Add(_UC_Chan_ID(0))


    End Sub

    ''' <summary>
    ''' Computes one checksum over two ranges: the 900 MHz list from index 3, which skips 126, 0 and
    ''' 78, and the main list from index 1, which skips only its 126. The total is reduced the same
    ''' way as in Convert_CheckSUM_Values, giving the low byte of 255 minus the total.
    ''' </summary>
    Sub Convert_900MhzCheckSUM_Values_Configuration()
        Dim A, w As Integer
        Dim decvalue, hexvalue As String
        Dim Sum2 As Int64

        For A = 3 To MM_900MHz_configuration_Data_Array.Count - 1
            hexvalue = Hex(CStr(MM_900MHz_configuration_Data_Array.Item(A)))
            Sum2 += "&H" & hexvalue
        Next


        For w = 1 To MM_Configuration_Data_Array.Count - 1
            hexvalue = Hex(CStr(MM_Configuration_Data_Array.Item(w)))
            Sum2 += "&H" & hexvalue
        Next

        Sum2 = &HFF - Sum2

        _UC_Data_checkSum = Byte.Parse((Sum2.ToString("X").Remove(0, 14)).Substring(0, 2), Globalization.NumberStyles.HexNumber)

        MM_Configuration_Data_Array.Add(_UC_Data_checkSum)

    End Sub

    ''' <summary>
    ''' Converts both 900 MHz lists with the same 17/19 escaping as convert_To_Byte: all of
    ''' MM_900MHz_configuration_Data_Array into HexValues_900mHz, then MM_Configuration_Data_Array
    ''' from index 1 into HexValues. Starting at 1 drops the main list's own 126, so
    ''' HexValues_900mHz followed by HexValues holds a single 126 at the front and ends with the
    ''' checksum.
    ''' </summary>
    Sub convert_To_Byte_900mhz()

        HexValues_900mHz.Clear()

        Dim i As Integer
        For i = 0 To MM_900MHz_configuration_Data_Array.Count - 1
            Dim HexVal As String = CStr(MM_900MHz_configuration_Data_Array(i))

            Select Case HexVal

                Case "19"
                    HexValues_900mHz.Add(MM_UC_Escape_Byte)
                    HexValues_900mHz.Add(19 Xor &H20)


                Case "17"

                    HexValues_900mHz.Add(MM_UC_Escape_Byte)

                    HexValues_900mHz.Add(MM_UC_Extra_Byte)

                Case Else

                    HexValues_900mHz.Add(Byte.Parse(MM_900MHz_configuration_Data_Array(i)))

            End Select

        Next

        ' HexValues is shared with convert_To_Byte and MC_USB_Convert_To_Byte, so it is cleared
        ' here and refilled from the main list.
        HexValues.Clear()

        For i = 1 To MM_Configuration_Data_Array.Count - 1
            Dim HexVal As String = CStr(MM_Configuration_Data_Array(i))

            Select Case HexVal



                Case "19"
                    HexValues.Add(MM_UC_Escape_Byte)
                    HexValues.Add(19 Xor &H20)

                Case "17"

                    HexValues.Add(MM_UC_Escape_Byte)

                    HexValues.Add(MM_UC_Extra_Byte)

                Case Else

                    HexValues.Add(Byte.Parse(MM_Configuration_Data_Array(i)))

            End Select


        Next


    End Sub

#End Region


#Region "900Mhz MC USB Configuration Sending Data Info"
    ''' <summary>
    ''' Starts the MC USB list with 97 and the two header values held in shared fields, then lets
    ''' MC_USB_WirelessArray_Parse append the remaining fields. No checksum and no escaping are
    ''' applied to this list; MC_USB_Convert_To_Byte later turns it into bytes as it stands.
    ''' </summary>
    Sub Build_Configuration_Message_Structure_MC_USB()

        Try

            'The following values are added to Wireless Configuration array

            MC_USB_Configuration_Data_Array.Clear()

            Dim MC_USB_EVDARIA_Wireless_Acknowledge As String = Chr(97)
            MC_USB_EVDARIA_Wireless_Acknowledge = Asc(MC_USB_EVDARIA_Wireless_Acknowledge)
            MC_USB_EVDARIA_Wireless_Acknowledge = CInt(MC_USB_EVDARIA_Wireless_Acknowledge)
            MC_USB_Configuration_Data_Array.Add(MC_USB_EVDARIA_Wireless_Acknowledge)

            MC_EVDARIA_Wireless_Header = CInt(MC_EVDARIA_Wireless_Header)
            MC_USB_Configuration_Data_Array.Add(MC_EVDARIA_Wireless_Header)

            MC_EVDARIA_Zigbee3_header = CInt(MC_EVDARIA_Zigbee3_header)
            MC_USB_Configuration_Data_Array.Add(MC_EVDARIA_Zigbee3_header)

            ' If the parse throws, the Catch below empties the list, so the three header entries
            ' are not left on their own.
            MC_USB_WirelessArray_Parse()

        Catch ex As Exception

            MessageBox.Show("Partial Data Received on the Association routine......The Wireless Description is not correct inside the Gage Radio." & vbNewLine &
                             vbNewLine & "Check the Wireless Gauge Information in the above Tab to make sure it is filled correctly." & vbNewLine &
                             vbNewLine & "If the Issue continues please check the following:" & vbNewLine &
                             vbNewLine & "1.Check the Firmware version of the Wireless Base Unit. " & vbNewLine &
                             vbNewLine & "2.Check the Firmware version of the EVDARIA Wireless Gauge." & vbNewLine &
                             vbNewLine & "3. Make sure the Wireless Gage did not leave setup mode." & vbNewLine &
                             vbNewLine & "4. Restart the Wireless Utility Program." & vbNewLine & vbNewLine, "Wireless Utility Error", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
            ' On failure the list is emptied and MessagePacketDetailsError is set, so a caller
            ' should check the flag or look for an empty list before sending; nothing in this
            ' class sets the flag back to False.
            MessagePacketDetailsError = True
            MC_USB_Configuration_Data_Array.Clear()

        End Try


    End Sub

    ''' <summary>
    ''' Starts the same way as Build_Configuration_Message_Structure_MC_USB, but the third byte
    ''' depends on the gauge description text, and the fields come from
    ''' MC_USB_WirelessArray_Parse_RemoveAssociation, which reads the remove-association values
    ''' already stored in shared fields.
    ''' </summary>
    Sub Build_Configuration_Message_Structure_MC_USB_RemoveAssociation()

        Try

            MC_USB_Configuration_Data_Array.Clear()

            'The following values are added to Wireless Configuration array

            Dim MC_USB_EVDARIA_Wireless_Acknowledge As String = Chr(97)
            MC_USB_EVDARIA_Wireless_Acknowledge = Asc(MC_USB_EVDARIA_Wireless_Acknowledge)
            MC_USB_EVDARIA_Wireless_Acknowledge = CInt(MC_USB_EVDARIA_Wireless_Acknowledge)
            MC_USB_Configuration_Data_Array.Add(MC_USB_EVDARIA_Wireless_Acknowledge)

            MC_EVDARIA_Wireless_Header = CInt(MC_EVDARIA_Wireless_Header)
            MC_USB_Configuration_Data_Array.Add(MC_EVDARIA_Wireless_Header)

            Dim MC_USB_EVDARIA_ZigbeeWireless2_Header As String = Chr(101)  '<-- This character can be used for USB Mode 
            MC_USB_EVDARIA_ZigbeeWireless2_Header = Asc(MC_USB_EVDARIA_ZigbeeWireless2_Header)

            ' The third byte is 101 only for these two exact descriptions, and
            ' MC_EVDARIA_WirelessGWHIZ_Header for the G-WHIZ ones below. Any other text adds no
            ' third byte, and every later field shifts one place.
            If WGageDesciption_Text = "EVDARIA Mobile Module" Then
                MC_USB_EVDARIA_ZigbeeWireless2_Header = CInt(MC_USB_EVDARIA_ZigbeeWireless2_Header)
                MC_USB_Configuration_Data_Array.Add(MC_USB_EVDARIA_ZigbeeWireless2_Header)

            End If

            If WGageDesciption_Text = "EVDARIA CORP. DIGITAL INDICATOR" Then
                MC_USB_EVDARIA_ZigbeeWireless2_Header = CInt(MC_USB_EVDARIA_ZigbeeWireless2_Header)
                MC_USB_Configuration_Data_Array.Add(MC_USB_EVDARIA_ZigbeeWireless2_Header)
            End If


            ' Only these listed spellings match; each variant of the description needs its own
            ' comparison here.
            If WGageDesciption_Text = "EVDARIA Corp G-WHIZ" = True Or WGageDesciption_Text = "EVDARIA CORP G-WHIZ" = True _
                                        Or WGageDesciption_Text = "EVDARIA Corporation G-WHIZ" = True Or WGageDesciption_Text = "EVDARIA CORPORATION G-WHIZ" = True _
                                        Or WGageDesciption_Text = "EVDARIA CORP G-200" = True Then
                MC_USB_EVDARIA_ZigbeeWireless2_Header = CInt(MC_EVDARIA_WirelessGWHIZ_Header)
                MC_USB_Configuration_Data_Array.Add(MC_USB_EVDARIA_ZigbeeWireless2_Header)
            End If

            ' Pauses the calling thread for 400 ms before the fields are parsed; the parse routine
            ' adds one more pause of the same length on either path.
            Threading.Thread.Sleep(400)

            MC_USB_WirelessArray_Parse_RemoveAssociation()

        Catch ex As Exception

            MessageBox.Show("Partial Data Received......The Wireless Description is not correct inside the Gage Radio." & vbNewLine &
                             vbNewLine & "Check the Wireless Gauge Information in the above Tab to make sure it is filled correctly." & vbNewLine &
                             vbNewLine & "If the Issue continues please check the following:" & vbNewLine &
                             vbNewLine & "1.Check the Firmware version of the Wireless Base Unit. " & vbNewLine &
                             vbNewLine & "2.Check the Firmware version of the EVDARIA Wireless Gauge." & vbNewLine &
                             vbNewLine & "3. Make sure the Wireless Gage did not leave setup mode." & vbNewLine &
                             vbNewLine & "4. Restart the Wireless Utility Program." & vbNewLine & vbNewLine, "Wireless Utility Error", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)

            MessagePacketDetailsError = True

            MC_USB_Configuration_Data_Array.Clear()

        End Try

    End Sub

    ''' <summary>
    ''' After the three header entries this appends 2 PAN bytes, 8 network ID bytes, 4 slot values,
    ''' 109, 6 ID characters, the label length and 8 label bytes. The base fields follow: 6 ID, 8
    ''' network ID, 2 PAN, 1 channel, 28 zeros and 8 future-data values, for 86 entries in all. A
    ''' removed gauge takes its values from MC_Remove_AssociationInformation; otherwise they come
    ''' from the current mobile and base settings.
    ''' </summary>
    Private Sub MC_USB_WirelessArray_Parse()
        ' Any exception in here is passed on by the Catch below to the caller's Catch, which shows
        ' the message, sets MessagePacketDetailsError and clears the array.
        Try
            If _GaugeRemoved Then

                ' Each entry of MC_Remove_AssociationInformation is read as the trimmed text after
                ' its last "..", so "PAN......1A2B " yields "1A2B". An entry without ".." gives
                ' LastIndexOf -1, so the substring starts at index 1 and drops the first
                ' character.
                old_PAN_ID = MC_Remove_AssociationInformation(18)
                old_PAN_ID = old_PAN_ID.Substring(old_PAN_ID.LastIndexOf("..") + 2).Trim

                ' Entries 18, 15, 13 and 14 supply, in that order, the PAN, the network ID, the ID
                ' and the label; each is converted as soon as it is read, which keeps the list in
                ' layout order.
                Convert_MC_EVDARIA_Gauge_PanID()

                EVDARIA_Wireless_Network_ID = MC_Remove_AssociationInformation(15)
                EVDARIA_Wireless_Network_ID = EVDARIA_Wireless_Network_ID.Substring(EVDARIA_Wireless_Network_ID.LastIndexOf("..") + 2).Trim

                Convert_MC_EVDARIA_Gauge_Network_ID()

                Convert_MC_Empty_Slots()


                Dim MC_USB_EVDARIA_Zigbee3_Header As String = Chr(109)
                MC_USB_EVDARIA_Zigbee3_Header = Asc(MC_USB_EVDARIA_Zigbee3_Header)
                MC_USB_EVDARIA_Zigbee3_Header = CInt(MC_USB_EVDARIA_Zigbee3_Header)
                MC_USB_Configuration_Data_Array.Add(MC_USB_EVDARIA_Zigbee3_Header)

                EVDARIA_Wireless_ID = MC_Remove_AssociationInformation(13)
                EVDARIA_Wireless_ID = EVDARIA_Wireless_ID.Substring(EVDARIA_Wireless_ID.LastIndexOf("..") + 2).Trim
                ' The ID is also copied into a shared field for use outside this routine.
                MC_EVDARIA_Wireless_Indicator_Module_ID = EVDARIA_Wireless_ID

                Convert_MC_EVDARIA_Gauge_MobileID()

                Convert_MC_Label_Bytes()

                EVDARIA_Wireless_Label = MC_Remove_AssociationInformation(14)
                EVDARIA_Wireless_Label = EVDARIA_Wireless_Label.Substring(EVDARIA_Wireless_Label.LastIndexOf("..") + 2).Trim

                Convert_MC_EVDARIA_Gauge_Label()

                ' Base fields are read from FindBaseStationArrayInformation only when it has 26
                ' entries (indexes 20 to 23) or 27 entries (indexes 21 to 24). Any other length
                ' appends no base fields, zeros or future data, leaving a 33-entry list. With a
                ' removed gauge only the channel read here reaches the list, because the ID,
                ' network ID and PAN converters substitute fixed values in that case.
                If FindBaseStationArrayInformation.Length = 26 Then
                    MC_USB_Base_ID = FindBaseStationArrayInformation(20)
                    MC_USB_Base_ID = MC_USB_Base_ID.Substring(MC_USB_Base_ID.LastIndexOf("..") + 2).Trim

                    Convert_MC_USB_Base_ID()

                    MC_USB_Base_Network_ID = FindBaseStationArrayInformation(21)
                    MC_USB_Base_Network_ID = MC_USB_Base_Network_ID.Substring(MC_USB_Base_Network_ID.LastIndexOf("..") + 2).Trim

                    Convert_MC_USB_Base_Network_ID()

                    MC_USB_Base_PAN_ID = FindBaseStationArrayInformation(22)
                    MC_USB_Base_PAN_ID = MC_USB_Base_PAN_ID.Substring(MC_USB_Base_PAN_ID.LastIndexOf("..") + 2).Trim

                    Convert_MC_USB_Base_Pan_ID()

                    MC_USB_Base_Channel = FindBaseStationArrayInformation(23)
                    MC_USB_Base_Channel = MC_USB_Base_Channel.Substring(MC_USB_Base_Channel.LastIndexOf("..") + 2).Trim

                    Convert_MC_USB_Base_Channel_ID()

                    Convert_MC_Empty_Slots_2()

                    Convert_MC_FuturesData()

                End If

                If FindBaseStationArrayInformation.Length = 27 Then
                    MC_USB_Base_ID = FindBaseStationArrayInformation(21)
                    MC_USB_Base_ID = MC_USB_Base_ID.Substring(MC_USB_Base_ID.LastIndexOf("..") + 2).Trim

                    Convert_MC_USB_Base_ID()

                    MC_USB_Base_Network_ID = FindBaseStationArrayInformation(22)
                    MC_USB_Base_Network_ID = MC_USB_Base_Network_ID.Substring(MC_USB_Base_Network_ID.LastIndexOf("..") + 2).Trim

                    Convert_MC_USB_Base_Network_ID()

                    MC_USB_Base_PAN_ID = FindBaseStationArrayInformation(23)
                    MC_USB_Base_PAN_ID = MC_USB_Base_PAN_ID.Substring(MC_USB_Base_PAN_ID.LastIndexOf("..") + 2).Trim

                    Convert_MC_USB_Base_Pan_ID()

                    MC_USB_Base_Channel = FindBaseStationArrayInformation(24)
                    MC_USB_Base_Channel = MC_USB_Base_Channel.Substring(MC_USB_Base_Channel.LastIndexOf("..") + 2).Trim

                    Convert_MC_USB_Base_Channel_ID()

                    Convert_MC_Empty_Slots_2()

                    Convert_MC_FuturesData()

                End If


            Else

                ' For an attached gauge every field comes from the current settings, and the model
                ' number serves as both the ID and the label. The base fields are always appended
                ' here, whatever FindBaseStationArrayInformation holds.
                old_PAN_ID = _MobilePanID

                Convert_MC_EVDARIA_Gauge_PanID()

                EVDARIA_Wireless_Network_ID = MM_NetworkSN

                Convert_MC_EVDARIA_Gauge_Network_ID()

                Convert_MC_Empty_Slots()

                Dim MC_USB_EVDARIA_Zigbee3_Header As String = Chr(109)
                MC_USB_EVDARIA_Zigbee3_Header = Asc(MC_USB_EVDARIA_Zigbee3_Header)
                MC_USB_EVDARIA_Zigbee3_Header = CInt(MC_USB_EVDARIA_Zigbee3_Header)
                MC_USB_Configuration_Data_Array.Add(MC_USB_EVDARIA_Zigbee3_Header)

                EVDARIA_Wireless_ID = MM_ModelNumber
                MC_EVDARIA_Wireless_Indicator_Module_ID = EVDARIA_Wireless_ID

                Convert_MC_EVDARIA_Gauge_MobileID()

                Convert_MC_Label_Bytes()

                EVDARIA_Wireless_Label = MM_ModelNumber

                Convert_MC_EVDARIA_Gauge_Label()

                MC_USB_Base_ID = BaseStationID

                Convert_MC_USB_Base_ID()

                MC_USB_Base_Network_ID = BaseNetworkID

                Convert_MC_USB_Base_Network_ID()

                MC_USB_Base_PAN_ID = BasePanID

                Convert_MC_USB_Base_Pan_ID()

                MC_USB_Base_Channel = BaseRFChannel

                Convert_MC_USB_Base_Channel_ID()

                Convert_MC_Empty_Slots_2()

                Convert_MC_FuturesData()

            End If
        Catch ex As Exception
            Throw
        End Try

    End Sub

    ''' <summary>
    ''' Produces the same layout as MC_USB_WirelessArray_Parse. With a removed gauge, the PAN,
    ''' network ID, ID and label come from the MC_Remove_Association_* fields as they are, without
    ''' the ".." stripping, and the base fields then follow the same 26/27-entry rule. The Return
    ''' statements keep control from falling into the attached-gauge code below.
    ''' </summary>
    Private Sub MC_USB_WirelessArray_Parse_RemoveAssociation()

        If _GaugeRemoved Then
            old_PAN_ID = MC_Remove_Association_PANID

            Convert_MC_EVDARIA_Gauge_PanID()

            EVDARIA_Wireless_Network_ID = MC_Remove_Association_NetworkID

            Convert_MC_EVDARIA_Gauge_Network_ID()

            Convert_MC_Empty_Slots()

            Dim MC_USB_EVDARIA_Zigbee3_Header As String = Chr(109)
            MC_USB_EVDARIA_Zigbee3_Header = Asc(MC_USB_EVDARIA_Zigbee3_Header)
            MC_USB_EVDARIA_Zigbee3_Header = CInt(MC_USB_EVDARIA_Zigbee3_Header)
            MC_USB_Configuration_Data_Array.Add(MC_USB_EVDARIA_Zigbee3_Header)

            EVDARIA_Wireless_ID = MC_Remove_Association_WirelessID
            MC_EVDARIA_Wireless_Indicator_Module_ID = EVDARIA_Wireless_ID

            Convert_MC_EVDARIA_Gauge_MobileID()

            Convert_MC_Label_Bytes()

            EVDARIA_Wireless_Label = MC_Remove_Association_WirelessLabel

            Convert_MC_EVDARIA_Gauge_Label()

            Threading.Thread.Sleep(400)
            If FindBaseStationArrayInformation.Length = 26 Then
                MC_USB_Base_ID = FindBaseStationArrayInformation(20)
                MC_USB_Base_ID = MC_USB_Base_ID.Substring(MC_USB_Base_ID.LastIndexOf("..") + 2).Trim

                Convert_MC_USB_Base_ID()

                MC_USB_Base_Network_ID = FindBaseStationArrayInformation(21)
                MC_USB_Base_Network_ID = MC_USB_Base_Network_ID.Substring(MC_USB_Base_Network_ID.LastIndexOf("..") + 2).Trim

                Convert_MC_USB_Base_Network_ID()

                MC_USB_Base_PAN_ID = FindBaseStationArrayInformation(22)
                MC_USB_Base_PAN_ID = MC_USB_Base_PAN_ID.Substring(MC_USB_Base_PAN_ID.LastIndexOf("..") + 2).Trim

                Convert_MC_USB_Base_Pan_ID()

                MC_USB_Base_Channel = FindBaseStationArrayInformation(23)
                MC_USB_Base_Channel = MC_USB_Base_Channel.Substring(MC_USB_Base_Channel.LastIndexOf("..") + 2).Trim

                Convert_MC_USB_Base_Channel_ID()

                Convert_MC_Empty_Slots_2()

                Convert_MC_FuturesData()

            End If

            If FindBaseStationArrayInformation.Length = 27 Then

                MC_USB_Base_ID = FindBaseStationArrayInformation(21)
                MC_USB_Base_ID = MC_USB_Base_ID.Substring(MC_USB_Base_ID.LastIndexOf("..") + 2).Trim

                Convert_MC_USB_Base_ID()

                MC_USB_Base_Network_ID = FindBaseStationArrayInformation(22)
                MC_USB_Base_Network_ID = MC_USB_Base_Network_ID.Substring(MC_USB_Base_Network_ID.LastIndexOf("..") + 2).Trim

                Convert_MC_USB_Base_Network_ID()

                MC_USB_Base_PAN_ID = FindBaseStationArrayInformation(23)
                MC_USB_Base_PAN_ID = MC_USB_Base_PAN_ID.Substring(MC_USB_Base_PAN_ID.LastIndexOf("..") + 2).Trim

                Convert_MC_USB_Base_Pan_ID()

                MC_USB_Base_Channel = FindBaseStationArrayInformation(24)
                MC_USB_Base_Channel = MC_USB_Base_Channel.Substring(MC_USB_Base_Channel.LastIndexOf("..") + 2).Trim

                Convert_MC_USB_Base_Channel_ID()

                Convert_MC_Empty_Slots_2()

                Convert_MC_FuturesData()
                Return

            End If

            Return
        End If


        ' Reached only when _GaugeRemoved is false. It uses the same sources as the attached-gauge
        ' branch of MC_USB_WirelessArray_Parse and ends with a 400 ms pause.
        old_PAN_ID = _MobilePanID

        Convert_MC_EVDARIA_Gauge_PanID()

        EVDARIA_Wireless_Network_ID = MM_NetworkSN

        Convert_MC_EVDARIA_Gauge_Network_ID()

        Convert_MC_Empty_Slots()

        Dim MC_USB_EVDARIA_Zigbee3_Header1 As String = Chr(109)
        MC_USB_EVDARIA_Zigbee3_Header1 = Asc(MC_USB_EVDARIA_Zigbee3_Header1)
        MC_USB_EVDARIA_Zigbee3_Header1 = CInt(MC_USB_EVDARIA_Zigbee3_Header1)
        MC_USB_Configuration_Data_Array.Add(MC_USB_EVDARIA_Zigbee3_Header1)

        EVDARIA_Wireless_ID = MM_ModelNumber
        MC_EVDARIA_Wireless_Indicator_Module_ID = EVDARIA_Wireless_ID

        Convert_MC_EVDARIA_Gauge_MobileID()

        Convert_MC_Label_Bytes()

        EVDARIA_Wireless_Label = MM_ModelNumber

        Convert_MC_EVDARIA_Gauge_Label()

        MC_USB_Base_ID = BaseStationID

        Convert_MC_USB_Base_ID()

        MC_USB_Base_Network_ID = BaseNetworkID

        Convert_MC_USB_Base_Network_ID()

        MC_USB_Base_PAN_ID = BasePanID

        Convert_MC_USB_Base_Pan_ID()

        MC_USB_Base_Channel = BaseRFChannel

        Convert_MC_USB_Base_Channel_ID()

        Convert_MC_Empty_Slots_2()

        Convert_MC_FuturesData()

        Threading.Thread.Sleep(400)

    End Sub

    ''' <summary>
    ''' The first six characters of the ID become six code entries; a shorter ID throws into the
    ''' builder's Catch.
    ''' </summary>
    Private Sub Convert_MC_EVDARIA_Gauge_MobileID()


        Dim sbarray() As Char = EVDARIA_Wireless_ID.ToCharArray()

        MC_USB_EVDARIA_Wireless_ID(0) = AscW(sbarray(0))
        MC_USB_EVDARIA_Wireless_ID(1) = AscW(sbarray(1))
        MC_USB_EVDARIA_Wireless_ID(2) = AscW(sbarray(2))
        MC_USB_EVDARIA_Wireless_ID(3) = AscW(sbarray(3))
        MC_USB_EVDARIA_Wireless_ID(4) = AscW(sbarray(4))
        MC_USB_EVDARIA_Wireless_ID(5) = AscW(sbarray(5))

        For intloop As Integer = 0 To 5
            MC_USB_Configuration_Data_Array.Add(MC_USB_EVDARIA_Wireless_ID(intloop))
        Next


    End Sub

    ''' <summary>
    ''' Six label characters plus two zeros make eight entries, mirroring Convert_UC_Label for the
    ''' standard build.
    ''' </summary>
    Private Sub Convert_MC_EVDARIA_Gauge_Label()

        Dim sbarray() As Char = EVDARIA_Wireless_Label.ToCharArray()

        MC_USB_EVDARIA_Wireless_Label(0) = AscW(sbarray(0))
        MC_USB_EVDARIA_Wireless_Label(1) = AscW(sbarray(1))
        MC_USB_EVDARIA_Wireless_Label(2) = AscW(sbarray(2))
        MC_USB_EVDARIA_Wireless_Label(3) = AscW(sbarray(3))
        MC_USB_EVDARIA_Wireless_Label(4) = AscW(sbarray(4))
        MC_USB_EVDARIA_Wireless_Label(5) = AscW(sbarray(5))
        MC_USB_EVDARIA_Wireless_Label(6) = 0
        MC_USB_EVDARIA_Wireless_Label(7) = 0

        For intloop As Integer = 0 To 7
            MC_USB_Configuration_Data_Array.Add(MC_USB_EVDARIA_Wireless_Label(intloop))
        Next


    End Sub

    ''' <summary>
    ''' Parses the network ID into eight bytes like Convert_UC_Des_addr, but appends them in reverse
    ''' order through a temporary list, so "01-23-45-67-89-AB-CD-EF" is added as 239, 205, 171, 137,
    ''' 103, 69, 35, 1. Convert_MC_USB_Base_Network_ID keeps written order, so only this field is
    ''' reversed.
    ''' </summary>
    Private Sub Convert_MC_EVDARIA_Gauge_Network_ID()

        Dim z As Integer

        Dim Z_Configuration_Data_Array As New ArrayList


        ' The dashless text is written back to the field, so later reads see no dashes.
        EVDARIA_Wireless_Network_ID = EVDARIA_Wireless_Network_ID.Replace("-", "")

        MC_USB_EVDARIA_Wireless_Network_ID(0) = Byte.Parse(EVDARIA_Wireless_Network_ID.Substring(0, 2), Globalization.NumberStyles.HexNumber)
        MC_USB_EVDARIA_Wireless_Network_ID(1) = Byte.Parse(EVDARIA_Wireless_Network_ID.Substring(2, 2), Globalization.NumberStyles.HexNumber)
        MC_USB_EVDARIA_Wireless_Network_ID(2) = Byte.Parse(EVDARIA_Wireless_Network_ID.Substring(4, 2), Globalization.NumberStyles.HexNumber)
        MC_USB_EVDARIA_Wireless_Network_ID(3) = Byte.Parse(EVDARIA_Wireless_Network_ID.Substring(6, 2), Globalization.NumberStyles.HexNumber)
        MC_USB_EVDARIA_Wireless_Network_ID(4) = Byte.Parse(EVDARIA_Wireless_Network_ID.Substring(8, 2), Globalization.NumberStyles.HexNumber)
        MC_USB_EVDARIA_Wireless_Network_ID(5) = Byte.Parse(EVDARIA_Wireless_Network_ID.Substring(10, 2), Globalization.NumberStyles.HexNumber)
        MC_USB_EVDARIA_Wireless_Network_ID(6) = Byte.Parse(EVDARIA_Wireless_Network_ID.Substring(12, 2), Globalization.NumberStyles.HexNumber)
        MC_USB_EVDARIA_Wireless_Network_ID(7) = Byte.Parse(EVDARIA_Wireless_Network_ID.Substring(14, 2), Globalization.NumberStyles.HexNumber)

        For z = 0 To 7
            Z_Configuration_Data_Array.Add(MC_USB_EVDARIA_Wireless_Network_ID(z))
        Next


        Z_Configuration_Data_Array.Reverse()

        z = 0

        For z = 0 To 7
            MC_USB_Configuration_Data_Array.Add(Z_Configuration_Data_Array(z))
        Next


    End Sub

    ''' <summary>
    ''' Adds four entries, 0, 0, 101 and 0, after the network ID. They are written through
    ''' MC_USB_Futures_Data, which the later zero-padding helpers reuse after setting its first
    ''' element to 0.
    ''' </summary>
    Private Sub Convert_MC_Empty_Slots()

        MC_USB_Futures_Data(0) = 0
        MC_USB_Futures_Data(1) = 0
        MC_USB_Futures_Data(2) = 101
        MC_USB_Futures_Data(3) = 0

        For intloop = 0 To 3
            MC_USB_Configuration_Data_Array.Add(MC_USB_Futures_Data(intloop))
        Next


    End Sub

    ''' <summary>
    ''' Appends MC_USB__Wireless_Label_Bytes unchanged as one entry, just before the label.
    ''' </summary>
    Public Sub Convert_MC_Label_Bytes()

        MC_USB_Configuration_Data_Array.Add(MC_USB__Wireless_Label_Bytes)

    End Sub

    ''' <summary>
    ''' Always parses the first four hex digits of old_PAN_ID, so even descriptions that send zeros
    ''' need a valid PAN there. The first recognized pair of descriptions sends those two bytes, the
    ''' listed alternatives send two zeros, and the result is reversed either way: "1A2B" is added
    ''' as 43 then 26. Any other description leaves the temporary list empty, so reading item 0
    ''' throws and the builder's Catch reports the description error.
    ''' </summary>
    Private Sub Convert_MC_EVDARIA_Gauge_PanID()

        Dim intloop As Integer

        Dim MC_USB_Configuration_Data_Array1 As New ArrayList

        MC_USB_EVDARIA_Wireless_Pan_ID(0) = Byte.Parse(old_PAN_ID.Substring(0, 2), Globalization.NumberStyles.HexNumber)
        MC_USB_EVDARIA_Wireless_Pan_ID(1) = Byte.Parse(old_PAN_ID.Substring(2, 2), Globalization.NumberStyles.HexNumber)

        If WGageDesciption_Text = "EVDARIA Mobile Module" Or WGageDesciption_Text = "EVDARIA CORP. DIGITAL INDICATOR" Then
            For intloop = 0 To 1
                MC_USB_Configuration_Data_Array1.Add(MC_USB_EVDARIA_Wireless_Pan_ID(intloop))
            Next
        End If

        If WGageDesciption_Text = "EVDARIA Corp G-WHIZ" = True Or WGageDesciption_Text = "EVDARIA CORP G-WHIZ" = True _
              Or WGageDesciption_Text = "EVDARIA G-WHIZ" = True Or WGageDesciption_Text = "EVDARIA Corporation G-WHIZ" = True _
                 Or WGageDesciption_Text = "EVDARIA CORPORATION G-WHIZ" = True Or WGageDesciption_Text = "EVDARIA CORP G-200" = True Then

            MC_USB_EVDARIA_Wireless_Pan_ID(0) = "00"
            MC_USB_EVDARIA_Wireless_Pan_ID(1) = "00"

            For intloop = 0 To 1
                MC_USB_Configuration_Data_Array1.Add(MC_USB_EVDARIA_Wireless_Pan_ID(intloop))
            Next
        End If


        MC_USB_Configuration_Data_Array1.Reverse()

        intloop = 0

        For intloop = 0 To 1
            MC_USB_Configuration_Data_Array.Add(MC_USB_Configuration_Data_Array1(intloop))
        Next


    End Sub

    ''' <summary>
    ''' Produces six base ID entries. For an attached gauge it uses the first six characters of
    ''' MC_USB_Base_ID, which must be at least that long.
    ''' </summary>
    Private Sub Convert_MC_USB_Base_ID()

        If _GaugeRemoved Then

            ' This reads EVDARIA_Wireless_Label, so the label must be set first; both parse
            ' routines set it before converting the base ID. Labels starting with "DB" get "0000"
            ' and all others "BASE". Either way, two zero bytes pad it to six.
            If EVDARIA_Wireless_Label.StartsWith("DB") Then
                MC_USB_Base_ID = "0000"
            Else
                MC_USB_Base_ID = "BASE"
            End If


            Dim sbarray() As Char = MC_USB_Base_ID.ToCharArray()

            MC_USB_Wireless_Base_ID(0) = AscW(sbarray(0))
            MC_USB_Wireless_Base_ID(1) = AscW(sbarray(1))
            MC_USB_Wireless_Base_ID(2) = AscW(sbarray(2))
            MC_USB_Wireless_Base_ID(3) = AscW(sbarray(3))
            MC_USB_Wireless_Base_ID(4) = 0
            MC_USB_Wireless_Base_ID(5) = 0
        Else
            Dim sbarray() As Char = MC_USB_Base_ID.ToCharArray()

            MC_USB_Wireless_Base_ID(0) = AscW(sbarray(0))
            MC_USB_Wireless_Base_ID(1) = AscW(sbarray(1))
            MC_USB_Wireless_Base_ID(2) = AscW(sbarray(2))
            MC_USB_Wireless_Base_ID(3) = AscW(sbarray(3))
            MC_USB_Wireless_Base_ID(4) = AscW(sbarray(4))
            MC_USB_Wireless_Base_ID(5) = AscW(sbarray(5))
        End If


        For intloop As Integer = 0 To 5
            MC_USB_Configuration_Data_Array.Add(MC_USB_Wireless_Base_ID(intloop))
        Next

    End Sub

    ''' <summary>
    ''' A removed gauge sends eight zero bytes and also sets the shared BaseNetworkID to zeros.
    ''' Otherwise MC_USB_Base_Network_ID is stripped of dashes and split into eight hex pairs in
    ''' written order, with no reversal.
    ''' </summary>
    Private Sub Convert_MC_USB_Base_Network_ID()

        If _GaugeRemoved Then
            BaseNetworkID = "0000000000000000"

            MC_USB_Wireless_Base_Network_ID(0) = Byte.Parse(BaseNetworkID.Substring(0, 2), Globalization.NumberStyles.HexNumber)
            MC_USB_Wireless_Base_Network_ID(1) = Byte.Parse(BaseNetworkID.Substring(2, 2), Globalization.NumberStyles.HexNumber)
            MC_USB_Wireless_Base_Network_ID(2) = Byte.Parse(BaseNetworkID.Substring(4, 2), Globalization.NumberStyles.HexNumber)
            MC_USB_Wireless_Base_Network_ID(3) = Byte.Parse(BaseNetworkID.Substring(6, 2), Globalization.NumberStyles.HexNumber)
            MC_USB_Wireless_Base_Network_ID(4) = Byte.Parse(BaseNetworkID.Substring(8, 2), Globalization.NumberStyles.HexNumber)
            MC_USB_Wireless_Base_Network_ID(5) = Byte.Parse(BaseNetworkID.Substring(10, 2), Globalization.NumberStyles.HexNumber)
            MC_USB_Wireless_Base_Network_ID(6) = Byte.Parse(BaseNetworkID.Substring(12, 2), Globalization.NumberStyles.HexNumber)
            MC_USB_Wireless_Base_Network_ID(7) = Byte.Parse(BaseNetworkID.Substring(14, 2), Globalization.NumberStyles.HexNumber)
        Else

            MC_USB_Base_Network_ID = MC_USB_Base_Network_ID.Replace("-", "")

            MC_USB_Wireless_Base_Network_ID(0) = Byte.Parse(MC_USB_Base_Network_ID.Substring(0, 2), Globalization.NumberStyles.HexNumber)
            MC_USB_Wireless_Base_Network_ID(1) = Byte.Parse(MC_USB_Base_Network_ID.Substring(2, 2), Globalization.NumberStyles.HexNumber)
            MC_USB_Wireless_Base_Network_ID(2) = Byte.Parse(MC_USB_Base_Network_ID.Substring(4, 2), Globalization.NumberStyles.HexNumber)
            MC_USB_Wireless_Base_Network_ID(3) = Byte.Parse(MC_USB_Base_Network_ID.Substring(6, 2), Globalization.NumberStyles.HexNumber)
            MC_USB_Wireless_Base_Network_ID(4) = Byte.Parse(MC_USB_Base_Network_ID.Substring(8, 2), Globalization.NumberStyles.HexNumber)
            MC_USB_Wireless_Base_Network_ID(5) = Byte.Parse(MC_USB_Base_Network_ID.Substring(10, 2), Globalization.NumberStyles.HexNumber)
            MC_USB_Wireless_Base_Network_ID(6) = Byte.Parse(MC_USB_Base_Network_ID.Substring(12, 2), Globalization.NumberStyles.HexNumber)
            MC_USB_Wireless_Base_Network_ID(7) = Byte.Parse(MC_USB_Base_Network_ID.Substring(14, 2), Globalization.NumberStyles.HexNumber)
        End If

        For intloop = 0 To 7
            MC_USB_Configuration_Data_Array.Add(MC_USB_Wireless_Base_Network_ID(intloop))
        Next

    End Sub

    ''' <summary>
    ''' For a removed gauge, labels starting with "DB" give two zeros and other labels take the
    ''' first four hex digits of DefaultBasePANID. For an attached gauge it takes the first four hex
    ''' digits of MC_USB_Base_PAN_ID. Unlike the gauge PAN, these two bytes are not reversed.
    ''' </summary>
    Private Sub Convert_MC_USB_Base_Pan_ID()

        If _GaugeRemoved Then

            If EVDARIA_Wireless_Label.StartsWith("DB") Then
                MC_USB_Wireless_BasePan_ID(0) = "0"
                MC_USB_Wireless_BasePan_ID(1) = "0"
            Else
                MC_USB_Wireless_BasePan_ID(0) = Byte.Parse(DefaultBasePANID.Substring(0, 2), Globalization.NumberStyles.HexNumber)
                MC_USB_Wireless_BasePan_ID(1) = Byte.Parse(DefaultBasePANID.Substring(2, 2), Globalization.NumberStyles.HexNumber)
            End If
        Else
            MC_USB_Wireless_BasePan_ID(0) = Byte.Parse(MC_USB_Base_PAN_ID.Substring(0, 2), Globalization.NumberStyles.HexNumber)
            MC_USB_Wireless_BasePan_ID(1) = Byte.Parse(MC_USB_Base_PAN_ID.Substring(2, 2), Globalization.NumberStyles.HexNumber)
        End If


        For intloop As Integer = 0 To 1
            MC_USB_Configuration_Data_Array.Add(MC_USB_Wireless_BasePan_ID(intloop))
        Next


    End Sub

    ''' <summary>
    ''' Copies the channel text into one entry; it must read as a decimal number from 0 to 255 for
    ''' the Byte.Parse in MC_USB_Convert_To_Byte.
    ''' </summary>
    Private Sub Convert_MC_USB_Base_Channel_ID()

        MC_USB_Wireless_BaseChannel_ID(0) = MC_USB_Base_Channel

        MC_USB_Configuration_Data_Array.Add(MC_USB_Wireless_BaseChannel_ID(0))

    End Sub

    ''' <summary>
    ''' Adds 28 zero entries (0 To 27) after the base channel.
    ''' </summary>
    Private Sub Convert_MC_Empty_Slots_2()

        MC_USB_Futures_Data(0) = 0


        For intloop = 0 To 27
            MC_USB_Configuration_Data_Array.Add(MC_USB_Futures_Data(0))
        Next

    End Sub

    ''' <summary>
    ''' Adds UC_Futures_Data, which the standard build also uses, converted with CInt, then seven
    ''' zeros: eight entries that close the MC USB list.
    ''' </summary>
    Private Sub Convert_MC_FuturesData()

        MC__USB_Futures_Data_2 = CInt(UC_Futures_Data)

        MC_USB_Configuration_Data_Array.Add(MC__USB_Futures_Data_2)

        MC_USB_Futures_Data(0) = 0

        For intloop As Integer = 0 To 6
            MC_USB_Configuration_Data_Array.Add(MC_USB_Futures_Data(0))
        Next

    End Sub


    ''' <summary>
    ''' Converts every MC USB entry to one byte in the shared HexValues list, without the 17/19
    ''' escaping that the other two conversions apply. An empty list, as a failed build leaves it,
    ''' gives an empty HexValues, and an entry above 255 makes Byte.Parse throw.
    ''' </summary>
    Sub MC_USB_Convert_To_Byte()

        HexValues.Clear()

        Dim i As Integer
        For i = 0 To MC_USB_Configuration_Data_Array.Count - 1
            Dim HexVal As String = CStr(MC_USB_Configuration_Data_Array(i))

            HexValues.Add(Byte.Parse(MC_USB_Configuration_Data_Array(i)))

        Next


    End Sub


#End Region


End Class
