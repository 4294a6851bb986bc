' Stand-in for DevComponents DotNetBar: style objects (ElementStyle, ItemStyle, ColorEx), shapes, StyleManager.
Imports System.ComponentModel
Imports System.Drawing.Drawing2D

Namespace Global.DevComponents.DotNetBar

    ''' <summary>A colour given directly or as a part of the colour scheme; tells its owner when it changes.</summary>
    Public Class ColorEx
        Friend Changed As Action
        Private _color As Color = Color.Empty
        Private _part As eColorSchemePart = eColorSchemePart.None

        Public Property Color As Color
            Get
                Return _color
            End Get
            Set(value As Color)
                _color = value
                Changed?.Invoke()
            End Set
        End Property

        Public Property ColorSchemePart As eColorSchemePart
            Get
                Return _part
            End Get
            Set(value As eColorSchemePart)
                _part = value
                Changed?.Invoke()
            End Set
        End Property

        ''' <summary>The colour to draw with: the given colour, else the scheme part's system colour, else Empty.</summary>
        Friend Function Resolve() As Color
            If Not _color.IsEmpty Then Return _color
            ' In this stub only the six scheme parts listed below map to fixed system colours, and
            ' every other part gives Empty; DotNetBar instead takes scheme parts from its active
            ' colour scheme.
            Select Case _part
                Case eColorSchemePart.PanelBackground : Return SystemColors.Control
                Case eColorSchemePart.PanelBackground2 : Return SystemColors.ControlLight
                Case eColorSchemePart.PanelBorder : Return SystemColors.ControlDark
                Case eColorSchemePart.PanelText, eColorSchemePart.BarItemText, eColorSchemePart.RibbonTabItemText
                    Return SystemColors.ControlText
            End Select
            Return Color.Empty
        End Function
    End Class

    ''' <summary>Background, border and text style of an element (BackgroundStyle, Border, TileStyle, TitleStyle).</summary>
    Public Class ElementStyle
        Friend Changed As Action

        Private _backColor As Color = Color.Empty
        Private _backColor2 As Color = Color.Empty
        Private _borderColor As Color = Color.Empty
        Private _textColor As Color = Color.Empty
        Private _bTop, _bBottom, _bLeft, _bRight As eStyleBorderType
        Private _wTop, _wBottom, _wLeft, _wRight As Integer
        Private _class As String = ""
        Private _corner As eCornerType = eCornerType.Inherit
        Private _font As Font
        Private _padBottom As Integer
        Private _textAlign As eStyleTextAlignment = eStyleTextAlignment.Near

        Private Sub Ch()
            Changed?.Invoke()
        End Sub

        Public Property BackColor As Color
            Get
                Return _backColor
            End Get
            Set(value As Color)
                _backColor = value : Ch()
            End Set
        End Property
        Public Property BackColor2 As Color
            Get
                Return _backColor2
            End Get
            Set(value As Color)
                _backColor2 = value : Ch()
            End Set
        End Property
        Public Property BorderColor As Color
            Get
                Return _borderColor
            End Get
            Set(value As Color)
                _borderColor = value : Ch()
            End Set
        End Property
        Public Property TextColor As Color
            Get
                Return _textColor
            End Get
            Set(value As Color)
                _textColor = value : Ch()
            End Set
        End Property
        Public Property BorderTop As eStyleBorderType
            Get
                Return _bTop
            End Get
            Set(value As eStyleBorderType)
                _bTop = value : Ch()
            End Set
        End Property
        Public Property BorderBottom As eStyleBorderType
            Get
                Return _bBottom
            End Get
            Set(value As eStyleBorderType)
                _bBottom = value : Ch()
            End Set
        End Property
        Public Property BorderLeft As eStyleBorderType
            Get
                Return _bLeft
            End Get
            Set(value As eStyleBorderType)
                _bLeft = value : Ch()
            End Set
        End Property
        Public Property BorderRight As eStyleBorderType
            Get
                Return _bRight
            End Get
            Set(value As eStyleBorderType)
                _bRight = value : Ch()
            End Set
        End Property
        Public Property BorderTopWidth As Integer
            Get
                Return _wTop
            End Get
            Set(value As Integer)
                _wTop = value : Ch()
            End Set
        End Property
        Public Property BorderBottomWidth As Integer
            Get
                Return _wBottom
            End Get
            Set(value As Integer)
                _wBottom = value : Ch()
            End Set
        End Property
        Public Property BorderLeftWidth As Integer
            Get
                Return _wLeft
            End Get
            Set(value As Integer)
                _wLeft = value : Ch()
            End Set
        End Property
        Public Property BorderRightWidth As Integer
            Get
                Return _wRight
            End Get
            Set(value As Integer)
                _wRight = value : Ch()
            End Set
        End Property
        Public Property [Class] As String
            Get
                Return _class
            End Get
            Set(value As String)
                _class = value : Ch()
            End Set
        End Property
        Public Property CornerType As eCornerType
            Get
                Return _corner
            End Get
            Set(value As eCornerType)
                _corner = value : Ch()
            End Set
        End Property
        Public Property Font As Font
            Get
                Return _font
            End Get
            Set(value As Font)
                _font = value : Ch()
            End Set
        End Property
        Public Property PaddingBottom As Integer
            Get
                Return _padBottom
            End Get
            Set(value As Integer)
                _padBottom = value : Ch()
            End Set
        End Property
        Public Property TextAlignment As eStyleTextAlignment
            Get
                Return _textAlign
            End Get
            Set(value As eStyleTextAlignment)
                _textAlign = value : Ch()
            End Set
        End Property

        ''' <summary>Draws the borders set on the style inside rectangle r.</summary>
        Friend Sub DrawBorders(g As Graphics, r As Rectangle)
            ' In this stub only Solid borders are drawn, as filled strips, and the CornerType and
            ' Class settings are ignored; DotNetBar also draws its other border types and rounded
            ' corners, and applies the named style class.
            Dim c As Color = If(_borderColor.IsEmpty, SystemColors.ControlDark, _borderColor)
            Using b As New SolidBrush(c)
                If _bTop = eStyleBorderType.Solid Then g.FillRectangle(b, r.Left, r.Top, r.Width, Math.Max(1, _wTop))
                If _bBottom = eStyleBorderType.Solid Then g.FillRectangle(b, r.Left, r.Bottom - Math.Max(1, _wBottom), r.Width, Math.Max(1, _wBottom))
                If _bLeft = eStyleBorderType.Solid Then g.FillRectangle(b, r.Left, r.Top, Math.Max(1, _wLeft), r.Height)
                If _bRight = eStyleBorderType.Solid Then g.FillRectangle(b, r.Right - Math.Max(1, _wRight), r.Top, Math.Max(1, _wRight), r.Height)
            End Using
        End Sub
    End Class

    ''' <summary>Style of a PanelEx / TabControlPanel: gradient background, border, text layout.</summary>
    Public Class ItemStyle
        Friend Changed As Action
        Private _alignment As StringAlignment = StringAlignment.Near
        Private _lineAlignment As StringAlignment = StringAlignment.Center
        Private _border As eBorderType = eBorderType.None
        Private _borderSide As eBorderSide = eBorderSide.All
        Private _font As Font
        Private _gradientAngle As Integer
        Private _marginLeft, _marginTop As Integer

        Public ReadOnly Property BackColor1 As New ColorEx
        Public ReadOnly Property BackColor2 As New ColorEx
        Public ReadOnly Property BorderColor As New ColorEx
        Public ReadOnly Property ForeColor As New ColorEx

        Public Sub New()
            Dim ch As Action = Sub() Changed?.Invoke()
            BackColor1.Changed = ch
            BackColor2.Changed = ch
            BorderColor.Changed = ch
            ForeColor.Changed = ch
        End Sub

        Public Property Alignment As StringAlignment
            Get
                Return _alignment
            End Get
            Set(value As StringAlignment)
                _alignment = value : Changed?.Invoke()
            End Set
        End Property
        Public Property LineAlignment As StringAlignment
            Get
                Return _lineAlignment
            End Get
            Set(value As StringAlignment)
                _lineAlignment = value : Changed?.Invoke()
            End Set
        End Property
        Public Property Border As eBorderType
            Get
                Return _border
            End Get
            Set(value As eBorderType)
                _border = value : Changed?.Invoke()
            End Set
        End Property
        Public Property BorderSide As eBorderSide
            Get
                Return _borderSide
            End Get
            Set(value As eBorderSide)
                _borderSide = value : Changed?.Invoke()
            End Set
        End Property
        Public Property Font As Font
            Get
                Return _font
            End Get
            Set(value As Font)
                _font = value : Changed?.Invoke()
            End Set
        End Property
        Public Property GradientAngle As Integer
            Get
                Return _gradientAngle
            End Get
            Set(value As Integer)
                _gradientAngle = value : Changed?.Invoke()
            End Set
        End Property
        Public Property MarginLeft As Integer
            Get
                Return _marginLeft
            End Get
            Set(value As Integer)
                _marginLeft = value : Changed?.Invoke()
            End Set
        End Property
        Public Property MarginTop As Integer
            Get
                Return _marginTop
            End Get
            Set(value As Integer)
                _marginTop = value : Changed?.Invoke()
            End Set
        End Property

        ''' <summary>Paints background (gradient of BackColor1/BackColor2), border and the text of a panel.</summary>
        Friend Sub Paint(g As Graphics, r As Rectangle, text As String, ctlFont As Font, ctlBack As Color, ctlFore As Color)
            If r.Width <= 0 OrElse r.Height <= 0 Then Return
            Dim c1 As Color = BackColor1.Resolve()
            Dim c2 As Color = BackColor2.Resolve()
            If c1.IsEmpty Then c1 = ctlBack
            If c1.A > 0 Then
                If c2.IsEmpty OrElse c2 = c1 Then
                    Using b As New SolidBrush(c1)
                        g.FillRectangle(b, r)
                    End Using
                Else
                    Using b As New LinearGradientBrush(r, c1, c2, CSng(_gradientAngle))
                        g.FillRectangle(b, r)
                    End Using
                End If
            End If
            If _border <> eBorderType.None Then
                Dim bc As Color = BorderColor.Resolve()
                If bc.IsEmpty Then bc = SystemColors.ControlDark
                Using p As New Pen(bc)
                    If (_borderSide And eBorderSide.Top) <> 0 Then g.DrawLine(p, r.Left, r.Top, r.Right - 1, r.Top)
                    If (_borderSide And eBorderSide.Bottom) <> 0 Then g.DrawLine(p, r.Left, r.Bottom - 1, r.Right - 1, r.Bottom - 1)
                    If (_borderSide And eBorderSide.Left) <> 0 Then g.DrawLine(p, r.Left, r.Top, r.Left, r.Bottom - 1)
                    If (_borderSide And eBorderSide.Right) <> 0 Then g.DrawLine(p, r.Right - 1, r.Top, r.Right - 1, r.Bottom - 1)
                End Using
            End If
            If Not String.IsNullOrEmpty(text) Then
                Dim fc As Color = ForeColor.Resolve()
                If fc.IsEmpty Then fc = ctlFore
                Dim tr As New RectangleF(r.Left + _marginLeft, r.Top + _marginTop, r.Width - _marginLeft, r.Height - _marginTop)
                Using b As New SolidBrush(fc), sf As New StringFormat()
                    sf.Alignment = _alignment
                    sf.LineAlignment = _lineAlignment
                    g.DrawString(text, If(_font, ctlFont), b, tr, sf)
                End Using
            End If
        End Sub
    End Class

    ''' <summary>Shape of a button.</summary>
    Public MustInherit Class ShapeDescriptor
    End Class

    ''' <summary>Rounded rectangle button shape.</summary>
    Public Class RoundRectangleShapeDescriptor
        Inherits ShapeDescriptor
    End Class

    ''' <summary>Holds the application's chosen style and tint.</summary>
    Public Class StyleManager
        Inherits Component

        Public Sub New()
        End Sub

        Public Sub New(container As IContainer)
            Me.New()
            If container IsNot Nothing Then container.Add(Me)
        End Sub

        ''' <summary>
        ''' In this stub, setting the style, tint or metro colours only stores them; the DotNetBar
        ''' StyleManager restyles the application's controls with them.
        ''' </summary>
        Public Property ManagerStyle As eStyle
        Public Property ManagerColorTint As Color = Color.Empty
        Public Property MetroColorParameters As Metro.ColorTables.MetroColorGeneratorParameters
    End Class

End Namespace

Namespace Global.DevComponents.DotNetBar.Metro.ColorTables

    ''' <summary>Canvas and base colour of the metro colour scheme.</summary>
    Public Class MetroColorGeneratorParameters
        Public Sub New(canvasColor As Color, baseColor As Color)
            Me.CanvasColor = canvasColor
            Me.BaseColor = baseColor
        End Sub

        Public ReadOnly Property CanvasColor As Color
        Public ReadOnly Property BaseColor As Color
    End Class

End Namespace

Namespace Global.DevComponents.Editors

    ''' <summary>Settings of an input control's extra button (ButtonCustom, ButtonFreeText).</summary>
    Public Class InputButtonSettings
        Public Property Symbol As String = ""
        Public Property Shortcut As DevComponents.DotNetBar.eShortcut
    End Class

End Namespace

Namespace Global.DevComponents.Editors.DateTimeAdv

    ''' <summary>The code imports this namespace and uses nothing from it; a namespace exists in an assembly only through a public type.</summary>
    Public NotInheritable Class NamespaceMarker
        Private Sub New()
        End Sub
    End Class

End Namespace
