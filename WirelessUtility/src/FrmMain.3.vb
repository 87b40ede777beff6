Option Explicit On
Option Infer Off

Imports System.Windows.Forms
Imports System.Security.Permissions
Imports System.Collections
Imports System.Windows.Forms.DataVisualization.Charting
Imports Infragistics.Win.UltraWinTabControl
Imports Infragistics.Win
Imports Infragistics.Win.Misc
Imports Infragistics.Win.UltraWinDataSource
Imports Infragistics.Win.UltraWinGrid


Partial Public Class FrmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Refreshes the status banner and the gauge rows from BLEAppAssociatedGaugeList. List entry k
    ''' goes to row k+1, so rows follow list order and index 0 is always row 1. It sets Windows
    ''' Forms control properties, so it has to run on the UI thread; a caller on another thread must
    ''' marshal through Invoke.
    ''' </summary>
    Private Sub PopulateBLEGridList()

#Region "If Associated Gauge BLE List Is Empty"

        ' If No BLE Gauges Are in the list, the notifications will reflect an empty list.

        #Region "Display Empty BLE USB Dongle List"

        ' An empty list gives the loop below no passes, so this branch is the only place that sets
        ' up the screen for zero gauges.
        If BLEAppAssociatedGaugeList.Count = 0 Then

            'Make sure that the Empty List Message is displayed.

            lblGaugeListNotification.Visible = True

            'Make sure that the BLE Gauge List Panel is Visible.

            ToolStripGaugeList.Visible = True

            ' Modify the BLE Gauge List Status Panel

            PnlMainStatus.BackColor = Color.Tomato()

            ' The banner text is fixed here. The populated branch builds its text from the count
            ' instead.
            lblMainStatusText.Text = "No Gauges currently Paired to the Dongle."

            PictureBox2.Image = My.Resources.icons8_cancel_40

            ' With an empty list there is nothing to delete, so the delete-list button is
            ' disabled.
            btnDeleteGaugeList.Enabled = False

            ' The cancel icon is loaded, but the box stays hidden. Only the populated branch makes
            ' PictureBox2 visible, and it uses the ok icon.
            PictureBox2.Visible = False

            'Make the User Gauge Info Labels Invisible.

            lblGauge1.Visible = False
            lblGauge2.Visible = False
            lblGauge3.Visible = False
            lblGauge4.Visible = False
            lblGauge5.Visible = False
            lblGauge6.Visible = False
            lblGauge7.Visible = False

            lblGaugeConnection1.Visible = False
            lblGaugeConnection2.Visible = False
            lblGaugeConnection3.Visible = False
            lblGaugeConnection4.Visible = False
            lblGaugeConnection5.Visible = False
            lblGaugeConnection6.Visible = False
            lblGaugeConnection7.Visible = False

        Else
            ' If there is at lease 1 BLE Gauge that is in the list, the notifications will reflect that.

#End Region

#Region "Display Populated BLE USB Dongle List"

            'Make sure that the Empty List Message is NOT displayed.

            lblGaugeListNotification.Visible = False

            'Make sure that the BLE Gauge List Panel is Visible.

            ToolStripGaugeList.Visible = True

            ' Modify the BLE Gauge List Status Panel

            PnlMainStatus.BackColor = Color.LightGreen()

            ' Chart download and gauge settings stay disabled while gauges are listed, in line
            ' with the row buttons below that are shown but disabled.
            btnChartDownload.Enabled = False

            btnGaugeSettings.Enabled = False

            ' The count is joined in front of the fixed text. With 3 entries the banner reads "3 -
            ' Current Gauges Paired."
            lblMainStatusText.Text = BLEAppAssociatedGaugeList.Count & " - Current Gauges Paired."

            PictureBox2.Image = My.Resources.icons8_ok_40

            PictureBox2.Visible = True

        End If

#End Region

#End Region

#Region "Display In Window BLE Gauge List "

        'Loop though each item in the associated gauge arraylist and dispaly it's information in it's appropriate location. 
        'The list will be created in the order of gauge added to the BLE Dongle.

        ' Hide every row first. The count block below shows the rows in use again, so rows past
        ' the current count stay hidden. A list longer than eight has no block, so its rows are
        ' left as they are.
        If BLEAppAssociatedGaugeList.Count <= 8 Then
            lblGauge1.Visible = False
            lblGauge2.Visible = False
            lblGauge3.Visible = False
            lblGauge4.Visible = False
            lblGauge5.Visible = False
            lblGauge6.Visible = False
            lblGauge7.Visible = False
            lblGauge8.Visible = False

            lblGaugeConnection1.Visible = False
            lblGaugeConnection2.Visible = False
            lblGaugeConnection3.Visible = False
            lblGaugeConnection4.Visible = False
            lblGaugeConnection5.Visible = False
            lblGaugeConnection6.Visible = False
            lblGaugeConnection7.Visible = False
            lblGaugeConnection8.Visible = False

            btnConnDis1.Visible = False
            btnConnDis2.Visible = False
            btnConnDis3.Visible = False
            btnConnDis4.Visible = False
            btnConnDis5.Visible = False
            btnConnDis6.Visible = False
            btnConnDis7.Visible = False
            btnConnDis8.Visible = False

            btnSettings1.Visible = False
            btnSettings2.Visible = False
            btnSettings3.Visible = False
            btnSettings4.Visible = False
            btnSettings5.Visible = False
            btnSettings6.Visible = False
            btnSettings7.Visible = False
            btnSettings8.Visible = False

            btnConDelete1.Visible = False
            btnConDelete2.Visible = False
            btnConDelete3.Visible = False
            btnConDelete4.Visible = False
            btnConDelete5.Visible = False
            btnConDelete6.Visible = False
            btnConDelete7.Visible = False
            btnConDelete8.Visible = False

            btnGaugeInfo1.Visible = False
            btnGaugeInfo2.Visible = False
            btnGaugeInfo3.Visible = False
            btnGaugeInfo4.Visible = False
            btnGaugeInfo5.Visible = False
            btnGaugeInfo6.Visible = False
            btnGaugeInfo7.Visible = False
            btnGaugeInfo8.Visible = False
        End If

        For Each item As Object In BLEAppAssociatedGaugeList

            'Check if only one gauge is in the list

            If BLEAppAssociatedGaugeList.Count = 1 Then


                ' The loop body picks its block by the total count, never by the current item.
                ' With N entries the same block runs N times and writes the same values each time,
                ' so the end state equals a single pass. An empty list skips the loop entirely.
                Me.ToolStripGaugeList.Visible = True

                'Update the text of only label 1. THis will apply to all other text updates.

                'Added visibility change to disconnect button
                'bring the list down to 1 gauge only

                lblGaugeConnection1.Visible = True
                ' Only the single-gauge block sets the minimize image. For any other count the
                ' button keeps its current image.
                btnMinimize.Image = My.Resources.WU_Minimize

                lblGauge1.Visible = True

                btnConnDis1.Visible = True
                btnSettings1.Visible = True
                btnConDelete1.Visible = True
                btnGaugeInfo1.Visible = True

                ' Row buttons are made visible but left disabled. No path in this method enables
                ' them.
                btnConnDis1.Enabled = False
                btnSettings1.Enabled = False
                btnConDelete1.Enabled = False
                btnGaugeInfo1.Enabled = False

                'Gauge List update start.
                'Modified on Sept 30, 2021
                'This should update all the elements properly to reflect a single item in the list of Gauges.

                lblGauge1.Text = BLEAppAssociatedGaugeList(0).ToString()

                'Take out the device type before adding it to the list.

                lblGauge1.Text = lblGauge1.Text.Remove(0, 8)

                'Automatically set the Connection Status To Paired.

                lblGaugeConnection1.Text = "Paired"
                ' Status is written as "Paired" for every listed entry without asking the gauge
                ' anything. Being in the list is the only condition for this text.
                lblGaugeConnection1.ForeColor = Color.Black

            End If


            ' List 2 Gauge List

            If BLEAppAssociatedGaugeList.Count = 2 Then

                ' Each count block rewrites every row from 1 up to the count, not just the newest
                ' row. A block is complete on its own, and the rows match the current list order
                ' even if earlier entries changed since the last refresh.
                Me.ToolStripGaugeList.Visible = True


                'Update the text of only label 1. THis will apply to all other text updates.

                lblGauge1.Text = BLEAppAssociatedGaugeList(0)

                'Take out the device type before adding it to the list.

                lblGauge1.Text = lblGauge1.Text.Remove(0, 8)

                'Automatically set the Connection Status To Paired.

                lblGaugeConnection1.Text = "Paired"
                lblGaugeConnection1.ForeColor = Color.Black

                lblGaugeConnection1.Visible = True

                lblGauge1.Visible = True

                btnConnDis1.Visible = True
                btnSettings1.Visible = True
                btnConDelete1.Visible = True
                btnGaugeInfo1.Visible = True

                btnConnDis1.Enabled = False
                btnSettings1.Enabled = False
                btnConDelete1.Enabled = False
                btnGaugeInfo1.Enabled = False

                ' Text.Remove(0, 8) drops the first 8 characters of the entry. Every entry must be
                ' at least 8 characters long, or Remove throws ArgumentOutOfRangeException and the
                ' refresh stops part way. For example, a 20-character entry shows as its last 12
                ' characters.
                lblGauge2.Text = BLEAppAssociatedGaugeList(1)

                'Take out the device type before adding it to the list.

                lblGauge2.Text = lblGauge2.Text.Remove(0, 8)

                'Automatically set the Connection Status To Paired.

                lblGaugeConnection2.Text = "Paired"
                lblGaugeConnection2.ForeColor = Color.Black

                lblGaugeConnection2.Visible = True

                lblGauge2.Visible = True

                btnConnDis2.Visible = True
                btnSettings2.Visible = True
                btnConDelete2.Visible = True
                btnGaugeInfo2.Visible = True

                btnConnDis2.Enabled = False
                btnSettings2.Enabled = False
                btnConDelete2.Enabled = False
                btnGaugeInfo2.Enabled = False

            End If

            ' List 3 Gauge List

            If BLEAppAssociatedGaugeList.Count = 3 Then

                Me.ToolStripGaugeList.Visible = True


                ' The entry comes out of the list as an Object and is converted to a string on
                ' assignment to Text. The single-gauge block calls ToString instead, which gives
                ' the same text for string entries.
                lblGauge1.Text = BLEAppAssociatedGaugeList(0)

                'Take out the device type before adding it to the list.

                lblGauge1.Text = lblGauge1.Text.Remove(0, 8)

                'Automatically set the Connection Status To Paired.

                lblGaugeConnection1.Text = "Paired"
                lblGaugeConnection1.ForeColor = Color.Black

                lblGaugeConnection1.Visible = True

                lblGauge1.Visible = True

                btnConnDis1.Visible = True
                btnSettings1.Visible = True
                btnConDelete1.Visible = True
                btnGaugeInfo1.Visible = True

                btnConnDis1.Enabled = False
                btnSettings1.Enabled = False
                btnConDelete1.Enabled = False
                btnGaugeInfo1.Enabled = False

                lblGauge2.Text = BLEAppAssociatedGaugeList(1)

                'Take out the device type before adding it to the list.

                lblGauge2.Text = lblGauge2.Text.Remove(0, 8)

                'Automatically set the Connection Status To Paired.

                lblGaugeConnection2.Text = "Paired"
                lblGaugeConnection2.ForeColor = Color.Black

                lblGaugeConnection2.Visible = True

                lblGauge2.Visible = True

                btnConnDis2.Visible = True
                btnSettings2.Visible = True
                btnConDelete2.Visible = True
                btnGaugeInfo2.Visible = True

                btnConnDis2.Enabled = False
                btnSettings2.Enabled = False
                btnConDelete2.Enabled = False
                btnGaugeInfo2.Enabled = False

                lblGauge3.Text = BLEAppAssociatedGaugeList(2)

                'Take out the device type before adding it to the list.

                lblGauge3.Text = lblGauge3.Text.Remove(0, 8)

                'Automatically set the Connection Status To Paired.

                lblGaugeConnection3.Text = "Paired"
                lblGaugeConnection3.ForeColor = Color.Black

                lblGaugeConnection3.Visible = True

                lblGauge3.Visible = True

                btnConnDis3.Visible = True
                btnSettings3.Visible = True
                btnConDelete3.Visible = True
                btnGaugeInfo3.Visible = True

                btnConnDis3.Enabled = False
                btnSettings3.Enabled = False
                btnConDelete3.Enabled = False
                btnGaugeInfo3.Enabled = False

            End If

            ' List 4 Gauge List

            If BLEAppAssociatedGaugeList.Count = 4 Then

                Me.ToolStripGaugeList.Visible = True


                'Update the text of only label 1. THis will apply to all other text updates.

                lblGauge1.Text = BLEAppAssociatedGaugeList(0)

                'Take out the device type before adding it to the list.

                lblGauge1.Text = lblGauge1.Text.Remove(0, 8)

                'Automatically set the Connection Status To Paired.

                lblGaugeConnection1.Text = "Paired"
                lblGaugeConnection1.ForeColor = Color.Black

                lblGaugeConnection1.Visible = True

                lblGauge1.Visible = True

                btnConnDis1.Visible = True
                btnSettings1.Visible = True
                btnConDelete1.Visible = True
                btnGaugeInfo1.Visible = True

                btnConnDis1.Enabled = False
                btnSettings1.Enabled = False
                btnConDelete1.Enabled = False
                btnGaugeInfo1.Enabled = False


                lblGauge2.Text = BLEAppAssociatedGaugeList(1)

                'Take out the device type before adding it to the list.

                lblGauge2.Text = lblGauge2.Text.Remove(0, 8)

                'Automatically set the Connection Status To Paired.

                lblGaugeConnection2.Text = "Paired"
                lblGaugeConnection2.ForeColor = Color.Black

                lblGaugeConnection2.Visible = True

                lblGauge2.Visible = True

                btnConnDis2.Visible = True
                btnSettings2.Visible = True
                btnConDelete2.Visible = True
                btnGaugeInfo2.Visible = True

                btnConnDis2.Enabled = False
                btnSettings2.Enabled = False
                btnConDelete2.Enabled = False
                btnGaugeInfo2.Enabled = False

                lblGauge3.Text = BLEAppAssociatedGaugeList(2)

                'Take out the device type before adding it to the list.

                lblGauge3.Text = lblGauge3.Text.Remove(0, 8)

                'Automatically set the Connection Status To Paired.

                lblGaugeConnection3.Text = "Paired"
                lblGaugeConnection3.ForeColor = Color.Black

                lblGaugeConnection3.Visible = True

                lblGauge3.Visible = True

                btnConnDis3.Visible = True
                btnSettings3.Visible = True
                btnConDelete3.Visible = True
                btnGaugeInfo3.Visible = True

                btnConnDis3.Enabled = False
                btnSettings3.Enabled = False
                btnConDelete3.Enabled = False
                btnGaugeInfo3.Enabled = False

                lblGauge4.Text = BLEAppAssociatedGaugeList(3)

                'Take out the device type before adding it to the list.

                lblGauge4.Text = lblGauge4.Text.Remove(0, 8)

                'Automatically set the Connection Status To Paired.

                lblGaugeConnection4.Text = "Paired"
                lblGaugeConnection4.ForeColor = Color.Black

                lblGaugeConnection4.Visible = True

                lblGauge4.Visible = True

                btnConnDis4.Visible = True
                btnSettings4.Visible = True
                btnConDelete4.Visible = True
                btnGaugeInfo4.Visible = True

                btnConnDis4.Enabled = False
                btnSettings4.Enabled = False
                btnConDelete4.Enabled = False
                btnGaugeInfo4.Enabled = False

            End If

            ' List 5 Gauge List

            If BLEAppAssociatedGaugeList.Count = 5 Then

                ' Each block tests the count for equality, so the blocks are mutually exclusive
                ' and exactly one runs per pass for counts 1 to 8.
                Me.ToolStripGaugeList.Visible = True


                'Update the text of only label 1. THis will apply to all other text updates.

                lblGauge1.Text = BLEAppAssociatedGaugeList(0)

                'Take out the device type before adding it to the list.

                lblGauge1.Text = lblGauge1.Text.Remove(0, 8)

                'Automatically set the Connection Status To Paired.

                lblGaugeConnection1.Text = "Paired"
                lblGaugeConnection1.ForeColor = Color.Black

                lblGaugeConnection1.Visible = True

                lblGauge1.Visible = True

                btnConnDis1.Visible = True
                btnSettings1.Visible = True
                btnConDelete1.Visible = True
                btnGaugeInfo1.Visible = True

                btnConnDis1.Enabled = False
                btnSettings1.Enabled = False
                btnConDelete1.Enabled = False
                btnGaugeInfo1.Enabled = False

                lblGauge2.Text = BLEAppAssociatedGaugeList(1)

                'Take out the device type before adding it to the list.

                lblGauge2.Text = lblGauge2.Text.Remove(0, 8)

                'Automatically set the Connection Status To Paired.

                lblGaugeConnection2.Text = "Paired"
                lblGaugeConnection2.ForeColor = Color.Black

                lblGaugeConnection2.Visible = True

                lblGauge2.Visible = True

                btnConnDis2.Visible = True
                btnSettings2.Visible = True
                btnConDelete2.Visible = True
                btnGaugeInfo2.Visible = True

                btnConnDis2.Enabled = False
                btnSettings2.Enabled = False
                btnConDelete2.Enabled = False
                btnGaugeInfo2.Enabled = False

                lblGauge3.Text = BLEAppAssociatedGaugeList(2)

                'Take out the device type before adding it to the list.

                lblGauge3.Text = lblGauge3.Text.Remove(0, 8)

                'Automatically set the Connection Status To Paired.

                lblGaugeConnection3.Text = "Paired"
                lblGaugeConnection3.ForeColor = Color.Black

                lblGaugeConnection3.Visible = True

                lblGaugeConnection3.Visible = True
                lblGauge3.Visible = True

                btnConnDis3.Visible = True
                btnSettings3.Visible = True
                btnConDelete3.Visible = True
                btnGaugeInfo3.Visible = True

                btnConnDis3.Enabled = False
                btnSettings3.Enabled = False
                btnConDelete3.Enabled = False
                btnGaugeInfo3.Enabled = False

                lblGauge4.Text = BLEAppAssociatedGaugeList(3)

                'Take out the device type before adding it to the list.

                lblGauge4.Text = lblGauge4.Text.Remove(0, 8)

                'Automatically set the Connection Status To Paired.

                lblGaugeConnection4.Text = "Paired"
                lblGaugeConnection4.ForeColor = Color.Black

                lblGaugeConnection4.Visible = True

                lblGauge4.Visible = True

                btnConnDis4.Visible = True
                btnSettings4.Visible = True
                btnConDelete4.Visible = True
                btnGaugeInfo4.Visible = True

                btnConnDis4.Enabled = False
                btnSettings4.Enabled = False
                btnConDelete4.Enabled = False
                btnGaugeInfo4.Enabled = False

                lblGauge5.Text = BLEAppAssociatedGaugeList(4)

                'Take out the device type before adding it to the list.

                lblGauge5.Text = lblGauge5.Text.Remove(0, 8)

                'Automatically set the Connection Status To Paired.

                lblGaugeConnection5.Text = "Paired"
                lblGaugeConnection5.ForeColor = Color.Black

                lblGaugeConnection5.Visible = True

                lblGauge5.Visible = True

                btnConnDis5.Visible = True
                btnSettings5.Visible = True
                btnConDelete5.Visible = True
                btnGaugeInfo5.Visible = True

                btnConnDis5.Enabled = False
                btnSettings5.Enabled = False
                btnConDelete5.Enabled = False
                btnGaugeInfo5.Enabled = False


            End If

            ' List 6 Gauge List

            If BLEAppAssociatedGaugeList.Count = 6 Then

                Me.ToolStripGaugeList.Visible = True


                'Update the text of only label 1. THis will apply to all other text updates.

                lblGauge1.Text = BLEAppAssociatedGaugeList(0)

                'Take out the device type before adding it to the list.

                lblGauge1.Text = lblGauge1.Text.Remove(0, 8)

                'Automatically set the Connection Status To Paired.

                lblGaugeConnection1.Text = "Paired"
                lblGaugeConnection1.ForeColor = Color.Black

                lblGaugeConnection1.Visible = True

                lblGauge1.Visible = True

                btnConnDis1.Visible = True
                btnSettings1.Visible = True
                btnConDelete1.Visible = True
                btnGaugeInfo1.Visible = True

                btnConnDis1.Enabled = False
                btnSettings1.Enabled = False
                btnConDelete1.Enabled = False
                btnGaugeInfo1.Enabled = False

                lblGauge2.Text = BLEAppAssociatedGaugeList(1)

                'Take out the device type before adding it to the list.

                lblGauge2.Text = lblGauge2.Text.Remove(0, 8)

                'Automatically set the Connection Status To Paired.

                lblGaugeConnection2.Text = "Paired"
                lblGaugeConnection2.ForeColor = Color.Black

                lblGaugeConnection2.Visible = True

                lblGauge2.Visible = True

                btnConnDis2.Visible = True
                btnSettings2.Visible = True
                btnConDelete2.Visible = True
                btnGaugeInfo2.Visible = True

                btnConnDis2.Enabled = False
                btnSettings2.Enabled = False
                btnConDelete2.Enabled = False
                btnGaugeInfo2.Enabled = False

                lblGauge3.Text = BLEAppAssociatedGaugeList(2)

                'Take out the device type before adding it to the list.

                lblGauge3.Text = lblGauge3.Text.Remove(0, 8)

                'Automatically set the Connection Status To Paired.

                lblGaugeConnection3.Text = "Paired"
                lblGaugeConnection3.ForeColor = Color.Black

                lblGaugeConnection3.Visible = True

                lblGauge3.Visible = True

                btnConnDis3.Visible = True
                btnSettings3.Visible = True
                btnConDelete3.Visible = True
                btnGaugeInfo3.Visible = True

                btnConnDis3.Enabled = False
                btnSettings3.Enabled = False
                btnConDelete3.Enabled = False
                btnGaugeInfo3.Enabled = False

                lblGauge4.Text = BLEAppAssociatedGaugeList(3)

                'Take out the device type before adding it to the list.

                lblGauge4.Text = lblGauge4.Text.Remove(0, 8)

                'Automatically set the Connection Status To Paired.

                lblGaugeConnection4.Text = "Paired"
                lblGaugeConnection4.ForeColor = Color.Black

                lblGaugeConnection4.Visible = True

                lblGauge4.Visible = True

                btnConnDis4.Visible = True
                btnSettings4.Visible = True
                btnConDelete4.Visible = True
                btnGaugeInfo4.Visible = True

                btnConnDis4.Enabled = False
                btnSettings4.Enabled = False
                btnConDelete4.Enabled = False
                btnGaugeInfo4.Enabled = False

                lblGauge5.Text = BLEAppAssociatedGaugeList(4)

                'Take out the device type before adding it to the list.

                lblGauge5.Text = lblGauge5.Text.Remove(0, 8)

                'Automatically set the Connection Status To Paired.

                lblGaugeConnection5.Text = "Paired"
                lblGaugeConnection5.ForeColor = Color.Black

                lblGaugeConnection5.Visible = True

                lblGauge5.Visible = True

                btnConnDis5.Visible = True
                btnSettings5.Visible = True
                btnConDelete5.Visible = True
                btnGaugeInfo5.Visible = True

                btnConnDis5.Enabled = False
                btnSettings5.Enabled = False
                btnConDelete5.Enabled = False
                btnGaugeInfo5.Enabled = False

                lblGauge6.Text = BLEAppAssociatedGaugeList(5)

                'Take out the device type before adding it to the list.

                lblGauge6.Text = lblGauge6.Text.Remove(0, 8)

                'Automatically set the Connection Status To Paired.

                lblGaugeConnection6.Text = "Paired"
                lblGaugeConnection6.ForeColor = Color.Black

                lblGaugeConnection6.Visible = True

                lblGauge6.Visible = True

                btnConnDis6.Visible = True
                btnSettings6.Visible = True
                btnConDelete6.Visible = True
                btnGaugeInfo6.Visible = True

                btnConnDis6.Enabled = False
                btnSettings6.Enabled = False
                btnConDelete6.Enabled = False
                btnGaugeInfo6.Enabled = False

            End If

            ' List 7 Gauge List

            If BLEAppAssociatedGaugeList.Count = 7 Then

                Me.ToolStripGaugeList.Visible = True


                'Update the text of only label 1. THis will apply to all other text updates.

                lblGauge1.Text = BLEAppAssociatedGaugeList(0)

                'Take out the device type before adding it to the list.

                lblGauge1.Text = lblGauge1.Text.Remove(0, 8)

                lblGaugeConnection1.Visible = True

                'Automatically set the Connection Status To Paired.

                lblGaugeConnection1.Text = "Paired"
                lblGaugeConnection1.ForeColor = Color.Black

                lblGauge1.Visible = True

                btnConnDis1.Visible = True
                btnSettings1.Visible = True
                btnConDelete1.Visible = True
                btnGaugeInfo1.Visible = True

                btnConnDis1.Enabled = False
                btnSettings1.Enabled = False
                btnConDelete1.Enabled = False
                btnGaugeInfo1.Enabled = False

                lblGauge2.Text = BLEAppAssociatedGaugeList(1)

                'Take out the device type before adding it to the list.

                lblGauge2.Text = lblGauge2.Text.Remove(0, 8)

                'Automatically set the Connection Status To Paired.

                lblGaugeConnection2.Text = "Paired"
                lblGaugeConnection2.ForeColor = Color.Black

                lblGaugeConnection2.Visible = True

                lblGauge2.Visible = True

                btnConnDis2.Visible = True
                btnSettings2.Visible = True
                btnConDelete2.Visible = True
                btnGaugeInfo2.Visible = True

                btnConnDis2.Enabled = False
                btnSettings2.Enabled = False
                btnConDelete2.Enabled = False
                btnGaugeInfo2.Enabled = False

                lblGauge3.Text = BLEAppAssociatedGaugeList(2)

                'Take out the device type before adding it to the list.

                lblGauge3.Text = lblGauge3.Text.Remove(0, 8)

                lblGaugeConnection3.Visible = True

                'Automatically set the Connection Status To Paired.

                lblGaugeConnection3.Text = "Paired"
                lblGauge3.Visible = True

                btnConnDis3.Visible = True
                btnSettings3.Visible = True
                btnConDelete3.Visible = True
                btnGaugeInfo3.Visible = True

                btnConnDis3.Enabled = False
                btnSettings3.Enabled = False
                btnConDelete3.Enabled = False
                btnGaugeInfo3.Enabled = False

                ' Row 3's colour is set after its buttons here. Each line is an independent
                ' property set, so their order within a block does not change the final state.
                lblGaugeConnection3.ForeColor = Color.Black

                lblGauge4.Text = BLEAppAssociatedGaugeList(3)

                'Take out the device type before adding it to the list.

                lblGauge4.Text = lblGauge4.Text.Remove(0, 8)

                'Automatically set the Connection Status To Paired.

                lblGaugeConnection4.Text = "Paired"
                lblGaugeConnection4.ForeColor = Color.Black

                lblGaugeConnection4.Visible = True

                lblGauge4.Visible = True

                btnConnDis4.Visible = True
                btnSettings4.Visible = True
                btnConDelete4.Visible = True
                btnGaugeInfo4.Visible = True

                btnConnDis4.Enabled = False
                btnSettings4.Enabled = False
                btnConDelete4.Enabled = False
                btnGaugeInfo4.Enabled = False

                lblGauge5.Text = BLEAppAssociatedGaugeList(4)

                'Take out the device type before adding it to the list.

                lblGauge5.Text = lblGauge5.Text.Remove(0, 8)

                'Automatically set the Connection Status To Paired.

                lblGaugeConnection5.Text = "Paired"
                lblGaugeConnection5.ForeColor = Color.Black

                lblGaugeConnection5.Visible = True

                lblGauge5.Visible = True

                btnConnDis5.Visible = True
                btnSettings5.Visible = True
                btnConDelete5.Visible = True
                btnGaugeInfo5.Visible = True

                btnConnDis5.Enabled = False
                btnSettings5.Enabled = False
                btnConDelete5.Enabled = False
                btnGaugeInfo5.Enabled = False

                lblGauge6.Text = BLEAppAssociatedGaugeList(5)

                'Take out the device type before adding it to the list.

                lblGauge6.Text = lblGauge6.Text.Remove(0, 8)

                'Automatically set the Connection Status To Paired.

                lblGaugeConnection6.Text = "Paired"
                lblGaugeConnection6.ForeColor = Color.Black

                lblGauge6.Visible = True
                lblGaugeConnection6.Visible = True

                btnConnDis6.Visible = True
                btnSettings6.Visible = True
                btnConDelete6.Visible = True
                btnGaugeInfo6.Visible = True

                btnConnDis6.Enabled = False
                btnSettings6.Enabled = False
                btnConDelete6.Enabled = False
                btnGaugeInfo6.Enabled = False

                ' Row k always reads list index k minus 1, so row 7 reads index 6. That index
                ' exists because this block only runs when the count is exactly 7, so no index
                ' here can go past the end of the list.
                lblGauge7.Text = BLEAppAssociatedGaugeList(6)

                'Take out the device type before adding it to the list.

                lblGauge7.Text = lblGauge7.Text.Remove(0, 8)

                'Automatically set the Connection Status To Paired.

                lblGaugeConnection7.Text = "Paired"
                lblGaugeConnection7.ForeColor = Color.Black

                lblGaugeConnection7.Visible = True

                lblGauge7.Visible = True

                btnConnDis7.Visible = True
                btnSettings7.Visible = True
                btnConDelete7.Visible = True
                btnGaugeInfo7.Visible = True

                btnConnDis7.Enabled = False
                btnSettings7.Enabled = False
                btnConDelete7.Enabled = False
                btnGaugeInfo7.Enabled = False

            End If

            'List 8 Gauge List

            If BLEAppAssociatedGaugeList.Count = 8 Then

                ' Eight is the highest count with a block. With nine or more entries the banner
                ' above still goes green and shows the count, but no block matches, so no row is
                ' written in any pass.
                Me.ToolStripGaugeList.Visible = True


                'Update the text of only label 1. THis will apply to all other text updates.

                lblGauge1.Text = BLEAppAssociatedGaugeList(0)

                'Take out the device type before adding it to the list.

                lblGauge1.Text = lblGauge1.Text.Remove(0, 8)

                'Automatically set the Connection Status To Paired.

                lblGaugeConnection1.Text = "Paired"
                lblGaugeConnection1.ForeColor = Color.Black

                lblGauge1.Visible = True
                lblGaugeConnection1.Visible = True

                btnConnDis1.Visible = True
                btnSettings1.Visible = True
                btnConDelete1.Visible = True
                btnGaugeInfo1.Visible = True

                btnConnDis1.Enabled = False
                btnSettings1.Enabled = False
                btnConDelete1.Enabled = False
                btnGaugeInfo1.Enabled = False

                lblGauge2.Text = BLEAppAssociatedGaugeList(1)

                'Take out the device type before adding it to the list.

                lblGauge2.Text = lblGauge2.Text.Remove(0, 8)

                'Automatically set the Connection Status To Paired.

                lblGaugeConnection2.Text = "Paired"
                lblGaugeConnection2.ForeColor = Color.Black

                lblGaugeConnection2.Visible = True

                lblGauge2.Visible = True

                btnConnDis2.Visible = True
                btnSettings2.Visible = True
                btnConDelete2.Visible = True
                btnGaugeInfo2.Visible = True

                btnConnDis2.Enabled = False
                btnSettings2.Enabled = False
                btnConDelete2.Enabled = False
                btnGaugeInfo2.Enabled = False

                lblGauge3.Text = BLEAppAssociatedGaugeList(2)

                'Take out the device type before adding it to the list.

                lblGauge3.Text = lblGauge3.Text.Remove(0, 8)

                'Automatically set the Connection Status To Paired.

                lblGaugeConnection3.Text = "Paired"
                lblGaugeConnection3.ForeColor = Color.Black

                lblGaugeConnection3.Visible = True

                lblGauge3.Visible = True

                btnConnDis3.Visible = True
                btnSettings3.Visible = True
                btnConDelete3.Visible = True
                btnGaugeInfo3.Visible = True

                btnConnDis3.Enabled = False
                btnSettings3.Enabled = False
                btnConDelete3.Enabled = False
                btnGaugeInfo3.Enabled = False

                lblGauge4.Text = BLEAppAssociatedGaugeList(3)

                'Take out the device type before adding it to the list.

                lblGauge4.Text = lblGauge4.Text.Remove(0, 8)

                'Automatically set the Connection Status To Paired.

                lblGaugeConnection4.Text = "Paired"
                lblGaugeConnection4.ForeColor = Color.Black

                lblGaugeConnection4.Visible = True

                lblGauge4.Visible = True

                btnConnDis4.Visible = True
                btnSettings4.Visible = True
                btnConDelete4.Visible = True
                btnGaugeInfo4.Visible = True

                btnConnDis4.Enabled = False
                btnSettings4.Enabled = False
                btnConDelete4.Enabled = False
                btnGaugeInfo4.Enabled = False

                lblGauge5.Text = BLEAppAssociatedGaugeList(4)

                'Take out the device type before adding it to the list.

                lblGauge5.Text = lblGauge5.Text.Remove(0, 8)

                'Automatically set the Connection Status To Paired.
                'Disconnect button visibility added

                lblGaugeConnection5.Text = "Paired"
                lblGaugeConnection5.ForeColor = Color.Black

                lblGaugeConnection5.Visible = True

                lblGauge5.Visible = True

                btnConnDis5.Visible = True
                btnSettings5.Visible = True
                btnConDelete5.Visible = True
                btnGaugeInfo5.Visible = True

                btnConnDis5.Enabled = False
                btnSettings5.Enabled = False
                btnConDelete5.Enabled = False
                btnGaugeInfo5.Enabled = False

                lblGauge6.Text = BLEAppAssociatedGaugeList(5)

                'Take out the device type before adding it to the list.

                lblGauge6.Text = lblGauge6.Text.Remove(0, 8)

                'Automatically set the Connection Status To Paired.

                lblGaugeConnection6.Text = "Paired"
                lblGaugeConnection6.ForeColor = Color.Black

                lblGaugeConnection6.Visible = True

                lblGauge6.Visible = True

                btnConnDis6.Visible = True
                btnSettings6.Visible = True
                btnConDelete6.Visible = True
                btnGaugeInfo6.Visible = True

                btnConnDis6.Enabled = False
                btnSettings6.Enabled = False
                btnConDelete6.Enabled = False
                btnGaugeInfo6.Enabled = False

                lblGauge7.Text = BLEAppAssociatedGaugeList(6)

                'Take out the device type before adding it to the list.

                lblGauge7.Text = lblGauge7.Text.Remove(0, 8)

                'Automatically set the Connection Status To Paired.

                lblGaugeConnection7.Text = "Paired"
                lblGaugeConnection7.ForeColor = Color.Black

                lblGaugeConnection7.Visible = True

                lblGauge7.Visible = True

                btnConnDis7.Visible = True
                btnSettings7.Visible = True
                btnConDelete7.Visible = True
                btnGaugeInfo7.Visible = True

                btnConnDis7.Enabled = False
                btnSettings7.Enabled = False
                btnConDelete7.Enabled = False
                btnGaugeInfo7.Enabled = False

                lblGauge8.Text = BLEAppAssociatedGaugeList(7)

                'Take out the device type before adding it to the list.

                lblGauge8.Text = lblGauge8.Text.Remove(0, 8)

                'Automatically set the Connection Status To Paired.

                lblGaugeConnection8.Text = "Paired"
                lblGaugeConnection8.ForeColor = Color.Black

                lblGaugeConnection8.Visible = True

                lblGauge8.Visible = True

                btnConnDis8.Visible = True
                btnSettings8.Visible = True
                btnConDelete8.Visible = True
                btnGaugeInfo8.Visible = True

                btnConnDis8.Enabled = False
                btnSettings8.Enabled = False
                btnConDelete8.Enabled = False
                btnGaugeInfo8.Enabled = False

            End If

        Next

#End Region


    End Sub

End Class
