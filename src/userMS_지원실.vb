' Moves support-room and optometry settings between the stored configuration and this control's
' check boxes, text boxes and two spread sheets. Load_Data reads every value from BaseListR, and
' Save_Data writes each control back through clsBaseList under a section name and key. Some keys
' are read from one property and saved under a different section or key name, so the two methods
' must be changed together. The two spread lists are rewritten in full by Optometry_HangmokSave.
Imports cspModCommon
Imports cspModCommon.modCommon
Imports FarPoint.Win.Spread.CellType

Public Class userMS_지원실
    Implements IMasterSetting

    Public Sub Load_Data() Implements IMasterSetting.Load_Data
        txt지원실_PacsGubun.Text = BaseListR.지원실.PACS구분
        chk주사실.Checked = BaseListR.지원실.대기자.주사실
        chk물리치료실.Checked = BaseListR.지원실.대기자.물리치료실
        chk투석실.Checked = BaseListR.지원실.대기자.투석실
        chk한방물리치료실.Checked = BaseListR.지원실.대기자.한방물리치료실
        chk한방검사실.Checked = BaseListR.지원실.대기자.한방검사실
        chk침구실.Checked = BaseListR.지원실.대기자.침구실

        chk방사선실_처리데이터.Checked = BaseListR.지원실.방사선실_처리데이터만보기
        chkJiwonPrint_포트변환사용안함.Checked = BaseListR.지원실.출력_포트변환사용안함

        chkNotAnother.Checked = BaseListR.지원실.물리치료완료
        txtMuliTitle.Text = BaseListR.지원실.물리치료실타이틀
        chk위탁검사저장리스트완료.Checked = BaseListR.지원실.검사실_위탁검사저장리스트완료
        chk삭제메세지모두전송.Checked = BaseListR.지원실.약국_삭제메세지모두전송
        ' Read from BaseListR directly rather than from its 지원실 group, and saved under the "검사실"
        ' section in Save_Data.
        chk채혈시검체크.Checked = BaseListR.채혈시검체크
        chk검사실_결과치자동저장X.Checked = BaseListR.지원실.검사실_결과치자동저장X
        chk검사실_저장시검자동체크.Checked = BaseListR.지원실.검사실_저장시검자동체크

        '' load optometry data
        MasterSettingLib.SpreadClear(sprOpKind.Sheets(0))
        MasterSettingLib.ListLoad_Spread_FromDic(sprOpKind.Sheets(0), BaseListR.검안실.항목)
        ' Each sheet is cleared just before it is filled, so reloading leaves no rows from an
        ' earlier load.
        MasterSettingLib.SpreadClear(spr검사종류.Sheets(0))
        MasterSettingLib.ListLoad_Spread_FromDic(spr검사종류.Sheets(0), BaseListR.검안실.검사종류(False))

        chk주요과목저장.Checked = BaseListR.검안실.주요과목저장
        chk안과검사환자연동.Checked = BaseListR.검안실.안과검사환자연동

        txtId_Forum.Text = BaseListR.검안실.forumViewer.id
        txtPwd_Forum.Text = BaseListR.검안실.forumViewer.pwd
    End Sub
    Public Sub Save_Data() Implements IMasterSetting.Save_Data
        Dim str As String

        MasterSettingLib.CheckBoxSaveFunc(chk채혈시검체크, "검사실", "채혈시검체크")

        MasterSettingLib.CheckBoxSaveFunc(chk주사실, "지원실", "대기자_주사실")
        MasterSettingLib.CheckBoxSaveFunc(chk물리치료실, "지원실", "대기자_물리치료실")
        MasterSettingLib.CheckBoxSaveFunc(chk투석실, "지원실", "대기자_투석실")
        MasterSettingLib.CheckBoxSaveFunc(chk한방물리치료실, "지원실", "대기자_한방물리치료실")
        MasterSettingLib.CheckBoxSaveFunc(chk한방검사실, "지원실", "대기자_한방검사실")
        MasterSettingLib.CheckBoxSaveFunc(chk침구실, "지원실", "대기자_침구실")
        MasterSettingLib.CheckBoxSaveFunc(chk방사선실_처리데이터, "지원실", "방사선실_처리데이터만보기")
        MasterSettingLib.CheckBoxSaveFunc(chkJiwonPrint_포트변환사용안함, "지원실", "출력_포트변환사용안함")
        MasterSettingLib.CheckBoxSaveFunc(chk삭제메세지모두전송, "지원실", "약국_삭제메세지모두전송")
        MasterSettingLib.CheckBoxSaveFunc(chk위탁검사저장리스트완료, "지원실", "검사실_위탁검사저장리스트완료")

        str = Trim(txt지원실_PacsGubun.Text)
        ' A blank or all-space entry removes the key instead of storing an empty string.
        If str <> "" Then
            clsBaseList.Replace("지원실", "PACS구분", str)
        Else
            clsBaseList.Delete("지원실", "PACS구분")
        End If
        MasterSettingLib.CheckBoxSaveFunc(chk검사실_결과치자동저장X, "지원실", "검사실_결과치자동저장X")
        MasterSettingLib.CheckBoxSaveFunc(chk검사실_저장시검자동체크, "지원실", "검사실_저장시검자동체크")

        Optometry_HangmokSave(sprOpKind.Sheets(0), "검안실_항목")

        Optometry_HangmokSave(spr검사종류.Sheets(0), "검안실_검사종류")

        MasterSettingLib.CheckBoxSaveFunc(chk주요과목저장, "검안실", "주요과목저장")
        MasterSettingLib.CheckBoxSaveFunc(chk안과검사환자연동, "검안실", "안과검사환자연동")


        ' Loaded from 물리치료완료 but saved under section "JW", key "m_1"; unchecking removes that key.
        If chkNotAnother.Checked Then
            clsBaseList.Replace("JW", "m_1", "완료된 물리치료내역을 다른 사용자가 풀지 못하도록 설정(관리자 계정 제외))")
        Else
            clsBaseList.Delete("JW", "m_1")
        End If

        str = Trim(txtMuliTitle.Text)
        ' Unlike the PACS field, a blank title is not deleted, so the previously stored title
        ' stays.
        If str <> "" Then
            clsBaseList.Replace("JW", "m_타이틀", str)
        End If

        ' The ?. operator yields Nothing instead of throwing if a box's Text is Nothing; the id
        ' and password go in the extra value slots after an empty main value.
        clsBaseList.Replace("검안실", "ForumViewer", "", txtId_Forum.Text?.Trim(), txtPwd_Forum.Text?.Trim(), Nothing, Nothing, Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Deletes the whole section, then stores column 0's strings under keys "1", "2", and so on.
    ''' For example, three saved rows followed by two rows "A" and "B" leave exactly keys 1 and 2,
    ''' with no stale key 3.
    ''' </summary>
    Private Sub Optometry_HangmokSave(sv As FarPoint.Win.Spread.SheetView, gubun As String)
        Dim str As String
        Dim strList As List(Of String)

        clsBaseList.Delete(gubun)

        strList = MasterSettingLib.CellStringToList(sv, 0)

        For i As Integer = 0 To strList.Count - 1
            str = strList(i)

            clsBaseList.Replace(gubun, CStr(i + 1), str)
        Next
    End Sub
End Class
