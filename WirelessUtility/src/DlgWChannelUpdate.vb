''' <summary>
''' Changes the RF channel of the wireless base: "&lt;#C" + the two-digit channel. The channel
''' becomes the base's channel for the rest of the session, so the commands that return the base
''' to its own channel (OriginaBaseRFChannel, e.g. on close) keep it there.
''' </summary>
Public Class DlgWChannelUpdate

    Private Sub DlgWChannelUpdate_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        lblCurrentChannel.Text = BaseRFChannel
        CboRFChannel.SelectedItem = BaseRFChannel
        lblChannelStatus.Text = String.Empty
    End Sub

    Private Sub btnUpdateChannel_Click(sender As Object, e As EventArgs) Handles btnUpdateChannel.Click
        Try
            If CboRFChannel.SelectedItem Is Nothing Then
                lblChannelStatus.Text = "Select the new RF channel."
                Exit Sub
            End If
            Dim newChannel As String = CboRFChannel.SelectedItem.ToString()
            serialCOMDiscover.Write("<#C" & newChannel)
            BaseRFChannel = newChannel
            OriginaBaseRFChannel = newChannel
            _WirelessBaseRFChannel = newChannel
            FrmWSetup.lblBaseRFChannel.Text = newChannel
            lblCurrentChannel.Text = newChannel
            lblChannelStatus.Text = "The Wireless Base is now on RF channel " & newChannel & "."
        Catch ex As Exception
            lblChannelStatus.Text = "There was an issue with communicating to the Wireless Base..."
        End Try
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

End Class
