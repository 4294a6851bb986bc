Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Reflection
Imports System.Text
Imports DevComponents.DotNetBar
Imports cspModCommon.modCommon

''' <summary>
''' Login and logout (btnLogout), the maintenance items of frmMain's menus (DataBase 체크, client settings to and from the
''' central server, the NHIS certificate), the message timer and the call-manager link.
''' </summary>
Public Class MaintenanceTests

    ''' <summary>
    ''' One set of flags covers public and non-public, instance and static members, so the same
    ''' value finds Harness._host, frmLogin's private fields and private handlers.
    ''' </summary>
    Private Const Flags As BindingFlags = BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance Or BindingFlags.Static

    ''' <summary>frmMain's FormClosed ends the application: close what it opened and dispose of it without closing it.</summary>
    Private Shared Sub CloseMain(f As telteDex.frmMain)
        Ui(Sub()
               ' ToList takes a snapshot first, because closing a form removes it from
               ' Application.OpenForms during the loop. Hidden forms and forms with an empty
               ' caption are left alone.
               For Each o In Application.OpenForms.Cast(Of Form).Where(Function(x) x IsNot f AndAlso x.Visible AndAlso x.Text <> "").ToList()
                   o.Close()
               Next
               ' Dispose without Close, so FormClosed does not end the application.
               f.Dispose()
           End Sub)
    End Sub

    ''' <summary>
    ''' Clicks a menu item (DotNetBar item) or a button of frmMain on the UI thread; with waitFor, goes on running the UI thread
    ''' (dialogs still answered) until a dialog with that text has been seen, for the work that goes on after an Await.
    ''' </summary>
    Private Shared Sub Click(item As Object, Optional answer As Func(Of Form, Boolean) = Nothing, Optional waitFor As String = Nothing)
        ' The deadline is set before the click, so the 60 seconds include the click itself.
        Dim until = Date.Now.AddSeconds(60)
        Ui(Sub()
               If TypeOf item Is BaseItem Then
                   GetType(BaseItem).GetMethod("DoClick", Flags).Invoke(item, Nothing)
               Else
                   ' Anything that is not a BaseItem must be a Button; otherwise CType throws.
                   CType(item, Button).PerformClick()
               End If
               ' DoEvents lets work that goes on after an Await run on this thread. The loop ends
               ' when a dialog containing waitFor has been seen or after 60 seconds, and at once
               ' when waitFor is Nothing. A timeout does not fail here; the caller's asserts do.
               While waitFor IsNot Nothing AndAlso Date.Now < until AndAlso Not Seen.Any(Function(s) s.Contains(waitFor))
                   Application.DoEvents()
                   Threading.Thread.Sleep(20)
               End While
           End Sub, answer)
    End Sub

    ''' <summary>An answer that presses the first button of a dialog whose text is one of texts (after typing input into its text box).</summary>
    Private Shared Function Reply(Optional input As String = Nothing) As Func(Of Form, Boolean)
        ' Captions are compared after "&" is removed, so a mnemonic caption such as "&Yes" matches
        ' "Yes".
        Dim texts = {"Yes", "예", "OK", "확인"}
        Return Function(f As Form) As Boolean
                   ' The first matching button in depth-first control order is chosen.
                   Dim b = AllControls(f).OfType(Of Button).FirstOrDefault(Function(x) texts.Contains(x.Text.Replace("&", "")))
                   ' A dialog with none of these buttons gets False and is left untouched.
                   If b Is Nothing Then Return False
                   Dim box = AllControls(f).OfType(Of TextBox).FirstOrDefault()
                   ' The input goes into the first text box only. For example, Reply("1") picks
                   ' choice 1 in the download dialog at 500.
                   If input IsNot Nothing AndAlso box IsNot Nothing Then box.Text = input
                   ' BeginInvoke defers the click until the dialog's message loop runs, so this
                   ' function returns before the dialog closes.
                   f.BeginInvoke(Sub() b.PerformClick())
                   Return True
               End Function
    End Function

    Private Shared Function AllControls(c As Control) As IEnumerable(Of Control)
        ' Lists each control followed by all of its descendants, depth first, at any depth.
        Return c.Controls.Cast(Of Control).SelectMany(Function(x) {x}.Concat(AllControls(x)))
    End Function

    <Fact>
    Public Sub Logout_ShowsTheLoginAgain_RefusesAWrongPasswordAndLogsInAndOut()
        Dim f = OpenMain()
        ' autoLoginCheck closes every window but frmMain (FormsUnload): keep the tests' host window.
        Dim host = CType(GetType(Harness).GetField("_host", Flags).GetValue(Nothing), Form)
        Ui(Sub() host.Name = "frmMain")
        Dim before = telteDex.ModVariables.CurrentUserRecord
        Dim mine As New List(Of Long)
        Dim stayed As Boolean = False
        ' The answer acts only on frmLogin; any other dialog gets False. With wrongFirst it first
        ' submits a wrong password, then the correct one.
        Dim login = Function(wrongFirst As Boolean) As Func(Of Form, Boolean)
                        Return Function(d As Form) As Boolean
                                   If d.GetType().Name <> "frmLogin" Then Return False
                                   ' Reads a private field of frmLogin by name as a Control.
                                   Dim field = Function(n As String) CType(d.GetType().GetField(n, Flags).GetValue(d), Control)
                                   d.BeginInvoke(Sub()
                                                     field("txtID").Text = AdminId
                                                     If wrongFirst Then
                                                         field("txtPW").Text = "wrong"
                                                         CType(field("btnOK"), Button).PerformClick()
                                                         ' stayed records whether the login dialog is still
                                                         ' open after the wrong password.
                                                         stayed = d.Visible AndAlso Not d.IsDisposed
                                                     End If
                                                     field("txtPW").Text = AdminPw
                                                     CType(field("btnOK"), Button).PerformClick()
                                                 End Sub)
                                   Return True
                               End Function
                    End Function
        Try
            Click(f.btnLogout, login(True))
            Assert.Contains(Seen, Function(s) s.Contains("로그인"))
            Assert.Contains(Seen, Function(s) s.Contains("비밀번호가 일치하지 않습니다."))
            Assert.True(stayed, "the login dialog closed on a wrong password")
            ' The new session's login row must exist, belong to the administrator and still be
            ' open (lal_outdate NULL).
            Dim logAuto = telteDex.ModVariables.CurrentUserRecord.logAuto
            mine.Add(logAuto)
            Assert.True(logAuto > 0, "no login row")
            Assert.Equal(AdminId, CStr(Scalar($"SELECT lal_user FROM loginacclog WHERE lal_auto = {logAuto} AND lal_outdate IS NULL")))
            Assert.Contains(AdminId, f.Text)

            Click(f.btnLogout, login(False))
            ' The second logout must close the first session's row and open a newer one, so its id
            ' is larger (444).
            Assert.Equal(1L, CLng(Scalar($"SELECT COUNT(*) FROM loginacclog WHERE lal_auto = {logAuto} AND lal_outdate IS NOT NULL")))
            mine.Add(telteDex.ModVariables.CurrentUserRecord.logAuto)
            Assert.True(mine(1) > logAuto)
        Finally
            Ui(Sub() host.Name = "")
            CloseMain(f)
            telteDex.ModVariables.CurrentUserRecord = before
            ' Both session rows are deleted, and only when at least one was recorded.
            If mine.Count > 0 Then Scalar($"DELETE FROM loginacclog WHERE lal_auto IN ({String.Join(",", mine)})")
        End Try
    End Sub

    <Fact>
    Public Sub DataBaseCheck_RunsToItsEndWithTheBar_OneTimeStepsOnce_AsReminderRefused()
        Dim f = OpenMain()
        Dim values As New List(Of Integer)
        ' Each repaint of the bar while it is visible records its value, so values traces the
        ' progress the check shows.
        Ui(Sub() AddHandler f.Bar.Invalidated, Sub() If f.Bar.Visible Then values.Add(f.Bar.Value))
        ' Deleting this log row makes the one-time step run again on the first check.
        Scalar("DELETE FROM tablechecklog WHERE kcl_version = 'hmchange_20220303'")
        ' An A/S date of today makes the check raise the expiry reminder asserted at 462.
        Scalar($"REPLACE INTO setup (su_kwamok, su_no, su_myung, su_value) VALUES ('00', '100', 'A/S', '{Date.Today:yyyyMMdd}')")
        Try
            ' Reply answers every dialog with its yes or OK button. The click returns once the
            ' completion message has been seen.
            Click(f.btnDataBase, Reply(), "데이터베이스 체크가 완료되었습니다.")
            Assert.Contains(Seen, Function(s) s.Contains("A/S계약만료일 입니다."))
            Assert.Contains(Seen, Function(s) s.Contains("A/S계약을 진행할 수 없습니다."))
            Assert.DoesNotContain(Seen, Function(s) s.Contains("확인하지 못한 항목"))
            ' More than five distinct values, reaching 100, show the bar moved step by step to its
            ' end.
            Assert.True(values.Distinct().Count() > 5, "the bar did not move: " & String.Join(",", values))
            Assert.Equal(100, values.Max())
            Assert.False(f.Bar.Visible)
            Assert.Equal(1L, CLng(Scalar("SELECT COUNT(*) FROM tablechecklog WHERE kcl_version = 'hmchange_20220303' AND kcl_etc1 = '1'")))

            ' The second run leaves the one-time steps alone.
            Scalar("DELETE FROM setup WHERE su_kwamok = '00' AND su_no = '100'")
            ' The log row's user is marked T4, so 475 can tell whether the second run wrote the
            ' row again.
            Scalar("UPDATE tablechecklog SET kcl_user = 'T4' WHERE kcl_version = 'hmchange_20220303'")
            Click(f.btnDataBase, Reply(), "데이터베이스 체크가 완료되었습니다.")
            Assert.Contains(Seen, Function(s) s.Contains("데이터베이스 체크가 완료되었습니다."))
            Assert.Equal("T4", CStr(Scalar("SELECT kcl_user FROM tablechecklog WHERE kcl_version = 'hmchange_20220303'")))
        Finally
            Scalar("DELETE FROM setup WHERE su_kwamok = '00' AND su_no = '100'")
            ' The log row's user is set back to the administrator.
            Scalar($"UPDATE tablechecklog SET kcl_user = '{AdminId}' WHERE kcl_version = 'hmchange_20220303'")
            CloseMain(f)
        End Try
    End Sub

    <Fact>
    Public Sub SuClientSettings_GoToTheCentralServerAndComeBackInEachMode()
        Dim f = OpenMain()
        Dim ini = Path.Combine(BasePath, "SuClient.ini")
        Dim original = File.ReadAllBytes(ini)
        Dim ykiho = WKSREC(1).Yoyangno
        Dim downDir = Path.Combine(BasePath, "SuClientDown")
        ' The cleanup key covers rows under both this computer's name and the name used at 505.
        Dim key = $"su_yoyangkiho = '{ykiho}' AND su_computer IN ('{My.Computer.Name}', 'T4-OTHER')"
        Try
            ' A marker key is added before upload, so the downloaded file can be told apart from
            ' the original.
            IniFile_Write(ini, "T4", "값", "올림")
            Dim uploaded = File.ReadAllBytes(ini)
            Click(f.btnSuClientSave, Reply())
            Assert.Contains(Seen, Function(s) s.Contains("서버에 업로드 되었습니다."))
            Assert.Equal(1L, CLng(Scalar($"SELECT COUNT(*) FROM cpm.suclient WHERE su_yoyangkiho = '{ykiho}' AND su_computer = '{My.Computer.Name}'")))

            ' Default: this computer's own settings come back.
            File.WriteAllBytes(ini, original)
            Click(f.btnSuClientDownload, Reply("1"))
            Assert.Contains(Seen, Function(s) s.Contains("1. 이 컴퓨터 (" & My.Computer.Name & ")"))
            Assert.Equal(uploaded, File.ReadAllBytes(ini))

            ' Computer: another computer's settings written on this one; All: every computer's into SuClientDown.
            Scalar($"UPDATE cpm.suclient SET su_computer = 'T4-OTHER' WHERE su_yoyangkiho = '{ykiho}' AND su_computer = '{My.Computer.Name}'")
            File.WriteAllBytes(ini, original)
            Click(f.btnSuClientDownload, Reply("2"))
            Assert.Contains(Seen, Function(s) s.Contains("2. T4-OTHER 의 설정을 이 컴퓨터에"))
            Assert.Equal("올림", IniFile_Read(ini, "T4", "값"))
            ' The same answer "1" now yields the SuClientDown copy instead of this computer's own
            ' settings, so the numbering of the choices depends on which rows exist.
            Click(f.btnSuClientDownload, Reply("1"))
            Assert.Equal(uploaded, File.ReadAllBytes(Path.Combine(downDir, "T4-OTHER.ini")))
        Finally
            File.WriteAllBytes(ini, original)
            Scalar($"DELETE FROM cpm.suclient WHERE {key}")
            If Directory.Exists(downDir) Then Directory.Delete(downDir, True)
            ' Downloads leave SuClient_*.ini backups in the temp folder; they are removed here.
            For Each backup In Directory.GetFiles(Path.Combine(BasePath, "temp"), "SuClient_*.ini")
                File.Delete(backup)
            Next
            CloseMain(f)
        End Try
    End Sub

    <Fact>
    Public Sub KicaCertificate_IsZippedToTheServerAndRestoredOnThisPc()
        Dim f = OpenMain()
        Dim root = Path.Combine(Path.GetTempPath(), "MaintenanceTests.kica")
        ' Both variables point into a temp folder, so certDirSeek resolves under it. They are
        ' restored in Finally.
        Dim saved = {Environment.GetEnvironmentVariable("UserProfile"), Environment.GetEnvironmentVariable("ProgramFiles")}
        Environment.SetEnvironmentVariable("UserProfile", root & "/user")
        Environment.SetEnvironmentVariable("ProgramFiles", root & "/prog")
        Dim certDir = Path.Combine(telteDex.modMain.certDirSeek(), "NPKI", "KICA")
        Dim cert = Path.Combine(certDir, "USER", "cn=t4,ou=MOHW", "kmCert.der")
        ' With no stored certificate, restoring first must refuse with the save-first message
        ' (535).
        Scalar("DELETE FROM setup WHERE su_kwamok = '00' AND su_no = '999'")
        Try
            Click(f.btn공단공인인증서클라이언트로저장)
            Assert.Contains(Seen, Function(s) s.Contains("먼저 공인인증서 저장을 해주세요."))

            Directory.CreateDirectory(Path.GetDirectoryName(cert))
            File.WriteAllText(cert, "t4 certificate")
            Click(f.btn공단공인인증서서버로저장, Reply())
            Assert.Contains(Seen, Function(s) s.Contains("공단 공인인증서가 서버에 저장되었습니다."))

            ' The local copy is deleted before restoring, so the file found at 545 can only come
            ' from the server.
            Directory.Delete(certDir, True)
            Click(f.btn공단공인인증서클라이언트로저장)
            Assert.Contains(Seen, Function(s) s.Contains("공단 공인인증서가 이 컴퓨터에 저장되었습니다."))
            Assert.Equal("t4 certificate", File.ReadAllText(cert))
            ' The restore writes the certificate under the ProgramFiles folder as well as under
            ' certDir.
            Assert.Equal("t4 certificate", File.ReadAllText(Path.Combine(root, "prog", "NPKI", "KICA", "USER", "cn=t4,ou=MOHW", "kmCert.der")))
        Finally
            Environment.SetEnvironmentVariable("UserProfile", saved(0))
            Environment.SetEnvironmentVariable("ProgramFiles", saved(1))
            Scalar("DELETE FROM setup WHERE su_kwamok = '00' AND su_no = '999'")
            If Directory.Exists(root) Then Directory.Delete(root, True)
            CloseMain(f)
        End Try
    End Sub

    <Fact>
    Public Sub MessageTimer_AlertsUnreadMessagesAndReadingRequestsWhileTheyWait_TheMessageButtonAlsoReadOnes()
        Dim f = OpenMain()
        ' The timer handler is invoked directly, so the test does not wait for the timer's
        ' interval.
        Dim tick = Sub() Ui(Sub() GetType(telteDex.frmMain).GetMethod("tmrMsg_Tick", Flags).Invoke(f, {f.tmrMsg, EventArgs.Empty}))
        Dim savedUse = WSREC.UseReading, savedAuth = telteDex.ModVariables.CurrentUserRecord.ReadingAuth, reading = 0L
        ' The message is already read (me_chk '1').
        Scalar($"INSERT INTO me (me_ymd, me_time, me_balsin, me_susin, me_gubun, me_neyong, me_chk) VALUES ('{Date.Today:yyyyMMdd}', '090000', 'T4', '{AdminId}', '1', 't4', '1')")
        Try
            ' A read message raises no alert from the timer; the button shows it (566), and the
            ' next tick takes that window away again.
            tick()
            Assert.Empty(OpenWindows("쪽지 알림"))
            Click(f.btnMessage)
            Assert.NotEmpty(OpenWindows("쪽지 알림"))
            tick()
            Assert.Empty(OpenWindows("쪽지 알림"))

            ' Once the message is unread the timer alerts.
            Scalar("UPDATE me SET me_chk = '0' WHERE me_balsin = 'T4'")
            tick()
            Assert.NotEmpty(OpenWindows("쪽지 알림"))

            ' A reading request of today alerts a reader (ReadingAuth 9) while it waits, and the alert goes when it is permitted.
            WSREC.UseReading = True
            telteDex.ModVariables.CurrentUserRecord.ReadingAuth = "9"
            ' Inserts a request dated today that is not yet permitted and keeps its id for the
            ' update and the cleanup.
            reading = CLng(Scalar($"INSERT INTO reading (re_request_inymd, re_permit, re_dc) VALUES ('{Date.Today:yyyyMMdd}', '0', '0'); SELECT LAST_INSERT_ID()"))
            tick()
            Assert.NotEmpty(OpenWindows("판독요청 알림"))
            ' Permitting the request makes the next tick remove the alert.
            Scalar($"UPDATE reading SET re_permit = '1' WHERE re_auto = {reading}")
            tick()
            Assert.Empty(OpenWindows("판독요청 알림"))
        Finally
            WSREC.UseReading = savedUse
            telteDex.ModVariables.CurrentUserRecord.ReadingAuth = savedAuth
            Scalar($"DELETE FROM reading WHERE re_auto = {reading}")
            Scalar("DELETE FROM me WHERE me_balsin = 'T4'")
            CloseMain(f)
        End Try
    End Sub

    <Fact>
    Public Sub CallManager_FrmMainConnectsWhenItStarts_ALineShowsOnScreen()
        Harness.Start()
        ' The call manager starts after frmMain: frmMain keeps trying until it is there.
        Dim listener As New TcpListener(IPAddress.Loopback, 0)
        listener.Start()
        Dim port = CType(listener.LocalEndpoint, IPEndPoint).Port
        listener.Stop()
        listener = New TcpListener(IPAddress.Loopback, port)
        Dim clients As New List(Of TcpClient)
        Dim f As telteDex.frmMain = Nothing
        Scalar("REPLACE INTO baselist (bl_gubun, bl_code, bl_myung) VALUES ('통화매니저통신사', 'KT', 'KT')")
        ' The row maps this computer's name to the port frmMain will connect to.
        Scalar($"REPLACE INTO baselist (bl_gubun, bl_code, bl_myung) VALUES ('통화매니저', '{My.Computer.Name}', '{port}')")
        Try
            f = OpenMain()
            ' frmMain reads the port when it opens; other programs on this computer that open meanwhile may connect too.
            Scalar("DELETE FROM baselist WHERE bl_gubun IN ('통화매니저통신사', '통화매니저')")
            Pump(1000)
            listener.Start()
            Dim until = Date.Now.AddSeconds(20)
            ' Every connection accepted is sent the number. The loop goes on while the
            ' incoming-call window has not appeared, since another program may have taken the
            ' line; it stops after 20 seconds.
            While Date.Now < until AndAlso Not OpenWindows("010-1234-5678").Any(Function(x) x.Text = "통화매니저 - 수신전화")
                Dim accept = listener.AcceptTcpClientAsync()
                ' Each wait for a connection lasts at most ten seconds before the test fails.
                Assert.True(accept.Wait(10000), "frmMain did not connect to the call manager")
                clients.Add(accept.Result)
                ' The number is sent as one UTF-8 line ending in a line feed.
                Dim line = Encoding.UTF8.GetBytes("010-1234-5678" & vbLf)
                accept.Result.GetStream().Write(line, 0, line.Length)
                Pump(500)
            End While
            Assert.NotEmpty(OpenWindows("010-1234-5678").Where(Function(x) x.Text = "통화매니저 - 수신전화"))
        Finally
            ' Every accepted connection is closed, then the listener is stopped.
            clients.ForEach(Sub(c) c.Close())
            listener.Stop()
            Scalar("DELETE FROM baselist WHERE bl_gubun IN ('통화매니저통신사', '통화매니저')")
            If f IsNot Nothing Then CloseMain(f)
        End Try
    End Sub
End Class
