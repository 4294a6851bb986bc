' Prepares the main form's data and builds its two-level tile menu. Startup helpers write bundled
' icons to disk when they are missing, create tables and views, and fill in derived column values
' in the vs and ltcdrglist tables. MainMenuTagSetting hides main tiles that have no matching
' pronew group row. For each remaining tile it packs the program fields into a comma-separated Tag
' and routes its Click to Create_MtPnlSubItems. That method reads the Tag of a tile, the search
' box or a back-navigation label, queries pronew and authnew, and fills mtpnlSub with tiles whose
' Tags carry permission flags for MenuClick.
Imports cspModCommon
Imports cspModCommon.modCommon
Imports cspModCommon.Controls
Imports DevComponents.DotNetBar
Imports cspModCommon.qVB

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each of the eight icons is saved from the embedded resources only when its file is absent,
    ''' so an existing file is never overwritten. The mainicon folder must already exist for Save to
    ''' write there; GetImage_FromDirectory reads from the same folder, since Windows paths ignore
    ''' case.
    ''' </summary>
    Private Sub mainIconAdd()
        If Not IO.File.Exists(Application.StartupPath & "\mainicon\사회사업실.png") Then My.Resources.사회사업실.Save(Application.StartupPath & "\mainicon\사회사업실.png")

        If Not IO.File.Exists(Application.StartupPath & "\mainicon\대기자디스플레이.png") Then My.Resources.대기자디스플레이.Save(Application.StartupPath & "\mainicon\대기자디스플레이.png")

        If Not IO.File.Exists(Application.StartupPath & "\mainicon\한방재고관리.png") Then My.Resources.한방재고관리.Save(Application.StartupPath & "\mainicon\한방재고관리.png")

        If Not IO.File.Exists(Application.StartupPath & "\mainicon\외래스테이션.png") Then My.Resources.외래스테이션.Save(Application.StartupPath & "\mainicon\외래스테이션.png")

        If Not IO.File.Exists(Application.StartupPath & "\mainicon\한방침구실.png") Then My.Resources.한방침구실.Save(Application.StartupPath & "\mainicon\한방침구실.png")

        If Not IO.File.Exists(Application.StartupPath & "\mainicon\영상지원실.png") Then My.Resources.영상지원실.Save(Application.StartupPath & "\mainicon\영상지원실.png")

        If Not IO.File.Exists(Application.StartupPath & "\mainicon\의무기록파기.png") Then My.Resources.의무기록파기.Save(Application.StartupPath & "\mainicon\의무기록파기.png")

        If Not IO.File.Exists(Application.StartupPath & "\mainicon\지원실디스플레이.png") Then My.Resources.지원실디스플레이.Save(Application.StartupPath & "\mainicon\지원실디스플레이.png")

    End Sub

    Private Sub MysqlODBCCheck()
    End Sub

    ''' <summary>
    ''' Both table-creation calls run between BarClear(True) and BarClear(False), so whatever
    ''' BarClear switches stays in its True state for the whole creation step.
    ''' </summary>
    Private Sub kichoTableCheck()
        BarClear(True)
        CreateTableUtils.AddTableCreateMain()
        CreateTableUtils.AddTableCreateGumjin()
        BarClear(False)
    End Sub

    Private Sub Create_Views()

        ' Splitting on commas gives two names. Each one is passed to TableCreate as its own
        ' single-record list with the True flag and "input".
        Const viewNames As String = "view_input_header,view_input_data"

        For Each view In viewNames.Split(",")
            TableCreate(myCon, New List(Of cspVarSetup.clsVarSetup.CreateTableRecord) From {
                               New cspVarSetup.clsVarSetup.CreateTableRecord(WSREC.DBDir, view, String.Empty, True, "input")
                           })
        Next
    End Sub

    Private Sub VitalConv()

        ' The SELECT only tests whether any vs_time still holds a colon, so the UPDATE runs only
        ' when needed; e.g. '09:30' becomes '0930'. A second run finds no rows and does nothing.
        Dim sql As String = " Select vs_time FROM vs WHERE vs_time Like '%:%' "
        Dim Ds As DataTable = My_SELECT(myCon, sql, WSREC.DBDir)
        If Ds.Rows.Count > 0 Then
            sql = " UPDATE vs SET vs_time = REPLACE(vs_time, ':', '') WHERE vs_time LIKE '%:%' "
            My_EXECUTE(myCon, sql, WSREC.DBDir)
        End If

    End Sub

    Private Sub LtcDrgList_ADL_Setting()

        ' UCase makes the switch case-insensitive, so a lowercase 'y' also enables it.
        If UCase(WSREC.Setup104) = "Y" Then

            Dim sql As String = " SELECT 1 FROM ltcdrglist WHERE ldl_etc11 = '' OR ldl_etc11 IS NULL "
            Dim Ds As DataTable = My_SELECT(myCon, sql, WSREC.DBDir)
            If Ds.Rows.Count > 0 Then
                ' Each of ldl_d5, d6, d8 and d10 maps to a band: values below 4 get 1 added, and 4
                ' or more become 5. For example d5=0, d6=2, d8=4, d10=7 gives 1+3+5+5=14. Only
                ' rows whose ldl_etc11 is empty or null are written, so existing values are kept.
                sql = " UPDATE cs2002.ltcdrglist SET ldl_etc11 = "
                sql &= " (CASE WHEN ldl_d5 < 4 THEN ldl_d5 + 1 ELSE 5 END) + "
                sql &= " (CASE WHEN ldl_d6 < 4 THEN ldl_d6 + 1 ELSE 5 END) + "
                sql &= " (CASE WHEN ldl_d8 < 4 THEN ldl_d8 + 1 ELSE 5 END) + "
                sql &= " (CASE WHEN ldl_d10 < 4 THEN ldl_d10 + 1 ELSE 5 END) "
                sql &= " WHERE ldl_etc11 = '' OR ldl_etc11 IS NULL "
                My_EXECUTE(myCon, sql, WSREC.DBDir)
            End If

        End If

    End Sub

    Private Sub MainMenuTagSetting()
        Dim sql As String
        Dim dt As DataTable
        Dim m As New frmMain.NewProgramRecord
        Dim clsProNewChg As New clsProNewChg

        ' When HanbangRightChk is False, ChgProNewWithHanbang runs first, so the pronew query
        ' below reads the table after that change.
        If clsProNewChg.HanbangRightChk = False Then clsProNewChg.ChgProNewWithHanbang()

        ' Only top-level rows (pro_index '0') not hidden by pro_dismenu are read. The workstation
        ' flags narrow them further, and the search and group queries in Create_MtPnlSubItems
        ' apply the same three filters.
        sql = " SELECT pro_group, pro_code, pro_index, pro_seq, pro_groupseq, pro_dislogin, pro_etc1 FROM pronew "
        sql &= " WHERE pro_index = '0' "
        sql &= " AND pro_dismenu <> '1' "
        If WSREC.HanbangYn = False Then
            sql &= " AND pro_hanbang <= '1' "
        End If
        If WSREC.NonYn = False Then
            sql &= " AND pro_kind < '1' "
        End If
        If WSREC.HanLocalYn = True AndAlso WSREC.Setup18 = "N" Then
            sql &= " AND pro_hanbang in ('0', '2') "
        End If
        dt = My_SELECT(myCon, sql, WSREC.DBDir)

        If dt.Rows.Count > 0 Then
            Dim drs() As DataRow
            ' Each tile is matched to rows by its Text against pro_group, and only the first
            ' matching row is used. Every tile is hidden first, so tiles without a row stay
            ' hidden.
            For Each mm As Metro.MetroTileItem In mtpnlMain.Items
                drs = dt.Select(" pro_group = '" & mm.Text & "' ")

                mm.Visible = False
                If drs.Length > 0 Then
                    mm.Visible = True
                    m.Code = drs(0)!pro_code
                    m.Idx = Trim(drs(0)!pro_index & "")
                    m.Seq = drs(0)!pro_seq
                    m.GroupSeq = drs(0)!pro_groupseq
                    m.DisLogin = Trim(drs(0)!pro_dislogin & "")
                    m.Etc1 = Trim(drs(0)!pro_etc1 & "")

                    ' The six Tag fields are Idx, Code, Seq, GroupSeq, DisLogin, Etc1, and
                    ' Create_MtPnlSubItems reads them by position. A comma inside any value would
                    ' shift every later field.
                    mm.Tag = m.Idx & "," &
                             m.Code & "," &
                             m.Seq & "," &
                             m.GroupSeq & "," &
                             m.DisLogin & "," &
                             m.Etc1
                    ' Removing the handler before adding it keeps exactly one handler when this
                    ' method runs again; otherwise each click would rebuild the sub-panel once per
                    ' registration.
                    RemoveHandler mm.Click, AddressOf Create_MtPnlSubItems
                    AddHandler mm.Click, AddressOf Create_MtPnlSubItems
                End If
            Next
        End If
        dt = Nothing
    End Sub

    ''' <summary>
    ''' "홈" shows the main panel; any other value shows the sub-panel, so only one of the two is
    ''' visible at a time.
    ''' </summary>
    Private Sub MenuDisplay(Gubun As String)
        If Gubun = "홈" Then
            mtpnlMain.Visible = True
            mtpnlSub.Visible = False
            mtpnlMain.Refresh()
        Else
            mtpnlMain.Visible = False
            mtpnlSub.Visible = True
            mtpnlSub.Refresh()
        End If
    End Sub

    ''' <summary>
    ''' Sender is late-bound, so the tiles, the Label from btnBack_Click, txtSearch and btnQuick all
    ''' work, as long as each has Text and Tag.
    ''' </summary>
    Private Sub Create_MtPnlSubItems(Sender As Object, e As EventArgs)
        Dim m As New frmMain.NewProgramRecord
        Dim sql, visualIdxSql As String
        Dim Text As String
        Dim newMetroItem As Metro.MetroTileItem

        ' A sender that is not the home case must carry at least six comma-separated Tag fields,
        ' because all six are indexed below before any branch is chosen.
        Dim tagParts() As String = Split(Sender.tag, ",")

        Dim paramName As String = Trim(Sender.Text)
        Dim paramTag As String = Sender.Tag

        Text = Nothing
        Dim Tile As New Func(Of String, String, Color, Metro.MetroTileItem)(AddressOf newMetroTileItem)

        ' Blank text means home. paramTag becomes "홈", so the build block is skipped and the
        ' sub-panel is just left cleared.
        If Trim(Sender.Text) = "" Then
            paramName = "홈"
            paramTag = "홈"
        End If

        CreateMenuPath(paramName, paramTag)

        mtpnlSub.Items.Clear()

        Dim paramIdx As String = tagParts(0)

        If Not (paramIdx = "홈" Or paramTag = "홈") Then
            Dim paramCode As String = tagParts(1)
            Dim paramSeq As String = tagParts(2)
            Dim paramGroupSeq As String = tagParts(3)
            Dim paramLogin As String = tagParts(4)
            Dim paramEtc1 As String = tagParts(5)

            ' paramSeq is a string compared with the number 1, so VB converts it. The quick menu
            ' reads keys 01 to 30 from the 빠른메뉴 section of SuClient.ini, skips blank entries and
            ' keeps the file's order.
            If paramSeq = 1 Then '빠른메뉴
                Dim arrShortCutMenuCode As New List(Of String)
                For i As Integer = 1 To 30
                    Dim code = IniFile_Read(BasePath & "\SuClient.ini", "빠른메뉴", Format(i, "00"))
                    If Trim(code) <> "" Then arrShortCutMenuCode.Add(SqlStr(code, 0))
                Next

                ' With no codes the query is skipped and control jumps to the add tile, so the
                ' panel shows only "빠른메뉴_추가".
                If arrShortCutMenuCode.Count = 0 Then GoTo QuickAdd

                Dim idx = 0
                ' The CASE turns each name into its ini position so ORDER BY idx shows tiles in
                ' ini order. For codes A and B it builds CASE WHEN pro_myung='A' THEN 0 WHEN
                ' pro_myung='B' THEN 1 END. With a duplicate name, the first WHEN wins.
                Dim sMenus As String = " ('" & Join(arrShortCutMenuCode.ToArray, "','") & "') "
                For Each a In arrShortCutMenuCode
                    If idx = 0 Then
                        visualIdxSql = " (CASE WHEN pro_myung = '" & a & "' THEN " & idx
                    Else
                        visualIdxSql &= " WHEN pro_myung = '" & a & "' THEN " & idx
                    End If
                    idx += 1
                Next
                visualIdxSql &= " END) AS idx "
                sql = " SELECT pro_code, pro_index, pro_groupseq, pro_myung, pro_dislogin, pro_hanbang, pro_etc1, "
                sql &= visualIdxSql
                sql &= " FROM pronew "
                sql &= " WHERE pro_index = '2' "
                sql &= " AND pro_myung IN " & sMenus
                sql &= " AND pro_dismenu <> '1' "
                sql &= " AND pro_etc1 <> 'N' "
                sql &= " ORDER BY idx "
            ElseIf paramIdx = "검색" Then
                sql = " SELECT pro_code, pro_index, pro_groupseq, pro_myung, pro_dislogin, pro_hanbang, pro_etc1 FROM pronew "
                sql &= " WHERE pro_index = '2' "
                sql &= " AND pro_dismenu <> '1' "
                sql &= " AND pro_etc1 <> 'N' "
                sql &= " AND  instr(pro_myung, '" & SqlStr(Trim(txtSearch.Text), 0) & "') > 0 "
                If WSREC.HanbangYn = False Then sql &= " AND pro_hanbang <= '1' "
                If WSREC.NonYn = False Then sql &= " AND pro_kind < '1' "
                If WSREC.HanLocalYn = True AndAlso WSREC.Setup18 = "N" Then
                    sql &= " AND pro_hanbang in ('0', '2') "
                End If
                sql &= " AND pro_seq NOT IN (11, 12) " ' 인사부 기능 제외
                sql &= " ORDER BY pro_seq ASC, pro_groupseq ASC "
            Else
                sql = " SELECT pro_code, pro_index, pro_groupseq, pro_myung, pro_dislogin, pro_hanbang, pro_etc1 FROM pronew  "
                sql &= " WHERE pro_index <> '0' "
                ' A main tile (Idx "0") lists items of its pro_seq with pro_subgroupseq 0. A
                ' subgroup tile lists the nonzero-subgroup items of its pro_groupseq within the
                ' same pro_seq.
                If paramIdx = "0" Then
                    sql &= " AND pro_subgroupseq = 0 "
                Else
                    sql &= " AND pro_subgroupseq <> 0 "
                    sql &= " AND pro_groupseq = " & paramGroupSeq & " "
                End If
                sql &= " AND pro_seq = " & paramSeq & " "
                sql &= " AND pro_dismenu <> '1' "
                sql &= " AND pro_etc1 <> 'N' "
                If WSREC.HanbangYn = False Then sql &= " AND pro_hanbang <= '1' "
                If WSREC.NonYn = False Then sql &= " AND pro_kind < '1' "
                If WSREC.HanLocalYn = True AndAlso WSREC.Setup18 = "N" Then
                    sql &= " AND pro_hanbang in ('0', '2') "
                End If
                sql &= " ORDER BY pro_seq ASC, pro_groupseq ASC "
            End If

            Dim dts As DataTable = My_SELECT(myCon, sql, WSREC.DBDir)

            ' Layout is suspended while tiles are added, so the panel is not re-laid out after
            ' every Add; ResumeLayout below applies it once.
            Me.SuspendLayout()

            If dts.Rows.Count > 0 Then

                Dim dt As DataTable
                Dim metroItemForeColor As Color

                For Each drs As DataRow In dts.Rows
                    newMetroItem = Nothing

                    m.Code = drs!pro_code
                    m.Idx = Trim(drs!pro_index & "")
                    m.GroupSeq = drs!pro_groupseq
                    m.Myung = Trim(drs!pro_myung & "")
                    m.DisLogin = Trim(drs!pro_dislogin & "")
                    m.Han = Trim(drs!pro_hanbang & "")
                    m.Etc1 = Trim(drs!pro_etc1 & "")

                    Text = m.Myung
                    If Text = "물리치료실" Then
                        Text = GetMuliTitle(CurrentUserRecord)
                    End If

                    ' Idx "1" rows are subgroup tiles: orange, and their click re-enters this
                    ' method. paramSeq is copied into their Tag so the next query stays in the
                    ' same pro_seq, and six "0" permission fields pad the Tag to twelve.
                    If m.Idx = "1" Then
                        newMetroItem = Tile(m.Myung, m.Idx & "," & m.Code & "," & paramSeq & "," & m.GroupSeq & "," & m.DisLogin & "," & m.Etc1 & ",0,0,0,0,0,0", Color.FromArgb(255, 155, 0))
                        AddHandler newMetroItem.Click, AddressOf Create_MtPnlSubItems
                    Else
                        ' Users other than ADMINISTRATOR and @SUPER (compared case-insensitively)
                        ' need an authnew row with at least one of auth, select, delete, insert or
                        ' update set to '1'; print alone is not enough. Without such a row
                        ' newMetroItem stays Nothing and no tile is added.
                        If CurrentUserRecord.ID.ToUpper <> "ADMINISTRATOR" And CurrentUserRecord.ID.ToUpper <> "@SUPER" Then
                            sql = " SELECT auth_auth, " &
                                  " auth_select," &
                                  " auth_delete," &
                                  " auth_insert," &
                                  " auth_update," &
                                  " auth_print" &
                                  " FROM authnew" &
                                  " WHERE auth_promyung = '" & SqlStr(m.Myung, 0) & "'" &
                                  " AND auth_user = '" & SqlStr(CurrentUserRecord.ID, 0) & "' " & vbNewLine &
                                  " AND (auth_auth = '1' OR auth_select = '1' " &
                                  " OR  auth_delete = '1'" &
                                  " OR auth_insert = '1'" &
                                  " OR auth_update = '1')"

                            dt = My_SELECT(myCon, sql, "")
                            If dt.Rows.Count > 0 Then
                                ' Each flag is normalised to "1" or "0"; null or any other value
                                ' becomes "0".
                                m.aAll = Trim(dt.Rows(0)!auth_auth & "")
                                If Trim(m.aAll) <> "1" Then m.aAll = "0"

                                m.aSelect = Trim(dt.Rows(0)!auth_select & "")
                                If Trim(m.aSelect) <> "1" Then m.aSelect = "0"

                                m.aDelete = Trim(dt.Rows(0)!auth_delete & "")
                                If Trim(m.aDelete) <> "1" Then m.aDelete = "0"

                                m.aInsert = Trim(dt.Rows(0)!auth_insert & "")
                                If Trim(m.aInsert) <> "1" Then m.aInsert = "0"

                                m.aUpdate = Trim(dt.Rows(0)!auth_update & "")
                                If Trim(m.aUpdate) <> "1" Then m.aUpdate = "0"

                                m.aPrint = Trim(dt.Rows(0)!auth_print & "")
                                If Trim(m.aPrint) <> "1" Then m.aPrint = "0"

                                ' Items with pro_hanbang "2" are drawn green, all others black.
                                If m.Han = "2" Then
                                    metroItemForeColor = System.Drawing.Color.Green
                                Else
                                    metroItemForeColor = System.Drawing.Color.Black
                                End If

                                ' The Tag holds the six program fields followed by aAll, aSelect,
                                ' aDelete, aInsert, aUpdate and aPrint, which MenuClick receives
                                ' through the sender.
                                newMetroItem = Tile(m.Myung, m.Idx & "," & m.Code & "," & paramSeq & "," & m.GroupSeq & "," & m.DisLogin & "," & m.Etc1 & "," & m.aAll & "," & m.aSelect & "," & m.aDelete & "," & m.aInsert & "," & m.aUpdate & "," & m.aPrint, metroItemForeColor)
                                AddHandler newMetroItem.Click, AddressOf MenuClick
                            End If
                        Else
                            ' The two built-in accounts skip the authnew query and get all six
                            ' flags set to "1".
                            m.aAll = "1"
                            m.aSelect = "1"
                            m.aDelete = "1"
                            m.aInsert = "1"
                            m.aUpdate = "1"
                            m.aPrint = "1"

                            If m.Han = "2" Then
                                metroItemForeColor = System.Drawing.Color.Green
                            Else
                                metroItemForeColor = System.Drawing.Color.Black
                            End If

                            newMetroItem = Tile(m.Myung, m.Idx & "," & m.Code & "," & paramSeq & "," & m.GroupSeq & "," & m.DisLogin & "," & m.Etc1 & "," & m.aAll & "," & m.aSelect & "," & m.aDelete & "," & m.aInsert & "," & m.aUpdate & "," & m.aPrint, metroItemForeColor)
                            AddHandler newMetroItem.Click, AddressOf MenuClick

                        End If

                    End If

                    If newMetroItem IsNot Nothing Then
                        mtpnlSub.Items.Add(newMetroItem)
                    End If
                Next

            End If
            dts = Nothing

            ' The add tile always comes last on the quick-menu panel. The label inside this If is
            ' also the target of the empty-list jump above.
            If paramSeq = "1" Then
QuickAdd:
                Text = "빠른메뉴_추가"
                Dim quickAddItem As Metro.MetroTileItem = Tile(Text, "", Color.Blue)
                AddHandler quickAddItem.Click, AddressOf QuickADD_Click
                mtpnlSub.Items.Add(quickAddItem)
            End If

            Me.ResumeLayout()
            Me.Refresh()
        End If

    End Sub

    ''' <summary>
    ''' An open frmMenuShortCut is only restored. Otherwise it is shown modally, and after it closes
    ''' the panel is rebuilt through btnQuick, so btnQuick's Tag must lead to the quick-menu branch.
    ''' </summary>
    Private Sub QuickADD_Click(sender As Object, e As EventArgs)

        If FormActing("frmMenuShortCut") = True Then
            frmMenuShortCut.WindowState = FormWindowState.Normal
        Else
            frmMenuShortCut.ShowDialog()
            Create_MtPnlSubItems(btnQuick, e)
        End If

    End Sub

    Private Sub btnBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBack.Click

        Dim l As Label

        ' At least two path entries are needed. The last one is dropped, and the new last entry's
        ' Item1 and Item2 become the Text and Tag of a throwaway Label used as the sender.
        If UBound(tpMenuPath) >= 1 Then
            l = New Label
            ReDim Preserve tpMenuPath(UBound(tpMenuPath) - 1)
            l.Text = tpMenuPath(UBound(tpMenuPath)).Item1
            l.Tag = tpMenuPath(UBound(tpMenuPath)).Item2

            Create_MtPnlSubItems(l, e)

            l = Nothing
        End If

    End Sub

    ''' <summary>
    ''' Extensions are tried in fixed order and the first existing file wins. The result is Nothing
    ''' when none exists.
    ''' </summary>
    Private Function GetImage_FromDirectory(ByVal ImageName As String, Optional imgSize As Size = Nothing) As System.Drawing.Image
        Dim ImageExts() As String = New String() {".png", ".jpg", ".bmp", ".ico", ".gif"}

        GetImage_FromDirectory = Nothing

        For Each ext As String In ImageExts
            If IO.File.Exists(Application.StartupPath & "\mainIcon\" & ImageName & ext) Then
                ' The image is copied into a new Bitmap before the Using block disposes the
                ' original, so the returned image does not keep the file open.
                Using tmp As Image = Image.FromFile(Application.StartupPath & "\mainIcon\" & ImageName & ext)
                    GetImage_FromDirectory = New Bitmap(tmp, imgSize)
                End Using
                Exit For
            End If
        Next

    End Function

    ''' <summary>
    ''' Enter rebuilds the sub-panel with txtSearch as the sender, so its Tag decides which branch
    ''' runs.
    ''' </summary>
    Private Sub txtSearch_KeyDown(sender As Object, e As KeyEventArgs) Handles txtSearch.KeyDown
        If e.KeyCode = Keys.Enter Then
            Call Create_MtPnlSubItems(sender, e)
        End If
    End Sub

End Class
