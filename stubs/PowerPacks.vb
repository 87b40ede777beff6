' Stand-in for the outside Visual Basic shapes and form printing library (namespace
' Microsoft.VisualBasic.PowerPacks), which cannot be had here. A plain stand-in: only the members the
' program calls. ShapeContainer paints its shapes and routes clicks to them; PrintForm prints or
' previews an image of its form.
Imports System.ComponentModel
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing

Namespace Microsoft.VisualBasic.PowerPacks

    Public Enum BackStyle
        Transparent = 0
        Opaque = 1
    End Enum

    Public Class ShapeCollection
        Private ReadOnly _owner As ShapeContainer
        Friend ReadOnly List As New List(Of Shape)

        Friend Sub New(owner As ShapeContainer)
            _owner = owner
        End Sub

        Public Sub AddRange(shapes As Shape())
            For Each s As Shape In shapes
                s.Parent = _owner
                List.Add(s)
            Next
            _owner.Invalidate()
        End Sub
    End Class

    ' Index 0 of Shapes is the front-most shape: painted last, hit first.
    Public Class ShapeContainer
        Inherits UserControl

        Private ReadOnly _shapes As ShapeCollection

        Public Sub New()
            _shapes = New ShapeCollection(Me)
            SetStyle(ControlStyles.SupportsTransparentBackColor Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.UserPaint, True)
            BackColor = Color.Transparent
        End Sub

        Public ReadOnly Property Shapes As ShapeCollection
            Get
                Return _shapes
            End Get
        End Property

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            e.Graphics.SmoothingMode = SmoothingMode.AntiAlias
            For i As Integer = _shapes.List.Count - 1 To 0 Step -1
                If _shapes.List(i).Visible Then _shapes.List(i).Paint(e.Graphics)
            Next
        End Sub

        Protected Overrides Sub OnMouseClick(e As MouseEventArgs)
            MyBase.OnMouseClick(e)
            For Each s As Shape In _shapes.List
                If s.Visible AndAlso s.HitTest(e.Location) Then
                    If s.Enabled Then s.OnClick(EventArgs.Empty)
                    Exit For
                End If
            Next
        End Sub
    End Class

    Public MustInherit Class Shape
        Inherits Component

        Private _bounds As Rectangle
        Private _visible As Boolean = True
        Friend Parent As ShapeContainer

        Public Event Click As EventHandler

        Public Property Name As String
        Public Property Enabled As Boolean = True

        Public Property Visible As Boolean
            Get
                Return _visible
            End Get
            Set(value As Boolean)
                _visible = value
                Changed()
            End Set
        End Property

        Public Property Location As Point
            Get
                Return _bounds.Location
            End Get
            Set(value As Point)
                _bounds.Location = value
                Changed()
            End Set
        End Property

        Public Property Size As Size
            Get
                Return _bounds.Size
            End Get
            Set(value As Size)
                _bounds.Size = value
                Changed()
            End Set
        End Property

        Public Property Left As Integer
            Get
                Return _bounds.X
            End Get
            Set(value As Integer)
                _bounds.X = value
                Changed()
            End Set
        End Property

        Friend ReadOnly Property Bounds As Rectangle
            Get
                Return _bounds
            End Get
        End Property

        Protected Sub Changed()
            If Parent IsNot Nothing Then Parent.Invalidate()
        End Sub

        Friend Sub OnClick(e As EventArgs)
            RaiseEvent Click(Me, e)
        End Sub

        Friend MustOverride Function Outline() As GraphicsPath
        Friend MustOverride Sub Paint(g As Graphics)

        Friend Function HitTest(p As Point) As Boolean
            Using path As GraphicsPath = Outline()
                Return path.IsVisible(p)
            End Using
        End Function
    End Class

    ' Common drawing of the filled shapes: BackColor fills the shape when BackStyle is Opaque, then the
    ' border is drawn in BorderColor with BorderStyle's dash. FillColor and FillGradientColor only apply
    ' with a fill style, which the program never sets.
    Public MustInherit Class SimpleShape
        Inherits Shape

        Public Property BackColor As Color = SystemColors.Control
        Public Property BackStyle As BackStyle = BackStyle.Transparent
        Public Property BorderColor As Color = SystemColors.WindowText
        Public Property BorderStyle As DashStyle = DashStyle.Solid
        Public Property FillColor As Color = Color.Black
        Public Property FillGradientColor As Color = Color.LightGray
        Public Property SelectionColor As Color = SystemColors.Highlight

        Friend Overrides Sub Paint(g As Graphics)
            Using path As GraphicsPath = Outline()
                If BackStyle = BackStyle.Opaque Then
                    Using b As New SolidBrush(BackColor)
                        g.FillPath(b, path)
                    End Using
                End If
                Using p As New Pen(BorderColor)
                    p.DashStyle = If(BorderStyle = DashStyle.Custom, DashStyle.Solid, BorderStyle)
                    g.DrawPath(p, path)
                End Using
            End Using
        End Sub
    End Class

    Public Class OvalShape
        Inherits SimpleShape

        Friend Overrides Function Outline() As GraphicsPath
            Dim path As New GraphicsPath()
            path.AddEllipse(Bounds)
            Return path
        End Function
    End Class

    Public Class RectangleShape
        Inherits SimpleShape

        Public Property CornerRadius As Integer

        Friend Overrides Function Outline() As GraphicsPath
            Dim path As New GraphicsPath()
            Dim r As Rectangle = Bounds
            Dim d As Integer = Math.Min(CornerRadius * 2, Math.Min(r.Width, r.Height))
            If d <= 0 Then
                path.AddRectangle(r)
            Else
                path.AddArc(r.X, r.Y, d, d, 180, 90)
                path.AddArc(r.Right - d, r.Y, d, d, 270, 90)
                path.AddArc(r.Right - d, r.Bottom - d, d, d, 0, 90)
                path.AddArc(r.X, r.Bottom - d, d, d, 90, 90)
                path.CloseFigure()
            End If
            Return path
        End Function
    End Class

End Namespace

Namespace Microsoft.VisualBasic.PowerPacks.Printing

    Public Class PrintForm
        Inherits Component

        Private _image As Bitmap

        Public Sub New(container As IContainer)
            If container IsNot Nothing Then container.Add(Me)
        End Sub

        Public Property DocumentName As String = "document"
        Public Property Form As Form
        Public Property PrintAction As PrintAction = PrintAction.PrintToPrinter
        Public Property PrinterSettings As PrinterSettings
        Public Property PrintFileName As String

        ' Prints an image of the form's client area, scaled to fit the page margins.
        Public Sub Print()
            If Form Is Nothing Then Return
            Dim client As Rectangle = Form.ClientRectangle
            _image = New Bitmap(Math.Max(1, client.Width), Math.Max(1, client.Height))
            Form.DrawToBitmap(_image, New Rectangle(0, 0, _image.Width, _image.Height))
            Using doc As New PrintDocument()
                doc.DocumentName = DocumentName
                If PrinterSettings IsNot Nothing Then doc.PrinterSettings = PrinterSettings
                AddHandler doc.PrintPage, AddressOf PrintPage
                Select Case PrintAction
                    Case PrintAction.PrintToPreview
                        Using dlg As New PrintPreviewDialog()
                            dlg.Document = doc
                            dlg.ShowDialog(Form)
                        End Using
                    Case PrintAction.PrintToFile
                        doc.PrinterSettings.PrintToFile = True
                        doc.PrinterSettings.PrintFileName = PrintFileName
                        doc.Print()
                    Case Else
                        doc.Print()
                End Select
            End Using
            _image.Dispose()
            _image = Nothing
        End Sub

        Private Sub PrintPage(sender As Object, e As PrintPageEventArgs)
            Dim m As Rectangle = e.MarginBounds
            Dim scale As Double = Math.Min(1.0, Math.Min(m.Width / _image.Width, m.Height / _image.Height))
            e.Graphics.DrawImage(_image, m.X, m.Y, CInt(_image.Width * scale), CInt(_image.Height * scale))
            e.HasMorePages = False
        End Sub
    End Class

End Namespace
