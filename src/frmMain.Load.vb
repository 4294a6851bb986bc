' Sets up and tears down the main form: the constructor fills the tile images, shows the home
' menu, hides notice columns and hooks the call manager socket callbacks, and frmMain_Load then
' applies the skin, account-based visibility, the notice and menu timers and the add-on modules.
' The SynchronizationContext captured in the constructor is what MediHomeReceiveMain later uses to
' move socket messages onto the UI thread. The call manager connection is kept alive by a
' background loop started from Load, and FormClosed records the logout and ends the application.
Imports DevComponents.Editors.DateTimeAdv
Imports System.IO
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win
Imports cspModComSpread.clsModComSpread
Imports cspModCommon.modCommon
Imports Newtonsoft.Json.Linq
Imports System.Security.Cryptography
Imports cspModCommon.WSRECORD
Imports ConvenientLib.Common
Imports System.Net.Sockets
Imports ConvenientLib.MessageSocket
Imports System.Threading.Tasks
Imports cspVarSetup
Imports System.Data.OleDb
Imports System.Security
Imports NetFwTypeLib
Imports System.Threading

Imports cspVarSetup.clsVarSetup

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region "변수선언"
    Private tpMenuPath(0) As Tuple(Of String, String)
    Private AutoLogout_Min As Integer = 60

    ''' <summary>
    ''' Declared WithEvents so the Handles clause on NoticeTimer_Tick binds to it; frmMain_Load sets
    ''' its interval to 3600000 ms, one hour.
    ''' </summary>
    Private WithEvents NoticeTimer As New System.Windows.Forms.Timer


    Private Sub txtSearch_Enter(sender As Object, e As EventArgs) Handles txtSearch.Enter
        txtSearch.Border.BackColor = Color.YellowGreen
        ' Switches keyboard input to Hangul whenever the search box gains focus.
        txtSearch.ImeMode = ImeMode.Hangul
    End Sub

    Private Sub txtSearch_Leave(sender As Object, e As EventArgs) Handles txtSearch.Leave
        txtSearch.Border.BackColor = Color.White
    End Sub

    ''' <summary>
    ''' Not bound with Handles here, so it must be attached elsewhere; the sender is cast to
    ''' MetroTileItem and any other sender type throws InvalidCastException. Refresh repaints the
    ''' whole form so the border colour shows at once.
    ''' </summary>
    Private Sub MetroBorderEnter(sender As Object, e As EventArgs)
        CType(sender, DevComponents.DotNetBar.Metro.MetroTileItem).TileStyle.BorderColor = Color.LightGray
        Refresh()
    End Sub

    Private Sub MetroBorderLeave(sender As Object, e As EventArgs)
        CType(sender, DevComponents.DotNetBar.Metro.MetroTileItem).TileStyle.BorderColor = Color.White
    End Sub

    ''' <summary>
    ''' Reloads both notice lists with the same arguments frmMain_Load uses, so the lists are
    ''' refreshed once an hour.
    ''' </summary>
    Private Sub NoticeTimer_Tick() Handles NoticeTimer.Tick
        NoticeLoad(-1, "")
        noticeHospLoad(-1, "")
    End Sub

    Private _elapsedTimer As New Stopwatch
    Private KeyEnumArr As Integer() = {8, 13, 19, 27, 33, 34, 35, 36, 37, 38, 39, 40, 44, 45, 46, 48, 49, 50, 51, 52, 53, 54, 55,
        56, 57, 65, 66, 67, 68, 69, 70, 71, 72, 73, 74, 75, 76, 77, 78, 79, 80, 81, 82, 83, 84, 85, 86, 87, 88,
        89, 90, 92, 93, 96, 97, 98, 99, 100, 101, 102, 103, 104, 105, 106, 107, 109, 110, 111, 112, 113, 114, 115,
        116, 117, 118, 119, 120, 121, 122, 123, 144, 145, 160, 161, 162, 163, 164, 165, 186, 187, 188, 189, 190,
        191, 192, 219, 220, 221, 222
    }
#End Region

#Region "초기화 및 CloseEvent"

    Public Sub New()
        ' 이 호출은 디자이너에 필요합니다.
        InitializeComponent()

        ' Each tile in mtpnlMain looks for an image named "main_" plus its text, at 64x64; a tile
        ' with no matching image keeps the image it already has.
        For Each mitem As DevComponents.DotNetBar.Metro.MetroTileItem In CType(Me.mtpnlMain, DevComponents.DotNetBar.ItemPanel).Items                         '20190409
            Dim img As Image = GetImage_FromDirectory("main_" & mitem.Text, New Size(64, 64)) '20190409
            If Not img Is Nothing Then                                                              '20190409
                mitem.Image = img                                                               '20190409
            End If                                                                          '20190409
        Next

        ' The menu path is set to home before MenuDisplay so the first display starts from the
        ' home entry.
        Me.CreateMenuPath("홈", "홈")
        MenuDisplay("홈")

        '공지사항테이블 유무검색
        cspModCommon.modCommon.TableCreate(cspModCommon.modCommon.myCon, "", WSREC.DBDir, "noticehosp")

        ' mtpnlSub is given the exact location and size of mtpnlMain, so the two panels overlay
        ' each other.
        Me.mtpnlSub.Location = Me.mtpnlMain.Location
        Me.mtpnlSub.Size = Me.mtpnlMain.Size
        pnlTitle.Text = InsertLineBreaks(WSREC.HosName, 16)

        ' Selecting index 0 throws if either combo box has no items.
        Me.cmbNotice.SelectedIndex = 0
        Me.cmbHnotice.SelectedIndex = 0

        '중앙공지 및 병원공지
        Me.sprNotice.Sheets(0).Columns("내용").Visible = False
        Me.sprNotice.Sheets(0).Columns(4, 10).Visible = False
        Me.sprHNotice.Sheets(0).Columns(1).Visible = False
        Me.sprHNotice.Sheets(0).Columns(3, 9).Visible = False

        ' The certificate install button is shown only when Setup30 is "Y", in either case.
        Me.btnCertInstall.Visible = UCase(WSREC.Setup30) = "Y"

        ' Captured in the constructor, which runs on the UI thread, so later Post calls from
        ' socket threads land on that thread; the callbacks are assigned here, before Load starts
        ' the connection loop.
        _syncContext = SynchronizationContext.Current
        CallManagerSocketClient.ReceiveMessage = AddressOf ReceiveMessage : CallManagerSocketClient.OnSocketClosed = AddressOf OnSocketClosed
    End Sub

    Private Sub frmMain_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Try
            ' A nonzero logAuto means a login log entry exists, so the matching logout entry is
            ' written.
            If CurrentUserRecord.logAuto <> 0 Then
                cspModCommon.modCommon.LoginLogInsert_Out(CurrentUserRecord.logAuto, CurrentUserRecord, "")
            End If
            If Not _clsAddServiceAD Is Nothing Then
                _clsAddServiceAD.FrmAddServiceADClose()
            End If
            ' Any exception during cleanup is swallowed, so closing the form never raises an
            ' error.
            Application.Exit()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Backspace acts as the Back button, except in the three text boxes where it must keep
    ''' deleting text.
    ''' </summary>
    Private Sub frmMain_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Back Then
            Dim Focus As Boolean = True
            If Me.txtSearch.Focused = Focus Or Me.txtNotice.Focused = Focus _
                Or Me.txtHnotice.Focused = Focus Then
            Else
                Me.btnBack.PerformClick()
            End If
        End If
    End Sub

    ''' <summary>
    ''' The setting is read as "Y,n": "Y,5" splits into {"Y","5"} and gives style 5, "Y" alone gives
    ''' 0, and "Y,20" is outside 0 to 13 and falls back to 0. Val returns 0 for text that is not a
    ''' number.
    ''' </summary>
    Private Sub SkinSetting()
        '스킨설정
        Dim strSkin As String = ServerSetupRead("00", "166")

        If UCase(Strings.Left(strSkin, 1)) = "Y" Then
            Dim nSkin As Integer = 0
            Dim ArrayStr() As String = Split(strSkin, ",")
            If UBound(ArrayStr) > 0 Then
                nSkin = Val(ArrayStr(1))
            End If
            If nSkin < 0 Or nSkin > 13 Then nSkin = 0
            ' The style is applied by setting ManagerStyle on a new StyleManager instance.
            Dim styleM As New DevComponents.DotNetBar.StyleManager
            styleM.ManagerStyle = CType(nSkin, DevComponents.DotNetBar.eStyle)
        End If
    End Sub

    Private Sub VisibleControlsOfAccount() '관리자계정이 아닐때 btnDataMng를 invisible로 설정

        ' Only the ID "ADMINISTRATOR", compared without case, gets the admin buttons and the
        ' Gooddoc and Ddocdoc items; every other user gets the three HiwebNet items and a
        ' MediHomeShow check.
        Dim myVisible As Boolean = (CurrentUserRecord.ID.ToUpper() = "ADMINISTRATOR")
        Me.btnDataMng.Visible = myVisible
        Me.btnDataMove.Visible = myVisible
        Me.btnBackupSetting.Visible = myVisible
        Me.btnBokwon.Visible = myVisible
        Me.btnServerEMRForm.Visible = myVisible

        '20171128
        If myVisible Then
            ' SubItems is cleared first so calling this again does not add duplicate items.
            Me.btnTYjupsu.SubItems.Clear()
            Me.btnTYjupsu.SubItems.Add(Me.btnHiwebNet)
            Me.btnTYjupsu.SubItems.Add(Me.btnHiwebNet1)
            Me.btnTYjupsu.SubItems.Add(Me.btnHiwebNet2)
            Me.btnTYjupsu.SubItems.Add(Me.btnGooddoc)
            Me.btnTYjupsu.SubItems.Add(Me.btnDdocdoc)
        Else
            Me.btnTYjupsu.SubItems.Clear()
            Me.btnTYjupsu.SubItems.Add(Me.btnHiwebNet)
            Me.btnTYjupsu.SubItems.Add(Me.btnHiwebNet1)
            Me.btnTYjupsu.SubItems.Add(Me.btnHiwebNet2)
            '2019-02-12 급여만 쓰는 곳이라면 하이닥과 메디홈이 모두 보이는현상, 받아서 관리를 다시 해볼까도 했지만 받아서 할건 구분을 달리하기에 두고갑니다 (메디홈사용 하이닥은 ddocdoc.dll에서 처리)
            MediHomeShow()
        End If

        'btnMasterSetting
        Me.btnMasterSetting.Visible = myVisible OrElse CurrentUserRecord.Part = "9"
    End Sub

    ''' <summary>
    ''' Skin and account visibility come first, and the timers are started before the add-on modules
    ''' such as Goodoc, the call manager and the AD service are initialized.
    ''' </summary>
    Private Sub frmMain_Load(sender As Object, e As EventArgs) Handles Me.Load

        SkinSetting()
        VisibleControlsOfAccount()
        ' IIf evaluates both branches; the button shows only when preCheckUsing is true and
        ' preCheckSite compares at or above "1".
        btn청구사전점검설치.Visible = IIf(WSREC.preCheckUsing, WSREC.preCheckSite >= "1", False) '2021.05.10
        Me.SetDesktopLocation(0, 0)
        NoticeTimer.Interval = 3600000
        NoticeTimer.Start()
        NoticeLoad(-1, "")
        noticeHospLoad(-1, "")
        MenuCaption()
        MainMenuTagSetting()
        openTimeSeek()

        AutoLogout_MinSetting()
        Me.tmrMsg.Enabled = True
        Me.tmrMsg.Interval = 1000 * 10  '10초
        Me.tmrMenu.Interval = 500      '0.5초

        Me.tmrMenu.Start()

        mainIconAdd()
        custTimeSave()

        SettingOfZalriLixNetWork()


        '2018-03-20
        GoodocInitialize()
        CallManagerSocketLoad()
        Me.clickStoreVisible()
        CheckPDS()
        AddServiceAD()
    End Sub

    Private Sub AddServiceAD() '20200110
        ' The instance is kept in _clsAddServiceAD so frmMain_FormClosed can close it.
        _clsAddServiceAD = New cspAddServiceAD.clsAddServiceAD
        _clsAddServiceAD.AddSerivceADShow(Me, CurrentUserRecord.ID)
    End Sub

    Private Sub CheckPDS()
        With BaseListR
            ' If 마약류투약내역조회 is Nothing, ?.Any yields Nothing, the condition is not True, and no
            ' popup appears; the popup shows only for an existing list that is empty, while the
            ' feature is not marked NoUse.
            If Not .마약류투약내역사용여부.NoUse AndAlso Not .마약류투약내역조회?.Any Then
                DllReflection("pelnodexPreventDrugShopping.dll", "clsPDS").PDSPopUpShow(CurrentUserRecord.ID)
            End If
        End With
    End Sub

    Private Sub clickStoreVisible()
        ' The index is used only when numeric; a Yoyangno starting with "36" hides the click store
        ' image.
        Dim nSaup = mainSaupSeek()
        If IsNumeric(nSaup) Then
            If Strings.Left(WKSREC(nSaup).Yoyangno, 2) = "36" Then
                imgClickStore.Visible = False
            End If
        End If
    End Sub
    ''' <summary>
    ''' KT is checked before LG, so LG is used only when KT is not listed. The connection starts
    ''' only if this computer's name is listed under the chosen key.
    ''' </summary>
    Private Sub CallManagerSocketLoad()
        Dim strMachine = ""
        If cspModCommon.ClsBaseList.Exists("통화매니저통신사", "KT") Then
            strMachine = "통화매니저"
        ElseIf cspModCommon.ClsBaseList.Exists("통화매니저통신사", "LG") Then
            strMachine = "통화매니저_LG"
        End If
        If Not strMachine = "" Then
            If cspModCommon.ClsBaseList.Exists(strMachine, My.Computer.Name) Then
                Task.Run(Sub()
                             ' This loop has no exit condition. It checks the connection every
                             ' 3 seconds and reconnects when it has dropped. An exception is
                             ' logged and the next check tries again.
                             While True
                                 Try
                                     If Not CallManagerSocketClient.IsConnected Then
                                         ' A new socket is created before every Start, so each
                                         ' reconnect begins from a fresh socket.
                                         CallManagerSocketClient.CreateSocket()
                                         CallManagerSocketClient.Start()
                                     End If
                                 Catch ex As Exception
                                     Utils.LogUtils.Save(ex.ToString)
                                 End Try

                                 Thread.Sleep(3000)
                             End While

                         End Sub)
            End If
        End If
    End Sub



    Private Sub MediHomeShow()
        '2019-02-12 급여만 쓰는 곳이라면 하이닥과 메디홈이 모두 보이는현상, 받아서 관리를 다시 해볼까도 했지만 받아서 할건 구분을 달리하기에 두고갑니다 (메디홈사용 하이닥은 ddocdoc.dll에서 처리)
        Try

            ' And evaluates both comparisons; MediHome starts only when the PC is marked "Y" with
            ' gubun "0" and an insurer name is configured.
            If WSREC.MedihomeUsePC = "Y" And
                WSREC.MedihomePCgubun = "0" Then
                If BaseListR.실손보험청구.CIcorpName <> "" Then
                    Dim myprocesslist As Process() = System.Diagnostics.Process.GetProcessesByName("pelnodexMediHome")
                    Dim proMediHome As New Process
                    Dim strFile As String
                    ' If any pelnodexMediHome process is already running, return without starting a
                    ' second one.
                    For Each myprocess As Process In myprocesslist
                        '이미 메디홈 실행중임

                        Exit Sub
                    Next
                    ' The executable is expected directly under BasePath, and it is run through
                    ' the shell with its own folder as the working directory. Any error is
                    ' swallowed.
                    strFile = String.Format("{0}\pelnodexMediHome.exe", BasePath)
                    If My.Computer.FileSystem.FileExists(String.Format("{0}", strFile)) Then
                        proMediHome.StartInfo.FileName = System.IO.Path.GetFileName(strFile) '   "pelnodexMediHome.exe"
                        proMediHome.StartInfo.WorkingDirectory = System.IO.Path.GetDirectoryName(strFile)
                        proMediHome.StartInfo.UseShellExecute = True ' 셀이용 실행을 한다
                        proMediHome.Start()
                    End If
                End If
            End If


        Catch ex As Exception

        End Try
    End Sub


    ''' <summary>
    ''' 외부에서 클라이언트가 접근을 체크 해준다
    ''' </summary>
    Public Shared Function OpenFirewallPort(portNumber As Integer) As Boolean
        ' Only checks whether the port is already in the globally open ports list and does not add
        ' it. It returns False when no firewall manager is available or the port is not listed.
        Dim manager As INetFwMgr = GetFirewallManager()
        If manager IsNot Nothing Then
            Dim openPorts As INetFwOpenPorts = manager.LocalPolicy.CurrentProfile.GloballyOpenPorts
            For Each nPort As INetFwOpenPort In openPorts
                If nPort.Port = portNumber Then
                    Return True
                End If
            Next
        End If
        Return False

    End Function

    Private Overloads Shared Function GetFirewallManager() As INetFwMgr
        Dim manager As INetFwMgr = Nothing
        Try
            ' Creates the firewall manager COM object by ProgID; if creation fails, Nothing is
            ' returned and callers must check for it.
            manager = CType(Activator.CreateInstance(Type.GetTypeFromProgID("HNetCfg.FwMgr")), INetFwMgr)
        Catch ex As Exception
        End Try

        Return manager
    End Function


    ''' <summary>
    ''' Called from a socket thread; Post queues the work on the UI thread without waiting for it to
    ''' finish.
    ''' </summary>
    Private Sub MediHomeReceiveMain(ByVal obj As String)
        _syncContext.Post(Sub()
                              Me.MediHomeReceive(obj)
                          End Sub, Nothing)
    End Sub

    Private Sub MediHomeReceive(ByVal obj As String)
        Dim strResult As String

        Try
            ' A message without TITLE makes SelectToken return Nothing, and the ToString call
            ' throws; the empty Catch discards that message.
            Dim jsonStr As JObject = JObject.Parse(obj) ' 20170510 변환안되게 고침
            Dim jo As New JObject

            '20170510 서버에서 클라이언트 죽었음을 알려준다 
            strResult = (jsonStr.SelectToken("TITLE").ToString()) ' 20170510
            Select Case strResult
                ' For "NewLoad", Result "1" or "2" shows only btnHiwebNet2, while "0" and any
                ' other value show btnHiwebNet and btnHiwebNet1. For example, Result "2" hides the
                ' first two buttons.
                Case "NewLoad" '브라우저 재접속이냐
                    Select Case jsonStr.SelectToken("Result").ToString() 'strResult
                        Case "0" 'full 로딩
                            Me.btnHiwebNet.Visible = True
                            Me.btnHiwebNet1.Visible = True
                            Me.btnHiwebNet2.Visible = False
                        Case "1"
                            Me.btnHiwebNet.Visible = False
                            Me.btnHiwebNet1.Visible = False
                            Me.btnHiwebNet2.Visible = True
                        Case "2"
                            Me.btnHiwebNet.Visible = False
                            Me.btnHiwebNet1.Visible = False
                            Me.btnHiwebNet2.Visible = True
                        Case Else
                            Me.btnHiwebNet.Visible = True
                            Me.btnHiwebNet1.Visible = True
                            Me.btnHiwebNet2.Visible = False
                    End Select

                Case Else

                    ' Any other title is sent back as-is through MediHomeSocketClient, and nothing
                    ' is sent when that client is Nothing.
                    MediHomeSocketClient?.Send(strResult)

            End Select

        Catch ex As Exception

        End Try
    End Sub

#End Region

End Class
