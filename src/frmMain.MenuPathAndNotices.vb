' Builds a clickable breadcrumb bar from a menu-path array, looks up program records in the pronew
' table and launches them, and opens external tools and web portals from buttons and logo images.
' It also fills two notice grids from the nt and noticehosp tables. CreateMenuPath rewrites
' tpMenuPath and then rebuilds the crumb labels; clicking a label goes to Create_MtPnlSubItems.
' ProgramStart passes ProgramRead's ByRef outputs on to ProgramLoad. Both notice loaders clear
' their grid, query with optional escaped search text, and colour recent unread rows red according
' to Notice.ini.
Imports cspModCommon.modCommon


Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The first comma field of mTag picks the depth: "홈" cuts the array to one entry, "검색" or "0"
    ''' writes index 1, "1" writes index 2, and "2" writes index 3. ReDim Preserve keeps the lower
    ''' levels, so a tag starting "1" keeps home and the level-0 crumb and replaces only the third.
    ''' Any other first field leaves the entries after home as they were.
    ''' </summary>
    Private Sub CreateMenuPath(mText As String, mTag As String)
        ' Slot 0 is reset to home on every call, so tpMenuPath must already hold at least one
        ' element.
        tpMenuPath(0) = Tuple.Create("홈", "홈")
        Select Case Split(mTag, ",")(0)
            Case "홈"
                ReDim Preserve tpMenuPath(0)
            Case "검색"
                ReDim Preserve tpMenuPath(1)
                tpMenuPath(1) = Tuple.Create(Trim(mText), Trim(mTag))
            Case "0"
                ReDim Preserve tpMenuPath(1)
                tpMenuPath(1) = Tuple.Create(Trim(mText), Trim(mTag))
            Case "1"
                ReDim Preserve tpMenuPath(2)
                tpMenuPath(2) = Tuple.Create(Trim(mText), Trim(mTag))
            Case "2"
                ReDim Preserve tpMenuPath(3)
                tpMenuPath(3) = Tuple.Create(Trim(mText), Trim(mTag))
        End Select
        ' The whole array is redrawn, and MenuDisplay then receives the same first tag field that
        ' chose the depth.
        CreateCrumbBar(pnlCrumb, tpMenuPath)
        MenuDisplay(Split(mTag, ",")(0))
    End Sub

    ''' <summary>
    ''' PnlCtrl is typed Object, so its members are late-bound. The panel's old labels are disposed,
    ''' and one label is added per path entry with an inert "&gt;" separator between entries. Only
    ''' labels with a non-empty tag get hover and click handlers, which keeps the separators
    ''' unclickable.
    ''' </summary>
    Private Sub CreateCrumbBar(PnlCtrl As Object, tpMenu() As Tuple(Of String, String))
        Dim irow As Integer
        Dim LabelAdd = Sub(labelText As String, labelTag As String, labelFont As Font)
                           Dim lbSeparator = AddControl(PnlCtrl, "System.Windows.Forms.Label")
                           lbSeparator.Text = labelText
                           lbSeparator.Tag = labelTag
                           lbSeparator.AutoSize = True
                           lbSeparator.Font = labelFont
                           lbSeparator.ForeColor = SystemColors.HotTrack
                           If Len(labelTag) > 0 Then
                               AddHandler lbSeparator.MouseEnter, AddressOf LabelMouseEnter
                               AddHandler lbSeparator.MouseLeave, AddressOf LabelMouseLeave
                               AddHandler lbSeparator.Click, AddressOf LabelClick
                           End If
                       End Sub
        PnlCtrl.SuspendLayout()
        ' The controls are copied out first because disposing a control removes it from its
        ' parent's collection, which would shift a live enumeration.
        Dim oldCtrls(PnlCtrl.Controls.Count - 1) As Control
        PnlCtrl.Controls.CopyTo(oldCtrls, 0)
        ' Each font is read while its label is still on the panel, so a label without a font of
        ' its own gives the panel's, which is kept.
        For Each oldCtrl As Control In oldCtrls
            Dim oldFont As Font = oldCtrl.Font
            oldCtrl.Dispose()
            If oldFont IsNot PnlCtrl.Font Then oldFont.Dispose()
        Next
        PnlCtrl.Controls.Clear()
        ' With three entries the panel gets home, ">", level 0, ">", level 1, which is five
        ' labels. Each gets a new 12-point font, and the next rebuild disposes it.
        For irow = 0 To UBound(tpMenu)
            If irow > 0 Then LabelAdd(">", "", New Font("돋움", 12))
            LabelAdd(tpMenu(irow).Item1, tpMenu(irow).Item2, New Font("돋움", 12))
        Next
        PnlCtrl.ResumeLayout()
        PnlCtrl.Refresh()
    End Sub

    ''' <summary>
    ''' The replacement font keeps the family and point size and adds bold and underline; MouseLeave
    ''' rebuilds the same font without style.
    ''' </summary>
    Private Sub LabelMouseEnter(sender As Object, e As EventArgs)
        Dim fnt As Font = sender.Font
        sender.Font = New Font(fnt.FontFamily, fnt.SizeInPoints, FontStyle.Bold Or FontStyle.Underline)
    End Sub

    Private Sub LabelMouseLeave(sender As Object, e As EventArgs)
        Dim fnt As Font = sender.Font
        sender.Font = New Font(fnt.FontFamily, fnt.SizeInPoints)
    End Sub

    ''' <summary>
    ''' The clicked label itself is passed as sender, so Create_MtPnlSubItems receives the label
    ''' whose Tag holds the crumb's tag.
    ''' </summary>
    Private Sub LabelClick(sender As Object, e As EventArgs)
        Create_MtPnlSubItems(sender, e)
    End Sub

    ''' <summary>
    ''' Nothing becomes an empty string, so the query gets '' rather than a concatenation gap. Other
    ''' text goes through MySqlHelper.EscapeString so that quotes and backslashes cannot end the
    ''' quoted literal.
    ''' </summary>
    Private Shared Function SqlEscape(value As String) As String
        If value Is Nothing Then Return ""
        Return MySql.Data.MySqlClient.MySqlHelper.EscapeString(value)
    End Function

    ''' <summary>
    ''' The defaults are set before the query, so a miss returns False with Seq and groupSeq at 0
    ''' and disLogin and Hanbang at "0". Code and Etc1 are not reset and keep the caller's values on
    ''' a miss. When several rows match, only the first is used.
    ''' </summary>
    Public Function ProgramRead(
        pIndex As String, Program As String, ByRef Seq As Long, ByRef groupSeq As Long, ByRef disLogin As String,
        ByRef Hanbang As String, ByRef Code As String, ByRef Etc1 As String) As Boolean
        ProgramRead = False

        Seq = 0
        groupSeq = 0
        disLogin = "0"
        Hanbang = "0"

        Dim dt As DataTable

        Dim strSQL As String = " SELECT * FROM pronew "
        strSQL = strSQL & " WHERE pro_index = '" & SqlEscape(pIndex) & "' "
        strSQL = strSQL & " AND pro_myung = '" & SqlEscape(Program) & "' "
        ' Rows flagged '1' in pro_dismenu are never returned.
        strSQL = strSQL & " AND pro_dismenu <> '1' "

        '한방 비표시
        If WSREC.HanbangYn = False Then strSQL = strSQL & " AND pro_hanbang <= '1' "
        '비급여 비표시
        If WSREC.NonYn = False Then strSQL = strSQL & " AND pro_kind < '1' "
        '한방지역
        If WSREC.HanLocalYn Then
            ' These filters stack. With HanbangYn False and HanLocalYn True with Setup18 "N",
            ' pro_hanbang must be both at most '1' and in ('0','2'), so only '0' rows remain.
            If WSREC.Setup18 = "N" Then
                '양방과 한방 메뉴
                strSQL = strSQL & " AND pro_hanbang in ('0', '2') "
            End If
        End If

        ' A result with no rows returns False; otherwise the outputs are filled from row 0.
        dt = My_SELECT(myCon, strSQL, WSREC.DBDir)

        If dt.Rows.Count = 0 Then
            ProgramRead = False
        Else
            ProgramRead = True
            Hanbang = Trim(dt.Rows(0).Item("pro_hanbang") & "")
            Seq = Trim(dt.Rows(0).Item("pro_seq") & "")
            groupSeq = dt.Rows(0).Item("pro_groupseq")
            disLogin = Trim(dt.Rows(0).Item("pro_dislogin") & "")
            Code = Trim(dt.Rows(0).Item("pro_code") & "")
            Etc1 = Trim(dt.Rows(0).Item("pro_etc1") & "")
        End If

        dt = Nothing
    End Function

    ''' <summary>
    ''' The program is always looked up under index "2". ProgramRead's result is ignored, so on a
    ''' miss ProgramLoad still runs with the default Seq, DisLogin and Han values.
    ''' </summary>
    Private Sub ProgramStart(ProgramName As String)
        Dim wEnvi As NewProgramRecord = New NewProgramRecord

        ProgramRead("2", ProgramName, wEnvi.Seq, wEnvi.GroupSeq, wEnvi.DisLogin, wEnvi.Han, wEnvi.Code, wEnvi.Etc1)

        ProgramLoad(ProgramName, wEnvi.Code, wEnvi.DisLogin, wEnvi.Etc1, "", 0, "", "")

        wEnvi = Nothing

    End Sub

    Private Sub btnAddHNotice_Click(sender As Object, e As EventArgs) Handles btnAddHNotice.Click
        ' Nothing opens while FormActing reports True.
        If FormActing("frmNoticeAdd") = True Then
            Exit Sub
        End If

        With frmNoticeAdd
            .Left = 0
            .Top = 0

            ' The dialog is modal, so the hospital notice grid reloads only after it closes, which
            ' picks up any notice just added.
            .ShowDialog()
            noticeHospLoad()
        End With
    End Sub

    Private Sub btnSettingSub_Click(sender As Object, e As EventArgs) Handles _
        btnSettingSub1.Click, btnSettingSub2.Click, btnSettingSub3.Click, btnSettingSub4.Click, btnSettingSub5.Click,
        btnUpdateSub0.Click, btnUpdateSub1.Click, btnUpdateSub2.Click, btnUpdateSub3.Click, btnUpdateSub4.Click, _
        btnUpdateSub5.Click, btnUpdateSub8.Click
        ' The caption of the clicked button serves as the program name passed to ProgramStart.
        ProgramStart(sender.Text)
    End Sub

    Private Sub btnSettingSub0_Click(sender As Object, e As EventArgs) Handles btnSettingSub0.Click
        ' The integer 0 is converted to the argument string "0".
        Call Process.Start(BasePath & "\pelnodexSetup.exe", 0)
    End Sub

    ''' <summary>
    ''' The parameterless handler relies on VB relaxed delegates to attach to the Click event.
    ''' </summary>
    Private Sub btnCare_Click() Handles btnUpdateSub7.Click
        Dim m As New 의료급여자격확인설치
        m.Install()
    End Sub

    Private Sub btnServerEMRForm_Click(sender As Object, e As EventArgs) Handles btnServerEMRForm.Click
        ' The form object that DllRef returns for the named DLL and class is shown modeless.
        DllRef("pelnodexEMRNewViewer.dll", "FrmServerEMRForm").Show()
    End Sub


    Private Sub imgLOGO_Click(sender As Object, e As EventArgs) Handles imgHira.Click, imgGongDan.Click, imgBokji.Click, _
        imgSanjae.Click, imgHosp.Click, imgDoctor.Click, imgClickStore.Click
        ' Each image is matched by its Name. Each portal image opens in browserStart, and the
        ' store image goes through ClickStoreShow instead.
        Select Case sender.Name
            Case imgHira.Name
                browserStart("https://www.hira.or.kr")
            Case imgGongDan.Name
                browserStart("https://medicare.nhis.or.kr/portal/index.do")
            Case imgBokji.Name
                browserStart("http://www.mohw.go.kr")
            Case imgSanjae.Name
                browserStart("http://total.kcomwel.or.kr")
            Case imgHosp.Name
                browserStart("https://www.kha.or.kr")
            Case imgDoctor.Name
                browserStart("http://www.kma.org")
            Case imgClickStore.Name
                ClickStoreShow()
        End Select
    End Sub

    ''' <summary>
    ''' Picks active doctor rows: a start day of today or earlier, and a stop day that is blank or
    ''' later than today. Eight-digit yyyyMMdd strings compare in date order as text. Returns the
    ''' smallest doctor_saup in ascending order, or an empty string when no row qualifies.
    ''' </summary>
    Private Function mainSaupSeek() As String
        Dim dt As DataTable
        Dim strSQL As String
        Dim strDate As String = Format(Now, "yyyyMMdd")

        strSQL = " SELECT doctor_saup FROM doctor
            WHERE doctor_ymd <= '" & strDate & "' 
            AND ( doctor_jungji = '' OR ( doctor_jungji <> '' AND doctor_jungji > '" & strDate & "' ) )
            ORDER BY doctor_saup ASC "
        dt = My_SELECT(myCon, strSQL, WSREC.DBDir)

        If dt.Rows.Count < 1 Then
            mainSaupSeek = ""
        Else
            mainSaupSeek = Trim(dt.Rows(0).Item("doctor_saup") & "")
        End If

        ' The table is disposed here, unlike in the other query methods.
        dt.Dispose()
        dt = Nothing
    End Function

    Private Sub ClickStoreShow()
        ' An empty or non-numeric business number ends the method silently; IsNumeric("") is
        ' False, so this includes the case where no doctor is active.
        Dim SelSaup As String = mainSaupSeek()
        If IsNumeric(SelSaup) = False Then
            Exit Sub
        End If

        ' The store id must also be numeric before it is appended as the uid query value.
        Dim cstoreid As String = WKSREC(SelSaup).Yoyangno
        If IsNumeric(cstoreid) = False Then
            Exit Sub
        End If

        browserStart("https://shop.example/login?uid=" & cstoreid)
    End Sub

    Private Sub btnRemote_Click(sender As Object, e As EventArgs) Handles btnRemote.Click
        Call Process.Start(BasePath & "\RemoteClient.exe", 0)
    End Sub

    ''' <summary>
    ''' Search mode 0 matches the title, 1 the body and 2 either; any other index, such as -1 for no
    ''' combo selection, adds no filter. Rows are limited to nt_index 0, 2 or 3, dated today or
    ''' earlier, newest first, and at most 100 are returned.
    ''' </summary>
    Private Sub NoticeLoad(Optional SearchIndex As Integer = -1, Optional ByVal SearchStr As String = "")
        Dim dt As DataTable

        Dim strSQL As String
        Dim strIniFile As String = Application.StartupPath & "\Notice.ini"

        ' A closed connection is reopened through DbConLoad before querying.
        If myCon.State = ConnectionState.Closed Then
            DbConLoad(True)
        End If

        Dim OpYmd As String = Format(Date.Today, "yyyyMMdd")
        ' Val of the yyyyMMdd text formatted with the mask "0000-00-00" gives a dashed string that
        ' DateAdd parses as a real date. Subtracting three days then rolls over month and year
        ' boundaries correctly before the result is formatted back to yyyyMMdd.
        Dim OldYmd As String = Format(DateAdd("d", -3, Format(Val(OpYmd), "0000-00-00")), "yyyyMMdd")

        '기존목록은 지운다.
        With sprNotice.ActiveSheet
            .ClearRange(0, 0, .RowCount, .ColumnCount, True)
            .RowCount = 0
        End With

        ' The null-conditional keeps Nothing as Nothing, and in VB Nothing = "" is True, so both a
        ' missing and a blank search drop back to the unfiltered list.
        SearchStr = SearchStr?.Trim()
        If SearchStr = "" Then
            SearchIndex = -1
        End If

        strSQL = " SELECT nt_notice, nt_index, nt_filename, nt_fileetc, nt_title,  nt_neyong, nt_ymd, nt_gubun, nt_exe, nt_time, nt_etc3 FROM nt "
        strSQL = strSQL & " WHERE nt_ymd  <= '" & OpYmd & "' "
        strSQL = strSQL & " AND nt_index IN ('0', '2', '3') "
        Select Case SearchIndex
            Case 0
                strSQL = strSQL & " AND INSTR(nt_title, '" & SqlEscape(SearchStr) & "') > 0 "
            Case 1
                strSQL = strSQL & " AND INSTR(nt_neyong, '" & SqlEscape(SearchStr) & "') > 0 "
            Case 2
                strSQL = strSQL & " AND ( INSTR(nt_title, '" & SqlEscape(SearchStr) & "') > 0 OR INSTR(nt_neyong, '" & SqlEscape(SearchStr) & "') > 0 ) "
        End Select
        strSQL = strSQL & " ORDER BY nt_ymd DESC, nt_time DESC "
        strSQL = strSQL & " LIMIT 100 "

        dt = My_SELECT(myCon, strSQL, WSREC.DBDir)

        ' An empty result leaves a single red message row, prefixed with "검색된 " when search text
        ' was given.
        If dt.Rows.Count = 0 Then
            With sprNotice.ActiveSheet
                .RowCount = 1
                .Cells(0, 0).Text = If(SearchStr = "", "", "검색된 ") & "공지사항이 없습니다.!!"
                .Cells(0, 0).ForeColor = Color.Red
            End With
            dt = Nothing
            Exit Sub
        End If

        Dim iRow As Long = 0
        Dim nNotice As String
        Dim nIndex As String
        Dim nFileName As String
        Dim nFileEtc As String
        With sprNotice.ActiveSheet
            For Each dRow As DataRow In dt.Rows
                nNotice = Trim(dRow("nt_notice") & "")
                nIndex = Trim(dRow("nt_index") & "")
                nFileName = Trim(dRow("nt_filename") & "")
                nFileEtc = Trim(dRow("nt_fileetc") & "")
                '카페공지글 여부
                Dim CafeNotice = Trim(dRow("nt_etc3") & "")
                ' RowCount grows by one before each write, so row iRow always exists when its
                ' cells are set.
                .RowCount = iRow + 1
                .Cells(iRow, .Columns("제목").Index).Text = Trim(dRow("nt_title") & "")
                .Cells(iRow, .Columns("내용").Index).Text = Trim(dRow("nt_neyong") & "")
                ' The raw nt_etc3 value is kept in the Tag, and the icon appears only when it is
                ' non-empty.
                .Cells(iRow, .Columns("카페").Index).Tag = CafeNotice
                If CafeNotice <> "" Then
                    .Cells(iRow, .Columns("카페").Index).Value = My.Resources.Resources.카페
                End If
                ' An eight-digit nt_ymd is shown with dashes through Val and the format mask.
                .Cells(iRow, .Columns("일자").Index).Text = Format(Val(Trim(dRow("nt_ymd") & "")), "0000-00-00")
                If Trim(nFileName) <> "" Then
                    .Cells(iRow, .Columns("첨부").Index).Value = True
                Else
                    .Cells(iRow, .Columns("첨부").Index).Value = False
                End If
                .Cells(iRow, .Columns("구분").Index).Text = Trim(dRow("nt_gubun") & "")
                .Cells(iRow, .Columns("실행").Index).Text = Trim(dRow("nt_exe") & "")
                .Cells(iRow, .Columns("공지").Index).Text = Trim(nNotice)
                .Cells(iRow, .Columns("종별").Index).Text = Trim(nIndex)
                .Cells(iRow, .Columns("첨부파일").Index).Text = Trim(nFileName)
                .Cells(iRow, .Columns("확장자").Index).Text = Trim(nFileEtc)
                '읽지않으면 빨간색
                If IniFile_Read(strIniFile, "Notice", Trim(dRow("nt_ymd") & "") & Trim(dRow("nt_time") & "")) <> "1" Then
                    If Trim(dRow("nt_ymd") & "") >= Trim(OldYmd) And Trim(dRow("nt_ymd") & "") <= Trim(OpYmd) Then
                        .Cells(iRow, 0, iRow, 0).ForeColor = Color.Red
                    End If
                End If
                iRow = iRow + 1
            Next
        End With
        dt = Nothing
    End Sub

    Private Sub txtNotice_KeyDown(sender As Object, e As KeyEventArgs) Handles txtNotice.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter runs the same search as the button, using the combo index as the search mode.
            NoticeLoad(cmbNotice.SelectedIndex, Trim(txtNotice.Text))
        End If
    End Sub

    Private Sub btnNotice_Click(sender As Object, e As EventArgs) Handles btnNotice.Click
        NoticeLoad(cmbNotice.SelectedIndex, Trim(txtNotice.Text))
    End Sub

    ' 공지사항
    Private Sub noticeHospLoad(Optional SearchIndex As Integer = -1, Optional ByVal SearchStr As String = "")
        ' Unlike NoticeLoad, this does not reopen the connection, has no row limit, and does not
        ' reset SearchIndex when the text is blank. Search text is trimmed inside each branch
        ' instead.
        Dim dt As DataTable

        Dim strSQL As String
        Dim strIniFile As String = Application.StartupPath & "\Notice.ini"

        Dim OpYmd = Format(Date.Today, "yyyyMMdd") : Dim OldYmd = Format(DateAdd("d", -3, Format(Val(OpYmd), "0000-00-00")), "yyyyMMdd")

        '기존목록은 지운다.
        sprHNotice.ActiveSheet.ClearRange(0, 0, sprHNotice.ActiveSheet.RowCount, sprHNotice.ActiveSheet.ColumnCount, True)
        sprHNotice.ActiveSheet.RowCount = 0

        strSQL = " SELECT nh_auto, nh_ymd, nh_date, nh_title, nh_notice FROM noticehosp "
        strSQL = strSQL & " WHERE nh_ymd  <= '" & OpYmd & "' "
        Select Case SearchIndex
            Case 0
                strSQL = strSQL & " AND INSTR(nh_title, '" & SqlEscape(Trim(SearchStr)) & "') > 0 "
            Case 1
                strSQL = strSQL & " AND INSTR(nh_notice, '" & SqlEscape(Trim(SearchStr)) & "') > 0 "
            Case 2
                strSQL = strSQL & " AND ( INSTR(nh_title, '" & SqlEscape(Trim(SearchStr)) & "') > 0 OR INSTR(nh_notice, '" & SqlEscape(Trim(SearchStr)) & "') > 0 ) "
        End Select
        strSQL = strSQL & " ORDER BY nh_ymd DESC, nh_date DESC "
        dt = My_SELECT(myCon, strSQL, WSREC.DBDir)

        If dt.Rows.Count = 0 Then
            With sprHNotice.ActiveSheet
                .RowCount = 1
                .Cells(0, 0).Text = " 병원공지사항이 없습니다. 우측상단에서 추가할 수 있습니다."
                .Cells(0, 0).ForeColor = Color.Red
            End With
            dt = Nothing
            Exit Sub
        End If

        Dim iRow As Long = 0
        Dim nAuto As Double
        Dim nYmd As String
        Dim nDate As String
        Dim nTitle As String
        Dim nNotice As String
        With sprHNotice.ActiveSheet
            For Each dRow As DataRow In dt.Rows
                ' nh_auto is held as a Double and serves both as the text in column 4 and as the
                ' key in the HNotice section of Notice.ini.
                nAuto = dRow("nh_auto")
                nYmd = Trim(dRow("nh_ymd") & "")
                nDate = Trim(dRow("nh_date") & "")
                nTitle = Trim(dRow("nh_title") & "")
                nNotice = Trim(dRow("nh_notice") & "")
                .RowCount = iRow + 1
                ' Cells are addressed by fixed column positions 0 to 4 rather than by column name.
                .Cells(iRow, 0).Text = Trim(nTitle)
                .Cells(iRow, 1).Text = Trim(nNotice)
                .Cells(iRow, 2).Text = Format(Val(nYmd), "0000-00-00")
                ' The fourteen-digit nh_date is shown as date and time through the mask.
                .Cells(iRow, 3).Text = Format(Val(nDate), "0000-00-00 00:00:00")
                .Cells(iRow, 4).Text = nAuto

                If IniFile_Read(strIniFile, "HNotice", nAuto) <> "1" Then
                    ' The red marking follows the same three-day unread rule as NoticeLoad.
                    If Trim(nYmd) >= Trim(OldYmd) And Trim(nYmd) <= Trim(OpYmd) Then
                        .Cells(iRow, 0, iRow, 0).ForeColor = Color.Red
                    End If
                End If
                iRow = iRow + 1
            Next
        End With
        dt = Nothing
    End Sub

    Private Sub txtHnotice_KeyDown(sender As Object, e As KeyEventArgs) Handles txtHnotice.KeyDown
        ' Only Enter triggers the hospital notice search from this box.
        If e.KeyCode = Keys.Enter Then
            noticeHospLoad(cmbHnotice.SelectedIndex, Trim(txtHnotice.Text))
        End If
    End Sub

End Class
