' Settings panel that shows the stored notUseAutoProgress flag in a checkbox on load and writes
' the checkbox back on save.
Imports cspModCommon

Public Class UserMS_정신과
    Implements IMasterSetting

    Public Sub Load_Data() Implements IMasterSetting.Load_Data

        chkNotUseAutoProgress.Checked = modCommon.BaseListR.정신과.notUseAutoProgress
    End Sub

    Public Sub Save_Data() Implements IMasterSetting.Save_Data
        MasterSettingLib.CheckBoxSaveFunc(chkNotUseAutoProgress, "정신과", "notUseAutoProgress")

    End Sub
End Class
