' A settings panel for the reception-room section. Load_Data fills checkboxes, text boxes, a combo
' and a spread sheet from BaseListR.접수실. Save_Data writes the controls back under the "접수실" key
' through clsBaseList.Replace.
Imports FarPoint.Win
Imports FarPoint.Win.Spread
Imports cspModCommon

Public Class userMS_접수실
    Implements IMasterSetting

    Public Sub Load_Data() Implements IMasterSetting.Load_Data
        ' A stored value other than "1" or "2" leaves neither checkbox set.
        If BaseListR.접수실.예약구분 = "1" Then
            chkYkT1.Checked = True
        ElseIf BaseListR.접수실.예약구분 = "2" Then
            chkYkT2.Checked = True
        End If
        txtBohunID.Text = BaseListR.접수실.보훈아이디
        txtBohunPW.Text = BaseListR.접수실.보훈패스워드
        With cmbYeyakPnum.Items
            .Clear()
            .Add("")
            .Add("12")
            .Add("6")
            .Add("4")
            .Add("3")
            .Add("2")
            .Add("1")
        End With
        cmbYeyakPnum.SelectedItem = BaseListR.접수실.예약인원

        ' The sheet is cleared first so rows from an earlier load do not remain.
        SpreadClear(sprJGubun.Sheets(0))
        chk접수구분사용.Checked = BaseListR.접수실.접수구분.사용
        ListLoad_Spread_FromList(sprJGubun.Sheets(0), BaseListR.접수실.접수구분.list)

    End Sub

    Public Sub New()
        InitializeComponent()
    End Sub

    Public Sub Save_Data() Implements IMasterSetting.Save_Data
        ' An unchecked chkYkT1 always saves "2", even when neither box was set on load.
        If chkYkT1.Checked Then
            clsBaseList.Replace("접수실", "예약구분", "1")
        Else
            clsBaseList.Replace("접수실", "예약구분", "2")
        End If
        clsBaseList.Replace("접수실", "예약인원", CStr(cmbYeyakPnum.SelectedItem))

        clsBaseList.Replace("접수실", "보훈아이디", txtBohunID.Text)
        clsBaseList.Replace("접수실", "보훈패스워드", txtBohunPW.Text)

        clsBaseList.Replace("접수실", "접수구분사용", If(chk접수구분사용.Checked, "1", ""))

        JupsuGubunSave()

    End Sub

    Private Sub JupsuGubunSave()
        Dim gubunList As List(Of String) = CellStringToList(sprJGubun.Sheets(0), 0)
        Dim l_useyn = If(chk접수구분사용.Checked, "1", "")
        ' Rows "A" and "B" in column 0 become "A" vbCrLf "B", saved with the use flag.
        Dim l_list = Join(gubunList.ToArray(), vbCrLf)
        clsBaseList.Replace("접수실", "접수구분", l_useyn, l_list)
    End Sub

End Class
