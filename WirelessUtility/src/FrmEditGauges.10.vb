' Reads and writes a connected G-Force device's user, shift and line lists over serialCOMDiscover,
' driven by the gauge edit form's toolstrip buttons. Each download sends "<data_collect>", waits a
' fixed time (8 s when USBConnectionActive is False, 1 s otherwise), takes whatever ReadExisting
' returns and splits it on carriage returns. It then fills a grid from fixed fields: 0–3 for user
' names, 5 for shift, 6 for line and 7 for the ditto flag. User writes send one
' "<user,name,slot,ditto>" command per slot and count any reply holding vbAck as success. The
' handlers share strDataCOM1 as the reply buffer and UPT as the progress value shown in
' UserControl14, 15 or 16. They all run on the UI thread, so the sleeps block the form, and a
' reply too short for the fields read ends in the handler's Catch.
Partial Public Class FrmEditGauges
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds DataGridUsers from a fresh "&lt;data_collect&gt;" reply. TSUserDefaults_Click and
    ''' TSUserRefresh_Click also call it with Nothing arguments to reload the grid after their own
    ''' work. The sender and e arguments are never read, so those calls behave the same as a button
    ''' click.
    ''' </summary>
    Private Sub TSUserDownload_Click(ByVal sender As Object, ByVal e As EventArgs) Handles TSUserDownload.Click
        ' UPT is shared progress state, so it must start at zero here. Otherwise the four +20
        ' steps below would add to whatever an earlier handler left behind.
        UPT = 0
        ' Stale bytes must be cleared before the command is sent. ReadExisting later returns
        ' everything buffered, and any left-over reply text would shift every field index used
        ' below.
        serialCOMDiscover.DiscardInBuffer()
        serialCOMDiscover.DiscardOutBuffer()
        strDataCOM1 = String.Empty
        lblGridDownloadNotice.Visible = False

        ' The grid is emptied before the Try. On failure it stays empty, not half filled with the
        ' previous download.
        DataGridUsers.Rows.Clear()

        Try
            UserControl15.Visible = True
            ToolStripGaugeOptions.Enabled = False
            lblGridDownloadNotice.Visible = False
            lblGaugeEditScreenPageStatusText.Text = "Please wait.... Retrieving G-Force User Lists."
            ' DoEvents lets the status text and progress control paint now, before the long
            ' blocking sleep below freezes the message loop.
            Application.DoEvents()
            Cursor = Cursors.WaitCursor
        TSUser.Enabled = False
        Dim strArraySplitExistingCardName() As String
            ' Both branches run the same parsing. Only the wait differs: 8000 ms when
            ' USBConnectionActive is False, 1000 ms otherwise.
            If USBConnectionActive = False Then
                serialCOMDiscover.Write("<data_collect>")
                ' The fixed sleep is the only wait for the reply. Whatever has not arrived by then
                ' is missing from strDataCOM1, leaving a short array that fails at index 7 and
                ' lands in the Catch.
                Threading.Thread.Sleep(8000)
                strDataCOM1 = serialCOMDiscover.ReadExisting
                ' RemoveEmptyEntries drops empty fields, so two carriage returns in a row do not
                ' make a blank entry. That also means a device field sent empty moves every later
                ' field down one index. For example, "a_A\rb\rc\rd\r1\r2\rA\ry\r" gives eight
                ' entries: users a_A, b, c, d; index 5 "2"; index 6 "A"; index 7 "y".
                strArraySplitExistingCardName = strDataCOM1.Split(New Char() {ControlChars.Cr}, StringSplitOptions.RemoveEmptyEntries)
                UserControl15.Visible = True
                ' Exactly four user rows are added, from fields 0 to 3. UPT grows by 20 each pass,
                ' so the progress value ends at 80. Invalidate, Update and Refresh force a repaint
                ' because the sleeps keep normal painting from running.
                For t = 0 To 3
                    UPT += 20
                    UserControl15.rr = UPT
                    UserControl15.Invalidate()
                    UserControl15.Update()
                    UserControl15.Refresh()
                    ' A "_A" marker is removed before display, so "a_A" appears as "a". Replace
                    ' removes every occurrence, not just a trailing one.
                    If strArraySplitExistingCardName(t).Contains("_A") Then
                        Dim str As String = strArraySplitExistingCardName(t)
                        str = str.Replace("_A", "")
                        DataGridUsers.Rows.Add(str)
                        Threading.Thread.Sleep(1000)
                    Else
                        DataGridUsers.Rows.Add(strArraySplitExistingCardName(t))
                        Threading.Thread.Sleep(1000)
                    End If
                Next
                ' Only the exact lowercase "y" in field 7 checks chkUserDitto. Any other value,
                ' including "Y", leaves it unchecked. This checkbox is later read by
                ' TSUserUpload_Click to choose the ditto mark it sends.
                If strArraySplitExistingCardName(7) = "y" Then
                    chkUserDitto.Checked = True
                Else
                    chkUserDitto.Checked = False
                End If
                ' The success path hides the progress control and re-enables the user toolstrip
                ' actions that depend on a loaded grid.
                UserControl15.Visible = False
                Cursor = Cursors.Default
                TSUser.Enabled = True
                TSUserRefresh.Enabled = True
                TSUserDefaults.Enabled = True
                TSUserUpload.Enabled = True
                pnlEditBottom.Visible = True
                lblGaugeEditScreenPageStatusText.Text = "All G-Force User list loaded correctly."
                pnlEditBottom.BackColor = Color.LightGreen
                PicOK.Image = My.Resources.icons8_ok_40
                PicOK.Visible = True
                Application.DoEvents()
            Else
                    ' This is the same sequence as the other branch, but with a 1 s wait. The
                    ' field positions and the eight-field minimum still apply.
                    serialCOMDiscover.Write("<data_collect>")
                    Threading.Thread.Sleep(1000)
                    strDataCOM1 = serialCOMDiscover.ReadExisting
                    strArraySplitExistingCardName = strDataCOM1.Split(New Char() {ControlChars.Cr}, StringSplitOptions.RemoveEmptyEntries)
                UserControl15.Visible = True
                For t = 0 To 3
                        UPT += 20
                        UserControl15.rr = UPT
                        UserControl15.Invalidate()
                        UserControl15.Update()
                        UserControl15.Refresh()
                    If strArraySplitExistingCardName(t).Contains("_A") Then
                            Dim str As String = strArraySplitExistingCardName(t)
                            str = str.Replace("_A", "")
                            DataGridUsers.Rows.Add(str)
                            Threading.Thread.Sleep(1000)
                        Else
                            DataGridUsers.Rows.Add(strArraySplitExistingCardName(t))

                            Threading.Thread.Sleep(1000)
                        End If
                    Next
                    If strArraySplitExistingCardName(7) = "y" Then
                        chkUserDitto.Checked = True
                    Else
                        chkUserDitto.Checked = False
                    End If
                    UserControl15.Visible = False
                    Cursor = Cursors.Default
                TSUser.Enabled = True
                TSUserRefresh.Enabled = True
                TSUserDefaults.Enabled = True
                TSUserUpload.Enabled = True
                pnlEditBottom.Visible = True
                    lblGaugeEditScreenPageStatusText.Text = "All G-Force User list loaded correctly."
                    pnlEditBottom.BackColor = Color.LightGreen
                    PicOK.Image = My.Resources.icons8_ok_40
                    PicOK.Visible = True
                    Application.DoEvents()
            End If
        Catch ex As Exception
        ' Reached on any serial error or on a reply with fewer than eight fields. The grid keeps
        ' whatever rows were added before the failing index.
        Cursor = Cursors.Default
        TSUser.Enabled = True
        pnlEditBottom.BackColor = Color.Tomato
        PicOK.Image = My.Resources.icons8_cancel_40
        PicOK.Visible = True
        lblGaugeEditScreenPageStatusText.Text = "The G-Force User List did not download correctly. Please reload the G-Force User List......"


            End Try
    End Sub
    ''' <summary>
    ''' Writes the default names user1 to user4 into slots 1 to 4 with ditto "n", then reloads the
    ''' grid from the device. This shows what the device actually stored, not what was sent.
    ''' </summary>
    Private Sub TSUserDefaults_Click(sender As Object, e As EventArgs) Handles TSUserDefaults.Click
        Try
            UPT = 0
            Dim userindex As String
            Dim intindex As Integer
            UserControl15.Visible = True
            For i As Integer = 0 To 3
                UPT += 20
                UserControl15.rr = UPT
                UserControl15.Invalidate()
                UserControl15.Update()
                UserControl15.Refresh()
                serialCOMDiscover.DiscardInBuffer()
                serialCOMDiscover.DiscardOutBuffer()
                ' The four If tests map the loop index 0–3 to the names "user1"–"user4".
                If i = 0 Then
                    userindex = "user1"
                End If
                If i = 1 Then
                    userindex = "user2"
                End If
                If i = 2 Then
                    userindex = "user3"
                End If
                If i = 3 Then
                    userindex = "user4"
                End If
                ' intindex starts at the Integer default of 0 and is incremented before use. The
                ' slots sent are therefore 1, 2, 3 and 4, one higher than i.
                intindex += 1
                Dim Dittoindex As String
                Dittoindex = "n"
                ' For i = 0 this sends "<user,user1,1,n>". Each slot is a separate command with
                ' its own 1 s wait and ACK check.
                serialCOMDiscover.Write("<user," & userindex & "," & intindex & "," & Dittoindex & ">")
                    Threading.Thread.Sleep(1000)
                    strDataCOM1 = serialCOMDiscover.ReadExisting
                    ' vbAck is the ASCII ACK character. A reply holding it anywhere counts as
                    ' success.
                    If strDataCOM1.Contains(vbAck) Then
                        lblGaugeEditScreenPageStatusText.Text = "G-Force Username Defaults Updated.............."
                    pnlEditBottom.BackColor = Color.LightGreen
                    PicOK.Image = My.Resources.icons8_ok_40
                    PicOK.Visible = True
                        Application.DoEvents()
                    Else
                    Cursor = Cursors.Default
                    pnlEditBottom.BackColor = Color.Tomato
                    PicOK.Image = My.Resources.icons8_cancel_40
                    PicOK.Visible = True
                    lblGaugeEditScreenPageStatusText.Text = "No Response from the G-Force."
                    Application.DoEvents()
                        ' The first missing ACK stops the loop. Slots already written keep their
                        ' new defaults, and the grid is not reloaded.
                        Exit Sub
                    End If

            Next

                ' The grid is cleared and the download is re-run only after all four slots were
                ' acknowledged.
                DataGridUsers.Rows.Clear()
            UserControl15.Visible = False
            TSUserDownload_Click(Nothing, Nothing)
        Catch ex As Exception
            Cursor = Cursors.Default
            pnlEditBottom.BackColor = Color.Tomato
            PicOK.Image = My.Resources.icons8_cancel_40
            PicOK.Visible = True
            lblGaugeEditScreenPageStatusText.Text = "There was an issue with the command being set to the device."
            Application.DoEvents()
            UPT = 0
            UserControl15.Visible = False
        End Try

    End Sub
    ''' <summary>
    ''' Re-downloads the user list. Hiding the progress control and zeroing UPT first gives the
    ''' download a fresh start.
    ''' </summary>
    Private Sub TSUserRefresh_Click(sender As Object, e As EventArgs) Handles TSUserRefresh.Click
        Try
            UPT = 0
            UserControl15.Visible = False
            DataGridUsers.Rows.Clear()
            TSUserDownload_Click(Nothing, Nothing)
        Catch ex As Exception
            Cursor = Cursors.Default
            pnlEditBottom.BackColor = Color.Tomato
            PicOK.Image = My.Resources.icons8_cancel_40
            PicOK.Visible = True
            lblGaugeEditScreenPageStatusText.Text = "There was an issue with the command being set to the device."
            Application.DoEvents()
        End Try
    End Sub
    ''' <summary>
    ''' Sends every grid row to the device as a user slot, in row order. Each row waits 1 s for an
    ''' ACK, and the upload stops at the first failure.
    ''' </summary>
    Private Sub TSUserUpload_Click(sender As Object, e As EventArgs) Handles TSUserUpload.Click
        Try
            UPT = 0
            UserControl15.Visible = True
            ' The loop walks every row in DataGridUsers, not a fixed four. UPT grows by 20 per
            ' row, so four rows end at 80.
            For t = 0 To DataGridUsers.RowCount - 1
                UPT += 20
                UserControl15.rr = UPT
                UserControl15.Invalidate()
                UserControl15.Update()
                UserControl15.Refresh()

                serialCOMDiscover.DiscardInBuffer()
                serialCOMDiscover.DiscardOutBuffer()
                ' A VB local declared inside a loop without an initializer keeps its value between
                ' passes. intuser therefore counts 1, 2, 3… and equals the row index plus one.
                Dim intuser As Integer
                intuser += 1
                ' An empty name cell stops the upload with an error. Rows before it have already
                ' been sent and acknowledged.
                If Not DataGridUsers.Rows(t).Cells(0).Value = "" Then
                    Dim userindex As String
                    userindex = DataGridUsers.Rows(t).Cells(0).Value
                    Dim dittoMark As String
                    ' The same ditto mark goes to every slot, taken from one checkbox. It cannot
                    ' differ per user.
                    If chkUserDitto.Checked = True Then
                        dittoMark = "y"
                    Else
                        dittoMark = "n"
                    End If
                    ' For row 0 holding "X" with chkUserDitto checked, this sends "<user,X,1,y>".
                    ' The name is sent exactly as it appears in the cell.
                    serialCOMDiscover.Write("<user," & userindex & "," & intuser & "," & dittoMark & ">")
                    Threading.Thread.Sleep(1000)
                    strDataCOM1 = serialCOMDiscover.ReadExisting
                    ' Success is judged per row, and the green status is repainted after each one.
                    ' The final colour therefore reflects only the last row sent.
                    If strDataCOM1.Contains(vbAck) Then
                        lblGaugeEditScreenPageStatusText.Text = "G-Force Username Defaults Updated.............."
                        pnlEditBottom.BackColor = Color.LightGreen
                        PicOK.Image = My.Resources.icons8_ok_40
                        PicOK.Visible = True
                        Application.DoEvents()
                    Else
                        Cursor = Cursors.Default
                        pnlEditBottom.BackColor = Color.Tomato
                        PicOK.Image = My.Resources.icons8_cancel_40
                        PicOK.Visible = True
                        lblGaugeEditScreenPageStatusText.Text = "No Response from the G-Force."
                        Application.DoEvents()
                        UPT = 0
                        UserControl15.Visible = False
                        Exit Sub
                    End If

                Else
                    Cursor = Cursors.Default
                    pnlEditBottom.BackColor = Color.Tomato
                    PicOK.Image = My.Resources.icons8_cancel_40
                    PicOK.Visible = True
                    lblGaugeEditScreenPageStatusText.Text = "A username must be listed in the grid in order to update."
                    Application.DoEvents()
                    UPT = 0
                    UserControl15.Visible = False
                    Exit Sub
                End If
            Next
            ' This is reached only when every row was acknowledged. It resets the progress state
            ' for the next action.
            UPT = 0
            UserControl15.Visible = False
        Catch ex As Exception
            Cursor = Cursors.Default
            pnlEditBottom.BackColor = Color.Tomato
            PicOK.Image = My.Resources.icons8_cancel_40
            PicOK.Visible = True
            lblGaugeEditScreenPageStatusText.Text = "There was an issue with the command being set to the device."
            Application.DoEvents()
            UPT = 0
            UserControl15.Visible = False
        End Try
    End Sub
    ''' <summary>
    ''' Shows the check state as "&lt;ON&gt;" or "&lt;OFF&gt;" in lblGaugeIDONOFF. The label is made
    ''' visible in both cases.
    ''' </summary>
    Private Sub chkGaugeID_CheckedChanged(sender As Object, e As EventArgs) Handles chkGaugeID.CheckedChanged
        If chkGaugeID.Checked = True Then
            lblGaugeIDONOFF.Visible = True
            lblGaugeIDONOFF.Text = "<ON>"
        Else
            lblGaugeIDONOFF.Text = "<OFF>"
            lblGaugeIDONOFF.Visible = True
            ' Setting Checked to False again does not raise CheckedChanged a second time, because
            ' the value does not change.
            chkGaugeID.Checked = False
        End If
    End Sub
    ''' <summary>
    ''' Mirrors ChkGaugeCOM in lblGaugeCOMONOFF and keeps the two options exclusive: turning it on
    ''' clears and disables ChkAngleRestest.
    ''' </summary>
    Private Sub ChkGaugeCOM_CheckedChanged(sender As Object, e As EventArgs) Handles ChkGaugeCOM.CheckedChanged
        If ChkGaugeCOM.Checked = True Then
            lblGaugeCOMONOFF.Visible = True
            lblGaugeCOMONOFF.Text = "<ON>"
            ' Unchecking ChkGaugeCOM does not re-enable ChkAngleRestest in this handler, so it
            ' stays disabled afterwards.
            ChkAngleRestest.Checked = False
            ChkAngleRestest.Enabled = False
        Else
            lblGaugeCOMONOFF.Text = "<OFF>"
            lblGaugeCOMONOFF.Visible = True
            ChkGaugeCOM.Checked = False
        End If
    End Sub
    ''' <summary>
    ''' Fills DataGridShifts with three rows, numbered 1 to 3, from field 5 of the
    ''' "&lt;data_collect&gt;" reply. At most one row is ticked.
    ''' </summary>
    Private Sub TSShiftDownload_Click(ByVal sender As Object, ByVal e As EventArgs) Handles TSShiftDownload.Click
        ' At most one of these three flags becomes True, chosen by the Select Case on field 5.
        Dim onescratch As Boolean = False
        Dim twoscratch As Boolean = False
        Dim threescratch As Boolean = False
        serialCOMDiscover.DiscardInBuffer()
        serialCOMDiscover.DiscardOutBuffer()
        strDataCOM1 = String.Empty
        lblGridDownloadNotice.Visible = False

        DataGridShifts.Rows.Clear()
        Try
            UPT = 0
            UserControl14.Visible = True
            lblGridDownloadNotice.Visible = False
            lblGaugeEditScreenPageStatusText.Text = "Please wait.... Retrieving G-Force Shift Lists."
            Application.DoEvents()
            Cursor = Cursors.WaitCursor
            TSUser.Enabled = False
            ' As with users, a reply with too few fields throws. Here fewer than six entries is
            ' enough to fail.
            If USBConnectionActive = False Then
                serialCOMDiscover.Write("<data_collect>")
                Threading.Thread.Sleep(8000)
                strDataCOM1 = serialCOMDiscover.ReadExisting
                Dim strArraySplitExistingCardName() As String
                strArraySplitExistingCardName = strDataCOM1.Split(New Char() {ControlChars.Cr}, StringSplitOptions.RemoveEmptyEntries)
                UserControl14.Visible = True

                ' Field 5 must be exactly "1", "2" or "3". Any other value leaves all three flags
                ' False, and every shift row is added unticked.
                Select Case strArraySplitExistingCardName(5)
                    Case "1"
                        onescratch = True
                    Case "2"
                        twoscratch = True
                    Case "3"
                        threescratch = True
                End Select
                ' Example: with field 5 equal to "2", the rows added are (1, False), (2, True) and
                ' (3, False). UPT grows by 20 per row and ends at 60.
                For t = 1 To 3
                    ' bool keeps its value across passes, but every pass assigns it before use, so
                    ' no earlier value leaks into a row.
                    Dim bool As Boolean
                    Dim intval As String
                    If t = 1 Then
                        If onescratch = True Then
                            bool = True
                        Else
                            bool = False
                        End If
                    End If
                    If t = 2 Then
                        If twoscratch = True Then
                            bool = True
                        Else
                            bool = False
                        End If
                    End If
                    If t = 3 Then
                        If threescratch = True Then
                            bool = True
                        Else
                            bool = False
                        End If
                    End If
                    ' intval is a String, so the first grid column receives "1", "2" and "3" as
                    ' text.
                    intval = t
                    UPT += 20
                    UserControl14.rr = UPT
                    UserControl14.Invalidate()
                    UserControl14.Update()
                    UserControl14.Refresh()
                    DataGridShifts.Rows.Add(intval, bool)
                    Threading.Thread.Sleep(500)
                Next
                UserControl14.Visible = False
                Cursor = Cursors.Default
                TSUser.Enabled = True
                TSShiftReset.Enabled = True
                TSShiftUpload.Enabled = True
                pnlEditBottom.Visible = True
                lblGaugeEditScreenPageStatusText.Text = "All G-Force User list loaded correctly."
                pnlEditBottom.BackColor = Color.LightGreen
                PicOK.Image = My.Resources.icons8_ok_40
                PicOK.Visible = True
                Application.DoEvents()
            Else
                serialCOMDiscover.Write("<data_collect>")
                Threading.Thread.Sleep(1000)
                strDataCOM1 = serialCOMDiscover.ReadExisting
                Dim strArraySplitExistingCardName() As String
                strArraySplitExistingCardName = strDataCOM1.Split(New Char() {ControlChars.Cr}, StringSplitOptions.RemoveEmptyEntries)
                UserControl14.Visible = True

                Select Case strArraySplitExistingCardName(5)
                    Case "1"
                        onescratch = True
                    Case "2"
                        twoscratch = True
                    Case "3"
                        threescratch = True
                End Select
                For t = 1 To 3
                    Dim bool As Boolean
                    Dim intval As String
                    If t = 1 Then
                        If onescratch = True Then
                            bool = True
                        Else
                            bool = False
                        End If
                    End If
                    If t = 2 Then
                        If twoscratch = True Then
                            bool = True
                        Else
                            bool = False
                        End If
                    End If
                    If t = 3 Then
                        If threescratch = True Then
                            bool = True
                        Else
                            bool = False
                        End If
                    End If
                    intval = t
                    UPT += 20
                    UserControl14.rr = UPT
                    UserControl14.Invalidate()
                    UserControl14.Update()
                    UserControl14.Refresh()
                    DataGridShifts.Rows.Add(intval, bool)
                    Threading.Thread.Sleep(500)
                Next
                UserControl14.Visible = False
                Cursor = Cursors.Default
                TSUser.Enabled = True
                TSShiftReset.Enabled = True
                TSShiftUpload.Enabled = True
                pnlEditBottom.Visible = True
                lblGaugeEditScreenPageStatusText.Text = "All G-Force User list loaded correctly."
                pnlEditBottom.BackColor = Color.LightGreen
                PicOK.Image = My.Resources.icons8_ok_40
                PicOK.Visible = True
                Application.DoEvents()
            End If
            ' The shift defaults action is enabled only after either branch finished without an
            ' exception.
            TSShiftDefaults.Enabled = True

        Catch ex As Exception
            Cursor = Cursors.Default
            TSUser.Enabled = True
            pnlEditBottom.BackColor = Color.Tomato
            PicOK.Image = My.Resources.icons8_cancel_40
            PicOK.Visible = True
            lblGaugeEditScreenPageStatusText.Text = "The G-Force Shift did not download correctly. Please reload the G-Force Lists...."
        End Try
    End Sub
    ''' <summary>
    ''' Fills DataGridLines with six rows, labelled 1, 2, 3, A, B and C, from field 6 of the reply.
    ''' The reply must have at least seven entries.
    ''' </summary>
    Private Sub TSLineDownloads_Click(ByVal sender As Object, ByVal e As EventArgs) Handles TSLineDownloads.Click
        ' The six flags are set only by the two Select Case blocks below. Checked is reused on
        ' each pass to hold the state of the row being added.
        Dim chk1, chk2, chk3, chkA, chkB, chkC, Checked As Boolean
        serialCOMDiscover.DiscardInBuffer()
        serialCOMDiscover.DiscardOutBuffer()
        strDataCOM1 = String.Empty
        lblGridDownloadNotice.Visible = False

        DataGridLines.Rows.Clear()
        Dim val As String
        Try
            UPT = 0
            UserControl16.Visible = True
            lblGridDownloadNotice.Visible = False
            lblGaugeEditScreenPageStatusText.Text = "Please wait.... Retrieving G-Force Line Lists."
            Application.DoEvents()
            Cursor = Cursors.WaitCursor
            TSUser.Enabled = False
            If USBConnectionActive = False Then
                serialCOMDiscover.Write("<data_collect>")
                Threading.Thread.Sleep(8000)
                strDataCOM1 = serialCOMDiscover.ReadExisting
                Dim strArraySplitExistingCardName() As String
                strArraySplitExistingCardName = strDataCOM1.Split(New Char() {ControlChars.Cr}, StringSplitOptions.RemoveEmptyEntries)
                UserControl16.Visible = True
                ' Both Select Case blocks test the same single field. At most one of the six flags
                ' can end up True.
                Select Case strArraySplitExistingCardName(6)
                    Case "1"
                        chk1 = True
                    Case "2"
                        chk2 = True
                    Case "3"
                        chk3 = True
                End Select
                ' The second block covers the letter values, so field 6 may be a digit or a
                ' letter.
                Select Case strArraySplitExistingCardName(6)
                    Case "A"
                        chkA = True
                    Case "B"
                        chkB = True
                    Case "C"
                        chkC = True
                End Select
                ' Passes 1–3 label rows with the number t, and passes 4–6 use the letters A to C.
                ' Example: with field 6 equal to "B", only row B is ticked.
                For t = 1 To 6
                    If t = 1 Then
                        If chk1 = True Then
                            Checked = True
                        Else
                            Checked = False
                        End If
                        val = t
                    End If
                    If t = 2 Then
                        If chk2 = True Then
                            Checked = True
                        Else
                            Checked = False
                        End If
                        val = t
                    End If
                    If t = 3 Then
                        If chk3 = True Then
                            Checked = True
                        Else
                            Checked = False
                        End If
                        val = t
                    End If
                    If t = 4 Then
                        If chkA = True Then
                            Checked = True
                        Else
                            Checked = False
                        End If
                        val = "A"
                    End If
                    If t = 5 Then
                        If chkB = True Then
                            Checked = True
                        Else
                            Checked = False
                        End If
                        val = "B"
                    End If
                    If t = 6 Then
                        If chkC = True Then
                            Checked = True
                        Else
                            Checked = False
                        End If
                        val = "C"
                    End If
                    ' Six steps of 15 take the progress value to 90.
                    UPT += 15
                    UserControl16.rr = UPT
                    UserControl16.Invalidate()
                    UserControl16.Update()
                    UserControl16.Refresh()
                    ' val and Checked are set on every pass before this call, so each row gets its
                    ' own label and state.
                    DataGridLines.Rows.Add(val, Checked)
                    Threading.Thread.Sleep(500)
                Next
                UserControl16.Visible = False
                Cursor = Cursors.Default
                TSLine.Enabled = True
                TSLineReset.Enabled = True
                TSLineUploads.Enabled = True
                pnlEditBottom.Visible = True
                lblGaugeEditScreenPageStatusText.Text = "All G-Force Lines loaded correctly."
                pnlEditBottom.BackColor = Color.LightGreen
                PicOK.Image = My.Resources.icons8_ok_40
                PicOK.Visible = True
                Application.DoEvents()
            Else
                ' This branch repeats the parsing with a 1 s wait instead of 8 s.
                serialCOMDiscover.Write("<data_collect>")
                Threading.Thread.Sleep(1000)
                strDataCOM1 = serialCOMDiscover.ReadExisting
                Dim strArraySplitExistingCardName() As String
                strArraySplitExistingCardName = strDataCOM1.Split(New Char() {ControlChars.Cr}, StringSplitOptions.RemoveEmptyEntries)
                UserControl16.Visible = True
                Select Case strArraySplitExistingCardName(6)
                    Case "1"
                        chk1 = True
                    Case "2"
                        chk2 = True
                    Case "3"
                        chk3 = True
                End Select
                Select Case strArraySplitExistingCardName(6)
                    Case "A"
                        chkA = True
                    Case "B"
                        chkB = True
                    Case "C"
                        chkC = True
                End Select
                For t = 1 To 6
                    If t = 1 Then
                        If chk1 = True Then
                            Checked = True
                        Else
                            Checked = False
                        End If
                        val = t
                    End If
                    If t = 2 Then
                        If chk2 = True Then
                            Checked = True
                        Else
                            Checked = False
                        End If
                        val = t
                    End If
                    If t = 3 Then
                        If chk3 = True Then
                            Checked = True
                        Else
                            Checked = False
                        End If
                        val = t
                    End If
                    If t = 4 Then
                        If chkA = True Then
                            Checked = True
                        Else
                            Checked = False
                        End If
                        val = "A"
                    End If
                    If t = 5 Then
                        If chkB = True Then
                            Checked = True
                        Else
                            Checked = False
                        End If
                        val = "B"
                    End If
                    If t = 6 Then
                        If chkC = True Then
                            Checked = True
                        Else
                            Checked = False
                        End If
                        val = "C"
                    End If
                    UPT += 15
                    UserControl16.rr = UPT
                    UserControl16.Invalidate()
                    UserControl16.Update()
                    UserControl16.Refresh()
                    DataGridLines.Rows.Add(val, Checked)
                    Threading.Thread.Sleep(500)
                Next
                UserControl16.Visible = False
                Cursor = Cursors.Default
                TSLine.Enabled = True
                TSLineReset.Enabled = True
                TSLineUploads.Enabled = True
                pnlEditBottom.Visible = True
                lblGaugeEditScreenPageStatusText.Text = "All G-Force Lines loaded correctly."
                pnlEditBottom.BackColor = Color.LightGreen
                PicOK.Image = My.Resources.icons8_ok_40
                PicOK.Visible = True
                Application.DoEvents()
            End If
            ' After either branch succeeds, the line defaults and all user toolstrip actions are
            ' re-enabled.
            TSLineDefaults.Enabled = True
            Cursor = Cursors.Default
            TSUser.Enabled = True
            TSUserRefresh.Enabled = True
            TSUserDefaults.Enabled = True
            TSUserUpload.Enabled = True
            pnlEditBottom.Visible = True
        Catch ex As Exception
            ' A serial error or a reply with fewer than seven fields ends here. Rows added before
            ' the failure stay in the grid.
            Cursor = Cursors.Default
            TSUser.Enabled = True
            pnlEditBottom.BackColor = Color.Tomato
            PicOK.Image = My.Resources.icons8_cancel_40
            PicOK.Visible = True
            lblGaugeEditScreenPageStatusText.Text = "The G-Force Line command did not download correctly. Please reload the G-Force Lists...."
        End Try

    End Sub
End Class
