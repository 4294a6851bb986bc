' Stand-in for FarPoint Spread: cell styles (default and named styles) and the cell types that edit and draw cells.
Imports FarPoint.Win.Spread.CellType

Namespace Global.FarPoint.Win.Spread

    ''' <summary>
    ''' A set of cell appearance settings. A setting left unset falls through to the next style:
    ''' cell, row, column, the column's named style, the sheet's named style, the sheet's default style.
    ''' </summary>
    Public Class StyleInfo
        Friend HAlign As CellHorizontalAlignment?
        Friend VAlign As CellVerticalAlignment?
        Friend LockedValue As Boolean?
        Private _cellType As BaseCellType

        Public Property BackColor As Color
        Public Property ForeColor As Color
        Public Property Font As Font
        Public Property NoteIndicatorColor As Color
        Public Property VisualStyles As FarPoint.Win.VisualStyles
        ''' <summary>Name of the style this one inherits from (a named style of the spread or a built-in name).</summary>
        Public Property Parent As String

        Public Property HorizontalAlignment As CellHorizontalAlignment
            Get
                Return If(HAlign, CellHorizontalAlignment.General)
            End Get
            Set(value As CellHorizontalAlignment)
                HAlign = value
            End Set
        End Property

        Public Property VerticalAlignment As CellVerticalAlignment
            Get
                Return If(VAlign, CellVerticalAlignment.General)
            End Get
            Set(value As CellVerticalAlignment)
                VAlign = value
            End Set
        End Property

        Public Property Locked As Boolean
            Get
                Return If(LockedValue, False)
            End Get
            Set(value As Boolean)
                LockedValue = value
            End Set
        End Property

        Public Property CellType As BaseCellType
            Get
                Return _cellType
            End Get
            Set(value As BaseCellType)
                _cellType = value
            End Set
        End Property

        ''' <summary>The object that draws the cells of this style; a cell type draws its own cells.</summary>
        Public Property Renderer As BaseCellType
            Get
                Return _cellType
            End Get
            Set(value As BaseCellType)
                If value IsNot Nothing Then _cellType = value
            End Set
        End Property

        Friend Sub Clear()
            HAlign = Nothing : VAlign = Nothing : LockedValue = Nothing : _cellType = Nothing
            BackColor = Color.Empty : ForeColor = Color.Empty : Font = Nothing : Parent = Nothing
        End Sub
    End Class

    ''' <summary>A style with a name, kept in FpSpread.NamedStyles and referred to by StyleName / DefaultStyleName.</summary>
    Public Class NamedStyle
        Inherits StyleInfo

        Friend ReadOnly Name As String

        Public Sub New(name As String)
            Me.Name = name
        End Sub

        Public Sub New(name As String, parent As String)
            Me.Name = name
            Me.Parent = parent
        End Sub
    End Class

    Public Class NamedStyleCollection
        Friend ReadOnly Items As New Dictionary(Of String, NamedStyle)(StringComparer.OrdinalIgnoreCase)

        Public Sub AddRange(styles As NamedStyle())
            For Each s In styles
                If s IsNot Nothing Then Items(s.Name) = s
            Next
        End Sub

        Friend Function Find(name As String) As NamedStyle
            Dim s As NamedStyle = Nothing
            If name IsNot Nothing Then Items.TryGetValue(name, s)
            Return s
        End Function
    End Class

End Namespace

Namespace Global.FarPoint.Win.Spread.CellType

    ''' <summary>
    ''' Base of the cell types. A cell type says how a cell is edited and also draws the cell (it serves
    ''' as the style's renderer).
    ''' </summary>
    Public MustInherit Class BaseCellType

        ''' <summary>Whether the user may edit a cell of this type.</summary>
        Friend Overridable ReadOnly Property CanEdit As Boolean
            Get
                Return True
            End Get
        End Property

        Friend Overridable ReadOnly Property WrapText As Boolean
            Get
                Return False
            End Get
        End Property

        Friend Overridable ReadOnly Property KeepLineBreaks As Boolean
            Get
                Return False
            End Get
        End Property

        ''' <summary>Draws a cell's value inside its rectangle.</summary>
        Friend Overridable Sub Paint(g As Graphics, r As Rectangle, value As Object, text As String, font As Font,
                                     fore As Color, h As CellHorizontalAlignment, v As CellVerticalAlignment)
            If TypeOf value Is Image Then
                DrawImage(g, r, DirectCast(value, Image), h, v, False)
            Else
                DrawText(g, r, value, text, font, fore, h, v, WrapText, KeepLineBreaks)
            End If
        End Sub

        Friend Shared Sub DrawText(g As Graphics, r As Rectangle, value As Object, text As String, font As Font,
                                   fore As Color, h As CellHorizontalAlignment, v As CellVerticalAlignment,
                                   wrap As Boolean, keepBreaks As Boolean)
            If String.IsNullOrEmpty(text) Then Return
            If Not keepBreaks Then text = text.Replace(vbCrLf, " ").Replace(vbLf, " ").Replace(vbCr, " ")
            Using sf As New StringFormat()
                Select Case h
                    Case CellHorizontalAlignment.Left : sf.Alignment = StringAlignment.Near
                    Case CellHorizontalAlignment.Center : sf.Alignment = StringAlignment.Center
                    Case CellHorizontalAlignment.Right : sf.Alignment = StringAlignment.Far
                    Case Else
                        ' General: numbers to the right, text to the left.
                        sf.Alignment = If(IsNumberValue(value), StringAlignment.Far, StringAlignment.Near)
                End Select
                Select Case v
                    Case CellVerticalAlignment.Top : sf.LineAlignment = StringAlignment.Near
                    Case CellVerticalAlignment.Bottom : sf.LineAlignment = StringAlignment.Far
                    Case Else : sf.LineAlignment = StringAlignment.Center
                End Select
                If Not wrap Then sf.FormatFlags = StringFormatFlags.NoWrap
                sf.Trimming = StringTrimming.None
                Dim tr As New RectangleF(r.X + 2, r.Y + 1, Math.Max(0, r.Width - 4), Math.Max(0, r.Height - 2))
                Using b As New SolidBrush(fore)
                    g.DrawString(text, font, b, tr, sf)
                End Using
            End Using
        End Sub

        Friend Shared Sub DrawImage(g As Graphics, r As Rectangle, img As Image, h As CellHorizontalAlignment,
                                    v As CellVerticalAlignment, tile As Boolean)
            If tile Then
                Using tb As New TextureBrush(img)
                    tb.TranslateTransform(r.X, r.Y)
                    g.FillRectangle(tb, r)
                End Using
                Return
            End If
            ' Scaled down to fit when larger than the cell, kept in proportion.
            Dim w As Single = img.Width, hh As Single = img.Height
            Dim scale As Single = Math.Min(1.0F, Math.Min(r.Width / Math.Max(1.0F, w), r.Height / Math.Max(1.0F, hh)))
            w *= scale : hh *= scale
            Dim x As Single = r.X, y As Single = r.Y
            Select Case h
                Case CellHorizontalAlignment.Right : x = r.Right - w
                Case CellHorizontalAlignment.Left, CellHorizontalAlignment.General : x = r.X
                Case Else : x = r.X + (r.Width - w) / 2
            End Select
            Select Case v
                Case CellVerticalAlignment.Top : y = r.Y
                Case CellVerticalAlignment.Bottom : y = r.Bottom - hh
                Case Else : y = r.Y + (r.Height - hh) / 2
            End Select
            g.DrawImage(img, x, y, w, hh)
        End Sub

        Friend Shared Function IsNumberValue(value As Object) As Boolean
            If value Is Nothing OrElse TypeOf value Is String OrElse TypeOf value Is Boolean Then Return False
            Return TypeOf value Is IConvertible AndAlso Type.GetTypeCode(value.GetType()) >= TypeCode.SByte AndAlso
                   Type.GetTypeCode(value.GetType()) <= TypeCode.Decimal
        End Function
    End Class

    ''' <summary>A text cell: typed text, optionally several lines and wrapped, or shown only (Static).</summary>
    Public Class TextCellType
        Inherits BaseCellType

        Public Property MaxLength As Integer = 255
        Public Property Multiline As Boolean
        Public Property WordWrap As Boolean
        ''' <summary>True: the text is shown and cannot be edited.</summary>
        Public Property [Static] As Boolean

        Friend Overrides ReadOnly Property CanEdit As Boolean
            Get
                Return Not [Static]
            End Get
        End Property

        Friend Overrides ReadOnly Property WrapText As Boolean
            Get
                Return WordWrap
            End Get
        End Property

        Friend Overrides ReadOnly Property KeepLineBreaks As Boolean
            Get
                Return Multiline OrElse WordWrap
            End Get
        End Property
    End Class

    ''' <summary>A picture cell: the cell's value is an Image.</summary>
    Public Class ImageCellType
        Inherits BaseCellType

        Public Property Style As FarPoint.Win.RenderStyle
        ''' <summary>Colour drawn transparent (Color.Empty: none).</summary>
        Public Property TransparencyColor As Color
        Public Property TransparencyTolerance As Integer

        Friend Overrides ReadOnly Property CanEdit As Boolean
            Get
                Return False
            End Get
        End Property

        Friend Overrides Sub Paint(g As Graphics, r As Rectangle, value As Object, text As String, font As Font,
                                   fore As Color, h As CellHorizontalAlignment, v As CellVerticalAlignment)
            Dim img = TryCast(value, Image)
            If img Is Nothing Then Return
            If TransparencyColor.IsEmpty Then
                DrawImage(g, r, img, h, v, Style = FarPoint.Win.RenderStyle.Tile)
            Else
                Using bmp As New Bitmap(img)
                    bmp.MakeTransparent(TransparencyColor)
                    DrawImage(g, r, bmp, h, v, Style = FarPoint.Win.RenderStyle.Tile)
                End Using
            End If
        End Sub
    End Class

    ''' <summary>A drop-down cell: the user picks one of Items.</summary>
    Public Class ComboBoxCellType
        Inherits BaseCellType

        Public Property Items As String()

        Friend Overrides Sub Paint(g As Graphics, r As Rectangle, value As Object, text As String, font As Font,
                                   fore As Color, h As CellHorizontalAlignment, v As CellVerticalAlignment)
            Dim arrowW As Integer = Math.Min(14, r.Width \ 3)
            DrawText(g, New Rectangle(r.X, r.Y, r.Width - arrowW, r.Height), value, text, font, fore, h, v, False, False)
            ' The drop-down arrow.
            Dim cx As Integer = r.Right - arrowW \ 2 - 1, cy As Integer = r.Y + r.Height \ 2
            g.FillPolygon(Brushes.DimGray, New Point() {New Point(cx - 3, cy - 1), New Point(cx + 4, cy - 1), New Point(cx, cy + 3)})
        End Sub
    End Class

    ''' <summary>A list cell: shows its text and has no editor of its own.</summary>
    Public Class ListBoxCellType
        Inherits BaseCellType

        Friend Overrides ReadOnly Property CanEdit As Boolean
            Get
                Return False
            End Get
        End Property
    End Class

End Namespace
