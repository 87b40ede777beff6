''' <summary>
''' Shown by the gauge delete buttons while a gauge is connected by USB: over USB no gauge
''' is erased from the BLE device's list, and the message says so.
''' </summary>
Public Class DlgDataDownloadConfirmation

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        Me.Close()
    End Sub

End Class
