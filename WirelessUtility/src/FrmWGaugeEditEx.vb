' Computes a 16-bit CRC (polynomial 0x8005, zero start, MSB first) over the hex text in strInfo
' and returns it as a decimal string.
Imports System.IO.Ports

Partial Public Class FrmWGaugeEdit
    Inherits System.Windows.Forms.Form

    Private Sub btnFirmwareUpdate_Click(sender As System.Object, e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Calculate CRC16 Check sum
    ''' </summary>
    ''' <returns></returns>
    Public Function Calculate_CRC16() As String
        Dim iByte As Integer = 0
        Dim iBit As Integer = 0
        Dim iData As Integer = 0
        Dim iCRC16 As Integer = 0
        Dim iPoly As Integer = &H8005
        Dim strExchange As String
        Dim strData As String = strInfo


        ' A leading "@" limits the check to the four hex digits after it, which are two bytes.
        If strData.Chars(0) = "@" Then
            strData = strInfo.Substring(1, 4)
        End If

        ' Text starting with "q" gets no CRC, and the integer 0 comes back as the string "0".
        If strData.Chars(0) = "q" Then Return 0

        Do While iByte < strData.Length
            ' Each hex pair is one byte, shifted into the high byte so its top bit lines up with
            ' the CRC's bit 15.
            iData = CInt("&H" & strData.Chars(iByte) & strData.Chars(iByte + 1))
            iData <<= 8
            iData = iData And &HFFFF
            iBit = 0
            Do While iBit <= 7
                If ((iData Xor iCRC16) >> 15) > 0 Then
                    iCRC16 = (iCRC16 << 1) Xor iPoly
                    iCRC16 = iCRC16 And &HFFFF
                Else
                    iCRC16 <<= 1
                    iCRC16 = iCRC16 And &HFFFF
                End If
                iData <<= 1
                iData = iData And &HFFFF
                iBit += 1
            Loop
            iByte = iByte + 2
        Loop

        ' Xor with zero leaves the value unchanged, and CStr gives decimal digits, not hex.
        strExchange = CStr((iCRC16 Xor &H0))

        Return strExchange
    End Function

End Class
