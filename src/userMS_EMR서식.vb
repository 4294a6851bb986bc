' Settings panel for EMR서식 options: Load_Data copies four stored values into controls and
' Save_Data writes them back, deleting a key instead of storing zero.
Imports cspModCommon

Public Class userMS_EMR서식
    Implements IMasterSetting

    Public Sub Load_Data() Implements IMasterSetting.Load_Data
        Dim nValue As Double = modCommon.BaseListR.EMR서식.new클릭변환높이비율
        ' A stored ratio of 0 is shown as 1, so saving without edits writes 1 rather than deleting
        ' the key.
        diNew클릭변환높이비율.Value = If(nValue = 0, 1, nValue)
        chkTabletPC.Checked = modCommon.BaseListR.EMR서식.tabletPC사용
        chk서식등록출력시저장.Checked = modCommon.BaseListR.EMR서식.서식등록출력시저장
        ii서식리스트조회년도.Value = modCommon.BaseListR.EMR서식.서식리스트조회년도
    End Sub

    Public Sub Save_Data() Implements IMasterSetting.Save_Data
        Dim nValue As Double = diNew클릭변환높이비율.Value
        If nValue = 0 Then
            clsBaseList.Delete("EMR서식", "new클릭변환높이비율")
        Else
            clsBaseList.Replace("EMR서식", "new클릭변환높이비율", CStr(nValue))
        End If

        MasterSettingLib.CheckBoxSaveFunc(chkTabletPC, "EMR서식", "TabletPC사용")
        MasterSettingLib.CheckBoxSaveFunc(chk서식등록출력시저장, "EMR서식", "서식등록출력시저장")

        Dim nYear As Integer = ii서식리스트조회년도.Value
        ' A year of 0 removes the key rather than saving 0.
        If nYear = 0 Then
            clsBaseList.Delete("EMR서식", "서식리스트조회년도")
        Else
            clsBaseList.Replace("EMR서식", "서식리스트조회년도", CStr(nYear))
        End If
    End Sub
End Class
