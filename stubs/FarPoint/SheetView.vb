' Stand-in for FarPoint Spread: the sheet (SheetView) with its cells, headers, styles, spans and print settings.
Imports System.ComponentModel
Imports FarPoint.Win.Spread.CellType

Namespace Global.FarPoint.Win.Spread

    ''' <summary>The column header of a sheet: its cells hold the column labels.</summary>
    Public Class ColumnHeader
        Friend ReadOnly Area As SheetArea

        Friend Sub New(area As SheetArea)
            Me.Area = area
            area.OwnRowCount = 1
        End Sub

        ''' <summary>The header row that shows the labels (the last one).</summary>
        Friend ReadOnly Property LabelRow As Integer
            Get
                Return Math.Max(0, Area.OwnRowCount - 1)
            End Get
        End Property

        Public ReadOnly Property Cells As Cells
            Get
                Return New Cells(Area)
            End Get
        End Property

        Public ReadOnly Property Columns As Columns
            Get
                Return New Columns(Area)
            End Get
        End Property

        Public ReadOnly Property Rows As Rows
            Get
                Return New Rows(Area)
            End Get
        End Property

        Public ReadOnly Property DefaultStyle As StyleInfo
            Get
                Return Area.Style
            End Get
        End Property
    End Class

    ''' <summary>The row header of a sheet (row numbers); ColumnCount = 0 hides it.</summary>
    Public Class RowHeader
        Friend ReadOnly Area As SheetArea

        Friend Sub New(area As SheetArea)
            Me.Area = area
            area.OwnColumnCount = 1
        End Sub

        Public Property ColumnCount As Integer
            Get
                Return Area.OwnColumnCount
            End Get
            Set(value As Integer)
                Area.OwnColumnCount = Math.Max(0, value)
                Area.Sheet.NotifyChanged(True)
            End Set
        End Property

        Public ReadOnly Property Columns As Columns
            Get
                Return New Columns(Area)
            End Get
        End Property

        Public ReadOnly Property Rows As Rows
            Get
                Return New Rows(Area)
            End Get
        End Property

        Public ReadOnly Property DefaultStyle As StyleInfo
            Get
                Return Area.Style
            End Get
        End Property
    End Class

    ''' <summary>The column footer of a sheet (no rows unless set; the program sets only its styles).</summary>
    Public Class ColumnFooter
        Friend ReadOnly Area As SheetArea

        Friend Sub New(area As SheetArea)
            Me.Area = area
        End Sub

        Public ReadOnly Property Columns As Columns
            Get
                Return New Columns(Area)
            End Get
        End Property

        Public ReadOnly Property Rows As Rows
            Get
                Return New Rows(Area)
            End Get
        End Property

        Public ReadOnly Property DefaultStyle As StyleInfo
            Get
                Return Area.Style
            End Get
        End Property
    End Class

    ''' <summary>The filter bar of a sheet (hidden; the program sets only its style).</summary>
    Public Class FilterBar
        Private ReadOnly _style As New StyleInfo()

        Public ReadOnly Property DefaultStyle As StyleInfo
            Get
                Return _style
            End Get
        End Property
    End Class

    Public Class PrintMargin
        ''' <summary>
        ''' This stub has only the top margin; Spread's PrintMargin also has bottom, left, right,
        ''' header and footer margins.
        ''' </summary>
        Public Property Top As Integer
    End Class

    ''' <summary>A rule of smart printing (fitting the sheet to the page).</summary>
    Public MustInherit Class SmartPrintRule
        Friend ReadOnly Reset As ResetOption

        Protected Sub New(resetOption As ResetOption)
            Reset = resetOption
        End Sub
    End Class

    ''' <summary>Column widths fitted to their text when printing.</summary>
    Public Class BestFitColumnRule
        Inherits SmartPrintRule

        Public Sub New(resetOption As ResetOption)
            MyBase.New(resetOption)
        End Sub
    End Class

    ''' <summary>The print scale lowered from startFactor to endFactor in steps of interval until the sheet fits.</summary>
    Public Class ScaleRule
        Inherits SmartPrintRule

        Friend ReadOnly StartFactor, EndFactor, Interval As Single

        Public Sub New(resetOption As ResetOption, startFactor As Single, endFactor As Single, interval As Single)
            MyBase.New(resetOption)
            Me.StartFactor = startFactor
            Me.EndFactor = endFactor
            Me.Interval = interval
        End Sub
    End Class

    Public Class SmartPrintRulesCollection
        Friend ReadOnly Items As New List(Of SmartPrintRule)

        Public Sub Add(rule As SmartPrintRule)
            Items.Add(rule)
        End Sub
    End Class

    ''' <summary>How a sheet is printed.</summary>
    Public Class PrintInfo
        Private ReadOnly _margin As New PrintMargin()

        Public Property Centering As Centering
        Public Property JobName As String = ""
        Public Property Orientation As PrintOrientation
        Public Property Preview As Boolean
        Public Property Printer As String = ""
        Public Property ShowBorder As Boolean = True
        Public Property ShowColor As Boolean = True
        Public Property ShowColumnHeader As PrintHeader
        Public Property ShowRowHeader As PrintHeader
        Public Property SmartPrintPagesWide As Integer = 1
        Public Property SmartPrintRules As SmartPrintRulesCollection
        Public Property UseSmartPrint As Boolean

        Public ReadOnly Property Margin As PrintMargin
            Get
                Return _margin
            End Get
        End Property
    End Class

    ''' <summary>A sheet: RowCount x ColumnCount cells with their headers, styles and spans.</summary>
    Public Class SheetView
        Implements ISupportInitialize

        Friend Const DefaultRowHeight As Single = 20
        Friend Const DefaultColumnWidth As Single = 60
        Friend Const DefaultRowHeaderWidth As Single = 35

        Friend ReadOnly DataArea As SheetArea
        Private ReadOnly _columnHeader As ColumnHeader
        Private ReadOnly _rowHeader As RowHeader
        Private ReadOnly _columnFooter As ColumnFooter
        Private ReadOnly _filterBar As New FilterBar()
        Private ReadOnly _defaultStyle As StyleInfo
        Private ReadOnly _sheetCornerStyle As New StyleInfo()
        Private ReadOnly _columnFooterSheetCornerStyle As New StyleInfo()
        Private ReadOnly _filterBarHeaderStyle As New StyleInfo()
        Private _printInfo As New PrintInfo()

        Private _rowCount As Integer
        Private _columnCount As Integer
        Private _activeRow As Integer
        Private _activeColumn As Integer
        Private _initCount As Integer

        ''' <summary>The spread that shows this sheet (Nothing while standalone).</summary>
        Friend Owner As FpSpread

        Public Sub New()
            DataArea = New SheetArea(Me, AreaKind.Data)
            _defaultStyle = DataArea.Style
            _columnHeader = New ColumnHeader(New SheetArea(Me, AreaKind.ColumnHeader))
            _rowHeader = New RowHeader(New SheetArea(Me, AreaKind.RowHeader))
            _columnFooter = New ColumnFooter(New SheetArea(Me, AreaKind.ColumnFooter))
            Reset()
        End Sub

        ''' <summary>Puts the sheet back to its first state: no cells, settings or spans.</summary>
        Public Sub Reset()
            DataArea.Clear()
            _columnHeader.Area.Clear() : _columnHeader.Area.OwnRowCount = 1
            _rowHeader.Area.Clear() : _rowHeader.Area.OwnColumnCount = 1
            _columnFooter.Area.Clear()
            _sheetCornerStyle.Clear() : _columnFooterSheetCornerStyle.Clear() : _filterBarHeaderStyle.Clear()
            _printInfo = New PrintInfo()
            _rowCount = 3 : _columnCount = 3
            _activeRow = 0 : _activeColumn = 0
            SheetName = "Sheet1"
            DefaultStyleName = Nothing
            OperationMode = OperationMode.Normal
            Protect = True
            VerticalGridLine = Nothing
            HorizontalGridLine = Nothing
            GrayAreaBackColor = Color.Empty
            SelectionBackColor = Color.Empty
            NotifyChanged(True)
        End Sub

#Region "ISupportInitialize"
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
            _initCount += 1
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            If _initCount > 0 Then _initCount -= 1
            If _initCount = 0 Then NotifyChanged(True)
        End Sub
#End Region

        ''' <summary>Tells the spread showing the sheet to draw again (and to lay out its bars when sizes changed).</summary>
        Friend Sub NotifyChanged(layout As Boolean)
            If _initCount > 0 Then Return
            Owner?.SheetChanged(Me, layout)
        End Sub

#Region "Settings"
        Public Property SheetName As String
        Public Property ReferenceStyle As FarPoint.Win.Spread.Model.ReferenceStyle
        Public Property ActiveSkin As DefaultSkins
        Public Property DefaultStyleName As String
        Public Property GrayAreaBackColor As Color
        Public Property SelectionBackColor As Color
        Public Property OperationMode As OperationMode
        Public Property SelectionPolicy As FarPoint.Win.Spread.Model.SelectionPolicy
        Public Property SelectionUnit As FarPoint.Win.Spread.Model.SelectionUnit
        ''' <summary>True: locked cells cannot be edited.</summary>
        Public Property Protect As Boolean
        Public Property VerticalGridLine As GridLine
        Public Property HorizontalGridLine As GridLine

        Public ReadOnly Property PrintInfo As PrintInfo
            Get
                Return _printInfo
            End Get
        End Property
#End Region

#Region "Parts"
        Public ReadOnly Property Cells As Cells
            Get
                Return New Cells(DataArea)
            End Get
        End Property

        Public ReadOnly Property Rows As Rows
            Get
                Return New Rows(DataArea)
            End Get
        End Property

        Public ReadOnly Property Columns As Columns
            Get
                Return New Columns(DataArea)
            End Get
        End Property

        Public ReadOnly Property ColumnHeader As ColumnHeader
            Get
                Return _columnHeader
            End Get
        End Property

        Public ReadOnly Property RowHeader As RowHeader
            Get
                Return _rowHeader
            End Get
        End Property

        Public ReadOnly Property ColumnFooter As ColumnFooter
            Get
                Return _columnFooter
            End Get
        End Property

        Public ReadOnly Property FilterBar As FilterBar
            Get
                Return _filterBar
            End Get
        End Property

        Public ReadOnly Property DefaultStyle As StyleInfo
            Get
                Return _defaultStyle
            End Get
        End Property

        Public ReadOnly Property SheetCornerStyle As StyleInfo
            Get
                Return _sheetCornerStyle
            End Get
        End Property

        Public ReadOnly Property ColumnFooterSheetCornerStyle As StyleInfo
            Get
                Return _columnFooterSheetCornerStyle
            End Get
        End Property

        Public ReadOnly Property FilterBarHeaderStyle As StyleInfo
            Get
                Return _filterBarHeaderStyle
            End Get
        End Property
#End Region

#Region "Rows and columns"
        Public Property RowCount As Integer
            Get
                Return _rowCount
            End Get
            Set(value As Integer)
                value = Math.Max(0, value)
                If value < _rowCount Then
                    DataArea.Store.Truncate(True, value) : DataArea.RowInfo.Truncate(value) : DataArea.TruncateSpans(True, value)
                    _rowHeader.Area.Store.Truncate(True, value) : _rowHeader.Area.RowInfo.Truncate(value)
                End If
                _rowCount = value
                If _activeRow >= _rowCount Then _activeRow = _rowCount - 1
                NotifyChanged(True)
            End Set
        End Property

        Public Property ColumnCount As Integer
            Get
                Return _columnCount
            End Get
            Set(value As Integer)
                value = Math.Max(0, value)
                If value < _columnCount Then
                    DataArea.Store.Truncate(False, value) : DataArea.ColInfo.Truncate(value) : DataArea.TruncateSpans(False, value)
                    _columnHeader.Area.Store.Truncate(False, value) : _columnHeader.Area.ColInfo.Truncate(value)
                End If
                _columnCount = value
                If _activeColumn >= _columnCount Then _activeColumn = _columnCount - 1
                NotifyChanged(True)
            End Set
        End Property

        ''' <summary>Inserts count empty rows before row.</summary>
        Public Sub AddRows(row As Integer, count As Integer)
            If count <= 0 Then Return
            row = Math.Max(0, Math.Min(row, _rowCount))
            ShiftRows(row, count)
            _rowCount += count
            NotifyChanged(True)
        End Sub

        ''' <summary>Removes count rows starting at row; the rows below move up.</summary>
        Public Sub RemoveRows(row As Integer, count As Integer)
            If row < 0 OrElse row >= _rowCount OrElse count <= 0 Then Return
            count = Math.Min(count, _rowCount - row)
            ShiftRows(row, -count)
            _rowCount -= count
            If _activeRow >= _rowCount Then _activeRow = _rowCount - 1
            NotifyChanged(True)
        End Sub

        Private Sub ShiftRows(row As Integer, count As Integer)
            DataArea.Store.Shift(True, row, count) : DataArea.RowInfo.Shift(row, count) : DataArea.ShiftSpans(True, row, count)
            _rowHeader.Area.Store.Shift(True, row, count) : _rowHeader.Area.RowInfo.Shift(row, count)
        End Sub

        Friend Sub AddColumns(column As Integer, count As Integer)
            If count <= 0 Then Return
            column = Math.Max(0, Math.Min(column, _columnCount))
            ShiftColumns(column, count)
            _columnCount += count
            NotifyChanged(True)
        End Sub

        Friend Sub RemoveColumns(column As Integer, count As Integer)
            If column < 0 OrElse column >= _columnCount OrElse count <= 0 Then Return
            count = Math.Min(count, _columnCount - column)
            ShiftColumns(column, -count)
            _columnCount -= count
            If _activeColumn >= _columnCount Then _activeColumn = _columnCount - 1
            NotifyChanged(True)
        End Sub

        Private Sub ShiftColumns(column As Integer, count As Integer)
            DataArea.Store.Shift(False, column, count) : DataArea.ColInfo.Shift(column, count) : DataArea.ShiftSpans(False, column, count)
            _columnHeader.Area.Store.Shift(False, column, count) : _columnHeader.Area.ColInfo.Shift(column, count)
            _columnFooter.Area.ColInfo.Shift(column, count)
        End Sub

        ''' <summary>Joins rowCount x columnCount cells into one, anchored at (row, column).</summary>
        Public Sub AddSpanCell(row As Integer, column As Integer, rowCount As Integer, columnCount As Integer)
            DataArea.SetSpan(row, column, rowCount, columnCount)
            NotifyChanged(False)
        End Sub

        ''' <summary>Clears the cells of a block: the values only (dataOnly) or also their settings.</summary>
        Public Sub ClearRange(row As Integer, column As Integer, rowCount As Integer, columnCount As Integer, dataOnly As Boolean)
            Dim r2 = row + rowCount - 1, c2 = column + columnCount - 1
            For r = Math.Max(0, row) To r2
                For c = Math.Max(0, column) To c2
                    Dim d = DataArea.Store.Find(r, c)
                    If d Is Nothing Then Continue For
                    If dataOnly Then
                        d.ClearData()
                    Else
                        d.Value = Nothing : d.Tag = Nothing : d.CellType = Nothing : d.Font = Nothing
                        d.ForeColor = Color.Empty : d.HAlign = Nothing : d.VAlign = Nothing : d.Locked = Nothing
                    End If
                Next
            Next
            NotifyChanged(False)
        End Sub

        ''' <summary>Starts a new printed page at row (break = True) or removes that page break.</summary>
        Public Sub SetRowPageBreak(row As Integer, break As Boolean)
            DataArea.RowInfo.GetOrAdd(row).PageBreak = break
        End Sub
#End Region

#Region "Active cell"
        Public Property ActiveRowIndex As Integer
            Get
                Return _activeRow
            End Get
            Set(value As Integer)
                _activeRow = Math.Max(-1, Math.Min(value, _rowCount - 1))
                NotifyChanged(False)
            End Set
        End Property

        Public Property ActiveColumnIndex As Integer
            Get
                Return _activeColumn
            End Get
            Set(value As Integer)
                _activeColumn = Math.Max(-1, Math.Min(value, _columnCount - 1))
                NotifyChanged(False)
            End Set
        End Property

        Public Sub SetActiveCell(row As Integer, column As Integer)
            _activeRow = Math.Max(-1, Math.Min(row, _rowCount - 1))
            _activeColumn = Math.Max(-1, Math.Min(column, _columnCount - 1))
            Owner?.ScrollIntoView(Me, _activeRow, _activeColumn)
            NotifyChanged(False)
        End Sub
#End Region

#Region "Lookups used by the spread"
        Friend Shared Function FormatValue(value As Object) As String
            If value Is Nothing OrElse TypeOf value Is DBNull OrElse TypeOf value Is Image Then Return ""
            Return Convert.ToString(value)
        End Function

        ''' <summary>The text of a column's header (its label).</summary>
        Friend Function ColumnLabel(column As Integer) As String
            If column < 0 Then Return ""
            Return FormatValue(_columnHeader.Area.Store.Find(_columnHeader.LabelRow, column)?.Value)
        End Function

        ''' <summary>The text shown in a column's header: the label, or the column's letter (A1) or number (R1C1).</summary>
        Friend Function ColumnHeaderText(column As Integer) As String
            Dim label = ColumnLabel(column)
            If label <> "" Then Return label
            If ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1 Then Return (column + 1).ToString()
            Dim s = "", n = column + 1
            While n > 0
                Dim m = (n - 1) Mod 26
                s = ChrW(AscW("A"c) + m) & s
                n = (n - 1) \ 26
            End While
            Return s
        End Function

        ''' <summary>Index of the column whose label or tag is the text; -1 if none.</summary>
        Friend Function FindColumn(label As String) As Integer
            For c = 0 To _columnCount - 1
                If String.Equals(ColumnLabel(c), label, StringComparison.Ordinal) Then Return c
            Next
            For c = 0 To _columnCount - 1
                Dim t = DataArea.ColInfo.Find(c)?.Tag
                If t IsNot Nothing AndAlso String.Equals(Convert.ToString(t), label, StringComparison.Ordinal) Then Return c
            Next
            Return -1
        End Function

        Private Function FindNamed(name As String) As NamedStyle
            Return Owner?.NamedStyles.Find(name)
        End Function

        ''' <summary>The chain of styles a data cell takes its unset settings from, nearest first.</summary>
        Private Iterator Function StyleChain(column As Integer) As IEnumerable(Of StyleInfo)
            Dim seen As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase)
            For Each name In {DataArea.ColInfo.Find(column)?.StyleName, DataArea.ColInfo.DefaultInfo.StyleName, DefaultStyleName}
                Dim ns = FindNamed(name)
                While ns IsNot Nothing AndAlso seen.Add(ns.Name)
                    Yield ns
                    ns = FindNamed(ns.Parent)
                End While
            Next
            Yield _defaultStyle
        End Function

        ''' <summary>The settings a data cell is drawn and edited with, after the cell, row, column and style cascade.</summary>
        Friend Function Resolve(row As Integer, column As Integer) As ResolvedStyle
            Dim d = DataArea.Store.Find(row, column)
            Dim ri = DataArea.RowInfo.Find(row), rd = DataArea.RowInfo.DefaultInfo
            Dim ci = DataArea.ColInfo.Find(column), cd = DataArea.ColInfo.DefaultInfo
            Dim res As New ResolvedStyle()
            Dim axes = {ri, ci, rd, cd}

            res.CellType = d?.CellType
            res.Font = d?.Font
            res.ForeColor = If(d Is Nothing, Color.Empty, d.ForeColor)
            Dim h = d?.HAlign, v = d?.VAlign, lk = d?.Locked
            For Each a In axes
                If a Is Nothing Then Continue For
                If res.CellType Is Nothing Then res.CellType = a.CellType
                If res.ForeColor.IsEmpty Then res.ForeColor = a.ForeColor
                If Not h.HasValue Then h = a.HAlign
                If Not v.HasValue Then v = a.VAlign
                If Not lk.HasValue Then lk = a.Locked
            Next
            Dim back = Color.Empty
            For Each s In StyleChain(column)
                If res.CellType Is Nothing Then res.CellType = s.CellType
                If res.Font Is Nothing Then res.Font = s.Font
                If res.ForeColor.IsEmpty Then res.ForeColor = s.ForeColor
                If back.IsEmpty Then back = s.BackColor
                If Not h.HasValue Then h = s.HAlign
                If Not v.HasValue Then v = s.VAlign
                If Not lk.HasValue Then lk = s.LockedValue
            Next
            res.BackColor = If(back.IsEmpty, Color.White, back)
            If res.ForeColor.IsEmpty Then res.ForeColor = Color.Black
            res.HAlign = If(h, CellHorizontalAlignment.General)
            res.VAlign = If(v, CellVerticalAlignment.General)
            res.Locked = If(lk, False)
            Return res
        End Function

        ''' <summary>Whether the user may edit a data cell.</summary>
        Friend Function CanEdit(row As Integer, column As Integer) As Boolean
            If row < 0 OrElse column < 0 OrElse row >= _rowCount OrElse column >= _columnCount Then Return False
            If OperationMode <> OperationMode.Normal AndAlso OperationMode <> OperationMode.RowMode Then Return False
            Dim st = Resolve(row, column)
            If Protect AndAlso st.Locked Then Return False
            Return st.CellType Is Nothing OrElse st.CellType.CanEdit
        End Function

        Friend Function RowHeight(row As Integer) As Single
            Return DataArea.RowInfo.Size(row, DefaultRowHeight)
        End Function

        Friend Function ColumnWidth(column As Integer) As Single
            Return DataArea.ColInfo.Size(column, DefaultColumnWidth)
        End Function

        Friend Function IsColumnVisible(column As Integer) As Boolean
            Return DataArea.ColInfo.IsVisible(column)
        End Function

        Friend Function RowHeaderWidth() As Integer
            If _rowHeader.Area.OwnColumnCount <= 0 Then Return 0
            Dim w As Single = 0
            For c = 0 To _rowHeader.Area.OwnColumnCount - 1
                w += _rowHeader.Area.ColInfo.Size(c, DefaultRowHeaderWidth)
            Next
            Return CInt(w)
        End Function

        Friend Function ColumnHeaderHeight() As Integer
            Dim h As Single = 0
            For r = 0 To _columnHeader.Area.OwnRowCount - 1
                h += _columnHeader.Area.RowInfo.Size(r, DefaultRowHeight)
            Next
            Return CInt(h)
        End Function

        ''' <summary>The height a row needs for the text of its visible cells.</summary>
        Friend Function PreferredRowHeight(row As Integer) As Single
            Dim best As Single = 0
            Using bmp As New Bitmap(1, 1), g = Graphics.FromImage(bmp)
                For c = 0 To _columnCount - 1
                    If Not IsColumnVisible(c) Then Continue For
                    Dim d = DataArea.Store.Find(row, c)
                    If d Is Nothing OrElse d.Value Is Nothing Then Continue For
                    Dim st = Resolve(row, c)
                    Dim font = If(st.Font, If(Owner?.Font, Control.DefaultFont))
                    Dim img = TryCast(d.Value, Image)
                    Dim h As Single
                    If img IsNot Nothing Then
                        h = img.Height
                    Else
                        Dim text = FormatValue(d.Value)
                        Dim wrap = st.CellType IsNot Nothing AndAlso st.CellType.WrapText
                        Dim keep = st.CellType IsNot Nothing AndAlso st.CellType.KeepLineBreaks
                        If Not keep Then text = text.Replace(vbCrLf, " ").Replace(vbLf, " ")
                        If text = "" Then text = " "
                        Using sf As New StringFormat()
                            If Not wrap Then sf.FormatFlags = StringFormatFlags.NoWrap
                            h = g.MeasureString(text, font, If(wrap, Math.Max(1, CInt(ColumnWidth(c)) - 4), 100000), sf).Height
                        End Using
                    End If
                    best = Math.Max(best, h + 4)
                Next
            End Using
            Return If(best <= 0, DataArea.RowInfo.Size(-1, DefaultRowHeight), best)
        End Function

        ''' <summary>The span a cell belongs to, Nothing if the cell stands alone.</summary>
        Friend Function SpanAt(row As Integer, column As Integer) As SpanInfo
            Return DataArea.FindSpanCovering(row, column)
        End Function

        Friend Function CellValue(row As Integer, column As Integer) As Object
            Return DataArea.Store.Find(row, column)?.Value
        End Function

        Friend Function HasPageBreak(row As Integer) As Boolean
            Dim a = DataArea.RowInfo.Find(row)
            Return a IsNot Nothing AndAlso a.PageBreak
        End Function

        Friend ReadOnly Property HeaderStyle As StyleInfo
            Get
                Return _columnHeader.Area.Style
            End Get
        End Property

        Friend ReadOnly Property RowHeaderStyle As StyleInfo
            Get
                Return _rowHeader.Area.Style
            End Get
        End Property
#End Region

    End Class

    ''' <summary>The settings a cell ends up with after the style cascade.</summary>
    Friend NotInheritable Class ResolvedStyle
        Public CellType As BaseCellType
        Public Font As Font
        Public ForeColor As Color
        Public BackColor As Color
        Public HAlign As CellHorizontalAlignment
        Public VAlign As CellVerticalAlignment
        Public Locked As Boolean
    End Class

    ''' <summary>The sheets of a spread.</summary>
    Public Class SheetViewCollection
        Private ReadOnly _owner As FpSpread
        Friend ReadOnly Items As New List(Of SheetView)

        Friend Sub New(owner As FpSpread)
            _owner = owner
        End Sub

        Public Sub AddRange(sheets As SheetView())
            For Each s In sheets
                If s Is Nothing Then Continue For
                s.Owner = _owner
                Items.Add(s)
            Next
            _owner.SheetChanged(Nothing, True)
        End Sub

        Default Public ReadOnly Property Item(index As Integer) As SheetView
            Get
                Return Items(index)
            End Get
        End Property
    End Class

End Namespace
