Imports cspModCommon

''' <summary>
''' Master-setting tab 기간설정: the claim split periods (청구분리기간) of a month, the periods that
''' the 기타 tab's option "청구분리기간으로 기간설정" (영수증기간) refers to. Each period is one
''' baselist row: bl_gubun '청구분리기간', bl_code = first day ("01"), bl_myung = last day ("15").
''' No rows means one period, the whole month.
''' </summary>
Public Class UserMS_기간설정
    Implements IMasterSetting

    Private Const Gubun As String = "청구분리기간"

    Public Sub Load_Data() Implements IMasterSetting.Load_Data
        dgvPeriod.Rows.Clear()
        Dim periods = BaseListData.GetList("bl_code, bl_myung", "AND bl_gubun = '" & Gubun & "'").
                          OrderBy(Function(m) Val(m.code)).ToList
        For Each m In periods
            dgvPeriod.Rows.Add(CInt(Val(m.code)), CInt(Val(m.myung)))
        Next
    End Sub

    Public Sub Save_Data() Implements IMasterSetting.Save_Data
        dgvPeriod.EndEdit()

        Dim periods As New List(Of Tuple(Of Integer, Integer))
        For Each row As DataGridViewRow In dgvPeriod.Rows
            If row.IsNewRow Then Continue For
            Dim sStart As String = Trim(row.Cells(colStart.Index).Value & "")
            Dim sEnd As String = Trim(row.Cells(colEnd.Index).Value & "")
            If sStart = "" AndAlso sEnd = "" Then Continue For

            Dim nStart, nEnd As Integer
            If Not Integer.TryParse(sStart, nStart) OrElse Not Integer.TryParse(sEnd, nEnd) OrElse
               nStart < 1 OrElse nEnd > 31 OrElse nStart > nEnd Then
                Msg("청구분리기간(" & sStart & " ~ " & sEnd & ")이 올바르지 않습니다." & vbCrLf & "1일부터 31일 사이로 시작일이 종료일보다 늦지 않게 입력하세요." & vbCrLf & "기간설정은 저장되지 않았습니다.", MessageBoxButtons.OK, 1, "")
                Return
            End If
            periods.Add(Tuple.Create(nStart, nEnd))
        Next

        periods = periods.OrderBy(Function(p) p.Item1).ToList
        For i As Integer = 1 To periods.Count - 1
            If periods(i).Item1 <= periods(i - 1).Item2 Then
                Msg("청구분리기간이 서로 겹칩니다. (" & periods(i - 1).Item1 & "~" & periods(i - 1).Item2 & ", " & periods(i).Item1 & "~" & periods(i).Item2 & ")" & vbCrLf & "기간설정은 저장되지 않았습니다.", MessageBoxButtons.OK, 1, "")
                Return
            End If
        Next

        ' The old periods are removed first, so a deleted row leaves no entry behind.
        clsBaseList.Delete(Gubun)
        For Each p In periods
            clsBaseList.Replace(Gubun, Format(p.Item1, "00"), Format(p.Item2, "00"))
        Next
    End Sub
End Class
