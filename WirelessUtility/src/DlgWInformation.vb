''' <summary>
''' Lists the wireless base's details (_WirelessBase set) or those of the last gauge that
''' answered (_WirelessGauge set). Both replies are lines of the form "Label.....value".
''' </summary>
Public Class DlgWInformation

    Private Sub DlgWInformation_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        LvInformation.Items.Clear()
        If _WirelessBase = True Then
            lblHeader.Text = "Wireless Base Information"
            AddReplyLines(FindBaseStationArrayInformation)
        ElseIf _WirelessGauge = True Then
            lblHeader.Text = "Wireless Gauge Information"
            AddReplyLines(wirelessArray)
        End If
    End Sub

    ''' <summary>
    ''' One row per reply line: the label before the first "..", the value after the last "..".
    ''' A line with no ".." is listed whole.
    ''' </summary>
    Private Sub AddReplyLines(replyLines As IEnumerable)
        If replyLines Is Nothing Then Exit Sub
        For Each replyLine As String In replyLines
            If String.IsNullOrWhiteSpace(replyLine) Then Continue For
            Dim lineText As String = replyLine.Trim()
            If lineText.Contains("..") Then
                LvInformation.Items.Add(New ListViewItem(New String() {lineText.Substring(0, lineText.IndexOf("..")).Trim(), lineText.Substring(lineText.LastIndexOf("..") + 2).Trim()}))
            Else
                LvInformation.Items.Add(lineText)
            End If
        Next
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        Me.Close()
    End Sub

End Class
