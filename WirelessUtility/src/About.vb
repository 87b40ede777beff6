''' <summary>
''' Shows the program's name and version. The forms that open it hide themselves first, so the
''' form that was active when this one was created is shown again when it closes.
''' </summary>
Public Class About

    Private ReadOnly CallerForm As Form

    Public Sub New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()
        CallerForm = Form.ActiveForm
        If CallerForm Is Nothing Then
            ' Without an active window, the caller is the last form still on screen.
            For Each openForm As Form In Application.OpenForms
                If openForm.Visible Then CallerForm = openForm
            Next
        End If
    End Sub

    Private Sub About_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim info = My.Application.Info
        Me.Text = "About " & info.Title
        lblProductName.Text = info.ProductName
        lblVersion.Text = "Version " & info.Version.ToString()
        lblCopyright.Text = info.Copyright
        lblDescription.Text = info.Description
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        Me.Close()
    End Sub

    Private Sub About_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed
        If CallerForm IsNot Nothing AndAlso Not CallerForm.IsDisposed Then CallerForm.Visible = True
    End Sub

End Class
