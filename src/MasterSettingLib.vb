' Moves strings between the first column of a FarPoint Spread sheet and lists or key-ordered
' dictionaries, clears that column, and reads non-blank trimmed cells back. A checkbox helper
' calls clsBaseList.Replace when checked and Delete otherwise.
Imports cspModCommon

Public Module MasterSettingLib
    Public Sub ListLoad_Spread_FromList(sv As FarPoint.Win.Spread.SheetView, list As List(Of String))
        For i As Integer = 0 To list.Count - 1 Step 1
            ' Rows past list.Count keep their old values unless SpreadClear ran first.
            sv.Cells(i, 0).Value = list(i)
        Next
    End Sub
    Public Sub ListLoad_Spread_FromDic(sv As FarPoint.Win.Spread.SheetView, dic As Dictionary(Of Integer, String))
        ' Keys {3:"c",1:"a"} fill rows "a","c", so key gaps leave no blank rows.
        Dim list As List(Of String) = dic.OrderBy(Function(s) s.Key).Select(Function(s) s.Value).ToList
        ListLoad_Spread_FromList(sv, list)
    End Sub
    Public Sub SpreadClear(sv As FarPoint.Win.Spread.SheetView)
        ' A column count of 1 clears only column 0, across every row.
        sv.ClearRange(0, 0, sv.RowCount, 1, True)
    End Sub
    Public Sub CheckBoxSaveFunc(myCheckbox As DevComponents.DotNetBar.Controls.CheckBoxX, Code As String, Myung As String)
        If myCheckbox.Checked Then
            clsBaseList.Replace(Code, Myung)
        Else
            clsBaseList.Delete(Code, Myung)
        End If
    End Sub
    Public Function CellStringToList(sv As FarPoint.Win.Spread.SheetView, Optional col As Integer = 0) As List(Of String)
        Dim result As New List(Of String)
        For i As Integer = 0 To sv.RowCount - 1 Step 1
            Dim tt As String = Trim(sv.Cells(i, col).Value)
            ' Empty and whitespace-only cells are skipped, so list indexes need not match row
            ' numbers.
            If tt <> "" Then
                result.Add(tt)
            End If
        Next
        Return result
    End Function

End Module
