' Settings page for the 진료실 section of the master-setting screen. Load_Data copies values from
' BaseListR into check boxes, a number box, a spread and the 초진차트 text boxes, and Save_Data writes
' them back through clsBaseList, deleting a key rather than storing an empty or zero value. The
' 초진차트 item names depend on the doctor selected in cmbFCJinchal, so changing that selection
' reloads the text boxes, but only once the parent frmMasterSetting reports LoadChk. The
' constructor fills that combo only when modCommon.myCon is open.
Imports cspModCommon

Public Class UserMS_진료실
    Implements IMasterSetting

    Public Sub New()
        ' 이 호출은 디자이너에 필요합니다.
        InitializeComponent()

        ' InitializeComponent() 호출 뒤에 초기화 코드를 추가하십시오.
        If modCommon.myCon Is Nothing OrElse modCommon.myCon.State <> ConnectionState.Open Then Return
        ComboSet_Doctor(cmbFCJinchal, Date.Now.ToString("yyyyMMdd"), True, True, False)
        cmbFCJinchal.SelectedValue = 0
    End Sub

    Public Sub Load_Data() Implements IMasterSetting.Load_Data

        ' Resets the selection to the first entry so FirstChartHangmokSet, called at the end,
        ' reads the names for that entry.
        cmbFCJinchal.SelectedIndex = 0

        chk로딩표시안함.Checked = BaseListR.진료실로딩표시X
        chk산정특례특정기호X.Checked = BaseListR.진료실.산정특례특정기호X
        chk환자수표시안함.Checked = BaseListR.진료실.환자수표시안함
        chk타과선택.Checked = BaseListR.진료실.타과선택
        chk원내체크해제.Checked = BaseListR.진료실.약수가조회_원내체크해제
        chk달력색상표시.Checked = BaseListR.진료실.달력색상표시
        chk달력색상항상표시.Checked = BaseListR.진료실.달력색상항상표시
        chk진료실_이전입원으로저장.Checked = BaseListR.진료실.이전입원으로저장
        chk진료실_과거력명칭그대로.Checked = BaseListR.진료실.과거력_명칭그대로
        chk진료실_통계메뉴사용.Checked = BaseListR.진료실.통계메뉴사용

        chk지원실처리여부체크안함.Checked = BaseListR.진료실.지원실처리여부체크안함
        ' A value of 0 here matches Save_Data, which deletes the key instead of storing "0".
        iiPRNEndDay.Value = BaseListR.진료실.PRN종료일수
        chk묶음중지약수가알림.Checked = BaseListR.진료실.묶음중지약수가알림

        chkNoMsg_정맥수액.Checked = BaseListR.진료실.NoMsg_정맥수액

        '처방내역 구분
        MasterSettingLib.SpreadClear(spr진료실_구분.Sheets(0))
        ' The spread's first column is what SSSave_ListVal later joins and saves.
        MasterSettingLib.ListLoad_Spread_FromDic(spr진료실_구분.Sheets(0), BaseListR.진료실.dic처방내역구분)

        '초진차트
        FirstChartHangmokSet()

    End Sub

    Public Sub Save_Data() Implements IMasterSetting.Save_Data
        ' Deletes the key, then stores column 0 of the spread joined with "|". For example, cells
        ' "A" and "B" are saved as "A|B".
        Dim SSSave_ListVal = Sub(gubun As String, code As String)
                                 clsBaseList.Delete(gubun, code)
                                 Dim xLst As List(Of String) = MasterSettingLib.CellStringToList(spr진료실_구분.Sheets(0), 0)
                                 clsBaseList.Replace(gubun, code, Join(xLst.ToArray, "|"))
                             End Sub

        MasterSettingLib.CheckBoxSaveFunc(chk산정특례특정기호X, "진료실", "산정특례특정기호X")
        MasterSettingLib.CheckBoxSaveFunc(chk로딩표시안함, "진료실", "로딩표시안함")
        MasterSettingLib.CheckBoxSaveFunc(chk환자수표시안함, "진료실", "환자수표시안함")
        MasterSettingLib.CheckBoxSaveFunc(chk타과선택, "진료실", "타과선택")
        MasterSettingLib.CheckBoxSaveFunc(chk원내체크해제, "진료실", "약수가조회_원내체크해제")
        MasterSettingLib.CheckBoxSaveFunc(chk달력색상표시, "진료실", "달력색상표시")
        MasterSettingLib.CheckBoxSaveFunc(chk달력색상항상표시, "진료실", "달력색상항상표시")
        MasterSettingLib.CheckBoxSaveFunc(chk진료실_이전입원으로저장, "진료실", "이전입원으로저장")
        MasterSettingLib.CheckBoxSaveFunc(chk진료실_과거력명칭그대로, "진료실", "과거력명칭그대로")
        MasterSettingLib.CheckBoxSaveFunc(chk진료실_통계메뉴사용, "진료실", "통계메뉴사용")

        MasterSettingLib.CheckBoxSaveFunc(chk지원실처리여부체크안함, "진료실", "지원실처리여부체크안함")
        MasterSettingLib.CheckBoxSaveFunc(chk묶음중지약수가알림, "진료실", "묶음중지약수가알림")

        MasterSettingLib.CheckBoxSaveFunc(chkNoMsg_정맥수액, "진료실", "NoMsg_정맥수액")


        '처방내역 구분
        SSSave_ListVal("진료실", "구분")

        ' Zero is treated as unset, so the key is removed instead of saved.
        Dim x As Integer = iiPRNEndDay.Value
        If x = 0 Then
            clsBaseList.Delete("진료실", "PRN종료일수")
        Else
            clsBaseList.Replace("진료실", "PRN종료일수", CStr(x))
        End If

        '초진차트
        FirstChartSettingSave()

    End Sub
    Private Sub FirstChartSettingSave()
        Dim CC As String = Trim(txtCC.Text)
        Dim PI As String = Trim(txtPI.Text)
        Dim PHx As String = Trim(txtPHx.Text)
        Dim SHx As String = Trim(txtSHx.Text)
        Dim FHx As String = Trim(txtFHx.Text)
        Dim ROS As String = Trim(txtROS.Text)
        Dim PLAN As String = Trim(txtPLAN.Text)

        ' The selected doctor value decides the storage layout. An empty value uses one key per
        ' item, and any other value uses one combined key named after it.
        Dim CBval As String = CStr(csCombo.SelectedValue(cmbFCJinchal, 0))

        ' With no doctor value, each of the seven items is stored or deleted under its own name,
        ' such as "CC" or "PI".
        If CBval = "" Then
            If CC = "" Then
                clsBaseList.Delete("초진차트항목이름", "CC")
            Else
                clsBaseList.Replace("초진차트항목이름", "CC", CC)
            End If

            If PI = "" Then
                clsBaseList.Delete("초진차트항목이름", "PI")
            Else
                clsBaseList.Replace("초진차트항목이름", "PI", PI)
            End If

            If PHx = "" Then
                clsBaseList.Delete("초진차트항목이름", "PHx")
            Else
                clsBaseList.Replace("초진차트항목이름", "PHx", PHx)
            End If

            If SHx = "" Then
                clsBaseList.Delete("초진차트항목이름", "SHx")
            Else
                clsBaseList.Replace("초진차트항목이름", "SHx", SHx)
            End If

            If FHx = "" Then
                clsBaseList.Delete("초진차트항목이름", "FHx")
            Else
                clsBaseList.Replace("초진차트항목이름", "FHx", FHx)
            End If

            If ROS = "" Then
                clsBaseList.Delete("초진차트항목이름", "ROS")
            Else
                clsBaseList.Replace("초진차트항목이름", "ROS", ROS)
            End If

            If PLAN = "" Then
                clsBaseList.Delete("초진차트항목이름", "PLAN")
            Else
                clsBaseList.Replace("초진차트항목이름", "PLAN", PLAN)
            End If

        Else
            ' When all seven boxes are blank, the doctor's entry is removed instead of saving a
            ' string of separators.
            If CC = "" AndAlso PI = "" AndAlso PHx = "" AndAlso SHx = "" AndAlso FHx = "" AndAlso ROS = "" AndAlso PLAN = "" Then
                clsBaseList.Delete("초진차트항목이름", CBval)
            Else
                ' Fields are stored in the fixed order CC, PI, PHx, SHx, FHx, ROS, PLAN. For
                ' example, CC "Pain" with the rest blank is saved as "Pain||||||".
                clsBaseList.Replace("초진차트항목이름", CBval, String.Format("{0}|{1}|{2}|{3}|{4}|{5}|{6}", CC, PI, PHx, SHx, FHx, ROS, PLAN))
            End If
        End If
    End Sub

    Private Sub cmbFCKwamok_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbFCJinchal.SelectedIndexChanged
        Dim fm = CType(Me.ParentForm, frmMasterSetting)
        ' Under Mono the combo fills in the constructor, before the control sits on the form.
        If fm IsNot Nothing AndAlso fm.LoadChk Then
            FirstChartHangmokSet()
        End If
    End Sub

    Private Sub FirstChartHangmokSet()
        Dim CBval As String = CStr(csCombo.SelectedValue(cmbFCJinchal, 0))
        ' Uses the same selected-value key as FirstChartSettingSave, so the boxes show what was
        ' last saved for this selection.
        Dim tmp = BaseListR.초진차트H(CBval)

        txtCC.Text = tmp.CC
        txtPI.Text = tmp.PI
        txtPHx.Text = tmp.PHx
        txtSHx.Text = tmp.SHx
        txtFHx.Text = tmp.FHx
        txtROS.Text = tmp.ROS
        txtPLAN.Text = tmp.PLAN
    End Sub


End Class
