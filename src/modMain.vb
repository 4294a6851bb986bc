Imports System.IO
Imports cspLogin
Imports cspVarSetup.clsVarSetup
Imports cspModCommon
Imports MySql.Data.MySqlClient
Imports System.Data.SqlClient
Imports cspModCommon.CsMariaServer
Imports cspModCommon.CsWindow
Imports ConvenientLib.Common.Utils

''' <summary>
''' Starts the desktop client and opens whichever program the user or the command line asks for.
''' Main installs a global exception logger, checks the user settings, the .NET Framework and the
''' command-line arguments, then calls FirstLoad. FirstLoad prepares folders, helper processes, the
''' database connection, schemas, tables and base data, checks service status and pending updates,
''' runs optional installers and finally logs the user in. ProgramRun then shows the main menu, or
''' passes a single program name to ProgramLoad, which sets SessionUserRecord's permission flags and
''' dispatches the program code to a Ref module. Most steps share module-level state such as WSREC,
''' WKSREC, myCon, BasePath, CurrentUserRecord and SessionUserRecord, so DbConLoad and
''' BaseListDataRead must run before any code that reads them.
''' </summary>
Module modMain
    ''' <summary>
    ''' Holds the framework version check that Main runs before it handles any command-line
    ''' arguments.
    ''' </summary>
    Public Class Framework
        Public Shared Sub Setup()
            Try
                ' When VersionCheck reports v4.6.2 or later, the method returns without doing
                ' anything else. Only older frameworks reach the warning and the installer.
                If cspModCommon.CsWindow.FrameWork.VersionCheck(cspModCommon.CsWindow.FrameWork.Version.Net462) = True Then
                    Return
                Else
                    Msg("현재 Microsoft .NET Framework 버전이 v4.6.2 보다 낮습니다.!!" & vbCrLf & "버전 업데이트를 하지 않을 경우 추후 프로그램 사용이 불가능합니다." & vbCrLf & "프레임 워크 설치를 반드시 진행해 주세요." & vbCrLf & "확인을 누르면 잠시 후 프레임워크 설치가 진행됩니다." & vbCrLf & vbCrLf & " ※ Microsoft .NET Framework 설치가 실패할 경우 담당자에게 연락주세요.", MessageBoxButtons.OK, 1)

                    ' The web installer is kept under InstallDirectory. It is downloaded only when
                    ' no file with that name exists there, so a file already present is started
                    ' without fetching it again.
                    Dim FileName As String = "ndp48-web.exe"
                    Dim tFullPath As String = IO.Path.Combine(InstallDirectory, FileName)
                    If File.Exists(tFullPath) = False Then
                        IxneNex_HTTPDownLoad($"http://www.update-server.example/EMR/InstallProgram/framework/{FileName}", tFullPath)
                    End If
                    ' Process.Start launches the installer without waiting for it. The empty Catch
                    ' means any download or start failure is ignored, and Main continues starting
                    ' up on the old framework.
                    Process.Start(tFullPath)
                End If
            Catch
            End Try
        End Sub
    End Class

    ''' <summary>
    '''  Legacy
    ''' </summary>
    Friend Sub ProgramLoad(ByVal Program As String, ByVal ProgCode As String, ByVal disLogin As String, ByVal ProEtc1 As String, Optional ByVal tUser As String = "", Optional ByVal Hwnd As Integer = 0, Optional ByVal Auth As String = "", Optional ByVal ysCode As String = "")
        ' ProgramLoad works in two stages. First it decides the session permissions, either
        ' through a login/authority check or from the positional Auth string. Then it maps the
        ' trimmed program code, or a menu name, to the screen that should open.
        Dim UserLogin As Boolean

        ' Any tUser passed in is discarded on entry. Only LoginAuthority_Form can set it again,
        ' through its ByRef parameter.
        tUser = ""
        ' An empty code triggers the ProgramExist lookup. ProgramRun passes the program name as
        ' both Program and ProgCode, which is why many Case arms below list a Korean menu name
        ' beside the code.
        If ProgCode = "" Then Call ProgramExist(Program, ProgCode, ProEtc1)
        ' An empty Auth means the caller supplied no permission string, so LoginAuthority_Form
        ' decides. A False result returns before anything opens.
        If Auth = "" Then
            UserLogin = LoginAuthority_Form(Trim(Program), tUser, disLogin, False, ProEtc1)
            If UserLogin = False Then
                Exit Sub
            End If
        Else
            ' When Auth is supplied, the session takes the current user record as it is and no
            ' login check runs. The flags are then overwritten below.
            SessionUserRecord = CurrentUserRecord
            Select Case Program
                ' These administration menus get all six flags set to "1" whatever Auth contains.
                ' LoginAuthority_Form passes the same list without any login.
                Case "데이타백업", "데이타복구", "데이타이동", "사용자관리", "프로그램관리", "환경설정", "환경설정 Reset", "진료안내멘트등록", "카드체크기 설정",
                     "프로그램업데이트", "프로그램재설치", "A/S계약", "공단공인인증성복사", "의료급여자격관련설치", "DUR설치", "공단공인인증서저장"
                    SessionUserRecord.All = "1"
                    SessionUserRecord.aSelect = "1"
                    SessionUserRecord.aDelete = "1"
                    SessionUserRecord.aInsert = "1"
                    SessionUserRecord.aUpdate = "1"
                    SessionUserRecord.aPrint = "1"
                Case Else
                    ' Auth is read by position: character 1 is the all-rights flag, and characters
                    ' 2 to 6 are select, delete, insert, update and print. For example, "011010"
                    ' gives All 0, aSelect 1, aDelete 1, aInsert 0, aUpdate 1, aPrint 0. A leading
                    ' "1" sets all five to "1". Mid returns an empty string past the end, so a
                    ' short Auth leaves the later flags empty.
                    SessionUserRecord.All = Mid(Auth, 1, 1)
                    If SessionUserRecord.All = "1" Then
                        SessionUserRecord.aSelect = "1"
                        SessionUserRecord.aDelete = "1"
                        SessionUserRecord.aInsert = "1"
                        SessionUserRecord.aUpdate = "1"
                        SessionUserRecord.aPrint = "1"
                    Else
                        SessionUserRecord.aSelect = Mid(Auth, 2, 1)
                        SessionUserRecord.aDelete = Mid(Auth, 3, 1)
                        SessionUserRecord.aInsert = Mid(Auth, 4, 1)
                        SessionUserRecord.aUpdate = Mid(Auth, 5, 1)
                        SessionUserRecord.aPrint = Mid(Auth, 6, 1)
                    End If
            End Select
        End If
        ' A code with no matching Case, or one that matches an empty arm, falls through without
        ' opening anything, and ProgramLoad simply returns.
        Select Case Trim(ProgCode)
            Case "C0C0000002", "접수실"
                ' GetConditions returns three flags. Each flag that is False replaces its
                ' integration object with Nothing in the call. The clinic room case below uses
                ' only the first two.
                Dim conditions = GetConditions()
                Call Ref.CspEMRJupsu.JupsuStart(SessionUserRecord,
                                      If(conditions.Item1, clsGoodoc, Nothing),
                                      If(conditions.Item2, clsDdocdoc, Nothing),
                                      If(conditions.Item3, Medihome, Nothing)
                                      )
            Case "C0C0000003"
                ' Several inpatient screens open only when WSREC.IbwonYn is True. Otherwise the
                ' code is accepted but the call is skipped without a message.
                If WSREC.IbwonYn = True Then Call Ref.CspWonmu.ItLoad("", SessionUserRecord, "", False, False)
            Case "C0C0000004", "수납등록"
                Call Ref.CspEMRJinchal.SnEntry(SessionUserRecord)
            Case "C0C0000005"
                If WSREC.IbwonYn = True Then Call Ref.CspWonmu.JaeMyung(SessionUserRecord)
            Case "C0C0000006"
                If WSREC.IbwonYn = True Then Call Ref.CspWonmu.TeMyung(SessionUserRecord)
            Case "C0C0000007"
                If WSREC.IbwonYn = True Then Call Ref.CspWonmu.ItTeList(SessionUserRecord)
            Case "C0C0000008"
                Call Ref.CspAccountDetail.AccountDetailLoad(SessionUserRecord, "", "", "", "", "", BasePath, False)
            Case "C0C0000009"
                Call Ref.CspWonmu.Byungsil(SessionUserRecord)
            Case "C0C0000011", "제증명"
                Call Ref.Csp제증명.Certification(SessionUserRecord)
            Case "C0C0000015"
                Call Ref.CspWonmu.JinapLoad(SessionUserRecord)
            Case "C0C0000016"
                Call Ref.CspWonmu.PaySubmitLoad(SessionUserRecord)
            Case "C0C0000017", "진료대기자현황"
                Call Ref.CspWonmu.ShowJdWaitList(SessionUserRecord)
            Case "C0C0000018", "예약관리"
                ' Hwnd is the handle of ProgramRun's hidden host form when a single program is
                ' launched, or 0 when the caller leaves the default.
                Call Ref.CspWonmu.ReserveLoad(SessionUserRecord, "", "", "", "", "", "", "", Hwnd)
            Case "C0C0000021", "한방수납등록"
                Call Ref.CspHanJinchal.HSnEntry(SessionUserRecord)
            ' These codes are recognised but do nothing. Because they are listed, they also cannot
            ' reach any later Case that might match.
            Case "C0C0000022", "C0C0000025"
            Case "D0D0000002", "진료실"
                Dim conditions = GetConditions()
                Call Ref.CspEMRJinchal.JinchalLoad(SessionUserRecord,
                                               If(conditions.Item1, clsGoodoc, Nothing),
                                               If(conditions.Item2, clsDdocdoc, Nothing)
                                               )
            Case "D0D0000004", "한방진료실"
                Call Ref.CspHanJinchal.HJinChal(SessionUserRecord, clsGoodoc)
            Case "D0DA000010", "외래스테이션"
                Call Ref.CspOutStation.OSshow(SessionUserRecord)
            Case "E0E0000002", "병동등록"
                ' Only the first character of NewByEntry counts, in any case. A value starting
                ' with Y opens EMRByEnty, and anything else, including an empty value, opens
                ' ByEnty.
                If UCase(Microsoft.VisualBasic.Left(WSREC.NewByEntry, 1)) = "Y" Then
                    Call Ref.CspEMRByEntry.EMRByEnty(SessionUserRecord)
                Else
                    Call Ref.CspEMRByEntry.ByEnty(SessionUserRecord)
                End If
            Case "E0E0000005"
                ' This screen opens only when Setup104 equals Y in either case. Code E0E0000007
                ' below opens its report without any such flag.
                If UCase(WSREC.Setup104) = "Y" Then Call Ref.CspDRG.LtcDrgLoad(SessionUserRecord)
            Case "E0E0000006", "한방병동등록"
            Case "E0E0000007"
                Call Ref.CspDRG.DRGReportLoad(SessionUserRecord)
            Case "F0F0000002", "약국"
                If WSREC.YakukYn = True Then Call Ref.CspEMRJiwon.YakGuk(SessionUserRecord, Hwnd)
            Case "F0F0000003", "주사실"
                If WSREC.JusasilYn = True Then Call Ref.CspEMRJiwon.Jusa(SessionUserRecord, Hwnd)
            Case "F0F0000004", "검사실"
                If WSREC.GumsasilYn = True Then Call Ref.CspEMRJiwon.Lab(SessionUserRecord, Hwnd)
            Case "F0F0000005", "물리치료실"
                If WSREC.IhakYn = True Then Call Ref.CspEMRJiwon.Mulri(SessionUserRecord, Hwnd)
            Case "F0F0000006", "방사선실"
                If WSREC.XrayYn = True Then Call Ref.CspEMRJiwon.Bangsa(SessionUserRecord, Hwnd)
            Case "F0F0000007", "방사선판독실"
                If WSREC.PandokYn = True Then Call Ref.CspEMRJiwon.BangPan(SessionUserRecord, Hwnd)
            Case "F0F0000008", "수술실"
                ' Unlike the arms around it, the operating-room screen receives CurrentUserRecord
                ' instead of SessionUserRecord. It also receives today's date as an eight-digit
                ' yyyyMMdd string.
                If WSREC.Setup91 = "Y" Then Call Ref.CspEMRJiwon.SusulLoad(CurrentUserRecord, 0, Nothing, Nothing, Format(Date.Now, "yyyyMMdd"))

            Case "F0F0000012", "영양실"
                Call Ref.CspEMRJiwon.Besik(SessionUserRecord, Hwnd)
            Case "F0F0000013", "사회사업실"
                Call Ref.CspEMRJiwon.SocialWorkLoad(SessionUserRecord)
            Case "F0F0000019", "영상지원실"
                Call Ref.CspEMRJiwon.Capture(SessionUserRecord)
            Case "F0F0000014", "탕제실"
                ' The decoction room reuses the pharmacy flag YakukYn and passes 0 where the other
                ' support rooms pass Hwnd.
                If WSREC.YakukYn = True Then Call Ref.CspEMRJiwon.HTangJe(SessionUserRecord, 0)
            Case "F0F0000015", "한방검사실"
                If WSREC.GumsasilYn = True Then Call Ref.CspEMRJiwon.HGumsa(SessionUserRecord, Hwnd)
            Case "F0F0000016", "한방물리치료실"
                If WSREC.IhakYn = True Then Call Ref.CspEMRJiwon.HMulri(SessionUserRecord, Hwnd)
            Case "F0F0000018", "한방침구실"
                If WSREC.ChimguUse = True Then Call Ref.CspEMRJiwon.HChimGu(SessionUserRecord, Hwnd)
            Case "F0F0000017", "투석실"
                Call Ref.CspEMRJiwon.TooSeok(SessionUserRecord, Hwnd)
            Case "F0F0000020", "내시경대기자"
                Call Ref.CspEMRJiwon.ShowEndo(SessionUserRecord)
            Case "F0F0000100", "검안실"
                Call Ref.CspEMRJiwon.Optometry(SessionUserRecord)
            Case "F0F0000077", "건강검진"
                Call Ref.ChsMain.ShowMain(SessionUserRecord)
            Case "G0G0000002", "청구업무"
                Call Ref.CspChungGu.ChungguStart(SessionUserRecord)

            Case "G0G0000006"
                Call Ref.CspEMRJinchal.ByEntry(SessionUserRecord)

            Case "G0G0000011"
            Case "G0G0000025"
                Call Ref.CspHanJinchal.HByEntry(SessionUserRecord)
            Case "H0H0000002"
                Call Ref.CspKicho.Gh(SessionUserRecord)
            ' The third label is built at run time from ysCode and the current user ID. Main's
            ' direct launch passes the bare name 약수가등록 with the code as a separate argument, which
            ' matches the second label.
            Case "H0H1000002", "약수가등록", $"약수가등록 {ysCode} {CurrentUserRecord.ID}"
                ' ysCode is passed through unchanged. It is empty unless Main received it as the
                ' second command-line argument.
                Ref.CspKicho.Ys(SessionUserRecord, ysCode)
            Case "H0H1000004"
                Call Ref.CspKicho.HYs(SessionUserRecord)
            Case "H0H2000002"
                Call Ref.CspKicho.Sk(SessionUserRecord)
            Case "H0H2000005"
                ' The same Kicho screen is reused with an extra "H" argument for its other
                ' variant. Kt and Br below use the same pattern, with the middle optional argument
                ' left out.
                Call Ref.CspKicho.Sk(SessionUserRecord, "H")
            Case "H0H3000002"
                Call Ref.CspKicho.Mc(SessionUserRecord)
            Case "H0H3000004"
                Call Ref.CspKicho.McPrint(SessionUserRecord)
            Case "H0H3000005"
                Call Ref.CspKicho.HMc(SessionUserRecord)
            Case "H0H3000007"
                Call Ref.CspKicho.HMcPrint(SessionUserRecord)
            Case "H0H4000002"
                Call Ref.CspKicho.Jh(SessionUserRecord)
            Case "H0H4000005"
                Call Ref.CspKicho.SisulApp(SessionUserRecord)
            Case "H0H5000002"
                Call Ref.CspKicho.Post(SessionUserRecord)
            Case "H0H0000003"
                Call Ref.CspKicho.Kt(SessionUserRecord)
            Case "H0H0000004"
                Call Ref.CspKicho.Br(SessionUserRecord)
            Case "H0H0000005"
                Call Ref.CspKicho.Edi(SessionUserRecord)
            Case "H0H0000006"
                Call Ref.CspKicho.Doctor(SessionUserRecord)
            Case "H0H0000038"
                Call Ref.CspKicho.Dp(SessionUserRecord)
            Case "H0H0000039"
                Call Ref.CspKicho.ICD(SessionUserRecord)
            Case "H0H0000040", "DRG코드등록"
                Call Ref.CspKicho.DRG(SessionUserRecord)
            Case "H0H0000007"
                If WSREC.IbwonYn = True Then Call Ref.CspKicho.ByungLoad(SessionUserRecord)
            Case "H0H0000009"
                Call Ref.CspKicho.Hospital(SessionUserRecord)
            Case "H0H0000010"
                Call Ref.CspKicho.Jung(SessionUserRecord)
            Case "H0H0000011"
                Call Ref.CspKicho.Kt(SessionUserRecord, , "H")
            Case "H0H0000012"
                Call Ref.CspKicho.Br(SessionUserRecord, , "H")
            Case "H0H0000013"
                Call Ref.CspKicho.Jung(SessionUserRecord)
            Case "H0H0000014"
                Call Ref.CspKicho.HyApp(SessionUserRecord)
            Case "C0C0000010", "수납대장출력"
                Ref.CspWonmu.SnApp(SessionUserRecord)
            Case "C0C0000014"
                Call Ref.CspWonmu.BalNumApp(SessionUserRecord)
            Case "K0K0000006"
                Call Ref.CspBojo.FrmPersonaloutput(SessionUserRecord)
            Case "D0D0000003"
                Call Ref.CspEMRManagement.EMRViewer(Nothing, SessionUserRecord)
            Case "D0D0000005"
            ' All of these statistics codes share one entry point. It receives the trimmed code
            ' and chooses the report from it.
            Case "J0J1000002", "J0J1000003", "J0J1000004", "J0J1000008", "J0J1000009", "J0J1000010",
                 "J0J2000008", "J0J2000026", "J0J2000002", "J0J2000003", "J0J2000004", "J0J2000005", "J0J2000023", "J0J2000006", "J0J2000010", "J0J2000020", "J0J2000021", "J0J2000024", "J0J3000002", "J0J3000003", "J0J3000004", "J0J3000005", "J0J2000009", "J0J2000027", "J0J2000007", "J0J2000025", "J0J2000028", "J0J2000029"

                Call Ref.CspStat.TongMain_sub(SessionUserRecord, Trim(ProgCode))

            Case "K0K0000002"
                Call Ref.CspCRM.CRMLoad(SessionUserRecord)
            Case "K0K0000003"
                ' The two management codes differ only in the mode string, "1" or "2".
                Call Ref.CspJego.ManagementShow(SessionUserRecord, "1")
            Case "K0K0000004"
                Call Ref.CspJego.ManagementShow(SessionUserRecord, "2")
            Case "K0K1000002", "K0K1000003", "K0K1000004", "K0K1000005"
            Case "K0K2000002"
                Call Ref.CspBojo.UserMngFormLoad(SessionUserRecord)
            Case "K0K2000003"
                Call Ref.CspBojo.Program(SessionUserRecord)
            Case "K0K2000005"
                ' This screen, and Gansik below, receive the connection and the setup records as
                ' explicit arguments instead of reading the shared fields themselves.
                Call Ref.CspEMRManagement.EMRPatientTripList(myCon, WSREC, WKSREC, SessionUserRecord, BasePath)
            Case "K0K0000013"
                Call Ref.CspSunap.GitaSunapShow(SessionUserRecord)
            Case "K0K0000014", "대기자설정"
                If WSREC.InfoYn = True Then
                    ' The helper executables start from BasePath only when their WSREC flag is
                    ' True. The Integer 0 is converted implicitly into the argument string "0".
                    Call Process.Start(BasePath & "\infostart.exe", 0)
                End If
            Case "K0K0000015"
                If WSREC.InfoJW01 = True Then
                    Call Process.Start(BasePath & "\cspJiwonDP.exe", 0)
                End If
            Case "K0K0000007"
                Call Ref.CspBojo.NhicPatientListCall(SessionUserRecord)
            Case "K0K0000008"
                Call Ref.CspBojo.NhicListCall(SessionUserRecord)
            Case "K0K0000018"
                Call Ref.CspBojo.ShowOptEval(SessionUserRecord)
            Case "K0KB000015", "간식비관리"
                Call Ref.CspHSMP.Gansik(myCon, WSREC, WKSREC, SessionUserRecord, Hwnd)
            Case "K0K0000016", "건강보험공단비급여보고"
                Call Ref.CspBojo.NhicBigupUpload(SessionUserRecord)
            Case "K0K0000017", "건강보험공단의료비용조사"
                Call Ref.CspBojo.NhicCostSurvey(SessionUserRecord)
            Case "L0L0000002"
                Call Process.Start(BasePath & "\cspSetup.exe", 0)
            Case "L0L0000003"
                ' ReloadSettings reloads the connection and the base data, then refreshes the
                ' caption of the main menu if it is open.
                ReloadSettings()
            Case "L0L0000004"
                ' The message form is shown modally, so ProgramLoad returns only after the user
                ' closes it.
                Dim f As Form = New frmMent
                f.StartPosition = FormStartPosition.CenterParent
                f.ShowDialog()
            Case "L0L0000005"
            Case "L0L0000006"
                ' Setup234 selects the card-terminal setup routine: "3" or "4" runs KOCES_Setup,
                ' "5" runs NicePayment_Setup, and "2" or any other value runs nothing.
                If WSREC.Setup234 <> "2" Then
                    If WSREC.Setup234 = "3" Or WSREC.Setup234 = "4" Then
                        Call Ref.CspCardAuth.KOCES_Setup()
                    ElseIf WSREC.Setup234 = "5" Then
                        Call Ref.CspCardAuth.NicePayment_Setup()
                    End If
                End If
            Case "L0L0000007"
            Case "L0L0000008"

            Case "L0L0000009" '청구사전점검
                preCheckLoad()

            Case "M0M0000002"
                ' The updater is started with argument "A" and is not awaited. The open main
                ' form's caption is refreshed right away.
                AutoUpdate("A")
                Application.OpenForms.OfType(Of frmMain)().FirstOrDefault()?.MenuCaption() ' 떠 있는 메인메뉴 (New frmMain, My.Forms 기본 인스턴스가 아님)
            Case "M0M0000004"
                ' The install program must be in the startup folder. If it is missing, the user is
                ' told and ProgramLoad returns early.
                Dim strFile As String = Application.StartupPath & "\cspInstall.exe"
                If File.Exists(strFile) = False Then
                    Msg("파일이 존재하지 않습니다.", MessageBoxButtons.OK, 1)
                    Return
                End If
                ProcStart(strFile, "")
            Case "M0M0000005" : Call Ref.CspKicho.DrugAdd(SessionUserRecord, 0, BasePath) '해외 의약품 추가
            Case "M0M0000006" : Call Ref.CspKicho.DrugAdd(SessionUserRecord, 1, BasePath) '해외 의약품 추가
            Case "M0M0000007"
            Case "M0M0000008"
            ' CertCopy copies the certificate folders from the shared path into the local
            ' certificate directory.
            Case "M0M0000009" : Call CertCopy()
            Case "M0M0000010"
                ' ProgramExecute returns only once no process named IFinst27 is running, so this
                ' arm can hold ProgramLoad until that process has gone.
                Call ProgramExecute(BasePath & "\의료급여자격관련설치V1.206_eClick.exe")
            Case "M0M0000012", "M0M0000011"
            Case "C0CA000026"
            ' This arm matches only the menu name. There is no code form for it.
            Case "회계연동"
                Call Ref.CspAcctInterface.AcctInterface1(SessionUserRecord)

        End Select
    End Sub

    ''' <summary>
    ''' Returns three flags in a fixed order for the reception and clinic cases. The first two need
    ''' AutoRegist and differ only in ARinterlockP ("1" or "2"), so at most one of them is True. The
    ''' third needs AutoRegist off and a non-empty CIcorpName. Example: AutoRegist True with
    ''' ARinterlockP "2" gives (False, True, False). AutoRegist False with a company name set gives
    ''' (False, False, True).
    ''' </summary>
    Private Function GetConditions() As (Boolean, Boolean, Boolean)
        Dim GoodocUse = WSREC.AutoRegist AndAlso WSREC.ARinterlockP = "1"
        Dim DdocdocUse = WSREC.AutoRegist AndAlso WSREC.ARinterlockP = "2"
        Dim MedihomeUse = Not WSREC.AutoRegist AndAlso BaseListR.실손보험청구.CIcorpName <> ""
        Return (GoodocUse, DdocdocUse, MedihomeUse)
    End Function

    ''' <summary>
    ''' Keeps the local cspUpdate.exe matched to a remote XML manifest. It downloads the manifest,
    ''' finds the row for cspUpdate.exe, and replaces the local file when that file is missing or
    ''' its version or write time differs. Every exception is swallowed by the outer Catch, so
    ''' startup carries on with whatever file is present.
    ''' </summary>
    Private Sub UpdateFileCheck(ByVal UpdateTest As Boolean)
        Try
            Dim CompareVersion As String = Application.StartupPath & "\cspUpdate.exe"

            Dim DownValue As String = ""

            Dim Downclient As New System.Net.WebClient
            ' The manifest text is decoded with code page 949 instead of the client's default
            ' encoding.
            Downclient.Encoding = System.Text.Encoding.GetEncoding(949)

            ':: 업데이트 파일을 다운로드한다.
            Using Downclient
                ' Using disposes the client once the download returns. An empty body stops the
                ' method at the next check.
                DownValue = Downclient.DownloadString("http://www.update-server.example/EMR/eClickUpdate/update.xml")
            End Using

            ':: 빈문자열이면, 실행취소
            If DownValue = "" Then Exit Sub

            ':: XML형태이므로 Datatable로 변환한다. 
            Dim DT As New DataTable
            Using XMLobj As New IO.StringReader(DownValue)
                ' ReadXml infers the table from the manifest. The steps below need the columns
                ' Path, FileVersion and LastWriteTime, and a missing one throws into the outer
                ' Catch.
                DT.ReadXml(XMLobj)
                XMLobj.Close()
            End Using

            ':: 필터링한후 반환
            Dim tDrs() As DataRow = DT.Select("Path = 'cspUpdate.exe'")

            ' Select keeps the rows whose Path is exactly cspUpdate.exe. If several rows match,
            ' only the first is used.
            If tDrs.Length > 0 Then
                Dim tDr As DataRow = tDrs(0) '다운로드 영역

                Dim DownVersion As String = Trim(tDr("FileVersion") & "")
                ' CType throws when the manifest time cannot be converted to DateTime. The check
                ' then ends without replacing the file.
                Dim DownWriteTime As DateTime = CType(tDr("LastWriteTime"), DateTime)

                Dim tFileInfo As New IO.FileInfo(CompareVersion)

                ' A missing local file counts as a version change. Otherwise the file's
                ' FileVersion must equal the trimmed manifest string exactly, character for
                ' character.
                Dim fileVersionCheck As Boolean = Not tFileInfo.Exists OrElse Not (FileVersionInfo.GetVersionInfo(CompareVersion).FileVersion = DownVersion)
                ' FileInfo returns a fixed placeholder time for a missing file, so this check also
                ' fires in that case. SetLastWriteTime below stamps the manifest time on the new
                ' file, so the next start compares equal and does not download again.
                Dim fileTimeCheck As Boolean = Not tFileInfo.LastWriteTime = DownWriteTime

                ':: 파일이 없으면 다운로드
                ':: 파일버전 다르면 다운로드
                ':: 파일 작성일자 다르면 다운로드
                If System.IO.File.Exists(CompareVersion) = False OrElse fileVersionCheck OrElse fileTimeCheck Then
                    ' The old executable is moved into DeletedFiles, not deleted. The name is
                    ' cspUpdate.exe followed by a yyyyMMddHHmmssfff timestamp, so each replacement
                    ' gets its own backup name.
                    Dim dirInfo As New IO.DirectoryInfo(Application.StartupPath & "\DeletedFiles")
                    If dirInfo.Exists = False Then
                        dirInfo.Create()
                    End If
                    Dim tPath As String = dirInfo.FullName & "\cspUpdate.exe" & Format(Date.Now, "yyyyMMddHHmmssfff")

                    Dim tIndex As Integer = 0
                    ':: 에러발생시 5회 반복 다운로드 
                    Do
                        Try
                            tIndex += 1
                            If System.IO.File.Exists(CompareVersion) = True Then
                                ' The move happens only while the local file still exists. After
                                ' the first attempt has moved it, retries only download again.
                                System.IO.File.Move(CompareVersion, tPath)
                            End If
                            My.Computer.Network.DownloadFile("http://www.update-server.example/EMR/eClickUpdate/cspUpdate.exe", CompareVersion)
                            System.IO.File.SetLastWriteTime(CompareVersion, DownWriteTime)
                            Exit Do
                        Catch ex As Exception
                            If tIndex > 5 Then Exit Do
                        End Try
                    Loop
                End If
            End If
            tDrs = Nothing
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Handles the command-line form "-emrviewer id pw path" that other programs use. Argument 1
    ''' selects the mode, and arguments 2 to 4 carry the credentials and the path. It returns True
    ''' whenever that mode is requested, even after a failed login, so Main exits instead of
    ''' starting normally. Any other first argument returns False.
    ''' </summary>
    Private Function OtherProgramRead(ByVal Arg() As String) As Boolean
        ':: 다른 프로그램에서 요청.
        ':: 프로그램 실행하면서, 인수에 명령내용을 숨겨야 한다.
        Dim ArgAt = (Function(Arr() As String, index As Integer)
                         ' ArgAt returns Nothing for an index past the end of the array, so a
                         ' short command line does not throw. A missing argument compares unequal
                         ' to "-EMRVIEWER".
                         If UBound(Arr) >= index Then
                             Return Arr(index)
                         End If
                         Return Nothing
                     End Function)

        If UCase(ArgAt(Arg, 1)) = "-EMRVIEWER" Then

            ':: EMR보기 Public Module 을 열어준다. 
            ':: ex  telteDex.exe -emrviewer id pw path
            ':: ex  0: teltedex.exe
            ':: ex  1: emrviewer
            ':: ex  2: id
            ':: ex  3: pw
            ':: ex  4: path

            BasePath = Application.StartupPath
            ' This path skips FirstLoad, so the connection is loaded here. If it fails, End
            ' terminates the process at once.
            Dim dbLoad As Boolean = DbConLoad(True)
            If dbLoad = False Then End
            ' Base data is read before the password check because this path never reaches
            ' FirstLoad's BaseListDataRead.
            BaseListDataRead()

            Dim id As String = ArgAt(Arg, 2)
            Dim tpw As String = ArgAt(Arg, 3)
            Dim tPath As String = ArgAt(Arg, 4)
            Dim LoginR As userRecord = New userRecord
            ' The credentials are checked against the 진료실 program. LoginR is passed in and then
            ' handed to the viewer.
            If New clsLogin().PasswordConfirm(LoginR, "진료실", id, tpw) Then
                ' The management class is created by reflection and called late bound, so a wrong
                ' member name fails only at run time.
                Dim obj As Object = DllReflection("cspEMRManagement.dll", "clsEMRManagement")
                obj.EMRViewer(Nothing, LoginR, tPath)

                ' The viewer form is looked up by name. If it opened, closing it ends the whole
                ' application.
                Dim targetform As Form = Application.OpenForms("frmEMRViewer")
                If Not targetform Is Nothing Then
                    AddHandler targetform.FormClosed, (Sub()
                                                           Application.Exit()
                                                       End Sub)
                    ' Application.Run needs a form to keep the message loop alive. A fully
                    ' transparent, minimized form is used so that only the viewer is visible.
                    Call Application.Run(New Form With {.Opacity = 0, .WindowState = FormWindowState.Minimized})
                End If
            Else
                Msg("아이디 혹은 비밀번호를 확인하세요.", MessageBoxButtons.OK, 1)
            End If

            Return True
        End If
        Return False
    End Function

    ''' <summary>
    ''' Reading any user setting forces the settings store to load. When that throws,
    ''' CsException.ErrorOfMySetting decides whether Main stops (True) or continues (False). With no
    ''' exception the result is False.
    ''' </summary>
    Private Function ErrorOfMySetting() As Boolean
        Try
            Dim tUpdateYmd As String = My.Settings.UpdateYmd
            Return False
        Catch ex As Exception
            Return CsException.ErrorOfMySetting(ex)
        End Try
    End Function


    ''' <summary>
    ''' Builds the global exception logger with callbacks that read the user and the workplace
    ''' number only when an error is logged, so they report whoever is logged in at that moment.
    ''' </summary>
    Private Sub AddGlobalExceptionHandler()
        Dim exInject As New cspMiddleware.Exceptions.GlobalExceptionInjector() With {
                .GetUserId = Function() CurrentUserRecord.ID,
                .GetUserName = Function() CurrentUserRecord.Name,
                .GetYkiho = Function() If(WKSREC?.ElementAtOrDefault(1).Yoyangno, "")
            }
        ' The second argument is a callback that receives a table name and runs FixReadonlyStatus
        ' on it with the fixed argument "6".
        Dim loghandler As New cspMiddleware.Exceptions.GlobalException(exInject, Sub(tableName As String) Call New ReadOnlyFixUtil().FixReadonlyStatus(tableName, "6"))
    End Sub

    Public Sub Main()
        ' The handler and Bootstrapper are set up first so that failures in later startup steps
        ' are covered. ErrorOfMySetting can then stop the program before anything else happens.
        AddGlobalExceptionHandler()
        Bootstrapper.Initialize()

        If ErrorOfMySetting() Then Return

        ' 메인메뉴 is the default name. ProgramRun treats it as the signal to show the full main menu
        ' instead of a single program.
        Dim ProName As String = "메인메뉴"
        Dim strArgs() As String = Environment.GetCommandLineArgs()

        Dim tLogin As Boolean
        Try
            Framework.Setup()

            LegacyFilesDelete()

            ' The first argument after the executable becomes the program name. OtherProgramRead
            ' handles viewer mode and returns True when Main should end.
            If strArgs.Length > 1 = True Then
                ProName = strArgs(1)
                If OtherProgramRead(strArgs) = True Then Exit Sub
            End If

            ' Exactly four items (the executable plus three arguments), with 약수가등록 and a non-empty
            ' code, select a direct launch. Argument 3 becomes the user ID, so FirstLoad skips the
            ' login dialog, and ProgramRun opens that screen with argument 2 as the code.
            If strArgs.Count = 4 Then
                If strArgs(1) = "약수가등록" And strArgs(2) <> "" Then
                    ProName = "약수가등록"
                    CurrentUserRecord.ID = strArgs(3)
                    ' If FirstLoad fails here, tLogin stays False and Main falls through to its
                    ' end without opening anything.
                    tLogin = FirstLoad(ProName)
                    If tLogin = True Then
                        ProgramRun(ProName, strArgs(2))
                        Exit Sub
                    End If
                Else
                    tLogin = FirstLoad(ProName)
                End If
            Else
                tLogin = FirstLoad(ProName)
            End If
        Catch ex As Exception
            ' Any exception during these startup steps offers a repair route. No ends the program,
            ' and Yes starts the installer in auto-install mode and then ends.
            Dim msg As String = $"메인화면 실행시도에 오류가 발생하였습니다.{vbLf}업데이트를 재시도 하시겠습니까?{vbLf}{vbLf}--오류내용--{vbLf}{ex.Message}"
            If MessageBox.Show(msg, "예시회사 (주)", MessageBoxButtons.YesNo) = DialogResult.No Then
                Return
            Else
                Start_AutoInstall()
                Return
            End If
        End Try

        If tLogin = True Then
            ' The logged-in user ID is written to a named memory-mapped entry, demon_userid, where
            ' another process on the machine can read it by that name.
            Dim DemonUserID As String = CurrentUserRecord.ID
            Call ConvenientLib.Common.MemoryMapped.MemoryMappedEx.WriteText("demon_userid", DemonUserID)

            '설문조사
            LoadSurvey()
            ' ProgramRun calls Application.Run, so Main stays here until the message loop ends.
            ProgramRun(ProName)
        End If
    End Sub

    ''' <summary>
    ''' The two department names are looked up on the calling thread. Only StartSurvey runs on a
    ''' background task, which Main does not wait for, and it reads CurrentUserRecord when the task
    ''' runs.
    ''' </summary>
    Private Sub LoadSurvey()
        Dim 소속명 = clsKicho.GetKtData("18", CurrentUserRecord.Bu, "*").myung
        Dim 설문조사소속명 = SurveyUtils.SebuMyung(CurrentUserRecord.Bu, CurrentUserRecord.Jinchal)
        Task.Run(Sub()
                     SurveyUtils.StartSurvey(CurrentUserRecord, 소속명, 설문조사소속명)
                 End Sub)
    End Sub

    ''' <summary>
    ''' Starts the installer with the argument autoinstall through the shell with the runas verb,
    ''' which asks for elevation. Nothing happens if the file is absent, and the process is not
    ''' awaited.
    ''' </summary>
    Private Sub Start_AutoInstall()
        Dim target As String = Application.StartupPath & "\cspInstall.exe"
        If File.Exists(target) = False Then Return
        Dim p As Process = New Process()
        Dim psi As ProcessStartInfo = New ProcessStartInfo(target)
        psi.Arguments = "autoinstall"
        psi.UseShellExecute = True
        psi.Verb = "runas"
        p.StartInfo = psi
        p.Start()
    End Sub

    ''' <summary>
    ''' Sets the DevExpress default font and registers the bonus skins. Any failure is ignored, so
    ''' the UI still opens with library defaults.
    ''' </summary>
    Private Sub SetDevExpressDefaultSetting()
        Try
            DevExpress.Utils.AppearanceObject.DefaultFont = New Font("굴림", 9)
            DevExpress.UserSkins.BonusSkins.Register()
        Catch
        End Try
    End Sub
    ''' <summary>
    ''' Sets the MySQL global log_bin_trust_function_creators to 1, which allows stored functions to
    ''' be created while binary logging is on. Any error is swallowed.
    ''' </summary>
    Private Sub SetMySqlVariables()
        Try
            Call My_EXECUTE(myCon, "Set Global log_bin_trust_function_creators = 1;", WSREC.DBDir)
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Removes an obsolete DLL from the startup folder. Errors are ignored, so a locked or missing
    ''' file does not stop startup.
    ''' </summary>
    Private Sub LegacyFilesDelete()
        Try
            FileDelete(Path.Combine(Application.StartupPath, "SQLite.Interop.dll"))
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Writes "Y" or "N" into cs_etc35 of the cs row with gubun 001 for this workplace number on
    ''' the cpm server. The number is escaped by SqlText.
    ''' </summary>
    Private Sub AsAuthUpdateFromCPM(NotUse As Boolean, yoyangkiho As String)
        Using cpmServer As New CsMariaServer("cpm")
            Dim sNotUse As String = If(NotUse, "Y", "N")
            Dim sql As String = $"{vbCrLf}UPDATE cs SET cs_etc35 = '{sNotUse}' WHERE cs_gubun = '001' AND cs_code = '{SqlText(yoyangkiho)}'"
            cpmServer.Execute(sql)
        End Using
    End Sub

    ''' <summary>
    ''' Finds the workplace index for today's date through DoctorSaupSeek and reads cs_testupdate
    ''' for that number on the cpm server. It returns True only when the value is "1". No row, any
    ''' other value, or an exception all give False; after a Catch the function ends without Return
    ''' and yields the Boolean default.
    ''' </summary>
    Private Function TestUploadChk() As Boolean
        Dim sql As String
        Dim dTab As DataTable
        Dim tDt As String = Date.Now.ToString("yyyyMMdd")
        Dim tIdx = DoctorSaupSeek(tDt)
        Dim YkNo As String = WKSREC(tIdx).Yoyangno
        sql = String.Format(" SELECT cs_testupdate FROM cs WHERE cs_gubun = '001' AND cs_code = '{0}' ", SqlText(YkNo))
        Try
            Using conn As New CsMariaServer("cpm")
                dTab = conn.GetDataTable(sql)
                If dTab.Rows.Count <> 0 Then
                    If dTab.Rows(0).Item("cs_testupdate") = "1" Then
                        Return True
                    Else
                        Return False
                    End If
                Else
                    Return False

                End If
            End Using
        Catch ex As Exception

        End Try

    End Function

    ''' <summary>
    '''  Legacy
    '''  Program Loading시, 첫 실행시 data에서 파일체크 부분
    ''' </summary>
    Private Function FirstLoad(ByVal ProName As String) As Boolean
        ' BasePath is fixed to the startup folder first, because later steps build paths from it.
        ' The temp and tmp folders are created if missing; rtfFileCreate writes into temp.
        BasePath = Application.StartupPath
        If System.IO.Directory.Exists(BasePath & "\temp") = False Then
            System.IO.Directory.CreateDirectory(BasePath & "\temp")
        End If
        If System.IO.Directory.Exists(BasePath & "\tmp") = False Then
            System.IO.Directory.CreateDirectory(BasePath & "\tmp")
        End If
        Dim UpdateTest As Boolean

        ' Setting 0002/148 starting with Y makes BaseTableCreate add the test tables and makes
        ' ClientUpdateCheck read versionlist_test.
        UpdateTest = IIf(Left(clientSetupRead("0002", "148"), 1) = "Y", True, False)
        ' The name is compared case-insensitively with tabletpc. A Nothing name yields Nothing,
        ' which is not equal here, so it counts as not tablet.
        Dim isTabletPC As Boolean = ProName?.ToLower() = "tabletpc"

        ' Tablet mode skips shortcut repair, client ini setup, the ODBC check and the
        ' helper-process start.
        If isTabletPC = False Then
            Change_ShortCutFiles()

            SuClientCheck()

            MySQLODBCCheck()
        End If

        If isTabletPC = False Then DemonStart()
        clsRegistry.FixBrowserVersion()
        ' A failed connection terminates the process immediately with End.
        If DbConLoad(True) = False Then
            End
            Return False
        End If

        Dim tAsUse As Boolean = False

        ' The test-upload flag is read from the cpm server before base data loads and is passed as
        ' ClientUpdateCheck's first argument.
        tAsUse = TestUploadChk()


        ' The updater executable is refreshed before ClientUpdateCheck may launch it.
        UpdateFileCheck(UpdateTest)

        ' NotUse keeps the value from before ClickAS runs. The cpm update and the failure branch
        ' use this earlier value, while As권한.NotUse is overwritten below.
        Dim NotUse As Boolean = BaseListData.As권한.NotUse
        ' tDate holds WKSREC(1).Yoyangno, and that is the value ClickAS.Check and
        ' AsAuthUpdateFromCPM receive.
        Dim tDate As String = WKSREC(1).Yoyangno

        ' The order matters: the server variable, UI defaults, missing databases, base tables and
        ' then base data. That way the tables exist before BaseListDataRead reads them.
        SetMySqlVariables()

        SetDevExpressDefaultSetting()

        DataBaseCreate()

        BaseTableCreate(UpdateTest)

        BaseListDataRead()

        Try
            ' NoData marks the service off, sends the earlier NotUse to the cpm server and stops
            ' startup. Success marks the service on and skips the update check. Any other result
            ' also marks it on but runs ClientUpdateCheck, which stops startup once an update has
            ' been launched.
            Dim result = New ClickAS().Check(tDate)
            Select Case result
                Case ClickAS.Result.NoData
                    BaseListData.As권한.NotUse = True
                    AsAuthUpdateFromCPM(NotUse, tDate)
                    Return False
                Case ClickAS.Result.Success
                    BaseListData.As권한.NotUse = False
                Case Else
                    BaseListData.As권한.NotUse = False
                    If ClientUpdateCheck(tAsUse, UpdateTest, isTabletPC) = False Then
                        Return False
                    End If
            End Select
        Catch ex As Exception
            '버전업했을시 메인프로그램이 로딩되지않는다는 오류가 발생하여 문제 확인전까지 일단 로그만 남김
            LogUtils.Save(ex.ToString())
            ' If ClickAS throws, the error is logged. Startup continues unless the service was
            ' already marked off before the check, in which case the user is told and startup
            ' stops.
            If NotUse = True Then
                Msg("프로그램 실행에 실패하였습니다." & vbCrLf & " 담당자와 통화하시길 바랍니다.", MessageBoxButtons.OK, 1)
                Return False
            End If
        End Try

        COMNAME = My.Computer.Name
        ' The machine name and the IP that ComputerIPSeek resolves for it are stored in shared
        ' fields before any login.
        COMIP = ComputerIPSeek(COMNAME)

        If isTabletPC = True Then
            ' Tablet mode logs in under the name TabletPC and then returns False, so Main never
            ' calls ProgramRun for it.
            LogIn("TabletPC", CurrentUserRecord, 2, "", "", True)
            Return False
        Else
            Dim manualWare = New Manual.ManualMiddleWare(Manual.SetupKind.telteDex)
            manualWare.Setup()
            ' The optional installers and table alterations run only on the normal path, after
            ' base data is loaded and before the login dialog.
            InstallProgramCheck()

            AlterTable()

            ' On the direct 약수가등록 launch, Main has already set CurrentUserRecord.ID, so login is
            ' skipped. Every other launch is decided by LogIn in mode 2.
            If ProName = "약수가등록" AndAlso CurrentUserRecord.ID <> "" Then
                Return True
            Else
                Return LogIn(ProName, CurrentUserRecord, 2, "", "", False)
            End If

        End If
    End Function

    ''' <summary>
    ''' Builds one CREATE DATABASE statement for each of the seven schemas that dataBaseExist
    ''' reports missing. They are joined by line breaks and run in a single call against the mysql
    ''' schema. Example: if only emrlog and exam are missing, the batch is "CREATE DATABASE emrlog;"
    ''' followed by "CREATE DATABASE IF NOT EXISTS exam;". Nothing runs when all seven exist.
    ''' </summary>
    Private Sub DataBaseCreate()
        Dim sqlPattern As String = ""
        Dim lft As String = ""

        If dataBaseExist("emr") = False Then
            lft = "CREATE DATABASE emr;"
            ' The If puts no line break before the first statement. Each later statement is
            ' appended on a new line.
            sqlPattern = If(Trim(sqlPattern) = "", lft, sqlPattern & vbCrLf & lft)
        End If

        If dataBaseExist("emrlog") = False Then
            lft = "CREATE DATABASE emrlog;"
            sqlPattern = If(Trim(sqlPattern) = "", lft, sqlPattern & vbCrLf & lft)
        End If

        If dataBaseExist("b2n") = False Then
            lft = "CREATE DATABASE b2n;"
            sqlPattern = If(Trim(sqlPattern) = "", lft, sqlPattern & vbCrLf & lft)
        End If

        If dataBaseExist("cs2002log") = False Then
            lft = "CREATE DATABASE cs2002log;"
            sqlPattern = If(Trim(sqlPattern) = "", lft, sqlPattern & vbCrLf & lft)
        End If

        If dataBaseExist("consultdb") = False Then
            lft = "CREATE DATABASE consultdb;"
            sqlPattern = If(Trim(sqlPattern) = "", lft, sqlPattern & vbCrLf & lft)
        End If

        If dataBaseExist("exam") = False Then
            lft = "CREATE DATABASE IF NOT EXISTS exam;"
            sqlPattern = If(Trim(sqlPattern) = "", lft, sqlPattern & vbCrLf & lft)
        End If

        If dataBaseExist("examlog") = False Then
            lft = "CREATE DATABASE IF NOT EXISTS examlog;"
            sqlPattern = If(Trim(sqlPattern) = "", lft, sqlPattern & vbCrLf & lft)
        End If

        If Trim(sqlPattern) <> "" Then
            Call My_EXECUTE(myCon, sqlPattern, "mysql")
        End If
    End Sub

    ''' <summary>
    ''' 메인메뉴 runs frmMain as the application's main form. Any other name opens inside a hidden host
    ''' form instead. ProgramLoad receives the host's handle, and a one-second timer exits the
    ''' application once the host is the only open form.
    ''' </summary>
    Private Sub ProgramRun(ProName As String, Optional YsCode As String = "")
        If ProName = "메인메뉴" Then
            Application.Run(New frmMain())
        Else
            Dim tEmptyForm = New Form With {
                .Name = "emptyform",
                .WindowState = FormWindowState.Minimized,
                .ShowInTaskbar = False
            } '크기 0으로는 Focus이벤트 발생하지않음
            ' Reading tEmptyForm.Handle creates the window handle before Application.Run, so
            ' ProgramLoad already has a valid value to pass on as Hwnd.
            ProgramLoad(ProName, ProName, "", "", "", CInt(tEmptyForm.Handle), "", YsCode)
            Dim focusChk = New Timer With {.Interval = 1000}
            AddHandler focusChk.Tick, Sub(s, e)
                                          Dim CrntFrmList = Application.OpenForms
                                          ' Example: while a program form opened by ProgramLoad is
                                          ' still open, OpenForms has two entries and the timer
                                          ' keeps waiting. When that form closes, only emptyform
                                          ' remains and the application exits. A program that
                                          ' opens nothing ends the application on the first tick.
                                          If CrntFrmList.Count = 1 AndAlso CrntFrmList(0).Name = "emptyform" Then Application.Exit()
                                      End Sub
            focusChk.Start()
            Application.Run(tEmptyForm)
        End If
    End Sub

    ''' <summary>
    '''  Legacy
    ''' </summary>
    Private Sub SuClientCheck()
        ' Makes sure eSetup.ini names a base path, asking through frmBasePath when it is empty.
        ' Only when SuClient.ini is absent from the startup folder does it copy the file from that
        ' base path and convert it.
        Dim SuebuFileName As String
        Dim SuebuPath As String
        Dim pSuebuPath As String

        SuebuFileName = Application.StartupPath & "\" & "eSetup.ini"
        SuebuPath = Trim(IniFile_Read(SuebuFileName, "eClick", "BasePath"))
        If SuebuPath = "" Then
            Dim frm = New frmBasePath
            frm.ShowDialog()
            ' The path is read again after the modal dialog closes, so whatever the dialog wrote
            ' into eSetup.ini is used for the copy.
            SuebuPath = Trim(IniFile_Read(SuebuFileName, "eClick", "BasePath"))
        End If

        SuebuFileName = Application.StartupPath & "\SuClient.ini"
        If File.Exists(SuebuFileName) = False Then
            If File.Exists(SuebuFileName) = False Then
                ' File.Copy throws when the source file is missing. Nothing here catches it, so
                ' the exception reaches Main's Catch, which offers the repair install.
                File.Copy(SuebuPath & "\SuClient.ini", SuebuFileName)
            End If

            ' Only a copied file whose 0002/05 is "3" is converted. 05 becomes "4", keys 106 and
            ' 150 get fixed values, and the 03 path is moved to its parent folder plus eBackup.
            If IniFile_Read(SuebuFileName, "0002", "05") = "3" Then
                Call IniFile_Write(SuebuFileName, "0002", "05", "4")
                Call IniFile_Write(SuebuFileName, "0002", "106", "3106")
                Call IniFile_Write(SuebuFileName, "0002", "150", "V00010001")

                pSuebuPath = IniFile_Read(SuebuFileName, "0002", "03")
                If pSuebuPath <> "" Then
                    ' Example: "D:\data\backup" becomes "D:\data\eBackup". A value without any
                    ' backslash becomes just "eBackup", because LastIndexOf returns -1 and
                    ' Substring(0, 0) is empty.
                    Call IniFile_Write(SuebuFileName, "0002", "03", pSuebuPath.Substring(0, pSuebuPath.LastIndexOf("\") + 1) & "eBackup")
                End If

                ' Install markers 01 to 07 are cleared in the new file. Because 03 and 06 are
                ' among them, InstallProgramCheck tries those installers again on this client.
                If IniFile_Read(SuebuFileName, "설치프로그램", "01") <> "" Then
                    Call IniFile_Write(SuebuFileName, "설치프로그램", "01", "")
                End If
                If IniFile_Read(SuebuFileName, "설치프로그램", "02") <> "" Then
                    Call IniFile_Write(SuebuFileName, "설치프로그램", "02", "")
                End If
                If IniFile_Read(SuebuFileName, "설치프로그램", "03") <> "" Then
                    Call IniFile_Write(SuebuFileName, "설치프로그램", "03", "")
                End If
                If IniFile_Read(SuebuFileName, "설치프로그램", "04") <> "" Then
                    Call IniFile_Write(SuebuFileName, "설치프로그램", "04", "")
                End If
                If IniFile_Read(SuebuFileName, "설치프로그램", "05") <> "" Then
                    Call IniFile_Write(SuebuFileName, "설치프로그램", "05", "")
                End If
                If IniFile_Read(SuebuFileName, "설치프로그램", "06") <> "" Then
                    Call IniFile_Write(SuebuFileName, "설치프로그램", "06", "")
                End If
                If IniFile_Read(SuebuFileName, "설치프로그램", "07") <> "" Then
                    Call IniFile_Write(SuebuFileName, "설치프로그램", "07", "")
                End If

            End If
        End If

    End Sub

    ''' <summary>
    '''  Legacy
    ''' </summary>
    Private Sub BaseTableCreate(ByVal UpdateTest As Boolean)
        Dim tableList As List(Of CreateTableRecord) = New List(Of CreateTableRecord)

        For Each Tname In {"authlog", "baselist", "suga", "me", "loginacclog", "versionlist", "programlist", "versionlist_test", "versionlist_hptest", "programlist_test", "proupdateclient"}
            ' And binds tighter than OrElse. versionlist_test and programlist_test are therefore
            ' added only when UpdateTest is True, and every other name is always added.
            If Tname <> "versionlist_test" AndAlso Tname <> "programlist_test" OrElse UpdateTest Then
                tableList.Add(New CreateTableRecord(WSREC.DBDir, Tname))
            End If
        Next

        ' All listed tables are created in the configured schema in one call. baselistlog is then
        ' created in cs2002log, which DataBaseCreate has already ensured exists.
        TableCreate(myCon, tableList)
        Call TableCreate(myCon, "", "cs2002log", "baselistlog")
    End Sub

    ''' <summary>
    '''  Legacy
    ''' </summary>
    Private Sub Change_ShortCutFiles()
        ' Refreshes shortcuts in three steps: ClickTalkLib's own shortcuts, a Startup-folder link
        ' to cspClickDemon.exe when that link is missing, and the RemoteClient desktop links. The
        ' first failure skips the remaining steps silently.
        Try

            ClickTalkLib.Instance.ShortCutSetting()


            If IO.File.Exists(Environment.GetFolderPath(Environment.SpecialFolder.Startup) & "\cspClickDemon.lnk") = False Then ':: 윈도우 시작 폴더에 클릭데몬 바로가기 만들기
                CreateShortcut(Application.StartupPath, "cspClickDemon.exe", "cspClickDemon.lnk", Environment.SpecialFolder.Startup)
            End If

            Change_ShortCutFiles_Remote()

        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Scans the all-users and current-user desktops for .lnk files. Any link whose target file is
    ''' named remoteclient.exe, in any case, in another folder is retargeted to RemoteClient.exe in
    ''' the startup folder.
    ''' </summary>
    Private Sub Change_ShortCutFiles_Remote()
        Dim pubPath As String = Environment.GetFolderPath(Environment.SpecialFolder.CommonDesktopDirectory)
        Dim currentPath As String = Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory)

        Dim matchCheck As Action(Of String) = Sub(dirPath As String)
                                                  Dim tDirInfo = New DirectoryInfo(dirPath)
                                                  Dim fileList = tDirInfo.GetFiles("*.lnk")
                                                  For Each tFiInfo As FileInfo In fileList
                                                      Dim Controller = New ShortcutController(tFiInfo.FullName)
                                                      Try
                                                          Dim TargetPath As String = Controller.TargetPath
                                                          ' A Nothing target gives Nothing here, and VB
                                                          ' compares Nothing equal to "", so links without a
                                                          ' target are skipped too. Finally still disposes the
                                                          ' controller when Continue For leaves the iteration.
                                                          If TargetPath?.Trim = "" Then Continue For
                                                          Dim oldFileInfo = New FileInfo(TargetPath)
                                                          If oldFileInfo.Name?.ToLower = "remoteclient.exe" Then
                                                              If oldFileInfo.DirectoryName <> Application.StartupPath Then
                                                                  Controller.TargetPath = IO.Path.Combine(Application.StartupPath, "RemoteClient.exe")
                                                                  Controller.Save()
                                                              End If
                                                          End If
                                                      Finally
                                                          Controller.Dispose()
                                                      End Try
                                                  Next
                                              End Sub
        matchCheck(pubPath)
        matchCheck(currentPath)

    End Sub

    ''' <summary>
    ''' Replaces a shortcut whose target lies outside the startup folder with a new shortcut on the
    ''' common desktop under the same name. The executable is chosen by how the old target path ends
    ''' or by the shortcut's name. Files that are not .lnk, and any error, are ignored.
    ''' </summary>
    Private Sub ChangeShortCutFiles(ByVal LinkFilename As String, ByVal ShortcutName As String)
        Try
            If LinkFilename.ToLower().EndsWith(".lnk") Then
                Using Controller = New ShortcutController(LinkFilename)
                    Dim TargetPath As String = Controller.TargetPath
                    If Path.GetDirectoryName(TargetPath) <> Application.StartupPath Then
                        Dim Use As Boolean = True

                        ' Use is set to True and never changed, so each Use = test reduces to the
                        ' condition on its right. The first branch that matches wins.
                        If Use = TargetPath.EndsWith("ED834A-9B2C-47CE-A43C-51360758A4C0}\_0A043C66A5849A8C9B70BD.exe") OrElse Use = (UCase(ShortcutName) = "ECLICK.LNK") Then
                            ' The old link is deleted before the new one is created, and the same
                            ' ShortcutName is reused, so the desktop label stays the same.
                            File.Delete(LinkFilename)
                            CreateShortcut(Application.StartupPath, "telteDex.exe", ShortcutName, Environment.SpecialFolder.CommonDesktopDirectory)
                        ElseIf Use = TargetPath.EndsWith("{6AED834A-9B2C-47CE-A43C-51360758A4C0}\_CFB2A29199F734D1B119F8.exe") OrElse Use = (UCase(ShortcutName) = "ECLICK 환경설정.LNK") Then
                            File.Delete(LinkFilename)
                            CreateShortcut(Application.StartupPath, "cspSetup.exe", ShortcutName, Environment.SpecialFolder.CommonDesktopDirectory)
                        ElseIf Use = TargetPath.EndsWith("{6AED834A-9B2C-47CE-A43C-51360758A4C0}\_EFD27E6460F84538DEB931.exe") OrElse Use = (UCase(ShortcutName) = "원격지원요청.EXE.LNK") Then
                            File.Delete(LinkFilename)
                            CreateShortcut(Application.StartupPath, "RemoteClient.exe", ShortcutName, Environment.SpecialFolder.CommonDesktopDirectory)
                        End If
                    End If
                End Using
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Closes any window titled eClick Demon, then starts cspClickDemon.exe with durstart and the
    ''' ClickTalkLib service. When suclient.ini 0002/77 is Y, every running ClientProxy process is
    ''' killed and the proxy is restarted from Program Files if it is there.
    ''' </summary>
    Public Sub DemonStart()
        '기존 데몬 종료
        FindWindowClose(Nothing, "eClick Demon")

        commandExecute(Application.StartupPath & "\cspClickDemon.exe", "durstart")
        ClickTalkLib.Instance.Start()

        If UCase(IniFile_Read(Application.StartupPath & "\suclient.ini", "0002", "77")) = "Y" Then
            Dim exeName As String = My.Computer.FileSystem.SpecialDirectories.ProgramFiles & "\SoftForum\ClientProxy\ClientProxy.exe"
            Try
                Dim PrA() As Process = Process.GetProcessesByName("ClientProxy")
                Dim inet As Integer
                ' UBound of an empty process array is -1, so the loop does not run when no proxy
                ' is running. A failed Kill ends the loop through the Catch.
                For inet = 0 To UBound(PrA)
                    PrA(inet).Kill()
                Next inet

            Catch ex As Exception
            End Try

            ' The Integer 0 is converted implicitly into the argument string "0".
            If File.Exists(exeName) = True Then System.Diagnostics.Process.Start(exeName, 0)
        End If


    End Sub

    Private Sub MessageBoxTextReg()
    End Sub


    Private Sub MySQLODBCCheck()
        ' The bundled connector setup runs only when the MySQL ODBC 3.51 connector is not found
        ' among installed applications and the setup file is in the startup folder.
        If ApplicationExists("Mysql Connector/ODBC 3.51") = False Then
            If File.Exists(Application.StartupPath & "\MySqlOdbc3.51.12Setup.exe") Then Call ProcessStart(Application.StartupPath & "\MySqlOdbc3.51.12Setup.exe", False)
        End If

    End Sub

    Private Sub Update_Start(Optional ByVal AllDownLoad As Boolean = False, Optional ByVal isTabletPC As Boolean = False, Optional ByVal DirectUpdateBool As Boolean = False)
        Dim FullPath As String = Application.StartupPath & "\cspUpdate.exe"

        If File.Exists(FullPath) Then
            Dim Version As String = FileVersionInfo.GetVersionInfo(FullPath).FileVersion
            Dim param As String = ""
            If AllDownLoad = True AndAlso Version >= "1.0.1.11" Then
                param = "ALL"
            ElseIf Version >= "1.0.1.0" Then
                param = If(isTabletPC, "TabletPC", "C2")
                If param = "C2" And DirectUpdateBool Then param = "C3"
            End If
            Dim p As New Process
            p.StartInfo.FileName = FullPath
            p.StartInfo.Arguments = param
            p.StartInfo.UseShellExecute = True
            ' The runas verb asks for elevation. The process is started without waiting, and
            ' nothing happens when cspUpdate.exe is absent.
            p.StartInfo.Verb = "runas"
            p.Start()
        End If

    End Sub

    ''' <summary>
    ''' Returns True the first time it runs on a calendar day and records that day in the user
    ''' setting UpdateYmd, so later calls on the same day return False. Example: if UpdateYmd holds
    ''' yesterday's yyyyMMdd, the call returns True and saves today's value.
    ''' </summary>
    Private Function MustOnUpdate() As Boolean
        Dim setting = New My.MySettings()
        Dim nowYmd As String = Date.Now.ToString("yyyyMMdd")
        Dim change As Boolean = setting.UpdateYmd <> nowYmd
        If change Then
            setting.UpdateYmd = nowYmd
            setting.Save()
        End If
        Return change
    End Function

    ''' <summary>
    ''' Looks in versionlist, or versionlist_test, for versions above the client's own (SuClient
    ''' 0002/150) up to WSREC.Setup59. If any exist and an update is started, it exits the
    ''' application, closes the connection and returns False, so FirstLoad stops. If the user
    ''' declines, it jumps to nextStep and returns True, so startup continues. Versions compare as
    ''' strings in SQL: with local V00010001 and Setup59 V00010003, a row V00010002 triggers.
    ''' </summary>
    Private Function ClientUpdateCheck(ByVal HpUpdateTest As Boolean, ByVal ClickUpdateTest As Boolean, Optional ByVal isTabletPC As Boolean = False) As Boolean
        Dim sql As String
        Dim drows As DataTable
        Dim sNumber As String = IniFile_Read(Application.StartupPath & "\SuClient.ini", "0002", "150")
        Dim sDTubName As String = IIf(ClickUpdateTest, "versionlist_test", "versionlist")
        ' MustOnUpdate is called before the query, so the day is marked as used even when no
        ' update exists.
        Dim isMustOnUpdate = MustOnUpdate()
        sql = " Select 1 FROM " & sDTubName & " WHERE vl_version > '" & SqlText(sNumber) & "' " &
              " AND vl_version <= '" & SqlText(WSREC.Setup59) & "' "
        drows = My_SELECT(myCon, sql, "")
        If drows.Rows.Count > 0 Then
            If isTabletPC Then
                Dim question = "업데이트가 존재합니다." & vbCrLf & "업데이트를 진행하시겠습니까?"
                If CsMsg.Show("업데이트", question, "예", "아니오", Nothing, 0) <> frmMessageBox.CsMessageResult.ButtonA Then
                    GoTo nextStep
                End If
                Update_Start(isTabletPC:=isTabletPC)
            Else
                ' On a non-tablet client the first start of the day skips the question and updates
                ' straight away. Later starts that day ask Yes/No.
                If isMustOnUpdate Then
                    Msg($"1일 1회 필수적으로 업데이트를 진행합니다.{vbCrLf & vbCrLf}확인을 누르면 업데이트 진행됩니다.!!")
                    Update_Start(isTabletPC:=isTabletPC, DirectUpdateBool:=True)
                Else
                    If Msg("업데이트가 존재합니다." & vbCrLf & "eClick과 관련된 모든 프로그램이 종료됩니다." & vbCrLf & "업데이트하시겠습니까?", MessageBoxButtons.YesNo, 1) = DialogResult.Yes Then
                        Update_Start(isTabletPC:=isTabletPC, DirectUpdateBool:=True)
                    Else
                        GoTo nextStep
                    End If
                End If
            End If
            drows.Dispose()
            ' Application.Exit only ends message loops and closes forms. This method still returns
            ' False, and FirstLoad then returns False, so Main never reaches ProgramRun.
            Application.Exit()
            If myCon IsNot Nothing Then
                If myCon.Ping Then myCon.Close()
                myCon.Dispose()
            End If
            Return False
        End If
nextStep:
        drows.Dispose()
        Return True
    End Function

    ''' <summary>
    ''' The administration menus pass at once: usrAuthSetting gives full rights and tUser becomes
    ''' the current ID. For other programs, the session takes the current user record. ADMINISTRATOR
    ''' gets full rights, and any other user's result comes from authReadFromID for this program.
    ''' </summary>
    Private Function LoginAuthority_Form(ByVal Program As String, Optional ByRef tUser As String = "", Optional ByRef disLogin As String = "", Optional ByVal mainLogin As Boolean = False, Optional ByVal Etc1 As String = "") As Boolean
        Select Case Program
            Case "데이타백업", "데이타복구", "데이타이동", "사용자관리", "프로그램관리", "환경설정", "환경설정 Reset", "진료안내멘트등록", "카드체크기 설정",
                 "프로그램업데이트", "프로그램재설치", "A/S계약", "공단공인인증성복사", "의료급여자격관련설치", "DUR설치", "공단공인인증서저장"
                tUser = CurrentUserRecord.ID
                usrAuthSetting(SessionUserRecord)
                Return True
        End Select
        DllReflection("cspLogin.dll", "clsLogin")

        SessionUserRecord = New userRecord
        SessionUserRecord = CurrentUserRecord
        If SessionUserRecord.ID = "ADMINISTRATOR" Then
            usrAuthSetting(SessionUserRecord)
            Return True
        Else
            ' Assigning to the function name sets the return value. The function then clears usrR
            ' before it exits.
            LoginAuthority_Form = authReadFromID(SessionUserRecord, Program, True)
            tUser = SessionUserRecord.ID
            usrR = Nothing
        End If
    End Function

    ''' <summary>
    '''  Legacy
    '''  후에 cspModCommon Update후 삭제에정
    ''' </summary>
    Friend Sub ReloadSettings()
        ' Reloads the connection with DbConLoad(False) and rereads base data. The ?. call does
        ' nothing when no frmMain is open, as in a single-program launch.
        DbConLoad(False)
        BaseListDataRead()
        Application.OpenForms.OfType(Of frmMain)().FirstOrDefault()?.MenuCaption() ' 떠 있는 메인메뉴 (New frmMain, My.Forms 기본 인스턴스가 아님)
    End Sub

    ''' <summary>
    '''  Legacy
    '''  후에 cspModCommon Update후 삭제에정
    ''' </summary>
    Private Sub AutoUpdate(Optional ByVal ReSetting As String = "")
        ' Starts cspUpdate.exe in a normal window with ReSetting as its arguments and does not
        ' wait for it. ProgramLoad's M0M0000002 passes "A".
        Dim UpdateArg As New ProcessStartInfo(Application.StartupPath & "\cspUpdate.exe")
        UpdateArg.Arguments = ReSetting
        UpdateArg.WindowStyle = ProcessWindowStyle.Normal
        If ReSetting <> "" Then
            UpdateArg.Arguments = ReSetting
        End If

        System.Diagnostics.Process.Start(UpdateArg)

    End Sub

    Private Sub CertCopy()
        Dim DiV As String
        Dim DoV As String

        ' Setup33 is joined directly to NPKI, so it must already end with a path separator. Both
        ' NPKI and NPKI\KICA must exist, or the user is told and nothing is copied.
        DiV = WSREC.Setup33 & "NPKI"

        If Directory.Exists(DiV) = False Then
            MsgBox("인증서를 공유폴더에 복사한후에 복사할 수 있습니다.!!")
            Exit Sub
        End If

        DiV = WSREC.Setup33 & "NPKI\KICA"
        If Directory.Exists(DiV) = False Then
            MsgBox("인증서를 공유폴더에 복사한후에 복사할 수 있습니다.!!")
            Exit Sub
        End If

        DoV = certDirSeek() & "\NPKI\KICA"

        If Directory.Exists(DoV) = False Then Call Directory.CreateDirectory(DoV)

        ' The local target depends on certDirSeek. Passing True to CopyDirectory overwrites files
        ' that already exist there.
        My.Computer.FileSystem.CopyDirectory(DiV, DoV, True)

        MsgBox("건강보험공단 공인인증서가 복사되었습니다.!!")


    End Sub

    ''' <summary>
    ''' A version value of 6 from the late-bound call into cspcommon.dll selects the user profile's
    ''' AppData\Locallow. Any other value returns the Program Files folder.
    ''' </summary>
    Public Function certDirSeek() As String
        Dim lRetVal As Long

        lRetVal = DllReflection("cspcommon.dll", "clspublic").getWindowsVersion()


        If lRetVal = 6 Then
            certDirSeek = Environ("UserProfile") & "\AppData\Locallow"
        Else : certDirSeek = Environ("ProgramFiles")
        End If


    End Function

    Public Sub AlterTable()
        ' Errors from GRANTUpdate are ignored. Handling is reset before the Kicho update, so a
        ' failure in mainUpdateCall propagates to the caller.
        On Error Resume Next

        Dim modTable As New TableInsert
        Call modTable.GRANTUpdate()

        On Error GoTo 0

        Dim D_object As Object
        D_object = DllReflection("cspKicho.dll", "clsKicho")
        D_object.mainUpdateCall()
        D_object = Nothing


    End Sub

    ''' <summary>
    ''' Creates the nt table, then alters it, each in its own Try. When the table already exists,
    ''' the CREATE fails and is logged, but the ALTER is still attempted. An ALTER on an
    ''' already-altered table is logged the same way.
    ''' </summary>
    Public Sub ntCreate()
        Dim sqlPattern As String

        ':: 시스템 공지사항 관리
        Try
            sqlPattern = " CREATE TABLE nt ( "
            sqlPattern = sqlPattern & " nt_ymd VARCHAR(8) NOT NULL, "
            sqlPattern = sqlPattern & " nt_time VARCHAR(8) NOT NULL, "
            sqlPattern = sqlPattern & " nt_title VARCHAR(60) DEFAULT ' ', "
            sqlPattern = sqlPattern & " nt_neyong TEXT, "
            sqlPattern = sqlPattern & " nt_gubun CHAR(1) DEFAULT ' ', "
            sqlPattern = sqlPattern & " nt_exe VARCHAR(60) DEFAULT ' ', "
            sqlPattern = sqlPattern & " nt_etc1 VARCHAR(60) DEFAULT ' ', "
            sqlPattern = sqlPattern & " nt_etc2 VARCHAR(60) DEFAULT ' ', "
            sqlPattern = sqlPattern & " nt_etc3 VARCHAR(60) DEFAULT ' ', "
            sqlPattern = sqlPattern & " PRIMARY KEY ( nt_ymd , nt_time )) "

            Call My_EXECUTE(myCon, sqlPattern, WSREC.DBDir)
        Catch ex As Exception
            ErrLog("telteDex", "ntCreate Procedure error", ex.Message & vbCrLf & sqlPattern, True)
        End Try

        Try
            sqlPattern = ""
            sqlPattern = " ALTER TABLE nt "
            sqlPattern = sqlPattern & " MODIFY nt_title VARCHAR(255) DEFAULT ' ', "
            sqlPattern = sqlPattern & " ADD nt_fileetc VARCHAR(255) DEFAULT ' ' AFTER nt_exe, "
            sqlPattern = sqlPattern & " ADD nt_filename VARCHAR(255) DEFAULT ' ' AFTER nt_exe, "
            sqlPattern = sqlPattern & " ADD nt_index VARCHAR(1) DEFAULT '0' AFTER nt_exe, "
            sqlPattern = sqlPattern & " ADD nt_notice TEXT AFTER nt_exe, "
            ' All four new columns are placed AFTER nt_exe one after another, so they end up in
            ' reverse order of listing: nt_exe, nt_notice, nt_index, nt_filename, nt_fileetc.
            sqlPattern = sqlPattern & " ADD INDEX ntIndex1 ( nt_index, nt_ymd, nt_time ) "

            Call My_EXECUTE(myCon, sqlPattern, WSREC.DBDir)
        Catch ex As Exception
            Call ErrLog2(ex.Message & vbCrLf & sqlPattern, True)
        End Try
    End Sub

    ''' <summary>
    ''' Reads the service end date from setup row 00/100 as eight digits YYYYMMDD, formats it with
    ''' Format(Val, "0000-00-00") and compares it with today. Yes on any prompt opens the contract
    ''' screen through the COM class prjAs.clsAs.
    ''' </summary>
    Public Sub AsCheck()
        Dim sql As String
        Dim drows As DataTable
        Dim tDtS As String
        Dim tDtD As DateTime
        Dim tDtDiff As Long
        Dim AsString As String

        tDtS = ""

        tDtD = Date.Today

        sql = " SELECT su_value FROM setup "
        sql = sql & " WHERE su_kwamok = '00' "
        sql = sql & " AND su_no = '100' "
        drows = My_SELECT(myCon, sql, WSREC.DBDir)
        If drows.Rows.Count > 0 Then
            tDtS = drows.Rows(0).Item("su_value") & ""
        End If
        drows = Nothing
        ' An empty value or one that is not a date fails IsDate, and no prompt is shown.
        If IsDate(Format(Val(tDtS), "0000-00-00")) Then
            tDtS = Format(Val(tDtS), "0000-00-00")
            tDtDiff = DateDiff("d", tDtS, tDtD)
            ' DateDiff is today minus the end date, so days before expiry are negative. Prompts
            ' appear only at exactly -30, -25, -20, -15, -10, -5 and 0, and on every day after
            ' expiry. A value such as -12 falls through without a prompt.
            If tDtDiff >= -30 Then
                Select Case tDtDiff
                    Case -30
                        If MsgBox("A/S계약만료 30일전 입니다. A/S계약을 하시겠습니까?", vbYesNo, "Example Co") = vbNo Then
                        Else
                            Dim clsA As Object
                            clsA = CreateObject("prjAs.clsAs", "")
                            clsA.AsContract(myCon, AsString)
                        End If
                    Case -25
                        If MsgBox("A/S계약만료 25일전 입니다. A/S계약을 하시겠습니까?", vbYesNo, "Example Co") = vbNo Then
                        Else
                            Dim clsA As Object
                            clsA = CreateObject("prjAs.clsAs", "")
                            clsA.AsContract(myCon, AsString)
                        End If
                    Case -20
                        If MsgBox("A/S계약만료 20일전 입니다. A/S계약을 하시겠습니까?", vbYesNo, "Example Co") = vbNo Then
                        Else
                            Dim clsA As Object
                            clsA = CreateObject("prjAs.clsAs", "")
                            clsA.AsContract(myCon, AsString)
                        End If
                    Case -15
                        If MsgBox("A/S계약만료 15일전 입니다. A/S계약을 하시겠습니까?", vbYesNo, "Example Co") = vbNo Then
                        Else
                            Dim clsA As Object
                            clsA = CreateObject("prjAs.clsAs", "")
                            clsA.AsContract(myCon, AsString)
                        End If
                    Case -10
                        If MsgBox("A/S계약만료 10일전 입니다. A/S계약을 하시겠습니까?", vbYesNo, "Example Co") = vbNo Then
                        Else
                            Dim clsA As Object
                            clsA = CreateObject("prjAs.clsAs", "")
                            clsA.AsContract(myCon, AsString)
                        End If
                    Case -5
                        If MsgBox("A/S계약만료 5일전 입니다. A/S계약을 하시겠습니까?", vbYesNo, "Example Co") = vbNo Then
                        Else
                            Dim clsA As Object
                            clsA = CreateObject("prjAs.clsAs", "")
                            clsA.AsContract(myCon, AsString)
                        End If
                    Case 0
                        If MsgBox("A/S계약만료일 입니다. A/S계약을 하시겠습니까?", vbYesNo, "Example Co") = vbNo Then
                        Else
                            Dim clsA As Object
                            clsA = CreateObject("prjAs.clsAs", "")
                            clsA.AsContract(myCon, AsString)
                        End If
                    Case Is > 0
                        If MsgBox("A/S계약이 만료되었습니다. A/S계약을 하시겠습니까?", vbYesNo, "Example Co") = vbNo Then
                        Else
                            Dim clsA As Object
                            clsA = CreateObject("prjAs.clsAs", "")
                            clsA.AsContract(myCon, AsString)
                        End If
                End Select

            End If
        End If

    End Sub

    ''' <summary>
    ''' Runs a WMI query on win32_process for an exact process name, with backslashes and quotes
    ''' escaped for the query text. The result is True when at least one process matches.
    ''' </summary>
    Public Function ProcessExist(ByVal sExe As String) As Boolean
        Dim wmiService As Object
        Dim colProcesses As Object
        Dim sEXE_Chk As String

        wmiService = GetObject("winmgmts:")
        sEXE_Chk = " SELECT * FROM win32_process "
        sEXE_Chk = sEXE_Chk & vbLf & " WHERE name = '" & Replace(Replace(sExe, "\", "\\"), "'", "\'") & "' "
        colProcesses = wmiService.execquery(sEXE_Chk)

        If colProcesses.Count > 0 Then
            ProcessExist = True
        Else
            ProcessExist = False
        End If


    End Function

    ''' <summary>
    ''' Runs each optional installer once, using the 설치프로그램 section of SuClient.ini as markers. Keys
    ''' 03, 06, 09 and 12 store the name of what was installed, and a marker equal to the expected
    ''' name skips that step. On Error Resume Next makes any failing statement continue with the
    ''' next one.
    ''' </summary>
    Private Sub InstallProgramCheck()
        On Error Resume Next
        Dim FilePath As String
        Dim FishPath As String
        Dim Section As String
        Dim sGubun As String

        FilePath = BasePath & "\SuClient.ini"
        Section = "설치프로그램"
        sGubun = IniFile_Read(FilePath, "0002", "104")
        ' A value left in 0002/104 is moved into marker 03, and 104 is then cleared.
        If Trim(sGubun) <> "" Then
            Call IniFile_Write(FilePath, Section, "03", sGubun)
            Call IniFile_Write(FilePath, "0002", "104", "")
        End If
        sGubun = IniFile_Read(FilePath, Section, "03")
        ' The medical-aid installer runs only when Setup159 and Setup160 are both non-empty and
        ' marker 03 is not already its name, compared case-insensitively.
        If Trim(WSREC.Setup159) <> "" And Trim(WSREC.Setup160) <> "" Then
            If Trim(sGubun) = "" Or UCase(Trim(sGubun)) <> "의료급여자격관련설치V1.206" Then
                FishPath = BasePath & "\의료급여자격관련설치V1.206_eClick.exe"
                If File.Exists(FishPath) = True Then
                    sGubun = "의료급여자격관련설치V1.206"
                    Dim objInstall As New 의료급여자격확인설치

                    objInstall.Install()
                    Call IniFile_Write(FilePath, Section, "03", sGubun)
                End If
            End If
        End If

        ' ChurbangPrtProg is read by position: character 15 must be Y in any case, and character
        ' 17 must be "2".
        If UCase(Mid(WSREC.ChurbangPrtProg, 15, 1)) = "Y" And Mid(WSREC.ChurbangPrtProg, 17, 1) = "2" Then
            sGubun = IniFile_Read(FilePath, Section, "06")
            If Trim(sGubun) = "" Or UCase(sGubun) <> UCase("KT바코드설치") Then
                FishPath = BasePath & "\KT바코드설치.exe"
                If File.Exists(FishPath) = True Then
                    Call ProgramExecute(FishPath)
                    Call IniFile_Write(FilePath, Section, "06", UCase("KT바코드설치"))
                End If
            End If

        End If

        If UCase(WSREC.Setup30) = "Y" Then
            sGubun = IniFile_Read(FilePath, Section, "09")
            If Trim(sGubun) = "" Or UCase(sGubun) <> UCase("CertInstall") Then
                FishPath = BasePath & "\CertInstall.exe"
                If File.Exists(FishPath) = True Then
                    Call ProgramExecute(FishPath)
                    Call IniFile_Write(FilePath, Section, "09", UCase("CertInstall"))
                End If
            End If

        End If

        ' The agent check may ask the user a question, and it runs only when UseChuna is Y and
        ' HanbangYn is True.
        If UCase(WSREC.UseChuna) = "Y" And WSREC.HanbangYn = True Then
            hiraEFormAgentCheck(FilePath, Section)
        End If

        If Directory.Exists(InstallDirectory) = False Then Directory.CreateDirectory(InstallDirectory)
        nhicMediConnInstallCheck()

        ' UCase turns the Boolean AutoRegist into "TRUE" or "FALSE", which converts back to the
        ' same Boolean for the If. Each of the four files is downloaded only when it is missing
        ' from the startup folder.
        If UCase(WSREC.AutoRegist) Then
            Dim dll As String = "gdbridge.dll"
            Dim ctrl As String = "gdcontroller.exe"
            Dim notice As String = "gdnotice.exe"
            Dim teamviewer As String = "TeamViewerQS.exe"
            For Each targetFile As String In {dll, ctrl, notice, teamviewer}
                FishPath = Application.StartupPath & "\" & targetFile
                Dim targetInfo = New FileInfo(FishPath)
                If targetInfo.Exists = False Then
                    IxneNex_HTTPDownLoad("http://www.update-server.example/EMR/InstallProgram/goodoc/" & targetFile, FishPath)
                End If
            Next
        End If

        ' These two run on every normal start and decide for themselves whether anything needs
        ' installing.
        JinryoInfoInstall()
        CertInstall()
        On Error GoTo 0
    End Sub

    Private Sub nhicMediConnInstallCheck()
        ' When setting 0002/152 starts with Y: if neither application entry is installed, the
        ' setup is fetched into InstallDirectory when missing and then started. Otherwise the
        ' program at the fixed path is started unless a process with that name is already running.
        If UCase(Microsoft.VisualBasic.Left(clientSetupRead("0002", "152"), 1)) = "Y" Then
            Dim FishPath As String = $"{InstallDirectory}\MediConn_Setup.exe"
            Dim targetPath As String = "c:\MediConn\MediConn.exe"
            If ApplicationExists("MediConn 2.0.0.22") = False And ApplicationExists("MediConnSetup") = False Then
                FishPath = $"{InstallDirectory}\MediConn_Setup.exe"
                If File.Exists(FishPath) = False Then
                    IxneNex_HTTPDownLoad("http://www.update-server.example/EMR/InstallProgram/MediConn_Setup.exe", FishPath)
                End If
                If File.Exists(FishPath) = True Then
                    ProcStart(FishPath, "")
                End If
            Else
                If Not ProcessExist("MediConn.exe") Then
                    ProcStart(targetPath, "")
                End If
            End If
        End If
    End Sub

    Private Sub FileDelete(ByVal filePath As String)
        ' CsFile.Delete performs the removal. LegacyFilesDelete and JinryoInfoInstall call this
        ' with paths that may not exist.
        Dim target = New CsFile(filePath)
        target.Delete()
    End Sub

    ''' <summary>
    '''     Legacy
    ''' </summary>
    Friend Sub JinryoInfoInstall(Optional DirectInstall As Boolean = False)
        ' Returns at once unless YoungsuPrt is exactly "Y". Two older installer files are removed
        ' from InstallDirectory before the current one is checked.
        If WSREC.YoungsuPrt <> "Y" Then Return
        If DirectInstall = False AndAlso Directory.Exists(InstallDirectory) = False Then Directory.CreateDirectory(InstallDirectory)
        Dim ProgramDir As String = Application.StartupPath & "\Resources\hvl-1.0.1"
        Dim ProgramPath As String = ProgramDir & "\hvl.exe"
        '10/18 이전 2020년 진료정보교류사업 설치 프로그램 삭제
        FileDelete(Path.Combine(InstallDirectory, "진료정보교류사업(eClick)_2020.exe"))
        FileDelete(Path.Combine(InstallDirectory, "진료정보교류사업(eClick)_New.exe"))

        Dim FileName As String = $"진료정보교류사업(eClick)_20220708.exe"
        Dim TargetFullPath As String = Path.Combine(InstallDirectory, FileName)

        ' The current installer is downloaded again and started when the installed hvl.exe or the
        ' cached installer is missing. DirectInstall repeats this even when both files exist.
        If (Not File.Exists(ProgramPath)) Or (Not File.Exists(TargetFullPath)) Or DirectInstall Then
            IxneNex_HTTPDownLoad($"http://www.update-server.example/EMR/InstallProgram/{FileName}", TargetFullPath)
            System.Diagnostics.Process.Start(TargetFullPath)
        End If
    End Sub

    Public Sub CertInstall(Optional DirectInstall As Boolean = False)
        ' AndAlso binds tighter than OrElse, so DirectInstall alone is enough. Otherwise Setup30
        ' must be Y and smartcmsctl.dll must be absent from the system folder.
        If DirectInstall OrElse UCase(WSREC.Setup30) = "Y" AndAlso Not File.Exists(Environment.GetFolderPath(Environment.SpecialFolder.System) & "\smartcmsctl.dll") Then
            Dim SmartCMS_2_1_7_0 As String = InstallDirectory & "\SmartCMS_2.1.7.0.exe"
            Dim TSToolkit_2_0_7_0 As String = InstallDirectory & "\TSToolkit_2.0.7.0.exe"
            Dim sk_ct2010New As String = InstallDirectory & "\sk_ct2010New.exe"

            Dim certCheckInstall As Action(Of String, String, Boolean) = Sub(FullPath As String, FileName As String, install As Boolean)
                                                                             If (Not File.Exists(FullPath)) Then
                                                                                 IxneNex_HTTPDownLoad($"http://www.update-server.example/EMR/InstallProgram/cert/{FileName}", FullPath)
                                                                             End If
                                                                             If install AndAlso File.Exists(FullPath) Then ProcStart(FullPath, "", ProcessWindowStyle.Normal)
                                                                         End Sub
            ' The three setup programs are downloaded when missing and then started. The seven
            ' DLLs in the loop below are only downloaded into the startup folder and never run.
            certCheckInstall(SmartCMS_2_1_7_0, "SmartCMS_2.1.7.0.exe", True)
            certCheckInstall(TSToolkit_2_0_7_0, "TSToolkit_2.0.7.0.exe", True)
            certCheckInstall(sk_ct2010New, "sk_ct2010New.exe", True)

            For Each sysFile As String In {"CSM_Client.dll", "CSM_ClientVB.dll", "nsldap32v11.dll", "SKComdCM.dll", "SKComdEM.dll", "SKComdIF.dll", "SKComdSC.dll"}
                Dim FullPath As String = Path.Combine(Application.StartupPath, sysFile)
                certCheckInstall(FullPath, sysFile, False)
            Next
        End If
    End Sub

    Public Sub PreCheckInstall()
        Dim PreCheckFileInstall As Action(Of String) = Sub(filePath As String)
                                                           If File.Exists(filePath) Then
                                                               ProcStart(filePath, "", ProcessWindowStyle.Normal)
                                                           End If
                                                       End Sub
        ' Site "1" downloads two DLLs into the startup folder and setup.exe into InstallDirectory,
        ' and starts only setup.exe. Site "2" downloads and starts one setup program. Any other
        ' value does nothing. These downloads run even when the file already exists.
        Select Case WSREC.preCheckSite
            Case "1"
                For Each FileName As String In {"borlndmm.dll", "SCHECK.dll", "setup.exe"}
                    Dim installFunction As Boolean = FileName = "setup.exe"
                    Dim FullPath As String = If(installFunction, $"{InstallDirectory}\{FileName}", $"{Application.StartupPath}\{FileName}")
                    IxneNex_HTTPDownLoad($"http://www.update-server.example/EMR/InstallProgram/smartcheck/{FileName}", FullPath)
                    If installFunction Then PreCheckFileInstall(FullPath)
                Next
            Case "2"
                Dim FileName As String = "PreCheckSetup.exe"
                Dim FullPath As String = $"{InstallDirectory}\{FileName}"
                IxneNex_HTTPDownLoad($"http://www.update-server.example/EMR/InstallProgram/precheck/{FileName}", FullPath)
                PreCheckFileInstall(FullPath)
            Case Else
        End Select
    End Sub

    Private Sub hiraEFormAgentCheck(ByVal setFile As String, ByVal Section As String)
        Dim nFile As String
        Dim jRtn As Integer


        ' The question appears only when c:\hira\hiraiea does not exist and marker 12 is empty.
        ' Any stored value, DISAGREE or an installed name, suppresses it.
        If Dir("c:\hira\hiraiea", vbDirectory) = "" Then
            nFile = IniFile_Read(setFile, Section, "12")
            If Trim(nFile) <> "" Or UCase(nFile) = "DISAGREE" Then
            Else
                jRtn = MsgBox("심평원 Agent 프로그램이 설치되어있지 않습니다." & vbCrLf & "추나요법을 심평원으로 제출하시려면 설치하셔야 합니다.!!" & vbCrLf & vbCrLf & "심평원 Agent 프로그램을 설치하시겠습니까?" & vbCrLf & vbCrLf & "   Yes => 설치" & vbCrLf & "   No => 설치안함" & vbCrLf & "   Cancel => 취소", vbYesNoCancel, "예시회사 (주)")
                ' Cancel stores nothing, so the question returns on the next start. No stores
                ' DISAGREE so it is never asked again, and Yes installs.
                If jRtn = vbCancel Then
                    Exit Sub
                ElseIf jRtn = vbNo Then
                    Call IniFile_Write(setFile, Section, "12", "DISAGREE")
                Else
                    hiraEFormAgentInstall()
                End If
            End If
        End If
    End Sub

    Public Sub hiraEFormAgentInstall()
        Dim PresentFile As String
        Dim pFile As String
        Dim sFile As String
        Dim tFile As String
        Dim dFile As String
        Dim jFile As String

        ' Downloads the installer into StartupPath\InstallProgram and runs it through
        ' ProgramExecute. Marker 12 is written only if c:\hira\hiraiea exists afterwards, so a
        ' failed install asks again on the next start.
        PresentFile = "hira_iea_setup_20221014"
        pFile = Application.StartupPath & "\InstallProgram"
        If Dir(pFile, vbDirectory) = "" Then
            MkDir(pFile)
        End If
        dFile = "c:\hira\hiraiea"
        sFile = Application.StartupPath & "\SuClient.ini"
        tFile = "설치프로그램"
        jFile = $"{PresentFile}.exe"
        pFile = pFile & "\" & jFile

        IxneNex_HTTPDownLoad($"http://www.update-server.example/EMR/InstallProgram/{jFile}", pFile)
        If File.Exists(pFile) Then
            Call ProgramExecute(pFile)
            If Directory.Exists(dFile) Then
                Call IniFile_Write(sFile, tFile, "12", UCase(PresentFile))
            End If
        End If
    End Sub

    Public Sub hieInstallCheck()
        Dim pFile As String
        Dim dpFile As String
        Dim jhPgm As String

        pFile = Application.StartupPath & "\Resources"
        ' Nothing happens when the Resources folder is absent. Otherwise the installer runs when
        ' dll_version.ini is missing or its version is not V2.3.3, and a warning is shown when the
        ' installer file itself is missing.
        If Dir(pFile, vbDirectory) = "" Then
        Else
            dpFile = pFile & "\dll_version.ini"
            If Dir(dpFile, vbNormal) = "" OrElse UCase(IniFile_Read(dpFile, "Dll Version", "Version")) <> "V2.3.3" Then
                jhPgm = Application.StartupPath & "\진료정보교류사업.exe"
                If Dir(jhPgm, vbNormal) = "" Then
                    Call MsgBox("진료정보교류사업 설치프로그램이 없습니다.!!" & vbCrLf & vbCrLf & "업데이트를 확인하세요.!!", vbInformation, "진료정보교류사업")
                Else
                    Call ProgramExecute(jhPgm)
                End If
            End If
        End If
    End Sub

    Public Sub ProgramExecute(ByVal Program As String)
        ' Starts the program, then loops until no process named IFinst27 exists. It returns
        ' immediately if none is running, whatever program was started.
        Call System.Diagnostics.Process.Start(Program)

        Do
            If System.Diagnostics.Process.GetProcessesByName("IFinst27").Length = 0 Then
                Exit Do
            End If
        Loop
    End Sub

    Public Function clientIPSeek(ByVal eComputer As String) As String
        ' LOCALHOST resolves eComputer. A value that is not numeric once its dots are removed is
        ' treated as a host name and resolved. A dotted numeric value is returned unchanged as the
        ' address.
        Select Case UCase(WSREC.UserDir)
            Case "LOCALHOST"
                clientIPSeek = ComputerIPSeek(eComputer)
            Case Else
                If IsNumeric(Replace(WSREC.UserDir, ".", "")) = False Then
                    clientIPSeek = ComputerIPSeek(WSREC.UserDir)
                Else
                    clientIPSeek = WSREC.UserDir
                End If
        End Select
    End Function

    Private Function disLoginSeek(ByVal Program As String) As Boolean
        ' Returns False for the listed clinical screens and True for any other trimmed name.
        Select Case Trim(Program)
            Case "접수실", "수납등록", "병실현황판", "제증명", "한방진료비납입확인서", "진료실" _
                    , "한방진료실", "병동등록", "장기요양점검표", "한방병동등록" _
                    , "약국", "주사실", "검사실", "물리치료실", "방사선실" _
                    , "방사선판독실", "수술실", "영양실"
                disLoginSeek = False
            Case Else
                disLoginSeek = True
        End Select
    End Function

    Public Function LoginAuthority(ByVal Program As String, Optional ByRef tUser As String = "", Optional ByRef disLogin As String = "", Optional ByVal mainLogin As Boolean = False, Optional ByVal Etc1 As String = "") As Boolean
        Dim loginObj As New clsLogin
        Msg("LoginAuthority")

        ' With PassYn on, Setup121 of M and no main-menu login, the session takes the current user
        ' record and clsLogin.LoginAuth decides. Otherwise Etc1 "N" grants access without a
        ' dialog, and any other Etc1 runs LogIn in mode 0. With PassYn off, access is granted and
        ' tUser is cleared.
        If WSREC.PassYn = True Then
            Select Case UCase(WSREC.Setup121)
                Case "M"
                    Msg("LoginAuthority_M_1")
                    If Trim(WSREC.Setup121) = "M" And mainLogin = True Then
                    Else
                        Msg("LoginAuthority_M_2")
                        SessionUserRecord = New userRecord
                        SessionUserRecord = CurrentUserRecord
                        Msg("LoginAuthority_M_3")
                        LoginAuthority = loginObj.LoginAuth(WSREC, myCon, SessionUserRecord, Program)
                        Msg("LoginAuthority_M_4")
                        loginObj = Nothing
                        tUser = SessionUserRecord.ID
                        usrR = Nothing
                        Exit Function
                    End If
            End Select
            If Etc1 <> "N" Then
                LoginAuthority = LogIn(Program, SessionUserRecord, 0, "", "", False) : tUser = SessionUserRecord.ID : usrR = Nothing
            Else
                LoginAuthority = True
            End If
        Else : tUser = "" : SessionUserRecord = Nothing : SessionUserRecord.ID = "" : usrAuthSetting(SessionUserRecord) : LoginAuthority = True
        End If
    End Function

    Public Function openTimeSeek() As Boolean
        Dim nHour As String
        Dim nMinute As String
        Dim BunHakInput As Boolean
        Dim openTimer As String

        ' Returns False without asking anything when LocalSeek finds no qualifying workplace.
        If LocalSeek() = False Then openTimeSeek = False : Exit Function

        BunHakInput = False

        ' The stored time must have four digits once colons are removed, with hour 00-23 and
        ' minute 00-59. Example: "8:30" has three digits and is rejected, while "08:30" gives hour
        ' 08 and minute 30. An hour out of range leaves BunHakInput False, as it was set above.
        If IsNumeric(Replace(WSREC.Setup5, ":", "")) And Len(Replace(WSREC.Setup5, ":", "")) = 4 Then
            openTimer = Replace(WSREC.Setup5, ":", "")
            nHour = Left(openTimer, 2)
            nMinute = Mid(openTimer, 3, 2)
            If Val(nHour) >= 0 And Val(nHour) <= 23 Then
                If Val(nMinute) >= 0 And Val(nMinute) <= 59 Then
                    BunHakInput = True
                Else
                    BunHakInput = False
                End If
            End If
        Else
            BunHakInput = False
        End If

        If BunHakInput = False Then
            Do
                ' InputBox returns "" on Cancel, which fails the digit test, so the loop repeats
                ' until a valid time is typed.
                openTimer = InputBox("개문시각을 입력하세요(24시각제).!!(Ex. 08:30)", "개문시각입력", "")

                If IsNumeric(Replace(openTimer, ":", "")) And Len(Replace(openTimer, ":", "")) = 4 Then
                    openTimer = Replace(openTimer, ":", "")
                    nHour = Left(openTimer, 2)
                    nMinute = Mid(openTimer, 3, 2)
                    If Val(nHour) >= 0 And Val(nHour) <= 23 Then
                        If Val(nMinute) >= 0 And Val(nMinute) <= 59 Then
                            Exit Do
                        End If
                    End If
                End If
            Loop

            WSREC.Setup5 = Replace(openTimer, ":", "")

            Dim sql As String
            sql = " UPDATE setup SET "
            ' Val("0830") drops the leading zero to give 830, and Format with "00:00" pads it back
            ' to "08:30". That is how the time is stored in setup row 00/058.
            sql = sql & vbLf & " su_value = '" & Format(Val(openTimer), "00:00") & "' "
            sql = sql & vbLf & " WHERE su_kwamok = '00' "
            sql = sql & vbLf & " AND su_no = '058' "
            Call My_EXECUTE(myCon, sql, WSREC.DBDir)
        End If
        openTimeSeek = True
    End Function

    Private Function LocalSeek() As Boolean
        Dim i As Long
        Dim ny As Boolean

        ny = False
        ' The scan starts at index 1, so slot 0 is never checked. It stops at the first entry with
        ' a number whose kSetup10 is L or C and whose kSetup11 is Y, all compared
        ' case-insensitively.
        For i = 1 To UBound(WKSREC)
            With WKSREC(i)
                If Trim(.Yoyangno) <> "" Then
                    If (UCase(.kSetup10) = "L" Or UCase(.kSetup10) = "C") And UCase(.kSetup11) = "Y" Then
                        ny = True
                        Exit For
                    End If
                End If
            End With
        Next i

        LocalSeek = ny

    End Function

    Private Function SqlText(ByVal value As String) As String
        ' Backslashes are doubled first, then single quotes, for MySQL string literals. Example:
        ' a'b\c becomes a''b\\c.
        Return Replace(Replace(value, "\", "\\"), "'", "''")
    End Function

    ''' <summary>
    '''  Legacy
    ''' </summary>
    Public Sub SetupSave(ByVal Kwamok As String, ByVal SuNO As String, ByVal Value As String)
        ' Updates the single setup row identified by kwamok and number. All three values pass
        ' through SqlText.
        Dim sql As String
        sql = " UPDATE setup SET "
        sql = sql & " su_value = '" & SqlText(Value) & "' "
        sql = sql & " WHERE su_kwamok = '" & SqlText(Kwamok) & "' "
        sql = sql & " AND su_no = '" & SqlText(SuNO) & "' "
        Call My_EXECUTE(myCon, sql, WSREC.DBDir)
    End Sub

    Public Function noticeReadFromAuto(ByVal nhAuto As Double, ByRef nthR As NoticeHospRecord, Optional ByVal ColumnSql As String = "") As Boolean
        Dim noticeSql As String
        Dim noticedTable As DataTable
        Dim redingColumn As String

        ' Without ColumnSql the default list is used. That list does not include blobexists1-3, so
        ' those flags stay False unless the caller selects them.
        If ColumnSql = "" Then
            redingColumn = vbCrLf & "                nh_auto, nh_ymd, nh_date, nh_title, nh_notice, nh_noticertf, nh_noticeimage,  " & vbCrLf &
                "                nh_file1, nh_file2, nh_file3, nh_etc1, nh_etc2, nh_etc3, " & vbCrLf &
                "                nh_extension1, nh_extension2, nh_extension3, nh_blob1, nh_blob2, nh_blob3"
        Else : redingColumn = ColumnSql
        End If

        noticeSql = vbCrLf & "            SELECT {0}  " & vbCrLf &
                    "            FROM noticehosp " & vbCrLf &
                    "            WHERE nh_auto = {1} "
        ' nhAuto is inserted by String.Format, so a whole-number Double such as 15 appears as 15
        ' in the WHERE clause.
        noticeSql = String.Format(noticeSql, redingColumn, nhAuto)

        noticedTable = My_SELECT(myCon, noticeSql, WSREC.DBDir)
        ' When no row matches, the function returns False and nthR is left as the caller passed
        ' it.
        If noticedTable.Rows.Count = 0 Then
            noticedTable.Dispose()
            Return False
        End If

        Dim drow = noticedTable.Rows(0)
        nthR = noticeReadFromRs(drow)

        noticedTable.Dispose() : noticedTable = Nothing
        Return True
    End Function


    Public Function noticeReadFromRs(dRc As DataRow) As NoticeHospRecord
        Dim nthR As NoticeHospRecord
        ' readValue returns Nothing for a column missing from the row, so a partial ColumnSql
        ' leaves those fields empty instead of throwing. Text fields are trimmed, and blob fields
        ' turn DBNull into Nothing.
        Dim readValue As Func(Of String, Object) = Function(ColumnName As String)
                                                       If dRc.Table.Columns.Contains(ColumnName) = True Then Return dRc(ColumnName)
                                                       Return Nothing
                                                   End Function

        nthR = Nothing
        nthR.Auto = readValue("nh_auto")
        nthR.Ymd = Trim(readValue("nh_ymd") & "")
        nthR.nDate = Trim(readValue("nh_date") & "")
        nthR.Title = Trim(readValue("nh_title") & "")
        nthR.Notice = Trim(readValue("nh_notice") & "")
        nthR.noticeRTF = Trim(readValue("nh_noticertf") & "")
        nthR.noticeBlob = If(IsDBNull(readValue("nh_noticeimage")), Nothing, readValue("nh_noticeimage"))

        nthR.File1 = Trim(readValue("nh_file1") & "")
        nthR.File2 = Trim(readValue("nh_file2") & "")
        nthR.File3 = Trim(readValue("nh_file3") & "")
        nthR.Etc1 = Trim(readValue("nh_etc1") & "")
        nthR.Etc2 = Trim(readValue("nh_etc2") & "")
        nthR.Etc3 = Trim(readValue("nh_etc3") & "")
        nthR.Extension1 = Trim(readValue("nh_extension1") & "")
        nthR.Extension2 = Trim(readValue("nh_extension2") & "")
        nthR.Extension3 = Trim(readValue("nh_extension3") & "")
        nthR.Blob1 = If(IsDBNull(readValue("nh_blob1")), Nothing, readValue("nh_blob1"))
        nthR.Blob2 = If(IsDBNull(readValue("nh_blob2")), Nothing, readValue("nh_blob2"))
        nthR.Blob3 = If(IsDBNull(readValue("nh_blob3")), Nothing, readValue("nh_blob3"))
        nthR.BlobExists1 = Trim(readValue("blobexists1") & "") = "1"
        nthR.BlobExists2 = Trim(readValue("blobexists2") & "") = "1"
        nthR.BlobExists3 = Trim(readValue("blobexists3") & "") = "1"

        nthR.noticeFile = ""
        ' Etc1 is passed as the compression flag: "1" makes rtfFileCreate decompress the blob
        ' before writing it.
        If nthR.noticeBlob IsNot Nothing Then nthR.noticeFile = rtfFileCreate(nthR.noticeBlob, nthR.Etc1)

        ' A file stored as a blob, or flagged as existing, keeps its bare name. Otherwise the path
        ' is Setup33, then notice\, then the name. Example: File1 a.pdf with no blob and Setup33
        ' S:\share\ gives S:\share\notice\a.pdf.
        If nthR.File1 <> "" Then nthR.filePath1 = If(nthR.BlobExists1 = True OrElse nthR.Blob1 IsNot Nothing, nthR.File1, Trim(WSREC.Setup33) & "notice\" & nthR.File1)
        If nthR.File2 <> "" Then nthR.filePath2 = If(nthR.BlobExists2 = True OrElse nthR.Blob2 IsNot Nothing, nthR.File2, Trim(WSREC.Setup33) & "notice\" & nthR.File2)
        If nthR.File3 <> "" Then nthR.filePath3 = If(nthR.BlobExists3 = True OrElse nthR.Blob3 IsNot Nothing, nthR.File3, Trim(WSREC.Setup33) & "notice\" & nthR.File3)

        Return nthR

    End Function

    ''' <summary>
    ''' Holds one noticehosp row. noticeFile and filePath1-3 are derived in noticeReadFromRs rather
    ''' than read from columns.
    ''' </summary>
    Public Structure NoticeHospRecord
        Public Auto As Integer
        Public Ymd As String
        Public nDate As String
        Public Title As String
        Public Notice As String
        Public noticeRTF As String
        Public noticeImage As String
        Public noticeFile As String
        Public noticeBlob() As Byte
        Public File1 As String
        Public File2 As String
        Public File3 As String
        Public filePath1 As String
        Public filePath2 As String
        Public filePath3 As String
        Public Etc1 As String
        Public Etc2 As String
        Public Etc3 As String
        Public Blob1() As Byte
        Public Blob2() As Byte
        Public Blob3() As Byte
        Public Extension1 As String
        Public Extension2 As String
        Public Extension3 As String
        Public BlobExists1 As Boolean
        Public BlobExists2 As Boolean
        Public BlobExists3 As Boolean

    End Structure

    ''' <summary>
    '''  Legacy
    ''' </summary>
    Public Function rtfFileCreate(ByVal noticeBlob() As Byte, Optional ByVal Compressed As String = "") As String
        Dim sFile As String

        ' A Nothing blob returns "". Otherwise the bytes go to the fixed file temp\notice.rtf,
        ' which each call overwrites, so only the latest notice is kept there.
        If noticeBlob Is Nothing = True Then rtfFileCreate = "" : Exit Function

        sFile = Application.StartupPath & "\temp\notice.rtf"
        If File.Exists(sFile) Then Call File.Delete(sFile)

        ':: 압축된 형태로 만들어 졌는가?
        If Trim(Compressed) = "1" Then
            ' "1" means the blob is compressed. Any other flag writes the bytes as they are.
            Call DecompressFile_FromByte(noticeBlob, sFile)
        Else
            Call File.WriteAllBytes(sFile, noticeBlob)
        End If

        rtfFileCreate = sFile

    End Function

    Public Function nhAutoSeek(ByVal Ymd As String) As Double
        Dim sql As String
        Dim Table As DataTable

        ' LAST_INSERT_ID() reports this connection's last auto-increment value, not a column of
        ' the row. The result is that value when a row for Ymd exists, and 0 when none does.
        sql = " SELECT LAST_INSERT_ID() AS nhauto FROM noticehosp "
        sql = sql & " WHERE nh_ymd = '" & SqlText(Ymd) & "' "
        sql = sql & " LIMIT 1 "
        Table = My_SELECT(myCon, sql, WSREC.DBDir)
        If Table.Rows.Count = 0 Then
            nhAutoSeek = 0
        Else
            ' DataRow looks up the name nhAuto case-insensitively, so it finds the column aliased
            ' nhauto.
            nhAutoSeek = Table.Rows(0).Item("nhAuto")
        End If

        Table = Nothing

    End Function

    Friend Sub IRChuga_20150601()
        Dim sql As String
        Dim Dt As DataTable

        ' Runs only when all four irpc tables exist and irpcroot already has code 1701 with 피하주사.
        ' Each REPLACE INTO overwrites any row that collides on a unique key instead of failing.
        If TableExist(myCon, "", WSREC.DBDir, "irpcroot", False) = True Then
            If TableExist(myCon, "", WSREC.DBDir, "irpckind", False) = True Then
                If TableExist(myCon, "", WSREC.DBDir, "irpcvolm", False) = True Then
                    If TableExist(myCon, "", WSREC.DBDir, "irpcpart", False) = True Then
                        sql = " SELECT * FROM irpcroot "
                        sql = sql & " WHERE vcncode = '1701' "
                        sql = sql & " AND vcnrotcode = '피하주사' "
                        Dt = My_SELECT(myCon, sql, WSREC.DBDir)
                        If Dt.Rows.Count = 0 Then
                        Else
                            sql = " REPLACE INTO irpckind  ( vcncode, vcnname, vcntime, vcntmename ) VALUES ('0603', '일본뇌염(베로세포 유래)', '1', '1차(기초)' ) "
                            Call My_EXECUTE(myCon, sql, WSREC.DBDir)

                            sql = " REPLACE INTO irpckind  ( vcncode, vcnname, vcntime, vcntmename ) VALUES ('0603', '일본뇌염(베로세포 유래)', '2', '2차(기초)' ) "
                            Call My_EXECUTE(myCon, sql, WSREC.DBDir)

                            sql = " REPLACE INTO irpckind  ( vcncode, vcnname, vcntime, vcntmename ) VALUES ('0603', '일본뇌염(베로세포 유래)', '3', '3차(기초)' ) "
                            Call My_EXECUTE(myCon, sql, WSREC.DBDir)

                            sql = " REPLACE INTO irpckind  ( vcncode, vcnname, vcntime, vcntmename ) VALUES ('0603', '일본뇌염(베로세포 유래)', '4', '4차(추가)' ) "
                            Call My_EXECUTE(myCon, sql, WSREC.DBDir)

                            sql = " REPLACE INTO irpckind  ( vcncode, vcnname, vcntime, vcntmename ) VALUES ('0603', '일본뇌염(베로세포 유래)', '5', '5차(추가)' ) "
                            Call My_EXECUTE(myCon, sql, WSREC.DBDir)

                            sql = " REPLACE INTO irpckind  ( vcncode, vcnname, vcntime, vcntmename ) VALUES ('0502', 'MR', '2', '2차' ) "
                            Call My_EXECUTE(myCon, sql, WSREC.DBDir)

                            sql = " REPLACE INTO irpckind  ( vcncode, vcnname, vcntime, vcntmename ) VALUES ('0503', '홍역', '2', '2차' ) "
                            Call My_EXECUTE(myCon, sql, WSREC.DBDir)

                            sql = " REPLACE INTO irpckind  ( vcncode, vcnname, vcntime, vcntmename ) VALUES ('1701', '황열', '1', '1회' ) "
                            Call My_EXECUTE(myCon, sql, WSREC.DBDir)

                            sql = " REPLACE INTO irpcvolm ( vcncode, vcnvolm, sttage, endage ) VALUES ('0603', '0.25ml', '0', '35') "
                            Call My_EXECUTE(myCon, sql, WSREC.DBDir)

                            sql = " REPLACE INTO irpcvolm ( vcncode, vcnvolm, sttage, endage ) VALUES ('0603', '0.5ml', '36', '9999') "
                            Call My_EXECUTE(myCon, sql, WSREC.DBDir)

                            sql = " REPLACE INTO irpcvolm ( vcncode, vcnvolm, sttage, endage ) VALUES ('0902', '0.25ml', '0', '35') "
                            Call My_EXECUTE(myCon, sql, WSREC.DBDir)

                            sql = " REPLACE INTO irpcvolm ( vcncode, vcnvolm, sttage, endage ) VALUES ('0902', '0.5ml', '36', '9999') "
                            Call My_EXECUTE(myCon, sql, WSREC.DBDir)

                            sql = " REPLACE INTO irpcpart ( vcncode, vcnprtcode, sttage, endage ) VALUES ('0102', '상박외측중앙부', '0', '99' ) "
                            Call My_EXECUTE(myCon, sql, WSREC.DBDir)

                            sql = " REPLACE INTO irpcpart ( vcncode, vcnprtcode, sttage, endage ) VALUES ('0301', '상완외측면', '1', '99' ) "
                            Call My_EXECUTE(myCon, sql, WSREC.DBDir)

                            sql = " REPLACE INTO irpcpart ( vcncode, vcnprtcode, sttage, endage ) VALUES ('0402', '상완외측면', '1', '99' ) "
                            Call My_EXECUTE(myCon, sql, WSREC.DBDir)

                            sql = " REPLACE INTO irpcpart ( vcncode, vcnprtcode, sttage, endage ) VALUES ('0501', '대퇴부전외측', '0', '0' ) "
                            Call My_EXECUTE(myCon, sql, WSREC.DBDir)

                            sql = " REPLACE INTO irpcpart ( vcncode, vcnprtcode, sttage, endage ) VALUES ('0502', '대퇴부전외측', '0', '0' ) "
                            Call My_EXECUTE(myCon, sql, WSREC.DBDir)

                            sql = " REPLACE INTO irpcpart ( vcncode, vcnprtcode, sttage, endage ) VALUES ('0503', '대퇴부전외측', '0', '0' ) "
                            Call My_EXECUTE(myCon, sql, WSREC.DBDir)

                            sql = " REPLACE INTO irpcpart ( vcncode, vcnprtcode, sttage, endage ) VALUES ('0504', '대퇴부전외측', '0', '0' ) "
                            Call My_EXECUTE(myCon, sql, WSREC.DBDir)

                            sql = " REPLACE INTO irpcpart ( vcncode, vcnprtcode, sttage, endage ) VALUES ('0601', '대퇴부전외측', '0', '0' ) "
                            Call My_EXECUTE(myCon, sql, WSREC.DBDir)

                            sql = " REPLACE INTO irpcpart ( vcncode, vcnprtcode, sttage, endage ) VALUES ('0602', '대퇴부전외측', '0', '0' ) "
                            Call My_EXECUTE(myCon, sql, WSREC.DBDir)

                            sql = " REPLACE INTO irpcpart ( vcncode, vcnprtcode, sttage, endage ) VALUES ('0603', '상완외측면', '1', '99' ) "
                            Call My_EXECUTE(myCon, sql, WSREC.DBDir)

                            sql = " REPLACE INTO irpcpart ( vcncode, vcnprtcode, sttage, endage ) VALUES ('0603', '대퇴부전외측', '0', '0' ) "
                            Call My_EXECUTE(myCon, sql, WSREC.DBDir)

                            sql = " REPLACE INTO irpcpart ( vcncode, vcnprtcode, sttage, endage ) VALUES ('0901', '비강', '99', '99' ) "
                            Call My_EXECUTE(myCon, sql, WSREC.DBDir)

                            sql = " REPLACE INTO irpcpart ( vcncode, vcnprtcode, sttage, endage ) VALUES ('1701', '삼각근', '0', '99' ) "
                            Call My_EXECUTE(myCon, sql, WSREC.DBDir)

                            sql = " REPLACE INTO irpcroot  ( vcncode, vcnrotcode ) VALUES ( '0603', '피하주사' ) "
                            Call My_EXECUTE(myCon, sql, WSREC.DBDir)

                            sql = " REPLACE INTO irpcroot  ( vcncode, vcnrotcode ) VALUES ( '0901', '분사주사' ) "
                            Call My_EXECUTE(myCon, sql, WSREC.DBDir)

                            sql = " REPLACE INTO irpcroot  ( vcncode, vcnrotcode ) VALUES ( '0901', '피하주사' ) "
                            Call My_EXECUTE(myCon, sql, WSREC.DBDir)

                            sql = " REPLACE INTO irpcroot  ( vcncode, vcnrotcode ) VALUES ( '1701', '피하주사' ) "
                            Call My_EXECUTE(myCon, sql, WSREC.DBDir)
                        End If
                    End If
                End If
            End If
        End If

    End Sub

    Friend Sub IRChuga_20170926()
        Dim sql As String
        Dim Dt As DataTable

        If TableExist(myCon, "", WSREC.DBDir, "irpcroot", False) = True Then
            If TableExist(myCon, "", WSREC.DBDir, "irpckind", False) = True Then
                If TableExist(myCon, "", WSREC.DBDir, "irpcvolm", False) = True Then
                    If TableExist(myCon, "", WSREC.DBDir, "irpcpart", False) = True Then
                        sql = " SELECT * FROM irpckind "
                        sql = sql & vbLf & " WHERE vcncode = '3301' "
                        Dt = My_SELECT(myCon, sql, WSREC.DBDir)
                        ' Runs only when irpckind has no row for 3301. Each labelled block points
                        ' On Error GoTo at the next label, so a failing statement skips the rest
                        ' of its block and carries on with the next one. The last handler jumps to
                        ' irChuga2401 at the end.
                        If Dt.Rows.Count <= 0 Then
                            On Error GoTo tr2015
                            sql = " REPLACE INTO irpckind  ( vcncode, vcnname, vcntime, vcntmename ) VALUES ('3301', 'DTaP_IPV/Hib', '1', '1차(기초)' ) "
                            Call My_EXECUTE(myCon, sql, WSREC.DBDir)

                            sql = " REPLACE INTO irpckind  ( vcncode, vcnname, vcntime, vcntmename ) VALUES ('3301', 'DTaP_IPV/Hib', '2', '2차(기초)' ) "
                            Call My_EXECUTE(myCon, sql, WSREC.DBDir)

                            sql = " REPLACE INTO irpckind  ( vcncode, vcnname, vcntime, vcntmename ) VALUES ('3301', 'DTaP_IPV/Hib', '3', '3차(기초)' ) "
                            Call My_EXECUTE(myCon, sql, WSREC.DBDir)


                            sql = " REPLACE INTO irpcvolm ( vcncode, vcnvolm, sttage, endage ) VALUES ('3301', '0.5ml', '0', '9999') "
                            Call My_EXECUTE(myCon, sql, WSREC.DBDir)

                            sql = " REPLACE INTO irpcroot  ( vcncode, vcnrotcode ) VALUES ( '3301', '근육주사' ) "
                            Call My_EXECUTE(myCon, sql, WSREC.DBDir)

                            '#### 20190117 - 0.5 ml 소아용만 완료
                            sql = " REPLACE INTO irpcpart ( vcncode, vcnprtcode, sttage, endage ) VALUES ('3301', '대퇴부전외측', '0', '99' ) "
                            Call My_EXECUTE(myCon, sql, WSREC.DBDir)
                            sql = " REPLACE INTO irpcpart ( vcncode, vcnprtcode, sttage, endage ) VALUES ('3301', '삼각근', '0', '99' ) "
                            Call My_EXECUTE(myCon, sql, WSREC.DBDir)
tr2015:
                            On Error GoTo tr2015_1

                            sql = " REPLACE INTO irpckind  ( vcncode, vcnname, vcntime, vcntmename ) VALUES ('2401', '렙토스피라증', '2', '2차' ) "
                            Call My_EXECUTE(myCon, sql, WSREC.DBDir)

                            sql = " REPLACE INTO irpckind  ( vcncode, vcnname, vcntime, vcntmename ) VALUES ('2401', '렙토스피라증', '3', '3차' ) "
                            Call My_EXECUTE(myCon, sql, WSREC.DBDir)

                            sql = " REPLACE INTO irpckind  ( vcncode, vcnname, vcntime, vcntmename ) VALUES ('2401', '렙토스피라증', '4', '4차' ) "
                            Call My_EXECUTE(myCon, sql, WSREC.DBDir)

                            sql = " REPLACE INTO irpcpart ( vcncode, vcnprtcode, sttage, endage ) VALUES ('2401', '대퇴부전외측', '0', '2' ) "
                            Call My_EXECUTE(myCon, sql, WSREC.DBDir)


tr2015_1:
                            On Error GoTo tr2018
                            sql = " REPLACE INTO irpckind  ( vcncode, vcnname, vcntime, vcntmename ) VALUES ('2101', '렙토스피라증', '1', '1차' ) "
                            Call My_EXECUTE(myCon, sql, WSREC.DBDir)

tr2018:
                            On Error GoTo tr2017
                            sql = " REPLACE INTO irpckind  ( vcncode, vcnname, vcntime, vcntmename ) VALUES ('1801', '콜레라', '1', '1회' ) "
                            Call My_EXECUTE(myCon, sql, WSREC.DBDir)

                            sql = " REPLACE INTO irpckind  ( vcncode, vcnname, vcntime, vcntmename ) VALUES ('1801', '콜레라', '2', '2회' ) "
                            Call My_EXECUTE(myCon, sql, WSREC.DBDir)

                            sql = " REPLACE INTO irpckind  ( vcncode, vcnname, vcntime, vcntmename ) VALUES ('1801', '콜레라', '3', '3회' ) "
                            Call My_EXECUTE(myCon, sql, WSREC.DBDir)

tr2017:
                            On Error GoTo tr2018_1
                            sql = " REPLACE INTO irpckind  ( vcncode, vcnname, vcntime, vcntmename ) VALUES ('0212', 'B형간염검사', '1', '1차' ) "
                            Call My_EXECUTE(myCon, sql, WSREC.DBDir)

                            sql = " REPLACE INTO irpckind  ( vcncode, vcnname, vcntime, vcntmename ) VALUES ('0212', 'B형간염검사', '2', '2차' ) "
                            Call My_EXECUTE(myCon, sql, WSREC.DBDir)

                            sql = " REPLACE INTO irpckind  ( vcncode, vcnname, vcntime, vcntmename ) VALUES ('0212', 'B형간염검사', '3', '3차' ) "
                            Call My_EXECUTE(myCon, sql, WSREC.DBDir)

tr2018_1:
                            On Error GoTo tr20101019
                            sql = " REPLACE INTO irpcpart ( vcncode, vcnprtcode, sttage, endage ) VALUES ('0301', '대퇴부 외측', '0', '0' ) "
                            Call My_EXECUTE(myCon, sql, WSREC.DBDir)

tr20101019:
                            On Error GoTo tr20101019_1
                            sql = " REPLACE INTO irpcpart ( vcncode, vcnprtcode, sttage, endage ) VALUES ('0306', '대퇴부 외측', '11', '64' ) "
                            Call My_EXECUTE(myCon, sql, WSREC.DBDir)

tr20101019_1:
                            On Error GoTo tr20101019_2
                            sql = " REPLACE INTO irpcpart ( vcncode, vcnprtcode, sttage, endage ) VALUES ('0701', '대퇴부 외측', '1', '99' ) "
                            Call My_EXECUTE(myCon, sql, WSREC.DBDir)

                            sql = " REPLACE INTO irpcpart ( vcncode, vcnprtcode, sttage, endage ) VALUES ('0701', '상완외측면', '1', '99' ) "
                            Call My_EXECUTE(myCon, sql, WSREC.DBDir)

tr20101019_2:
                            On Error GoTo tr20101027_1
                            sql = " REPLACE INTO irpcpart ( vcncode, vcnprtcode, sttage, endage ) VALUES ('0901', '상완외측면', '1', '99' ) "
                            Call My_EXECUTE(myCon, sql, WSREC.DBDir)

tr20101027_1:
                            On Error GoTo tr20101122
                            sql = " REPLACE INTO irpcpart ( vcncode, vcnprtcode, sttage, endage ) VALUES ('1602', '대퇴부 외측', '2', '99' ) "
                            Call My_EXECUTE(myCon, sql, WSREC.DBDir)

tr20101122:
                            On Error GoTo tr2006
                            sql = " REPLACE INTO irpcpart ( vcncode, vcnprtcode, sttage, endage ) VALUES ('1801', '경구', '0', '99' ) "
                            Call My_EXECUTE(myCon, sql, WSREC.DBDir)

tr2006:
                            On Error GoTo irChuga2401

                            sql = " REPLACE INTO irpcpart ( vcncode, vcnprtcode, sttage, endage ) VALUES ('3101', '상완외측면', '50', '99' ) "
                            Call My_EXECUTE(myCon, sql, WSREC.DBDir)
                        End If
                    End If
                End If
            End If
        End If
irChuga2401:
    End Sub


    ''' <summary>
    ''' Legacy
    ''' </summary>
    ''' <param name="tblName"></param>
    ''' <param name="fldName"></param>
    Private Sub tableEncryption(ByVal tblName As String, ByVal fldName As String)
        Dim sql As String
        Dim Dt As DataTable

        ' Selects the values of fldName that start with a digit. Each fully numeric one is
        ' replaced by MySQL ENCODE with EnKey, and any failure is logged with the key replaced by
        ' ***.
        sql = " SELECT " & fldName & " FROM " & tblName & " "

        sql = sql & " WHERE LEFT(" & fldName & ", 1) IN ( '0', '1', '2', '3', '4', '5', '6', '7', '8', '9' ) "

        Dt = My_SELECT(myCon, sql, WSREC.DBDir)
        If Dt.Rows.Count = 0 Then
            Dt = Nothing
            Exit Sub
        End If

        Dim tSql As String
        For Each drows As DataRow In Dt.Rows
            If IsNumeric(Trim(drows(0) & "")) = True Then
                Try
                    tSql = " UPDATE " & tblName & " SET "
                    tSql = tSql & " " & fldName & " = ENCODE(" & fldName & ", '" & EnKey & "') "
                    tSql = tSql & " WHERE " & fldName & " = '" & Trim(drows(0) & "") & "' "
                    Call My_EXECUTE(myCon, tSql, WSREC.DBDir)
                Catch ex As Exception
                    Call ErrLog2(Replace(tSql, EnKey & "", "***"), True)
                End Try
            End If
        Next

        Dt = Nothing
    End Sub


    Private Function ProgramCodeSeek(ByVal Program As String) As String
        Dim sql As String
        Dim Dt As DataTable

        sql = ""
        sql = " SELECT * FROM pronew "
        ' Only rows whose pro_index is not "0" are considered. A name with no such row yields
        ' ZZZZ999999.
        sql = sql & " WHERE pro_index <> '0'"
        sql = sql & " AND pro_myung = '" & SqlText(Program) & "' "
        Dt = My_SELECT(myCon, sql, WSREC.DBDir)
        If Dt.Rows.Count = 0 Then
            ProgramCodeSeek = "ZZZZ999999"
        Else
            ProgramCodeSeek = Trim(Dt.Rows(0).Item("pro_code") & "")
        End If

        Dt = Nothing
    End Function

    Private Sub preCheckLoad()
        ' The check is refused unless preCheckUsing is set. Site "1" calls the reflected
        ' smart-check class, site "2" opens the site in the browser, and an empty or any other
        ' value does nothing.
        If WSREC.preCheckUsing = False Then
            Msg("청구사전점검을 사용하려면, 담당자와 상의하세요.!!")
            Exit Sub
        End If

        Select Case Trim(WSREC.preCheckSite)
            Case "1"
                Dim OBJ As Object
                OBJ = DllReflection("cspPreCheck.dll", "clsSmartCheck")
                OBJ.smartCheckHospInfo(SessionUserRecord)
                OBJ = Nothing
            Case "2"
                browserStart("http://www.precheck.co.kr/")
            Case "" : Exit Sub

        End Select


    End Sub

End Module
