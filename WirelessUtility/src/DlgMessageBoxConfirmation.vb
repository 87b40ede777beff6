''' <summary>
''' Shown while the whitelist of the BLE device is being cleared.
''' </summary>
Public Class DlgMessageBoxConfirmation

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        Me.Close()
    End Sub

End Class
