' Stand-in for DevComponents DotNetBar: TabControl, a tab strip over the pages (TabControlPanel) of its TabItems.
Imports System.ComponentModel

Namespace Global.DevComponents.DotNetBar

    ''' <summary>Draws its Tabs in rows at the top; a click on a tab shows that tab's AttachedControl and hides the others.</summary>
    Public Class TabControl
        Inherits Control
        Implements ISupportInitialize

        Private Const TabHeight As Integer = 24
        Private _selectedIndex As Integer = -1
        Private _initializing As Boolean
        Private _tabRects As New List(Of KeyValuePair(Of TabItem, Rectangle))
        Private _stripHeight As Integer = TabHeight

        Public ReadOnly Property Tabs As TabsCollection
        ''' <summary>
        ''' CanReorderTabs is kept, but nothing in this stub reads it, so tabs cannot be dragged
        ''' into a new order. In DotNetBar, true lets the user drag them.
        ''' </summary>
        Public Property CanReorderTabs As Boolean
        Public Property SelectedTabFont As Font
        ''' <summary>
        ''' Style is kept but never read. This stub draws every tab strip the same way, while
        ''' DotNetBar changes the strip's look with it.
        ''' </summary>
        Public Property Style As eTabStripStyle
        Public Property TabLayoutType As eTabLayoutType

        Public Sub New()
            Tabs = New TabsCollection(Me)
            SetStyle(ControlStyles.ResizeRedraw Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.UserPaint, True)
        End Sub

        Public Property SelectedTabIndex As Integer
            Get
                Return _selectedIndex
            End Get
            Set(value As Integer)
                _selectedIndex = value
                ApplySelection()
            End Set
        End Property

        Public Property SelectedTab As TabItem
            Get
                If _selectedIndex >= 0 AndAlso _selectedIndex < Tabs.Count Then Return Tabs(_selectedIndex)
                Return Nothing
            End Get
            Set(value As TabItem)
                SelectedTabIndex = CType(Tabs, IList).IndexOf(value)
            End Set
        End Property

        ''' <summary>The area below the tab strip, where the pages dock.</summary>
        Public Overrides ReadOnly Property DisplayRectangle As Rectangle
            Get
                Return New Rectangle(0, _stripHeight, Width, Math.Max(0, Height - _stripHeight))
            End Get
        End Property

        Friend Sub TabsChanged()
            ApplySelection()
        End Sub

        ''' <summary>Shows the page of the selected tab and hides the pages of the others.</summary>
        Friend Sub ApplySelection()
            If _initializing Then Return
            If _selectedIndex >= Tabs.Count Then _selectedIndex = Tabs.Count - 1
            If _selectedIndex < 0 AndAlso Tabs.Count > 0 Then _selectedIndex = 0
            For i = 0 To Tabs.Count - 1
                Dim page = Tabs(i).AttachedControl
                If page Is Nothing Then Continue For
                If i = _selectedIndex Then
                    page.Visible = True
                    page.BringToFront()
                Else
                    page.Visible = False
                End If
            Next
            LayoutStrip()
            Invalidate()
        End Sub

        ''' <summary>Places the visible tabs in as many rows as the width needs.</summary>
        Private Sub LayoutStrip()
            ' The base constructor may resize before this class's fields exist.
            If Tabs Is Nothing OrElse _tabRects Is Nothing Then Return
            _tabRects.Clear()
            Dim x = 2, y = 2
            For Each t As TabItem In Tabs
                If Not t.Visible Then Continue For
                Dim w = TextRenderer.MeasureText(t.Text, If(SelectedTabFont, Font)).Width + 16
                If x + w > Width - 2 AndAlso x > 2 Then
                    x = 2
                    y += TabHeight
                End If
                _tabRects.Add(New KeyValuePair(Of TabItem, Rectangle)(t, New Rectangle(x, y, w, TabHeight)))
                x += w
            Next
            Dim h = y + TabHeight + 1
            If h <> _stripHeight Then
                _stripHeight = h
                PerformLayout()
            End If
        End Sub

        Protected Overrides Sub OnResize(e As EventArgs)
            LayoutStrip()
            MyBase.OnResize(e)
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            Dim g = e.Graphics
            g.Clear(BackColor)
            If Tabs Is Nothing Then Return
            Dim sel = SelectedTab
            For Each kv In _tabRects
                Dim r = kv.Value
                Dim isSel = kv.Key Is sel
                Using b As New SolidBrush(If(isSel, Color.White, ControlPaint.Light(BackColor)))
                    g.FillRectangle(b, r.X, r.Y, r.Width - 1, r.Height - 1)
                End Using
                g.DrawRectangle(SystemPens.ControlDark, r.X, r.Y, r.Width - 1, r.Height - 1)
                Dim f = If(isSel AndAlso SelectedTabFont IsNot Nothing, SelectedTabFont, Font)
                TextRenderer.DrawText(g, kv.Key.Text, f, r, ForeColor, TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter Or TextFormatFlags.NoPrefix)
            Next
            g.DrawLine(SystemPens.ControlDark, 0, _stripHeight - 1, Width, _stripHeight - 1)
        End Sub

        Protected Overrides Sub OnMouseDown(e As MouseEventArgs)
            MyBase.OnMouseDown(e)
            For Each kv In _tabRects
                If kv.Value.Contains(e.Location) Then
                    SelectedTab = kv.Key
                    Exit For
                End If
            Next
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
            _initializing = True
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            _initializing = False
            ApplySelection()
        End Sub
    End Class

End Namespace
