' Stand-in for the outside tab control, grid, data source, appearance, tooltip manager and
' app styling components (namespaces Infragistics.Win and Infragistics.Shared), which cannot be had here.
' A plain stand-in: only the members the program calls. The tab control draws its own header strip,
' shows the selected tab's page and lets a user switch tabs by clicking a header.
Imports System.ComponentModel

Namespace Infragistics.Shared

    ''' <summary>
    ''' The stub does nothing, while the real ResourceCustomizer lets the library's resource strings
    ''' be replaced.
    ''' </summary>
    Public Class ResourceCustomizer
        Public Sub New()
        End Sub
    End Class

End Namespace

Namespace Infragistics.Win

    Public Class Appearance
        Public Property BackColor As Color = Color.Empty
        Public Property BackColor2 As Color = Color.Empty
        Public Property BorderColor As Color = Color.Empty
        Public Property BorderColor2 As Color = Color.Empty
        Public Property Image As Object
    End Class

End Namespace

Namespace Infragistics.Win.UltraWinTabs

    Public Enum TabOrientation
        TopLeft = 0
        LeftTop = 1
    End Enum

    Public Enum TextOrientation
        Horizontal = 0
    End Enum

    Public Enum TabCloseButtonLocation
        None = 0
        HeaderArea = 1
    End Enum

End Namespace

Namespace Infragistics.Win.UltraWinTabControl

    Public Class UltraTabPageControl
        Inherits Panel
    End Class

    Public Class UltraTabSharedControlsPage
        Inherits Panel
    End Class

    Public Class SelectedTabChangedEventArgs
        Inherits EventArgs

        Private ReadOnly _tab As UltraTab

        Public Sub New(tab As UltraTab)
            _tab = tab
        End Sub

        Public ReadOnly Property Tab As UltraTab
            Get
                Return _tab
            End Get
        End Property
    End Class

    Public Class UltraTab
        Friend Owner As UltraTabControl
        Private _visible As Boolean = True
        Private _text As String = ""

        Public Property TabPage As UltraTabPageControl
        Public Property Appearance As Infragistics.Win.Appearance
        Public Property ActiveAppearance As Infragistics.Win.Appearance
        ' Designer marker: the form's resources are applied to the tab before this is set.
        Public Property ForceApplyResources As String

        Public Property Text As String
            Get
                Return _text
            End Get
            Set(value As String)
                _text = value
                If Owner IsNot Nothing Then Owner.TabsChanged()
            End Set
        End Property

        Public Property Visible As Boolean
            Get
                Return _visible
            End Get
            Set(value As Boolean)
                _visible = value
                If Owner IsNot Nothing Then Owner.TabsChanged()
            End Set
        End Property

        Public Property Selected As Boolean
            Get
                Return Owner IsNot Nothing AndAlso Owner.SelectedTab Is Me
            End Get
            Set(value As Boolean)
                If value AndAlso Owner IsNot Nothing Then Owner.SelectTab(Me, True)
            End Set
        End Property
    End Class

    Public Class UltraTabsCollection
        Private ReadOnly _owner As UltraTabControl
        Friend ReadOnly List As New List(Of UltraTab)

        Friend Sub New(owner As UltraTabControl)
            _owner = owner
        End Sub

        Default Public ReadOnly Property Item(index As Integer) As UltraTab
            Get
                Return List(index)
            End Get
        End Property

        Public Sub AddRange(tabs As UltraTab())
            For Each t As UltraTab In tabs
                t.Owner = _owner
                List.Add(t)
            Next
            _owner.TabsChanged()
        End Sub
    End Class

    Public Class UltraTabControl
        Inherits Control
        Implements ISupportInitialize

        Private ReadOnly _tabs As UltraTabsCollection
        Private _selected As UltraTab
        Private _initializing As Boolean
        Private _tabOrientation As Infragistics.Win.UltraWinTabs.TabOrientation

        Public Event SelectedTabChanged(sender As Object, e As SelectedTabChangedEventArgs)

        Public Sub New()
            _tabs = New UltraTabsCollection(Me)
            SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw Or ControlStyles.UserPaint, True)
        End Sub

        Public ReadOnly Property Tabs As UltraTabsCollection
            Get
                Return _tabs
            End Get
        End Property

        Public Property SharedControlsPage As UltraTabSharedControlsPage
        Public Property TextOrientation As Infragistics.Win.UltraWinTabs.TextOrientation
        ''' <summary>
        ''' CloseButtonLocation is stored but never read, so this stub draws no close button even
        ''' for HeaderArea, unlike the real control, which shows one in the header area.
        ''' </summary>
        Public Property CloseButtonLocation As Infragistics.Win.UltraWinTabs.TabCloseButtonLocation

        Public Property TabOrientation As Infragistics.Win.UltraWinTabs.TabOrientation
            Get
                Return _tabOrientation
            End Get
            Set(value As Infragistics.Win.UltraWinTabs.TabOrientation)
                _tabOrientation = value
                TabsChanged()
            End Set
        End Property

        Friend ReadOnly Property SelectedTab As UltraTab
            Get
                Return _selected
            End Get
        End Property

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
            _initializing = True
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            _initializing = False
            TabsChanged()
        End Sub

        Private ReadOnly Property Vertical As Boolean
            Get
                Return _tabOrientation = Infragistics.Win.UltraWinTabs.TabOrientation.LeftTop
            End Get
        End Property

        Private Function VisibleTabs() As List(Of UltraTab)
            Return _tabs.List.FindAll(Function(t) t.Visible)
        End Function

        ' Called when a tab is added, hidden, shown or renamed: keeps a visible tab selected.
        Friend Sub TabsChanged()
            If _initializing Then Return
            If _selected Is Nothing OrElse Not _selected.Visible OrElse Not _tabs.List.Contains(_selected) Then
                Dim shown = VisibleTabs()
                If shown.Count > 0 Then
                    SelectTab(shown(0), _selected IsNot Nothing)
                ElseIf _selected IsNot Nothing Then
                    _selected = Nothing
                End If
            End If
            PerformLayout()
            Invalidate()
        End Sub

        Friend Sub SelectTab(tab As UltraTab, raise As Boolean)
            If tab Is _selected Then Return
            _selected = tab
            PerformLayout()
            Invalidate()
            If raise Then RaiseEvent SelectedTabChanged(Me, New SelectedTabChangedEventArgs(tab))
        End Sub

        Private Function HeaderSize() As Size
            Dim w As Integer = 0
            Dim h As Integer = Font.Height + 10
            For Each t As UltraTab In VisibleTabs()
                Dim tw As Integer = TextRenderer.MeasureText(t.Text, Font).Width + 16 + If(TabImage(t) IsNot Nothing, 20, 0)
                If Vertical Then w = Math.Max(w, tw) Else w += tw
            Next
            Return New Size(w, h)
        End Function

        Private Function TabImage(t As UltraTab) As Image
            If t.Appearance Is Nothing Then Return Nothing
            Return TryCast(t.Appearance.Image, Image)
        End Function

        Private Function HeaderRects() As List(Of KeyValuePair(Of UltraTab, Rectangle))
            Dim result As New List(Of KeyValuePair(Of UltraTab, Rectangle))
            Dim hs As Size = HeaderSize()
            Dim pos As Integer = 0
            For Each t As UltraTab In VisibleTabs()
                Dim r As Rectangle
                If Vertical Then
                    r = New Rectangle(0, pos, hs.Width, hs.Height)
                    pos += hs.Height
                Else
                    Dim tw As Integer = TextRenderer.MeasureText(t.Text, Font).Width + 16 + If(TabImage(t) IsNot Nothing, 20, 0)
                    r = New Rectangle(pos, 0, tw, hs.Height)
                    pos += tw
                End If
                result.Add(New KeyValuePair(Of UltraTab, Rectangle)(t, r))
            Next
            Return result
        End Function

        Private Function PageArea() As Rectangle
            Dim hs As Size = HeaderSize()
            If Vertical Then Return New Rectangle(hs.Width, 0, Math.Max(0, Width - hs.Width), Height)
            Return New Rectangle(0, hs.Height, Width, Math.Max(0, Height - hs.Height))
        End Function

        Protected Overrides Sub OnLayout(e As LayoutEventArgs)
            MyBase.OnLayout(e)
            Dim area As Rectangle = PageArea()
            For Each t As UltraTab In _tabs.List
                If t.TabPage Is Nothing Then Continue For
                If t Is _selected Then
                    t.TabPage.Bounds = area
                    t.TabPage.Visible = True
                Else
                    t.TabPage.Visible = False
                End If
            Next
            If SharedControlsPage IsNot Nothing Then SharedControlsPage.Visible = False
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim g As Graphics = e.Graphics
            g.Clear(SystemColors.Control)
            For Each kv In HeaderRects()
                Dim t As UltraTab = kv.Key
                Dim r As Rectangle = kv.Value
                Dim app As Infragistics.Win.Appearance = t.Appearance
                If t Is _selected AndAlso t.ActiveAppearance IsNot Nothing Then app = t.ActiveAppearance
                Dim back As Color = If(t Is _selected, SystemColors.Window, SystemColors.Control)
                If app IsNot Nothing AndAlso Not app.BackColor.IsEmpty Then back = app.BackColor
                Using b As New SolidBrush(back)
                    g.FillRectangle(b, r)
                End Using
                Dim border As Color = SystemColors.ControlDark
                If app IsNot Nothing AndAlso Not app.BorderColor.IsEmpty Then border = app.BorderColor
                Using p As New Pen(border)
                    g.DrawRectangle(p, r.X, r.Y, r.Width - 1, r.Height - 1)
                End Using
                Dim textRect As Rectangle = r
                Dim img As Image = TabImage(t)
                If img IsNot Nothing Then
                    g.DrawImage(img, r.X + 4, r.Y + (r.Height - 16) \ 2, 16, 16)
                    textRect = New Rectangle(r.X + 20, r.Y, r.Width - 20, r.Height)
                End If
                Dim f As Font = If(t Is _selected, New Font(Font, FontStyle.Bold), Font)
                TextRenderer.DrawText(g, t.Text, f, textRect, ForeColor, TextFormatFlags.VerticalCenter Or TextFormatFlags.HorizontalCenter)
                If f IsNot Font Then f.Dispose()
            Next
        End Sub

        Protected Overrides Sub OnMouseDown(e As MouseEventArgs)
            MyBase.OnMouseDown(e)
            If e.Button <> MouseButtons.Left Then Return
            For Each kv In HeaderRects()
                If kv.Value.Contains(e.Location) Then
                    SelectTab(kv.Key, True)
                    Exit For
                End If
            Next
        End Sub
    End Class

End Namespace

Namespace Infragistics.Win.UltraWinGrid

    ''' <summary>
    ''' This grid has only empty init methods, so it paints nothing and shows no data, unlike the
    ''' real grid.
    ''' </summary>
    Public Class UltraGrid
        Inherits Control
        Implements ISupportInitialize

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

End Namespace

Namespace Infragistics.Win.UltraWinDataSource

    Public Class UltraDataColumn
        Public Sub New(key As String)
            Me.Key = key
        End Sub

        Public ReadOnly Property Key As String
    End Class

    Public Class UltraDataColumnsCollection
        Friend ReadOnly List As New List(Of UltraDataColumn)

        Public Sub AddRange(columns As Object())
            For Each c As Object In columns
                List.Add(DirectCast(c, UltraDataColumn))
            Next
        End Sub
    End Class

    Public Class UltraDataBand
        Public ReadOnly Property Columns As New UltraDataColumnsCollection()
    End Class

    ''' <summary>
    ''' The data source here only holds column definitions and has no rows, unlike the real
    ''' component.
    ''' </summary>
    Public Class UltraDataSource
        Inherits Component
        Implements ISupportInitialize

        Public Sub New(container As IContainer)
            If container IsNot Nothing Then container.Add(Me)
        End Sub

        Public ReadOnly Property Band As New UltraDataBand()

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

End Namespace

Namespace Infragistics.Win.UltraWinToolTip

    Public Class UltraToolTipManager
        Inherits Component

        Public Sub New(container As IContainer)
            If container IsNot Nothing Then container.Add(Me)
        End Sub

        ''' <summary>
        ''' ContainingControl is only stored, and this stub never shows a tooltip, unlike the real
        ''' manager.
        ''' </summary>
        Public Property ContainingControl As ContainerControl
    End Class

End Namespace

Namespace Infragistics.Win.AppStyling.Runtime

    ''' <summary>
    ''' The stub only registers with the container and applies no styling, while the real runtime
    ''' restyles the application's controls.
    ''' </summary>
    Public Class AppStylistRuntime
        Inherits Component

        Public Sub New(container As IContainer)
            If container IsNot Nothing Then container.Add(Me)
        End Sub
    End Class

End Namespace
