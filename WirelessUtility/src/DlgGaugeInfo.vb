''' <summary>
''' Shows the connected gauge's information that GWHIZInfoCommand read out of its last
''' &lt;info&gt; reply.
''' </summary>
Public Class DlgGaugeInfo

    Private Sub DlgGaugeInfo_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        lblModel.Text = GaugeInfoModel
        lblLabel.Text = GaugeInfoLabel
        lblType.Text = GaugeInfoType
        lblFirmware.Text = GaugeInfoFirmware
        lblFirmwareDate.Text = GaugeInfoFirmwareDate
        lblRadioVersion.Text = GaugeInfoRadioVersion
        lblMode.Text = GaugeInfoMode
        lblForceUnits.Text = GaugeInfoForceUnits
        lblVelocityUnits.Text = GaugeInfoVelocityUnits
        lblTimeout.Text = GaugeInfoTimeout
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        Me.Close()
    End Sub

End Class
