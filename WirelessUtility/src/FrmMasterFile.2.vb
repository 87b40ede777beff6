' Drives a settings screen in which each option is a sliding knob. A click on the knob or its
' backing rectangle starts timers whose Tick handlers move the knob 5 pixels at a time toward an
' ON or OFF end stop. On reaching the stop, the handler stops its timer and writes "ON" or "OFF"
' into a state label. Those label texts, the delimiter combo box and the Excel column check boxes
' are what btnInfo_Click reads when it copies the choices into My.Settings, saves them, closes the
' form and opens the About form. Hover handlers fill shared heading and description labels with
' help text. Model search fills a grid with placeholder rows, and whitelist delete sends break and
' erase commands over the discovery serial port and checks the reply for an ACK.
Imports System.Drawing
Imports System.IO.Ports
Imports System.Timers
Imports System.Threading
Imports System.DirectoryServices
Imports System.Windows.Forms
Imports System.Data.OleDb
Imports System.Security.Cryptography



Partial Public Class FrmMasterFile
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Declared WithEvents so the Handles clauses on the Tick handlers below bind to them; in each
    ''' pair the timer ending in 1 slides its knob right to ON and the one ending in 2 slides it
    ''' left to OFF.
    ''' </summary>
    Friend WithEvents TmrShowCOM1 As System.Windows.Forms.Timer
    Friend WithEvents TmrShowCOM2 As System.Windows.Forms.Timer
    ''' <summary>
    ''' Shared help labels: the COM state label's MouseEnter fills them, its MouseLeave blanks them,
    ''' and the MouseHover handlers also make them visible.
    ''' </summary>
    Friend WithEvents lblStartUpProgramOptionsDescription As System.Windows.Forms.Label
    Friend WithEvents lblStartUpProgramOptions As System.Windows.Forms.Label
    Friend WithEvents TmrShowWhitelist1 As System.Windows.Forms.Timer
    Friend WithEvents TmrShowWhitelist2 As System.Windows.Forms.Timer

#Region "About Form Code Settings"
    Private Sub btnInfo_Click(sender As Object, e As EventArgs) Handles btnInfo.Click
        Dim frmInfo As New About
        Try
            ' Each state label is acted on only for the exact texts "ON" and "OFF"; any other text
            ' leaves that setting at its earlier saved value. A label changes only when its knob
            ' reaches an end stop, so a click here during a slide saves the state from before the
            ' slide.
            If lblCOMToggleState.Text = "ON" Then
                My.Settings.ShowCOMWindow = True
            ElseIf lblCOMToggleState.Text = "OFF" Then
                My.Settings.ShowCOMWindow = False
            End If

            If lblWhitelistState.Text = "ON" Then
                My.Settings.ShowWhiteList = True
            ElseIf lblWhitelistState.Text = "OFF" Then
                My.Settings.ShowWhiteList = False
            End If

            If lblTopPanelState.Text = "ON" Then
                My.Settings.ShowTopPanel = True
            ElseIf lblTopPanelState.Text = "OFF" Then
                My.Settings.ShowTopPanel = False
            End If

            If lblShowMessageState.Text = "ON" Then
                My.Settings.ShowWirelessMes = True
            ElseIf lblShowMessageState.Text = "OFF" Then
                My.Settings.ShowWirelessMes = False
            End If

            If lblDataExcelDumpCollection.Text = "ON" Then
                My.Settings.ShowExcelDataCollection = True
            ElseIf lblDataExcelDumpCollection.Text = "OFF" Then
                My.Settings.ShowExcelDataCollection = False
            End If

            If lblExcelDataDump.Text = "ON" Then
                My.Settings.ShowExcelDataDump = True
            ElseIf lblExcelDataDump.Text = "OFF" Then
                My.Settings.ShowExcelDataDump = False
            End If

            ' Only CR, TAB and CR+LF are copied; any other combo text keeps the saved
            ' ExportDelimeter. The three Ifs are separate, but at most one can match a given text.
            If cboEOLItems.Text = "CR" Then
                My.Settings.ExportDelimeter = "CR"
            End If

            If cboEOLItems.Text = "TAB" Then
                My.Settings.ExportDelimeter = "TAB"
            End If

            If cboEOLItems.Text = "CR+LF" Then
                My.Settings.ExportDelimeter = "CR+LF"
            End If

            ' With Excel options ON, each of the five column check boxes is copied to its own
            ' setting, checked meaning True.
            If lblExcelOptions.Text = "ON" Then
                If chkTime.Checked = True Then
                    My.Settings.ExcelTime = True
                Else
                    My.Settings.ExcelTime = False
                End If

                If chkDate.Checked = True Then
                    My.Settings.ExcelDate = True
                Else
                    My.Settings.ExcelDate = False
                End If

                If chkDesc.Checked = True Then
                    My.Settings.ExcelDesc = True
                Else
                    My.Settings.ExcelDesc = False
                End If

                If chkReading.Checked = True Then
                    My.Settings.ExcelReading = True
                Else
                    My.Settings.ExcelReading = False
                End If

                If chkGaugeID.Checked = True Then
                    My.Settings.ExcelGID = True
                Else
                    My.Settings.ExcelGID = False
                End If

            ElseIf lblExcelOptions.Text = "OFF" Then
                ' With Excel options OFF, headers, panels, date, time and description are cleared
                ' and ExcelReading is forced True. ExcelGID is not touched in this branch and
                ' keeps its saved value.
                My.Settings.ShowExcelHeaders = False

                My.Settings.ShowPanels = False

                My.Settings.ExcelDate = False
                My.Settings.ExcelTime = False
                My.Settings.ExcelDesc = False
                My.Settings.ExcelReading = True

            End If
            ' Settings are written before the form closes. An exception anywhere above lands in
            ' the empty Catch, so nothing is saved, the form stays open and About is not shown,
            ' with no message.
            My.Settings.Save()
            Me.Close()
            frmInfo.Show()
        Catch ex As Exception

        End Try

    End Sub

#End Region

#Region "COM Window"
    ''' <summary>
    ''' Entering the COM state label shows its help text; leaving it blanks both shared labels,
    ''' whatever a hover handler had put there.
    ''' </summary>
    Private Sub lblShowCOMWindow_MouseEnter(sender As Object, e As EventArgs) Handles lblCOMToggleState.MouseEnter
        lblStartUpProgramOptions.Text = "COM Window Function"
        lblStartUpProgramOptionsDescription.Text = "This function will allow users to enter a COM Window."
    End Sub

    Private Sub lblShowCOMWindow_MouseLeave(sender As Object, e As EventArgs) Handles lblCOMToggleState.MouseLeave
        lblStartUpProgramOptions.Text = ""
        lblStartUpProgramOptionsDescription.Text = ""
    End Sub

    ''' <summary>
    ''' Clicks on the COM Window knob drive the COM Window switch.
    ''' </summary>
    Private Sub OSCOMWindow_Click(sender As Object, e As EventArgs) Handles OSCOMWindow.Click
        ' Left 231 is the ON end stop and 201 the OFF end stop, matching the tests in the two COM
        ' Tick handlers.
        If OSCOMWindow.Left <= 231 Then
            TmrShowCOM1.Start()
        End If

        If OSCOMWindow.Left >= 201 Then
            TmrShowCOM2.Start()
        End If

    End Sub

    Private Sub TmrShowCOM1_Tick(sender As Object, e As EventArgs) Handles TmrShowCOM1.Tick
        ' Each tick moves 5 pixels. From the OFF stop at 201 the knob passes 206, 211, 216, 221
        ' and 226 and reaches 231 on the sixth tick, and only then does the label turn ON.
        OSCOMWindow.Left += 5
        ' The >= test also stops a knob that starts off the 5-pixel grid; from 203 it goes 208
        ' through 228 and stops at 233.
        If OSCOMWindow.Left >= 231 Then
            lblCOMToggleState.Text = "ON"
            TmrShowCOM1.Stop()
        End If
    End Sub

    Private Sub TmrShowCOM2_Tick(sender As Object, e As EventArgs) Handles TmrShowCOM2.Tick
        ' Mirror of the ON slide: from 231, six ticks of minus 5 reach 201, where the timer stops
        ' and the label turns OFF.
        OSCOMWindow.Left -= 5
        If OSCOMWindow.Left <= 201 Then
            TmrShowCOM2.Stop()
            lblCOMToggleState.Text = "OFF"
        End If


    End Sub
#End Region

#Region "Whitelist"
    Private Sub OSWhitelist_Click(sender As Object, e As EventArgs) Handles OSWhitelist.Click

        ' Same 201 and 231 end stops as the COM knob; the state label it drives feeds
        ' ShowWhiteList in btnInfo_Click.
        If OSWhitelist.Left <= 231 Then
            TmrShowWhitelist1.Start()
        End If

        If OSWhitelist.Left >= 201 Then
            TmrShowWhitelist2.Start()
        End If

    End Sub

    Private Sub TmrShowWhitelist1_Tick(sender As Object, e As EventArgs) Handles TmrShowWhitelist1.Tick
        ' lblWhitelistState changes only at the end stop, never part way through the slide.
        OSWhitelist.Left += 5
        If OSWhitelist.Left >= 231 Then
            TmrShowWhitelist1.Stop()
            lblWhitelistState.Text = "ON"
        End If
    End Sub

    Private Sub TmrShowWhitelist2_Tick(sender As Object, e As EventArgs) Handles TmrShowWhitelist2.Tick
        OSWhitelist.Left -= 5
        If OSWhitelist.Left <= 201 Then
            TmrShowWhitelist2.Stop()
            lblWhitelistState.Text = "OFF"
        End If


    End Sub
#End Region

#Region "Utility Toolbar"
    ''' <summary>
    ''' The top panel knob uses the same 201 and 231 stops; lblTopPanelState feeds ShowTopPanel in
    ''' btnInfo_Click.
    ''' </summary>
    Private Sub TmrShowTopPanel1_Tick(sender As Object, e As EventArgs) Handles TmrShowTopPanel1.Tick
        OSTopPanel.Left += 5
        If OSTopPanel.Left >= 231 Then
            TmrShowTopPanel1.Stop()
            lblTopPanelState.Text = "ON"
        End If
    End Sub

    Private Sub TmrShowTopPanel2_Tick(sender As Object, e As EventArgs) Handles TmrShowTopPanel2.Tick
        OSTopPanel.Left -= 5
        If OSTopPanel.Left <= 201 Then
            TmrShowTopPanel2.Stop()
            lblTopPanelState.Text = "OFF"
        End If
    End Sub

    Private Sub OSTopPanel_Click(sender As Object, e As EventArgs) Handles OSTopPanel.Click

        ' Same end-stop tests as the COM and whitelist knobs, here starting the top panel timers.
        If OSTopPanel.Left <= 231 Then
            TmrShowTopPanel1.Start()
        End If

        If OSTopPanel.Left >= 201 Then
            TmrShowTopPanel2.Start()
        End If

    End Sub
#End Region

#Region "Usermessages"

    Private Sub TmrShowMessage2_Tick(sender As Object, e As EventArgs) Handles TmrShowMessage2.Tick
        OSShowMessage.Left -= 5
        If OSShowMessage.Left <= 201 Then
            TmrShowMessage2.Stop()
            lblShowMessageState.Text = "OFF"
        End If
    End Sub

    Private Sub TmrShowMessage1_Tick(sender As Object, e As EventArgs) Handles TmrShowMessage1.Tick
        OSShowMessage.Left += 5
        ' The stop test is 230 rather than 231, but from 201 the 5-pixel steps go 226 then 231.
        ' The knob therefore still comes to rest at 231 on the sixth tick.
        If OSShowMessage.Left >= 230 Then

            TmrShowMessage1.Stop()
            lblShowMessageState.Text = "ON"
        End If
    End Sub

    Private Sub OSShowMessage_Click(sender As Object, e As EventArgs) Handles OSShowMessage.Click
        ' The user message knob uses the 201 and 231 tests; lblShowMessageState feeds
        ' ShowWirelessMes in btnInfo_Click.
        If OSShowMessage.Left <= 231 Then
            TmrShowMessage1.Start()
        End If

        If OSShowMessage.Left >= 201 Then
            TmrShowMessage2.Start()
        End If

    End Sub
#End Region

#Region "Data Down Load"
    Private Sub OSExelDataCollection_Click(sender As Object, e As EventArgs) Handles OSExcelDataCollection.Click
        ' The Excel knobs use end stops 202 and 232, one pixel right of the earlier options. A
        ' slide between them is still six ticks of 5 pixels.
        If OSExcelDataCollection.Left <= 232 Then
            TmrExcelDataDumpCollection1.Start()
        End If

        If OSExcelDataCollection.Left >= 202 Then
            TmrExcelDataDumpCollection2.Start()
        End If
    End Sub

    Private Sub TmrExcelDataDumpCollection1_Tick(sender As Object, e As EventArgs) Handles TmrExcelDataDumpCollection1.Tick
        OSExcelDataCollection.Left += 5
        If OSExcelDataCollection.Left >= 232 Then
            TmrExcelDataDumpCollection1.Stop()
            ' This label feeds ShowExcelDataCollection when btnInfo_Click saves.
            lblDataExcelDumpCollection.Text = "ON"
        End If
    End Sub

    Private Sub TmrExcelDataDumpCollection2_Tick(sender As Object, e As EventArgs) Handles TmrExcelDataDumpCollection2.Tick
        OSExcelDataCollection.Left -= 5
        If OSExcelDataCollection.Left <= 202 Then
            TmrExcelDataDumpCollection2.Stop()
            lblDataExcelDumpCollection.Text = "OFF"
        End If
    End Sub

#End Region

#Region "Excel Data Dump"
    Private Sub OSExcelDataDump_Click(sender As Object, e As EventArgs) Handles OSExcelDataDump.Click
        If OSExcelDataDump.Left <= 232 Then
            TmrExcelDataDump1.Start()
        End If

        If OSExcelDataDump.Left >= 202 Then
            TmrExcelDataDump2.Start()
        End If
    End Sub

    Private Sub TmrExcelDataDump1_Tick(sender As Object, e As EventArgs) Handles TmrExcelDataDump1.Tick
        OSExcelDataDump.Left += 5
        If OSExcelDataDump.Left >= 232 Then
            TmrExcelDataDump1.Stop()
            ' This label feeds ShowExcelDataDump when btnInfo_Click saves.
            lblExcelDataDump.Text = "ON"
        End If
    End Sub

    Private Sub TmrExcelDataDump2_Tick(sender As Object, e As EventArgs) Handles TmrExcelDataDump2.Tick
        OSExcelDataDump.Left -= 5
        If OSExcelDataDump.Left <= 202 Then
            TmrExcelDataDump2.Stop()
            lblExcelDataDump.Text = "OFF"
        End If
    End Sub

#End Region

#Region "Excel Headers Functions"
    ''' <summary>
    ''' Handles both OvalShape8 and OSExcelHeaders clicks, but always tests and starts the timers
    ''' for OSExcelHeaders, so clicking OvalShape8 slides the headers knob.
    ''' </summary>
    Private Sub OSExcelHeaders_Click(sender As Object, e As EventArgs) Handles OvalShape8.Click, OSExcelHeaders.Click
        If OSExcelHeaders.Left <= 232 Then
            TmrShowExcelOptions1.Start()
        End If

        If OSExcelHeaders.Left >= 202 Then
            TmrShowExcelOptions2.Start()
        End If
    End Sub

    Private Sub TmrShowExcelOptions1_Tick(sender As Object, e As EventArgs) Handles TmrShowExcelOptions1.Tick
        OSExcelHeaders.Left += 5
        If OSExcelHeaders.Left >= 232 Then
            TmrShowExcelOptions1.Stop()
            ' lblExcelOptions reading ON is what makes btnInfo_Click copy the column check boxes
            ' into settings. Reaching ON also reveals the header and formatting panels.
            lblExcelOptions.Text = "ON"
            PnlHeaders.Visible = True
            PnlFormating.Visible = True
        End If
    End Sub

    Private Sub TmrShowExcelOptions2_Tick(sender As Object, e As EventArgs) Handles TmrShowExcelOptions2.Tick
        OSExcelHeaders.Left -= 5
        If OSExcelHeaders.Left <= 202 Then
            TmrShowExcelOptions2.Stop()
            lblExcelOptions.Text = "OFF"
            PnlHeaders.Visible = False
            PnlFormating.Visible = False
            ' Turning OFF also unchecks all five column boxes, so switching back ON starts with
            ' none checked rather than the earlier choices.
            chkDate.Checked = False
            chkTime.Checked = False
            chkDesc.Checked = False
            chkReading.Checked = False
            chkGaugeID.Checked = False
        End If
    End Sub

#End Region

#Region "Rectangle Shape Click Events"

    ''' <summary>
    ''' Clicks on this rectangle shape starts the same slide as clicking the COM Window knob
    ''' itself.
    ''' </summary>
    Private Sub RSCOMWindow_Click(sender As Object, e As EventArgs) Handles RSCOMWindow.Click
        ' Same tests and timers as OSCOMWindow_Click, so the knob moves the same way whichever
        ' shape is clicked.
        If OSCOMWindow.Left <= 231 Then
            TmrShowCOM1.Start()
        End If

        If OSCOMWindow.Left >= 201 Then
            TmrShowCOM2.Start()
        End If
    End Sub

    Private Sub RSWhiteList_Click(sender As Object, e As EventArgs) Handles RSWhiteList.Click
        ' Mirrors OSWhitelist_Click for clicks on the rectangle behind the knob.
        If OSWhitelist.Left <= 231 Then
            TmrShowWhitelist1.Start()
        End If

        If OSWhitelist.Left >= 201 Then
            TmrShowWhitelist2.Start()
        End If
    End Sub

    Private Sub RSTopPanel_Click(sender As Object, e As EventArgs) Handles RSTopPanel.Click
        ' Mirrors OSTopPanel_Click for clicks on the rectangle behind the knob.
        If OSTopPanel.Left <= 231 Then
            TmrShowTopPanel1.Start()
        End If

        If OSTopPanel.Left >= 201 Then
            TmrShowTopPanel2.Start()
        End If
    End Sub

    Private Sub RSExcelDataCollection_Click(sender As Object, e As EventArgs) Handles RSExcelDataCollection.Click
        ' Mirrors OSExelDataCollection_Click, including its 202 and 232 stops.
        If OSExcelDataCollection.Left <= 232 Then
            TmrExcelDataDumpCollection1.Start()
        End If

        If OSExcelDataCollection.Left >= 202 Then
            TmrExcelDataDumpCollection2.Start()
        End If
    End Sub

    Private Sub RSExcelDataDump_Click(sender As Object, e As EventArgs) Handles RSExcelDataDump.Click
        ' Mirrors OSExcelDataDump_Click, including its 202 and 232 stops.
        If OSExcelDataDump.Left <= 232 Then
            TmrExcelDataDump1.Start()
        End If

        If OSExcelDataDump.Left >= 202 Then
            TmrExcelDataDump2.Start()
        End If
    End Sub

    Private Sub RSExcelHeader_Click(sender As Object, e As EventArgs) Handles RSExcelHeader.Click, RectangleShape8.Click
        ' Also handles RectangleShape8. Like OSExcelHeaders_Click, it always acts on
        ' OSExcelHeaders and its two timers.
        If OSExcelHeaders.Left <= 232 Then
            TmrShowExcelOptions1.Start()
        End If

        If OSExcelHeaders.Left >= 202 Then
            TmrShowExcelOptions2.Start()
        End If
    End Sub

#End Region

#Region "COM Window Menu MouseHover"
    Private Sub lblShowCOMWindow_MouseHover(sender As Object, e As EventArgs) Handles lblShowCOMWindow.MouseHover
        ' Visible is set before the text. Each Chr(13) is a carriage return that breaks the
        ' description onto a new line. Nothing in this handler hides the labels again.
        lblStartUpProgramOptions.Visible = True
        lblStartUpProgramOptions.Text = "Utility COM Window Option"
        lblStartUpProgramOptionsDescription.Visible = True
        lblStartUpProgramOptionsDescription.Text = "If this option is set to <ON> it will display an icon at the top" & Chr(13) & "Click on the icon and it will open up a window that wireless" & Chr(13) & "readings can be sent to."
    End Sub
#End Region

#Region "Whitelist Menu MouseHover"
    Private Sub lblShowWhitelist_MouseHover(sender As Object, e As EventArgs) Handles lblShowWhitelist.MouseHover
        lblStartUpProgramOptions.Visible = True
        lblStartUpProgramOptions.Text = "Wireless Paired Devices"
        lblStartUpProgramOptionsDescription.Visible = True
        lblStartUpProgramOptionsDescription.Text = "This option is only available with wireless devices." & Chr(13) & "If this option is set to <ON> it will display an icon at the top" & Chr(13) & "Click on the icon and it will open up a window that wireless"
    End Sub
#End Region

#Region "Top Panel Menu Mouse Hover"
    Private Sub lblShowTopPanel_MouseHover(sender As Object, e As EventArgs) Handles lblShowTopPanel.MouseHover
        lblStartUpProgramOptions.Visible = True
        lblStartUpProgramOptions.Text = "COM Port Display"
        lblStartUpProgramOptionsDescription.Visible = True
        lblStartUpProgramOptionsDescription.Text = "If this option is set to <ON> it will display the COM information." & Chr(13) & "In the upper area of the screen."
    End Sub
#End Region

#Region "User Messages Menu Mouse Hover"
    Private Sub lblShowUserMessages_MouseHover(sender As Object, e As EventArgs) Handles lblShowUserMessages.MouseHover
        lblStartUpProgramOptions.Visible = True
        lblStartUpProgramOptions.Text = "User Messages"
        lblStartUpProgramOptionsDescription.Visible = True
        lblStartUpProgramOptionsDescription.Text = "If this option is set to <ON> it will display user messages" & Chr(13) & "across different screen instructing the user to" & Chr(13) & "perform an action." & Chr(13) & Chr(13) & "This option is only available in the Wireless Mode."
    End Sub
#End Region

#Region "Send Excel Menu Mouse Hover"
    Private Sub lblExcelDataCollection_MouseHover(sender As Object, e As EventArgs) Handles lblExcelDataCollection.MouseHover
        ' Export options use their own heading and description labels, separate from the start-up
        ' option pair.
        lblExportsOptionHeading.Visible = True
        lblExportsOptionHeading.Text = "Send Data to Excel"
        lblExportOptionDescription.Visible = True
        lblExportOptionDescription.Text = "This option is only available with wireless devices." & Chr(13) & "If this option is selected the device can send readings to an Excel" & Chr(13) & "data sheet."
    End Sub


#End Region

#Region "Excel Dump Menu Mouse Hover"
    Private Sub lblExcelDump_MouseHover(sender As Object, e As EventArgs) Handles lblExcelDump.MouseHover
        lblExportsOptionHeading.Visible = True
        lblExportsOptionHeading.Text = "Download Saved Data to Excel"
        lblExportOptionDescription.Visible = True
        lblExportOptionDescription.Text = "This option is only available if the device is plugged in using USB." & Chr(13) & "Saved data on the device can be downloaded all at one time" & Chr(13) & "and saved."
    End Sub

#End Region

#Region "Excel Set Up Menu Mouse Hover"
    Private Sub lblExcelOption_MouseHover(sender As Object, e As EventArgs) Handles lblExcelOption.MouseHover
        lblExportsOptionHeading.Visible = True
        lblExportsOptionHeading.Text = "Excel Sheet Setup."
        lblExportOptionDescription.Visible = True
        lblExportOptionDescription.Text = "This option is only available with wireless devices." & Chr(13) & "Saved data on the device can be downloaded all at one time" & Chr(13) & "and saved."
    End Sub

#End Region

#Region "Whitelist Functions"
    Private Sub RCModelSearch_Click(sender As Object, e As EventArgs) Handles RCModelSearch.Click
        ' The model-search knob uses the 202 and 232 end stops. Clicks on the rectangle and on the
        ' oval run the same tests.
        If OSModelSearch.Left <= 232 Then
            TmrModelSearch1.Start()
        End If

        If OSModelSearch.Left >= 202 Then
            TmrModelSearch2.Start()
        End If
    End Sub

    Private Sub OSModelSearch_Click(sender As Object, e As EventArgs) Handles OSModelSearch.Click
        If OSModelSearch.Left <= 232 Then
            TmrModelSearch1.Start()
        End If

        If OSModelSearch.Left >= 202 Then
            TmrModelSearch2.Start()
        End If
    End Sub

    Private Sub TmrModelSearch1_Tick(sender As Object, e As EventArgs) Handles TmrModelSearch1.Tick
        ' The rows come from a counter, not from the device. intCount fixes ten rows, and
        ' intImageCount runs 1 to 10 alongside the 0-to-9 index, giving Model1 through Model10.
        Dim intWhiteListArrayIndex As Integer
        Dim intCount As Integer = 10
        Dim strText As String
        Dim intImageCount As Integer = 1
        OSModelSearch.Left += 5
        If OSModelSearch.Left >= 232 Then
            TmrModelSearch1.Stop()
            lblShowModelStartUp.Text = "ON"

            DataGridViewModels.Visible = True

            ' Rows are cleared first so each ON slide leaves exactly ten rows rather than adding
            ' ten more.
            DataGridViewModels.Rows.Clear()
            For intWhiteListArrayIndex = 0 To intCount - 1
                strText = "Model" & intImageCount
                DataGridViewModels.Rows.Add(strText)
                intImageCount = intImageCount + 1

            Next intWhiteListArrayIndex
        End If
    End Sub

    Private Sub TmrModelSearch2_Tick(sender As Object, e As EventArgs) Handles TmrModelSearch2.Tick
        OSModelSearch.Left -= 5
        If OSModelSearch.Left <= 202 Then
            TmrModelSearch2.Stop()
            lblShowModelStartUp.Text = "OFF"
            ' Turning OFF only hides the grid and does not remove rows. Each later ON replaces them
            ' with the same ten rows.
            DataGridViewModels.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Sends "&lt;break&gt;", then "erase" over serialCOMDiscover and treats an ASCII ACK (vbAck)
    ''' in the reply as success. Both Sleep calls block the UI thread, 12 seconds in total, so the
    ''' wait cursor is set first.
    ''' </summary>
    Private Sub btnDeleteWhitelist_Click(sender As Object, e As EventArgs) Handles btnDeleteWhitelist.Click
        Me.Cursor = Cursors.WaitCursor
        ' The break command goes out first and gets four seconds before anything else. vbCr ends
        ' each command line sent to the port.
        serialCOMDiscover.Write("<break>" & vbCr)
        Threading.Thread.Sleep(4000)
        ' MessageBox.Show is modal, so the erase command waits until this box is dismissed. The
        ' confirmation dialog below is opened with Show, which returns at once, so the erase is
        ' written without waiting on that dialog.
        MessageBox.Show("This will delete all current gauges paired with the BLE Device.")
        Dim frmDialog As New DlgMessageBoxConfirmation
        frmDialog.Show()

        serialCOMDiscover.Write("erase" & vbCr)
        Threading.Thread.Sleep(8000)
        ' ReadExisting returns only what has reached the receive buffer during the eight-second
        ' wait; the reply is kept in strDataCOM1.
        strDataCOM1 = serialCOMDiscover.ReadExisting


        ' An ACK character anywhere in the buffered text counts as success. Without one, the
        ' cursor is reset and the method returns with no message.
        If strDataCOM1.Contains(vbAck) = True Then
            ' DoEvents lets pending window messages run before the cursor is restored and the
            ' result box appears.
            Application.DoEvents()
            Me.Cursor = Cursors.Default
            MessageBox.Show("All gauges paired with the BLE Device have been deleted.")
        Else
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

    End Sub

#End Region


End Class
