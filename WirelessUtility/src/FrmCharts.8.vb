' Handles the distance chart on the charts form. The download handler asks the device for the
' distance curve over the serial port, waits while a progress control fills, splits the reply into
' lines and plots all but the last two lines on slots or seconds. The other handlers expand a
' chart into PnlToolbarForm, save a downloaded curve to a text file, and tick charts for
' comparison in GUDualCharts. The velocity, force and distance arrays filled elsewhere on the form
' are shared by the save, compare and dual-axis handlers. A timer shows the reset button while any
' of the three charts holds points.
Imports System.Windows.Forms.DataVisualization.Charting
Imports System.Threading

Partial Public Class FrmCharts
    Inherits System.Windows.Forms.Form

    'Distance Code - STARTS ****************************************************************************

    Private Sub btnDownloadDistance_MouseHover(sender As Object, e As EventArgs) Handles btnDownloadDistance.MouseHover
        ' Each hover handler shows its hint next to the button it belongs to, through the form's
        ' one shared tooltip.
        ToolTipChartForm.Show("Download a new instance of the Distance Chart", btnDownloadDistance)
    End Sub
    Private Sub btnExpandScreenDistance_MouseHover(sender As Object, e As EventArgs) Handles btnExpandScreenDistance.MouseHover
        ToolTipChartForm.Show("Expand the Distance Chart to a bigger size.", btnExpandScreenDistance)
    End Sub
    Private Sub btnResetDistance_MouseHover(sender As Object, e As EventArgs) Handles btnResetDistance.MouseHover
        ToolTipChartForm.Show("Reload the Force Chart.", btnResetDistance)
    End Sub

    'Save Charts
    Private Sub btnSaveVelChart_MouseHover(sender As Object, e As EventArgs) Handles btnSaveVelChart.MouseHover
        ToolTipChartForm.Show("Press to Save Velocity Data.", btnSaveVelChart)
    End Sub
    Private Sub btnSaveForceChart_MouseHover(sender As Object, e As EventArgs) Handles btnSaveForceChart.MouseHover
        ToolTipChartForm.Show("Press to Save Force Data.", btnSaveForceChart)
    End Sub
    Private Sub btnSaveDisChart_MouseHover(sender As Object, e As EventArgs) Handles btnSaveDisChart.MouseHover
        ToolTipChartForm.Show("Press to Save Distance Data.", btnSaveDisChart)
    End Sub
    '*********** DISTANCE ***********
    Private Sub btnDownloadDistance_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDownloadDistance.Click
        ' UPT must start at zero, because the wait loop counts it up to 90 to fill the progress
        ' control.
        UPT = 0
        x = 0

        Try
            chkCompare3.Visible = True
            btnDownloadDistance.Visible = True
            btnExpandScreenDistance.Visible = True
            btnResetDistance.Visible = True
            ' XAxisSlots and XAxisTime choose the X axis; if neither is True, nothing is sent or
            ' plotted.
            If XAxisSlots = True Then
                GUDistanceChart.Series(0).Points.Clear()
                Veldata.Clear()
                UserControl17.Visible = True
                ' Lets the progress control paint before the serial write and the blocking wait
                ' that follow.
                Application.DoEvents()
                ' The command string ends in a carriage return, which is also the separator the
                ' reply is split on.
                serialCOMDiscover.Write("<dl_curves,d>" & vbCr)
                ' UPT goes 10, 20 … 90, so the loop runs nine times with 200 ms sleeps, about 1.8
                ' s in all. This gives the device time to answer before ReadExisting takes
                ' whatever has arrived.
                Do
                    Me.Cursor = Cursors.WaitCursor
                    UPT = UPT + 10
                    UserControl17.rr = UPT
                    ' The thread sleeps between steps, so the control is repainted here, inside
                    ' the loop, to show each step.
                    UserControl17.Invalidate()
                    UserControl17.Update()
                    UserControl17.Refresh()
                    Thread.Sleep(200)
                Loop While (UPT < 90)
                UserControl17.Visible = False
                Me.Cursor = Cursors.Default
                ' ReadExisting returns only what has been buffered by now, so a late or partial
                ' reply gives fewer lines.
                strDataCOM1 = serialCOMDiscover.ReadExisting()
                ' Empty entries are dropped, so blank lines don't count toward the expected total.
                _BLEAppArrayMessageCHARTDataD = strDataCOM1.Split({vbCr}, StringSplitOptions.RemoveEmptyEntries)
                ' Only a reply of exactly 352 lines is plotted; any other count hides the progress
                ' control and leaves the chart empty.
                If _BLEAppArrayMessageCHARTDataD.Count = 352 Then
                    GUDistanceChart.Series(0).Points.Clear()
                    tempArray = _BLEAppArrayMessageCHARTDataD

                    If tempArray.Length > 0 Then
                        Dim Count2 As Integer = 0
                        For i As Integer = 0 To (tempArray.Length - 3)
                            Count2 = Count2 + 1
                        Next

                        ' Indices 0 to 349 are plotted, 350 points in all; the last two lines are
                        ' not curve values and go to the labels below.
                        For j As Integer = 0 To (tempArray.Length - 3)
                            Veldata.Add(tempArray(j))
                            ' On the slots axis a point's X is its index, so the third value is
                            ' plotted at X = 2.
                            x = j
                            ' The string converts to Double here. A non-numeric line throws, the
                            ' Catch ends the download and shows the error, and the chart keeps
                            ' only the points added so far.
                            y = (tempArray(j))
                            GUDistanceChart.Series(0).Points.AddXY(x, y)

                            GUDistanceChart.Series(0).BorderWidth = 3
                        Next

                        ' Lets the user drag a selection on either axis to zoom, with the cursor
                        ' scrolling the view.
                        GUDistanceChart.ChartAreas(0).CursorX.IsUserSelectionEnabled = True
                        GUDistanceChart.ChartAreas(0).CursorY.IsUserSelectionEnabled = True
                        GUDistanceChart.ChartAreas(0).AxisX.ScaleView.Zoomable = True
                        GUDistanceChart.ChartAreas(0).AxisY.ScaleView.Zoomable = True
                        GUDistanceChart.ChartAreas(0).CursorX.AutoScroll = True
                        GUDistanceChart.ChartAreas(0).CursorY.AutoScroll = True

                        ' An interval of 50 slots gives gridlines at 0, 50 … 350 across the 350
                        ' points.
                        GUDistanceChart.ChartAreas(0).AxisX.Interval = 50
                        GUDistanceChart.ChartAreas(0).AxisX.MajorGrid.LineDashStyle = ChartDashStyle.NotSet
                        GUDistanceChart.ChartAreas(0).AxisY2.MajorGrid.LineDashStyle = ChartDashStyle.NotSet
                        GUDistanceChart.Series(0).Points.FindMaxByValue()
                        GUDistanceChart.ChartAreas(0).AxisY.Title = "Distance (m)"
                        GUDistanceChart.ChartAreas(0).AxisX.Title = "Slots"

                        Dim tAnnotation As New CalloutAnnotation

                        GUDistanceChart.Annotations.Add(tAnnotation)
                    End If

                    lblDisVD.Text = tempArray(350).ToString()
                    lblDisRate.Text = tempArray(351).ToString()
                    ' These flags record that a distance curve is loaded, for the form's other
                    ' code.
                    DoesDataExistDis = True
                    btnSaveDisChart.Visible = True

                    DisDATAPopulated = True
                    GUDistanceChart.Visible = True
                    btnPrint.Enabled = True
                    ' Marks the chart as filled by a download rather than at load time.
                    RuntimeLoadedCharts = False
                    Me.Cursor = Cursors.Default
                    btnSaveDisChart.Visible = True

                Else
                    UserControl17.Visible = False
                End If
            ElseIf XAxisTime = True Then
                ' The time branch repeats the slots branch and differs only in the X values and
                ' the axis scale.
                x = 0
                GUDistanceChart.Series(0).Points.Clear()
                Veldata.Clear()
                UserControl17.Visible = True
                Application.DoEvents()
                serialCOMDiscover.Write("<dl_curves,d>" & vbCr)
                Do
                    Me.Cursor = Cursors.WaitCursor
                    UPT = UPT + 10
                    UserControl17.rr = UPT
                    UserControl17.Invalidate()
                    UserControl17.Update()
                    UserControl17.Refresh()
                    Thread.Sleep(200)
                Loop While (UPT < 90)
                UserControl17.Visible = False
                Me.Cursor = Cursors.Default
                strDataCOM1 = serialCOMDiscover.ReadExisting()
                _BLEAppArrayMessageCHARTDataD = strDataCOM1.Split({vbCr}, StringSplitOptions.RemoveEmptyEntries)
                If _BLEAppArrayMessageCHARTDataD.Count = 352 Then
                    GUDistanceChart.Series(0).Points.Clear()
                    tempArray = _BLEAppArrayMessageCHARTDataD
                    If tempArray.Length > 0 Then
                        Dim Count2 As Integer = 0
                        For i As Integer = 0 To (tempArray.Length - 3)
                            Count2 = Count2 + 1
                        Next

                        For j As Integer = 0 To (tempArray.Length - 3)
                            Veldata.Add(tempArray(j))
                            ' Each slot is 5 ms, so index 349 plots at 1.745 s and index 200 at
                            ' 1.0 s.
                            x = CDbl(j) * 0.005
                            y = (tempArray(j))
                            GUDistanceChart.Series(0).Points.AddXY(x, y)
                        Next
                        GUDistanceChart.ChartAreas(0).CursorX.IsUserSelectionEnabled = True
                        GUDistanceChart.ChartAreas(0).CursorY.IsUserSelectionEnabled = True
                        GUDistanceChart.ChartAreas(0).AxisX.ScaleView.Zoomable = True
                        GUDistanceChart.ChartAreas(0).AxisY.ScaleView.Zoomable = True
                        GUDistanceChart.ChartAreas(0).CursorX.AutoScroll = True
                        GUDistanceChart.ChartAreas(0).CursorY.AutoScroll = True
                        ' A quarter-second interval puts about seven gridlines across the 1.745 s
                        ' curve.
                        GUDistanceChart.ChartAreas(0).AxisX.Interval = CDbl(0.25)
                        GUDistanceChart.ChartAreas(0).AxisX.MajorGrid.LineDashStyle = ChartDashStyle.NotSet
                        GUDistanceChart.ChartAreas(0).AxisY2.MajorGrid.LineDashStyle = ChartDashStyle.NotSet
                        GUDistanceChart.Series(0).Points.FindMaxByValue()
                        GUDistanceChart.ChartAreas(0).AxisY.Title = "Distance (m)"
                        GUDistanceChart.ChartAreas(0).AxisX.Title = "Time (sec)"
                        Dim tAnnotation As New CalloutAnnotation

                        GUDistanceChart.Annotations.Add(tAnnotation)
                    End If

                    lblDisVD.Text = tempArray(350).ToString()
                    lblDisRate.Text = tempArray(351).ToString()
                    DoesDataExistDis = True
                    DisDATAPopulated = True
                    btnPrint.Enabled = True
                    RuntimeLoadedCharts = False
                    GUDistanceChart.Visible = True
                    btnSaveDisChart.Visible = True
                    Me.Cursor = Cursors.Default
                Else
                    UserControl17.Visible = False
                    UserControl17.Visible = False

                End If
            End If
        Catch ex As Exception
            ' Any failure in the exchange or the parsing ends here: the progress control is
            ' hidden, the cursor restored and the message shown.
            UserControl17.Visible = False
            Me.Cursor = Cursors.Default
            MessageBox.Show(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' The flag tells PnlToolbarForm which chart to enlarge. This form is hidden and passed as
    ''' owner so the expanded view can bring it back. Failures are ignored.
    ''' </summary>
    Private Sub btnExpandScreenForce_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnExpandScreenForce.Click
        Dim pnlsizeform As New PnlToolbarForm
        Try
            _ForceChartExpandedView = True
            Visible = False
            pnlsizeform.Show(Me)
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Same as the force handler, with the velocity flag set.
    ''' </summary>
    Private Sub btnExpandScreenVel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnExpandScreenVel.Click
        Dim pnlsizeform As New PnlToolbarForm
        Try
            _VelocityChartExpandedView = True
            Visible = False
            pnlsizeform.Show(Me)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Same as the force handler, with the distance flag set.
    ''' </summary>
    Private Sub btnExpandScreenDistance_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnExpandScreenDistance.Click
        Dim pnlsizeform As New PnlToolbarForm
        Try
            _DistanceChartExpandedView = True
            Visible = False
            pnlsizeform.Show(Me)
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Clicking a chart ticks its compare box. The Add button shows only when one of the other two
    ''' boxes is also ticked, because btnAddChart_Click needs two curves. For example, clicking
    ''' velocity with force already ticked shows the button.
    ''' </summary>
    Private Sub GUVelocityChart_Click(ByVal sender As Object, ByVal e As EventArgs) Handles GUVelocityChart.Click
        chkCompare1.Checked = True
        If chkCompare1.Checked = True And chkCompare2.Checked = True Then
            btnAddChart.Visible = True
        ElseIf chkCompare1.Checked = True And chkCompare3.Checked = True Then
            btnAddChart.Visible = True
        Else
            btnAddChart.Visible = False
        End If
    End Sub


    ''' <summary>
    ''' Same rule as the velocity click, centred on the force box.
    ''' </summary>
    Private Sub GUForceChart_Click(ByVal sender As Object, ByVal e As EventArgs) Handles GUForceChart.Click
        chkCompare2.Checked = True
        If chkCompare2.Checked = True And chkCompare1.Checked = True Then
            btnAddChart.Visible = True
        ElseIf chkCompare2.Checked = True And chkCompare3.Checked = True Then
            btnAddChart.Visible = True
        Else
            btnAddChart.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Same rule as the velocity click, centred on the distance box.
    ''' </summary>
    Private Sub GUDistanceChart_Click(ByVal sender As Object, ByVal e As EventArgs) Handles GUDistanceChart.Click
        chkCompare3.Checked = True
        If chkCompare3.Checked = True And chkCompare1.Checked = True Then
            btnAddChart.Visible = True
        ElseIf chkCompare3.Checked = True And chkCompare2.Checked = True Then
            btnAddChart.Visible = True
        Else
            btnAddChart.Visible = False
        End If
    End Sub

    '******************************END CHART FORMAT*********************************
    Private Sub btnSaveVelChart_Click(sender As Object, e As EventArgs) Handles btnSaveVelChart.Click
        ' Each save passes the raw downloaded lines, so the two trailing values are written too.
        SaveChartData("Velocity", _BLEAppArrayMessageCHARTDataV, PnlVelocityChartDataDownloadNotification, Label7)
    End Sub
    Private Sub btnSaveForceChart_Click(sender As Object, e As EventArgs) Handles btnSaveForceChart.Click
        SaveChartData("Force", _BLEAppArrayMessageCHARTDataF, PnlForceChartDataDownloadNotification, Label8)
    End Sub
    Private Sub btnSaveDisChart_Click(sender As Object, e As EventArgs) Handles btnSaveDisChart.Click
        SaveChartData("Distance", _BLEAppArrayMessageCHARTDataD, PnlDistanceChartDataDownloadNotification, Label9)
    End Sub

    ''' <summary>
    ''' Writes a chart's downloaded curve, a value a line, to a text file in the program's
    ''' ProgramData folder, and names the file in the chart's notice.
    ''' </summary>
    Private Sub SaveChartData(CurveName As String, Curve() As String, Notice As Panel, NoticeText As Label)
        ' Any failure, such as a curve that was never downloaded and is still Nothing, is reported
        ' in a message box and nothing is shown in the notice.
        Try
            If Not IO.Directory.Exists("C:\ProgramData\EVDARIA Corporation\") Then
                IO.Directory.CreateDirectory("C:\ProgramData\EVDARIA Corporation\")
            End If
            ' The name is the curve name, "Data_" and the time to the second, so two saves of the
            ' same curve in one second write to the same file.
            Dim FilePath As String = "C:\ProgramData\EVDARIA Corporation\" & CurveName & "Data_" & DateTime.Now.ToString("MMddyyyy_HHmmss") & ".txt"
            Using LogFile As New IO.StreamWriter(FilePath)
                For Each Value As String In Curve
                    LogFile.Write(Value & vbCrLf)
                Next
            End Using
            ' Only the file name is shown, not the folder.
            NoticeText.Text = "Data was saved ! - " & IO.Path.GetFileName(FilePath)
            Notice.Visible = True
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub


    ''' <summary>
    ''' Plots the two ticked curves together in GUDualCharts (the first ticked on Series 0), on the
    ''' form's X axis (slots or seconds).
    ''' </summary>
    Private Sub btnAddChart_Click(sender As Object, e As EventArgs) Handles btnAddChart.Click
        ' The curves are taken in the fixed order Velocity, Force, Distance. Whichever ticked
        ' curve comes first goes on Series 0, and with all three ticked only Velocity and Force
        ' are plotted.
        Try
            Dim Curves As New List(Of String())
            Dim CurveNames As New List(Of String)
            If chkCompare1.Checked = True Then Curves.Add(_BLEAppArrayMessageCHARTDataV) : CurveNames.Add("Velocity")
            If chkCompare2.Checked = True Then Curves.Add(_BLEAppArrayMessageCHARTDataF) : CurveNames.Add("Force")
            If chkCompare3.Checked = True Then Curves.Add(_BLEAppArrayMessageCHARTDataD) : CurveNames.Add("Distance")
            Me.Cursor = Cursors.WaitCursor
            ' Exactly two curves are read. With fewer ticked, Curves(1) throws, the Catch restores
            ' the cursor, and the dual panel is not shown.
            For s As Integer = 0 To 1
                GUDualCharts.Series(s).Points.Clear()
                tempArray = Curves(s)
                ' Like the single charts, this stops two lines before the end, leaving out the
                ' trailing values.
                For i = 0 To tempArray.Length - 3
                    ' The time axis uses the same 5 ms a slot as the distance download.
                    If XAxisTime = True Then x = i * 0.005 Else x = i
                    y = CDbl(tempArray(i))
                    GUDualCharts.Series(s).Points.AddXY(x, y)
                Next
            Next
            If XAxisTime = True Then GUDualCharts.ChartAreas(0).AxisX.Title = "Time (Sec)" Else GUDualCharts.ChartAreas(0).AxisX.Title = "Slots"
            ' Removing the old title before adding keeps the chart at a single title across
            ' repeated plots.
            If GUDualCharts.Titles.Count > 0 Then GUDualCharts.Titles.RemoveAt(0)
            GUDualCharts.Titles.Add(CurveNames(0) & " & " & CurveNames(1))
            lblDualChart.Text = CurveNames(0) & " & " & CurveNames(1)
            PnlSharedCharts.Visible = True
            btnChartCombo.Visible = True
            btnDualChartData.Visible = True
            GUDualCharts.Visible = True
            ' Hidden until the charts are clicked again.
            btnAddChart.Visible = False
            Me.Cursor = Cursors.Default
        Catch ex As Exception
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' The dual-chart half of btnResetChartForm_Click: unticks the charts and hides the dual chart.
    ''' </summary>
    Private Sub btnCloseDualCharts_Click(sender As Object, e As EventArgs) Handles btnCloseDualCharts.Click
        ' Titles.RemoveAt(0) throws when there is no title, but it is the last step, so everything
        ' before it has already run and the empty Catch hides the error.
        Try
            chkCompare1.Checked = False
            chkCompare2.Checked = False
            chkCompare3.Checked = False
            btnAddChart.Visible = False
            PnlComboDualAxis.Visible = False
            PnlSharedCharts.Visible = False
            GUDualCharts.Series(0).Points.Clear()
            GUDualCharts.Series(1).Points.Clear()
            GUDualCharts.Visible = False
            GUDualCharts.Titles.RemoveAt(0)
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Shows or hides the X/Y axis choice for the dual chart.
    ''' </summary>
    Private Sub btnChartCombo_Click(sender As Object, e As EventArgs) Handles btnChartCombo.Click
        PnlComboDualAxis.Visible = Not PnlComboDualAxis.Visible
    End Sub

    ''' <summary>
    ''' Plots the Y axis curve chosen in PnlComboDualAxis against the chosen X axis: slots,
    ''' seconds (5 ms a slot) or the distance curve.
    ''' </summary>
    Private Sub btnDualChartData_Click(sender As Object, e As EventArgs) Handles btnDualChartData.Click
        Try
            ' Any Y choice other than Force or Distance plots velocity.
            Dim YArray() As String = _BLEAppArrayMessageCHARTDataV
            If CocmbYAxis.Text = "Force" Then YArray = _BLEAppArrayMessageCHARTDataF
            If CocmbYAxis.Text = "Distance" Then YArray = _BLEAppArrayMessageCHARTDataD
            Me.Cursor = Cursors.WaitCursor
            ' Series 1 is cleared too, so only one curve shows in this view.
            GUDualCharts.Series(0).Points.Clear()
            GUDualCharts.Series(1).Points.Clear()
            ' As elsewhere, the last two lines of the Y curve are not plotted.
            For i = 0 To YArray.Length - 3
                If cmbXAxis.Text = "Time" Then
                    x = i * 0.005
                ElseIf cmbXAxis.Text = "Distance" Then
                    ' For the Distance X axis, the distance value at the same index is the X
                    ' value, so the Y curve is drawn against distance rather than time. The
                    ' distance array must reach the same index, or the Catch ends the plot with
                    ' only the points added so far.
                    x = CDbl(_BLEAppArrayMessageCHARTDataD(i))
                Else
                    x = i
                End If
                y = CDbl(YArray(i))
                GUDualCharts.Series(0).Points.AddXY(x, y)
            Next
            ' The combo box texts double as the axis titles and the chart title.
            GUDualCharts.ChartAreas(0).AxisX.Title = cmbXAxis.Text
            GUDualCharts.ChartAreas(0).AxisY.Title = CocmbYAxis.Text
            If GUDualCharts.Titles.Count > 0 Then GUDualCharts.Titles.RemoveAt(0)
            GUDualCharts.Titles.Add(CocmbYAxis.Text & " / " & cmbXAxis.Text)
            lblDualChart.Text = CocmbYAxis.Text & " / " & cmbXAxis.Text
            GUDualCharts.Visible = True
            Me.Cursor = Cursors.Default
        Catch ex As Exception
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Once a second: while any chart holds a curve the form can be reset, so the reset button
    ''' shows; after a reset it stays hidden.
    ''' </summary>
    Private Sub TmrCheckRefereshForm_Tick(sender As Object, e As EventArgs) Handles TmrCheckRefereshForm.Tick
        ' Or evaluates all three counts. The flag becomes True as soon as any chart has a point
        ' and goes back to False once all three are cleared.
        ResetForm = GUVelocityChart.Series(0).Points.Count > 0 Or GUForceChart.Series(0).Points.Count > 0 Or GUDistanceChart.Series(0).Points.Count > 0
        btnResetChartForm.Visible = ResetForm
    End Sub

End Class
