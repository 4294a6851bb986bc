' Ward-level settings are loaded into and saved from this panel. Load_Data copies stored flags
' into checkboxes, fills a spreadsheet that sets the order of prescription categories, restores
' the acting checkboxes from baselist rows with gubun ACT, and loads six patient-state name and
' colour pairs. Save_Data writes the same groups back. Two dictionaries, built in the constructor,
' map stored labels to checkboxes so that comma-separated ACT values can be turned back into
' checkbox states. Event handlers keep each category apart from its 부서제외 partner and let the 사용안함
' box disable its group, and row position in the spreadsheet becomes the saved order.
Imports FarPoint.Win.Spread
Imports cspVarSetup.clsVarSetup
Imports cspModCommon
Imports cspModCommon.DbCon
Imports System.Windows.Forms
Imports cspModComSpread.modComSpread
Imports DevComponents.DotNetBar

Public Class UserMS병동
    Implements IMasterSetting

    Sub New()

        InitializeComponent()

        ' This must run after InitializeComponent, because it stores the checkbox instances
        ' themselves and they do not exist before the designer code runs.
        SetDictionary()

    End Sub


    Private Sub SetDictionary()


        ' Keys must match, character for character, the labels that ActingSettingSave writes.
        ' Load_ActingSetting looks up each stored label here, so a label that is not in this map
        ' throws KeyNotFoundException.
        dicChkActing.Add("투약", chkToyak)
        dicChkActing.Add("주사", chkJusa)
        dicChkActing.Add("물리치료", chkMulri)
        dicChkActing.Add("처치", chkCheochi)
        dicChkActing.Add("검사", chkGumsa)
        dicChkActing.Add("방사선", chkBangsa)
        dicChkActing.Add("기타", chkEtc)
        dicChkActing.Add("검사부서제외", chkGumsa_bu)
        dicChkActing.Add("물리치료부서제외", chkMulri_bu)
        dicChkActing.Add("방사선부서제외", chkBangsa_bu)

        dicChkActingH.Add("투약", chkHToyak)
        dicChkActingH.Add("시술", chkHSisul)
        dicChkActingH.Add("기타", chkHEtc)

    End Sub

    Private Sub Load_ActingSetting()
        ' Every box is cleared first, so any label missing from the stored rows ends up unchecked.
        dicChkActing.Values.ToList().ForEach(Sub(x) x.Checked = False)
        dicChkActingH.Values.ToList().ForEach(Sub(x) x.Checked = False)

        chkNotUsed.Checked = False
        chkHNotUsed.Checked = False

        ' The query already limits rows to ACT, so the outer Select Case on gubun only ever sees
        ' ACT.
        Dim li As List(Of BaseListModel) = BaseListData.GetList("bl_gubun, bl_code, bl_myung", "AND bl_gubun = 'ACT' ORDER BY bl_gubun, bl_code")


        If li.Count > 0 Then

            For Each bl_row As BaseListModel In li

                Select Case bl_row.gubun

                    Case "ACT"
                        ' bl_myung holds comma-separated labels, and Split does not trim them. For
                        ' example, "투약,검사" under code 양방 checks chkToyak and chkGumsa.
                        Dim set_values As String() = Split(bl_row.myung, ",")

                        Select Case bl_row.code
                            Case "양방", "한방"
                                For Each setval As String In set_values
                                    ' Setting chkNotUsed or chkHNotUsed fires its CheckedChanged
                                    ' handler, which disables and clears that group's other boxes.
                                    If setval = "사용안함" Then
                                        If bl_row.code = "양방" Then chkNotUsed.Checked = True
                                        If bl_row.code = "한방" Then chkHNotUsed.Checked = True
                                    Else
                                        If bl_row.code = "양방" Then dicChkActing(setval).Checked = True
                                        If bl_row.code = "한방" Then dicChkActingH(setval).Checked = True
                                    End If
                                Next

                        End Select

                End Select


            Next

        End If
    End Sub

    ''' <summary>
    ''' Maps each stored label to its checkbox for code 양방. The field ending in H does the same for
    ''' code 한방.
    ''' </summary>
    Private dicChkActing As New Dictionary(Of String, CheckBoxX)
    Private dicChkActingH As New Dictionary(Of String, CheckBoxX)

    Public Sub Load_Data() Implements IMasterSetting.Load_Data

        chk전송간호기록.Checked = BaseListR.전송간호기록
        chk병동_NDE.Checked = BaseListR.병동.간호시간순서NDE
        chk병동_수술일자.Checked = BaseListR.병동.수술일자표시
        chk병동_채혈바코드.Checked = BaseListR.병동.채혈바코드만출력
        chk마약향정간호사사인.Checked = BaseListR.지원실.마약향정간호사사인
        chk바코드외용출력.Checked = BaseListR.병동.바코드외용출력
        chkKardex이전과거력보기.Checked = BaseListR.병동.kardex이전과거력보기
        chk간호묶음스테이션적용.Checked = BaseListR.병동.간호묶음스테이션적용
        chkWorkList전체검사코드.Checked = BaseListR.병동.WorkList전체검사코드

        ' The True call fills the default order from GetBaseDict_처방순서. The False call then
        ' replaces it with the saved order, but only if at least one saved entry exists.
        NewBsDupSpreadInit(True)
        NewBsDupSpreadInit(False)

        Load_ActingSetting()

        PatientInfoSettingLoad()

    End Sub

    Public Sub Save_Data() Implements IMasterSetting.Save_Data

        ' The first setting is stored under group JW with a y_ prefix, while the rest are stored
        ' under 병동.
        CheckBoxSaveFunc(chk마약향정간호사사인, "JW", "y_마약향정간호사사인")
        CheckBoxSaveFunc(chk전송간호기록, "병동", "전송간호기록")
        CheckBoxSaveFunc(chk병동_NDE, "병동", "간호시간순서NDE")
        CheckBoxSaveFunc(chk병동_수술일자, "병동", "수술일자표시")
        CheckBoxSaveFunc(chk병동_채혈바코드, "병동", "채혈바코드만출력")
        CheckBoxSaveFunc(chk바코드외용출력, "병동", "바코드외용출력")
        CheckBoxSaveFunc(chkKardex이전과거력보기, "병동", "kardex이전과거력보기")
        CheckBoxSaveFunc(chk간호묶음스테이션적용, "병동", "간호묶음스테이션적용")
        CheckBoxSaveFunc(chkWorkList전체검사코드, "병동", "WorkList전체검사코드")

        '신병동처방구분 전체내역 순서 저장
        Dim sh As SheetView = sprNewBsDup.Sheets(0)
        ' All existing order rows are deleted first so that rows no longer in the sheet do not
        ' remain. Each row is then written with its 1-based position; for example, the third row
        ' is saved with 3.
        clsBaseList.Delete("신병동_처방순서")

        For r As Integer = 0 To sh.RowCount - 1

            ' The code comes from the Tag, not the cell text, because the visible text may carry a
            ' bracketed prefix and a description.
            Dim gubun As String = Trim(sh.Cells(r, sh.Columns("구분").Index).Value)
            Dim value As String = Trim(sh.Cells(r, sh.Columns("Value").Index).Tag)

            clsBaseList.Replace("신병동_처방순서", value, gubun, r + 1)

        Next

        sh = Nothing

        ActingSettingSave()

        pStateSave()

    End Sub

    ''' <summary>
    ''' 사용안함 is saved alone in place of any other labels. When a list is empty, its row is deleted
    ''' instead of being stored as an empty string. The function always returns True.
    ''' </summary>
    Private Function ActingSettingSave() As Boolean

        Dim strListActs As New List(Of String)

        If chkNotUsed.Checked Then
            strListActs.Add("사용안함")
        Else
            If chkToyak.Checked Then strListActs.Add("투약")
            If chkJusa.Checked Then strListActs.Add("주사")
            If chkMulri.Checked Then strListActs.Add("물리치료")
            If chkCheochi.Checked Then strListActs.Add("처치")
            If chkGumsa.Checked Then strListActs.Add("검사")
            If chkBangsa.Checked Then strListActs.Add("방사선")
            If chkEtc.Checked Then strListActs.Add("기타")
            If chkGumsa_bu.Checked Then strListActs.Add("검사부서제외")
            If chkBangsa_bu.Checked Then strListActs.Add("방사선부서제외")
            If chkMulri_bu.Checked Then strListActs.Add("물리치료부서제외")
        End If

        Dim strHListActs As New List(Of String)

        If chkHNotUsed.Checked Then
            strHListActs.Add("사용안함")
        Else
            If chkHToyak.Checked Then strHListActs.Add("투약")
            If chkHSisul.Checked Then strHListActs.Add("시술")
            If chkHEtc.Checked Then strHListActs.Add("기타")
        End If

        If strListActs.Count = 0 Then
            clsBaseList.Delete("ACT", "양방")
        Else
            clsBaseList.Replace("ACT", "양방", Join(strListActs.ToArray, ","))
        End If


        If strHListActs.Count = 0 Then
            clsBaseList.Delete("ACT", "한방")
        Else
            clsBaseList.Replace("ACT", "한방", Join(strHListActs.ToArray, ","))
        End If

        Return True

    End Function


    ''' <summary>
    ''' Index 0 is Nothing so that indexes 1 to 6 map straight to the numbered textboxes. A new
    ''' array is built on every access.
    ''' </summary>
    Private ReadOnly Property txtPState(ByVal Idx As Integer) As TextBoxX

        Get
            Return (New TextBoxX() {Nothing, txtPState1, txtPState2, txtPState3, txtPState4, txtPState5, txtPState6})(Idx)
        End Get
    End Property

    Private ReadOnly Property cpPState(ByVal Idx As Integer) As ColorPickerButton

        Get
            Return (New ColorPickerButton() {Nothing, cpPState1, cpPState2, cpPState3, cpPState4, cpPState5, cpPState6})(Idx)
        End Get
    End Property

    Private Sub pStateSave()

        For i As Integer = 1 To 6
            Dim strName As String = Trim(txtPState(i).Text)
            Dim strValue As String = ""
            ' The colour is stored as "R,G,B", so pure red becomes "255,0,0". With no colour
            ' chosen, an empty string is stored.
            If cpPState(i).SelectedColor <> Nothing Then
                strValue = cpPState(i).SelectedColor.R & "," &
                    cpPState(i).SelectedColor.G & "," &
                    cpPState(i).SelectedColor.B
            End If

            ' One row is written per slot, with gubun '11' and code 1 to 6. The name is escaped
            ' with MySqlHelper.EscapeString and the colour goes into bl_etc1.
            Dim SaveText As String = " REPLACE INTO baselist( "
            SaveText += " bl_gubun, bl_code, bl_myung, bl_user, bl_etc1, bl_etc2, bl_etc3, bl_etc4, bl_etc5 "
            SaveText += " ) VALUES ("
            SaveText += " '11', '" & i & "', '" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(strName) & "', '', '" & strValue & "', '', '', '', ''"
            SaveText += " ) "
            My_EXECUTE(myCon, SaveText, WSREC.DBDir)

        Next
    End Sub

    Private Sub PatientInfoSettingClear()
        For i As Integer = 1 To 6
            txtPState(i).Text = ""
            cpPState(i).SelectedColor = Nothing
        Next
    End Sub

    Private Sub PatientInfoSettingLoad()

        PatientInfoSettingClear()

        ' The array must have length 7 because index 0 is unused. Otherwise the fields stay
        ' cleared.
        If BaseListR.PStateArr IsNot Nothing AndAlso BaseListR.PStateArr.Length = 7 Then
            For i As Integer = 1 To 6
                txtPState(i).Text = BaseListR.PStateArr(i)
                cpPState(i).SelectedColor = BaseListR.PStateColors(i)
            Next
        End If

    End Sub

    ''' <summary>
    ''' This reloads the default order and discards any reordering that has not been saved.
    ''' </summary>
    Private Sub btnNewBsDupReset_Click(sender As Object, e As EventArgs) Handles btnNewBsDupReset.Click
        NewBsDupSpreadInit(True)
    End Sub

    Private Sub NewBsDupSpreadInit(Optional Clear As Boolean = False)
        With sprNewBsDup.Sheets(0)

            ' The Static local runs the lookup query once per form instance and reuses the result
            ' on later calls.
            Static dHcodes As Dictionary(Of String, String) = GetDictHcodes()

            ' The lambda shares iRow and moves down one row per call, so rows are filled in the
            ' order of the calls.
            Dim iRow As Integer = -1
            Dim dAction As New Action(Of String, String)(
                Sub(Gubun As String, Value As String)

                    iRow += 1
                    Dim strDescription As String = ""
                    dHcodes.TryGetValue(Value, strDescription)
                    .Cells(iRow, .Columns("구분").Index).Value = Gubun
                    .Cells(iRow, .Columns("Value").Index).Tag = Value
                    ' If code 03 has a description D, the cell shows "[03]D". A code with no
                    ' description is shown bare.
                    Dim strPrefix As String = If(strDescription <> "", "[" & Value & "]", "")
                    .Cells(iRow, .Columns("Value").Index).Value = strPrefix & If(strDescription <> "", strDescription, Value)

                End Sub
            )

            If Clear Then

                ' The dictionary is keyed by code with gubun as the value, so the call passes the
                ' value as Gubun and the key as Value.
                Dim BD As Dictionary(Of String, String) = BaseListR.병동.GetBaseDict_처방순서
                .RowCount = 0
                .RowCount = BD.Count

                For Each key As String In BD.Keys
                    dAction.Invoke(BD.Item(key), key)
                Next

            Else

                Dim ii = BaseListR.병동.처방순서.Count

                If ii > 0 Then

                    .RowCount = 0
                    .RowCount = ii

                    ' Entries are sorted by their stored Index so the rows follow the saved order.
                    For Each iRec In BaseListR.병동.처방순서.OrderBy(Function(s) s.Value.Index)
                        dAction.Invoke(iRec.Value.Gubun, iRec.Key)
                    Next

                End If

            End If

        End With
    End Sub

    Private Function GetDictHcodes() As Dictionary(Of String, String)

        Dim dic As New Dictionary(Of String, String)
        Dim sql As String

        ' The query keeps kt codes from 0100 to 1500, compared as strings, whose third and fourth
        ' characters are 00. Each is keyed by its first two characters, so kt_code "0300" becomes
        ' "03".
        sql = "
        SELECT LEFT(kt_code, 2) hcode, kt_myung FROM kt
        WHERE kt_code >= '0100'
        AND kt_code <= '1500' 
        AND MID(kt_code, 3, 2) = '00' "

        Dim CDT As DataTable = My_SELECT(myCon, sql, WSREC.DBDir)

        If CDT.Rows.Count > 0 Then
            For Each DRo As DataRow In CDT.Rows
                Dim code As String = Trim(DRo.Item("hcode") & "")
                Dim myung As String = Trim(DRo.Item("kt_myung") & "")
                dic.Add(code, myung)
            Next
        End If

        CDT.Dispose()

        Return dic

    End Function

    ''' <summary>
    ''' Alt+Up or Alt+Down moves a row with SpreadRow_UPandDown. Because Save_Data uses row
    ''' position, this changes the stored order.
    ''' </summary>
    Private Sub sprNewBsDup_DialogKey(sender As Object, e As DialogKeyEventArgs) Handles sprNewBsDup.DialogKey

        Dim bUp As Boolean = If(e.KeyCode = Keys.Up, True, False)

        If e.Alt Then

            If bUp OrElse e.KeyCode = Keys.Down Then

                SpreadRow_UPandDown(sprNewBsDup.Sheets(0), bUp)

            End If

        End If

    End Sub

    ''' <summary>
    ''' Checking a category unchecks its 부서제외 partner, and the partner's handlers below do the
    ''' reverse. Unchecking a box changes nothing.
    ''' </summary>
    Private Sub chkGumsa_CheckedChanged(sender As Object, e As EventArgs) Handles chkGumsa.CheckedChanged

        If chkGumsa.Checked Then chkGumsa_bu.Checked = False

    End Sub

    Private Sub chkBangsa_CheckedChanged(sender As Object, e As EventArgs) Handles chkBangsa.CheckedChanged

        If chkBangsa.Checked Then chkBangsa_bu.Checked = False

    End Sub

    Private Sub chkMulri_CheckedChanged(sender As Object, e As EventArgs) Handles chkMulri.CheckedChanged

        If chkMulri.Checked Then chkMulri_bu.Checked = False

    End Sub

    Private Sub chkGumsa_bu_CheckedChanged(sender As Object, e As EventArgs) Handles chkGumsa_bu.CheckedChanged

        If chkGumsa_bu.Checked Then chkGumsa.Checked = False

    End Sub

    Private Sub chkBangsa_bu_CheckedChanged(sender As Object, e As EventArgs) Handles chkBangsa_bu.CheckedChanged

        If chkBangsa_bu.Checked Then chkBangsa.Checked = False

    End Sub

    Private Sub chkMulri_bu_CheckedChanged(sender As Object, e As EventArgs) Handles chkMulri_bu.CheckedChanged

        If chkMulri_bu.Checked Then chkMulri.Checked = False

    End Sub

    ''' <summary>
    ''' Checking 사용안함 disables and clears every 양방 box. Unchecking it enables them again but does
    ''' not bring back their earlier checks.
    ''' </summary>
    Private Sub chkNotUsed_CheckedChanged(sender As Object, e As EventArgs) Handles chkNotUsed.CheckedChanged

        dicChkActing.Values.ToList().ForEach(Sub(x)
                                                 x.Enabled = Not chkNotUsed.Checked
                                                 If chkNotUsed.Checked Then x.Checked = False
                                             End Sub)

    End Sub

    ''' <summary>
    ''' The 한방 group works the same way: its 사용안함 box disables and clears the other 한방 boxes.
    ''' </summary>
    Private Sub chkHNotUsed_CheckedChanged(sender As Object, e As EventArgs) Handles chkHNotUsed.CheckedChanged

        dicChkActingH.Values.ToList().ForEach(Sub(x)
                                                  x.Enabled = Not chkHNotUsed.Checked
                                                  If chkHNotUsed.Checked Then x.Checked = False
                                              End Sub)

    End Sub
End Class
