' frmMain의 나머지 부분: 연동(굿닥/똑닥/메디홈/통화매니저) 초기화, 데이터베이스 체크, 하위메뉴 타일, 메뉴 버튼 이벤트.
Imports System.IO
Imports System.IO.Compression
Imports System.Text
Imports MySql.Data.MySqlClient
Imports cspModCommon
Imports cspModCommon.modCommon
Imports ConvenientLib.Common.Utils

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region "변수선언"
    ''' <summary>
    ''' 통화매니저(CTI) 프로그램과의 연결. 포트는 이 컴퓨터의 baselist 통화매니저 행(bl_myung)에서 읽는다.
    ''' </summary>
    Private ReadOnly CallManagerSocketClient As New ConvenientLib.MessageSocket.SocketClient("127.0.0.1", CallManagerPort())

    ''' <summary>
    ''' 메디홈 프로그램과의 연결. 메디홈(실손보험청구)을 쓸 때만 GoodocInitialize에서 만든다.
    ''' </summary>
    Private MediHomeSocketClient As ConvenientLib.MessageSocket.SocketClient

    ''' <summary>
    ''' 데이터베이스 체크가 도는 동안 다시 시작되지 않게 한다.
    ''' </summary>
    Private _tableChecking As Boolean

    ''' <summary>
    ''' 마지막으로 본 창 위치(보통 상태일 때만). Me.Move에서 딸린 창을 같이 옮기는 데 쓴다.
    ''' </summary>
    Private _lastLocation As Point?

    ''' <summary>
    ''' LockWindowUpdate로 잠근 창.
    ''' </summary>
    Private _lockedWindow As Control

    ''' <summary>
    ''' 서버의 suclient 테이블에 SuClient.ini를 넣고 꺼낼 때 쓰는 키 (SettingCheck와 같은 키).
    ''' </summary>
    Private Const SuClientAesKey As String = "<AES_KEY>"

    ''' <summary>
    ''' Base addresses for the sign-up and login pages opened by the 설정관리 buttons; each button
    ''' appends a path and the escaped 요양기관번호.
    ''' </summary>
    Private Const MediHomeSite As String = "https://medihome.example"
    Private Const GoodocSite As String = "https://goodoc.example"
    Private Const DdocdocSite As String = "https://ddocdoc.example"
    Private Const NaverCafeSite As String = "https://cafe.naver.com"
#End Region

#Region "초기화 (Load에서 호출)"

    '2018-03-20 굿닥, 똑닥, 메디홈 연동 개체
    Private Sub GoodocInitialize()
        ' All three are reset first, so a repeated call keeps only the objects the current
        ' settings pick. Each stays Nothing when its interlock is off or its DLL cannot be loaded.
        clsGoodoc = Nothing
        clsDdocdoc = Nothing
        Medihome = Nothing

        '자동접수 연동 : 1 굿닥, 2 똑닥
        If WSREC.AutoRegist Then
            ' "1" loads 굿닥 (gdbridge.dll) and "2" loads 똑닥 (ddocdoc.dll); any other value, blank
            ' included, loads neither.
            Select Case Trim(WSREC.ARinterlockP)
                Case "1"
                    clsGoodoc = InterlockDllLoad("gdbridge.dll", "clsGoodoc")
                Case "2"
                    clsDdocdoc = InterlockDllLoad("ddocdoc.dll", "clsDdocdoc")
            End Select
        End If

        '메디홈(실손보험청구) : 메디홈 프로그램과 소켓으로 주고받는다.
        If WSREC.MedihomeUsePC = "Y" AndAlso BaseListR.실손보험청구.CIcorpName <> "" Then
            ' Val reads the leading number, so "9100" gives 9100, while a blank or non-numeric
            ' port gives 0 and no client is made.
            Dim nPort As Integer = CInt(Val(BaseListR.실손보험청구.CIport))
            If nPort > 0 Then
                Dim client As New ConvenientLib.MessageSocket.SocketClient("127.0.0.1", nPort) With {.ReceiveMessage = AddressOf MediHomeReceiveMain}
                MediHomeSocketClient = client
                ' The same client object is held both as MediHomeSocketClient and as Medihome.
                Medihome = client
                ' The loop runs on a thread-pool thread so Load is not held up. It checks every 3
                ' seconds until the form is disposed, which also reconnects after a drop. An
                ' exception is logged and ends the loop for good.
                Task.Run(Sub()
                             Try
                                 ' 메디홈 프로그램이 늦게 뜰 수 있으므로 연결될 때까지 3초마다 다시 시도한다.
                                 While Not Me.IsDisposed
                                     If Not client.IsConnected Then
                                         client.CreateSocket()
                                         client.Start()
                                     End If
                                     Threading.Thread.Sleep(3000)
                                 End While
                             Catch ex As Exception
                                 LogUtils.Save(ex.ToString)
                             End Try
                         End Sub)
            End If
        End If
    End Sub

    ''' <summary>
    ''' 연동 DLL이 프로그램 폴더에 없거나 읽히지 않으면 Nothing을 돌려준다. 시작은 멈추지 않는다.
    ''' </summary>
    Private Function InterlockDllLoad(dllFileName As String, className As String) As Object
        ' The file test comes first, so an absent DLL gives Nothing without a log entry. A DLL
        ' that is present but fails to load is logged and also gives Nothing.
        If Not File.Exists(Path.Combine(Application.StartupPath, dllFileName)) Then Return Nothing
        Try
            Return DllReflection(dllFileName, className)
        Catch ex As Exception
            LogUtils.Save(dllFileName & " " & className & vbCrLf & ex.ToString)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' 서버 컴퓨터에서 다른 컴퓨터가 접속하는 포트(SuClient [0002] 106)가 방화벽에 열려 있는지 확인한다.
    ''' </summary>
    Private Sub SettingOfZalriLixNetWork()
        Try
            ' Only the computer whose UserDir equals its own name, ignoring case and outer spaces,
            ' checks the firewall; every other computer returns at once.
            If Not String.Equals(Trim(WSREC.UserDir), Trim(COMNAME), StringComparison.OrdinalIgnoreCase) Then Exit Sub

            ' Val turns a blank or non-numeric setting into 0, which skips the check.
            Dim nPort As Integer = CInt(Val(clientSetupRead("0002", "106")))
            If nPort <= 0 Then Exit Sub

            ' 방화벽 관리자가 없는 컴퓨터에서는 확인할 수 없으므로 넘어간다.
            If GetFirewallManager() Is Nothing Then Exit Sub

            ' Only a False result shows the warning; any exception is logged instead, so startup
            ' goes on.
            If Not OpenFirewallPort(nPort) Then
                Msg("방화벽에서 포트(" & nPort & ")가 열려 있지 않습니다." & vbCrLf &
                    "다른 컴퓨터에서 서버에 접속하지 못할 수 있으니 방화벽 설정을 확인하세요.", MessageBoxButtons.OK, 1, "")
            End If
        Catch ex As Exception
            LogUtils.Save(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' 이 컴퓨터의 접속 시각과 버전을 proupdateclient에 남긴다 (컴퓨터별 버전 확인에 보인다).
    ''' </summary>
    Private Sub custTimeSave()
        Try
            Dim sVersion As String = clientSetupRead("0002", "150")
            ' A blank setting is recorded as V00010001 so the row still carries a version.
            If sVersion = "" Then sVersion = "V00010001"

            ' REPLACE INTO overwrites a row with the same unique key instead of failing, so
            ' repeated starts update the row; the time is 14 digits in yyyyMMddHHmmss form.
            Dim sql As String = " REPLACE INTO proupdateclient (puc_computername, puc_version, puc_date) VALUES (@Computer, @Version, @AccessTime) "
            DpExecute(myCon, sql, New With {.Computer = My.Computer.Name, .Version = sVersion, .AccessTime = Format(Now, "yyyyMMddHHmmss")}, WSREC.DBDir)
        Catch ex As Exception
            LogUtils.Save(ex.ToString)
        End Try
    End Sub

#End Region

#Region "통화매니저"

    ''' <summary>
    ''' This runs from the initializer of CallManagerSocketClient, that is, while frmMain is being
    ''' constructed; any error is logged and gives port 0.
    ''' </summary>
    Private Function CallManagerPort() As Integer
        Try
            Dim strMachine As String = ""
            ' KT is tested before LG, so when both rows exist the 통화매니저 row wins; with neither row
            ' the port is 0.
            If cspModCommon.ClsBaseList.Exists("통화매니저통신사", "KT") Then
                strMachine = "통화매니저"
            ElseIf cspModCommon.ClsBaseList.Exists("통화매니저통신사", "LG") Then
                strMachine = "통화매니저_LG"
            End If
            If strMachine = "" Then Return 0

            Dim sql As String = " SELECT bl_myung FROM baselist WHERE bl_gubun = @Gubun AND bl_code = @Code "
            ' The port row is keyed by this computer's name, so each computer can have its own
            ' port; a missing row or a blank bl_myung gives 0 through If and Val.
            Dim sPort As String = DpQueryFirst(Of String)(myCon, sql, New With {.Gubun = strMachine, .Code = My.Computer.Name}, WSREC.DBDir)
            Return CInt(Val(If(sPort, "")))
        Catch ex As Exception
            LogUtils.Save(ex.ToString)
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' 소켓 스레드에서 불린다. 화면 작업은 생성자에서 잡아 둔 UI 컨텍스트로 넘긴다.
    ''' </summary>
    Private Sub ReceiveMessage(ByVal message As String)
        ' Messages that arrive before _syncContext is set are dropped. Post queues the work on the
        ' UI thread without waiting, so the socket thread is not held.
        If _syncContext Is Nothing Then Exit Sub
        _syncContext.Post(Sub()
                              Me.CallManagerReceive(message)
                          End Sub, Nothing)
    End Sub

    ''' <summary>
    ''' 연결이 끊기면 CallManagerSocketLoad의 반복이 3초 뒤 다시 연결한다.
    ''' </summary>
    Private Sub OnSocketClosed()
        LogUtils.Save("통화매니저 연결이 끊어졌습니다.")
    End Sub

    ''' <summary>
    ''' 수신전화 알림: 화면 오른쪽 아래에 10초 동안 보이고, 누르면 닫힌다.
    ''' </summary>
    Private Sub CallManagerReceive(ByVal message As String)
        ' A message of only spaces shows nothing; the IsDisposed test covers posts that run after
        ' the main form has closed.
        If Me.IsDisposed OrElse Trim(message) = "" Then Exit Sub

        Dim frm As New Form With {
            .Text = "통화매니저 - 수신전화",
            .FormBorderStyle = FormBorderStyle.FixedToolWindow,
            .ShowInTaskbar = False,
            .TopMost = True,
            .StartPosition = FormStartPosition.Manual,
            .Size = New Size(320, 130)
        }
        Dim lbl As New Label With {
            .Dock = DockStyle.Fill,
            .Text = message,
            .TextAlign = ContentAlignment.MiddleCenter,
            .Font = New Font("돋움", 11.25!, FontStyle.Bold)
        }
        frm.Controls.Add(lbl)

        ' The notice sits 10 pixels in from the bottom-right of the working area of the screen
        ' that shows the main form: a right edge of 1920 and a bottom of 1040 give (1590, 900).
        Dim area As Rectangle = Screen.FromControl(Me).WorkingArea
        frm.Location = New Point(area.Right - frm.Width - 10, area.Bottom - frm.Height - 10)

        ' A Windows Forms timer ticks on the UI thread, so calling frm.Close from Tick needs no
        ' marshalling.
        Dim closeTimer As New System.Windows.Forms.Timer With {.Interval = 10000}
        AddHandler closeTimer.Tick, Sub() frm.Close()
        AddHandler lbl.Click, Sub() frm.Close()
        ' The form closes on the 10-second tick or on a click on the label, which fills the whole
        ' window; either way FormClosed disposes the timer, so it cannot tick again.
        AddHandler frm.FormClosed, Sub() closeTimer.Dispose()

        ' With Me as owner the notice is one of OwnedForms, so frmMain_Move carries it along with
        ' the main window.
        frm.Show(Me)
        closeTimer.Start()
    End Sub

#End Region

#Region "데이터베이스 체크"

    ''' <summary>
    ''' 한 단계: LogVersion이 있으면 tablechecklog로 한 번만 돈다. AtStart면 창이 뜰 때(Shown)도 돈다.
    ''' </summary>
    Private Class TableCheckStep
        Public Name As String
        ''' <summary>
        ''' A non-empty value is the step's key in tablechecklog, and the step runs only until that
        ''' key is logged; an empty value makes the step run every time.
        ''' </summary>
        Public LogVersion As String
        ''' <summary>
        ''' True also puts the step in the list run by frmMain_Shown.
        ''' </summary>
        Public AtStart As Boolean
        Public Work As Action
        Public Sub New(name As String, logVersion As String, atStart As Boolean, work As Action)
            Me.Name = name
            Me.LogVersion = logVersion
            Me.AtStart = atStart
            Me.Work = work
        End Sub
    End Class

    ''' <summary>
    ''' The list order is the run order and also sets the progress percentages. A step added here
    ''' runs in DataBase 체크, and also at every Shown if AtStart is True.
    ''' </summary>
    Private Function TableCheckSteps() As List(Of TableCheckStep)
        Return New List(Of TableCheckStep) From {
            New TableCheckStep("기본 테이블", "", False, AddressOf kichoTableCheck),
            New TableCheckStep("뷰", "", False, AddressOf Create_Views),
            New TableCheckStep("공지사항 테이블", "", False, Sub()
                                                          If Not TableExists(WSREC.DBDir, "nt") Then ntCreate()
                                                      End Sub),
            New TableCheckStep("바이탈 시각", "", False, AddressOf VitalConv),
            New TableCheckStep("요양병원 ADL", "", False, AddressOf LtcDrgList_ADL_Setting),
            New TableCheckStep("진료 서명", "jrdocsignconv", True, AddressOf jyDocSignConv),
            New TableCheckStep("클라이언트 설정", "", True, AddressOf SettingCheck),
            New TableCheckStep("약품 코드 2021-07-08", "hmchange_20210708", True, Sub() Call New HmChange().Insert(HmChange.InDate.d_20210708)),
            New TableCheckStep("약품 코드 2022-03-03", "hmchange_20220303", True, Sub() Call New HmChange().Insert(HmChange.InDate.d_20220303)),
            New TableCheckStep("한방 진료 테이블", "", False, Sub() Call New HanbangJyTableSchemaErrCheck().DropTables()),
            New TableCheckStep("예방접종 2015-06-01", "irchuga_20150601", True, AddressOf IRChuga_20150601),
            New TableCheckStep("예방접종 2017-09-26", "irchuga_20170926", True, AddressOf IRChuga_20170926),
            New TableCheckStep("A/S 계약", "", False, AddressOf AsCheck)
        }
    End Function

    ''' <summary>
    ''' 데이터베이스 체크 (설정관리 > DataBase 체크).
    ''' </summary>
    Private Async Function TableCheck() As Task
        ' The same flag is set by frmMain_Shown, so a check already running from either place is
        ' not started twice.
        If _tableChecking Then
            Msg("데이터베이스 체크가 진행 중입니다.", MessageBoxButtons.OK, 1, "")
            Return
        End If

        _tableChecking = True
        Dim failed As List(Of String)
        Try
            failed = Await RunTableCheckSteps(TableCheckSteps(), "데이터베이스 체크 중...")
        Finally
            _tableChecking = False
        End Try

        ' failed holds the names of the steps that threw; if only 뷰 failed, the message lists just
        ' 뷰.
        If failed.Count = 0 Then
            Msg("데이터베이스 체크가 완료되었습니다.", MessageBoxButtons.OK, 1, "")
        Else
            Msg("데이터베이스 체크가 완료되었습니다." & vbCrLf & "확인하지 못한 항목 : " & String.Join(", ", failed), MessageBoxButtons.OK, 1, "")
        End If
    End Function

    ''' <summary>
    ''' 단계마다 Bar를 움직이고, 화면이 다시 그려지도록 UI 스레드에 한 번 양보한다. 실패한 단계 이름을 돌려준다.
    ''' </summary>
    Private Async Function RunTableCheckSteps(steps As List(Of TableCheckStep), barTitle As String) As Task(Of List(Of String))
        Dim failed As New List(Of String)

        For i As Integer = 0 To steps.Count - 1
            Dim s As TableCheckStep = steps(i)
            ' The percentage is integer division after each step, so the 13 steps show 7, 15, 23 …
            ' 100, and the 6 start steps show 16, 33, 50, 66, 83, 100.
            Dim percent As Integer = CInt((i + 1) * 100 \ steps.Count)

            Bar.Visible = True
            Bar.Value = percent
            Bar.Text = barTitle & percent & "% " & s.Name
            Bar.Refresh()
            ' Work runs on the UI thread; yielding once lets the queued paint run, so the bar text
            ' is seen before a long step blocks the thread.
            Await Task.Yield()

            Try
                ' A step without LogVersion always runs; a step with one runs only while its log
                ' row is absent.
                If s.LogVersion = "" OrElse Not TableCheckLogExists(s.LogVersion) Then
                    s.Work()
                    ' The log row is written only after Work returns, so a step that throws is
                    ' retried on the next check. An exception from TableCheckLogExists also counts
                    ' as a failure of that step.
                    If s.LogVersion <> "" Then TableCheckLogInsert(s.LogVersion)
                End If
            Catch ex As Exception
                ' A failure does not stop the loop; the remaining steps still run.
                failed.Add(s.Name)
                LogUtils.Save("TableCheck " & s.Name & vbCrLf & ex.ToString)
            End Try
        Next

        BarClear(False)
        Return failed
    End Function

    ''' <summary>
    ''' 서버에 더 새 공단 공인인증서가 있으면 이 컴퓨터에 복사한다 (KICADownloader 자동 모드, 메시지 없음).
    ''' </summary>
    Private Sub KICAAutoSave()
        Try
            ' True selects the automatic mode used at startup; the manual button below uses False
            ' and makes a backup first.
            Dim kica As New KICADownloader(True)
            ' Nothing on this computer is touched when ExistCertification is False. Errors are
            ' only logged, so Shown ends without a message.
            If kica.ExistCertification Then
                kica.CreateDirectories()
                kica.DownloadTempZipFile()
                kica.CopyTempDirToCertDir()
            End If
        Catch ex As Exception
            LogUtils.Save(ex.ToString)
        End Try
    End Sub

#End Region

#Region "하위메뉴 타일"

    ''' <summary>
    ''' Create_MtPnlSubItems가 만드는 하위메뉴 타일. 이미지는 mainIcon 폴더의 프로그램명 파일.
    ''' </summary>
    Private Function newMetroTileItem(ByVal text As String, ByVal tag As String, ByVal foreColor As Color) As DevComponents.DotNetBar.Metro.MetroTileItem
        Dim mItem As New DevComponents.DotNetBar.Metro.MetroTileItem

        With mItem
            .Text = text
            .Tag = tag
            .ImageIndent = New System.Drawing.Point(0, -10)
            .ImageTextAlignment = System.Drawing.ContentAlignment.MiddleCenter
            .TileColor = DevComponents.DotNetBar.Metro.eMetroTileColor.Theme
            .TileSize = New System.Drawing.Size(150, 150)
            .TileStyle.BackColor = System.Drawing.Color.White
            .TileStyle.BackColor2 = System.Drawing.Color.White
            .TileStyle.BorderColor = System.Drawing.Color.White
            .TileStyle.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
            .TileStyle.Font = New System.Drawing.Font("돋움", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
            .TileStyle.PaddingBottom = 30
            .TileStyle.TextAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Center
            .TileStyle.TextColor = foreColor
        End With

        ' Without a matching image the tile shows text only.
        Dim img As Image = GetImage_FromDirectory(text, New Size(64, 64))
        If img IsNot Nothing Then
            mItem.Image = img
        End If

        AddHandler mItem.MouseEnter, AddressOf MetroBorderEnter
        AddHandler mItem.MouseLeave, AddressOf MetroBorderLeave

        Return mItem
    End Function

    ''' <summary>
    ''' user32 LockWindowUpdate 대신: 잠근 창을 기억했다가, 풀 때(IntPtr.Zero) 그 창을 한 번에 다시 그린다.
    ''' 이미 다른 창이 잠겨 있으면 False.
    ''' </summary>
    Private Function LockWindowUpdate(ByVal hWndLock As IntPtr) As Boolean
        ' IntPtr.Zero means unlock. The remembered control is cleared first, then it and its
        ' children are invalidated and painted at once. The result is False when nothing was
        ' locked or the control was disposed.
        If hWndLock = IntPtr.Zero Then
            Dim locked As Control = _lockedWindow
            _lockedWindow = Nothing
            If locked Is Nothing OrElse locked.IsDisposed Then Return False
            locked.Invalidate(True)
            locked.Update()
            Return True
        End If

        ' Only one control may be locked at a time; a second lock returns False and keeps the
        ' first. Control.FromHandle gives Nothing for a handle that is no control of this process,
        ' so such a lock returns False and leaves nothing locked.
        If _lockedWindow IsNot Nothing Then Return False
        _lockedWindow = Control.FromHandle(hWndLock)
        Return _lockedWindow IsNot Nothing
    End Function

#End Region

#Region "창 이벤트"

    ''' <summary>
    ''' 창이 보인 뒤: 아직 하지 않은 한 번짜리 데이터 변환을 하고, 서버의 공단 공인인증서를 맞춘다.
    ''' </summary>
    Private Async Sub frmMain_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' The position is recorded so that the first Move has a base for its offset.
        If Me.WindowState = FormWindowState.Normal Then _lastLocation = Me.Location

        ' If a DataBase 체크 is already running, the start steps are skipped without a message, but
        ' KICAAutoSave still runs.
        If Not _tableChecking Then
            _tableChecking = True
            Try
                ' Only the AtStart steps run here. Logged steps are skipped once done, but 클라이언트
                ' 설정 has no LogVersion and runs at every start.
                Await RunTableCheckSteps(TableCheckSteps().Where(Function(s) s.AtStart).ToList(), "데이터 변환중 입니다...")
            Finally
                _tableChecking = False
            End Try
        End If

        ' This runs after the start steps have finished; its errors are only logged.
        KICAAutoSave()
    End Sub

    ''' <summary>
    ''' 창을 옮기면 딸린 창(부가서비스 안내 등)도 같은 만큼 옮긴다.
    ''' </summary>
    Private Sub frmMain_Move(sender As Object, e As EventArgs) Handles Me.Move
        ' Moves while minimized or maximized are ignored and do not update _lastLocation, so
        ' restoring to the old place shifts nothing.
        If Me.WindowState <> FormWindowState.Normal Then Exit Sub

        Dim nowLocation As Point = Me.Location
        If _lastLocation.HasValue Then
            ' A move from (100, 100) to (130, 90) gives dx = 30 and dy = -10, and each owned form
            ' shifts by the same amount.
            Dim dx As Integer = nowLocation.X - _lastLocation.Value.X
            Dim dy As Integer = nowLocation.Y - _lastLocation.Value.Y
            If dx <> 0 OrElse dy <> 0 Then
                For Each owned As Form In Me.OwnedForms
                    owned.Location = New Point(owned.Left + dx, owned.Top + dy)
                Next
            End If
        End If
        _lastLocation = nowLocation
    End Sub

#End Region

#Region "상단 버튼"

    Private Sub btnLogout_Click(sender As Object, e As EventArgs) Handles btnLogout.Click
        autoLoginCheck()
    End Sub

    Private Sub btnMessage_Click(sender As Object, e As EventArgs) Handles btnMessage.Click
        '최근 3개월 쪽지 (읽은 쪽지 포함)
        TagMessage(True)
    End Sub

    Private Sub btnAdditionalService_Click(sender As Object, e As EventArgs) Handles btnAdditionalService.Click
        ' The ad object is made on the first press; later presses reuse it to show it again.
        If _clsAddServiceAD Is Nothing Then
            AddServiceAD()
        Else
            _clsAddServiceAD.AddSerivceADShow(Me, CurrentUserRecord.ID)
        End If
    End Sub

    Private Sub btnCafe_Click(sender As Object, e As EventArgs) Handles btnCafe.Click
        ' 카페 공지(nt_etc3)의 주소에서 카페 주소를 얻는다. 카페 공지가 없으면 네이버카페 첫 화면.
        Dim sUrl As String = NaverCafeSite
        Try
            ' This takes the newest notice whose nt_etc3 is not blank; the blank is passed as a
            ' parameter.
            Dim sql As String = " SELECT nt_etc3 FROM nt WHERE TRIM(nt_etc3) <> @Blank ORDER BY nt_ymd DESC, nt_time DESC LIMIT 1 "
            Dim sNotice As String = Trim(If(DpQueryFirst(Of String)(myCon, sql, New With {.Blank = ""}, WSREC.DBDir), ""))
            Dim noticeUri As System.Uri = Nothing
            ' Only an absolute address is used; anything else keeps the default page.
            If System.Uri.TryCreate(sNotice, UriKind.Absolute, noticeUri) Then
                ' The first path segment is taken as the cafe name: a path /abc/123 gives the
                ' scheme and host followed by /abc, and an address with no path gives the scheme
                ' and host only.
                Dim cafeName As String = noticeUri.AbsolutePath.Trim("/"c).Split("/"c)(0)
                sUrl = noticeUri.GetLeftPart(UriPartial.Authority) & If(cafeName <> "", "/" & cafeName, "")
            End If
        Catch ex As Exception
            ' Query or parse errors are logged, and the default page opens.
            LogUtils.Save(ex.ToString)
        End Try
        browserStart(sUrl)
    End Sub

#End Region

#Region "설정관리"

    Private Sub btnBackupSetting_Click(sender As Object, e As EventArgs) Handles btnBackupSetting.Click
        '백업 프로그램 설정 화면
        BackupProgramStart("")
    End Sub

    Private Sub btnBokwon_Click(sender As Object, e As EventArgs) Handles btnBokwon.Click
        '백업데이터 복원
        BackupProgramStart("R")
    End Sub

    ''' <summary>
    ''' "" opens the backup program's settings and "R" its restore; a missing exe shows a message
    ''' and starts nothing.
    ''' </summary>
    Private Sub BackupProgramStart(ByVal sArg As String)
        Dim ExeFile As String = Application.StartupPath & "\pelnodexBackUp.exe"
        If Not File.Exists(ExeFile) Then
            Msg("파일이 존재하지 않습니다.", MessageBoxButtons.OK, 1, "")
            Exit Sub
        End If
        commandExecute(ExeFile, sArg, True, True)
    End Sub

    Private Sub btnMemolist_Click(sender As Object, e As EventArgs) Handles btnMemolist.Click
        ' dllBojo is typed Object, so MemoListLoad is resolved at run time by late binding.
        Dim dllBojo = DllReflection("pelnodexBojo.dll", "clsBojo")
        dllBojo.MemoListLoad(CurrentUserRecord)
    End Sub

    Private Sub btnGooddoc_Click(sender As Object, e As EventArgs) Handles btnGooddoc.Click
        '굿닥 서비스가입
        browserStart(GoodocSite & "/join?ykiho=" & Uri.EscapeDataString(MainYoyangno()))
    End Sub

    Private Sub btnDdocdoc_Click(sender As Object, e As EventArgs) Handles btnDdocdoc.Click
        '똑닥 서비스가입
        browserStart(DdocdocSite & "/join?ykiho=" & Uri.EscapeDataString(MainYoyangno()))
    End Sub

    ''' <summary>
    ''' One handler serves the three buttons, and sender is compared by reference to pick the page.
    ''' </summary>
    Private Sub btnHiwebNet_Click(sender As Object, e As EventArgs) Handles btnHiwebNet.Click, btnHiwebNet1.Click, btnHiwebNet2.Click
        Dim ykiho As String = Uri.EscapeDataString(MainYoyangno())
        Select Case True
            Case sender Is btnHiwebNet      '메디홈 전체 서비스 가입
                browserStart(MediHomeSite & "/join?type=all&ykiho=" & ykiho)
            Case sender Is btnHiwebNet1     '메디홈 실손청구 가입
                browserStart(MediHomeSite & "/join?type=claim&ykiho=" & ykiho)
            Case sender Is btnHiwebNet2     '메디홈 관리페이지 로그인
                browserStart(MediHomeSite & "/admin/login?ykiho=" & ykiho)
        End Select
    End Sub

    ''' <summary>
    ''' 주 사업장(첫 진료의사 사업장)의 요양기관번호. 없으면 "".
    ''' </summary>
    Private Function MainYoyangno() As String
        ' mainSaupSeek's result is used as a WKSREC index only when it is numeric; otherwise the
        ' join pages get an empty ykiho.
        Dim nSaup = mainSaupSeek()
        If IsNumeric(nSaup) Then Return Trim(WKSREC(nSaup).Yoyangno & "")
        Return ""
    End Function

#End Region

#Region "업데이트 & 도움말"

    Private Sub btnCertInstall_Click(sender As Object, e As EventArgs) Handles btnCertInstall.Click
        Try
            CertInstall(True)
            ' This runs after CertInstall so that a missing installer file in InstallDirectory is
            ' reported to the user.
            InstallFileCheck("SmartCMS_2.1.7.0.exe")
        Catch ex As Exception
            Msg("공인인증서 설치에 실패했습니다." & vbCrLf & ex.Message, MessageBoxButtons.OK, 1, "")
        End Try
    End Sub

    Private Sub btn진료정보교류사업설치_Click(sender As Object, e As EventArgs) Handles btn진료정보교류사업설치.Click
        ' Only YoungsuPrt "Y" installs; any other value stops with a message.
        If WSREC.YoungsuPrt <> "Y" Then
            Msg("진료정보교류사업 설치 대상이 아닙니다.", MessageBoxButtons.OK, 1, "")
            Exit Sub
        End If
        Try
            JinryoInfoInstall(True)
        Catch ex As Exception
            Msg("진료정보교류사업 설치에 실패했습니다." & vbCrLf & ex.Message, MessageBoxButtons.OK, 1, "")
        End Try
    End Sub

    Private Sub btn청구사전점검설치_Click(sender As Object, e As EventArgs) Handles btn청구사전점검설치.Click
        Try
            PreCheckInstall()
            ' A preCheckSite other than "1" or "2" skips the file check.
            If WSREC.preCheckSite = "1" Then InstallFileCheck("setup.exe")
            If WSREC.preCheckSite = "2" Then InstallFileCheck("PreCheckSetup.exe")
        Catch ex As Exception
            Msg("청구사전점검 설치에 실패했습니다." & vbCrLf & ex.Message, MessageBoxButtons.OK, 1, "")
        End Try
    End Sub

    ''' <summary>
    ''' 설치 파일을 받지 못했으면(인터넷 연결 없음 등) 알린다. 받는 함수(IxneNex_HTTPDownLoad)는 실패를 알리지 않는다.
    ''' </summary>
    Private Sub InstallFileCheck(ByVal fileName As String)
        ' Only InstallDirectory is searched, so the name must match the file the installer helpers
        ' put there.
        If Not File.Exists(Path.Combine(InstallDirectory, fileName)) Then
            Msg("설치 파일(" & fileName & ")을 받지 못했습니다." & vbCrLf & "인터넷 연결을 확인하세요.", MessageBoxButtons.OK, 1, "")
        End If
    End Sub

    Private Sub btnSelectComVersion_Click(sender As Object, e As EventArgs) Handles btnSelectComVersion.Click, btnShowComVersion.Click
        Using frm As New frmShowComVersion
            frm.ShowDialog(Me)
        End Using
    End Sub

    ''' <summary>
    ''' 이 컴퓨터의 NPKI\KICA 폴더를 압축해 setup(00, 999) su_image에 저장한다. KICADownloader가 다시 읽는다.
    ''' </summary>
    Private Sub btn공단공인인증서서버로저장_Click(sender As Object, e As EventArgs) Handles btn공단공인인증서서버로저장.Click
        Dim kicaDir As String = ""
        Try
            ' If certDirSeek fails, the error is logged and the Program Files path below is tried.
            kicaDir = Path.Combine(certDirSeek(), "NPKI", "KICA")
        Catch ex As Exception
            LogUtils.Save(ex.ToString)
        End Try
        If kicaDir = "" OrElse Not Directory.Exists(kicaDir) Then
            Dim programFiles As String = Environment.GetEnvironmentVariable("ProgramFiles")
            ' TrimEnd removes any trailing characters from the set of space, (, x, 8, 6 and ), so
            ' C:\Program Files (x86) becomes C:\Program Files, while C:\Program Files stays as it
            ' is.
            kicaDir = If(programFiles Is Nothing, "", Path.Combine(programFiles.TrimEnd(" (x86)".ToCharArray()), "NPKI", "KICA"))
        End If
        If kicaDir = "" OrElse Not Directory.Exists(kicaDir) Then
            Msg("이 컴퓨터에 공단 공인인증서(NPKI\KICA)가 없습니다.", MessageBoxButtons.OK, 1, "")
            Exit Sub
        End If

        If Msg("공단 공인인증서를 서버에 저장하시겠습니까?" & vbCrLf & "(" & kicaDir & ")", MessageBoxButtons.YesNo, 1, "") = Windows.Forms.DialogResult.No Then Exit Sub

        Dim zipPath As String = Path.Combine(Application.StartupPath, "temp", "KICA_server.zip")
        Try
            Directory.CreateDirectory(Path.GetDirectoryName(zipPath))
            ' CreateFromDirectory throws when the zip already exists, so a leftover from an
            ' earlier run is deleted first.
            If File.Exists(zipPath) Then File.Delete(zipPath)
            ' The whole KICA folder tree goes into one archive, and its bytes, not a path, are
            ' what the server stores.
            ZipFile.CreateFromDirectory(kicaDir, zipPath)
            Dim buffer As Byte() = File.ReadAllBytes(zipPath)

            ' ON DUPLICATE KEY UPDATE overwrites the stored archive when the row exists, so only
            ' the latest upload is kept.
            Dim sql As String = " INSERT INTO setup (su_kwamok, su_no, su_image) VALUES ('00', '999', @Image) ON DUPLICATE KEY UPDATE su_image = VALUES(su_image) "
            DpExecute(myCon, sql, New With {.Image = buffer}, WSREC.DBDir)

            Msg("공단 공인인증서가 서버에 저장되었습니다.", MessageBoxButtons.OK, 1, "")
        Catch ex As Exception
            Msg("공단 공인인증서를 서버에 저장하지 못했습니다." & vbCrLf & ex.Message, MessageBoxButtons.OK, 1, "")
        Finally
            ' The temp zip is removed whether the save worked or not; a delete error is swallowed
            ' so it cannot replace the result message.
            Try
                If File.Exists(zipPath) Then File.Delete(zipPath)
            Catch
            End Try
        End Try
    End Sub

    ''' <summary>
    ''' 서버(setup 00/999)에 저장된 공단 공인인증서를 이 컴퓨터에 저장한다. 기존 인증서는 cert_backup에 압축해 둔다.
    ''' </summary>
    Private Sub btn공단공인인증서클라이언트로저장_Click(sender As Object, e As EventArgs) Handles btn공단공인인증서클라이언트로저장.Click
        Try
            ' False is the manual mode; unlike KICAAutoSave it backs up the present certificates
            ' before copying.
            Dim kica As New KICADownloader(False)
            ' When ExistCertification is False, nothing is copied and no message appears.
            If kica.ExistCertification Then
                kica.CreateBackup()
                kica.CreateDirectories()
                kica.DownloadTempZipFile()
                kica.CopyTempDirToCertDir()
                Msg("공단 공인인증서가 이 컴퓨터에 저장되었습니다.", MessageBoxButtons.OK, 1, "")
            End If
        Catch ex As Exception
            Msg("공단 공인인증서를 저장하지 못했습니다." & vbCrLf & ex.Message, MessageBoxButtons.OK, 1, "")
        End Try
    End Sub

    ''' <summary>
    ''' 이 컴퓨터의 SuClient.ini를 서버(cpm.suclient)에 요양기관번호 + 컴퓨터이름으로 올린다.
    ''' </summary>
    Private Sub btnSuClientSave_Click(sender As Object, e As EventArgs) Handles btnSuClientSave.Click
        ' The download uses the same WKSREC(1) number, so uploads and downloads pair up by 요양기관번호
        ' and computer name.
        Dim ykiho As String = Trim(WKSREC(1).Yoyangno & "")
        If ykiho = "" Then
            Msg("요양기관번호가 없습니다.", MessageBoxButtons.OK, 1, "")
            Exit Sub
        End If

        ' The file is read from the shared BasePath folder, not the program folder.
        Dim iniFile As String = BasePath & "\SuClient.ini"
        If Not File.Exists(iniFile) Then
            Msg("파일이 존재하지 않습니다." & vbCrLf & iniFile, MessageBoxButtons.OK, 1, "")
            Exit Sub
        End If

        If Msg("클라이언트 환경설정(SuClient.ini)을 서버에 업로드 하시겠습니까?", MessageBoxButtons.YesNo, 1, "") = Windows.Forms.DialogResult.No Then Exit Sub

        Dim cCon As New MySqlConnection
        Try
            ' Exit Sub inside Try still runs Finally, so the connection is cleared and disposed on
            ' every path.
            If Not Server2Con(cCon) Then
                Msg("서버에 접속할 수 없습니다.", MessageBoxButtons.OK, 1, "")
                Exit Sub
            End If

            ' Code page 949 keeps the Korean text intact; the download writes it back with the
            ' same code page.
            Dim sText As String = File.ReadAllText(iniFile, Encoding.GetEncoding(949))
            ' MySQL encrypts the text and the hex form is stored; REPLACE overwrites a row with
            ' the same key, so a second upload replaces the first.
            Using cmd As New MySqlCommand("
REPLACE INTO cpm.suclient (su_yoyangkiho, su_computer, su_text)
VALUES (@YKiho, @Computer, HEX(AES_ENCRYPT(@Text, @Key)))", cCon)
                cmd.Parameters.AddWithValue("@YKiho", ykiho)
                cmd.Parameters.AddWithValue("@Computer", My.Computer.Name)
                cmd.Parameters.AddWithValue("@Text", sText)
                cmd.Parameters.AddWithValue("@Key", SuClientAesKey)
                cmd.ExecuteNonQuery()
            End Using

            Msg("클라이언트 환경설정이 서버에 업로드 되었습니다." & vbCrLf & "(" & ykiho & " / " & My.Computer.Name & ")", MessageBoxButtons.OK, 1, "")
        Catch ex As Exception
            Msg("클라이언트 환경설정을 업로드하지 못했습니다." & vbCrLf & ex.Message, MessageBoxButtons.OK, 1, "")
        Finally
            ' ClearPool drops the pooled connections for this connection string, so the server
            ' connection is closed instead of returned to the pool.
            MySqlConnection.ClearPool(cCon)
            cCon.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' 서버(cpm.suclient)에서 SuClient.ini를 받는다. Default: 이 컴퓨터 것, Computer: 다른 컴퓨터 것을
    ''' 이 컴퓨터에 씀, All: 모든 컴퓨터 것을 SuClientDown 폴더에 컴퓨터별 파일로 씀.
    ''' </summary>
    Private Sub btnSuClientDownload_Click(sender As Object, e As EventArgs) Handles btnSuClientDownload.Click
        Dim ykiho As String = Trim(WKSREC(1).Yoyangno & "")
        If ykiho = "" Then
            Msg("요양기관번호가 없습니다.", MessageBoxButtons.OK, 1, "")
            Exit Sub
        End If

        Dim stored As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
        Dim cCon As New MySqlConnection
        Try
            If Not Server2Con(cCon) Then
                Msg("서버에 접속할 수 없습니다.", MessageBoxButtons.OK, 1, "")
                Exit Sub
            End If

            ' AES_DECRYPT gives NULL when the key or the data does not match, and CONVERT … USING
            ' utf8 turns the decrypted bytes back into text.
            Using cmd As New MySqlCommand("
SELECT su_computer, CONVERT(AES_DECRYPT(UNHEX(su_text), @Key) USING utf8) AS su_ini
FROM cpm.suclient
WHERE su_yoyangkiho = @YKiho
ORDER BY su_computer", cCon)
                cmd.Parameters.AddWithValue("@YKiho", ykiho)
                cmd.Parameters.AddWithValue("@Key", SuClientAesKey)
                Using rd = cmd.ExecuteReader()
                    While rd.Read()
                        ' NULL rows are skipped. Names are trimmed and compared ignoring case, so
                        ' of two names that differ only in case, the one later in su_computer
                        ' order wins.
                        If Not rd.IsDBNull(1) Then stored(Trim(rd.GetString(0))) = rd.GetString(1)
                    End While
                End Using
            End Using
        Catch ex As Exception
            Msg("클라이언트 환경설정을 받지 못했습니다." & vbCrLf & ex.Message, MessageBoxButtons.OK, 1, "")
            Exit Sub
        Finally
            MySqlConnection.ClearPool(cCon)
            cCon.Dispose()
        End Try

        ' This also covers the case where every row failed to decrypt.
        If stored.Count = 0 Then
            Msg("서버에 저장된 클라이언트 환경설정이 없습니다.", MessageBoxButtons.OK, 1, "")
            Exit Sub
        End If

        Dim computer As String = ""
        ' Cancel or an invalid number gives -1, which matches no case below, so nothing is
        ' written.
        Dim mode As eSuClientDownLoad = SuClientDownLoadChoice(stored.Keys.ToList(), computer)

        Try
            Select Case mode
                Case eSuClientDownLoad.Default, eSuClientDownLoad.Computer
                    ' Default and Computer both overwrite this computer's SuClient.ini with the
                    ' text of the chosen computer.
                    Dim iniFile As String = BasePath & "\SuClient.ini"
                    ' 덮어쓰기 전에 지금 파일을 temp에 남겨 둔다.
                    If File.Exists(iniFile) Then
                        Directory.CreateDirectory(BasePath & "\temp")
                        ' The backup name carries the time to the second, so earlier backups are
                        ' kept.
                        File.Copy(iniFile, BasePath & "\temp\SuClient_" & Format(Now, "yyyyMMddHHmmss") & ".ini", True)
                    End If
                    File.WriteAllText(iniFile, stored(computer), Encoding.GetEncoding(949))

                    ' These are called after the file is written so that they run against the new
                    ' settings.
                    AutoLogout_MinSetting()
                    MenuCaption()
                    Msg("클라이언트 환경설정을 받았습니다." & vbCrLf & "(" & computer & " → " & My.Computer.Name & ")", MessageBoxButtons.OK, 1, "")

                Case eSuClientDownLoad.All
                    Dim downDir As String = BasePath & "\SuClientDown"
                    Directory.CreateDirectory(downDir)
                    For Each kv In stored
                        ' Characters that are invalid in a file name become "_", so PC:1 is
                        ' written as PC_1.ini; an existing file of that name is overwritten.
                        Dim fileName As String = String.Join("_", kv.Key.Split(Path.GetInvalidFileNameChars()))
                        File.WriteAllText(Path.Combine(downDir, fileName & ".ini"), kv.Value, Encoding.GetEncoding(949))
                    Next
                    Msg("클라이언트 환경설정 " & stored.Count & "개를 받았습니다." & vbCrLf & downDir, MessageBoxButtons.OK, 1, "")
            End Select
        Catch ex As Exception
            Msg("클라이언트 환경설정을 쓰지 못했습니다." & vbCrLf & ex.Message, MessageBoxButtons.OK, 1, "")
        End Try
    End Sub

    ''' <summary>
    ''' 받을 설정을 고른다. 취소하면 -1. computer에는 Default/Computer일 때 받을 컴퓨터 이름이 들어간다.
    ''' </summary>
    Private Function SuClientDownLoadChoice(ByVal computers As List(Of String), ByRef computer As String) As eSuClientDownLoad
        Dim prompt As New StringBuilder("받을 클라이언트 환경설정의 번호를 입력하세요." & vbCrLf & vbCrLf)
        Dim choices As New List(Of Tuple(Of eSuClientDownLoad, String))

        ' This computer is matched ignoring case; when it is found, it is choice 1 and All is
        ' choice 2.
        Dim myName As String = computers.FirstOrDefault(Function(c) String.Equals(c, My.Computer.Name, StringComparison.OrdinalIgnoreCase))
        If myName IsNot Nothing Then choices.Add(Tuple.Create(eSuClientDownLoad.Default, myName))
        choices.Add(Tuple.Create(eSuClientDownLoad.All, ""))
        For Each c In computers
            ' Each other computer becomes one Computer choice. On PC1 with stored names A, PC1 and
            ' B, the list is 1 PC1, 2 All, 3 A, 4 B, and input "3" sets computer to A.
            If myName Is Nothing OrElse Not String.Equals(c, myName, StringComparison.OrdinalIgnoreCase) Then
                choices.Add(Tuple.Create(eSuClientDownLoad.Computer, c))
            End If
        Next

        For i As Integer = 0 To choices.Count - 1
            Select Case choices(i).Item1
                Case eSuClientDownLoad.Default
                    prompt.AppendLine((i + 1) & ". 이 컴퓨터 (" & choices(i).Item2 & ")")
                Case eSuClientDownLoad.All
                    prompt.AppendLine((i + 1) & ". 전체 (컴퓨터별 파일로 저장)")
                Case Else
                    prompt.AppendLine((i + 1) & ". " & choices(i).Item2 & " 의 설정을 이 컴퓨터에")
            End Select
        Next

        Dim sInput As String = InputBox(prompt.ToString(), "클라이언트 환경설정 다운로드", "1")
        ' Val reads leading digits, so "3번" gives 3; text without digits gives 0 and is out of
        ' range, and a cancelled InputBox returns "".
        Dim n As Integer = CInt(Val(sInput))
        ' -1 is cast to eSuClientDownLoad even though no member has that value.
        If Trim(sInput) = "" OrElse n < 1 OrElse n > choices.Count Then Return CType(-1, eSuClientDownLoad)

        computer = choices(n - 1).Item2
        Return choices(n - 1).Item1
    End Function

#End Region

End Class
