' Stand-in for FarPoint Spread: the FpSpread grid control (drawing, mouse and keyboard, cell editing, printing to a text file).
Imports System.ComponentModel
Imports System.IO
Imports System.Text
Imports FarPoint.Win.Spread.CellType

Namespace Global.FarPoint.Win.Spread

    ''' <summary>Data of CellClick and CellDoubleClick.</summary>
    Public Class CellClickEventArgs
        Inherits EventArgs

        Friend Sub New(row As Integer, column As Integer, button As MouseButtons, rowHeader As Boolean, columnHeader As Boolean)
            Me.Row = row
            Me.Column = column
            Me.Button = button
            Me.RowHeader = rowHeader
            Me.ColumnHeader = columnHeader
        End Sub

        ''' <summary>Row of the cell (-1 on the column header).</summary>
        Public ReadOnly Property Row As Integer
        ''' <summary>Column of the cell (-1 on the row header).</summary>
        Public ReadOnly Property Column As Integer
        Public ReadOnly Property Button As MouseButtons
        Public ReadOnly Property RowHeader As Boolean
        Public ReadOnly Property ColumnHeader As Boolean
    End Class

    ''' <summary>Data of DialogKey: a navigation key (arrows, Enter, Tab...) pressed in the spread.</summary>
    Public Class DialogKeyEventArgs
        Inherits EventArgs

        Private ReadOnly _keyData As Keys

        Friend Sub New(keyData As Keys)
            _keyData = keyData
        End Sub

        Public ReadOnly Property KeyCode As Keys
            Get
                Return _keyData And Keys.KeyCode
            End Get
        End Property

        Public ReadOnly Property Alt As Boolean
            Get
                Return (_keyData And Keys.Alt) = Keys.Alt
            End Get
        End Property
    End Class

    ''' <summary>A grid control showing its active sheet: headers, cells, spans, scroll bars, editing.</summary>
    Public Class FpSpread
        Inherits Control
        Implements ISupportInitialize

        Public Event CellClick As EventHandler(Of CellClickEventArgs)
        Public Event CellDoubleClick As EventHandler(Of CellClickEventArgs)
        Public Event DialogKey As EventHandler(Of DialogKeyEventArgs)

        Private Shared ReadOnly PlainText As New TextCellType()
        Private Shared _printNumber As Integer

        Private ReadOnly _sheets As SheetViewCollection
        Private ReadOnly _namedStyles As New NamedStyleCollection()
        Private ReadOnly _vbar As New VScrollBar()
        Private ReadOnly _hbar As New HScrollBar()
        Private ReadOnly _vScroll As SpreadScrollBar
        Private ReadOnly _hScroll As SpreadScrollBar
        Private ReadOnly _inputMaps As New Dictionary(Of Integer, InputMap)
        Private _borderStyle As BorderStyle = BorderStyle.FixedSingle
        Private _topRow, _leftCol As Integer
        Private _initCount As Integer
        Private _syncingBars As Boolean

        Private _editor As Control
        Private _editRow, _editCol As Integer
        Private _ending As Boolean

        Private _downHit As HitInfo
        Private _resizeCol As Integer = -1
        Private _resizeStartX As Integer
        Private _resizeStartW As Single
        Private _restCursor As Cursor

        Public Sub New()
            SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.UserPaint Or ControlStyles.OptimizedDoubleBuffer Or
                     ControlStyles.ResizeRedraw Or ControlStyles.Selectable, True)
            TabStop = True
            BackColor = Color.White
            _sheets = New SheetViewCollection(Me)
            _vScroll = New SpreadScrollBar(_vbar)
            _hScroll = New SpreadScrollBar(_hbar)
            _vbar.Visible = False : _hbar.Visible = False
            _vbar.TabStop = False : _hbar.TabStop = False
            AddHandler _vbar.ValueChanged, Sub() If Not _syncingBars Then _topRow = _vbar.Value : Invalidate()
            AddHandler _hbar.ValueChanged, Sub() If Not _syncingBars Then _leftCol = _hbar.Value : Invalidate()
            Controls.Add(_vbar)
            Controls.Add(_hbar)
        End Sub

#Region "ISupportInitialize"
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
            _initCount += 1
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            If _initCount > 0 Then _initCount -= 1
            If _initCount = 0 Then SheetChanged(Nothing, True)
        End Sub
#End Region

#Region "Properties"
        Public ReadOnly Property Sheets As SheetViewCollection
            Get
                Return _sheets
            End Get
        End Property

        ''' <summary>The sheet shown (the first one).</summary>
        Public ReadOnly Property ActiveSheet As SheetView
            Get
                ' This stub always shows the first sheet. In Spread, ActiveSheetIndex chooses
                ' which sheet is active.
                Return If(_sheets.Items.Count = 0, Nothing, _sheets.Items(0))
            End Get
        End Property

        Public ReadOnly Property NamedStyles As NamedStyleCollection
            Get
                Return _namedStyles
            End Get
        End Property

        Public ReadOnly Property HorizontalScrollBar As SpreadScrollBar
            Get
                Return _hScroll
            End Get
        End Property

        Public ReadOnly Property VerticalScrollBar As SpreadScrollBar
            Get
                Return _vScroll
            End Get
        End Property

        Public Property BorderStyle As BorderStyle
            Get
                Return _borderStyle
            End Get
            Set(value As BorderStyle)
                _borderStyle = value
                SheetChanged(Nothing, True)
            End Set
        End Property

        Private _hPolicy As ScrollBarPolicy
        Public Property HorizontalScrollBarPolicy As ScrollBarPolicy
            Get
                Return _hPolicy
            End Get
            Set(value As ScrollBarPolicy)
                _hPolicy = value
                SheetChanged(Nothing, True)
            End Set
        End Property

        Private _vPolicy As ScrollBarPolicy
        Public Property VerticalScrollBarPolicy As ScrollBarPolicy
            Get
                Return _vPolicy
            End Get
            Set(value As ScrollBarPolicy)
                _vPolicy = value
                SheetChanged(Nothing, True)
            End Set
        End Property

        Public Property Skin As DefaultSpreadSkins
        Public Property ButtonDrawMode As ButtonDrawModes
        ''' <summary>True: editing a cell started with the mouse or F2 replaces (selects) its whole text.</summary>
        Public Property EditModeReplace As Boolean
        Public Property FocusRenderer As FlatFocusIndicatorRenderer
        Public Property RetainSelectionBlock As Boolean = True
        Public Property ScrollBarShowMax As Boolean = True
        ''' <summary>
        ''' This stub draws no sheet tab strip, so TabStripRatio has no effect here. In Spread, it
        ''' splits the bottom width between the sheet tabs and the horizontal scroll bar.
        ''' </summary>
        Public Property TabStripRatio As Double = 0.5
        Public Property TextTipAppearance As TipAppearance

        ''' <summary>Installs the keys of an input map for a focus mode and an operation mode.</summary>
        Public Sub SetInputMap(mode As InputMapMode, operationMode As OperationMode, map As InputMap)
            _inputMaps(CInt(mode) * 16 + CInt(operationMode)) = map
        End Sub
#End Region

#Region "Layout"
        Private Class LayoutInfo
            Public Sheet As SheetView
            Public Area As Rectangle          ' inside the border, without the scroll bars
            Public Data As Rectangle          ' the cells' part
            Public RowHeaderW, HeaderH As Integer
            Public ColX(), RowY() As Integer  ' start of each column/row from column/row 0 (hidden ones are 0 wide)
            Public OffX, OffY As Integer

            Public Function CellRect(r As Integer, c As Integer, rows As Integer, cols As Integer) As Rectangle
                Dim r2 = Math.Min(r + rows, RowY.Length - 1), c2 = Math.Min(c + cols, ColX.Length - 1)
                Return New Rectangle(Data.X + ColX(c) - OffX, Data.Y + RowY(r) - OffY, ColX(c2) - ColX(c), RowY(r2) - RowY(r))
            End Function
        End Class

        Private Function GetLayout() As LayoutInfo
            Dim sh = ActiveSheet
            If sh Is Nothing Then Return Nothing
            Dim L As New LayoutInfo With {.Sheet = sh}
            Dim b = If(_borderStyle = BorderStyle.None, 0, 1)
            Dim w = ClientSize.Width - 2 * b - If(_vbar.Visible, _vbar.Width, 0)
            Dim h = ClientSize.Height - 2 * b - If(_hbar.Visible, _hbar.Height, 0)
            L.Area = New Rectangle(b, b, Math.Max(0, w), Math.Max(0, h))
            L.RowHeaderW = sh.RowHeaderWidth()
            L.HeaderH = sh.ColumnHeaderHeight()
            L.Data = New Rectangle(L.Area.X + L.RowHeaderW, L.Area.Y + L.HeaderH,
                                   Math.Max(0, L.Area.Width - L.RowHeaderW), Math.Max(0, L.Area.Height - L.HeaderH))
            ReDim L.ColX(sh.ColumnCount)
            For c = 0 To sh.ColumnCount - 1
                L.ColX(c + 1) = L.ColX(c) + If(sh.IsColumnVisible(c), CInt(sh.ColumnWidth(c)), 0)
            Next
            ReDim L.RowY(sh.RowCount)
            For r = 0 To sh.RowCount - 1
                L.RowY(r + 1) = L.RowY(r) + CInt(sh.RowHeight(r))
            Next
            _topRow = Math.Max(0, Math.Min(_topRow, Math.Max(0, sh.RowCount - 1)))
            _leftCol = Math.Max(0, Math.Min(_leftCol, Math.Max(0, sh.ColumnCount - 1)))
            L.OffX = L.ColX(_leftCol)
            L.OffY = L.RowY(_topRow)
            Return L
        End Function

        ''' <summary>Called by a sheet (or the spread itself) after a change: lay out the bars and draw again.</summary>
        Friend Sub SheetChanged(sheet As SheetView, layout As Boolean)
            If _initCount > 0 Then Return
            If sheet IsNot Nothing AndAlso sheet IsNot ActiveSheet Then Return
            If layout Then UpdateScrollBars()
            Invalidate()
        End Sub

        Private Sub UpdateScrollBars()
            Dim sh = ActiveSheet
            If sh Is Nothing Then Return
            _syncingBars = True
            Try
                For pass = 1 To 2
                    Dim L = GetLayout()
                    Dim needV = L.RowY(sh.RowCount) > L.Data.Height
                    Dim needH = L.ColX(sh.ColumnCount) > L.Data.Width
                    Dim showV = _vPolicy = ScrollBarPolicy.Always OrElse (_vPolicy = ScrollBarPolicy.AsNeeded AndAlso needV)
                    Dim showH = _hPolicy = ScrollBarPolicy.Always OrElse (_hPolicy = ScrollBarPolicy.AsNeeded AndAlso needH)
                    _vbar.Visible = showV
                    _hbar.Visible = showH
                Next
                Dim b = If(_borderStyle = BorderStyle.None, 0, 1)
                Dim Lf = GetLayout()
                _vbar.SetBounds(ClientSize.Width - b - _vbar.Width, b, _vbar.Width, Math.Max(0, ClientSize.Height - 2 * b - If(_hbar.Visible, _hbar.Height, 0)))
                _hbar.SetBounds(b, ClientSize.Height - b - _hbar.Height, Math.Max(0, ClientSize.Width - 2 * b - If(_vbar.Visible, _vbar.Width, 0)), _hbar.Height)
                _vbar.Minimum = 0
                _vbar.Maximum = Math.Max(0, sh.RowCount - 1)
                _vbar.LargeChange = Math.Max(1, FitCount(Lf.RowY, sh.RowCount, Lf.Data.Height))
                _vbar.Value = Math.Max(0, Math.Min(_topRow, Math.Max(0, _vbar.Maximum - _vbar.LargeChange + 1)))
                _hbar.Minimum = 0
                _hbar.Maximum = Math.Max(0, sh.ColumnCount - 1)
                _hbar.LargeChange = Math.Max(1, FitCount(Lf.ColX, sh.ColumnCount, Lf.Data.Width))
                _hbar.Value = Math.Max(0, Math.Min(_leftCol, Math.Max(0, _hbar.Maximum - _hbar.LargeChange + 1)))
                If Not _vbar.Visible Then _topRow = 0
                If Not _hbar.Visible Then _leftCol = 0
            Finally
                _syncingBars = False
            End Try
        End Sub

        ''' <summary>How many rows (columns) from the end fit in the given size.</summary>
        Private Shared Function FitCount(pos As Integer(), count As Integer, size As Integer) As Integer
            Dim n = 0
            For i = count - 1 To 0 Step -1
                If pos(count) - pos(i) > size Then Exit For
                n += 1
            Next
            Return n
        End Function

        Protected Overrides Sub OnSizeChanged(e As EventArgs)
            MyBase.OnSizeChanged(e)
            If _initCount = 0 Then UpdateScrollBars()
        End Sub

        ''' <summary>Scrolls so that a cell is in view.</summary>
        Friend Sub ScrollIntoView(sheet As SheetView, row As Integer, column As Integer)
            If sheet IsNot ActiveSheet OrElse _initCount > 0 Then Return
            Dim L = GetLayout()
            If L Is Nothing Then Return
            If row >= 0 AndAlso row < sheet.RowCount Then
                If row < _topRow Then
                    _topRow = row
                Else
                    While _topRow < row AndAlso L.RowY(row + 1) - L.RowY(_topRow) > L.Data.Height
                        _topRow += 1
                    End While
                End If
            End If
            If column >= 0 AndAlso column < sheet.ColumnCount Then
                If column < _leftCol Then
                    _leftCol = column
                Else
                    While _leftCol < column AndAlso L.ColX(column + 1) - L.ColX(_leftCol) > L.Data.Width
                        _leftCol += 1
                    End While
                End If
            End If
            UpdateScrollBars()
            Invalidate()
        End Sub
#End Region

#Region "Drawing"
        Private Function GridColor(sh As SheetView) As Color
            If Skin IsNot Nothing Then Return Skin.GridColor
            If sh.ActiveSkin IsNot Nothing Then Return sh.ActiveSkin.GridColor
            Return Color.FromArgb(208, 215, 229)
        End Function

        Private Function HeaderBack(sh As SheetView, st As StyleInfo) As Color
            If Not st.BackColor.IsEmpty Then Return st.BackColor
            If Skin IsNot Nothing Then Return Skin.HeaderBackColor
            If sh.ActiveSkin IsNot Nothing Then Return sh.ActiveSkin.HeaderBackColor
            Return Color.FromArgb(240, 240, 240)
        End Function

        Private Function IsRowSelection(sh As SheetView) As Boolean
            Return sh.SelectionUnit = FarPoint.Win.Spread.Model.SelectionUnit.Row OrElse
                   sh.OperationMode = OperationMode.RowMode OrElse sh.OperationMode = OperationMode.SingleSelect OrElse
                   sh.OperationMode = OperationMode.MultiSelect OrElse sh.OperationMode = OperationMode.ExtendedSelect
        End Function

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            Dim g = e.Graphics
            Dim L = GetLayout()
            If L Is Nothing Then
                g.Clear(BackColor)
                Return
            End If
            Dim sh = L.Sheet
            g.Clear(If(sh.GrayAreaBackColor.IsEmpty, Color.FromArgb(246, 246, 246), sh.GrayAreaBackColor))
            Dim gridPen As New Pen(GridColor(sh))
            Dim headerPen As New Pen(Color.FromArgb(171, 171, 171))
            Dim drawV = sh.VerticalGridLine Is Nothing OrElse sh.VerticalGridLine.LineType <> GridLineType.None
            Dim drawH = sh.HorizontalGridLine Is Nothing OrElse sh.HorizontalGridLine.LineType <> GridLineType.None
            Dim rowSel = IsRowSelection(sh)
            Dim selBack = If(sh.SelectionBackColor.IsEmpty, Color.FromArgb(204, 224, 255), sh.SelectionBackColor)

            ' Cells (a span is drawn once, at its first cell in view).
            Dim state = g.Save()
            g.SetClip(L.Data)
            Dim drawn As New HashSet(Of SpanInfo)
            Dim r = _topRow
            While r < sh.RowCount AndAlso L.Data.Y + L.RowY(r) - L.OffY < L.Data.Bottom
                If L.RowY(r + 1) > L.RowY(r) Then
                    Dim c = _leftCol
                    While c < sh.ColumnCount AndAlso L.Data.X + L.ColX(c) - L.OffX < L.Data.Right
                        If L.ColX(c + 1) > L.ColX(c) Then
                            Dim span = sh.SpanAt(r, c)
                            Dim ar = r, ac = c, rect As Rectangle
                            If span IsNot Nothing Then
                                If Not drawn.Add(span) Then
                                    c += 1
                                    Continue While
                                End If
                                ar = span.Row : ac = span.Column
                                rect = L.CellRect(span.Row, span.Column, span.RowCount, span.ColumnCount)
                            Else
                                rect = L.CellRect(r, c, 1, 1)
                            End If
                            ' This stub highlights only the active cell, or its whole row under
                            ' row selection, and keeps no selected ranges. Spread also draws the
                            ' selected cell blocks.
                            Dim active = ar = sh.ActiveRowIndex AndAlso (ac = sh.ActiveColumnIndex OrElse rowSel)
                            Dim showSel = active AndAlso (rowSel OrElse Not sh.SelectionBackColor.IsEmpty)
                            DrawCell(g, sh, ar, ac, rect, showSel, selBack, gridPen, drawV, drawH)
                        End If
                        c += 1
                    End While
                End If
                r += 1
            End While
            ' Frame of the active cell.
            If Not rowSel AndAlso sh.ActiveRowIndex >= 0 AndAlso sh.ActiveColumnIndex >= 0 AndAlso _editor Is Nothing Then
                Dim span = sh.SpanAt(sh.ActiveRowIndex, sh.ActiveColumnIndex)
                Dim fr = If(span Is Nothing, L.CellRect(sh.ActiveRowIndex, sh.ActiveColumnIndex, 1, 1),
                            L.CellRect(span.Row, span.Column, span.RowCount, span.ColumnCount))
                Using p As New Pen(Color.FromArgb(33, 115, 70), 2)
                    g.DrawRectangle(p, fr.X + 1, fr.Y + 1, fr.Width - 2, fr.Height - 2)
                End Using
            End If
            g.Restore(state)

            ' Column header.
            Dim hFont = If(sh.HeaderStyle.Font, Font)
            Dim hFore = If(sh.HeaderStyle.ForeColor.IsEmpty, Color.Black, sh.HeaderStyle.ForeColor)
            If L.HeaderH > 0 Then
                state = g.Save()
                g.SetClip(New Rectangle(L.Data.X, L.Area.Y, L.Data.Width, L.HeaderH))
                Using hb As New SolidBrush(HeaderBack(sh, sh.HeaderStyle))
                    For c = _leftCol To sh.ColumnCount - 1
                        If L.ColX(c + 1) = L.ColX(c) Then Continue For
                        Dim x = L.Data.X + L.ColX(c) - L.OffX
                        If x >= L.Data.Right Then Exit For
                        Dim hr As New Rectangle(x, L.Area.Y, L.ColX(c + 1) - L.ColX(c), L.HeaderH)
                        g.FillRectangle(hb, hr)
                        g.DrawLine(headerPen, hr.Right - 1, hr.Y, hr.Right - 1, hr.Bottom - 1)
                        g.DrawLine(headerPen, hr.X, hr.Bottom - 1, hr.Right - 1, hr.Bottom - 1)
                        BaseCellType.DrawText(g, hr, Nothing, sh.ColumnHeaderText(c), hFont, hFore,
                                              CellHorizontalAlignment.Center, CellVerticalAlignment.Center, False, False)
                    Next
                End Using
                g.Restore(state)
            End If

            ' Row header and corner.
            If L.RowHeaderW > 0 Then
                Dim rFont = If(sh.RowHeaderStyle.Font, Font)
                state = g.Save()
                g.SetClip(New Rectangle(L.Area.X, L.Data.Y, L.RowHeaderW, L.Data.Height))
                Using hb As New SolidBrush(HeaderBack(sh, sh.RowHeaderStyle))
                    For rr = _topRow To sh.RowCount - 1
                        If L.RowY(rr + 1) = L.RowY(rr) Then Continue For
                        Dim y = L.Data.Y + L.RowY(rr) - L.OffY
                        If y >= L.Data.Bottom Then Exit For
                        Dim hr As New Rectangle(L.Area.X, y, L.RowHeaderW, L.RowY(rr + 1) - L.RowY(rr))
                        g.FillRectangle(hb, hr)
                        g.DrawLine(headerPen, hr.Right - 1, hr.Y, hr.Right - 1, hr.Bottom - 1)
                        g.DrawLine(headerPen, hr.X, hr.Bottom - 1, hr.Right - 1, hr.Bottom - 1)
                        ' Row headers here always show the row number counted from 1. Spread can
                        ' show label text set on the row header cells instead.
                        BaseCellType.DrawText(g, hr, Nothing, (rr + 1).ToString(), rFont, hFore,
                                              CellHorizontalAlignment.Center, CellVerticalAlignment.Center, False, False)
                    Next
                End Using
                g.Restore(state)
            End If
            If L.RowHeaderW > 0 AndAlso L.HeaderH > 0 Then
                Dim cr As New Rectangle(L.Area.X, L.Area.Y, L.RowHeaderW, L.HeaderH)
                Using hb As New SolidBrush(HeaderBack(sh, sh.SheetCornerStyle))
                    g.FillRectangle(hb, cr)
                End Using
                g.DrawRectangle(headerPen, cr.X, cr.Y, cr.Width - 1, cr.Height - 1)
            End If

            If _vbar.Visible AndAlso _hbar.Visible Then
                g.FillRectangle(SystemBrushes.Control, _vbar.Left, _hbar.Top, _vbar.Width, _hbar.Height)
            End If
            Select Case _borderStyle
                Case BorderStyle.FixedSingle
                    g.DrawRectangle(Pens.Gray, 0, 0, ClientSize.Width - 1, ClientSize.Height - 1)
                Case BorderStyle.Fixed3D
                    ControlPaint.DrawBorder3D(g, ClientRectangle, Border3DStyle.Sunken)
            End Select
            gridPen.Dispose() : headerPen.Dispose()
        End Sub

        Private Sub DrawCell(g As Graphics, sh As SheetView, r As Integer, c As Integer, rect As Rectangle,
                             selected As Boolean, selBack As Color, gridPen As Pen, drawV As Boolean, drawH As Boolean)
            Dim st = sh.Resolve(r, c)
            Using b As New SolidBrush(If(selected, selBack, st.BackColor))
                g.FillRectangle(b, rect)
            End Using
            Dim value = sh.CellValue(r, c)
            If value IsNot Nothing Then
                Dim renderer = If(st.CellType, PlainText)
                Dim cs = g.Save()
                g.IntersectClip(rect)
                renderer.Paint(g, rect, value, SheetView.FormatValue(value), If(st.Font, Font), st.ForeColor, st.HAlign, st.VAlign)
                g.Restore(cs)
            ElseIf TypeOf st.CellType Is ComboBoxCellType Then
                st.CellType.Paint(g, rect, Nothing, "", If(st.Font, Font), st.ForeColor, st.HAlign, st.VAlign)
            End If
            If drawV Then g.DrawLine(gridPen, rect.Right - 1, rect.Y, rect.Right - 1, rect.Bottom - 1)
            If drawH Then g.DrawLine(gridPen, rect.X, rect.Bottom - 1, rect.Right - 1, rect.Bottom - 1)
        End Sub
#End Region

#Region "Mouse"
        Private Enum HitKind
            None
            Cell
            ColumnHeader
            RowHeader
            Corner
        End Enum

        Private Structure HitInfo
            Public Kind As HitKind
            Public Row, Column As Integer
        End Structure

        Private Function HitTest(L As LayoutInfo, p As Point) As HitInfo
            Dim hi As New HitInfo With {.Kind = HitKind.None, .Row = -1, .Column = -1}
            If L Is Nothing OrElse Not L.Area.Contains(p) Then Return hi
            Dim sh = L.Sheet
            Dim col = -1, row = -1
            If p.X >= L.Data.X Then
                Dim x = p.X - L.Data.X + L.OffX
                For c = _leftCol To sh.ColumnCount - 1
                    If x >= L.ColX(c) AndAlso x < L.ColX(c + 1) Then col = c : Exit For
                Next
            End If
            If p.Y >= L.Data.Y Then
                Dim y = p.Y - L.Data.Y + L.OffY
                For r = _topRow To sh.RowCount - 1
                    If y >= L.RowY(r) AndAlso y < L.RowY(r + 1) Then row = r : Exit For
                Next
            End If
            If p.X < L.Data.X AndAlso p.Y < L.Data.Y Then
                hi.Kind = HitKind.Corner
            ElseIf p.Y < L.Data.Y Then
                If col >= 0 Then hi.Kind = HitKind.ColumnHeader : hi.Column = col
            ElseIf p.X < L.Data.X Then
                If row >= 0 Then hi.Kind = HitKind.RowHeader : hi.Row = row
            ElseIf row >= 0 AndAlso col >= 0 Then
                Dim span = sh.SpanAt(row, col)
                If span IsNot Nothing Then row = span.Row : col = span.Column
                hi.Kind = HitKind.Cell : hi.Row = row : hi.Column = col
            End If
            Return hi
        End Function

        ''' <summary>The column whose right edge in the column header is under the point (for resizing), or -1.</summary>
        Private Function ResizeEdgeAt(L As LayoutInfo, p As Point) As Integer
            If L Is Nothing OrElse p.Y < L.Area.Y OrElse p.Y >= L.Data.Y OrElse p.X < L.Data.X Then Return -1
            For c = _leftCol To L.Sheet.ColumnCount - 1
                If L.ColX(c + 1) = L.ColX(c) Then Continue For
                Dim edge = L.Data.X + L.ColX(c + 1) - L.OffX
                If Math.Abs(p.X - edge) <= 3 Then
                    Return If(New Column(L.Sheet.DataArea, c, c).Resizable AndAlso
                              New Column(L.Sheet.DataArea, -1, -1).Resizable, c, -1)
                End If
                If edge > p.X + 3 Then Exit For
            Next
            Return -1
        End Function

        Protected Overrides Sub OnMouseDown(e As MouseEventArgs)
            MyBase.OnMouseDown(e)
            EndEdit(True)
            If Not Focused Then Focus()
            Dim L = GetLayout()
            If e.Button = MouseButtons.Left Then
                Dim rc = ResizeEdgeAt(L, e.Location)
                If rc >= 0 Then
                    _resizeCol = rc
                    _resizeStartX = e.X
                    _resizeStartW = L.Sheet.ColumnWidth(rc)
                    _downHit = New HitInfo With {.Kind = HitKind.None}
                    Return
                End If
            End If
            _downHit = HitTest(L, e.Location)
            If L Is Nothing Then Return
            Select Case _downHit.Kind
                Case HitKind.Cell
                    L.Sheet.SetActiveCell(_downHit.Row, _downHit.Column)
                Case HitKind.RowHeader
                    L.Sheet.SetActiveCell(_downHit.Row, Math.Max(0, L.Sheet.ActiveColumnIndex))
            End Select
        End Sub

        Protected Overrides Sub OnMouseMove(e As MouseEventArgs)
            MyBase.OnMouseMove(e)
            If _resizeCol >= 0 Then
                Dim sh = ActiveSheet
                If sh IsNot Nothing Then sh.Columns.Get(_resizeCol).Width = Math.Max(4, _resizeStartW + e.X - _resizeStartX)
                Return
            End If
            ' The column edge cursor, and back to the spread's own cursor away from an edge.
            Dim onEdge = ResizeEdgeAt(GetLayout(), e.Location) >= 0
            If onEdge AndAlso Cursor IsNot Cursors.VSplit Then
                _restCursor = Cursor
                Cursor = Cursors.VSplit
            ElseIf Not onEdge AndAlso Cursor Is Cursors.VSplit Then
                Cursor = If(_restCursor, Cursors.Default)
            End If
        End Sub

        Protected Overrides Sub OnMouseUp(e As MouseEventArgs)
            MyBase.OnMouseUp(e)
            If _resizeCol >= 0 Then
                _resizeCol = -1
                Return
            End If
            Dim hi = HitTest(GetLayout(), e.Location)
            If hi.Kind = HitKind.None OrElse hi.Kind = HitKind.Corner Then Return
            If hi.Kind <> _downHit.Kind OrElse hi.Row <> _downHit.Row OrElse hi.Column <> _downHit.Column Then Return
            RaiseEvent CellClick(Me, New CellClickEventArgs(hi.Row, hi.Column, e.Button, hi.Kind = HitKind.RowHeader, hi.Kind = HitKind.ColumnHeader))
        End Sub

        Protected Overrides Sub OnMouseDoubleClick(e As MouseEventArgs)
            MyBase.OnMouseDoubleClick(e)
            Dim L = GetLayout()
            Dim hi = HitTest(L, e.Location)
            If hi.Kind = HitKind.None OrElse hi.Kind = HitKind.Corner Then Return
            RaiseEvent CellDoubleClick(Me, New CellClickEventArgs(hi.Row, hi.Column, e.Button, hi.Kind = HitKind.RowHeader, hi.Kind = HitKind.ColumnHeader))
            If hi.Kind = HitKind.Cell AndAlso e.Button = MouseButtons.Left AndAlso _editor Is Nothing AndAlso
               ActiveSheet IsNot Nothing AndAlso ActiveSheet.CanEdit(hi.Row, hi.Column) Then
                BeginEdit(Nothing)
            End If
        End Sub

        Protected Overrides Sub OnMouseWheel(e As MouseEventArgs)
            MyBase.OnMouseWheel(e)
            If Not _vbar.Visible Then Return
            Dim v = _vbar.Value - Math.Sign(e.Delta) * 3
            _vbar.Value = Math.Max(_vbar.Minimum, Math.Min(v, Math.Max(0, _vbar.Maximum - _vbar.LargeChange + 1)))
        End Sub

        Protected Overrides Sub OnGotFocus(e As EventArgs)
            MyBase.OnGotFocus(e)
            Invalidate()
        End Sub

        Protected Overrides Sub OnLostFocus(e As EventArgs)
            MyBase.OnLostFocus(e)
            Invalidate()
        End Sub
#End Region

#Region "Keyboard"
        Private Function FindAction(mode As InputMapMode, keyData As Keys) As SpreadActions
            Dim sh = ActiveSheet
            If sh Is Nothing Then Return Nothing
            Dim map As InputMap = Nothing
            If Not _inputMaps.TryGetValue(CInt(mode) * 16 + CInt(sh.OperationMode), map) Then Return Nothing
            Dim act As SpreadActions = Nothing
            map.Map.TryGetValue(keyData, act)
            Return act
        End Function

        Protected Overrides Function ProcessDialogKey(keyData As Keys) As Boolean
            Dim sh = ActiveSheet
            Dim key = keyData And Keys.KeyCode
            If sh Is Nothing Then Return MyBase.ProcessDialogKey(keyData)

            If _editor IsNot Nothing Then
                ' Keys that reach the spread from its cell editor.
                Select Case key
                    Case Keys.Escape
                        EndEdit(False)
                        Return True
                    Case Keys.Enter, Keys.Tab
                        EndEdit(True)
                        Dim act = FindAction(InputMapMode.WhenAncestorOfFocused, keyData)
                        If act Is SpreadActions.None Then Return True
                        If act Is SpreadActions.MoveToNextColumn OrElse key = Keys.Tab Then
                            MoveActive(0, If((keyData And Keys.Shift) = Keys.Shift, -1, 1))
                        Else
                            MoveActive(1, 0)
                        End If
                        Return True
                End Select
                Return MyBase.ProcessDialogKey(keyData)
            End If

            RaiseEvent DialogKey(Me, New DialogKeyEventArgs(keyData))
            If (keyData And Keys.Alt) = Keys.Alt Then Return MyBase.ProcessDialogKey(keyData)

            Dim action = FindAction(InputMapMode.WhenFocused, keyData)
            If action Is SpreadActions.None Then Return True
            If action Is SpreadActions.MoveToNextColumn Then
                MoveActive(0, 1)
                Return True
            End If
            Select Case key
                Case Keys.Up : MoveActive(-1, 0) : Return True
                Case Keys.Down : MoveActive(1, 0) : Return True
                Case Keys.Left : MoveActive(0, -1) : Return True
                Case Keys.Right : MoveActive(0, 1) : Return True
                Case Keys.Enter : MoveActive(1, 0) : Return True
                Case Keys.Tab : MoveActive(0, If((keyData And Keys.Shift) = Keys.Shift, -1, 1)) : Return True
                Case Keys.PageUp : MoveActive(-Math.Max(1, _vbar.LargeChange), 0) : Return True
                Case Keys.PageDown : MoveActive(Math.Max(1, _vbar.LargeChange), 0) : Return True
                Case Keys.Home
                    sh.SetActiveCell(If((keyData And Keys.Control) = Keys.Control, 0, sh.ActiveRowIndex), 0) : Return True
                Case Keys.End
                    sh.SetActiveCell(If((keyData And Keys.Control) = Keys.Control, sh.RowCount - 1, sh.ActiveRowIndex), sh.ColumnCount - 1) : Return True
            End Select
            Return MyBase.ProcessDialogKey(keyData)
        End Function

        ''' <summary>Moves the active cell by rows/columns, past hidden columns and covered span cells.</summary>
        Private Sub MoveActive(dRow As Integer, dCol As Integer)
            Dim sh = ActiveSheet
            If sh Is Nothing OrElse sh.RowCount = 0 OrElse sh.ColumnCount = 0 Then Return
            Dim r = Math.Max(0, sh.ActiveRowIndex), c = Math.Max(0, sh.ActiveColumnIndex)
            Dim span = sh.SpanAt(r, c)
            If span IsNot Nothing Then
                If dRow > 0 Then r = span.Row + span.RowCount - 1
                If dCol > 0 Then c = span.Column + span.ColumnCount - 1
            End If
            r = Math.Max(0, Math.Min(sh.RowCount - 1, r + dRow))
            If dCol <> 0 Then
                Dim nc = c + dCol
                While nc >= 0 AndAlso nc < sh.ColumnCount AndAlso Not sh.IsColumnVisible(nc)
                    nc += Math.Sign(dCol)
                End While
                If nc >= 0 AndAlso nc < sh.ColumnCount Then c = nc
            End If
            span = sh.SpanAt(r, c)
            If span IsNot Nothing Then r = span.Row : c = span.Column
            sh.SetActiveCell(r, c)
        End Sub

        Protected Overrides Sub OnKeyDown(e As KeyEventArgs)
            MyBase.OnKeyDown(e)
            Dim sh = ActiveSheet
            If sh Is Nothing OrElse e.Handled OrElse _editor IsNot Nothing Then Return
            Select Case e.KeyCode
                Case Keys.F2
                    If sh.CanEdit(sh.ActiveRowIndex, sh.ActiveColumnIndex) Then BeginEdit(Nothing)
                    e.Handled = True
                Case Keys.Delete
                    If sh.CanEdit(sh.ActiveRowIndex, sh.ActiveColumnIndex) Then
                        sh.Cells(sh.ActiveRowIndex, sh.ActiveColumnIndex).Value = Nothing
                    End If
                    e.Handled = True
            End Select
        End Sub

        Protected Overrides Sub OnKeyPress(e As KeyPressEventArgs)
            MyBase.OnKeyPress(e)
            Dim sh = ActiveSheet
            If sh Is Nothing OrElse e.Handled OrElse _editor IsNot Nothing OrElse Char.IsControl(e.KeyChar) Then Return
            If sh.CanEdit(sh.ActiveRowIndex, sh.ActiveColumnIndex) Then
                BeginEdit(e.KeyChar.ToString())
                e.Handled = True
            End If
        End Sub
#End Region

#Region "Editing"
        ''' <summary>Opens the editor on the active cell; startText (typed key) replaces the cell's text.</summary>
        Private Sub BeginEdit(startText As String)
            Dim sh = ActiveSheet
            Dim r = sh.ActiveRowIndex, c = sh.ActiveColumnIndex
            Dim L = GetLayout()
            Dim span = sh.SpanAt(r, c)
            Dim rect = If(span Is Nothing, L.CellRect(r, c, 1, 1), L.CellRect(span.Row, span.Column, span.RowCount, span.ColumnCount))
            rect.Intersect(L.Data)
            If rect.Width <= 0 OrElse rect.Height <= 0 Then Return
            Dim st = sh.Resolve(r, c)
            Dim current = SheetView.FormatValue(sh.CellValue(r, c))
            _editRow = r : _editCol = c

            Dim combo = TryCast(st.CellType, ComboBoxCellType)
            If combo IsNot Nothing Then
                Dim cb As New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList, .Font = If(st.Font, Font)}
                If combo.Items IsNot Nothing Then cb.Items.AddRange(combo.Items.Cast(Of Object)().ToArray())
                cb.SelectedIndex = cb.Items.IndexOf(current)
                cb.SetBounds(rect.X, rect.Y, rect.Width, rect.Height)
                ' A pick closes the editor once the combo has finished its own event.
                AddHandler cb.SelectedIndexChanged, Sub() If IsHandleCreated Then BeginInvoke(New MethodInvoker(Sub() EndEdit(True)))
                _editor = cb
            Else
                Dim tt = TryCast(st.CellType, TextCellType)
                Dim tb As New TextBox With {.BorderStyle = BorderStyle.None, .Font = If(st.Font, Font),
                                            .Multiline = tt IsNot Nothing AndAlso tt.Multiline,
                                            .WordWrap = tt IsNot Nothing AndAlso tt.WordWrap,
                                            .MaxLength = If(tt Is Nothing, 32767, Math.Max(1, tt.MaxLength))}
                tb.Text = If(startText, current)
                tb.SetBounds(rect.X + 1, rect.Y + 2, Math.Max(1, rect.Width - 3), Math.Max(1, rect.Height - 3))
                If startText IsNot Nothing Then
                    tb.SelectionStart = tb.TextLength
                ElseIf EditModeReplace Then
                    tb.SelectAll()
                Else
                    tb.SelectionStart = tb.TextLength
                End If
                _editor = tb
            End If
            AddHandler _editor.LostFocus, Sub() If IsHandleCreated Then BeginInvoke(New MethodInvoker(AddressOf EditorLostFocus))
            Controls.Add(_editor)
            _editor.BringToFront()
            _editor.Focus()
            If TypeOf _editor Is ComboBox Then DirectCast(_editor, ComboBox).DroppedDown = True
            Invalidate()
        End Sub

        ''' <summary>Keeps what was typed when the focus has left the editor (not for its own drop-down list).</summary>
        Private Sub EditorLostFocus()
            If _editor Is Nothing OrElse _editor.Focused Then Return
            Dim cb = TryCast(_editor, ComboBox)
            If cb IsNot Nothing AndAlso cb.DroppedDown Then Return
            EndEdit(True)
        End Sub

        ''' <summary>Closes the editor, keeping (commit) or dropping what was typed.</summary>
        Private Sub EndEdit(commit As Boolean)
            If _editor Is Nothing OrElse _ending Then Return
            _ending = True
            Try
                Dim ed = _editor
                _editor = Nothing
                If commit AndAlso ActiveSheet IsNot Nothing Then
                    Dim sh = ActiveSheet
                    Dim text = ed.Text
                    If _editRow < sh.RowCount AndAlso _editCol < sh.ColumnCount AndAlso
                       text <> SheetView.FormatValue(sh.CellValue(_editRow, _editCol)) Then
                        sh.Cells(_editRow, _editCol).Value = text
                    End If
                End If
                Controls.Remove(ed)
                ed.Dispose()
                If Not Focused AndAlso Visible Then Focus()
                Invalidate()
            Finally
                _ending = False
            End Try
        End Sub
#End Region

#Region "Printing"
        ''' <summary>
        ''' Prints a sheet of a spread. There is no printer here: the printed sheet is written as text (the
        ''' cells' texts, tab separated, one line per row, a form feed at page breaks) to a file in the
        ''' program folder's "print" directory (the temp directory if that cannot be written), and the
        ''' user is told where.
        ''' </summary>
        Public Sub SafePrint(spread As FpSpread, sheetIndex As Integer)
            If spread Is Nothing Then spread = Me
            Dim sh = spread.Sheets(sheetIndex)
            Dim text = SheetText(sh)
            Dim stamp = Date.Now.ToString("yyyyMMdd_HHmmss")
            _printNumber += 1
            Dim fileName = String.Format("{0}_{1}_{2:000}.txt", If(String.IsNullOrEmpty(spread.Name), "spread", spread.Name), stamp, _printNumber)
            Dim path As String = Nothing
            For Each folder As String In {IO.Path.Combine(Application.StartupPath, "print"), IO.Path.GetTempPath()}
                Try
                    Directory.CreateDirectory(folder)
                    Dim p = IO.Path.Combine(folder, fileName)
                    File.WriteAllText(p, text, Encoding.UTF8)
                    path = p
                    Exit For
                Catch ex As Exception
                End Try
            Next
            If path Is Nothing Then
                MessageBox.Show("인쇄 내용을 파일로 저장하지 못했습니다.", "인쇄", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Return
            End If
            Console.WriteLine("[FpSpread] 인쇄 -> " & path)
            MessageBox.Show("연결된 프린터가 없어 인쇄 내용을 파일로 저장했습니다." & vbCrLf & path, "인쇄",
                            MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Sub

        ''' <summary>The printed form of a sheet as text.</summary>
        Private Shared Function SheetText(sh As SheetView) As String
            Dim info = sh.PrintInfo
            Dim lastRow = -1, lastCol = -1
            For Each kv In sh.DataArea.Store.Entries()
                Dim v = kv.Value.Value
                If v Is Nothing OrElse (TypeOf v Is String AndAlso CStr(v).Trim() = "") Then Continue For
                If kv.Key.Y < sh.RowCount AndAlso kv.Key.X < sh.ColumnCount Then
                    lastRow = Math.Max(lastRow, kv.Key.Y)
                    lastCol = Math.Max(lastCol, kv.Key.X)
                End If
            Next
            Dim cols = Enumerable.Range(0, lastCol + 1).Where(Function(c) sh.IsColumnVisible(c)).ToList()
            Dim showRowHeader = info.ShowRowHeader = PrintHeader.Show
            Dim sb As New StringBuilder()
            sb.AppendLine(String.Format("[{0}]  {1:yyyy-MM-dd HH:mm:ss}{2}", If(String.IsNullOrEmpty(info.JobName), sh.SheetName, info.JobName),
                                        Date.Now, If(info.Orientation = PrintOrientation.Landscape, "  (가로)", "")))
            sb.AppendLine()
            If info.ShowColumnHeader = PrintHeader.Show AndAlso cols.Count > 0 Then
                Dim head = cols.Select(Function(c) sh.ColumnHeaderText(c))
                If showRowHeader Then head = {""}.Concat(head)
                sb.AppendLine(String.Join(vbTab, head).TrimEnd())
            End If
            For r = 0 To lastRow
                If r > 0 AndAlso sh.HasPageBreak(r) Then sb.AppendLine(ChrW(12))
                Dim row = r
                Dim cells = cols.Select(Function(c) CellPrintText(sh.CellValue(row, c)))
                If showRowHeader Then cells = {(r + 1).ToString()}.Concat(cells)
                sb.AppendLine(String.Join(vbTab, cells).TrimEnd())
            Next
            Return sb.ToString()
        End Function

        Private Shared Function CellPrintText(value As Object) As String
            If TypeOf value Is Image Then Return "[그림]"
            Return SheetView.FormatValue(value).Replace(vbCrLf, " ").Replace(vbLf, " ").Replace(vbCr, " ").Replace(vbTab, " ")
        End Function
#End Region

    End Class

End Namespace
