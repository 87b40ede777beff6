' Handles two buttons on the gauge editing form. The chart button sends a request for the
' acceleration chart over the serial port, waits a fixed time while a progress control steps
' forward, then reads and splits the reply and opens the chart form only when the reply has the
' expected number of lines. The refresh button empties the data grid. Both report their outcome
' through the bottom panel colour, the status icon and the status label.
Imports System.Threading
Imports Infragistics.Win
Partial Public Class FrmEditGauges
    Inherits System.Windows.Forms.Form

    Private Sub btnAccChart_Click(sender As Object, e As EventArgs)

        ' UPT goes up by 10 on each loop pass and the loop ends at 90, so there are nine passes.
        ' That is 9 × 8000 ms = 72 s when USB is not active, and 9 × 200 ms = 1.8 s over USB.
        UPT = 0

        ' The chart form is created up front but shown only when the reply passes the line-count
        ' check.
        Dim vbform As New FrmCharts

        Try

            ' Both branches run the same steps and differ only in the sleep per loop pass.
            If Not (USBConnectionActive) Then
                TabChartEntryVelocity = False
                TabChartEntryDistance = False
                TabChartEntryForce = False
                TabChartEntryAcceleration = True
                ' Detaching DataReceivedHandler leaves the device's reply in the port buffer,
                ' where ReadExisting picks it up after the wait.
                RemoveHandler serialCOMDiscover.DataReceived, AddressOf DataReceivedHandler

                UserControl13.Visible = True

                pnlEditBottom.BackColor = Color.LightGreen
                lblGaugeEditScreenPageStatusText.Text = "Downloading the Acceleration Chart.... Please wait."

                'dlcurv, A (Acceleration Chart)
                PicOK.Visible = False
                ' Lets the status text and colour repaint before the UI thread blocks in the write
                ' and the sleep loop.
                Application.DoEvents()

                serialCOMDiscover.Write("<dl_curves,a>" & vbCr)

                Do

                    Me.Cursor = Cursors.WaitCursor
                    UPT = UPT + 10
                    UserControl13.rr = UPT
                    ' The thread sleeps without pumping messages, so the progress control is
                    ' repainted explicitly on each pass.
                    UserControl13.Invalidate()
                    UserControl13.Update()
                    UserControl13.Refresh()
                    Thread.Sleep(8000)
                Loop Until UPT >= 90

                UserControl13.Visible = False
                Me.Cursor = Cursors.Default
                ' ReadExisting returns only what has arrived by this point, so a reply still in
                ' transit fails the count check below.
                strDataCOM1 = serialCOMDiscover.ReadExisting
                ' Empty entries are dropped, so a trailing carriage return or blank lines do not
                ' change the count.
                _BLEAppArrayMessageCHARTDataA = strDataCOM1.Split({vbCr}, options:=StringSplitOptions.RemoveEmptyEntries)
                Dim filecount As Integer = _BLEAppArrayMessageCHARTDataA.Count
                ' Only exactly 1057 lines count as success. Any other count, including a partial
                ' reply, shows the failure state.
                If (filecount = 1057) Then
                    RuntimeLoadedCharts = True
                    vbform.Show()
                Else
                    UserControl13.Visible = False
                    PicOK.Visible = True
                    pnlEditBottom.BackColor = Color.Tomato
                    PicOK.Image = My.Resources.icons8_cancel_40
                    lblGaugeEditScreenPageStatusText.Text = "The Acceleration Chart download had an issue...... Please try again."
                End If
            Else
                TabChartEntryVelocity = False
                TabChartEntryDistance = False
                TabChartEntryForce = False
                TabChartEntryAcceleration = True
                RemoveHandler serialCOMDiscover.DataReceived, AddressOf DataReceivedHandler

                UserControl13.Visible = True

                pnlEditBottom.BackColor = Color.LightGreen
                lblGaugeEditScreenPageStatusText.Text = "Downloading the Acceleration Chart.... Please wait."

                'dlcurv, A (Acceleration Chart)
                PicOK.Visible = False
                Application.DoEvents()

                serialCOMDiscover.Write("<dl_curves,a>" & vbCr)

                Do

                    Me.Cursor = Cursors.WaitCursor
                    UPT = UPT + 10
                    UserControl13.rr = UPT
                    UserControl13.Invalidate()
                    UserControl13.Update()
                    UserControl13.Refresh()
                    ' With the shorter sleep the whole wait is 1.8 s, so the full reply must be
                    ' buffered by then.
                    Thread.Sleep(200)
                Loop Until UPT >= 90

                UserControl13.Visible = False
                Me.Cursor = Cursors.Default
                strDataCOM1 = serialCOMDiscover.ReadExisting
                _BLEAppArrayMessageCHARTDataA = strDataCOM1.Split({vbCr}, options:=StringSplitOptions.RemoveEmptyEntries)
                Dim filecount As Integer = _BLEAppArrayMessageCHARTDataA.Count
                If (filecount = 1057) Then
                    RuntimeLoadedCharts = True
                    vbform.Show()
                Else
                    UserControl13.Visible = False
                    PicOK.Visible = True
                    pnlEditBottom.BackColor = Color.Tomato
                    PicOK.Image = My.Resources.icons8_cancel_40
                    lblGaugeEditScreenPageStatusText.Text = "The Acceleration Chart download had an issue...... Please try again."
                End If
            End If

        Catch ex As Exception
            ' Any exception, such as a failed write to the port, restores the cursor and shows the
            ' same failure state as a bad line count.
            Me.Cursor = Cursors.Default
            UserControl13.Visible = False
            PicOK.Visible = True
            pnlEditBottom.BackColor = Color.Tomato
            PicOK.Image = My.Resources.icons8_cancel_40
            lblGaugeEditScreenPageStatusText.Text = "The Acceleration Chart download had an issue...... Please try again."
        End Try
    End Sub

    Private Sub btnRefresh_Click(sender As Object, e As EventArgs) Handles btnRefresh.Click

        Try
            ' The rows are cleared and the grid is hidden, and the download notice label takes its
            ' place until the grid is filled again.
            DataGridView1.Rows.Clear()
            DataGridView1.Visible = False
            lblGridDownloadNotice.Visible = True
            pnlEditBottom.BackColor = Color.LightGreen
            PicOK.Visible = True
            PicOK.Image = My.Resources.icons8_ok_40
            lblGaugeEditScreenPageStatusText.Text = "Data Grid cleared."
        Catch ex As Exception
            pnlEditBottom.BackColor = Color.Tomato
            PicOK.Visible = True
            PicOK.Image = My.Resources.icons8_cancel_40
            lblGaugeEditScreenPageStatusText.Text = "Issue with clearing the data from the grid.... Please try again."
        End Try

    End Sub

End Class
