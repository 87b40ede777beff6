' When the pointer leaves the defaults button, the page's status area resets to a loaded state: a
' message, a light green bottom panel and a visible OK icon.
Partial Public Class FrmEditGauges
    Inherits System.Windows.Forms.Form


#Region "Range Buttons"

    Private Sub btnDefaults_MouseLeave(sender As Object, e As EventArgs) Handles btnDefaults.MouseLeave

        lblGaugeEditScreenPageStatusText.Text = "All Gauge Information Loaded."

        pnlEditBottom.BackColor = Color.LightGreen

        PicOK.Image = My.Resources.icons8_ok_40
        PicOK.Visible = True

    End Sub

#End Region

End Class
