' Downloads the force curve from the device, lets the user switch every chart's x axis between
' slot index and time, and shows hover tooltips for the chart controls. A download sends a request
' over serialCOMDiscover and animates UserControl16 for about 1.8 seconds. It then splits the
' serial reply on carriage returns and accepts it only at exactly 352 fields: the first 350 are
' plotted and the last two fill the force labels. The shared XAxisSlots and XAxisTime flags decide
' the x scale, and the combo box changes them only once the user confirms with the Yes link.
' Confirming calls ChangeXAxisSettings, which redraws from the stored reply arrays, so it can only
' redraw charts whose download has already set those arrays and the DoesDataExist flags.
Option Strict Off
Option Explicit On

Imports System.Windows.Forms.DataVisualization.Charting


Partial Public Class FrmCharts
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Requests the force curve and plots it, with the x scale chosen by whichever axis flag is
    ''' set; if neither flag is set, nothing is sent and only the force buttons are shown.
    ''' </summary>
    Private Sub btnDownloadForce_Click(sender As Object, e As EventArgs) Handles btnDownloadForce.Click

        ' UPT drives the wait loop below and must start at zero. Left at 90 from an earlier click,
        ' the Do loop would run once, taking UPT to 100, and the wait would drop to 200 ms.
        UPT = 0
        X = 0

        Try

            ' These controls are made visible before any reply arrives, so they stay shown even
            ' when the reply is later rejected.
            chkCompare2.Visible = True
            btnDownloadForce.Visible = True
            btnExpandScreenForce.Visible = True
            btnResetForce.Visible = True

            If XAxisSlots = True Then

                GUForceChart.Series(0).Points.Clear()
                Veldata.Clear()
                UserControl16.Visible = True
                ' DoEvents lets the progress control paint before the serial write and the
                ' blocking wait that follows.
                Application.DoEvents()

                ' The request ends with a carriage return, the same character the reply is split
                ' on below.
                serialCOMDiscover.Write("<dl_curves,f>" + Chr(13))

                ' UPT goes 10, 20, … 90, so the body runs nine times at 200 ms each, about 1.8 s.
                ' The UI thread is blocked, so the three refresh calls force the progress control
                ' to repaint on each pass.
                Do
                    Cursor = Cursors.WaitCursor
                    UPT = UPT + 10
                    UserControl16.rr = UPT
                    UserControl16.Invalidate()
                    UserControl16.Update()
                    UserControl16.Refresh()
                    Threading.Thread.Sleep(200)

                Loop While (UPT < 90)

                UserControl16.Visible = False
                Cursor = Cursors.Default

                ' ReadExisting returns only what is already buffered. A reply still arriving after
                ' the wait is cut short and fails the count check below.
                strDataCOM1 = serialCOMDiscover.ReadExisting()
                ' Empty entries are dropped, so blank lines between carriage returns do not count
                ' toward the 352 fields.
                _BLEAppArrayMessageCHARTDataF = strDataCOM1.Split(New Char() {Chr(13)}, StringSplitOptions.RemoveEmptyEntries)

                ' The reply must have exactly 352 fields, 350 samples plus two trailing values.
                ' With any other count the chart stays cleared and no message is shown.
                If _BLEAppArrayMessageCHARTDataF.Count = 352 Then


                    GUForceChart.Series(0).Points.Clear()

                    ' tempArray is shared with ChangeXAxisSettings, while
                    ' _BLEAppArrayMessageCHARTDataF keeps this reply so that a later axis switch
                    ' can redraw force from it.
                    tempArray = _BLEAppArrayMessageCHARTDataF

                    If tempArray.Length > 0 Then
                        Dim count As Integer = 0

                        For i As Integer = 0 To tempArray.Length - 3
                            count += 1
                        Next

                        ' The upper bound Length - 3 is 349, so indices 0 to 349 give 350 points
                        ' and leave out the last two fields.
                        For i = 0 To tempArray.Length - 3

                            ' Veldata receives the force samples as well. It was cleared at the
                            ' start of this branch, so it holds only this download.
                            Veldata.Add(tempArray(i))
                            X = i
                            ' Each field is the raw text between carriage returns; assigning it to
                            ' Y relies on the implicit conversions that Option Strict Off permits.
                            Y = tempArray(i)
                            GUForceChart.Series(0).Points.AddXY(X, Y)
                            GUForceChart.Series(0).BorderWidth = 3
                            GUForceChart.Series(0).Color = Color.Orange

                        Next

                        '------FIXED MAIN CHART AREA SECTION------

                        GUForceChart.ChartAreas(0).CursorX.IsUserSelectionEnabled = True
                        GUForceChart.ChartAreas(0).CursorY.IsUserSelectionEnabled = True
                        GUForceChart.ChartAreas(0).AxisX.ScaleView.Zoomable = True
                        GUForceChart.ChartAreas(0).AxisY.ScaleView.Zoomable = True
                        GUForceChart.ChartAreas(0).CursorX.AutoScroll = True
                        GUForceChart.ChartAreas(0).CursorY.AutoScroll = True

                        '=======SETTING X-AXIS INTERVAL =============
                        GUForceChart.ChartAreas(0).AxisX.Interval = 50
                        ' With the x interval of 50 set just above, gridlines and labels fall on
                        ' every 50th slot across the 350-point trace.
                        GUForceChart.ChartAreas(0).AxisX.MajorGrid.LineDashStyle = DataVisualization.Charting.ChartDashStyle.NotSet
                        GUForceChart.ChartAreas(0).AxisY2.MajorGrid.LineDashStyle = DataVisualization.Charting.ChartDashStyle.NotSet

                        GUForceChart.Series(0).Points.FindMaxByValue()
                        GUForceChart.ChartAreas(0).AxisY.Title = "Force (N)"
                        GUForceChart.ChartAreas(0).AxisX.Title = "Slots"

                        Dim callout As New DataVisualization.Charting.CalloutAnnotation

                        GUForceChart.Annotations.Add(callout)


                    End If

                    ' Fields 350 and 351 are shown as text without parsing. Indexing them is in
                    ' range only because the count check guaranteed 352 fields.
                    lblForceVD.Text = tempArray(350).ToString()
                    lblForceRate.Text = tempArray(351).ToString()
                    ' ChangeXAxisSettings reads DoesDataExistForce to decide whether the force
                    ' chart can be redrawn after an axis switch.
                    DoesDataExistForce = True

                    btnSaveForceChart.Visible = True
                    ForceDATAPopulated = True
                    GUForceChart.Visible = True

                    btnPrint.Enabled = True
                    RuntimeLoadedCharts = False
                    btnSaveForceChart.Visible = True
                    Cursor = Cursors.Default
                    Exit Sub

                End If

            ElseIf XAxisTime = True Then

                ' Time branch: the same request, wait and validation as the slots branch, with
                ' only the x values, interval and axis title differing.
                X = 0
                GUForceChart.Series(0).Points.Clear()
                Veldata.Clear()
                UserControl16.Visible = True
                Application.DoEvents()

                serialCOMDiscover.Write("<dl_curves,f>" + Chr(13))

                Do
                    Cursor = Cursors.WaitCursor
                    UPT = UPT + 10
                    UserControl16.rr = UPT
                    UserControl16.Invalidate()
                    UserControl16.Update()
                    UserControl16.Refresh()
                    Threading.Thread.Sleep(200)

                Loop While (UPT < 90)

                UserControl16.Visible = False
                Cursor = Cursors.Default

                strDataCOM1 = serialCOMDiscover.ReadExisting()
                _BLEAppArrayMessageCHARTDataF = strDataCOM1.Split(New Char() {Chr(13)}, StringSplitOptions.RemoveEmptyEntries)

                If _BLEAppArrayMessageCHARTDataF.Count = 352 Then

                    GUForceChart.Series(0).Points.Clear()

                    tempArray = _BLEAppArrayMessageCHARTDataF

                    If tempArray.Length > 0 Then
                        Dim count As Integer = 0

                        For i As Integer = 0 To tempArray.Length - 3
                            count += 1
                        Next

                        For i = 0 To tempArray.Length - 3

                            Veldata.Add(tempArray(i))
                            ' Each sample is 0.005 s apart, so index 349 lands at 1.745 s and the
                            ' whole trace spans just under 1.75 s.
                            X = i * 0.005 '***********************IMPORTANT X-AXIS SCALE***************************** *
                            Y = tempArray(i)
                            GUForceChart.Series(0).Points.AddXY(X, Y)
                        Next

                        '------FIXED MAIN CHART AREA SECTION------

                        GUForceChart.ChartAreas(0).CursorX.IsUserSelectionEnabled = True
                        GUForceChart.ChartAreas(0).CursorY.IsUserSelectionEnabled = True
                        GUForceChart.ChartAreas(0).AxisX.ScaleView.Zoomable = True
                        GUForceChart.ChartAreas(0).AxisY.ScaleView.Zoomable = True
                        GUForceChart.ChartAreas(0).CursorX.AutoScroll = True
                        GUForceChart.ChartAreas(0).CursorY.AutoScroll = True

                        '=======SETTING X-AXIS INTERVAL =============
                        GUForceChart.ChartAreas(0).AxisX.Interval = 0.25
                        ' The 0.25 s interval set just above equals 50 samples at 0.005 s each, so
                        ' gridlines fall on the same samples as in slots mode.
                        GUForceChart.ChartAreas(0).AxisX.MajorGrid.LineDashStyle = DataVisualization.Charting.ChartDashStyle.NotSet
                        GUForceChart.ChartAreas(0).AxisY2.MajorGrid.LineDashStyle = DataVisualization.Charting.ChartDashStyle.NotSet
                        '=================================================================================================
                        GUForceChart.Series(0).Points.FindMaxByValue()
                        GUForceChart.ChartAreas(0).AxisY.Title = "Force (N)"
                        GUForceChart.ChartAreas(0).AxisX.Title = "Time (sec)"


                        Dim callout As New DataVisualization.Charting.CalloutAnnotation


                        GUForceChart.Annotations.Add(callout)


                    End If

                    ' As in the slots branch, indices 350 and 351 are in range because of the
                    ' 352-field check.
                    lblForceVD.Text = tempArray(350).ToString()
                    lblForceRate.Text = tempArray(351).ToString()
                    DoesDataExistForce = True

                    ForceDATAPopulated = True

                    btnPrint.Enabled = True
                    RuntimeLoadedCharts = False
                    GUForceChart.Visible = True
                    btnSaveForceChart.Visible = True

                    Cursor = Cursors.Default


                    Exit Sub
                Else

                    ' On a rejected reply the progress control is hidden and no message appears;
                    ' the chart was already cleared before the request.
                    UserControl16.Visible = False


                    UserControl16.Visible = False
                End If


            End If
        Catch ex As Exception
            ' Any exception, from the serial port or from converting a field, hides the progress
            ' control, restores the cursor and shows the exception text.
            UserControl16.Visible = False
            Cursor = Cursors.Default
            MessageBox.Show(ex.Message)
        End Try


    End Sub

    ''' <summary>
    ''' Picking "Slots" or "Time" only shows the confirmation prompt. The axis flags do not change
    ''' until the Yes link is clicked, and any other text leaves the prompt as it was.
    ''' </summary>
    Private Sub CboFormChoiceSetup_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CboFormChoiceSetup.SelectedIndexChanged

        Try
            If CboFormChoiceSetup.Text = "Slots" Then
                lblChartStatusNotice.Visible = True
                LnkRequestChangeYES.Visible = True
                LnkRequestChangeNO.Visible = True
            ElseIf CboFormChoiceSetup.Text = "Time" Then
                lblChartStatusNotice.Visible = True
                LnkRequestChangeYES.Visible = True
                LnkRequestChangeNO.Visible = True
            End If
        Catch ex As Exception

        End Try


    End Sub

    ''' <summary>
    ''' Sets the flags to match the confirmed choice and redraws every stored chart on that scale.
    ''' </summary>
    Private Sub LnkRequestChangeYES_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LnkRequestChangeYES.LinkClicked

        Try
            If CboFormChoiceSetup.Text = "Slots" Then
                XAxisSlots = True
                XAxisTime = False
            ElseIf CboFormChoiceSetup.Text = "Time" Then
                XAxisSlots = False
                XAxisTime = True
            End If

            ' ChangeXAxisSettings catches its own exceptions, so the prompt is hidden below even
            ' when a redraw stops partway.
            ChangeXAxisSettings()

            lblChartStatusNotice.Visible = False
            LnkRequestChangeYES.Visible = False
            LnkRequestChangeNO.Visible = False

        Catch ex As Exception
            ' An exception here only restores the cursor, so the prompt may stay visible.
            Cursor = Cursors.Default

        End Try
    End Sub

    ''' <summary>
    ''' Declines the change by setting the combo box back to the other of its two values and
    ''' matching the flags to it. No redraw is needed, because the charts were never switched.
    ''' </summary>
    Private Sub LnkRequestChangeNO_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LnkRequestChangeNO.LinkClicked

        Try
            If CboFormChoiceSetup.Text = "Slots" Then

                CboFormChoiceSetup.Text = "Time"
                XAxisSlots = False
                XAxisTime = True

            ElseIf CboFormChoiceSetup.Text = "Time" Then
                CboFormChoiceSetup.Text = "Slots"
                XAxisSlots = True
                XAxisTime = False

            End If

            ' The prompt is hidden after the Text change, so even if that change raises
            ' SelectedIndexChanged and shows the prompt again, it ends up hidden.
            lblChartStatusNotice.Visible = False
            LnkRequestChangeYES.Visible = False
            LnkRequestChangeNO.Visible = False


        Catch ex As Exception
            Cursor = Cursors.Default

        End Try


    End Sub

    ''' <summary>
    ''' Redraws the stored velocity, distance and force replies against slots, or on a time scale
    ''' of 0.005 s per sample when XAxisTime is set. The steps are chained: without velocity data it returns before distance and force,
    ''' and without distance data it returns before force.
    ''' </summary>
    Private Sub ChangeXAxisSettings()

        Try


            ' The velocity step gates the whole chain: a session with only force or distance data
            ' keeps its old x scale after a switch.
            If DoesDataExistVel = True Then
                Cursor = Cursors.WaitCursor
                GUVelocityChart.Series(0).Points.Clear()

                ' DATA REDISPLAY FOR VELOCITY CHART

                tempArray = _BLEAppArrayMessageCHARTDataV

                If tempArray.Length > 0 Then

                    Dim count As Integer = 0

                    For i As Integer = 0 To tempArray.Length - 3
                        count += 1
                    Next

                    ' Veldata is not cleared here, so each redraw appends 350 more samples for
                    ' every chart that is drawn.
                    For i = 0 To tempArray.Length - 3

                        Veldata.Add(tempArray(i))
                        ' Example: sample 200 plots at x = 1.0 in time mode and at x = 200 in
                        ' slots mode.
                        If XAxisTime = True Then X = i * 0.005 Else X = i '***********************IMPORTANT X-AXIS SCALE***************************** *
                        Y = tempArray(i)
                        GUVelocityChart.Series(0).Points.AddXY(X, Y)
                    Next

                    '------FIXED MAIN CHART AREA SECTION------

                    GUVelocityChart.ChartAreas(0).CursorX.IsUserSelectionEnabled = True
                    GUVelocityChart.ChartAreas(0).CursorY.IsUserSelectionEnabled = True
                    GUVelocityChart.ChartAreas(0).AxisX.ScaleView.Zoomable = True
                    GUVelocityChart.ChartAreas(0).AxisY.ScaleView.Zoomable = True
                    GUVelocityChart.ChartAreas(0).CursorX.AutoScroll = True
                    GUVelocityChart.ChartAreas(0).CursorY.AutoScroll = True

                    '=======SETTING X-AXIS INTERVAL =============
                    If XAxisTime = True Then GUVelocityChart.ChartAreas(0).AxisX.Interval = 0.25 Else GUVelocityChart.ChartAreas(0).AxisX.Interval = 50
                    GUVelocityChart.ChartAreas(0).AxisX.MajorGrid.LineDashStyle = DataVisualization.Charting.ChartDashStyle.NotSet
                    GUVelocityChart.ChartAreas(0).AxisY2.MajorGrid.LineDashStyle = DataVisualization.Charting.ChartDashStyle.NotSet
                    '=================================================================================================
                    GUVelocityChart.Series(0).Points.FindMaxByValue()
                    GUVelocityChart.ChartAreas(0).AxisY.Title = "Velocity (m/s)"
                    ' The axis title follows the same flag as the x values, so the title and scale
                    ' stay consistent.
                    If XAxisTime = True Then GUVelocityChart.ChartAreas(0).AxisX.Title = "Time (sec)" Else GUVelocityChart.ChartAreas(0).AxisX.Title = "Slots"

                    Dim callout As New DataVisualization.Charting.CalloutAnnotation

                    GUVelocityChart.Annotations.Add(callout)


                End If

                ' A stored array with fewer than 352 fields throws here, and the Catch at the end
                ' stops the redraw, leaving the later charts on their old scale.
                lblVelVD.Text = tempArray(350).ToString()
                lblVelRate.Text = tempArray(351).ToString()
                VelDATAPopulated = True

                btnPrint.Enabled = True
                RuntimeLoadedCharts = False

                Cursor = Cursors.Default
            Else
                ' No velocity data means neither distance nor force is redrawn, even when their
                ' data exists.
                Exit Sub

            End If

            ' Distance is redrawn the same way from the stored distance reply, but only after the
            ' velocity step has completed.
            If DoesDataExistDis = True Then

                Cursor = Cursors.WaitCursor
                GUDistanceChart.Series(0).Points.Clear()


                ' DATA REDISPLAY FOR Distance CHART

                tempArray = _BLEAppArrayMessageCHARTDataD

                If tempArray.Length > 0 Then

                    Dim count As Integer = 0

                    For i As Integer = 0 To tempArray.Length - 3
                        count += 1
                    Next


                    For i = 0 To tempArray.Length - 3

                        Veldata.Add(tempArray(i))
                        ' The x values use the same 0.005 s step, so all three charts share one
                        ' time axis.
                        If XAxisTime = True Then X = i * 0.005 Else X = i '***********************IMPORTANT X-AXIS SCALE***************************** *
                        Y = tempArray(i)
                        GUDistanceChart.Series(0).Points.AddXY(X, Y)
                    Next

                    '------FIXED MAIN CHART AREA SECTION------

                    GUDistanceChart.ChartAreas(0).CursorX.IsUserSelectionEnabled = True
                    GUDistanceChart.ChartAreas(0).CursorY.IsUserSelectionEnabled = True
                    GUDistanceChart.ChartAreas(0).AxisX.ScaleView.Zoomable = True
                    GUDistanceChart.ChartAreas(0).AxisY.ScaleView.Zoomable = True
                    GUDistanceChart.ChartAreas(0).CursorX.AutoScroll = True
                    GUDistanceChart.ChartAreas(0).CursorY.AutoScroll = True

                    '=======SETTING X-AXIS INTERVAL =============
                    If XAxisTime = True Then GUDistanceChart.ChartAreas(0).AxisX.Interval = 0.25 Else GUDistanceChart.ChartAreas(0).AxisX.Interval = 50
                    GUDistanceChart.ChartAreas(0).AxisX.MajorGrid.LineDashStyle = DataVisualization.Charting.ChartDashStyle.NotSet
                    GUDistanceChart.ChartAreas(0).AxisY2.MajorGrid.LineDashStyle = DataVisualization.Charting.ChartDashStyle.NotSet
                    '=================================================================================================
                    GUDistanceChart.Series(0).Points.FindMaxByValue()
                    GUDistanceChart.ChartAreas(0).AxisY.Title = "Distance (m)"
                    If XAxisTime = True Then GUDistanceChart.ChartAreas(0).AxisX.Title = "Time (sec)" Else GUDistanceChart.ChartAreas(0).AxisX.Title = "Slots"

                    Dim callout As New DataVisualization.Charting.CalloutAnnotation

                    GUDistanceChart.Annotations.Add(callout)

                End If

                ' The same 352-field assumption applies: indices 350 and 351 are shown as text
                ' without parsing.
                lblDisVD.Text = tempArray(350).ToString()
                lblDisRate.Text = tempArray(351).ToString()
                DisDATAPopulated = True
                btnPrint.Enabled = True
                RuntimeLoadedCharts = False

                Cursor = Cursors.Default
            Else
                ' Without distance data the force chart is skipped, even when a force download has
                ' succeeded.
                Exit Sub
            End If

            ' The force step is last in the chain. It redraws from the reply kept by
            ' btnDownloadForce_Click without contacting the device.
            If DoesDataExistForce = True Then
                Cursor = Cursors.WaitCursor
                GUForceChart.Series(0).Points.Clear()

                ' DATA REDISPLAY FOR FORCE CHART

                tempArray = _BLEAppArrayMessageCHARTDataF

                If tempArray.Length > 0 Then

                    Dim count As Integer = 0

                    For i As Integer = 0 To tempArray.Length - 3
                        count += 1
                    Next

                    For i = 0 To tempArray.Length - 3

                        Veldata.Add(tempArray(i))
                        ' In time mode the force trace spans 0 to 1.745 s, matching the range a
                        ' fresh time-mode download gives.
                        If XAxisTime = True Then X = i * 0.005 Else X = i '***********************IMPORTANT X-AXIS SCALE***************************** *
                        Y = tempArray(i)
                        GUForceChart.Series(0).Points.AddXY(X, Y)

                    Next

                    '------FIXED MAIN CHART AREA SECTION------

                    GUForceChart.ChartAreas(0).CursorX.IsUserSelectionEnabled = True
                    GUForceChart.ChartAreas(0).CursorY.IsUserSelectionEnabled = True
                    GUForceChart.ChartAreas(0).AxisX.ScaleView.Zoomable = True
                    GUForceChart.ChartAreas(0).AxisY.ScaleView.Zoomable = True
                    GUForceChart.ChartAreas(0).CursorX.AutoScroll = True
                    GUForceChart.ChartAreas(0).CursorY.AutoScroll = True

                    '=======SETTING X-AXIS INTERVAL =============
                    If XAxisTime = True Then GUForceChart.ChartAreas(0).AxisX.Interval = 0.25 Else GUForceChart.ChartAreas(0).AxisX.Interval = 50
                    GUForceChart.ChartAreas(0).AxisX.MajorGrid.LineDashStyle = DataVisualization.Charting.ChartDashStyle.NotSet
                    GUForceChart.ChartAreas(0).AxisY2.MajorGrid.LineDashStyle = DataVisualization.Charting.ChartDashStyle.NotSet
                    '=================================================================================================
                    GUForceChart.Series(0).Points.FindMaxByValue()
                    GUForceChart.ChartAreas(0).AxisY.Title = "Force (N)"
                    If XAxisTime = True Then GUForceChart.ChartAreas(0).AxisX.Title = "Time (sec)" Else GUForceChart.ChartAreas(0).AxisX.Title = "Slots"

                    Dim callout As New DataVisualization.Charting.CalloutAnnotation

                    GUForceChart.Annotations.Add(callout)

                End If

                ' The two trailing force fields are shown again, unchanged, because only the x
                ' scale has changed.
                lblForceVD.Text = tempArray(350).ToString
                lblForceRate.Text = tempArray(351).ToString
                ForceDATAPopulated = True
                btnPrint.Enabled = True
                RuntimeLoadedCharts = False

                Cursor = Cursors.Default

            End If


        Catch ex As Exception
            ' An exception at any step only restores the cursor. Charts already redrawn keep the
            ' new scale and the rest keep the old one.
            Cursor = Cursors.Default

        End Try

    End Sub


    ''' <summary>
    ''' Each hover handler shows a fixed tooltip through the shared ToolTipChartForm, anchored to
    ''' the control that raised the event.
    ''' </summary>
    Private Sub btnClose_MouseHover(sender As Object, e As EventArgs) Handles btnClose.MouseHover
        ToolTipChartForm.Show("This will close the Chart Dashboard.", btnClose)
    End Sub

    Private Sub btnInfo_MouseHover(sender As Object, e As EventArgs) Handles btnInfo.MouseHover
        ToolTipChartForm.Show("This will show the program info screen.", btnInfo)
    End Sub

    Private Sub btnMasterFile2_MouseHover(sender As Object, e As EventArgs) Handles btnMasterFile2.MouseHover
        ToolTipChartForm.Show("This will show the program configuration file.", btnMasterFile2)
    End Sub

    Private Sub btnResetChartForm_MouseHover(sender As Object, e As EventArgs) Handles btnResetChartForm.MouseHover
        ToolTipChartForm.Show("This will reset all the active charts.", btnResetChartForm)
    End Sub
    Private Sub CboFormChoiceSetup_MouseHover(sender As Object, e As EventArgs) Handles CboFormChoiceSetup.MouseHover
        ToolTipChartForm.Show("This will close allow users to change the Axis of each chart.", CboFormChoiceSetup)
    End Sub
    ''' <summary>
    ''' chkCompare1, chkCompare2 and chkCompare3 each show the same comparison text.
    ''' </summary>
    Private Sub cckCompare1_MouseHover(sender As Object, e As EventArgs) Handles chkCompare1.MouseHover
        ToolTipChartForm.Show("Comparing two charts.", chkCompare1)
    End Sub
    Private Sub btnDownloadVel_MouseHover(sender As Object, e As EventArgs) Handles btnDownloadVel.MouseHover
        ToolTipChartForm.Show("Download a new instance of the Velocity Chart", btnDownloadVel)
    End Sub

    Private Sub btnExpandScreenVel_MouseHover(sender As Object, e As EventArgs) Handles btnExpandScreenVel.MouseHover
        ToolTipChartForm.Show("Expand the Velocity Chart to a bigger size.", btnExpandScreenVel)
    End Sub
    Private Sub btnResetVel_MouseHover(sender As Object, e As EventArgs) Handles btnResetVel.MouseHover
        ToolTipChartForm.Show("Reload the Velocity Chart.", btnResetVel)
    End Sub

    Private Sub chkCompare2_MouseHover(sender As Object, e As EventArgs) Handles chkCompare2.MouseHover
        ToolTipChartForm.Show("Comparing two charts.", chkCompare2)
    End Sub
    ''' <summary>
    ''' The force-chart tooltips describe the buttons that btnDownloadForce_Click makes visible.
    ''' </summary>
    Private Sub btnDownloadForce_MouseHover(sender As Object, e As EventArgs) Handles btnDownloadForce.MouseHover
        ToolTipChartForm.Show("Download a new instance of the Force Chart", btnDownloadForce)
    End Sub

    Private Sub btnExpandScreenForce_MouseHover(sender As Object, e As EventArgs) Handles btnExpandScreenForce.MouseHover
        ToolTipChartForm.Show("Expand the Force Chart to a bigger size.", btnExpandScreenForce)
    End Sub

    Private Sub btnResetForce_MouseHover(sender As Object, e As EventArgs) Handles btnResetForce.MouseHover
        ToolTipChartForm.Show("Reload the Force Chart.", btnResetForce)
    End Sub


    ''' <summary>
    ''' chkCompare3 shows the same text as the other two compare boxes.
    ''' </summary>
    Private Sub chkCompare3_MouseHover(sender As Object, e As EventArgs) Handles chkCompare3.MouseHover
        ToolTipChartForm.Show("Comparing two charts.", chkCompare3)
    End Sub



End Class
