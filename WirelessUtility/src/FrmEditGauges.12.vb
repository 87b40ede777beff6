Partial Public Class FrmEditGauges
    Inherits System.Windows.Forms.Form

    Private Sub ChkEnableAngle_CheckedChanged(sender As Object, e As EventArgs) Handles ChkEnableAngle.CheckedChanged
        ' And does not short-circuit, so element 25 is read even when angle is unchecked.
        If ChkEnableAngle.Checked = True And Not _BLEAppArrayMessageINFO(25) = "l" And Not cboMode.Text = "INLINE" Then
            ChkAngleRestest.Enabled = True
        Else
            ChkAngleRestest.Enabled = False
            ' Unchecking prevents a disabled re-test from staying selected.
            ChkAngleRestest.Checked = False
        End If
    End Sub
    ''' <summary>
    ''' Opening the form: the gauge's &lt;info&gt; fills the header and the settings tab, the same
    ''' work as the re-load button, and the battery poll starts (a short reply stops it again).
    ''' </summary>
    Private Sub FrmEditGauges_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        TmrCheckBatt.Enabled = True
        ToolstripbtnGaugeReset_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Polls the gauge's battery every 10 s. A tick that comes while another command holds the
    ''' port (wait cursor) is skipped. A reading above the previous one shows as charging.
    ''' </summary>
    Private Sub TmrCheckBatt_Tick(sender As Object, e As EventArgs) Handles TmrCheckBatt.Tick
        If Me.Cursor = Cursors.WaitCursor Then Exit Sub
        Try
            Dim LastReading As Double = BatteryLevelReading
            serialCOMDiscover.DiscardInBuffer()
            If USBConnectionActive = False Then
                serialCOMDiscover.Write(BLEAppAssociatedGaugeList(0).Remove(0, 8) & "<batt_percent>" & vbCr)
            Else
                serialCOMDiscover.Write("<batt_percent>" & vbCr)
            End If
            System.Threading.Thread.Sleep(500)
            strDataCOM1 = serialCOMDiscover.ReadExisting()
            BatteryLevelReading = CDbl(strDataCOM1.Replace(vbCr, "").Replace(vbLf, "").Trim)
            lblBatteryLevel.Text = "Battery Status: " & BatteryLevelReading & " %"
            lblBatteryLevel.Visible = True
            If LastReading > 0 And BatteryLevelReading > LastReading Then
                IMGBatteryLevel.Image = My.Resources.XU_Battery_Charging
                lblCharingStatus.Visible = True
            Else
                If BatteryLevelReading >= 75 Then
                    IMGBatteryLevel.Image = My.Resources.XU_Battery_Full
                ElseIf BatteryLevelReading >= 50 Then
                    IMGBatteryLevel.Image = My.Resources.XU_Battery_Level_50
                ElseIf BatteryLevelReading >= 25 Then
                    IMGBatteryLevel.Image = My.Resources.XU_Battery_Level_25
                Else
                    IMGBatteryLevel.Image = My.Resources.XU_Battery_Empty
                End If
                lblCharingStatus.Visible = False
            End If
            IMGBatteryLevel.Visible = True
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Models tab: the record count of the last model download shows in the status bar. Options
    ''' tab: the shift and line lists, laid out under the user list, with their toolbars.
    ''' </summary>
    Private Sub UltraTabControl1_SelectedTabChanged(sender As Object, e As Infragistics.Win.UltraWinTabControl.SelectedTabChangedEventArgs) Handles UltraTabControl1.SelectedTabChanged
        PnlRecordCount.Visible = UltraTabControl1.Tabs(3).Selected
        If UltraTabControl1.Tabs(4).Selected = True Then
            UltraTabPageControl4.AutoScroll = True
            PnlUsersShift.SetBounds(0, PnlOptionsUser.Bottom, PnlOptionsUser.Width, 180)
            PnlUsersLine.SetBounds(0, PnlUsersShift.Bottom, PnlOptionsUser.Width, 180)
            TSShift.Visible = True
            TSLine.Visible = True
            DataGridShifts.Visible = True
            DataGridLines.Visible = True
        End If
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

End Class
