' Settings panel where each checkbox mirrors whether a key exists: checked saves the key with
' value "Y", unchecked deletes it, so only presence matters, never the stored value.
Imports cspModCommon

Public Class userMS_청구
    Implements IMasterSetting

    Public Sub Load_Data() Implements IMasterSetting.Load_Data
        chkEClick.Checked = clsBaseList.Exists("청구", "LIC")
        chkMaxIlto.Checked = clsBaseList.Exists("계산", "최대일투")

    End Sub

    Public Sub Save_Data() Implements IMasterSetting.Save_Data
        If chkEClick.Checked = True Then
            clsBaseList.Replace("청구", "LIC", "Y")
        Else
            clsBaseList.Delete("청구", "LIC")
        End If

        If chkMaxIlto.Checked = True Then
            clsBaseList.Replace("계산", "최대일투", "Y")
        Else
            clsBaseList.Delete("계산", "최대일투")
        End If
    End Sub
End Class
