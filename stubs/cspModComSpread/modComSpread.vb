' Stand-in for the maker's spread helper library cspModComSpread: moving a row of a sheet and the spreads' cursor.
Imports FarPoint.Win.Spread

Namespace Global.cspModComSpread

    Public Module modComSpread

        ''' <summary>
        ''' Moves the active row of a sheet one row up (up = True) or down, swapping the cells' values and tags
        ''' and the row tags with the neighbouring row; the active cell moves with the row.
        ''' </summary>
        Public Sub SpreadRow_UPandDown(sheet As SheetView, up As Boolean)
            If sheet Is Nothing Then Return
            Dim r = sheet.ActiveRowIndex
            Dim other = If(up, r - 1, r + 1)
            If r < 0 OrElse r >= sheet.RowCount OrElse other < 0 OrElse other >= sheet.RowCount Then Return

            For c = 0 To sheet.ColumnCount - 1
                Dim a = sheet.Cells(r, c), b = sheet.Cells(other, c)
                Dim v = a.Value, t = a.Tag
                a.Value = b.Value : a.Tag = b.Tag
                b.Value = v : b.Tag = t
            Next
            Dim rowTag = sheet.Rows(r).Tag
            sheet.Rows(r).Tag = sheet.Rows(other).Tag
            sheet.Rows(other).Tag = rowTag

            sheet.SetActiveCell(other, sheet.ActiveColumnIndex)
        End Sub

        ''' <summary>Gives every spread on a form (or other container) the arrow cursor.</summary>
        Public Sub SpreadSetCursor(owner As Control)
            If owner Is Nothing Then Return
            For Each ctl As Control In owner.Controls
                If TypeOf ctl Is FpSpread Then ctl.Cursor = Cursors.Arrow
                If ctl.HasChildren Then SpreadSetCursor(ctl)
            Next
        End Sub

    End Module

    ''' <summary>The library's class; the program imports it (its shared members) and calls nothing on it.</summary>
    Public Class clsModComSpread
    End Class

End Namespace
