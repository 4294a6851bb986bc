' Presents positioned text items on a spread sheet as a grid. Header row 0 holds x values, header
' column 0 holds y values, and each data cell shows an item's text while keeping the item model in
' its Tag. DataLoad reads stored XML through the repository and lays the items out by distinct
' coordinates. ShowEdit lets the user change one cell through an edit dialog, and
' GetXmlText_FromSpread turns the grid back into XML. Clear runs first in both the constructor and
' DataLoad, so each load starts from a fresh grid.
Imports cspModCommon

Class CustomNamePrintView
    Public ReadOnly Property Sv As FarPoint.Win.Spread.SheetView

    Public Sub New(sv As FarPoint.Win.Spread.SheetView)
        _Sv = sv
        Clear()
    End Sub

    ''' <summary>
    ''' Shrinks the sheet to the single header row and column, then inserts five empty data rows and
    ''' columns, leaving a 6 by 6 grid.
    ''' </summary>
    Public Sub Clear()
        Sv.RowCount = 1
        Sv.ColumnCount = 1

        For i = 1 To 5
            AddRow(i)
            AddColumn(i)
        Next
    End Sub

    ''' <summary>
    ''' Scans header row 0 from column 1 and returns the first column whose value equals x, or -1
    ''' when none matches; GetRow_FromY does the same down header column 0.
    ''' </summary>
    Private Function GetCol_FromX(x As Integer) As Integer
        For i = 1 To Sv.ColumnCount - 1
            If Sv.Cells(0, i).Value = x Then Return i
        Next
        Return -1
    End Function

    Private Function GetRow_FromY(y As Integer) As Integer
        For i = 1 To Sv.RowCount - 1
            If Sv.Cells(i, 0).Value = y Then Return i
        Next
        Return -1
    End Function

    ''' <summary>
    ''' A blank header yields the sentinel -999, which GetXmlText_FromSpread treats as a missing
    ''' position.
    ''' </summary>
    Private Function GetX_FromCol(col As Integer) As Single
        If Sv.Cells(0, col).Text?.Trim = "" Then Return -999
        Return Sv.Cells(0, col).Value
    End Function

    Private Function GetY_FromRow(row As Integer) As Single
        If Sv.Cells(row, 0).Text?.Trim = "" Then Return -999
        Return Sv.Cells(row, 0).Value
    End Function

    ''' <summary>
    ''' Reapplied after each insert so every data cell, including new ones, stays left-aligned and
    ''' locked; skipped while no data row or column exists.
    ''' </summary>
    Private Sub SetCellsSetting()
        Dim row = Sv.RowCount - 1
        Dim col = Sv.ColumnCount - 1

        If row >= 1 AndAlso col >= 1 Then
            With Sv.Cells(1, 1, Sv.RowCount - 1, Sv.ColumnCount - 1)
                .HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
                .Locked = True
            End With
        End If

    End Sub

    Friend Sub AddColumn(column As Integer)
        Sv.Columns.Add(column, 1)
        Sv.Columns.Item(column).Width = 100
        Sv.Columns.Item(column).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Sv.Columns.Item(column).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        SetCellsSetting()
    End Sub

    Friend Sub AddRow(row As Integer)
        Sv.Rows.Add(row, 1)
        Sv.Rows.Item(row).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Sv.Rows.Item(row).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        SetCellsSetting()
    End Sub

    Friend Sub RemoveColumn(column As Integer)
        ' The header column is never removed, and RemoveRow likewise keeps the header row.
        If Sv.ColumnCount = 1 Then Return
        Sv.Columns.Remove(column, 1)
    End Sub

    Friend Sub RemoveRow(column As Integer)
        If Sv.RowCount = 1 Then Return
        Sv.Rows.Remove(column, 1)
    End Sub

    Friend Sub DataLoad(code As String)
        Clear()

        ' Single quotes in the code are doubled before it is embedded in the filter string.
        Dim list = CustomNamePrintRepository.GetNpList_FromXml(BaseListData.GetModel("bl_etc1",
                                          String.Format("AND bl_gubun = 'CustomNameBandPrint' AND bl_code = '{0}' ", If(code, "").Replace("'", "''"))).etc1?.Trim)

        If list.Count = 0 Then Return

        ' X values become columns in ascending order and y values become rows in descending order,
        ' each listed once.
        Dim xList = list.OrderBy(Function(np) np.xValue).Select(Function(np) np.xValue).Distinct.ToList()
        Dim yList = list.OrderByDescending(Function(np) np.yValue).Select(Function(np) np.yValue).Distinct.ToList()

        ' Columns are inserted ahead of the five left by Clear; with three distinct x values they
        ' land at columns 1 to 3 and the sheet ends with 9 columns.
        For i = 1 To xList.Count
            AddColumn(i)
            Sv.Cells(0, i).Value = xList(i - 1)
        Next

        For i = 1 To yList.Count
            AddRow(i)
            Sv.Cells(i, 0).Value = yList(i - 1)
        Next

        For Each np In list
            Dim row = GetRow_FromY(np.yValue)
            Dim column = GetCol_FromX(np.xValue)

            ' Items whose coordinates match no header are left off the grid.
            If row = -1 OrElse column = -1 Then Continue For

            Sv.Cells(row, column).Value = np.text
            Sv.Cells(row, column).Tag = np
        Next

    End Sub

    Friend Sub ShowEdit(row As Integer, col As Integer)
        ' Header cells cannot be edited; a cell without a model starts the dialog with a new one.
        If row = 0 OrElse col = 0 Then Return

        Dim np = New CustomNamePrintModel
        If TypeOf Sv.Cells(row, col).Tag Is CustomNamePrintModel Then
            np = Sv.Cells(row, col).Tag
        End If

        With New FrmCustomNameBandEdit With {.np = np}
            .ShowDialog()
            np = .np
        End With

        If np.hasEdit Then
            SetCell(np, row, col)
        End If
    End Sub

    Private Sub SetCell(np As CustomNamePrintModel, row As Integer, column As Integer)
        Sv.Cells(row, column).Value = np.text
        ' Clearing the text also replaces the model with a blank one.
        Sv.Cells(row, column).Tag = If(np.text <> "", np, New CustomNamePrintModel)
    End Sub

    Friend Function GetXmlText_FromSpread() As String
        Dim npList = New List(Of CustomNamePrintModel)
        Dim hasText = Function(cell As FarPoint.Win.Spread.Cell) cell.Text?.Trim <> ""

        ''col 0, row 0은 정보가 없으므로 제외한다.
        For row = 1 To Sv.RowCount - 1
            For col = 1 To Sv.ColumnCount - 1
                Dim cell = Sv.Cells(row, col)
                ' Only cells holding both visible text and a model are exported, and their x and y
                ' are re-read from the headers so header edits take effect.
                If hasText(cell) AndAlso TypeOf (cell.Tag) Is CustomNamePrintModel Then
                    Dim x = GetX_FromCol(col)
                    Dim y = GetY_FromRow(row)

                    If x = -999 OrElse y = -999 Then
                        ' Reports the sheet indexes plus one, so cell (row 2, col 3) is shown as
                        ' x: 4 y: 3.
                        MsgBox(String.Format("x: {0}   y: {1} 위치 값을 입력하세요.", col + 1, row + 1))
                        Return Nothing
                    End If

                    ' The cell's own model is updated in place before being added to the list.
                    Dim np As CustomNamePrintModel = cell.Tag
                    np.xValue = x
                    np.yValue = y

                    npList.Add(np)
                End If
            Next
        Next
        Return CustomNamePrintRepository.GetXml_FromNpList(npList)
    End Function
End Class
