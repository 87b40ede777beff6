' Stand-in for the outside circular progress bar control and its animation function names
' (namespaces CircularProgressBar and WinFormAnimation), which cannot be had here. A plain stand-in:
' only the members the program sets. It paints a ring with the arc for Value (0 to 100), moving the
' drawn arc to a new Value linearly over AnimationSpeed milliseconds, with Text in the middle.
Imports System.Drawing.Drawing2D

Namespace WinFormAnimation

    Public Enum KnownAnimationFunctions
        Liner = 0
    End Enum

End Namespace

Namespace CircularProgressBar

    Public Class CircularProgressBar
        Inherits Control

        Private Const Maximum As Integer = 100
        Private _value As Integer
        Private _shown As Double
        Private _from As Double
        Private _started As DateTime
        Private ReadOnly _timer As New Timer With {.Interval = 15}

        ''' <summary>
        ''' AnimationFunction is stored but never read, so this stub always moves the arc linearly,
        ''' whereas the real control eases with the chosen function.
        ''' </summary>
        Public Property AnimationFunction As WinFormAnimation.KnownAnimationFunctions = WinFormAnimation.KnownAnimationFunctions.Liner
        Public Property AnimationSpeed As Integer = 500
        ''' <summary>
        ''' MarqueeAnimationSpeed is never read here, because this stub has no marquee style.
        ''' </summary>
        Public Property MarqueeAnimationSpeed As Integer = 2000
        Public Property InnerColor As Color = Color.White
        Public Property InnerMargin As Integer
        Public Property InnerWidth As Integer = -1
        Public Property OuterColor As Color = Color.Gray
        Public Property OuterMargin As Integer
        Public Property OuterWidth As Integer = 10
        Public Property ProgressColor As Color = Color.Black
        Public Property ProgressWidth As Integer = 10
        Public Property SecondaryFont As Font = Control.DefaultFont
        Public Property StartAngle As Integer = 270
        Public Property SubscriptColor As Color = Color.Gray
        Public Property SubscriptMargin As Padding
        Public Property SubscriptText As String = ""
        Public Property SuperscriptColor As Color = Color.Gray
        Public Property SuperscriptMargin As Padding
        Public Property SuperscriptText As String = ""
        Public Property TextMargin As Padding

        Public Sub New()
            SetStyle(ControlStyles.SupportsTransparentBackColor Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.UserPaint Or ControlStyles.ResizeRedraw, True)
            AddHandler _timer.Tick, AddressOf Animate
        End Sub

        Public Property Value As Integer
            Get
                Return _value
            End Get
            Set(value As Integer)
                ' Here Maximum is fixed at 100 and an out-of-range Value is clamped, while the
                ' real control, being a ProgressBar, has a settable Maximum and throws on a Value
                ' outside its range.
                _value = Math.Max(0, Math.Min(Maximum, value))
                If AnimationSpeed <= 0 OrElse Not IsHandleCreated Then
                    _shown = _value
                    Invalidate()
                Else
                    _from = _shown
                    _started = DateTime.Now
                    _timer.Start()
                End If
            End Set
        End Property

        Private Sub Animate(sender As Object, e As EventArgs)
            Dim t As Double = (DateTime.Now - _started).TotalMilliseconds / AnimationSpeed
            If t >= 1 Then
                _shown = _value
                _timer.Stop()
            Else
                _shown = _from + (_value - _from) * t
            End If
            Invalidate()
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim g As Graphics = e.Graphics
            g.SmoothingMode = SmoothingMode.AntiAlias
            Dim side As Integer = Math.Min(Width, Height)
            Dim box As New Rectangle((Width - side) \ 2, (Height - side) \ 2, side, side)

            ' Outer ring.
            Dim outer As Rectangle = box
            outer.Inflate(-(OuterMargin + OuterWidth \ 2), -(OuterMargin + OuterWidth \ 2))
            If OuterWidth > 0 AndAlso outer.Width > 0 AndAlso outer.Height > 0 Then
                Using p As New Pen(OuterColor, OuterWidth)
                    g.DrawEllipse(p, outer)
                End Using
            End If

            ' Progress arc over the ring.
            Dim ring As Rectangle = box
            ring.Inflate(-(ProgressWidth \ 2 + 1), -(ProgressWidth \ 2 + 1))
            If ProgressWidth > 0 AndAlso ring.Width > 0 AndAlso ring.Height > 0 AndAlso _shown > 0 Then
                Using p As New Pen(ProgressColor, ProgressWidth)
                    g.DrawArc(p, ring, StartAngle, CSng(360.0 * _shown / Maximum))
                End Using
            End If

            ' Inner disc.
            Dim inner As Rectangle = box
            Dim inset As Integer = ProgressWidth + InnerMargin
            inner.Inflate(-inset, -inset)
            If InnerWidth <> 0 AndAlso inner.Width > 0 AndAlso inner.Height > 0 Then
                Using b As New SolidBrush(InnerColor)
                    g.FillEllipse(b, inner)
                End Using
            End If

            ' Text with its superscript and subscript.
            Dim textRect As New Rectangle(box.X + TextMargin.Left - TextMargin.Right, box.Y + TextMargin.Top - TextMargin.Bottom, box.Width, box.Height)
            TextRenderer.DrawText(g, Text, Font, textRect, ForeColor, TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter)
            Dim textSize As Size = TextRenderer.MeasureText(Text, Font)
            Dim right As Integer = textRect.X + (textRect.Width + textSize.Width) \ 2
            Dim middle As Integer = textRect.Y + textRect.Height \ 2
            If SuperscriptText <> "" Then
                TextRenderer.DrawText(g, SuperscriptText, SecondaryFont, New Point(right + SuperscriptMargin.Left, middle - SuperscriptMargin.Top), SuperscriptColor)
            End If
            If SubscriptText <> "" Then
                TextRenderer.DrawText(g, SubscriptText, SecondaryFont, New Point(right + SubscriptMargin.Left, middle - SubscriptMargin.Top), SubscriptColor)
            End If
        End Sub

        Protected Overrides Sub Dispose(disposing As Boolean)
            If disposing Then _timer.Dispose()
            MyBase.Dispose(disposing)
        End Sub
    End Class

End Namespace
