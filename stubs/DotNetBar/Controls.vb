' Stand-in for DevComponents DotNetBar: the controls (ButtonX, LabelX, PanelEx, OfficeForm, ContextMenuBar, ColorPickerButton, Controls.*), built on the matching Windows Forms classes.
Imports System.ComponentModel
Imports System.Drawing.Drawing2D

Namespace Global.DevComponents.DotNetBar

    ''' <summary>A button; with SubItems it drops them down as a menu (on any click when AutoExpandOnClick, else on its arrow).</summary>
    Public Class ButtonX
        Inherits Button

        Private Const ArrowWidth As Integer = 14
        Private _menu As ContextMenuStrip
        Private _original As Image
        Private _fixedSize As Size = Size.Empty
        Private _lastMouse As Point

        Public ReadOnly Property SubItems As New SubItemsCollection(AddressOf Invalidate)
        Public Property AutoExpandOnClick As Boolean
        ''' <summary>
        ''' ColorTable, CustomColorName, Shape and Style are only stored in this stub, so the button
        ''' keeps the plain Windows Forms look, unlike DotNetBar, whose ButtonX paints itself by
        ''' these settings.
        ''' </summary>
        Public Property ColorTable As eButtonColor
        Public Property CustomColorName As String = ""
        Public Property Shape As ShapeDescriptor
        Public Property Style As eDotNetBarStyle
        ''' <summary>
        ''' Symbol, SymbolColor, SymbolSet and SymbolSize are only stored, and no symbol is drawn in
        ''' this stub, unlike DotNetBar, whose ButtonX paints the chosen symbol glyph beside its
        ''' text.
        ''' </summary>
        Public Property Symbol As String = ""
        Public Property SymbolColor As Color = Color.Empty
        Public Property SymbolSet As eSymbolSet
        Public Property SymbolSize As Single

        Public Sub New()
            MyBase.TextImageRelation = TextImageRelation.ImageBeforeText
            MyBase.UseMnemonic = False
        End Sub

        Public Property TextColor As Color
            Get
                Return ForeColor
            End Get
            Set(value As Color)
                ForeColor = value
            End Set
        End Property

        ''' <summary>The caption; the text markup tags &lt;b&gt;, &lt;u&gt; and &lt;font color=...&gt; set bold, underline and colour and are not shown.</summary>
        Public Overrides Property Text As String
            Get
                Return MyBase.Text
            End Get
            Set(value As String)
                ' In this stub, a b, u or six-digit font color tag anywhere in the value formats
                ' the whole caption, and every other tag is simply removed, unlike DotNetBar,
                ' whose text markup formats only the enclosed span and also takes further tags
                ' such as i and br.
                If value IsNot Nothing AndAlso value.Contains("<") AndAlso value.Contains(">") Then
                    Dim st As FontStyle = Font.Style
                    If value.Contains("<b>") Then st = st Or FontStyle.Bold
                    If value.Contains("<u>") Then st = st Or FontStyle.Underline
                    If st <> Font.Style Then Font = New Font(Font, st)
                    Dim m = System.Text.RegularExpressions.Regex.Match(value, "<font\s+color=""?(#[0-9A-Fa-f]{6})""?")
                    If m.Success Then ForeColor = ColorTranslator.FromHtml(m.Groups(1).Value)
                    value = System.Text.RegularExpressions.Regex.Replace(value, "<[^>]+>", "")
                End If
                MyBase.Text = value
            End Set
        End Property

        ''' <summary>The image; drawn at ImageFixedSize when that is set.</summary>
        Public Shadows Property Image As Image
            Get
                Return _original
            End Get
            Set(value As Image)
                _original = value
                ApplyImage()
            End Set
        End Property

        Public Property ImageFixedSize As Size
            Get
                Return _fixedSize
            End Get
            Set(value As Size)
                _fixedSize = value
                ApplyImage()
            End Set
        End Property

        Private Sub ApplyImage()
            If _original Is Nothing Then
                MyBase.Image = Nothing
            ElseIf _fixedSize.Width > 0 AndAlso _fixedSize.Height > 0 Then
                MyBase.Image = New Bitmap(_original, _fixedSize)
            Else
                MyBase.Image = _original
            End If
        End Sub

        Protected Overrides Sub OnMouseDown(mevent As MouseEventArgs)
            _lastMouse = mevent.Location
            MyBase.OnMouseDown(mevent)
        End Sub

        Protected Overrides Sub OnClick(e As EventArgs)
            If SubItems IsNot Nothing AndAlso SubItems.Count > 0 AndAlso (AutoExpandOnClick OrElse _lastMouse.X >= Width - ArrowWidth) Then
                _lastMouse = Point.Empty
                If _menu Is Nothing Then _menu = New ContextMenuStrip()
                ItemMenu.ShowUnder(_menu, SubItems, Me)
                Return
            End If
            _lastMouse = Point.Empty
            MyBase.OnClick(e)
        End Sub

        Protected Overrides Sub OnPaint(pevent As PaintEventArgs)
            MyBase.OnPaint(pevent)
            If SubItems IsNot Nothing AndAlso SubItems.Count > 0 Then
                Dim cx = Width - ArrowWidth \ 2 - 2, cy = Height \ 2
                Using b As New SolidBrush(If(Enabled, ForeColor, SystemColors.GrayText))
                    pevent.Graphics.FillPolygon(b, New Point() {New Point(cx - 4, cy - 2), New Point(cx + 4, cy - 2), New Point(cx, cy + 2)})
                End Using
            End If
        End Sub

        Protected Overrides Sub Dispose(disposing As Boolean)
            If disposing AndAlso _menu IsNot Nothing Then _menu.Dispose()
            MyBase.Dispose(disposing)
        End Sub
    End Class

    ''' <summary>A button that opens a colour dialog; the chosen colour is SelectedColor, drawn in SelectedColorImageRectangle.</summary>
    Public Class ColorPickerButton
        Inherits ButtonX

        Private _selected As Color = Color.Empty

        Public Property SelectedColorImageRectangle As Rectangle = New Rectangle(2, 2, 12, 12)

        Public Property SelectedColor As Color
            Get
                Return _selected
            End Get
            Set(value As Color)
                _selected = value
                Invalidate()
            End Set
        End Property

        ''' <summary>
        ''' A click opens the standard Windows colour dialog in this stub, unlike DotNetBar, whose
        ''' ColorPickerButton drops down its own colour palette popup.
        ''' </summary>
        Protected Overrides Sub OnClick(e As EventArgs)
            Using dlg As New ColorDialog()
                If Not _selected.IsEmpty Then dlg.Color = _selected
                If dlg.ShowDialog(FindForm()) = DialogResult.OK Then SelectedColor = dlg.Color
            End Using
            MyBase.OnClick(e)
        End Sub

        Protected Overrides Sub OnPaint(pevent As PaintEventArgs)
            MyBase.OnPaint(pevent)
            If Not _selected.IsEmpty Then
                Dim r = SelectedColorImageRectangle
                If MyBase.Image IsNot Nothing Then
                    ' The rectangle lies within the image, which the button draws before its text.
                    Dim imgLeft = Math.Max(0, (Width - MyBase.Image.Width - TextRenderer.MeasureText(Text, Font).Width) \ 2)
                    If String.IsNullOrEmpty(Text) Then imgLeft = (Width - MyBase.Image.Width) \ 2
                    r.Offset(imgLeft, (Height - MyBase.Image.Height) \ 2)
                Else
                    r.Offset(4, (Height - r.Height) \ 2 - r.Top)
                End If
                Using b As New SolidBrush(_selected)
                    pevent.Graphics.FillRectangle(b, r)
                End Using
                pevent.Graphics.DrawRectangle(Pens.Gray, r)
            End If
        End Sub
    End Class

    ''' <summary>A label with a background style; TextAlignment sets the horizontal alignment.</summary>
    Public Class LabelX
        Inherits Label

        Private _textAlignment As StringAlignment = StringAlignment.Near

        Public ReadOnly Property BackgroundStyle As New ElementStyle
        ''' <summary>
        ''' Symbol and SymbolSize are only stored and never drawn in this stub, unlike DotNetBar,
        ''' whose LabelX paints the symbol glyph.
        ''' </summary>
        Public Property Symbol As String = ""
        Public Property SymbolSize As Single

        Public Sub New()
            MyBase.TextAlign = ContentAlignment.MiddleLeft
            BackgroundStyle.Changed = AddressOf Invalidate
        End Sub

        Public Property TextAlignment As StringAlignment
            Get
                Return _textAlignment
            End Get
            Set(value As StringAlignment)
                _textAlignment = value
                Select Case value
                    Case StringAlignment.Center : MyBase.TextAlign = ContentAlignment.MiddleCenter
                    Case StringAlignment.Far : MyBase.TextAlign = ContentAlignment.MiddleRight
                    Case Else : MyBase.TextAlign = ContentAlignment.MiddleLeft
                End Select
            End Set
        End Property

        Public Property WordWrap As Boolean

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            If BackgroundStyle IsNot Nothing AndAlso Not BackgroundStyle.BackColor.IsEmpty Then
                Using b As New SolidBrush(BackgroundStyle.BackColor)
                    e.Graphics.FillRectangle(b, ClientRectangle)
                End Using
            End If
            MyBase.OnPaint(e)
            BackgroundStyle?.DrawBorders(e.Graphics, ClientRectangle)
        End Sub
    End Class

    ''' <summary>A panel painted by its Style (gradient, border) that shows its Text.</summary>
    Public Class PanelEx
        Inherits Panel

        Public ReadOnly Property Style As New ItemStyle
        Public Property CanvasColor As Color = SystemColors.Control
        Public Property ColorSchemeStyle As eDotNetBarStyle
        Public Property DisabledBackColor As Color = Color.Empty

        Public Sub New()
            SetStyle(ControlStyles.ResizeRedraw Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.AllPaintingInWmPaint, True)
            Style.Changed = AddressOf Invalidate
        End Sub

        <Browsable(True)>
        Public Overrides Property Text As String
            Get
                Return MyBase.Text
            End Get
            Set(value As String)
                MyBase.Text = value
                Invalidate()
            End Set
        End Property

        Protected Overrides Sub OnPaintBackground(e As PaintEventArgs)
            MyBase.OnPaintBackground(e)
            If Style Is Nothing Then Return
            Dim back = If(Not Enabled AndAlso Not DisabledBackColor.IsEmpty, DisabledBackColor, BackColor)
            Style.Paint(e.Graphics, ClientRectangle, Text, Font, back, ForeColor)
        End Sub
    End Class

    ''' <summary>The page of a TabControl tab.</summary>
    Public Class TabControlPanel
        Inherits PanelEx

        Public Property TabItem As TabItem
    End Class

    ''' <summary>A form of the suite's look.</summary>
    Public Class OfficeForm
        Inherits Form

        Public Property EnableGlass As Boolean = True
    End Class

    ''' <summary>Holds context menu items; hidden while the program runs.</summary>
    Public Class ContextMenuBar
        Inherits Control
        Implements ISupportInitialize

        Public ReadOnly Property Items As New SubItemsCollection(Nothing)
        Public Property AntiAlias As Boolean
        Public Property DockSide As eDockSide
        Public Property IsMaximized As Boolean
        Public Property Stretch As Boolean
        Public Property Style As eDotNetBarStyle

        Public Sub New()
            MyBase.Visible = False
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

End Namespace

Namespace Global.DevComponents.DotNetBar.Controls

    ''' <summary>A check box; with CheckBoxStyle RadioButton it acts as a radio button among its sibling CheckBoxX.</summary>
    Public Class CheckBoxX
        Inherits CheckBox

        Private _cbStyle As eCheckBoxStyle = eCheckBoxStyle.CheckBox

        Public ReadOnly Property BackgroundStyle As New ElementStyle
        Public Property CheckValue As Object
        Public Property Style As eDotNetBarStyle

        Public Property CheckBoxStyle As eCheckBoxStyle
            Get
                Return _cbStyle
            End Get
            Set(value As eCheckBoxStyle)
                _cbStyle = value
                MyBase.AutoCheck = (value <> eCheckBoxStyle.RadioButton)
                Invalidate()
            End Set
        End Property

        Public Property TextColor As Color
            Get
                Return ForeColor
            End Get
            Set(value As Color)
                ForeColor = value
            End Set
        End Property

        Protected Overrides Sub OnClick(e As EventArgs)
            If _cbStyle = eCheckBoxStyle.RadioButton AndAlso Not Checked Then Checked = True
            MyBase.OnClick(e)
        End Sub

        Protected Overrides Sub OnCheckedChanged(e As EventArgs)
            If _cbStyle = eCheckBoxStyle.RadioButton AndAlso Checked AndAlso Parent IsNot Nothing Then
                For Each c As Control In Parent.Controls
                    Dim o = TryCast(c, CheckBoxX)
                    If o IsNot Nothing AndAlso o IsNot Me AndAlso o.CheckBoxStyle = eCheckBoxStyle.RadioButton AndAlso o.Checked Then o.Checked = False
                Next
            End If
            MyBase.OnCheckedChanged(e)
        End Sub

        Protected Overrides Sub OnPaint(pevent As PaintEventArgs)
            MyBase.OnPaint(pevent)
            If _cbStyle = eCheckBoxStyle.RadioButton Then
                ' Draws a round mark over the square one.
                Dim g = pevent.Graphics
                Dim sz = 13
                Dim y = (Height - sz) \ 2
                If CheckAlign = ContentAlignment.TopLeft Then y = 1
                Dim r As New Rectangle(0, y, sz, sz)
                Using b As New SolidBrush(BackColor)
                    g.FillRectangle(b, New Rectangle(0, y - 1, sz + 2, sz + 2))
                End Using
                g.SmoothingMode = SmoothingMode.AntiAlias
                g.FillEllipse(If(Enabled, Brushes.White, SystemBrushes.Control), r)
                g.DrawEllipse(SystemPens.ControlDark, r)
                If Checked Then
                    Dim dot = r
                    dot.Inflate(-4, -4)
                    g.FillEllipse(If(Enabled, Brushes.Black, SystemBrushes.GrayText), dot)
                End If
            End If
        End Sub
    End Class

    ''' <summary>A text box with a border style, a watermark text and a custom button setting.</summary>
    Public Class TextBoxX
        Inherits TextBox

        Private ReadOnly _watermark As New Label()
        Private _watermarkBehavior As eWatermarkBehavior = eWatermarkBehavior.HideOnFocus

        ''' <summary>
        ''' Of Border, only a non-empty BackColor is used in this stub, where it becomes the box's
        ''' background; its border settings draw nothing, unlike DotNetBar, which paints the border
        ''' they describe.
        ''' </summary>
        Public ReadOnly Property Border As New ElementStyle
        ''' <summary>
        ''' ButtonCustom is only stored, and the box never shows a custom button in this stub,
        ''' unlike DotNetBar, whose TextBoxX shows that button when its settings make it visible.
        ''' </summary>
        Public ReadOnly Property ButtonCustom As New DevComponents.Editors.InputButtonSettings
        Public Property PreventEnterBeep As Boolean

        Public Sub New()
            Border.Changed = AddressOf ApplyBorder
            _watermark.AutoSize = False
            _watermark.BackColor = Color.Transparent
            _watermark.ForeColor = SystemColors.GrayText
            _watermark.TextAlign = ContentAlignment.MiddleLeft
            _watermark.Dock = DockStyle.Fill
            _watermark.Visible = False
            AddHandler _watermark.MouseDown, Sub(s, e) Focus()
            Controls.Add(_watermark)
        End Sub

        Private Sub ApplyBorder()
            If Not Border.BackColor.IsEmpty Then BackColor = Border.BackColor
        End Sub

        Public Property WatermarkText As String
            Get
                Return _watermark.Text
            End Get
            Set(value As String)
                _watermark.Text = value
                UpdateWatermark()
            End Set
        End Property

        Public Property WatermarkColor As Color
            Get
                Return _watermark.ForeColor
            End Get
            Set(value As Color)
                _watermark.ForeColor = value
            End Set
        End Property

        Public Property WatermarkBehavior As eWatermarkBehavior
            Get
                Return _watermarkBehavior
            End Get
            Set(value As eWatermarkBehavior)
                _watermarkBehavior = value
                UpdateWatermark()
            End Set
        End Property

        Private Sub UpdateWatermark()
            ' The base constructor calls the overrides before this class's fields exist.
            If _watermark Is Nothing Then Return
            Dim show = Not String.IsNullOrEmpty(_watermark.Text) AndAlso TextLength = 0 AndAlso
                       (_watermarkBehavior = eWatermarkBehavior.HideNonEmpty OrElse Not Focused)
            _watermark.Font = Font
            _watermark.BackColor = BackColor
            _watermark.Visible = show
        End Sub

        Protected Overrides Sub OnTextChanged(e As EventArgs)
            MyBase.OnTextChanged(e)
            UpdateWatermark()
        End Sub

        Protected Overrides Sub OnGotFocus(e As EventArgs)
            MyBase.OnGotFocus(e)
            UpdateWatermark()
        End Sub

        Protected Overrides Sub OnLostFocus(e As EventArgs)
            MyBase.OnLostFocus(e)
            UpdateWatermark()
        End Sub

        Protected Overrides Sub OnBackColorChanged(e As EventArgs)
            MyBase.OnBackColorChanged(e)
            If _watermark IsNot Nothing Then _watermark.BackColor = BackColor
        End Sub

        Protected Overrides Sub OnKeyPress(e As KeyPressEventArgs)
            If PreventEnterBeep AndAlso Not Multiline AndAlso e.KeyChar = ChrW(13) Then e.Handled = True
            MyBase.OnKeyPress(e)
        End Sub
    End Class

    ''' <summary>A combo box that draws its entries itself in the owner-draw modes.</summary>
    Public Class ComboBoxEx
        Inherits ComboBox

        Public Property Style As eDotNetBarStyle

        Protected Overrides Sub OnDrawItem(e As DrawItemEventArgs)
            e.DrawBackground()
            If e.Index >= 0 AndAlso e.Index < Items.Count Then
                Dim fore = If((e.State And DrawItemState.Selected) <> 0, SystemColors.HighlightText, ForeColor)
                TextRenderer.DrawText(e.Graphics, GetItemText(Items(e.Index)), Font, e.Bounds, fore,
                                      TextFormatFlags.Left Or TextFormatFlags.VerticalCenter Or TextFormatFlags.NoPrefix)
            End If
            e.DrawFocusRectangle()
            MyBase.OnDrawItem(e)
        End Sub
    End Class

    ''' <summary>A rich text box with a background style.</summary>
    Public Class RichTextBoxEx
        Inherits RichTextBox

        Public ReadOnly Property BackgroundStyle As New ElementStyle
    End Class

    ''' <summary>A line in ForeColor across the middle of the control (horizontal when wider than tall).</summary>
    Public Class Line
        Inherits Control

        Public Sub New()
            SetStyle(ControlStyles.ResizeRedraw Or ControlStyles.SupportsTransparentBackColor, True)
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            Using p As New Pen(ForeColor)
                If Width >= Height Then
                    e.Graphics.DrawLine(p, 0, Height \ 2, Width, Height \ 2)
                Else
                    e.Graphics.DrawLine(p, Width \ 2, 0, Width \ 2, Height)
                End If
            End Using
        End Sub
    End Class

    ''' <summary>A progress bar drawn with ChunkColor..ChunkColor2 (Marquee: a running block) and its Text.</summary>
    Public Class ProgressBarX
        Inherits Control

        Private _value As Integer
        Private _minimum As Integer
        Private _maximum As Integer = 100
        Private _type As eProgressItemType = eProgressItemType.Standard
        Private _marqueePos As Integer
        Private WithEvents _timer As New Timer With {.Interval = 50}

        Public ReadOnly Property BackgroundStyle As New ElementStyle
        Public Property ChunkColor As Color = Color.FromArgb(0, 150, 0)
        Public Property ChunkColor2 As Color = Color.Empty
        Public Property Style As eDotNetBarStyle
        Public Property TextVisible As Boolean

        Public Sub New()
            SetStyle(ControlStyles.ResizeRedraw Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.UserPaint, True)
            BackColor = SystemColors.Control
        End Sub

        Public Property Value As Integer
            Get
                Return _value
            End Get
            Set(v As Integer)
                _value = Math.Max(_minimum, Math.Min(_maximum, v))
                Invalidate()
            End Set
        End Property

        Public Property Minimum As Integer
            Get
                Return _minimum
            End Get
            Set(v As Integer)
                _minimum = v
                If _value < v Then _value = v
                Invalidate()
            End Set
        End Property

        Public Property Maximum As Integer
            Get
                Return _maximum
            End Get
            Set(v As Integer)
                _maximum = v
                If _value > v Then _value = v
                Invalidate()
            End Set
        End Property

        Public Property ProgressType As eProgressItemType
            Get
                Return _type
            End Get
            Set(v As eProgressItemType)
                _type = v
                UpdateTimer()
                Invalidate()
            End Set
        End Property

        Private Sub UpdateTimer()
            If _timer Is Nothing Then Return
            _timer.Enabled = (_type = eProgressItemType.Marquee AndAlso Visible AndAlso IsHandleCreated)
        End Sub

        Protected Overrides Sub OnVisibleChanged(e As EventArgs)
            MyBase.OnVisibleChanged(e)
            UpdateTimer()
        End Sub

        Protected Overrides Sub OnHandleCreated(e As EventArgs)
            MyBase.OnHandleCreated(e)
            UpdateTimer()
        End Sub

        Protected Overrides Sub OnTextChanged(e As EventArgs)
            MyBase.OnTextChanged(e)
            Invalidate()
        End Sub

        Private Sub _timer_Tick(sender As Object, e As EventArgs) Handles _timer.Tick
            _marqueePos = (_marqueePos + 8) Mod Math.Max(1, Width + Width \ 4)
            Invalidate()
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            Dim g = e.Graphics
            Dim r = ClientRectangle
            g.Clear(BackColor)
            Dim inner = r
            inner.Inflate(-1, -1)
            Dim chunk As Rectangle
            If _type = eProgressItemType.Marquee Then
                Dim w = Math.Max(1, r.Width \ 4)
                chunk = New Rectangle(inner.Left + _marqueePos - w, inner.Top, w, inner.Height)
                chunk.Intersect(inner)
            Else
                Dim span = Math.Max(1, _maximum - _minimum)
                chunk = New Rectangle(inner.Left, inner.Top, CInt(inner.Width * (_value - _minimum) / span), inner.Height)
            End If
            If chunk.Width > 0 AndAlso chunk.Height > 0 Then
                Dim c2 = If(ChunkColor2.IsEmpty, ChunkColor, ChunkColor2)
                Using b As New LinearGradientBrush(New Rectangle(chunk.X, chunk.Y, chunk.Width, chunk.Height + 1), c2, ChunkColor, 90.0F)
                    g.FillRectangle(b, chunk)
                End Using
            End If
            g.DrawRectangle(SystemPens.ControlDark, New Rectangle(0, 0, r.Width - 1, r.Height - 1))
            If TextVisible AndAlso Not String.IsNullOrEmpty(Text) Then
                TextRenderer.DrawText(g, Text, Font, r, ForeColor, TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter Or TextFormatFlags.NoPrefix)
            End If
        End Sub

        Protected Overrides Sub Dispose(disposing As Boolean)
            If disposing AndAlso _timer IsNot Nothing Then _timer.Dispose()
            MyBase.Dispose(disposing)
        End Sub
    End Class

End Namespace

Namespace Global.DevComponents.Editors

    ''' <summary>An integer input box with up/down buttons.</summary>
    Public Class IntegerInput
        Inherits NumericUpDown

        Public ReadOnly Property BackgroundStyle As New DevComponents.DotNetBar.ElementStyle
        Public ReadOnly Property ButtonFreeText As New InputButtonSettings
        ''' <summary>
        ''' AllowEmptyState and ShowUpDown are only stored in this stub, so Value always holds a
        ''' number and the up/down buttons always show, unlike DotNetBar, whose IntegerInput can be
        ''' left empty and hides the buttons when ShowUpDown is False.
        ''' </summary>
        Public Property AllowEmptyState As Boolean = True
        Public Property ShowUpDown As Boolean = True

        Public Sub New()
            Minimum = Integer.MinValue
            Maximum = Integer.MaxValue
        End Sub

        Public Property MinValue As Integer
            Get
                Return CInt(Minimum)
            End Get
            Set(v As Integer)
                Minimum = v
            End Set
        End Property

        Public Property MaxValue As Integer
            Get
                Return CInt(Maximum)
            End Get
            Set(v As Integer)
                Maximum = v
            End Set
        End Property

        Public Shadows Property Value As Integer
            Get
                Return CInt(MyBase.Value)
            End Get
            Set(v As Integer)
                MyBase.Value = Math.Max(Minimum, Math.Min(Maximum, CDec(v)))
            End Set
        End Property
    End Class

    ''' <summary>A decimal number input box with up/down buttons.</summary>
    Public Class DoubleInput
        Inherits NumericUpDown

        ''' <summary>
        ''' MinValue and MaxValue are cut to plus or minus 999999999, and two decimal places are
        ''' shown in this stub, unlike DotNetBar, whose DoubleInput takes any Double as its limits.
        ''' </summary>
        Private Const Limit As Decimal = 999999999D

        Public ReadOnly Property BackgroundStyle As New DevComponents.DotNetBar.ElementStyle
        Public ReadOnly Property ButtonFreeText As New InputButtonSettings
        ''' <summary>
        ''' ShowUpDown is only stored, so the up/down buttons always show in this stub, unlike
        ''' DotNetBar, whose DoubleInput hides them when it is False.
        ''' </summary>
        Public Property ShowUpDown As Boolean = True

        Public Sub New()
            DecimalPlaces = 2
            Minimum = -Limit
            Maximum = Limit
        End Sub

        Public Property MinValue As Double
            Get
                Return CDbl(Minimum)
            End Get
            Set(v As Double)
                Minimum = CDec(Math.Max(-Limit, v))
            End Set
        End Property

        Public Property MaxValue As Double
            Get
                Return CDbl(Maximum)
            End Get
            Set(v As Double)
                Maximum = CDec(Math.Min(Limit, v))
            End Set
        End Property

        Public Shadows Property Increment As Double
            Get
                Return CDbl(MyBase.Increment)
            End Get
            Set(v As Double)
                MyBase.Increment = CDec(v)
            End Set
        End Property

        Public Shadows Property Value As Double
            Get
                Return CDbl(MyBase.Value)
            End Get
            Set(v As Double)
                MyBase.Value = Math.Max(Minimum, Math.Min(Maximum, CDec(v)))
            End Set
        End Property
    End Class

End Namespace
