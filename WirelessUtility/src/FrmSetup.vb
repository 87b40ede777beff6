''' <summary>
''' Switches the wireless base between its setup mode (Send_Enter_Setup_Mode) and its normal
''' run mode (Send_Return_Normal_Mode), the same commands FrmWSetup sends around an association.
''' </summary>
Public Class FrmSetup

    Private Sub btnSetupMode_Click(sender As Object, e As EventArgs) Handles btnSetupMode.Click
        Try
            serialCOMDiscover.Write(Send_Enter_Setup_Mode)
            lblModeStatus.Text = "The Wireless Base is in Setup Mode."
        Catch ex As Exception
            lblModeStatus.Text = "There was an issue with communicating to the Wireless Base..."
        End Try
    End Sub

    Private Sub btnNormalMode_Click(sender As Object, e As EventArgs) Handles btnNormalMode.Click
        Try
            serialCOMDiscover.Write(Send_Return_Normal_Mode)
            lblModeStatus.Text = "The Wireless Base is in Normal Mode."
        Catch ex As Exception
            lblModeStatus.Text = "There was an issue with communicating to the Wireless Base..."
        End Try
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

End Class
