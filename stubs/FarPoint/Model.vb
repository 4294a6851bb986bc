' Stand-in for FarPoint Spread: cell, row and column storage of a sheet and the Cell/Row/Column objects that reach it.
Imports FarPoint.Win.Spread.CellType

Namespace Global.FarPoint.Win.Spread

    ''' <summary>What one cell holds; created only when something is set on the cell.</summary>
    Friend NotInheritable Class CellData
        Public Value As Object
        Public Tag As Object
        Public CellType As BaseCellType
        Public Font As Font
        Public ForeColor As Color
        Public HAlign As CellHorizontalAlignment?
        Public VAlign As CellVerticalAlignment?
        Public Locked As Boolean?

        Public Sub ClearData()
            Value = Nothing
        End Sub
    End Class

    ''' <summary>Settings of one row or one column.</summary>
    Friend NotInheritable Class AxisInfo
        Public Size As Single = -1
        Public Visible As Boolean = True
        Public Tag As Object
        Public Locked As Boolean?
        Public Resizable As Boolean?
        Public HAlign As CellHorizontalAlignment?
        Public VAlign As CellVerticalAlignment?
        Public ForeColor As Color
        Public CellType As BaseCellType
        Public StyleName As String
        Public SortIndicator As FarPoint.Win.Spread.Model.SortIndicator
        Public VisualStyles As FarPoint.Win.VisualStyles
        Public PageBreak As Boolean
    End Class

    ''' <summary>A block of cells joined into one (anchor at Row, Column).</summary>
    Friend NotInheritable Class SpanInfo
        Public Row, Column, RowCount, ColumnCount As Integer

        Public Function Contains(r As Integer, c As Integer) As Boolean
            Return r >= Row AndAlso r < Row + RowCount AndAlso c >= Column AndAlso c < Column + ColumnCount
        End Function
    End Class

    ''' <summary>Sparse storage of cells keyed by (row, column).</summary>
    Friend NotInheritable Class CellStore
        Private ReadOnly _cells As New Dictionary(Of Long, CellData)

        Private Shared Function Key(r As Integer, c As Integer) As Long
            Return (CLng(r) << 32) Or CLng(c)
        End Function

        Public Function Find(r As Integer, c As Integer) As CellData
            Dim d As CellData = Nothing
            _cells.TryGetValue(Key(r, c), d)
            Return d
        End Function

        Public Function GetOrAdd(r As Integer, c As Integer) As CellData
            Dim k = Key(r, c)
            Dim d As CellData = Nothing
            If Not _cells.TryGetValue(k, d) Then
                d = New CellData()
                _cells(k) = d
            End If
            Return d
        End Function

        Public Sub Clear()
            _cells.Clear()
        End Sub

        ''' <summary>Inserts (count &gt; 0) or removes (count &lt; 0) rows or columns at index.</summary>
        Public Sub Shift(byRow As Boolean, index As Integer, count As Integer)
            If _cells.Count = 0 OrElse count = 0 Then Return
            Dim moved As New List(Of KeyValuePair(Of Long, CellData))
            For Each kv In _cells
                Dim r = CInt(kv.Key >> 32), c = CInt(kv.Key And &HFFFFFFFFL)
                Dim p = If(byRow, r, c)
                If p < index Then
                    moved.Add(kv)
                ElseIf count < 0 AndAlso p < index - count Then
                    ' removed
                Else
                    p += count
                    moved.Add(New KeyValuePair(Of Long, CellData)(If(byRow, Key(p, c), Key(r, p)), kv.Value))
                End If
            Next
            _cells.Clear()
            For Each kv In moved
                _cells(kv.Key) = kv.Value
            Next
        End Sub

        ''' <summary>Drops the cells at or beyond a row or column count.</summary>
        Public Sub Truncate(byRow As Boolean, newCount As Integer)
            If _cells.Count = 0 Then Return
            Dim gone = _cells.Keys.Where(Function(k) If(byRow, CInt(k >> 32), CInt(k And &HFFFFFFFFL)) >= newCount).ToList()
            For Each k In gone
                _cells.Remove(k)
            Next
        End Sub

        Public Iterator Function Entries() As IEnumerable(Of KeyValuePair(Of Point, CellData))
            For Each kv In _cells
                Yield New KeyValuePair(Of Point, CellData)(New Point(CInt(kv.Key And &HFFFFFFFFL), CInt(kv.Key >> 32)), kv.Value)
            Next
        End Function
    End Class

    ''' <summary>Sparse storage of row or column settings, with the settings of the "Default" row/column.</summary>
    Friend NotInheritable Class AxisStore
        Private ReadOnly _items As New Dictionary(Of Integer, AxisInfo)
        Public DefaultInfo As New AxisInfo()

        Public Function Find(i As Integer) As AxisInfo
            Dim a As AxisInfo = Nothing
            _items.TryGetValue(i, a)
            Return a
        End Function

        Public Function GetOrAdd(i As Integer) As AxisInfo
            Dim a As AxisInfo = Nothing
            If Not _items.TryGetValue(i, a) Then
                a = New AxisInfo()
                _items(i) = a
            End If
            Return a
        End Function

        Public Sub Clear()
            _items.Clear()
            DefaultInfo = New AxisInfo()
        End Sub

        Public Sub Shift(index As Integer, count As Integer)
            If _items.Count = 0 OrElse count = 0 Then Return
            Dim moved As New Dictionary(Of Integer, AxisInfo)
            For Each kv In _items
                If kv.Key < index Then
                    moved(kv.Key) = kv.Value
                ElseIf count < 0 AndAlso kv.Key < index - count Then
                    ' removed
                Else
                    moved(kv.Key + count) = kv.Value
                End If
            Next
            _items.Clear()
            For Each kv In moved
                _items(kv.Key) = kv.Value
            Next
        End Sub

        Public Sub Truncate(newCount As Integer)
            For Each k In _items.Keys.Where(Function(i) i >= newCount).ToList()
                _items.Remove(k)
            Next
        End Sub

        Public Function Size(i As Integer, fallback As Single) As Single
            Dim a = Find(i)
            If a IsNot Nothing AndAlso a.Size >= 0 Then Return a.Size
            If DefaultInfo.Size >= 0 Then Return DefaultInfo.Size
            Return fallback
        End Function

        Public Function IsVisible(i As Integer) As Boolean
            Dim a = Find(i)
            Return a Is Nothing OrElse a.Visible
        End Function
    End Class

    Friend Enum AreaKind
        Data
        ColumnHeader
        RowHeader
        ColumnFooter
    End Enum

    ''' <summary>One part of a sheet (data cells, column header, row header, column footer) with its own cells, rows and columns.</summary>
    Friend NotInheritable Class SheetArea
        Public ReadOnly Sheet As SheetView
        Public ReadOnly Kind As AreaKind
        Public ReadOnly Store As New CellStore()
        Public ReadOnly RowInfo As New AxisStore()
        Public ReadOnly ColInfo As New AxisStore()
        Public ReadOnly Spans As New List(Of SpanInfo)
        Public ReadOnly Style As New StyleInfo()
        Public OwnRowCount As Integer
        Public OwnColumnCount As Integer

        Public Sub New(sheet As SheetView, kind As AreaKind)
            Me.Sheet = sheet
            Me.Kind = kind
        End Sub

        Public ReadOnly Property RowCount As Integer
            Get
                Return If(Kind = AreaKind.Data OrElse Kind = AreaKind.RowHeader, Sheet.RowCount, OwnRowCount)
            End Get
        End Property

        Public ReadOnly Property ColumnCount As Integer
            Get
                Return If(Kind = AreaKind.Data OrElse Kind = AreaKind.ColumnHeader OrElse Kind = AreaKind.ColumnFooter, Sheet.ColumnCount, OwnColumnCount)
            End Get
        End Property

        Public Sub Clear()
            Store.Clear() : RowInfo.Clear() : ColInfo.Clear() : Spans.Clear() : Style.Clear()
        End Sub

        Public Function FindSpanAnchoredAt(r As Integer, c As Integer) As SpanInfo
            For Each s In Spans
                If s.Row = r AndAlso s.Column = c Then Return s
            Next
            Return Nothing
        End Function

        Public Function FindSpanCovering(r As Integer, c As Integer) As SpanInfo
            For Each s In Spans
                If s.Contains(r, c) Then Return s
            Next
            Return Nothing
        End Function

        ''' <summary>Sets a span, dropping the spans it overlaps; a 1 x 1 span is no span.</summary>
        Public Sub SetSpan(r As Integer, c As Integer, rowCount As Integer, colCount As Integer)
            Dim nw As New SpanInfo With {.Row = r, .Column = c, .RowCount = Math.Max(1, rowCount), .ColumnCount = Math.Max(1, colCount)}
            Spans.RemoveAll(Function(s) s.Row < nw.Row + nw.RowCount AndAlso nw.Row < s.Row + s.RowCount AndAlso
                                       s.Column < nw.Column + nw.ColumnCount AndAlso nw.Column < s.Column + s.ColumnCount)
            If nw.RowCount > 1 OrElse nw.ColumnCount > 1 Then Spans.Add(nw)
        End Sub

        Public Sub ShiftSpans(byRow As Boolean, index As Integer, count As Integer)
            For i = Spans.Count - 1 To 0 Step -1
                Dim s = Spans(i)
                Dim start = If(byRow, s.Row, s.Column)
                If count < 0 AndAlso start >= index AndAlso start < index - count Then
                    Spans.RemoveAt(i)
                ElseIf start >= index Then
                    If byRow Then s.Row += count Else s.Column += count
                End If
            Next
        End Sub

        Public Sub TruncateSpans(byRow As Boolean, newCount As Integer)
            Spans.RemoveAll(Function(s) If(byRow, s.Row, s.Column) >= newCount)
        End Sub
    End Class

    ''' <summary>A cell, or a block of cells (Cells(r, c, r2, c2)); setting a property sets it on every cell of the block.</summary>
    Public Class Cell
        Private ReadOnly _area As SheetArea
        Private ReadOnly _r1, _c1, _r2, _c2 As Integer

        Friend Sub New(area As SheetArea, r1 As Integer, c1 As Integer, r2 As Integer, c2 As Integer)
            _area = area
            _r1 = Math.Min(r1, r2) : _r2 = Math.Max(r1, r2)
            _c1 = Math.Min(c1, c2) : _c2 = Math.Max(c1, c2)
        End Sub

        Private Sub SetAll(action As Action(Of CellData))
            If _r1 < 0 OrElse _c1 < 0 Then Throw New ArgumentOutOfRangeException("row/column", "행 또는 열 번호가 범위를 벗어났습니다.")
            For r = _r1 To _r2
                For c = _c1 To _c2
                    action(_area.Store.GetOrAdd(r, c))
                Next
            Next
            _area.Sheet.NotifyChanged(False)
        End Sub

        Private ReadOnly Property First As CellData
            Get
                Return _area.Store.Find(_r1, _c1)
            End Get
        End Property

        Public Property Value As Object
            Get
                Return First?.Value
            End Get
            Set(value As Object)
                SetAll(Sub(d) d.Value = value)
            End Set
        End Property

        ''' <summary>The value as shown (an empty string for no value).</summary>
        Public Property Text As String
            Get
                ' Text is formatted with Convert.ToString alone, whatever the cell type is. Real
                ' Spread formats a cell's text through its cell type, for example a number cell
                ' type's format.
                Return SheetView.FormatValue(First?.Value)
            End Get
            Set(value As String)
                ' The stub stores the string itself as the value. Real Spread parses text set this
                ' way through the cell's cell type, so a number cell ends up with a numeric value
                ' rather than a string.
                SetAll(Sub(d) d.Value = value)
            End Set
        End Property

        Public Property Tag As Object
            Get
                Return First?.Tag
            End Get
            Set(value As Object)
                SetAll(Sub(d) d.Tag = value)
            End Set
        End Property

        Public Property CellType As BaseCellType
            Get
                Return First?.CellType
            End Get
            Set(value As BaseCellType)
                SetAll(Sub(d) d.CellType = value)
            End Set
        End Property

        Public Property Font As Font
            Get
                Return First?.Font
            End Get
            Set(value As Font)
                SetAll(Sub(d) d.Font = value)
            End Set
        End Property

        Public Property ForeColor As Color
            Get
                Dim d = First
                Return If(d Is Nothing, Color.Empty, d.ForeColor)
            End Get
            Set(value As Color)
                SetAll(Sub(d) d.ForeColor = value)
            End Set
        End Property

        Public Property HorizontalAlignment As CellHorizontalAlignment
            Get
                Return If(First?.HAlign, CellHorizontalAlignment.General)
            End Get
            Set(value As CellHorizontalAlignment)
                SetAll(Sub(d) d.HAlign = value)
            End Set
        End Property

        Public Property VerticalAlignment As CellVerticalAlignment
            Get
                Return If(First?.VAlign, CellVerticalAlignment.General)
            End Get
            Set(value As CellVerticalAlignment)
                SetAll(Sub(d) d.VAlign = value)
            End Set
        End Property

        Public Property Locked As Boolean
            Get
                Return If(First?.Locked, False)
            End Get
            Set(value As Boolean)
                SetAll(Sub(d) d.Locked = value)
            End Set
        End Property

        Public Property RowSpan As Integer
            Get
                Dim s = _area.FindSpanAnchoredAt(_r1, _c1)
                Return If(s Is Nothing, 1, s.RowCount)
            End Get
            Set(value As Integer)
                Dim s = _area.FindSpanAnchoredAt(_r1, _c1)
                _area.SetSpan(_r1, _c1, value, If(s Is Nothing, 1, s.ColumnCount))
                _area.Sheet.NotifyChanged(False)
            End Set
        End Property

        Public Property ColumnSpan As Integer
            Get
                Dim s = _area.FindSpanAnchoredAt(_r1, _c1)
                Return If(s Is Nothing, 1, s.ColumnCount)
            End Get
            Set(value As Integer)
                Dim s = _area.FindSpanAnchoredAt(_r1, _c1)
                _area.SetSpan(_r1, _c1, If(s Is Nothing, 1, s.RowCount), value)
                _area.Sheet.NotifyChanged(False)
            End Set
        End Property
    End Class

    Public Class Cells
        Private ReadOnly _area As SheetArea

        Friend Sub New(area As SheetArea)
            _area = area
        End Sub

        Public Function [Get](row As Integer, column As Integer) As Cell
            Return New Cell(_area, row, column, row, column)
        End Function

        Default Public ReadOnly Property Item(row As Integer, column As Integer) As Cell
            Get
                Return New Cell(_area, row, column, row, column)
            End Get
        End Property

        Default Public ReadOnly Property Item(row As Integer, column As Integer, row2 As Integer, column2 As Integer) As Cell
            Get
                Return New Cell(_area, row, column, row2, column2)
            End Get
        End Property
    End Class

    ''' <summary>A row of a sheet area (index -1: the area's Default row).</summary>
    Public Class Row
        Private ReadOnly _area As SheetArea
        Private ReadOnly _index As Integer

        Friend Sub New(area As SheetArea, index As Integer)
            _area = area
            _index = index
        End Sub

        Private Function Info() As AxisInfo
            Return If(_index < 0, _area.RowInfo.DefaultInfo, _area.RowInfo.GetOrAdd(_index))
        End Function

        Private Function Peek() As AxisInfo
            Return If(_index < 0, _area.RowInfo.DefaultInfo, _area.RowInfo.Find(_index))
        End Function

        Public Property Height As Single
            Get
                Return _area.RowInfo.Size(_index, SheetView.DefaultRowHeight)
            End Get
            Set(value As Single)
                Info().Size = value
                _area.Sheet.NotifyChanged(True)
            End Set
        End Property

        Public Property Tag As Object
            Get
                Return Peek()?.Tag
            End Get
            Set(value As Object)
                Info().Tag = value
            End Set
        End Property

        Public Property ForeColor As Color
            Get
                Dim a = Peek()
                Return If(a Is Nothing, Color.Empty, a.ForeColor)
            End Get
            Set(value As Color)
                Info().ForeColor = value
                _area.Sheet.NotifyChanged(False)
            End Set
        End Property

        Public Property HorizontalAlignment As CellHorizontalAlignment
            Get
                Return If(Peek()?.HAlign, CellHorizontalAlignment.General)
            End Get
            Set(value As CellHorizontalAlignment)
                Info().HAlign = value
                _area.Sheet.NotifyChanged(False)
            End Set
        End Property

        Public Property VerticalAlignment As CellVerticalAlignment
            Get
                Return If(Peek()?.VAlign, CellVerticalAlignment.General)
            End Get
            Set(value As CellVerticalAlignment)
                Info().VAlign = value
                _area.Sheet.NotifyChanged(False)
            End Set
        End Property

        Public Property Resizable As Boolean
            Get
                Return If(Peek()?.Resizable, True)
            End Get
            Set(value As Boolean)
                Info().Resizable = value
            End Set
        End Property

        Public Property VisualStyles As FarPoint.Win.VisualStyles
            Get
                Dim a = Peek()
                Return If(a Is Nothing, FarPoint.Win.VisualStyles.Auto, a.VisualStyles)
            End Get
            Set(value As FarPoint.Win.VisualStyles)
                Info().VisualStyles = value
            End Set
        End Property

        ''' <summary>The height the row needs to show all its cells' text (wrapped cells included).</summary>
        Public Function GetPreferredHeight() As Single
            Return _area.Sheet.PreferredRowHeight(_index)
        End Function
    End Class

    Public Class Rows
        Private ReadOnly _area As SheetArea

        Friend Sub New(area As SheetArea)
            _area = area
        End Sub

        Public Function [Get](index As Integer) As Row
            Return New Row(_area, index)
        End Function

        Default Public ReadOnly Property Item(index As Integer) As Row
            Get
                Return New Row(_area, index)
            End Get
        End Property

        ''' <summary>The settings every row takes unless set on the row itself.</summary>
        Public ReadOnly Property [Default] As Row
            Get
                Return New Row(_area, -1)
            End Get
        End Property

        Public Sub Add(row As Integer, count As Integer)
            _area.Sheet.AddRows(row, count)
        End Sub

        Public Sub Remove(row As Integer, count As Integer)
            _area.Sheet.RemoveRows(row, count)
        End Sub
    End Class

    ''' <summary>A column of a sheet area, a block of columns (Columns(first, last)), or the area's Default column (index -1).</summary>
    Public Class Column
        Private ReadOnly _area As SheetArea
        Private ReadOnly _first, _last As Integer

        Friend Sub New(area As SheetArea, first As Integer, last As Integer)
            _area = area
            _first = first
            _last = last
        End Sub

        Private Sub SetAll(action As Action(Of AxisInfo), layout As Boolean)
            If _first < 0 Then
                action(_area.ColInfo.DefaultInfo)
            Else
                For i = _first To _last
                    action(_area.ColInfo.GetOrAdd(i))
                Next
            End If
            _area.Sheet.NotifyChanged(layout)
        End Sub

        Private Function Peek() As AxisInfo
            Return If(_first < 0, _area.ColInfo.DefaultInfo, _area.ColInfo.Find(_first))
        End Function

        Public ReadOnly Property Index As Integer
            Get
                Return _first
            End Get
        End Property

        ''' <summary>The column's header text (the text of the column header's cell).</summary>
        Public Property Label As String
            Get
                Return _area.Sheet.ColumnLabel(_first)
            End Get
            Set(value As String)
                For i = Math.Max(0, _first) To _last
                    _area.Sheet.ColumnHeader.Cells.Get(_area.Sheet.ColumnHeader.LabelRow, i).Value = value
                Next
            End Set
        End Property

        Public Property Width As Single
            Get
                Return _area.ColInfo.Size(_first, SheetView.DefaultColumnWidth)
            End Get
            Set(value As Single)
                SetAll(Sub(a) a.Size = value, True)
            End Set
        End Property

        Public Property Visible As Boolean
            Get
                Return _area.ColInfo.IsVisible(_first)
            End Get
            Set(value As Boolean)
                SetAll(Sub(a) a.Visible = value, True)
            End Set
        End Property

        Public Property Tag As Object
            Get
                Return Peek()?.Tag
            End Get
            Set(value As Object)
                SetAll(Sub(a) a.Tag = value, False)
            End Set
        End Property

        Public Property Locked As Boolean
            Get
                Return If(Peek()?.Locked, False)
            End Get
            Set(value As Boolean)
                SetAll(Sub(a) a.Locked = value, False)
            End Set
        End Property

        Public Property Resizable As Boolean
            Get
                Return If(Peek()?.Resizable, True)
            End Get
            Set(value As Boolean)
                SetAll(Sub(a) a.Resizable = value, False)
            End Set
        End Property

        Public Property CellType As BaseCellType
            Get
                Return Peek()?.CellType
            End Get
            Set(value As BaseCellType)
                SetAll(Sub(a) a.CellType = value, False)
            End Set
        End Property

        Public Property HorizontalAlignment As CellHorizontalAlignment
            Get
                Return If(Peek()?.HAlign, CellHorizontalAlignment.General)
            End Get
            Set(value As CellHorizontalAlignment)
                SetAll(Sub(a) a.HAlign = value, False)
            End Set
        End Property

        Public Property VerticalAlignment As CellVerticalAlignment
            Get
                Return If(Peek()?.VAlign, CellVerticalAlignment.General)
            End Get
            Set(value As CellVerticalAlignment)
                SetAll(Sub(a) a.VAlign = value, False)
            End Set
        End Property

        ''' <summary>Name of the spread's named style the column's cells take.</summary>
        Public Property StyleName As String
            Get
                Return Peek()?.StyleName
            End Get
            Set(value As String)
                SetAll(Sub(a) a.StyleName = value, False)
            End Set
        End Property

        Public Property SortIndicator As FarPoint.Win.Spread.Model.SortIndicator
            Get
                Dim a = Peek()
                Return If(a Is Nothing, FarPoint.Win.Spread.Model.SortIndicator.None, a.SortIndicator)
            End Get
            Set(value As FarPoint.Win.Spread.Model.SortIndicator)
                SetAll(Sub(a) a.SortIndicator = value, False)
            End Set
        End Property

        Public Property VisualStyles As FarPoint.Win.VisualStyles
            Get
                Dim a = Peek()
                Return If(a Is Nothing, FarPoint.Win.VisualStyles.Auto, a.VisualStyles)
            End Get
            Set(value As FarPoint.Win.VisualStyles)
                SetAll(Sub(a) a.VisualStyles = value, False)
            End Set
        End Property
    End Class

    Public Class Columns
        Private ReadOnly _area As SheetArea

        Friend Sub New(area As SheetArea)
            _area = area
        End Sub

        Public Function [Get](index As Integer) As Column
            Return New Column(_area, index, index)
        End Function

        Default Public ReadOnly Property Item(index As Integer) As Column
            Get
                Return New Column(_area, index, index)
            End Get
        End Property

        ''' <summary>The column whose label (header text) or tag is the given text; Nothing if none.</summary>
        Default Public ReadOnly Property Item(label As String) As Column
            Get
                Dim i = _area.Sheet.FindColumn(label)
                Return If(i < 0, Nothing, New Column(_area, i, i))
            End Get
        End Property

        Default Public ReadOnly Property Item(first As Integer, last As Integer) As Column
            Get
                Return New Column(_area, first, last)
            End Get
        End Property

        ''' <summary>The settings every column takes unless set on the column itself.</summary>
        Public ReadOnly Property [Default] As Column
            Get
                Return New Column(_area, -1, -1)
            End Get
        End Property

        Public Sub Add(column As Integer, count As Integer)
            _area.Sheet.AddColumns(column, count)
        End Sub

        Public Sub Remove(column As Integer, count As Integer)
            _area.Sheet.RemoveColumns(column, count)
        End Sub
    End Class

End Namespace
