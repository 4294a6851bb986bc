Imports System.IO
Imports System.Reflection
Imports DevComponents.DotNetBar
Imports DevComponents.DotNetBar.Metro

''' <summary>frmMain's tile menu, ProgramLoad through tiles and menus, the drop-down menus and their buttons,
''' F1 and the window events.</summary>
Public Class MainMenuTests

    ''' <summary>Opens frmMain as the program does and closes the pop-ups its Load opens (PDS, add-on service).</summary>
    Private Shared Function OpenMain() As telteDex.frmMain
        Dim f = Harness.OpenMain()
        CloseOthers(f)
        Return f
    End Function

    ''' <summary>A click on a tile or menu item, as its panel or menu raises it.</summary>
    Private Shared Sub Click(item As BaseItem)
        ' DoClick is non-public on BaseItem, so it is reached by reflection. It runs the item's
        ' own click path, so every handler attached to the item runs as it would on a real click.
        GetType(BaseItem).GetMethod("DoClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(item, Nothing)
    End Sub

    ''' <summary>
    ''' Returns the texts of the visible tiles in panel order, so Assert.Equal against an array
    ''' checks both which tiles show and their order. Tiles hidden by the menu, such as ungranted
    ''' programs, drop out. Cast throws if the panel holds an item that is not a MetroTileItem.
    ''' </summary>
    Private Shared Function Tiles(p As MetroTilePanel) As String()
        Return p.Items.Cast(Of MetroTileItem).Where(Function(t) t.Visible).Select(Function(t) t.Text).ToArray()
    End Function

    ''' <summary>
    ''' First throws InvalidOperationException when no tile has that text, so a missing tile fails
    ''' the test at the lookup rather than at a later assert. Hidden tiles are found too, unlike
    ''' Tiles.
    ''' </summary>
    Private Shared Function Tile(p As MetroTilePanel, text As String) As MetroTileItem
        Return p.Items.Cast(Of MetroTileItem).First(Function(t) t.Text = text)
    End Function

    ''' <summary>
    ''' Joins the texts of the crumb panel's controls in Controls order with single spaces, so
    ''' expected strings such as "홈 &gt; 기초자료" are exactly those texts joined that way.
    ''' </summary>
    Private Shared Function Crumb(f As telteDex.frmMain) As String
        Return String.Join(" ", f.pnlCrumb.Controls.Cast(Of Control).Select(Function(c) c.Text))
    End Function

    Private Shared Sub Raise(c As Control, method As String, e As EventArgs)
        ' The method is matched by name and by the exact runtime type of e, e.g.
        ' OnKeyDown(KeyEventArgs). c.GetType() is the concrete control, so protected handlers it
        ' inherits are found as well. With no match GetMethod returns Nothing and the Invoke
        ' throws.
        c.GetType().GetMethod(method, BindingFlags.NonPublic Or BindingFlags.Instance, Nothing, {e.GetType()}, Nothing).Invoke(c, {e})
    End Sub

    <Fact>
    Public Sub Tiles_ShowTheMenuAndNavigateBackAndHome()
        Dim f = OpenMain()
        Try
            Ui(Sub()
                   ' The main panel must show exactly these nine tiles, in this order.
                   Assert.Equal({"빠른메뉴", "원무과", "진료실", "병동", "지원실", "청구업무", "기초자료", "통계업무", "보조업무"}, Tiles(f.mtpnlMain))
                   Click(f.btnKicho)
                   ' Clicking a group tile swaps the panels: the sub panel shows and the main
                   ' panel hides.
                   Assert.True(f.mtpnlSub.Visible AndAlso Not f.mtpnlMain.Visible)
                   Assert.Equal("홈 > 기초자료", Crumb(f))
                   Dim crumbs = f.pnlCrumb.Controls.Cast(Of Control).ToList()  ' side by side
                   ' Each crumb must start at or right of the previous crumb's right edge, so no
                   ' two crumbs overlap. With a single crumb the range is empty and the check
                   ' passes.
                   Assert.All(Enumerable.Range(1, crumbs.Count - 1), Sub(i) Assert.True(crumbs(i).Left >= crumbs(i - 1).Right))
                   Assert.Contains("공휴일등록", Tiles(f.mtpnlSub))
                   Dim hover = Tile(f.mtpnlSub, "공휴일등록")
                   ' Mouse enter and leave are non-public on BaseItem like DoClick. Enter must set
                   ' the border to LightGray and leave must set it back to White.
                   GetType(BaseItem).GetMethod("DoMouseEnter", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(hover, Nothing)
                   Assert.Equal(Color.LightGray, hover.TileStyle.BorderColor)
                   GetType(BaseItem).GetMethod("DoMouseLeave", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(hover, Nothing)
                   Assert.Equal(Color.White, hover.TileStyle.BorderColor)

                   Click(Tile(f.mtpnlSub, "약수가"))                     ' a sub-group tile
                   ' A sub-group tile extends the crumb by its own name and replaces the sub panel
                   ' with its tiles alone.
                   Assert.Equal("홈 > 기초자료 > 약수가", Crumb(f))
                   Assert.Equal({"약수가등록"}, Tiles(f.mtpnlSub))
                   ' Back goes up one level, bringing back the group's crumb and its full tile
                   ' list.
                   f.btnBack.PerformClick()
                   Assert.Equal("홈 > 기초자료", Crumb(f))
                   Assert.Contains("공휴일등록", Tiles(f.mtpnlSub))
                   ' Controls(0) is the first crumb. Clicking it goes straight home from any
                   ' depth.
                   Raise(f.pnlCrumb.Controls(0), "OnClick", EventArgs.Empty) ' 홈
                   Assert.True(f.mtpnlMain.Visible AndAlso Not f.mtpnlSub.Visible)
                   Assert.Equal("홈", Crumb(f))
                   Click(f.btnTong)                                  ' joined at run time, runs once
                   Assert.Equal("홈 > 통계업무", Crumb(f))
                   ' ClickEvent holds btnTong's multicast click delegate. A single entry in its
                   ' invocation list after the click shows the handler was attached once, not once
                   ' per visit.
                   Assert.Single(CType(GetType(BaseItem).GetField("ClickEvent", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f.btnTong), [Delegate]).GetInvocationList())
               End Sub)
        Finally
            ' Closing in Finally keeps a failed assert from leaving frmMain open for the tests
            ' that follow.
            CloseMain(f)
        End Try
    End Sub

    <Fact>
    Public Sub QuickMenuAndSearch_ListTheirPrograms()
        ' The ini is saved as raw bytes before the test writes its 빠른메뉴 keys, and it is written
        ' back byte for byte at 99, whatever the test does.
        Dim ini = Path.Combine(Application.StartupPath, "SuClient.ini")
        Dim saved = File.ReadAllBytes(ini)
        Dim f = OpenMain()
        Try
            Ui(Sub()
                   ' Only keys 01 and 03 have values here. The quick menu therefore lists 제증명,
                   ' then 접수실, then the 빠른메뉴_추가 tile that follows them.
                   For Each kv In {"01=제증명", "02=", "03=접수실", "04=", "05="}  ' the order of the keys, blanks skipped
                       ' For "02=" the part after the separator is "", so the blank keys are
                       ' written with empty values rather than removed.
                       cspModCommon.modCommon.IniFile_Write(ini, "빠른메뉴", kv.Split("="c)(0), kv.Split("="c)(1))
                   Next
                   ' The keys are written before the click, so the quick menu must read the ini
                   ' when it is clicked.
                   Click(f.btnQuick)
                   Assert.Equal({"제증명", "접수실", "빠른메뉴_추가"}, Tiles(f.mtpnlSub))

                   f.txtSearch.Text = "등록"
                   ' Enter in the search box runs the search. The crumb then becomes "홈 > "
                   ' followed by the search word.
                   Raise(f.txtSearch, "OnKeyDown", New KeyEventArgs(Keys.Enter))
                   Assert.Equal("홈 > 등록", Crumb(f))
                   Assert.Contains("약수가등록", Tiles(f.mtpnlSub))
                   Assert.DoesNotContain("진료안내멘트등록", Tiles(f.mtpnlSub))   ' settings (seq 11) are left out
                   ' Every listed tile must contain the search word, so the search keeps no other
                   ' tiles.
                   Assert.All(Tiles(f.mtpnlSub), Sub(t) Assert.Contains("등록", t))
                   f.txtSearch.Text = ""
                   ' Enter on an empty search goes back to the main panel instead of listing every
                   ' program.
                   Raise(f.txtSearch, "OnKeyDown", New KeyEventArgs(Keys.Enter))
                   Assert.True(f.mtpnlMain.Visible)
               End Sub)
        Finally
            File.WriteAllBytes(ini, saved)
            CloseMain(f)
        End Try
    End Sub

    <Fact>
    Public Sub ProgramTile_OpensItsProgramWithTheUser_AndOnlyGrantedTilesShow()
        Dim f = OpenMain()
        ' The administrator record is kept so that Finally can restore it whatever the test
        ' changed.
        Dim admin = telteDex.ModVariables.CurrentUserRecord
        Try
            Ui(Sub()
                   Click(f.btnWonmu)
                   Click(Tile(f.mtpnlSub, "접수실"))
               End Sub)
            ' This runs after the Ui call returns, so the program window opened by the tile click
            ' is already there.
            Dim w = OpenWindows("JupsuStart")
            Assert.Single(w)
            Assert.Contains(Texts(w(0)), Function(t) t.Contains("사용자 ADMINISTRATOR (관리자)"))
            ' The program window is closed before the user is switched, so it cannot be counted in
            ' the steps below.
            CloseOthers(f)

            ' A user without authnew rights sees no program tile; a granted one sees that tile alone.
            Dim other = admin
            ' Finally deletes this user's authnew rows, so at this point the user has no grants
            ' and the group shows no program tiles.
            other.ID = "T1MENU"
            telteDex.ModVariables.CurrentUserRecord = other
            Ui(Sub()
                   Click(f.btnWonmu)
                   Assert.Empty(Tiles(f.mtpnlSub))
               End Sub)
            ' 접수실 gets auth_select '1' and 제증명 only auth_print '1'. Since 129 expects 접수실 alone, a
            ' print-only grant does not make a tile show.
            Scalar("INSERT INTO authnew (auth_user, auth_promyung, auth_select, auth_print) VALUES ('T1MENU', '접수실', '1', '0'), ('T1MENU', '제증명', '0', '1')")
            Ui(Sub()
                   Click(f.btnWonmu)
                   Assert.Equal({"접수실"}, Tiles(f.mtpnlSub))
                   ' Only the end of the Tag string is compared, so whatever comes before
                   ' ",0,1,0,0,0,0" may vary.
                   Assert.EndsWith(",0,1,0,0,0,0", CStr(Tile(f.mtpnlSub, "접수실").Tag))
               End Sub)
        Finally
            ' The user is restored and the grants are deleted in Finally, so a failed assert
            ' leaves neither behind.
            telteDex.ModVariables.CurrentUserRecord = admin
            Scalar("DELETE FROM authnew WHERE auth_user = 'T1MENU'")
            CloseMain(f)
        End Try
    End Sub

    ''' <summary>Opens the drop-down menu of the button and clicks the entry (through its sub-menus) as the user does.</summary>
    Private Shared Sub MenuClick(button As ButtonX, ParamArray path As String())
        button.PerformClick()
        ' The drop-down is read from ButtonX's private _menu field as a ContextMenuStrip. The test
        ' fails at once if the click did not show it.
        Dim menu = CType(GetType(ButtonX).GetField("_menu", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(button), ContextMenuStrip)
        Assert.True(menu.Visible)
        Dim items As ToolStripItemCollection = menu.Items
        Dim item As ToolStripMenuItem = Nothing
        ' Each entry is looked up among the current level's menu items; separators and other item
        ' kinds are skipped by OfType. The walk then steps into that item's drop-down. For ("자동접수
        ' 연동가입", "메디홈 실손청구 가입") the first name is found in the menu and the second in its
        ' sub-menu.
        For Each entry In path
            item = items.OfType(Of ToolStripMenuItem).First(Function(i) i.Text = entry)
            items = item.DropDownItems
        Next
        ' Only the last entry found is clicked. With an empty path the item stays Nothing and the
        ' call throws.
        item.PerformClick()
    End Sub

    ''' <summary>Waits for the stand-in program started from the program folder under this name, ends it and returns its arguments.</summary>
    Private Shared Function EndProgram(exe As String) As String
        ' The expected path uses "/". Backslashes in each command line are turned into "/" at 160,
        ' so a path written either way matches.
        Dim started = Application.StartupPath & "/" & exe
        For n = 1 To 50
            ' Each numeric folder under /proc is a running process id, and its cmdline file holds
            ' that process's arguments.
            For Each d In Directory.GetDirectories("/proc").Where(Function(x) IsNumeric(Path.GetFileName(x)))
                Dim cmd = ""
                Try
                    ' The arguments in cmdline are separated by NUL characters; turning them into
                    ' spaces makes one searchable line. A process can end between the listing and
                    ' the read, so a failed read leaves cmd empty and the process is skipped.
                    cmd = File.ReadAllText(d & "/cmdline").Replace(ChrW(0), " ").Replace("\", "/")
                Catch
                End Try
                If cmd.Contains(started) Then
                    Process.GetProcessById(CInt(Path.GetFileName(d))).Kill()
                    ' Returns what follows the program path, trimmed. "…/pelnodexBackUp.exe\0R\0"
                    ' becomes "…/pelnodexBackUp.exe R " and yields "R"; a start without arguments
                    ' yields "".
                    Return cmd.Substring(cmd.IndexOf(started) + started.Length).Trim()
                End If
            Next
            ' There are 50 scans 100 ms apart, about five seconds, before Nothing is returned.
            ' Nothing then fails the caller's Assert.Equal.
            Threading.Thread.Sleep(100)
        Next
        Return Nothing
    End Function

    <Fact>
    Public Sub SettingsMenu_ItsItemsStartTheirPrograms()
        Dim f = OpenMain()
        Try
            Ui(Sub() MenuClick(f.btnSetting, "환경설정"))
            ' Each menu entry starts its program with its own arguments: "0" for setup, none for
            ' backup and "R" for restore.
            Assert.Equal("0", EndProgram("pelnodexSetup.exe"))
            Ui(Sub() MenuClick(f.btnSetting, "백업설정"))
            Assert.Equal("", EndProgram("pelnodexBackUp.exe"))
            Ui(Sub() MenuClick(f.btnSetting, "백업데이터 복원"))
            Assert.Equal("R", EndProgram("pelnodexBackUp.exe"))
            Ui(Sub() f.btnRemote.PerformClick())
            Assert.Equal("0", EndProgram("RemoteClient.exe"))
            Ui(Sub() MenuClick(f.btnSetting, "메모리스트"))
            ' 메모리스트 opens a window inside this process rather than starting a program.
            Assert.Single(OpenWindows("MemoListLoad"))
        Finally
            CloseMain(f)
        End Try
    End Sub

    <Fact>
    Public Sub UpdateMenu_ItsItemsReachTheirHandlers_AndOfflineInstallsSaySo()
        Dim f = OpenMain()
        ' Only the two WSREC fields this test changes are saved, and Finally puts them back.
        Dim ws = cspModCommon.modCommon.WSREC
        Dim young = ws.YoungsuPrt, site = ws.preCheckSite
        Try
            Ui(Sub() MenuClick(f.btnUpdate, "컴퓨터별 버전 확인"))
            Assert.Contains(Seen, Function(s) s.StartsWith("컴퓨터별 버전 확인"))
            Ui(Sub() MenuClick(f.btnUpdate, "DUR설치"))       ' an empty case of ProgramLoad
            ' The DUR entry shows no message at all, while the previous entry's message was
            ' asserted before this click.
            Assert.Empty(Seen)

            ' The downloads fail offline: each install says so.
            Ui(Sub() Click(f.btnCertInstall))
            Assert.Contains(Seen, Function(s) s.Contains("설치 파일(SmartCMS_2.1.7.0.exe)을 받지 못했습니다."))
            ' With YoungsuPrt "N" the install stops at the eligibility check. With "Y" at 209 it
            ' goes on to the download, which fails offline.
            ws.YoungsuPrt = "N"
            Ui(Sub() MenuClick(f.btnUpdate, "진료정보교류사업 설치"))
            Assert.Contains(Seen, Function(s) s.Contains("진료정보교류사업 설치 대상이 아닙니다."))
            ws.YoungsuPrt = "Y"
            Ui(Sub() MenuClick(f.btnUpdate, "진료정보교류사업 설치"))
            Assert.Contains(Seen, Function(s) s.Contains("진료정보교류사업 설치에 실패했습니다."))
            ' preCheckSite is set before the click, so the pre-check install goes as far as its
            ' download.
            ws.preCheckSite = "1"
            Ui(Sub() Click(f.btn청구사전점검설치))
            Assert.Contains(Seen, Function(s) s.Contains("설치 파일(setup.exe)을 받지 못했습니다."))
        Finally
            ws.YoungsuPrt = young
            ws.preCheckSite = site
            CloseMain(f)
        End Try
    End Sub

    <Fact>
    Public Sub SettingsReset_RefreshesTheOpenMenusCaption()
        Dim ini = Path.Combine(Application.StartupPath, "SuClient.ini")
        Dim saved = File.ReadAllBytes(ini)
        Dim f = OpenMain()
        Try
            ' Section 0002, key 150 is written before the reset, so the caption can only show
            ' "(V-T1MENU)" if the reset reads the ini again.
            cspModCommon.modCommon.IniFile_Write(ini, "0002", "150", "V-T1MENU")
            Ui(Sub() MenuClick(f.btnSetting, "환경설정 Reset"))   ' L0L0000003 ReloadSettings
            Assert.Contains("(V-T1MENU)", f.Text)
        Finally
            File.WriteAllBytes(ini, saved)
            CloseMain(f)
        End Try
    End Sub

    <Fact>
    Public Sub TopButtons_MessagesAddOnServiceAndBrowserPages()
        Dim f = OpenMain()
        Dim admin = telteDex.ModVariables.CurrentUserRecord
        ' The script folder lives under the temp path. PATH is saved here and restored in Finally.
        Dim bin = Path.Combine(Path.GetTempPath(), "mainmenu-browser")
        Dim urls = Path.Combine(bin, "urls")
        Dim oldPath = Environment.GetEnvironmentVariable("PATH")
        Try
            ' 쪽지 shows a message already read (me_chk 1) too, unlike the 10-s timer.
            Dim other = admin
            other.ID = "T1MENU"
            telteDex.ModVariables.CurrentUserRecord = other
            ' A message dated today, addressed to T1MENU and already marked read with me_chk '1'.
            Scalar($"INSERT INTO me (me_ymd, me_time, me_balsin, me_susin, me_gubun, me_neyong, me_chk) VALUES ('{Date.Today:yyyyMMdd}', '090000', 'ADMINISTRATOR', 'T1MENU', '1', 'T1', '1')")
            Ui(Sub() f.btnMessage.PerformClick())
            Assert.Single(OpenWindows("쪽지 알림"))
            ' The administrator is restored at once, so the later steps run as that user.
            telteDex.ModVariables.CurrentUserRecord = admin

            Ui(Sub() f.btnAdditionalService.PerformClick())
            Assert.Single(OpenWindows("부가서비스 안내"))

            ' The browser: a stand-in xdg-open on PATH writes down the address it is given.
            Directory.CreateDirectory(bin)
            ' The urls file is deleted first, so lines from an earlier run cannot make up the two
            ' lines awaited at 267.
            File.Delete(urls)
            ' The script appends its first argument as one line to the urls file, so each address
            ' the program opens is recorded.
            File.WriteAllText(Path.Combine(bin, "xdg-open"), "#!/bin/sh" & vbLf & "echo ""$1"" >> """ & urls & """" & vbLf)
            ' The file is made executable, and the test waits for chmod to finish before the
            ' browser is needed.
            Process.Start("chmod", "+x " & Path.Combine(bin, "xdg-open")).WaitForExit()
            ' The folder is placed first on PATH, so this xdg-open is found before any other.
            Environment.SetEnvironmentVariable("PATH", bin & ":" & oldPath)
            ' The row holds ".../samplecafe/12", but 271 expects ".../samplecafe". So the opened
            ' address is not the column value taken whole.
            Scalar("INSERT INTO nt (nt_ymd, nt_time, nt_title, nt_etc3) VALUES ('99991231', '235959', 'T1MENU', 'https://cafe.example/samplecafe/12')")
            Ui(Sub() f.btnCafe.PerformClick())
            Ui(Sub() MenuClick(f.btnSetting, "자동접수 연동가입", "메디홈 실손청구 가입"))
            ' The script runs in processes of its own, so the test waits up to about five seconds
            ' for both addresses to be written.
            For n = 1 To 50
                If File.Exists(urls) AndAlso File.ReadAllLines(urls).Length = 2 Then Exit For
                Threading.Thread.Sleep(100)
            Next
            Dim opened = File.ReadAllLines(urls)
            Assert.Contains("https://cafe.example/samplecafe", opened)
            ' Only the start of the join address is checked; the value after ykiho= is left open.
            Assert.Contains(opened, Function(u) u.StartsWith("https://medihome.example/join?type=claim&ykiho="))
        Finally
            Environment.SetEnvironmentVariable("PATH", oldPath)
            telteDex.ModVariables.CurrentUserRecord = admin
            Scalar("DELETE FROM me WHERE me_susin = 'T1MENU'")
            Scalar("DELETE FROM nt WHERE nt_title = 'T1MENU'")
            CloseMain(f)
        End Try
    End Sub

    <Fact>
    Public Sub F1OpensTheManual_ShownConverts_MoveTakesTheAddOnWindowAlong()
        ' The check-log row is deleted before frmMain opens, so the conversion must run again on
        ' load and write the row with kcl_etc1 '1' (288).
        Scalar("DELETE FROM tablechecklog WHERE kcl_version = 'jrdocsignconv'")
        Dim f = OpenMain()
        Dim manual As New telteDex.Manual.ManualMiddleWare(telteDex.Manual.SetupKind.telteDex)
        Try
            Assert.Equal(1L, CLng(Scalar("SELECT COUNT(*) FROM tablechecklog WHERE kcl_version = 'jrdocsignconv' AND kcl_etc1 = '1'")))

            Ui(Sub() manual.Setup())       ' as FirstLoad does
            Pump(1500)
            ' F1 is raised through the form's own OnKeyUp, as a key release on the form would be.
            Ui(Sub() Raise(f, "OnKeyUp", New KeyEventArgs(Keys.F1)))
            Assert.Single(OpenWindows("ShowManual"))

            Ui(Sub() f.btnAdditionalService.PerformClick())
            Dim addOn = OpenWindows("부가서비스 안내").Single()
            Ui(Sub()
                   ' Moving frmMain by (20, 10) must move the add-on window by the same amount:
                   ' from (100, 200) it should go to (120, 210).
                   Dim was = addOn.Location
                   f.Location = New Point(f.Left + 20, f.Top + 10)
                   Assert.Equal(New Point(was.X + 20, was.Y + 10), addOn.Location)
               End Sub)
        Finally
            ' The manual helper created above is disposed even when an assert fails.
            manual.Dispose()
            CloseMain(f)
        End Try
    End Sub

    ''' <summary>frmMain's FormClosed ends the application (Application.Exit): the test runs again in a process of its own.</summary>
    <Fact>
    Public Sub Close_WritesTheLogout_ClosesTheAddOnWindow_AndEnds()
        ' The variable is set only in the child process started below, so Nothing means this is
        ' the parent run.
        Dim child = Environment.GetEnvironmentVariable("MAINMENU_CLOSE_LOG")
        If child Is Nothing Then
            ' The parent inserts the login row and reads its id in one batch, so LAST_INSERT_ID
            ' refers to this insert.
            Dim logAuto = CLng(Scalar("INSERT INTO loginacclog (lal_user, lal_program, lal_indate) VALUES ('ADMINISTRATOR', 'T1MENU', NOW()); SELECT LAST_INSERT_ID()"))
            Try
                ' The child runs this one test in a new console process with -noappdomain. The
                ' method is named as full class name, a dot, then the method name.
                Dim psi As New ProcessStartInfo("mono", "xunit.console.exe telteDex.Tests.dll -noappdomain -method " & GetType(MainMenuTests).FullName & "." & NameOf(Close_WritesTheLogout_ClosesTheAddOnWindow_AndEnds)) With {
                    .WorkingDirectory = AppDomain.CurrentDomain.BaseDirectory, .UseShellExecute = False, .RedirectStandardOutput = True}
                ' The login id goes to the child through its environment, which also makes the
                ' child take the other branch.
                psi.EnvironmentVariables("MAINMENU_CLOSE_LOG") = CStr(logAuto)
                Using p = Process.Start(psi)
                    ' Output is read to the end before WaitForExit, so a full output pipe cannot
                    ' block the child while the parent waits.
                    Dim out = p.StandardOutput.ReadToEnd()
                    p.WaitForExit()
                    ' The child's output becomes the failure message, so its own failures show
                    ' here.
                    Assert.True(p.ExitCode = 0, out)
                End Using
                ' The child's close must have set lal_outdate on the parent's row.
                Assert.Equal(1L, CLng(Scalar($"SELECT COUNT(*) FROM loginacclog WHERE lal_auto = {logAuto} AND lal_outdate IS NOT NULL")))
            Finally
                Scalar($"DELETE FROM loginacclog WHERE lal_auto = {logAuto}")
            End Try
            Return
        End If

        Dim f = OpenMain()
        Dim u = telteDex.ModVariables.CurrentUserRecord
        ' The child points the current user at the parent's login row, so the logout written on
        ' close lands on that row.
        u.logAuto = CLng(child)
        telteDex.ModVariables.CurrentUserRecord = u
        Ui(Sub() f.btnAdditionalService.PerformClick())
        Dim addOn = OpenWindows("부가서비스 안내").Single()
        Ui(Sub() f.Close())
        ' Either outcome means the add-on window left with frmMain.
        Assert.True(addOn.IsDisposed OrElse Not addOn.Visible)
        Assert.Equal(0, Application.OpenForms.Count)               ' the application ended
    End Sub
End Class
