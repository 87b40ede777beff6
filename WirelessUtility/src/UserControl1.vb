Imports System.Drawing.Drawing2D

''' <summary>
''' Progress indicator shown while a form waits on the gauge. rr is the percent done (0 to 100);
''' the control paints it as a ring with the percent in its middle.
''' </summary>
Public Class UserControl1

    Public Property rr As Integer

    Protected Overrides Sub OnPaint(e As PaintEventArgs)
        MyBase.OnPaint(e)
        Dim percent As Integer = Math.Max(0, Math.Min(100, rr))
        Dim ringWidth As Single = Math.Max(4, Math.Min(Width, Height) \ 8)
        Dim side As Single = Math.Min(Width, Height) - ringWidth - 2
        If side <= 0 Then Exit Sub
        Dim ring As New RectangleF((Width - side) / 2, (Height - side) / 2, side, side)

        e.Graphics.SmoothingMode = SmoothingMode.AntiAlias
        Using track As New Pen(Color.Gainsboro, ringWidth), bar As New Pen(Color.SteelBlue, ringWidth)
            e.Graphics.DrawEllipse(track, ring)
            If percent > 0 Then e.Graphics.DrawArc(bar, ring, -90, percent * 3.6F)
        End Using
        TextRenderer.DrawText(e.Graphics, percent & " %", Font, ClientRectangle, ForeColor,
                              TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter)
    End Sub

End Class
