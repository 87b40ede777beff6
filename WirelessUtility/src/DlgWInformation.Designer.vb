<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DlgWInformation
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.lblHeader = New System.Windows.Forms.Label()
        Me.LvInformation = New System.Windows.Forms.ListView()
        Me.ColItem = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColValue = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.btnOK = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lblHeader
        '
        Me.lblHeader.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHeader.Location = New System.Drawing.Point(12, 9)
        Me.lblHeader.Name = "lblHeader"
        Me.lblHeader.Size = New System.Drawing.Size(496, 30)
        Me.lblHeader.TabIndex = 0
        Me.lblHeader.Text = "Wireless Information"
        '
        'LvInformation
        '
        Me.LvInformation.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColItem, Me.ColValue})
        Me.LvInformation.FullRowSelect = True
        Me.LvInformation.GridLines = True
        Me.LvInformation.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.LvInformation.Location = New System.Drawing.Point(12, 42)
        Me.LvInformation.Name = "LvInformation"
        Me.LvInformation.Size = New System.Drawing.Size(496, 320)
        Me.LvInformation.TabIndex = 1
        Me.LvInformation.UseCompatibleStateImageBehavior = False
        Me.LvInformation.View = System.Windows.Forms.View.Details
        '
        'ColItem
        '
        Me.ColItem.Text = "Item"
        Me.ColItem.Width = 220
        '
        'ColValue
        '
        Me.ColValue.Text = "Value"
        Me.ColValue.Width = 250
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(408, 372)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(100, 35)
        Me.btnOK.TabIndex = 2
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'DlgWInformation
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 20.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(520, 418)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.LvInformation)
        Me.Controls.Add(Me.lblHeader)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "DlgWInformation"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Wireless Information"
        Me.TopMost = True
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents lblHeader As System.Windows.Forms.Label
    Friend WithEvents LvInformation As System.Windows.Forms.ListView
    Friend WithEvents ColItem As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColValue As System.Windows.Forms.ColumnHeader
    Friend WithEvents btnOK As System.Windows.Forms.Button
End Class
