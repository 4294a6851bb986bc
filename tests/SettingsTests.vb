Imports System.IO
Imports System.Reflection
Imports System.Text
Imports DevComponents.DotNetBar
Imports cspModCommon.modCommon

''' <summary>
''' The settings screens: 관리자설정 (frmMasterSetting and its 14 tabs, with 네임밴드 and 기간설정), 진료안내멘트등록
''' (frmMent), 컴퓨터별 버전 확인 (frmShowComVersion), the quick-menu editor (frmMenuShortCut) and the shared-folder
''' question at start (frmBasePath).
''' </summary>
Public Class SettingsTests

    ''' <summary>
    ''' Covers public and non-public, instance and static members. One set of flags therefore finds
    ''' the protected DoClick, the private event fields, the non-public CellClickEventArgs
    ''' constructor and the module method SuClientCheck.
    ''' </summary>
    Private Const Flags As BindingFlags = BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance Or BindingFlags.Static
    ''' <summary>
    ''' Used to write the shared folder's SuClient.ini as code-page-949 bytes.
    ''' </summary>
    Private Shared ReadOnly Cp949 As Encoding = Encoding.GetEncoding(949)

    ''' <summary>frmMain's FormClosed ends the application: close what it opened and hide it.</summary>
    Private Shared Sub CloseMain(f As telteDex.frmMain)
        Ui(Sub()
               ' ToList takes a snapshot first, because closing a form changes
               ' Application.OpenForms while it is being enumerated.
               For Each o In Application.OpenForms.Cast(Of Form).Where(Function(x) x IsNot f AndAlso x.Visible AndAlso x.Text <> "").ToList()
                   o.Close()
               Next
               f.Hide()
           End Sub)
    End Sub

    ''' <summary>
    ''' Runs action on the UI thread; the dialog of type T that it opens is handed to work, which runs inside the
    ''' dialog's own loop, and then closed. Other dialogs are answered by reply (else closed).
    ''' </summary>
    Private Shared Sub Drive(Of T As Form)(action As Action, work As Action(Of T), Optional reply As Func(Of Form, Boolean) = Nothing)
        ' err carries an exception out of the queued call, and seenT records whether a form of
        ' type T opened at all.
        Dim err As Exception = Nothing, seenT As Boolean
        Ui(action,
           Function(f As Form)
               If TypeOf f Is T Then
                   seenT = True
                   ' work runs from the dialog's message loop after the handler returns, so a
                   ' modal T is already showing. The IsDisposed check allows work to close the
                   ' dialog itself.
                   f.BeginInvoke(Sub()
                                     Try
                                         work(CType(f, T))
                                     Catch ex As Exception
                                         err = ex
                                     End Try
                                     If Not f.IsDisposed Then f.Close()
                                 End Sub)
                   Return True
               End If
               ' Without reply, every other form is reported as not answered.
               Return reply IsNot Nothing AndAlso reply(f)
           End Function)
        ' The exception is rethrown wrapped, keeping the original as InnerException and copying
        ' its message.
        If err IsNot Nothing Then Throw New Exception(err.Message, err)
        ' Fails when action returned without ever opening a T.
        Assert.True(seenT, GetType(T).Name & " did not open")
    End Sub

    ''' <summary>Clicks a DotNetBar item (menu item, tile) of frmMain, as Drive does.</summary>
    Private Shared Sub ClickInto(Of T As Form)(item As BaseItem, work As Action(Of T), Optional reply As Func(Of Form, Boolean) = Nothing)
        ' BaseItem's non-public DoClick is invoked through reflection, so the item's click runs as
        ' it would for a user.
        Drive(Of T)(Sub() GetType(BaseItem).GetMethod("DoClick", Flags).Invoke(item, Nothing), work, reply)
    End Sub

    ''' <summary>Presses the Yes/OK button of a message box.</summary>
    Private Shared Function Yes(f As Form) As Boolean
        ' Captions are compared with & removed, in English and in Korean, so either message-box
        ' language is answered.
        Dim b = AllControls(f).OfType(Of Button).FirstOrDefault(Function(x) {"Yes", "예", "OK", "확인"}.Contains(x.Text.Replace("&", "")))
        If b Is Nothing Then Return False
        f.BeginInvoke(Sub() b.PerformClick())
        Return True
    End Function

    Private Shared Function AllControls(c As Control) As IEnumerable(Of Control)
        ' Each control is followed by all of its descendants, depth first. The sequence is lazy
        ' and walks the control tree again on each enumeration.
        Return c.Controls.Cast(Of Control).SelectMany(Function(x) {x}.Concat(AllControls(x)))
    End Function

    ''' <summary>Keeps a copy of baselist; Restore puts it back (a save writes every tab).</summary>
    Private Shared Sub BaselistBackup()
        ' Both statements run in one Scalar call. CREATE TABLE ... AS SELECT copies the rows but
        ' not the indexes.
        Scalar("DROP TABLE IF EXISTS t3_baselist; CREATE TABLE t3_baselist AS SELECT * FROM baselist")
    End Sub

    Private Shared Sub BaselistRestore()
        ' Rows whose (bl_gubun, bl_code) is missing from the backup, meaning rows added during the
        ' test, are deleted first. REPLACE then writes every backed-up row back, and the copy is
        ' dropped last.
        Scalar("DELETE b FROM baselist b LEFT JOIN t3_baselist s ON s.bl_gubun = b.bl_gubun AND s.bl_code = b.bl_code WHERE s.bl_gubun IS NULL; " &
               "REPLACE INTO baselist SELECT * FROM t3_baselist; DROP TABLE t3_baselist")
        ' Reloaded on the UI thread after the table changes, just as the tests do after their own
        ' direct inserts.
        Ui(Sub() BaseListDataRead())
    End Sub

    Private Shared Function Bl(gubun As String, code As String, Optional col As String = "bl_myung") As String
        Dim v = Scalar($"SELECT {col} FROM baselist WHERE bl_gubun = '{gubun}' AND bl_code = '{code}'")
        ' Returns Nothing both for a missing row and for a NULL column, so an absent key can be
        ' asserted with Assert.Null. An empty value stays an empty string.
        Return If(v Is Nothing OrElse TypeOf v Is DBNull, Nothing, CStr(v))
    End Function

    <Fact>
    Public Sub MasterSetting_OpensFromTheMenuWithItsTabsAndReadsBackWhatItSaves()
        Dim main = OpenMain()
        BaselistBackup()
        Try
            ' The row exists with an empty bl_myung. The tab must load it as checked, and
            ' unchecking must remove the row.
            Scalar("REPLACE INTO baselist (bl_gubun, bl_code, bl_myung) VALUES ('정신과', 'notUseAutoProgress', '')")
            ' Deleting this row means checking 타과선택 below must create it.
            Scalar("DELETE FROM baselist WHERE bl_gubun = '진료실' AND bl_code = '타과선택'")
            ' A saved 신병동 order shorter than the default list, and two voice-call computers.
            Scalar("DELETE FROM baselist WHERE bl_gubun = '신병동_처방순서'; INSERT INTO baselist (bl_gubun, bl_code, bl_myung, bl_etc1) VALUES " &
                   "('신병동_처방순서', '03', '양방', '1'), ('신병동_처방순서', '01', '양방', '2'), ('VCall', 'T3PC-A', '01', ''), ('VCall', 'T3PC-B', '02', '')")
            ' The program's cached copy is reloaded after the direct inserts.
            Ui(Sub() BaseListDataRead())

            Dim loaded As Boolean, tabCount, shownOk As Integer, ctrls As Integer, psychLoaded As Boolean, orderRows As Integer
            ClickInto(Of telteDex.frmMasterSetting)(main.btnMasterSetting,
                Sub(m)
                    loaded = m.LoadChk
                    ' LoadChk and CtrlList are read before any tab is touched. Distinct counts
                    ' each control once, even if it was added more than once.
                    ctrls = m.CtrlList.Distinct.Count
                    tabCount = m.tabMaster.Tabs.Count
                    ' Tabs are selected from last to first, and DoEvents lets each selection take
                    ' effect. A tab counts only when its attached control is the one visible
                    ' control, so all 14 must pass for shownOk to reach 14.
                    For i = tabCount - 1 To 0 Step -1
                        m.tabMaster.SelectedTabIndex = i
                        Application.DoEvents()
                        If m.tabMaster.Tabs(i).AttachedControl.Visible AndAlso
                           Enumerable.Range(0, tabCount).All(Function(j) j = i OrElse Not m.tabMaster.Tabs(j).AttachedControl.Visible) Then shownOk += 1
                    Next
                    psychLoaded = m.UserMS_정신과.chkNotUseAutoProgress.Checked
                    ' Each edit here is on a different tab, so the single save below shows that
                    ' every tab is written.
                    m.UserMS_정신과.chkNotUseAutoProgress.Checked = False
                    m.UserMS진료실.chk타과선택.Checked = True
                    m.UserMS지원실.txt지원실_PacsGubun.Text = "T3PACS"
                    With m.UserMS_접수실
                        .txtBohunID.Text = "T3BOHUN"
                        .chk접수구분사용.Checked = True
                        .sprJGubun.Sheets(0).Cells(0, 0).Value = "T3초진"
                        ' Row 1 is only a space, and the save drops it. The stored list becomes
                        ' T3초진, CRLF, T3재진.
                        .sprJGubun.Sheets(0).Cells(1, 0).Value = " "
                        .sprJGubun.Sheets(0).Cells(2, 0).Value = "T3재진"
                    End With
                    m.UserMS_공통서식.chkCFPart.Checked = True
                    m.UserMS_공통서식.chkCF02.Checked = False
                    ' The 신병동 order grid must hold only the two saved codes, not the longer
                    ' default list.
                    orderRows = m.UserMS병동.sprNewBsDup.Sheets(0).RowCount
                    m.btnSave.PerformClick()
                End Sub)
            Assert.True(loaded, "not every tab's Load_Data ran")
            Assert.Equal(14, ctrls)
            Assert.Equal(14, tabCount)
            Assert.Equal(14, shownOk)
            Assert.True(psychLoaded)
            Assert.Contains(Seen, Function(s) s.Contains("저장되었습니다."))

            ' Unchecking removes the row rather than storing an off value.
            Assert.Null(Bl("정신과", "notUseAutoProgress"))
            Assert.NotNull(Bl("진료실", "타과선택"))
            Assert.Equal("T3PACS", Bl("지원실", "PACS구분"))
            Assert.Equal("T3초진" & vbCrLf & "T3재진", Bl("접수실", "접수구분", "bl_etc1"))
            Assert.Equal("1", Bl("접수실", "접수구분사용"))
            Assert.Equal(2, orderRows)
            ' bl_etc1 + 0 sorts the order numbers as numbers, giving 03 (order 1) then 01 (order
            ' 2).
            Assert.Equal("03,01", CStr(Scalar("SELECT GROUP_CONCAT(bl_code ORDER BY bl_etc1 + 0) FROM baselist WHERE bl_gubun = '신병동_처방순서'")))

            Dim back As New List(Of String)
            ' Reopening the form reloads every tab from the database, so back holds what the first
            ' save stored.
            ClickInto(Of telteDex.frmMasterSetting)(main.btnMasterSetting,
                Sub(m)
                    back.Add(m.UserMS_정신과.chkNotUseAutoProgress.Checked & "," & m.UserMS진료실.chk타과선택.Checked)
                    back.Add(m.UserMS지원실.txt지원실_PacsGubun.Text)
                    With m.UserMS_접수실
                        back.Add(.txtBohunID.Text & "," & .chk접수구분사용.Checked & "," & .sprJGubun.Sheets(0).Cells(0, 0).Text & "," & .sprJGubun.Sheets(0).Cells(1, 0).Text & "," & .sprJGubun.Sheets(0).Cells(2, 0).Text)
                    End With
                    back.Add(m.UserMS_공통서식.chkCFAll.Checked & "," & m.UserMS_공통서식.chkCF01.Checked & "," & m.UserMS_공통서식.chkCF02.Checked)
                    ' A right click on T3PC-B's row while T3PC-A's is active, then 줄삭제 in its menu.
                    With m.UserMS_음성호출
                        Dim sh = .sprVoiceCall.Sheets(0)
                        ' Rows are located by the text in the column keyed 설정컴퓨터, not by their
                        ' position.
                        Dim rowOf = Function(pc As String) Enumerable.Range(0, sh.RowCount).First(Function(r) sh.Cells(r, sh.Columns("설정컴퓨터").Index).Text = pc)
                        ' T3PC-A is the active row when T3PC-B is right-clicked. After the menu
                        ' closes, 줄삭제 must remove the clicked row B and keep A, as the VCall
                        ' assertions below check.
                        sh.SetActiveCell(rowOf("T3PC-A"), 0)
                        RaiseCellEvent("CellClickEvent", .sprVoiceCall, rowOf("T3PC-B"), 0, MouseButtons.Right)
                        .ContextMenuStrip1.Close()
                        .줄삭제ToolStripMenuItem.PerformClick()
                    End With
                    ' Saving the reloaded screen again keeps what it shows.
                    m.btnSave.PerformClick()
                End Sub)
            ' The blank row was dropped by the first save, so after reloading, cell 1 holds T3재진
            ' and cell 2 is empty.
            Assert.Equal({"False,True", "T3PACS", "T3BOHUN,True,T3초진,T3재진,", "False,True,False"}, back)
            Assert.Equal("1 0 1 1 1 1 1", Bl("CFuse", "CFuse", "bl_etc1"))
            Assert.Equal("01", Bl("VCall", "T3PC-A"))
            Assert.Null(Bl("VCall", "T3PC-B"))
        Finally
            BaselistRestore()
            CloseMain(main)
        End Try
    End Sub

    ''' <summary>Clicks (CellClickEvent) or double-clicks (CellDoubleClickEvent) a cell of a spread, as the mouse does.</summary>
    Private Shared Sub RaiseCellEvent(evt As String, spr As FarPoint.Win.Spread.FpSpread, row As Integer, col As Integer, Optional button As MouseButtons = MouseButtons.Left)
        ' The constructor arguments are the row, the column, the button and two False flags. evt
        ' names the spread's private delegate field, and DynamicInvoke runs its handlers
        ' synchronously.
        Dim args = Activator.CreateInstance(GetType(FarPoint.Win.Spread.CellClickEventArgs), Flags, Nothing, New Object() {row, col, button, False, False}, Nothing)
        Dim h = CType(GetType(FarPoint.Win.Spread.FpSpread).GetField(evt, Flags).GetValue(spr), [Delegate])
        h.DynamicInvoke(spr, args)
    End Sub

    <Fact>
    Public Sub NameBand_LayoutLoadsEditsAndSavesAndAsksForAMissingPosition()
        ' Three positioned entries. The grid shows x values across row 0, y values down column 0,
        ' and each text at its x/y crossing: 10 and 50 across, 20 and 5 down.
        Const Xml As String = "<CustomNameBandPrint><np x=""10"" y=""20"">T3이름</np><np x=""50"" y=""20"">T3번호</np><np x=""10"" y=""5"">T3과</np></CustomNameBandPrint>"
        Dim main = OpenMain()
        BaselistBackup()
        Try
            Scalar($"REPLACE INTO baselist (bl_gubun, bl_code, bl_myung, bl_etc1) VALUES ('CustomNameBandPrint', '기본', '네임밴드', '{Xml}')")
            ' One text for each editor dialog, in the order the dialogs open: cell (1,3), then
            ' cell (2,2) and cell (1,3) again after the reload.
            Dim typed As New Queue(Of String)({"T3무위치", "T3추가", "T3무위치"})
            ' Answers only the entry editor, by typing the next queued text and pressing OK. Any
            ' other form is left unanswered.
            Dim editor = Function(f As Form) As Boolean
                             If TypeOf f IsNot telteDex.FrmCustomNameBandEdit Then Return False
                             Dim ed = CType(f, telteDex.FrmCustomNameBandEdit)
                             ed.txtText.Text = typed.Dequeue()
                             f.BeginInvoke(Sub() ed.btnOK.PerformClick())
                             Return True
                         End Function
            Dim grid As String = "", afterFirstSave As String = ""
            ClickInto(Of telteDex.frmMasterSetting)(main.btnMasterSetting,
                Sub(m)
                    m.tabMaster.SelectedTab = m.TabItem11
                    Dim sv = m.UserMS_네임밴드.sprNameBand_Sheet1
                    ' Reads the header values and inner texts. Cell (2,2) is empty because no
                    ' entry sits at x 50, y 5.
                    grid = String.Join(",", sv.Cells(0, 1).Text, sv.Cells(0, 2).Text, sv.Cells(1, 0).Text, sv.Cells(2, 0).Text,
                                       sv.Cells(1, 1).Text, sv.Cells(1, 2).Text, sv.Cells(2, 1).Text, sv.Cells(2, 2).Text)
                    ' Column 3 has no x value in row 0. The save refuses the entry, reporting
                    ' zero-based row 1, column 3 as "x: 4 y: 2", and leaves the stored XML
                    ' unchanged.
                    RaiseCellEvent("CellDoubleClickEvent", m.UserMS_네임밴드.sprNameBand, 1, 3)
                    m.btnSave.PerformClick()
                    afterFirstSave = Bl("CustomNameBandPrint", "기본", "bl_etc1")
                    ' The save reloaded every tab: the refused entry is gone, so it is made again with its position.
                    RaiseCellEvent("CellDoubleClickEvent", m.UserMS_네임밴드.sprNameBand, 2, 2)
                    RaiseCellEvent("CellDoubleClickEvent", m.UserMS_네임밴드.sprNameBand, 1, 3)
                    ' Giving column 3 the x value 30 lets the second save accept T3무위치 at 30,20.
                    sv.Cells(0, 3).Value = 30
                    m.btnSave.PerformClick()
                End Sub, editor)
            Assert.Equal("10,50,20,5,T3이름,T3번호,T3과,", grid)
            Assert.Contains(Seen, Function(s) s.Contains("x: 4   y: 2 위치 값을 입력하세요."))
            Assert.Equal(Xml, afterFirstSave)
            Dim saved = telteDex.CustomNamePrintRepository.GetNpList_FromXml(Bl("CustomNameBandPrint", "기본", "bl_etc1"))
            ' Entries are saved row by row, left to right: the y 20 row at x 10, 50, 30, then the
            ' y 5 row at x 10, 50.
            Assert.Equal({"T3이름@10,20", "T3번호@50,20", "T3무위치@30,20", "T3과@10,5", "T3추가@50,5"},
                         saved.Select(Function(n) $"{n.text}@{n.xValue},{n.yValue}"))
        Finally
            BaselistRestore()
            CloseMain(main)
        End Try
    End Sub

    <Fact>
    Public Sub PeriodSetting_LoadsSavesAndRefusesOverlappingPeriods()
        Dim main = OpenMain()
        BaselistBackup()
        Try
            ' A single period from 01 to 15. Periods reads bl_code as the start and bl_myung as
            ' the end.
            Scalar("DELETE FROM baselist WHERE bl_gubun = '청구분리기간'; INSERT INTO baselist (bl_gubun, bl_code, bl_myung) VALUES ('청구분리기간', '01', '15')")
            Dim loaded As String = "", afterOverlap As String = ""
            ClickInto(Of telteDex.frmMasterSetting)(main.btnMasterSetting,
                Sub(m)
                    m.tabMaster.SelectedTab = m.tabi기간설정
                    Dim dgv = m.UserMS_기간설정1.dgvPeriod
                    ' The new-row placeholder is skipped. The grid shows 1 where the table holds
                    ' '01'.
                    loaded = String.Join(";", dgv.Rows.Cast(Of DataGridViewRow).Where(Function(r) Not r.IsNewRow).Select(Function(r) r.Cells(0).Value & "~" & r.Cells(1).Value))
                    ' The range 10~31 overlaps 1~15, so the save is refused and the table still
                    ' holds only 01~15.
                    dgv.Rows.Add(10, 31)
                    m.btnSave.PerformClick()
                    afterOverlap = Periods()
                    ' Starting at 16, right after 15, the new period touches but does not overlap
                    ' the first one, and it is stored under code 16.
                    dgv.Rows.Add(16, 31)
                    m.btnSave.PerformClick()
                End Sub)
            Assert.Equal("1~15", loaded)
            Assert.Contains(Seen, Function(s) s.Contains("청구분리기간이 서로 겹칩니다."))
            Assert.Equal("01~15", afterOverlap)
            Assert.Equal("01~15;16~31", Periods())
        Finally
            BaselistRestore()
            CloseMain(main)
        End Try
    End Sub

    Private Shared Function Periods() As String
        ' Codes are two-digit strings, so ORDER BY bl_code gives numeric order, '01' before '16'.
        Return CStr(Scalar("SELECT GROUP_CONCAT(CONCAT(bl_code, '~', bl_myung) ORDER BY bl_code SEPARATOR ';') FROM baselist WHERE bl_gubun = '청구분리기간'"))
    End Function

    Private Shared Function IniRead(file As String, section As String, key As String) As String
        ' The file name is resolved in the application base directory, the same folder whose ini
        ' files the tests back up and restore.
        Return IniFile_Read(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, file), section, key)
    End Function

    <Fact>
    Public Sub Ment_SavesAndReadsTheSuClientMentAndRefusesAnEmptyOne()
        Dim main = OpenMain()
        Dim ini = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "SuClient.ini")
        ' The raw bytes are kept, so Finally restores the file exactly, including its encoding.
        Dim keep = File.ReadAllBytes(ini)
        Try
            IniFile_Write(ini, "멘트", "01", "T3호칭")
            IniFile_Write(ini, "멘트", "02", "T3멘트")
            Dim shown As String = "", afterSave As String = "", afterEmpty As String = ""
            ClickInto(Of telteDex.frmMent)(main.btnSettingSub2,
                Sub(m)
                    shown = m.txtHoching.Text & "|" & m.TxtMent.Text
                    ' Surrounding spaces are trimmed on save, and the name reads back as 김 선생님.
                    m.txtHoching.Text = " 김 선생님 "
                    m.TxtMent.Text = "진료실로 들어오세요"
                    m.CmdSave.PerformClick()
                    afterSave = IniRead("SuClient.ini", "멘트", "01") & "|" & IniRead("SuClient.ini", "멘트", "02")
                    ' A blank ment is refused with a message, and the stored 02 value stays as it
                    ' was.
                    m.TxtMent.Text = "  "
                    m.CmdSave.PerformClick()
                    afterEmpty = IniRead("SuClient.ini", "멘트", "02")
                    m.TxtMent.Text = "x"
                    ' The Yes reply answers the question that the delete asks. Afterwards both
                    ' keys read back empty.
                    m.CmdDelete.PerformClick()
                End Sub, AddressOf Yes)
            Assert.Equal("T3호칭|T3멘트", shown)
            Assert.Equal("김 선생님|진료실로 들어오세요", afterSave)
            Assert.Contains(Seen, Function(s) s.Contains("저장할 자료가 없습니다.!!!"))
            Assert.Equal("진료실로 들어오세요", afterEmpty)
            Assert.Contains(Seen, Function(s) s.Contains("삭제되었습니다."))
            Assert.Equal("|", IniRead("SuClient.ini", "멘트", "01") & "|" & IniRead("SuClient.ini", "멘트", "02"))
        Finally
            File.WriteAllBytes(ini, keep)
            CloseMain(main)
        End Try
    End Sub

    <Fact>
    Public Sub ComVersion_ListsEachComputersVersionWithOldOnesRed()
        Dim main = OpenMain()
        Try
            ' REPLACE overwrites rows with the same key, so leftovers from an earlier run do not
            ' block the inserts.
            Scalar("REPLACE INTO computer (computer_name, computer_uname) VALUES ('T3PC-NEW', 'T3새'), ('T3PC-OLD', 'T3옛')")
            ' T3PC-NEW has two versions, and only the higher one, V10040201, must be listed.
            ' T3PC-OLD has a single version.
            Scalar("REPLACE INTO proupdateclient (puc_computername, puc_version) VALUES ('T3PC-NEW', 'V10030000'), ('T3PC-NEW', 'V10040201'), ('T3PC-OLD', 'V10030101')")
            Dim ver As String = "", rows As New Dictionary(Of String, String)
            ClickInto(Of telteDex.frmShowComVersion)(main.btnSelectComVersion,
                Sub(f)
                    ver = f.txtVer.Text
                    Dim sv = f.SpreadView.Sheets(0)
                    For r = 0 To sv.RowCount - 1
                        ' Keyed by the computer name in column 0. The value joins the user name,
                        ' the version, and whether the row's fore colour is red.
                        rows(sv.Cells(r, 0).Text) = sv.Cells(r, 1).Text & "," & sv.Cells(r, 2).Text & "," & (sv.Rows(r).ForeColor = Color.Red)
                    Next
                End Sub)
            Assert.Equal(CStr(Scalar("SELECT su_value FROM setup WHERE su_kwamok = '00' AND su_no = '098'")), ver)
            Assert.Equal("T3새,V10040201,False", rows("T3PC-NEW"))
            Assert.Equal("T3옛,V10030101,True", rows("T3PC-OLD"))
        Finally
            Scalar("DELETE FROM proupdateclient WHERE puc_computername LIKE 'T3PC-%'; DELETE FROM computer WHERE computer_name LIKE 'T3PC-%'")
            CloseMain(main)
        End Try
    End Sub

    <Fact>
    Public Sub QuickMenu_AddTileEditsTheSuClientQuickMenuAndTheMenuShowsIt()
        Dim main = OpenMain()
        Dim ini = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "SuClient.ini")
        Dim keep = File.ReadAllBytes(ini)
        Try
            IniFile_Write(ini, "빠른메뉴", "01", "접수실")
            ' Format(i, "00") gives keys 02 to 30, all emptied, so the menu holds only 접수실 plus
            ' the add tile.
            For i = 2 To 30
                IniFile_Write(ini, "빠른메뉴", Format(i, "00"), "")
            Next
            ' Clicking btnQuick fills mtpnlSub with the quick-menu tiles.
            Ui(Sub() GetType(BaseItem).GetMethod("DoClick", Flags).Invoke(main.btnQuick, Nothing))
            Dim tiles = Function() main.mtpnlSub.Items.Cast(Of BaseItem).Select(Function(x) x.Text).ToList()
            Assert.Equal({"접수실", "빠른메뉴_추가"}, tiles())
            Dim listed As String = ""
            Dim addTile = main.mtpnlSub.Items.Cast(Of BaseItem).Single(Function(x) x.Text = "빠른메뉴_추가")
            ClickInto(Of telteDex.frmMenuShortCut)(addTile,
                Sub(f)
                    ' lstQuick starts with the current quick menu, which here is just 접수실.
                    listed = String.Join(",", f.lstQuick.Items.Cast(Of Object))
                    f.txtSearch.Text = "진료안내멘트"
                    ' The search narrows lstProgram. Its first entry is added at the end of the
                    ' quick list, then moved up one place to the top before saving.
                    f.lstProgram.SelectedIndex = 0
                    f.btnAdd.PerformClick()
                    f.btnUp.PerformClick()
                    f.btnSave.PerformClick()
                End Sub)
            Assert.Equal("접수실", listed)
            ' After the save, 01 holds the new entry, 02 holds 접수실, and 03 stays empty.
            Assert.Equal({"진료안내멘트등록", "접수실", ""}, {IniRead("SuClient.ini", "빠른메뉴", "01"), IniRead("SuClient.ini", "빠른메뉴", "02"), IniRead("SuClient.ini", "빠른메뉴", "03")})
            ' The tiles are rebuilt from the saved menu, and the add tile stays last.
            Assert.Equal({"진료안내멘트등록", "접수실", "빠른메뉴_추가"}, tiles())
        Finally
            File.WriteAllBytes(ini, keep)
            CloseMain(main)
        End Try
    End Sub

    <Fact>
    Public Sub BasePath_EmptyAtStartAsksForTheSharedFolderAndTakesItsSuClient()
        Harness.Start()
        Dim dir = AppDomain.CurrentDomain.BaseDirectory
        Dim ini = Path.Combine(dir, "SuClient.ini"), setup = Path.Combine(dir, "eSetup.ini")
        Dim keepIni = File.ReadAllBytes(ini), keepSetup = File.ReadAllBytes(setup)
        Dim share = Path.Combine(Path.GetTempPath(), "t3share")
        Try
            Directory.CreateDirectory(share)
            ' The shared copy sets 03 and 05 in section 0002. The copy taken into the program
            ' folder must differ: 05 becomes 4, 03 points to eBackup, and 150 is added.
            File.WriteAllText(Path.Combine(share, "SuClient.ini"), "[0002]" & vbCrLf & "03=C:\eClick\eData" & vbCrLf & "05=3" & vbCrLf, Cp949)
            ' An empty BasePath together with no local SuClient.ini is the starting state in which
            ' the folder question opens.
            IniFile_Write(setup, "eClick", "BasePath", "")
            File.Delete(ini)
            ' SuClientCheck is looked up on the program assembly's modMain and invoked with no
            ' target, because it is static.
            Dim check = GetType(telteDex.frmBasePath).Assembly.GetType("telteDex.modMain").GetMethod("SuClientCheck", Flags)
            Dim shown As String = Nothing
            Drive(Of telteDex.frmBasePath)(Sub() check.Invoke(Nothing, Nothing),
                Sub(f)
                    shown = f.txtBasePath.Text
                    ' First a folder that does not exist, which is refused with a message. Then
                    ' the share with a trailing /, which is stored without the slash.
                    f.txtBasePath.Text = Path.Combine(share, "none")
                    f.btnOK.PerformClick()
                    f.txtBasePath.Text = share & "/"
                    f.btnOK.PerformClick()
                End Sub)
            Assert.Equal("", shown)
            Assert.Contains(Seen, Function(s) s.Contains("가 존재하지 않습니다."))
            Assert.Equal(share, IniRead("eSetup.ini", "eClick", "BasePath"))
            Assert.Equal({"4", "C:\eClick\eBackup", "V00010001"}, {IniRead("SuClient.ini", "0002", "05"), IniRead("SuClient.ini", "0002", "03"), IniRead("SuClient.ini", "0002", "150")})
        Finally
            ' Both files are restored byte for byte, which also recreates the SuClient.ini deleted
            ' above.
            File.WriteAllBytes(ini, keepIni)
            File.WriteAllBytes(setup, keepSetup)
            ' The recursive delete also removes the shared SuClient.ini.
            Directory.Delete(share, True)
        End Try
    End Sub

End Class
