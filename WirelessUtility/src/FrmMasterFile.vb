' Options form that mirrors persisted application settings into on/off toggles, an end-of-line
' choice and Excel column checkboxes, then writes them back when closed. A toggle is an oval shape
' placed at one of two Left positions next to a label reading "ON" or "OFF". The label text is the
' state carried from loading to closing, because the close handler reads the labels rather than
' the shapes. Closing saves the settings and optionally sends serial commands to the associated
' gauges before restarting the application. Reset reruns the load routine after restoring
' defaults.
Imports System.IO.Ports
Imports System.Threading
Partial Public Class FrmMasterFile
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Toggle knobs: the load code sets Left to 231 (232 for the Excel toggles) for ON and to 201
    ''' (202) for OFF.
    ''' </summary>
    Friend WithEvents OSWhitelist As PowerPacks.OvalShape
    Friend WithEvents OSCOMWindow As PowerPacks.OvalShape
    Friend WithEvents OSTopPanel As PowerPacks.OvalShape
    Friend WithEvents OSShowMessage As PowerPacks.OvalShape
    Friend WithEvents RSMessage As PowerPacks.RectangleShape
    Friend WithEvents OSExcelDataDump As PowerPacks.OvalShape
    Friend WithEvents OSExcelDataCollection As PowerPacks.OvalShape
    ''' <summary>
    ''' Both panels are shown only while the Excel headers toggle is ON.
    ''' </summary>
    Friend WithEvents PnlFormating As Panel
    Friend WithEvents PnlHeaders As Panel
    Friend WithEvents chkReading As CheckBox
    Friend WithEvents chkDesc As CheckBox
    Friend WithEvents chkTime As CheckBox
    Friend WithEvents chkDate As CheckBox
    Friend WithEvents OSExcelHeaders As PowerPacks.OvalShape
    Friend WithEvents Label10 As Label
    Friend WithEvents OvalShape4 As PowerPacks.OvalShape
    Friend WithEvents RectangleShape3 As PowerPacks.RectangleShape
    Friend WithEvents Label19 As Label
    Friend WithEvents Label12 As Label
    Friend WithEvents OvalShape5 As PowerPacks.OvalShape
    Friend WithEvents RectangleShape5 As PowerPacks.RectangleShape
    Friend WithEvents DataGridViewModels As DataGridView
    Friend WithEvents ModelName As DataGridViewTextBoxColumn
    Friend WithEvents ModelActive As DataGridViewCheckBoxColumn
    Friend WithEvents lblModelDefaultLoad As Label
    Friend WithEvents TmrModelSearch1 As System.Windows.Forms.Timer
    Friend WithEvents TmrModelSearch2 As System.Windows.Forms.Timer
    Friend WithEvents Label7 As Label
    Friend WithEvents Label9 As Label
    Friend WithEvents OvalShape8 As PowerPacks.OvalShape
    Friend WithEvents RectangleShape8 As PowerPacks.RectangleShape
    Private WithEvents UltraTabControl1 As Infragistics.Win.UltraWinTabControl.UltraTabControl
    Private WithEvents UltraTabSharedControlsPage1 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Private WithEvents UltraTabPageControl2 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Private WithEvents UltraTabPageControl3 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Private WithEvents UltraTabPageControl4 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Private WithEvents UltraTabPageControl1 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    ''' <summary>
    ''' Holds the export delimiter text, which is matched against exactly "CR", "TAB" or "CR+LF" in
    ''' both directions.
    ''' </summary>
    Friend WithEvents cboEOLItems As System.Windows.Forms.ComboBox
    Friend WithEvents btnDeleteWhitelist As System.Windows.Forms.Button
    Friend WithEvents lbDeleteWhitelist As System.Windows.Forms.Label

    ''' <summary>
    ''' Any exception is swallowed silently, so a failure partway through leaves the remaining
    ''' controls as they already were.
    ''' </summary>
    Private Sub FrmMasterFile_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Try

            ' Each pair of If/ElseIf tests on a Boolean setting covers both values, so exactly one
            ' branch always runs.
            If My.Settings.ShowCOMWindow = True Then
                OSCOMWindow.Left = 231
                lblCOMToggleState.Text = "ON"
            ElseIf My.Settings.ShowCOMWindow = False Then
                OSCOMWindow.Left = 201
                lblCOMToggleState.Text = "OFF"
            End If

            If My.Settings.ShowWhiteList = True Then
                OSWhitelist.Left = 231
                lblWhitelistState.Text = "ON"
            ElseIf My.Settings.ShowWhiteList = False Then
                OSWhitelist.Left = 201
                lblWhitelistState.Text = "OFF"
            End If

            If My.Settings.ShowTopPanel = True Then
                OSTopPanel.Left = 231
                lblTopPanelState.Text = "ON"
            ElseIf My.Settings.ShowTopPanel = False Then
                OSTopPanel.Left = 201
                lblTopPanelState.Text = "OFF"
            End If


            ' Any other stored delimiter value matches none of the three tests and leaves the
            ' combo text unchanged.
            If My.Settings.ExportDelimeter = "CR" Then
                cboEOLItems.Text = "CR"
            End If
            If My.Settings.ExportDelimeter = "TAB" Then
                cboEOLItems.Text = "TAB"
            End If
            If My.Settings.ExportDelimeter = "CR+LF" Then
                cboEOLItems.Text = "CR+LF"
            End If

            ' With a USB connection the message toggle is forced OFF and disabled, whatever
            ' ShowWirelessMes holds. Because the label then reads "OFF", closing the form stores
            ' ShowWirelessMes as False.
            If USBConnectionActive = True Then
                RSMessage.Enabled = False
                OSShowMessage.Enabled = False
                OSShowMessage.Left = 201
                lblShowMessageState.Text = "OFF"
            Else
                If My.Settings.ShowWirelessMes = True Then
                    OSShowMessage.Left = 231
                    lblShowMessageState.Text = "ON"
                ElseIf My.Settings.ShowWirelessMes = False Then
                    OSShowMessage.Left = 201
                    lblShowMessageState.Text = "OFF"
                End If
            End If


            If My.Settings.ShowExcelDataCollection = True Then
                OSExcelDataCollection.Left = 232
                lblDataExcelDumpCollection.Text = "ON"
            ElseIf My.Settings.ShowExcelDataCollection = False Then
                OSExcelDataCollection.Left = 202
                lblDataExcelDumpCollection.Text = "OFF"
            End If

            If My.Settings.ShowExcelDataDump = True Then
                OSExcelDataDump.Left = 232
                lblExcelDataDump.Text = "ON"
            ElseIf My.Settings.ShowExcelDataDump = False Then
                OSExcelDataDump.Left = 202
                lblExcelDataDump.Text = "OFF"
            End If


            ' The headers toggle also controls the two panels. When it is OFF, every column
            ' checkbox is cleared, so closing stores all five Excel column settings as False.
            If My.Settings.ShowExcelHeaders = True Then
                OSExcelHeaders.Left = 232
                lblExcelOptions.Text = "ON"
                PnlHeaders.Visible = True
                PnlFormating.Visible = True
                If My.Settings.ExcelTime = True Then
                    chkTime.Checked = True
                Else
                    chkTime.Checked = False
                End If
                If My.Settings.ExcelDate = True Then
                    chkDate.Checked = True
                Else
                    chkDate.Checked = False
                End If
                If My.Settings.ExcelDesc = True Then
                    chkDesc.Checked = True
                Else
                    chkDesc.Checked = False
                End If
                If My.Settings.ExcelReading = True Then
                    chkReading.Checked = True
                Else
                    chkReading.Checked = False
                End If
                If My.Settings.ExcelGID = True Then
                    chkGaugeID.Checked = True
                Else
                    chkGaugeID.Checked = False
                End If

            ElseIf My.Settings.ShowExcelHeaders = False Then
                OSExcelHeaders.Left = 202
                lblExcelOptions.Text = "OFF"
                PnlHeaders.Visible = False
                PnlFormating.Visible = False
                chkDate.Checked = False
                chkTime.Checked = False
                chkReading.Checked = False
                chkDesc.Checked = False
                chkGaugeID.Checked = False
            End If


        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Writes the defaults straight to storage and reloads the controls from them, so closing the
    ''' window afterwards saves the defaults.
    ''' </summary>
    Private Sub btnReset_Click(sender As Object, e As EventArgs) Handles btnReset.Click

        Try
            My.Settings.Reset()
            My.Settings.Save()
            ' The load handler is called directly, so the same setting-to-control mapping is
            ' reused rather than duplicated.
            FrmMasterFile_Load(Me, EventArgs.Empty)
        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Copies each toggle label, the delimiter and the checkboxes back into settings, saves them,
    ''' then ends the session and restarts the application.
    ''' </summary>
    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Try
            ' Only exact "ON" or "OFF" text changes a setting; any other label text leaves the
            ' stored value as it was.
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

            ' If the combo text matches none of the three options, ExportDelimeter keeps its
            ' previous value.
            If cboEOLItems.Text = "CR" Then
                My.Settings.ExportDelimeter = "CR"
            End If
            If cboEOLItems.Text = "TAB" Then
                My.Settings.ExportDelimeter = "TAB"
            End If
            If cboEOLItems.Text = "CR+LF" Then
                My.Settings.ExportDelimeter = "CR+LF"
            End If

            ' ShowPanels is kept equal to ShowExcelHeaders, and the column flags are saved from
            ' the checkboxes only while headers are ON.
            If lblExcelOptions.Text = "ON" Then
                My.Settings.ShowExcelHeaders = True
                My.Settings.ShowPanels = True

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
                My.Settings.ShowExcelHeaders = False
                My.Settings.ShowPanels = False
                My.Settings.ExcelDate = False
                My.Settings.ExcelTime = False
                My.Settings.ExcelDesc = False
                My.Settings.ExcelReading = False
                My.Settings.ExcelGID = False
            End If

            ' ShowModelSearch comes from lblShowModelStartUp, which the load routine does not set,
            ' so it is saved from whatever text that label currently shows.
            If lblShowModelStartUp.Text = "ON" Then
                My.Settings.ShowModelSearch = True
            ElseIf lblShowModelStartUp.Text = "OFF" Then
                My.Settings.ShowModelSearch = False
            End If

            ' The save happens before any serial traffic or restart, so the restarted application
            ' starts from these values even if the commands that follow take a long time.
            My.Settings.Save()

            ' On a USB connection no gauge commands are sent; the handler pauses one second and
            ' closes.
            If USBConnectionActive = True Then
                Threading.Thread.Sleep(1000)
                Me.Cursor = Windows.Forms.Cursors.Default
                Me.Close()
            Else
                ' For each associated gauge entry, the first 8 characters are dropped and the rest
                ' is sent with "<sleep>" and a carriage return, with a one-second pause on each
                ' side. For 3 gauges that is about 6 seconds, plus 1 more before "quit", all on
                ' the UI thread. An entry shorter than 8 characters makes Remove throw, which
                ' falls to the Catch block.
                For intloop = 0 To (BLEAppAssociatedGaugeList.Count - 1)
                    Threading.Thread.Sleep(1000)
                    serialCOMDiscover.Write(BLEAppAssociatedGaugeList(intloop).Remove(0, 8) & "<sleep>" & vbCr)
                    Threading.Thread.Sleep(1000)
                Next
                Threading.Thread.Sleep(1000)
                ' "quit" is sent only after every gauge has been told to sleep.
                serialCOMDiscover.Write("quit" & vbCr)
                Me.Cursor = Windows.Forms.Cursors.Default
                Me.Close()

            End If
            ' Restart runs after Close in both branches, so the new settings take effect at
            ' startup.
            Application.Restart()
        Catch ex As Exception
            ' Any failure closes the form without restarting. Whether the settings were saved
            ' depends on whether the exception came before or after the Save call.
            Me.Close()
        End Try
    End Sub

End Class
