Imports Xunit

Namespace Wireless_Utility.Tests

    ''' <summary>
    ''' Every test here works on shared module-level state (strDataCOM1, the gauge-info values, the
    ''' data lists), so each one sets the inputs it reads instead of relying on another test having
    ''' run first.
    ''' </summary>
    Public Class GlobalVariablesTests

        <Fact>
        Public Sub InfoReplyFillsTheGaugeInformation()
            ' The reply is split on CR into fields 0 to 26. The model is field 5, the label field
            ' 6 and the force units field 8. Range(10, 14) yields f10 through f23 at indexes 10 to
            ' 23, so "f17" lands at the timeout's index 17 and "2.1" at 24.
            strDataCOM1 = "INFO" & vbCr & "4.8" & vbCr & "2024-03-01 10:00:00" & vbCr & "3" & vbCr &
                "G-FORCE" & vbCr & "GF12345" & vbCr & "LINE 3" & vbCr & "x" & vbCr & "m" & vbCr & "e" & vbCr &
                String.Join(vbCr, Enumerable.Range(10, 14).Select(Function(i) "f" & i)) & vbCr &
                "2.1" & vbCr & "l" & vbCr & "n" & vbCr

            Assert.True(GWHIZInfoCommand())

            Assert.Equal("4.8", GaugeInfoFirmware)
            Assert.Equal("GF12345", GaugeInfoModel)
            Assert.Equal("LINE 3", GaugeInfoLabel)
            Assert.Equal("m", GaugeInfoForceUnits)
            Assert.Equal("f17", GaugeInfoTimeout)
            Assert.Equal("2.1", GaugeInfoRadioVersion)
            Assert.Equal("INLINE", GaugeInfoMode)
        End Sub

        <Fact>
        Public Sub FrameEscapesEachFlowControlByteByItsOwnPair()
            ' The list is shared and keeps values between tests, so it is cleared before the four
            ' test values go in.
            MM_Configuration_Data_Array.Clear()
            MM_Configuration_Data_Array.AddRange({"126", "17", "19", "5"})
            Call New WSend_Parameters_to_Mobile_Device().convert_To_Byte()
            ' 126 passes through unchanged. 17 and 19 each become 0x7D followed by the byte XOR
            ' 0x20: 0x11 gives 0x31 and 0x13 gives 0x33. The final 5 is left as it is.
            Assert.Equal(New Byte() {126, &H7D, &H31, &H7D, &H33, 5}, HexValues.ToArray())
        End Sub

        <Fact>
        Public Sub ShortReplyIsNoGaugeInformation()
            ' This reply has only two CR/LF fields, so there is no INFO layout to read from it.
            strDataCOM1 = "CONN" & vbCr & vbLf & "GFORCE01GF12345" & vbCr & vbLf
            Assert.False(GWHIZInfoCommand())
            ' An earlier successful parse in the same process may already have set the model, so
            ' an empty model here means a failed parse must not leave the old value in place.
            Assert.Equal(String.Empty, GaugeInfoModel)
        End Sub

        <Fact>
        Public Sub DataCollectKeepsTheListsAndTheRange()
            ' The port starts closed, so no port left open by an earlier test is involved in the
            ' call.
            serialCOMDiscover.Close()
            ' There are twelve fields, indexes 0 to 11. The asserts check the first field, the
            ' last field, and the two fields on each side of the "2" to "B" step.
            strDataCOM1 = "ANN_A" & vbCr & "BOB" & vbCr & "CARL" & vbCr & "DAVE" & vbCr & "4" & vbCr & "2" & vbCr &
                "B" & vbCr & "y" & vbCr & "8" & vbCr & "9" & vbCr & "10" & vbCr & "0.25" & vbCr

            DataCollect()

            Assert.Equal("ANN_A", _BLEGaugeDataCollect(0))
            Assert.Equal("2", _BLEGaugeDataCollect(5))
            Assert.Equal("B", _BLEGaugeDataCollect(6))
            Assert.Equal("0.25", _BLEGaugeDataCollect(11))
        End Sub

        <Fact>
        Public Sub GaugeClockInTimeIsLeftAlone()
            serialCOMDiscover.Close()
            ' A clock only 20 seconds behind counts as in time. CheckTimeSync returns True even
            ' though the port is closed, which shows it sends no set command in this case.
            _BLEAppArrayMessageINFO = {"INFO", "4.8", Date.Now.AddSeconds(-20).ToString("yyyy-MM-dd HH:mm:ss")}
            Assert.True(CheckTimeSync())

            ' Set from a 12-hour hour, the gauge may stand 12 hours off and still be right.
            _BLEAppArrayMessageINFO = {"INFO", "4.8", Date.Now.AddHours(-12).ToString("yyyy-MM-dd HH:mm:ss")}
            Assert.True(CheckTimeSync())
        End Sub

        <Fact>
        Public Sub GaugeClockOffIsSetAndFailsWithoutThePort()
            serialCOMDiscover.Close()
            ' At 30 minutes behind, the clock is outside the tolerance, so CheckTimeSync tries to
            ' set it. The port closed just above makes that attempt fail, and the result is False.
            _BLEAppArrayMessageINFO = {"INFO", "4.8", Date.Now.AddMinutes(-30).ToString("yyyy-MM-dd HH:mm:ss")}
            Assert.False(CheckTimeSync())
        End Sub

    End Class

End Namespace
