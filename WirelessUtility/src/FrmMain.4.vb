' Handles the per-slot buttons of the main form for up to eight gauges. The delete buttons send an
' erase command for the gauge named in the slot's label and hide that slot's controls. The info
' buttons request gauge information and then open a DlgGaugeInfo window. On the serial path, every
' handler follows the same order on the shared serialCOMDiscover port: detach DataReceivedHandler,
' show UserControl11 and a green status panel, write the command, wait on the UI thread while
' stepping the shared UPT counter (slot 2's info button uses a fixed 5-second sleep instead),
' drain the port into strDataCOM1, then call GWHIZInfoCommand and ListenToDongle. Only the slot 1
' buttons check lblStatus for an active USB connection, and they take a different path in that
' case.
Imports System.Threading
Imports System.IO.Ports
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win
Imports System.Drawing.Printing
Imports Infragistics.Win.UltraWinTabControl
Imports Microsoft.VisualBasic.PowerPacks
Imports System.Security.Permissions
Imports System.Threading.Thread
Imports WinFormAnimation

Partial Public Class FrmMain
    Inherits System.Windows.Forms.Form

#Region "Buttons Downloading"

    ''' <summary>
    ''' Slot 1 delete. With an active USB connection it only opens a confirmation dialog and writes
    ''' nothing to the port. Any other status takes the serial erase path, which is the only path
    ''' slots 2 to 8 have.
    ''' </summary>
    Private Sub btnConDelete1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnConDelete1.Click

        ' This is an exact, case-sensitive match on the label text, so any other wording in
        ' lblStatus sends the handler down the serial erase path.
        If lblStatus.Text = "USB Connection Active" Then
            ' The dialog is shown non-modally, so this handler returns at once without waiting for
            ' the user's answer.
            Dim frm As New DlgDataDownloadConfirmation
            frm.Show()
        Else
            ' With the handler detached, DataReceived no longer runs DataReceivedHandler during
            ' the wait, and nothing in this method reads the port until the ReadExisting call
            ' after the loop.
            RemoveHandler serialCOMDiscover.DataReceived, AddressOf DataReceivedHandler
            UserControl11.Visible = True
            ' Nothing in this method restores the panel colour, so it stays light green after the
            ' handler returns.
            PnlMainStatus.BackColor = Color.LightGreen
            lblMainStatusText.Text = "Downloading G-Force properties......."
            ' DoEvents pumps pending messages so the progress control, green panel and status text
            ' paint now, because the Thread.Sleep calls below block the UI thread.
            Call Application.DoEvents()
            Me.Cursor = Cursors.WaitCursor

            ' An empty label skips the erase command and the hiding of controls, but the wait, the
            ' read and the GWHIZInfoCommand and ListenToDongle calls still run.
            If lblGauge1.Text <> String.Empty Then
                'Move of delete this gauge
                serialCOMDiscover.Write("eraseg," & lblGauge1.Text & vbCr)
                ' The command written just above is "eraseg," plus the label text plus a carriage
                ' return; for example, a label of 1234 sends eraseg,1234 followed by CR. This
                ' message replaces the downloading text right after Write returns, before any
                ' reply is read.
                lblMainStatusText.Text = "The Gauge is now removed from the Gaugelist."
                ' All seven controls of the slot are hidden, including this delete button, so the
                ' slot cannot be clicked again. Their Text values are left as they were.
                lblGaugeConnection1.Visible = False
                lblGauge1.Visible = False
                btnConnDis1.Visible = False
                btnSettings1.Visible = False
                btnConDelete1.Visible = False
                btnGaugeInfo1.Visible = False
                btnMessages1.Visible = False
            End If

            ' UPT is shared and is only ever raised here, never reset. Do...Loop While always runs
            ' the body at least once. Starting from 0 it runs nine times (10, 20 ... 90), about 27
            ' seconds of sleep. If UPT is already 80 or more, for example left at 90 by an earlier
            ' press, it runs once, about 3 seconds.
            Do
                Me.Cursor = Cursors.WaitCursor
                UPT += 10
                ' Each step copies UPT into UserControl11.rr. Invalidate, Update and Refresh then
                ' force a synchronous repaint, since the message loop cannot run while the thread
                ' sleeps.
                UserControl11.rr = UPT
                UserControl11.Invalidate()
                UserControl11.Update()
                UserControl11.Refresh()
                ' Three seconds per step is the only pacing for the device's reply. The code never
                ' checks how many bytes have arrived before reading.
                Thread.Sleep(3000)
            Loop While UPT < 90
            ' ReadExisting returns whatever is in the receive buffer at this moment, possibly an
            ' empty string, and overwrites strDataCOM1 before GWHIZInfoCommand is called.
            strDataCOM1 = serialCOMDiscover.ReadExisting
            GWHIZInfoCommand()
            ListenToDongle()
            UserControl11.Visible = False
            Me.Cursor = Cursors.Default
        End If
    End Sub

    ''' <summary>
    ''' Slots 2 to 8 repeat slot 1's serial path with their own numbered controls and no USB check.
    ''' Any change to this sequence has to be made in each of these handlers separately.
    ''' </summary>
    Private Sub btnConDelete2_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnConDelete2.Click
        RemoveHandler serialCOMDiscover.DataReceived, AddressOf DataReceivedHandler
        UserControl11.Visible = True
        PnlMainStatus.BackColor = Color.LightGreen
        lblMainStatusText.Text = "Downloading G-Force properties......."
        Call Application.DoEvents()
        Me.Cursor = Cursors.WaitCursor

        If lblGauge2.Text <> String.Empty Then
            'Move of delete this gauge
            serialCOMDiscover.Write("eraseg," & lblGauge2.Text & vbCr)
            lblMainStatusText.Text = "The Gauge is now removed from the Gaugelist."
            lblGaugeConnection2.Visible = False
            lblGauge2.Visible = False
            btnConnDis2.Visible = False
            btnSettings2.Visible = False
            btnConDelete2.Visible = False
            btnGaugeInfo2.Visible = False
            btnMessages2.Visible = False
        End If

        ' The loop ends once UPT reaches 90 or more after an increment. Because the counter is
        ' shared with every handler here, the length of this wait depends on which buttons were
        ' pressed earlier.
        Do
            Me.Cursor = Cursors.WaitCursor
            UPT += 10
            UserControl11.rr = UPT
            UserControl11.Invalidate()
            UserControl11.Update()
            UserControl11.Refresh()
            Thread.Sleep(3000)
        Loop While UPT < 90
        strDataCOM1 = serialCOMDiscover.ReadExisting
        GWHIZInfoCommand()
        ListenToDongle()
        UserControl11.Visible = False
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Slot 3 delete is the same as slot 2 except that it reads lblGauge3 and hides the slot 3
    ''' controls.
    ''' </summary>
    Private Sub btnConDelete3_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnConDelete3.Click
        RemoveHandler serialCOMDiscover.DataReceived, AddressOf DataReceivedHandler
        UserControl11.Visible = True
        PnlMainStatus.BackColor = Color.LightGreen
        lblMainStatusText.Text = "Downloading G-Force properties......."
        Call Application.DoEvents()
        Me.Cursor = Cursors.WaitCursor

        If lblGauge3.Text <> String.Empty Then
            'Move of delete this gauge
            serialCOMDiscover.Write("eraseg," & lblGauge3.Text & vbCr)
            lblMainStatusText.Text = "The Gauge is now removed from the Gaugelist."
            lblGaugeConnection3.Visible = False
            lblGauge3.Visible = False
            btnConnDis3.Visible = False
            btnSettings3.Visible = False
            btnConDelete3.Visible = False
            btnGaugeInfo3.Visible = False
            btnMessages3.Visible = False
        End If

        Do
            Me.Cursor = Cursors.WaitCursor
            UPT += 10
            UserControl11.rr = UPT
            UserControl11.Invalidate()
            UserControl11.Update()
            UserControl11.Refresh()
            Thread.Sleep(3000)
        Loop While UPT < 90
        strDataCOM1 = serialCOMDiscover.ReadExisting
        GWHIZInfoCommand()
        ListenToDongle()
        UserControl11.Visible = False
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub btnConDelete4_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnConDelete4.Click
        RemoveHandler serialCOMDiscover.DataReceived, AddressOf DataReceivedHandler
        UserControl11.Visible = True
        PnlMainStatus.BackColor = Color.LightGreen
        lblMainStatusText.Text = "Downloading G-Force properties......."
        Call Application.DoEvents()
        Me.Cursor = Cursors.WaitCursor

        ' From slot 4 on, the label text is wrapped in parentheses before concatenation, which
        ' builds the same command string as in slots 1 to 3.
        If lblGauge4.Text <> String.Empty Then
            'Move of delete this gauge
            serialCOMDiscover.Write("eraseg," & (lblGauge4.Text) & vbCr)
            lblMainStatusText.Text = "The Gauge is now removed from the Gaugelist."
            lblGaugeConnection4.Visible = False
            lblGauge4.Visible = False
            btnConnDis4.Visible = False
            btnSettings4.Visible = False
            btnConDelete4.Visible = False
            btnGaugeInfo4.Visible = False
            btnMessages4.Visible = False
        End If

        Do
            Me.Cursor = Cursors.WaitCursor
            UPT += 10
            UserControl11.rr = UPT
            UserControl11.Invalidate()
            UserControl11.Update()
            UserControl11.Refresh()
            Thread.Sleep(3000)
        Loop While UPT < 90
        strDataCOM1 = serialCOMDiscover.ReadExisting
        GWHIZInfoCommand()
        ListenToDongle()
        UserControl11.Visible = False
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Slot 5 delete uses the same erase, wait and read sequence, applied to lblGauge5 and its slot
    ''' controls.
    ''' </summary>
    Private Sub btnConDelete5_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnConDelete5.Click
        RemoveHandler serialCOMDiscover.DataReceived, AddressOf DataReceivedHandler
        UserControl11.Visible = True
        PnlMainStatus.BackColor = Color.LightGreen
        lblMainStatusText.Text = "Downloading G-Force properties......."
        Call Application.DoEvents()
        Me.Cursor = Cursors.WaitCursor

        If lblGauge5.Text <> String.Empty Then
            'Move of delete this gauge
            serialCOMDiscover.Write("eraseg," & (lblGauge5.Text) & vbCr)
            lblMainStatusText.Text = "The Gauge is now removed from the Gaugelist."
            lblGaugeConnection5.Visible = False
            lblGauge5.Visible = False
            btnConnDis5.Visible = False
            btnSettings5.Visible = False
            btnConDelete5.Visible = False
            btnGaugeInfo5.Visible = False
            btnMessages5.Visible = False
        End If

        Do
            Me.Cursor = Cursors.WaitCursor
            UPT += 10
            UserControl11.rr = UPT
            UserControl11.Invalidate()
            UserControl11.Update()
            UserControl11.Refresh()
            Thread.Sleep(3000)
        Loop While UPT < 90
        strDataCOM1 = serialCOMDiscover.ReadExisting
        GWHIZInfoCommand()
        ListenToDongle()
        UserControl11.Visible = False
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Slot 6 delete reads lblGauge6; the status message still ends as the removal text whenever
    ''' that label is non-empty.
    ''' </summary>
    Private Sub btnConDelete6_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnConDelete6.Click
        RemoveHandler serialCOMDiscover.DataReceived, AddressOf DataReceivedHandler
        UserControl11.Visible = True
        PnlMainStatus.BackColor = Color.LightGreen
        lblMainStatusText.Text = "Downloading G-Force properties......."
        Call Application.DoEvents()
        Me.Cursor = Cursors.WaitCursor

        If lblGauge6.Text <> String.Empty Then
            'Move of delete this gauge
            serialCOMDiscover.Write("eraseg," & (lblGauge6.Text) & vbCr)
            lblMainStatusText.Text = "The Gauge is now removed from the Gaugelist."
            lblGaugeConnection6.Visible = False
            lblGauge6.Visible = False
            btnConnDis6.Visible = False
            btnSettings6.Visible = False
            btnConDelete6.Visible = False
            btnGaugeInfo6.Visible = False
            btnMessages6.Visible = False
        End If

        Do
            Me.Cursor = Cursors.WaitCursor
            UPT += 10
            UserControl11.rr = UPT
            UserControl11.Invalidate()
            UserControl11.Update()
            UserControl11.Refresh()
            Thread.Sleep(3000)
        Loop While UPT < 90
        strDataCOM1 = serialCOMDiscover.ReadExisting
        GWHIZInfoCommand()
        ListenToDongle()
        UserControl11.Visible = False
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Slot 7 delete hides the seven slot 7 controls, and as in every slot the labels keep their
    ''' text while hidden.
    ''' </summary>
    Private Sub btnConDelete7_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnConDelete7.Click
        RemoveHandler serialCOMDiscover.DataReceived, AddressOf DataReceivedHandler
        UserControl11.Visible = True
        PnlMainStatus.BackColor = Color.LightGreen
        lblMainStatusText.Text = "Downloading G-Force properties......."
        Call Application.DoEvents()
        Me.Cursor = Cursors.WaitCursor

        If lblGauge7.Text <> String.Empty Then
            'Move of delete this gauge
            serialCOMDiscover.Write("eraseg," & (lblGauge7.Text) & vbCr)
            lblMainStatusText.Text = "The Gauge is now removed from the Gaugelist."
            lblGaugeConnection7.Visible = False
            lblGauge7.Visible = False
            btnConnDis7.Visible = False
            btnSettings7.Visible = False
            btnConDelete7.Visible = False
            btnGaugeInfo7.Visible = False
            btnMessages7.Visible = False
        End If

        Do
            Me.Cursor = Cursors.WaitCursor
            UPT += 10
            UserControl11.rr = UPT
            UserControl11.Invalidate()
            UserControl11.Update()
            UserControl11.Refresh()
            Thread.Sleep(3000)
        Loop While UPT < 90
        strDataCOM1 = serialCOMDiscover.ReadExisting
        GWHIZInfoCommand()
        ListenToDongle()
        UserControl11.Visible = False
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Slot 8 is the last slot handled here. Each slot has its own handler bound through a Handles
    ''' clause rather than a shared method.
    ''' </summary>
    Private Sub btnConDelete8_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnConDelete8.Click
        RemoveHandler serialCOMDiscover.DataReceived, AddressOf DataReceivedHandler
        UserControl11.Visible = True
        PnlMainStatus.BackColor = Color.LightGreen
        lblMainStatusText.Text = "Downloading G-Force properties......."
        Call Application.DoEvents()
        Me.Cursor = Cursors.WaitCursor

        If lblGauge8.Text <> String.Empty Then
            'Move of delete this gauge
            serialCOMDiscover.Write("eraseg," & (lblGauge8.Text) & vbCr)
            lblMainStatusText.Text = "The Gauge is now removed from the Gaugelist."
            lblGaugeConnection8.Visible = False
            lblGauge8.Visible = False
            btnConnDis8.Visible = False
            btnSettings8.Visible = False
            btnConDelete8.Visible = False
            btnGaugeInfo8.Visible = False
            btnMessages8.Visible = False
        End If

        Do
            Me.Cursor = Cursors.WaitCursor
            UPT += 10
            UserControl11.rr = UPT
            UserControl11.Invalidate()
            UserControl11.Update()
            UserControl11.Refresh()
            Thread.Sleep(3000)
        Loop While UPT < 90
        strDataCOM1 = serialCOMDiscover.ReadExisting
        GWHIZInfoCommand()
        ListenToDongle()
        UserControl11.Visible = False
        Me.Cursor = Cursors.Default
    End Sub


#End Region

#Region "Buttons Gauge Information"
    ''' <summary>
    ''' Slot 1 info. The dialog is created before any port traffic and shown non-modally only at the
    ''' end of whichever branch runs, after GWHIZInfoCommand has been called.
    ''' </summary>
    Private Sub btnGaugeInfo1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnGaugeInfo1.Click
        'If USB Connection else COM connection

        Dim frm As New DlgGaugeInfo
        ' The USB path sends a bare <info> command without a gauge prefix and keeps
        ' DataReceivedHandler attached. It waits a fixed 500 ms and does not show the progress
        ' control, touch UPT or call ListenToDongle.
        If lblStatus.Text = "USB Connection Active" Then
            serialCOMDiscover.Write("<info>" & vbCr)
            Thread.Sleep(500)
            strDataCOM1 = serialCOMDiscover.ReadExisting
            GWHIZInfoCommand()
            Me.Cursor = Cursors.Default
            frm.Show()
        Else
            RemoveHandler serialCOMDiscover.DataReceived, AddressOf DataReceivedHandler
            UserControl11.Visible = True
            PnlMainStatus.BackColor = Color.LightGreen
            lblMainStatusText.Text = "Downloading G-Force Information......."
            Call Application.DoEvents()
            Me.Cursor = Cursors.WaitCursor
            ' Remove(0, 8) drops the first eight characters of _CurrentConnectedGauge and puts the
            ' rest before <info>; for example, ABCDEFGH42 sends 42<info> followed by CR. A value
            ' of exactly eight characters sends only <info>, and a shorter one makes Remove throw
            ' ArgumentOutOfRangeException before anything is written.
            serialCOMDiscover.Write(_CurrentConnectedGauge.Remove(0, 8) & "<info>" & vbCr)

            ' This is the same shared-UPT wait as the delete handlers. An info request made after
            ' UPT has reached 90 therefore waits a single 3-second step.
            Do
                Me.Cursor = Cursors.WaitCursor
                UPT += 10
                UserControl11.rr = UPT
                UserControl11.Invalidate()
                UserControl11.Update()
                UserControl11.Refresh()
                Thread.Sleep(3000)
            Loop While UPT < 90
            strDataCOM1 = serialCOMDiscover.ReadExisting
            GWHIZInfoCommand()
            ListenToDongle()
            UserControl11.Visible = False
            Me.Cursor = Cursors.Default
            frm.Show()
        End If
    End Sub

    ''' <summary>
    ''' Slot 2 info differs from the others: a single fixed 5000 ms sleep replaces the UPT loop.
    ''' UserControl11 is shown but never updated, and UPT is left unchanged.
    ''' </summary>
    Private Sub btnGaugeInfo2_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnGaugeInfo2.Click
        Dim frm As New DlgGaugeInfo
        RemoveHandler serialCOMDiscover.DataReceived, AddressOf DataReceivedHandler
        UserControl11.Visible = True
        PnlMainStatus.BackColor = Color.LightGreen
        lblMainStatusText.Text = "Downloading G-Force Information......."
        Call Application.DoEvents()
        Me.Cursor = Cursors.WaitCursor
        ' Every info button builds its prefix from _CurrentConnectedGauge, not from its own slot's
        ' label. Each one therefore addresses whichever gauge that field names.
        serialCOMDiscover.Write(_CurrentConnectedGauge.Remove(0, 8) & "<info>" & vbCr)
        ' This sleep blocks the UI thread for the full five seconds, and ReadExisting then takes
        ' only what has arrived by that point.
        Thread.Sleep(5000)
        strDataCOM1 = serialCOMDiscover.ReadExisting
        GWHIZInfoCommand()
        ListenToDongle()
        UserControl11.Visible = False
        Me.Cursor = Cursors.Default
        frm.Show()
    End Sub

    ''' <summary>
    ''' Info buttons for slots 3 to 8 use the stepped wait from slot 1's serial path. Their bodies
    ''' are identical apart from the handler name.
    ''' </summary>
    Private Sub btnGaugeInfo3_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnGaugeInfo3.Click
        Dim frm As New DlgGaugeInfo
        RemoveHandler serialCOMDiscover.DataReceived, AddressOf DataReceivedHandler
        UserControl11.Visible = True
        PnlMainStatus.BackColor = Color.LightGreen
        lblMainStatusText.Text = "Downloading G-Force Information......."
        Call Application.DoEvents()
        Me.Cursor = Cursors.WaitCursor
        serialCOMDiscover.Write(_CurrentConnectedGauge.Remove(0, 8) & "<info>" & vbCr)

        Do
            Me.Cursor = Cursors.WaitCursor
            UPT += 10
            UserControl11.rr = UPT
            UserControl11.Invalidate()
            UserControl11.Update()
            UserControl11.Refresh()
            Thread.Sleep(3000)
        Loop While UPT < 90
        strDataCOM1 = serialCOMDiscover.ReadExisting
        GWHIZInfoCommand()
        ListenToDongle()
        UserControl11.Visible = False
        Me.Cursor = Cursors.Default
        frm.Show()
    End Sub

    Private Sub btnGaugeInfo4_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnGaugeInfo4.Click
        Dim frm As New DlgGaugeInfo
        RemoveHandler serialCOMDiscover.DataReceived, AddressOf DataReceivedHandler
        UserControl11.Visible = True
        PnlMainStatus.BackColor = Color.LightGreen
        lblMainStatusText.Text = "Downloading G-Force Information......."
        Call Application.DoEvents()
        Me.Cursor = Cursors.WaitCursor
        serialCOMDiscover.Write(_CurrentConnectedGauge.Remove(0, 8) & "<info>" & vbCr)

        Do
            Me.Cursor = Cursors.WaitCursor
            UPT += 10
            UserControl11.rr = UPT
            UserControl11.Invalidate()
            UserControl11.Update()
            UserControl11.Refresh()
            Thread.Sleep(3000)
        Loop While UPT < 90
        strDataCOM1 = serialCOMDiscover.ReadExisting
        GWHIZInfoCommand()
        ListenToDongle()
        UserControl11.Visible = False
        Me.Cursor = Cursors.Default
        frm.Show()
    End Sub

    ''' <summary>
    ''' Slot 5 info, like slots 3 to 8, ignores lblGauge5 entirely; the slot number only decides
    ''' which button raises the event.
    ''' </summary>
    Private Sub btnGaugeInfo5_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnGaugeInfo5.Click
        Dim frm As New DlgGaugeInfo
        RemoveHandler serialCOMDiscover.DataReceived, AddressOf DataReceivedHandler
        UserControl11.Visible = True
        PnlMainStatus.BackColor = Color.LightGreen
        lblMainStatusText.Text = "Downloading G-Force Information......."
        Call Application.DoEvents()
        Me.Cursor = Cursors.WaitCursor
        serialCOMDiscover.Write(_CurrentConnectedGauge.Remove(0, 8) & "<info>" & vbCr)

        Do
            Me.Cursor = Cursors.WaitCursor
            UPT += 10
            UserControl11.rr = UPT
            UserControl11.Invalidate()
            UserControl11.Update()
            UserControl11.Refresh()
            Thread.Sleep(3000)
        Loop While UPT < 90
        strDataCOM1 = serialCOMDiscover.ReadExisting
        GWHIZInfoCommand()
        ListenToDongle()
        UserControl11.Visible = False
        Me.Cursor = Cursors.Default
        frm.Show()
    End Sub

    Private Sub btnGaugeInfo6_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnGaugeInfo6.Click
        Dim frm As New DlgGaugeInfo
        RemoveHandler serialCOMDiscover.DataReceived, AddressOf DataReceivedHandler
        UserControl11.Visible = True
        PnlMainStatus.BackColor = Color.LightGreen
        lblMainStatusText.Text = "Downloading G-Force Information......."
        Call Application.DoEvents()
        Me.Cursor = Cursors.WaitCursor
        serialCOMDiscover.Write(_CurrentConnectedGauge.Remove(0, 8) & "<info>" & vbCr)

        Do
            Me.Cursor = Cursors.WaitCursor
            UPT += 10
            UserControl11.rr = UPT
            UserControl11.Invalidate()
            UserControl11.Update()
            UserControl11.Refresh()
            Thread.Sleep(3000)
        Loop While UPT < 90
        strDataCOM1 = serialCOMDiscover.ReadExisting
        GWHIZInfoCommand()
        ListenToDongle()
        UserControl11.Visible = False
        Me.Cursor = Cursors.Default
        frm.Show()
    End Sub

    ''' <summary>
    ''' Slot 7 info follows the same order: detach the handler, write, wait, read, call
    ''' GWHIZInfoCommand and ListenToDongle, then show the dialog.
    ''' </summary>
    Private Sub btnGaugeInfo7_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnGaugeInfo7.Click
        Dim frm As New DlgGaugeInfo
        RemoveHandler serialCOMDiscover.DataReceived, AddressOf DataReceivedHandler
        UserControl11.Visible = True
        PnlMainStatus.BackColor = Color.LightGreen
        lblMainStatusText.Text = "Downloading G-Force Information......."
        Call Application.DoEvents()
        Me.Cursor = Cursors.WaitCursor
        serialCOMDiscover.Write(_CurrentConnectedGauge.Remove(0, 8) & "<info>" & vbCr)

        Do
            Me.Cursor = Cursors.WaitCursor
            UPT += 10
            UserControl11.rr = UPT
            UserControl11.Invalidate()
            UserControl11.Update()
            UserControl11.Refresh()
            Thread.Sleep(3000)
        Loop While UPT < 90
        strDataCOM1 = serialCOMDiscover.ReadExisting
        GWHIZInfoCommand()
        ListenToDongle()
        UserControl11.Visible = False
        Me.Cursor = Cursors.Default
        frm.Show()
    End Sub

    Private Sub btnGaugeInfo8_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnGaugeInfo8.Click
        Dim frm As New DlgGaugeInfo
        RemoveHandler serialCOMDiscover.DataReceived, AddressOf DataReceivedHandler
        UserControl11.Visible = True
        PnlMainStatus.BackColor = Color.LightGreen
        lblMainStatusText.Text = "Downloading G-Force Information......."
        Call Application.DoEvents()
        Me.Cursor = Cursors.WaitCursor
        serialCOMDiscover.Write(_CurrentConnectedGauge.Remove(0, 8) & "<info>" & vbCr)

        Do
            Me.Cursor = Cursors.WaitCursor
            UPT += 10
            UserControl11.rr = UPT
            UserControl11.Invalidate()
            UserControl11.Update()
            UserControl11.Refresh()
            Thread.Sleep(3000)
        Loop While UPT < 90
        strDataCOM1 = serialCOMDiscover.ReadExisting
        GWHIZInfoCommand()
        ListenToDongle()
        UserControl11.Visible = False
        Me.Cursor = Cursors.Default
        ' No data is passed to the dialog here. It is shown only after the read and the
        ' GWHIZInfoCommand and ListenToDongle calls have returned.
        frm.Show()
    End Sub

#End Region

End Class
