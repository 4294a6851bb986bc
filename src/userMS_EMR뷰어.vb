' Loads and saves two default query-period choices: each option is checked when its stored value
' matches, and saving writes that value or deletes the entry.
Imports cspModCommon

Public Class userMS_EMR뷰어
    Implements IMasterSetting

    Public Sub Load_Data() Implements IMasterSetting.Load_Data
        optViewer외래_최초내원일.Checked = BaseListR.EMR뷰어.기본조회기간_외래 = "최초내원일"
        optViewer입원_입원일.Checked = BaseListR.EMR뷰어.기본조회기간_입원 = "입원일"
    End Sub

    Public Sub Save_Data() Implements IMasterSetting.Save_Data
        If optViewer외래_최초내원일.Checked Then
            clsBaseList.Replace("EMR뷰어", "기본조회기간(외래)", "최초내원일")
        Else
            ' Deleting leaves no entry, so Load_Data later shows this option unchecked.
            clsBaseList.Delete("EMR뷰어", "기본조회기간(외래)")
        End If
        If optViewer입원_입원일.Checked Then
            clsBaseList.Replace("EMR뷰어", "기본조회기간(입원)", "입원일")
        Else
            clsBaseList.Delete("EMR뷰어", "기본조회기간(입원)")
        End If
    End Sub
End Class
