Partial Class PnlToolbarForm
    Inherits System.Windows.Forms.Form

    Friend WithEvents PnlTopForm As System.Windows.Forms.Panel
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents PnlBottomForm As System.Windows.Forms.Panel
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents ExpandedChartView As System.Windows.Forms.DataVisualization.Charting.Chart
    Friend WithEvents Pic2 As System.Windows.Forms.PictureBox
    Friend WithEvents lblGraphNotification As System.Windows.Forms.Label
    Friend WithEvents UserControl11 As Wireless_Utility.UserControl1
    Friend WithEvents UserControl12 As Wireless_Utility.UserControl1
    Friend WithEvents PrintForm1 As Microsoft.VisualBasic.PowerPacks.Printing.PrintForm
    Friend WithEvents lblVel_Dis_Notice As System.Windows.Forms.Label
    Friend WithEvents lblForce_Dis_Notice As System.Windows.Forms.Label
    Friend WithEvents btnAdditionalChart As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnAnalyzeChart As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnPrint As System.Windows.Forms.ToolStripButton
    Friend WithEvents cboremoveChart As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents btnAnalyzeForceCurve As System.Windows.Forms.ToolStripButton
    Friend WithEvents lblGaugeIDStatus As System.Windows.Forms.Label
    Friend WithEvents lblGaugeIDSeperator As System.Windows.Forms.Label
    Friend WithEvents lblGaugeID As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents btnGridLines As System.Windows.Forms.Button
    Friend WithEvents btnLineThickness As System.Windows.Forms.Button
    Friend WithEvents btnColors As System.Windows.Forms.Button
    Friend WithEvents btnIncreaseLine As System.Windows.Forms.Button
    Friend WithEvents btnDecreaseLine As System.Windows.Forms.Button
    Friend WithEvents lblChartType As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents btnResetLine As System.Windows.Forms.Button
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents lblStatusCommand As System.Windows.Forms.Label
    Friend WithEvents PnlLine As System.Windows.Forms.Panel
    Friend WithEvents PnlChartChoices As System.Windows.Forms.Panel
    Friend WithEvents cboChartChoices As System.Windows.Forms.ComboBox
    Friend WithEvents btnResetColors As System.Windows.Forms.Button
    Friend WithEvents PnlColorWheel As System.Windows.Forms.Panel
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
End Class
