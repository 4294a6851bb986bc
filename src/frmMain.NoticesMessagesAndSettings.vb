' Runs the main menu's notice viewers, title caption, message and reading-request alerts, idle
' auto-logout and the setup buttons that hand work to external DLLs or programs. Clicks on either
' notice sheet go through NtLoad, which picks the display by the sheet's control name. tmrMsg
' polls ReadingRequest and TagMessage, each of which shows or closes an Alert to match what the
' database holds. tmrMenu keeps every open form's icon equal to BaseListR.Icon and drives the idle
' stopwatch _elapsedTimer; when the countdown ends, autoLoginCheck closes the other forms and runs
' login again. SettingCheck and jyDocSignConv are one-time conversions, guarded by a saved
' settings flag and a tablechecklog row.
Imports cspModCommon
Imports cspLogin
Imports DevComponents.DotNetBar
Imports FarPoint.Win.Spread
Imports MySql.Data.MySqlClient

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    Private Sub btnHnotice_Click(sender As Object, e As EventArgs) Handles btnHnotice.Click
        ' Passes the selected search type index and the trimmed search text to noticeHospLoad.
        noticeHospLoad(cmbHnotice.SelectedIndex, Trim(txtHnotice.Text))
    End Sub

    Private Sub sprHNotice_CellDoubleClick(sender As Object, e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprHNotice.CellDoubleClick, sprNotice.CellDoubleClick
        ' Both sheets share this handler, and sender is the FpSpread that raised it; NtLoad
        ' depends on that to choose its branch.
        NtLoad(sender, e)
    End Sub

    Private Sub NoticeCellClick(sender As Object, e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprHNotice.CellClick, sprNotice.CellClick
        ' A right click opens the same detail as a double click, while a left single click only
        ' selects.
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            NtLoad(sender, e)
        End If
    End Sub

    Private Sub NtLoad(ByVal Spr As FpSpread, ByVal e As CellClickEventArgs)
        ' Only rows numbered 0 or above open anything.
        If e.Row >= 0 Then
            ' Moves the active cell to column 0 of the clicked row so the row shows as selected
            ' while the dialog is open.
            Spr.Sheets(0).SetActiveCell(e.Row, 0)
            Select Case Spr.Name
                Case sprNotice.Name
                    Dim ss As SheetView = Spr.ActiveSheet
                    ' A non-empty Tag on the 카페 cell marks a web post: the browser opens it and no
                    ' dialog is shown.
                    Dim sSendURL = Trim(ss.Cells(e.Row, ss.Columns("카페").Index).Tag)
                    If sSendURL <> "" Then
                        browserStart(sSendURL)
                        Exit Sub
                    End If
                    Dim sTitle As String
                    Dim sText As String
                    Dim sYMD As String
                    Dim sNotxe As String
                    Dim sFile As String
                    sTitle = Trim(ss.Cells(e.Row, ss.Columns("제목").Index).Text)
                    sText = Trim(ss.Cells(e.Row, ss.Columns("내용").Index).Text)
                    ' Dashes are stripped so Val gets one number, and the "0000-00-00" mask below
                    ' puts them back as 4-2-2 digit groups.
                    sYMD = Replace(ss.Cells(e.Row, ss.Columns("일자").Index).Text, "-", "")
                    sNotxe = Trim(ss.Cells(e.Row, ss.Columns("공지").Index).Text)
                    sFile = Trim(ss.Cells(e.Row, ss.Columns("첨부파일").Index).Text)
                    ss = Nothing

                    With frmNoticeShow
                        .lblTitle.Text = sTitle
                        .lblYmd.Text = Format(Val(sYMD), "0000-00-00")
                        ' 공지 holds rich text shown with its formatting; when it is blank the plain
                        ' 내용 text is shown instead.
                        If Trim(sNotxe) <> "" Then
                            .txtNotice.Rtf = sNotxe
                            ' Text that differs from the plain 내용 (Korean lost by the rich text reader) shows 내용.
                            If Replace(.txtNotice.Text, vbCr, "").Trim() <> Replace(sText, vbCr, "").Trim() Then .txtNotice.Text = sText
                        Else
                            .txtNotice.Text = sText
                        End If
                        .lblFile.Text = Trim(sFile)
                        ' Download is enabled only when an attachment name is present.
                        If Trim(sFile) <> "" Then
                            .btnDownload.Enabled = True
                        Else
                            .btnDownload.Enabled = False
                        End If
                        ' A fixed position is set before ShowDialog, which blocks until the notice
                        ' is closed.
                        .Left = 4000
                        .Top = 2750
                        .ShowDialog()
                    End With
                    Exit Sub
                Case sprHNotice.Name
                    Dim ss As SheetView = Spr.ActiveSheet
                    Dim NoticeSeq As Double = 0
                    ' Column 4 holds the notice sequence; non-numeric text leaves it 0, and 0
                    ' opens nothing.
                    If IsNumeric(ss.Cells(e.Row, 4).Text) Then
                        NoticeSeq = CDec(ss.Cells(e.Row, 4).Text)
                    End If
                    ss = Nothing
                    If NoticeSeq <> 0 Then
                        With frmHNoticeShow
                            .Location = New Point(4000, 2750)
                            ' noticeShow loads the notice by sequence, and only a True result
                            ' shows the dialog.
                            If .noticeShow(NoticeSeq) Then
                                .ShowDialog()
                            End If
                        End With
                    End If
                Case Else
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Builds the window title from the product name, Setup59, the version stored under client
    ''' setup "0002"/"150" (V00010001 when empty), the user part only when someone is logged in, the
    ''' server directory, and the computer name and IP.
    ''' </summary>
    Friend Sub MenuCaption()
        Dim sUsrName As String = ""
        If Trim(CurrentUserRecord.ID) <> "" Then
            sUsrName = "【 사용자 : " & userNameSeek(CurrentUserRecord.ID) & "(" & CurrentUserRecord.ID & ") 】"
        End If

        Dim sVersion As String
        Dim sYoung As String = ""

        sVersion = clientSetupRead("0002", "150")
        If sVersion = "" Then
            sVersion = "V00010001"
        End If
        sYoung = " (" & sVersion & ") "

        Me.Text = "eClick " & WSREC.Setup59 & sYoung & sUsrName & "【 서버-" & WSREC.UserDir & " 컴퓨터이름-" & COMNAME & "(" & COMIP & ") 】"

    End Sub

    Private Sub MenuClick(ByVal sender As Object, ByVal e As EventArgs)
        Dim Col() As String
        ' Tag holds a comma-separated menu record and must have at least 12 fields: fields 1, 4
        ' and 5 are passed on their own and fields 6 to 11 are joined into one string.
        Col = Split(sender.Tag, ",")
        ProgramLoad(sender.Text, Col(1), Col(4), Col(5), Nothing, 0, Col(6) & Col(7) & Col(8) & Col(9) & Col(10) & Col(11), "")
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs)
        Microsoft.VisualBasic.FileIO.FileSystem.CopyDirectory("c:\cs2002\test", "e:\test")
    End Sub

    Private Sub tmrMsg_Tick(sender As Object, e As EventArgs) Handles tmrMsg.Tick

        ' The timer is off while the checks run, so no tick is raised until both have finished.
        tmrMsg.Enabled = False

        ReadingRequest()
        ' False limits the message check to unread messages.
        TagMessage(False)

        tmrMsg.Enabled = True

    End Sub

    Public Sub ReadingRequest()

        Dim ss As String
        Dim ds As System.Data.DataTable

        ' Runs only when reading is enabled and the user's ReadingAuth is "9".
        If WSREC.UseReading Then
            If CurrentUserRecord.ReadingAuth = "9" Then
                Dim dlgAlert = New Alert(1)  ' 0:전달받은 쪽지, 1:판독요청
                ' When IsShownDialogForm is True it returns at once and the query is skipped.
                If dlgAlert.IsShownDialogForm Then
                    Return
                End If
                ' Matches today's requests (yyyyMMdd) with re_permit '0' and re_dc other than '1'.
                ss = String.Format("
SELECT 1 FROM reading
WHERE re_request_inymd = '{0:yyyyMMdd}'
AND re_permit = '0'
AND re_dc <> '1' ", Date.Now)
                ds = My_SELECT(myCon, ss, WSREC.DBDir)
                ' The result is kept in a flag so the table can be disposed before the alert is
                ' handled.
                Dim hasRequest As Boolean = ds.Rows.Count > 0
                ds.Dispose()
                ' Show or Close runs on every tick, so the alert follows the current state of the
                ' table.
                If hasRequest Then
                    dlgAlert.Show()
                Else
                    dlgAlert.Close()
                End If
            End If
        End If

    End Sub

    Public Sub TagMessage(ByVal MsgChk As Boolean)

        Dim ss As String
        Dim CheckYMD As String

        Dim dlgAlert = New Alert(0)  ' 0:전달받은 쪽지, 1:판독요청
        If dlgAlert.IsShownDialogForm Then
            Return
        End If

        ' Looks back three months as a yyyyMMdd string, which compares in the same order as the
        ' date it stands for.
        CheckYMD = Format(DateAdd("m", -3, Now), "yyyyMMdd")

        ss = String.Format(" SELECT 1 FROM me 
      WHERE me_susin = @ID 
      AND me_gubun = '1'
      AND me_ymd >= '{0}' ", CheckYMD)
        ' With MsgChk True, messages already read are counted as well.
        If Not MsgChk Then
            ss = ss & " AND me_chk = '0' "
        End If
        ' The user ID is bound to @ID, and the query's value 1 reads as True.
        If DpQueryFirst(Of Boolean)(myCon, ss, New With {.ID = CurrentUserRecord.ID}, "cs2002") Then
            dlgAlert.Show()
        Else
            dlgAlert.Close()
        End If

    End Sub

    Private Sub Button1_Click_1(sender As Object, e As EventArgs) Handles Button1.Click
    End Sub

    ''' <summary>
    ''' Reads the CPM section of SuClient.ini and opens sCon with no default database. Any exception
    ''' returns False. ALLOW USER VARIABLES lets statements use @ variables.
    ''' </summary>
    Private Function Server2Con(ByRef sCon As MySqlConnection) As Boolean

        Dim Port As String
        Dim UID As String
        Dim PWD As String
        Dim SERVER As String

        Port = IniFile_Read(BasePath & "\SuClient.ini", "CPM", "Port")
        UID = IniFile_Read(BasePath & "\SuClient.ini", "CPM", "User")
        PWD = IniFile_Read(BasePath & "\SuClient.ini", "CPM", "Password")
        SERVER = IniFile_Read(BasePath & "\SuClient.ini", "CPM", "Server")

        Try
            Dim Context As String
            Context = "SERVER=" & SERVER & ";"
            Context = Context & "PORT=" & Port & ";"
            Context = Context & "UID=" & UID & ";"
            Context = Context & "PWD=" & PWD & ";"
            Context = Context & "ALLOW USER VARIABLES=TRUE;"

            sCon.ConnectionString = Context
            sCon.Open()
        Catch ex As Exception
            Return False
        End Try

        Return True

    End Function

    ''' <summary>
    ''' Runs once for the user's settings: ERROR_CONVERTED is saved before any work, so a later
    ''' failure is not retried.
    ''' </summary>
    Private Sub SettingCheck()
        Dim cCon As MySqlConnection = Nothing
        Try
            Dim settings As My.MySettings = New My.MySettings()

            If settings.ERROR_CONVERTED Then
                Return 'setting 완료시 바로 종료
            End If

            settings.ERROR_CONVERTED = True
            settings.Save()

            ' Continues only when YakukPrint_InTrue is "Y" and the pharmacy and hy print forms are
            ' the same.
            If WSREC.YakukPrint_InTrue <> "Y" Then Return
            If WSREC.YakukPrint_InForm <> WSREC.HyPrint_InForm Then Return

            cCon = New MySqlConnection

            Call Server2Con(cCon)

            ' Reads the decrypted su_text for this clinic code and computer from the cpm database;
            ' the text is a list of key=value lines.
            Dim sLine As String = DpQueryFirst(Of String)(cCon, "
SELECT CONVERT(AES_DECRYPT(UNHEX(su_text), '<AES_KEY>') using UTF8)
FROM suclient 
WHERE su_yoyangkiho = @YKiho
AND su_computer = @Computer", New With {.YKiho = WKSREC(1).Yoyangno, .Computer = My.Computer.Name}, "cpm")

            ' Splits on LF only, so lines may keep a trailing CR, which the Trim below removes.
            Dim clientInfoValues() As String = sLine.Split(New Char() {vbLf})

            ' Takes the first line whose key is 41; when there is none, the Trim below throws and
            ' the Catch leaves nothing saved.
            Dim yakukTypeLine As String = clientInfoValues _
                .Where(Function(x As String)
                           Return x.StartsWith("41=")
                       End Function) _
                .FirstOrDefault

            ' The split is limited to 2 parts, so a value containing '=' stays whole, for example
            ' "41=A=B" gives "A=B".
            Dim StrArray() As String = yakukTypeLine.Trim(vbCrLf, vbLf, " ").Split(New Char() {"="c}, 2)

            If StrArray.Length = 2 Then
                Dim yakukType As String = StrArray(1)

                clientSetupSave("0002", "41", yakukType)
            End If

        Catch
            ' Any failure ends quietly, and the flag stays saved.
            Return

        Finally
            ' ClearPool drops the pooled connections for this connection string, so no physical
            ' CPM connection stays open after Dispose.
            If cCon IsNot Nothing Then
                MySql.Data.MySqlClient.MySqlConnection.ClearPool(cCon)
                cCon.Dispose()
            End If
        End Try

    End Sub

    ''' <summary>
    ''' True only when a tablechecklog row in WSREC.DBDir has this version and kcl_etc1 '1', which
    ''' is the value TableCheckLogInsert writes.
    ''' </summary>
    Private Function TableCheckLogExists(ByVal Version As String) As Boolean

        Dim sWhere As String
        Dim ds As DataTable
        TableCheckLogExists = False

        '2022-04-25 테이블 체크 로그 조사
        sWhere = " SELECT 1 FROM tablechecklog "
        sWhere = sWhere & " WHERE kcl_version = '" & SqlStr(Version, 0) & "' "
        sWhere = sWhere & " AND kcl_etc1 = '1' "
        ds = My_SELECT(myCon, sWhere, WSREC.DBDir)
        If ds.Rows.Count > 0 Then
            TableCheckLogExists = True
        End If
        ds.Dispose()

    End Function

    Private Sub TableCheckLogInsert(ByVal Version As String)
        Dim sSql As String
        ' REPLACE overwrites a row that clashes on a unique key, where the table has one, and
        ' records the computer and user that ran the check.
        sSql = " REPLACE INTO tablechecklog(kcl_version, kcl_computer, kcl_user, kcl_etc1) VALUES ('" & SqlStr(Version, 0) & "', '" & SqlStr(My.Computer.Name, 0) & "', '" & SqlStr(CurrentUserRecord.ID, 0) & "', '1' )"
        My_EXECUTE(myCon, sSql, "")
    End Sub

    Private Sub tmrMenu_Tick(sender As Object, e As EventArgs) Handles tmrMenu.Tick
        If BaseListR.Icon IsNot Nothing Then
            For Each fm In Application.OpenForms
                ' Compares icon hash codes; a form with no icon counts as 0, so it is also given
                ' BaseListR.Icon.
                If If(fm.Icon?.GetHashCode, 0) <> BaseListR.Icon.GetHashCode Then
                    If TypeOf (fm) Is OfficeForm Then
                        Dim fx = DirectCast(fm, OfficeForm)
                        ' Repainting is locked while the icon changes. A maximized OfficeForm is
                        ' set to Normal and back so its caption redraws with the new icon, then
                        ' the lock is lifted.
                        LockWindowUpdate(fx.Handle)
                        fx.SuspendLayout()

                        fx.Icon = BaseListR.Icon
                        If fx.WindowState = FormWindowState.Maximized Then
                            fx.WindowState = FormWindowState.Normal
                            fx.WindowState = FormWindowState.Maximized
                        End If

                        fx.ResumeLayout()
                        LockWindowUpdate(IntPtr.Zero)
                    Else
                        fm.Icon = BaseListR.Icon
                    End If
                End If
            Next
        End If

        ' Any key in KeyEnumArr that GetAsyncKeyState reports as down, or pressed since its last
        ' call, restarts the idle time.
        For Each valueKey In KeyEnumArr
            If GetAsyncKeyState(valueKey) Then
                _elapsedTimer.Restart()
            End If
        Next

        ' A negative AutoLogout_Min turns auto-logout off; AutoLogout_MinSetting maps 0 to 60, so
        ' only negative values get here.
        If AutoLogout_Min < 0 Then
            If _elapsedTimer.IsRunning Then
                _elapsedTimer.Stop()
                _elapsedTimer.Reset()
            End If
            Label1.Text = ""

            Return
        End If
        ' While a logout message is pending, the countdown is reset and the message is shown, with
        ' LogoutTimerMessage ahead of the first list entry.
        If LogoutTimerMessageList.Count > 0 OrElse LogoutTimerMessage <> "" Then
            If _elapsedTimer.IsRunning Then
                _elapsedTimer.Stop()
                _elapsedTimer.Reset()
            End If
            Label1.Text = If(LogoutTimerMessage <> "", LogoutTimerMessage, LogoutTimerMessageList(0))

            Return
        End If

        mousePoint = Cursor.Position
        ' Mouse movement restarts the count, and a still cursor only makes sure it is running.
        If svPoint <> mousePoint Then
            svPoint = mousePoint
            _elapsedTimer.Restart()
        Else
            If Not _elapsedTimer.IsRunning Then
                _elapsedTimer.Start()
            End If
        End If

        If _elapsedTimer.IsRunning Then
            ' With AutoLogout_Min 10 and 125 s elapsed, the remaining 475 s shows as 7 min 55 s.
            Dim elapsedTime As Integer = CInt(_elapsedTimer.ElapsedMilliseconds \ 1000)
            Dim remainingTime As Integer = AutoLogout_Min * 60 - elapsedTime
            Dim remainMin As Integer = CInt(remainingTime \ 60)
            Dim remainSec As Integer = CInt(remainingTime Mod 60)
            Label1.Text = "로그아웃까지 남은 시간: " & remainMin & "분 " & remainSec & "초"

            ' At zero or below the stopwatch is reset before logout, so the next session starts
            ' from 0.
            If remainingTime <= 0 Then
                _elapsedTimer.Reset()
                autoLoginCheck()
            End If
        End If
    End Sub

    Private Sub autoLoginCheck()

        ' The timer is stopped first so no tick runs during login; every form except frmMain is
        ' closed and the gray background marks the locked state.
        tmrMenu.Stop()
        FormsUnload("frmMain")
        Me.Text = "eClick"
        Me.BackColor = Color.DarkGray
        ' A non-zero logAuto writes the logout log for the session that is ending.
        If CurrentUserRecord.logAuto <> 0 Then     'LOGOUT로그 저장(사용자 강제 로그아웃 확인 사용)
            Call LoginLogInsert_Out(CurrentUserRecord.logAuto, CurrentUserRecord, "")
        End If

        ' If login fails, the application exits; otherwise the caption, timer, account controls
        ' and normal color are restored.
        If Not LogIn("메인메뉴", CurrentUserRecord, 0, "", "", False) Then
            Application.Exit()
            Return
        End If

        Call MenuCaption()
        tmrMenu.Start()
        Call VisibleControlsOfAccount()
        Me.BackColor = Color.FromArgb(228, 235, 241)

    End Sub
    ''' <summary>
    ''' True only when 자동로그인 is "1", 체크주기(분) is at least 1, 최종시간 parses as a date, and now is at or
    ''' after 최종시간 plus that many minutes. For example, 10:00:00 plus 30 is due from 10:30:00. Both
    ''' times are compared as yyyy-MM-dd HH:mm:ss strings, which sort in time order.
    ''' </summary>
    Public Function autoLoginCheck_sub(ByVal iniSection As String) As Boolean

        Dim IniFile As String = BasePath & "\SuClient.ini"
        If Trim(IniFile_Read(IniFile, iniSection, "자동로그인")) <> "1" Then
            autoLoginCheck_sub = False
            Exit Function
        End If

        Dim chkMin As Long = Val(IniFile_Read(IniFile, iniSection, "체크주기(분)"))
        If chkMin < 1 Then
            autoLoginCheck_sub = False
            Exit Function
        End If

        Dim chkLastTime = IniFile_Read(IniFile, iniSection, "최종시간")
        If Not IsDate(chkLastTime) Then
            autoLoginCheck_sub = False
            Exit Function
        End If

        Dim chkDate = Format(DateAdd("n", chkMin, chkLastTime), "yyyy-MM-dd HH:mm:ss")

        If Format(Now, "yyyy-MM-dd HH:mm:ss") >= chkDate Then
            autoLoginCheck_sub = True
        Else
            autoLoginCheck_sub = False
        End If

    End Function

    Private Sub FormsUnload(ByVal exceptionForm As String)

        ' Forms are collected first and closed afterwards, because closing one changes OpenForms
        ' while it is being enumerated.
        Dim rForm = Application.OpenForms
        Dim uForm = New List(Of Form)

        For Each Form As Form In rForm
            ' Forms are added only while a frmMain is open, and names are compared without regard
            ' to case.
            If rForm.OfType(Of frmMain).Any AndAlso Form.Name.ToUpper <> exceptionForm.ToUpper Then
                uForm.Add(Form)
            End If
        Next

        If uForm IsNot Nothing AndAlso uForm.Count > 0 Then
            For n As Integer = 0 To uForm.Count - 1
                uForm(n).Close()
            Next
        End If

    End Sub

    Private Sub btnLogOutSet_Click(sender As Object, e As EventArgs) Handles btnLogOutSet.Click
        ' DllReflection returns the class from the DLL, and the call is late-bound; the timeout is
        ' read again after the setup window closes.
        Dim dllCom = DllReflection("pelnodexCommon.dll", "clsCommon")
        dllCom.ProgramSetup("자동로그아웃", BasePath)
        AutoLogout_MinSetting()
    End Sub

    Private Sub btnDataMng_Click(sender As Object, e As EventArgs) Handles btnDataMng.Click
        '2015-07-07
        Dim ExeFile As String
        ExeFile = Application.StartupPath & "\pelnodexDataMng.exe"
        ' The data program is started only if its executable is beside this one.
        If System.IO.File.Exists(ExeFile) Then
            commandExecute(ExeFile, "", True, True)
        End If
    End Sub

    Private Sub btnDataCheck_Click(sender As Object, e As EventArgs) Handles btnDataCheck.Click
        '2015-07-08
        ProcessStart(Application.StartupPath & "\pelnodexBokgu.exe", False)
    End Sub

    Private Sub btnSignPadSetup_Click(sender As Object, e As EventArgs) Handles btnSignPadSetup.Click
        '2023-06-02
        Dim dllEMRAuth = DllReflection("pelnodexEMRAuth.dll", "clsEMRAuth")
        dllEMRAuth.EMRSignPadSetup()
    End Sub

    Private Sub btnKioskSetup_Click(sender As Object, e As EventArgs) Handles btnKioskSetup.Click
        Const dllFileName As String = "pelnodexKiosk.dll"
        Const className As String = "clsKiosk"

        '------------------------------------------------------------------------------
        'Kiosk사용 체크 확인 2023-11-14
        If Not WSREC.Kiosk Then
            ' Kiosk use must be enabled in the server setup before the kiosk setup opens.
            Msg("환경설정(서버셋업)에서 키오스크 사용을 체크해야 됩니다.", MessageBoxButtons.OK, 1, "")
            Return
        End If
        '------------------------------------------------------------------------------

        Dim dllKiosk = DllReflection(dllFileName, className)
        dllKiosk.KioskSetShow(usrR)
    End Sub

    Private Sub btnHiraAgent_Click(sender As Object, e As EventArgs) Handles btnHiraAgent.Click
        '심평원 Agent
        Dim sHira As String = "심평원 Agent를 설치하시겠습니까?"

        ' Answering No leaves the agent uninstalled.
        If MsgBox(sHira, MsgBoxStyle.YesNo, "가나다 시스템 (주)") = MsgBoxResult.No Then Exit Sub

        hiraEFormAgentInstall()

    End Sub

    Private Sub btnMasterSetting_Click(sender As Object, e As EventArgs) Handles btnMasterSetting.Click
        '2023-12-15
        Using frm As New frmMasterSetting
            ' Using disposes the dialog once it closes.
            frm.ShowDialog(Me)
        End Using
        ' frmMasterSetting re-reads the base list when it saves; the caption is refreshed here.
        MenuCaption()
    End Sub

    Private Sub btnDataMove_Click(sender As Object, e As EventArgs) Handles btnDataMove.Click
        '2024-03-04
        Const dllFileName As String = "pelnodexBojo.dll"
        Const className As String = "clsBojo"

        Dim dllBojo = DllReflection(dllFileName, className)
        dllBojo.DataExportLoad(CurrentUserRecord)
    End Sub

    Private Sub AutoLogout_MinSetting()

        ' Val gives 0 for a missing or blank value; 0 or anything above 60 becomes 60, for example
        ' "90" gives 60, while negatives are kept and turn auto-logout off.
        AutoLogout_Min = Val(IniFile_Read(BasePath & "\SuClient.ini", "자동로그아웃기타설정", "체크주기(분)"))
        If AutoLogout_Min > 60 Or AutoLogout_Min = 0 Then AutoLogout_Min = 60


    End Sub

    Private Sub BarClear(Visible As Boolean)
        ' Refresh repaints the bar at once, because this work runs on the UI thread.
        Bar.Visible = Visible
        Bar.Refresh()
    End Sub

    ''' <summary>
    ''' When Setup240 is "Y", each business in GetSaupList is handled in its database under MisDir
    ''' (when kSetup11 is "Y") or JinryoDir. For each month from bYm to eYm, the monthly jr and jy
    ''' tables copy insign into docsign where both are 16 characters, a doctor user is set, it
    ''' matches the user name, and the two signs differ.
    ''' </summary>
    Private Sub jyDocSignConv()
        '2023-11-01
        '예약수정 반영

        If UCase(WSREC.Setup240) = "Y" Then
            Dim saups = GetSaupList()
            If saups.Count <> 0 Then

                BarClear(True)

                Dim setBar = Sub(Value As Integer, addMsg As String)
                                 Bar.Value = Value
                                 Bar.Text = "테이블 확인 중..." & Value & "%" & addMsg
                                 Bar.Refresh()
                             End Sub

                For Each saup In saups

                    Dim DBPath As String = If(WKSREC(Val(saup)).kSetup11 = "Y", WSREC.MisDir, WSREC.JinryoDir) & saup

                    Dim StdDate As Date
                    Dim bYm As Date
                    Dim eYm As Date

                    bYm = "2019-11-01"
                    eYm = "2020-12-31"
                    StdDate = bYm

                    Dim cnt As Integer = 0
                    ' bYm to eYm spans 14 months, matching this divisor: month 7 shows 50% and the
                    ' last month shows 100%.
                    Dim percent As Integer = 14
                    ' An exception skips the rest of that business's months, and the loop goes on
                    ' with the next business.
                    Try
                        Do
                            Dim jrTable As String = "jr" & Format(StdDate, "yyyyMM")
                            Dim jyTable As String = "jy" & Format(StdDate, "yyyyMM")
                            cnt += 1
                            setBar(cnt / percent * 100, jyTable)

                            ' A month whose table does not exist is skipped.
                            If TableExists(DBPath, jrTable) = True Then
                                Dim sSql As String = ""
                                sSql = "UPDATE " & jrTable
                                sSql = sSql & " SET jr_docsign = jr_insign "
                                sSql = sSql & " WHERE LENGTH(jr_insign) = 16 "
                                sSql = sSql & " AND LENGTH(jr_docsign) = 16 "
                                sSql = sSql & " AND jr_docuser <> '' "
                                sSql = sSql & " AND jr_username = jr_docuser "
                                sSql = sSql & " AND jr_insign <> jr_docsign "
                                My_EXECUTE(myCon, sSql, DBPath)
                            End If
                            If TableExists(DBPath, jyTable) = True Then
                                Dim sSql As String = ""
                                sSql = "UPDATE " & jyTable
                                sSql = sSql & " SET jy_docsign = jy_insign "
                                sSql = sSql & " WHERE LENGTH(jy_insign) = 16 "
                                sSql = sSql & " AND LENGTH(jy_docsign) = 16 "
                                sSql = sSql & " AND jy_docuser <> '' "
                                sSql = sSql & " AND jy_username = jy_docuser "
                                sSql = sSql & " AND jy_insign <> jy_docsign "
                                My_EXECUTE(myCon, sSql, DBPath)
                            End If
                            ' Months are compared as yyyyMM strings, so the loop ends after eYm's
                            ' month.
                            StdDate = StdDate.AddMonths(1)
                        Loop While Format(StdDate, "yyyyMM") <= Format(eYm, "yyyyMM")
                    Catch ex As Exception
                    End Try
                Next
            End If
        End If


        ' The log row is written even when Setup240 is not "Y", so the conversion is marked done
        ' either way.
        TableCheckLogInsert("jrdocsignconv")
        BarClear(False)

    End Sub


End Class
