' Stand-in for cspRefInterface: Ref, the entry points into the suite's other programs; each call opens a window naming the program, the method and what was handed to it.
Imports SuiteStandIn

Namespace Global.cspRefInterface

    ''' <summary>다른 프로그램(모듈)으로 들어가는 길. 사용자 기록·myCon·WSREC·WKSREC 등은 Object로 받는다(늦은 바인딩).</summary>
    Public NotInheritable Class Ref

        Private Sub New()
        End Sub

        Public Shared ReadOnly Property ChsMain As New ChsMainProgram
        Public Shared ReadOnly Property CspAccountDetail As New CspAccountDetailProgram
        Public Shared ReadOnly Property CspAcctInterface As New CspAcctInterfaceProgram
        Public Shared ReadOnly Property CspBojo As New CspBojoProgram
        Public Shared ReadOnly Property CspCRM As New CspCRMProgram
        Public Shared ReadOnly Property CspCardAuth As New CspCardAuthProgram
        Public Shared ReadOnly Property CspChungGu As New CspChungGuProgram
        Public Shared ReadOnly Property CspDRG As New CspDRGProgram
        Public Shared ReadOnly Property CspEMRByEntry As New CspEMRByEntryProgram
        Public Shared ReadOnly Property CspEMRJinchal As New CspEMRJinchalProgram
        Public Shared ReadOnly Property CspEMRJiwon As New CspEMRJiwonProgram
        Public Shared ReadOnly Property CspEMRJupsu As New CspEMRJupsuProgram
        Public Shared ReadOnly Property CspEMRManagement As New CspEMRManagementProgram
        Public Shared ReadOnly Property CspHSMP As New CspHSMPProgram
        Public Shared ReadOnly Property CspHanJinchal As New CspHanJinchalProgram
        Public Shared ReadOnly Property CspJego As New CspJegoProgram
        Public Shared ReadOnly Property CspKicho As New CspKichoProgram
        Public Shared ReadOnly Property CspOutStation As New CspOutStationProgram
        Public Shared ReadOnly Property CspStat As New CspStatProgram
        Public Shared ReadOnly Property CspSunap As New CspSunapProgram
        Public Shared ReadOnly Property CspWonmu As New CspWonmuProgram
        Public Shared ReadOnly Property Csp제증명 As New Csp제증명Program

        ''' <summary>프로그램 하나: 호출마다 그 프로그램의 창을 연다 (모달 아님; 호출한 쪽의 메시지 루프에서 돈다).</summary>
        Public MustInherit Class RefProgram
            Private ReadOnly _programName As String

            Protected Sub New(programName As String)
                _programName = programName
            End Sub

            Protected Function Open(methodName As String, ParamArray nameValues() As Object) As Form
                Dim f As New StandInWindow(_programName, methodName, nameValues)
                f.Show()
                Return f
            End Function
        End Class

        Public NotInheritable Class ChsMainProgram
            Inherits RefProgram
            Friend Sub New()
                MyBase.New("ChsMain")
            End Sub
            Public Sub ShowMain(userRecord As Object)
                Open("ShowMain", "userRecord", userRecord)
            End Sub
        End Class

        Public NotInheritable Class CspAccountDetailProgram
            Inherits RefProgram
            Friend Sub New()
                MyBase.New("cspAccountDetail")
            End Sub
            Public Sub AccountDetailLoad(userRecord As Object, arg2 As String, arg3 As String, arg4 As String, arg5 As String, arg6 As String, basePath As String, arg8 As Boolean)
                Open("AccountDetailLoad", "userRecord", userRecord, "arg2", arg2, "arg3", arg3, "arg4", arg4, "arg5", arg5, "arg6", arg6, "basePath", basePath, "arg8", arg8)
            End Sub
        End Class

        Public NotInheritable Class CspAcctInterfaceProgram
            Inherits RefProgram
            Friend Sub New()
                MyBase.New("cspAcctInterface")
            End Sub
            Public Sub AcctInterface1(userRecord As Object)
                Open("AcctInterface1", "userRecord", userRecord)
            End Sub
        End Class

        Public NotInheritable Class CspBojoProgram
            Inherits RefProgram
            Friend Sub New()
                MyBase.New("cspBojo")
            End Sub
            Public Sub FrmPersonaloutput(userRecord As Object)
                Open("FrmPersonaloutput", "userRecord", userRecord)
            End Sub
            Public Sub NhicBigupUpload(userRecord As Object)
                Open("NhicBigupUpload", "userRecord", userRecord)
            End Sub
            Public Sub NhicCostSurvey(userRecord As Object)
                Open("NhicCostSurvey", "userRecord", userRecord)
            End Sub
            Public Sub NhicListCall(userRecord As Object)
                Open("NhicListCall", "userRecord", userRecord)
            End Sub
            Public Sub NhicPatientListCall(userRecord As Object)
                Open("NhicPatientListCall", "userRecord", userRecord)
            End Sub
            Public Sub Program(userRecord As Object)
                Open("Program", "userRecord", userRecord)
            End Sub
            Public Sub ShowOptEval(userRecord As Object)
                Open("ShowOptEval", "userRecord", userRecord)
            End Sub
            Public Sub UserMngFormLoad(userRecord As Object)
                Open("UserMngFormLoad", "userRecord", userRecord)
            End Sub
        End Class

        Public NotInheritable Class CspCRMProgram
            Inherits RefProgram
            Friend Sub New()
                MyBase.New("cspCRM")
            End Sub
            Public Sub CRMLoad(userRecord As Object)
                Open("CRMLoad", "userRecord", userRecord)
            End Sub
        End Class

        Public NotInheritable Class CspCardAuthProgram
            Inherits RefProgram
            Friend Sub New()
                MyBase.New("cspCardAuth")
            End Sub
            Public Sub KOCES_Setup()
                Open("KOCES_Setup")
            End Sub
            Public Sub NicePayment_Setup()
                Open("NicePayment_Setup")
            End Sub
        End Class

        Public NotInheritable Class CspChungGuProgram
            Inherits RefProgram
            Friend Sub New()
                MyBase.New("cspChungGu")
            End Sub
            Public Sub ChungguStart(userRecord As Object)
                Open("ChungguStart", "userRecord", userRecord)
            End Sub
        End Class

        Public NotInheritable Class CspDRGProgram
            Inherits RefProgram
            Friend Sub New()
                MyBase.New("cspDRG")
            End Sub
            Public Sub DRGReportLoad(userRecord As Object)
                Open("DRGReportLoad", "userRecord", userRecord)
            End Sub
            Public Sub LtcDrgLoad(userRecord As Object)
                Open("LtcDrgLoad", "userRecord", userRecord)
            End Sub
        End Class

        Public NotInheritable Class CspEMRByEntryProgram
            Inherits RefProgram
            Friend Sub New()
                MyBase.New("cspEMRByEntry")
            End Sub
            Public Sub ByEnty(userRecord As Object)
                Open("ByEnty", "userRecord", userRecord)
            End Sub
            Public Sub EMRByEnty(userRecord As Object)
                Open("EMRByEnty", "userRecord", userRecord)
            End Sub
        End Class

        Public NotInheritable Class CspEMRJinchalProgram
            Inherits RefProgram
            Friend Sub New()
                MyBase.New("cspEMRJinchal")
            End Sub
            Public Sub ByEntry(userRecord As Object)
                Open("ByEntry", "userRecord", userRecord)
            End Sub
            Public Sub JinchalLoad(userRecord As Object, goodoc As Object, ddocdoc As Object)
                Open("JinchalLoad", "userRecord", userRecord, "goodoc", goodoc, "ddocdoc", ddocdoc)
            End Sub
            Public Sub SnEntry(userRecord As Object)
                Open("SnEntry", "userRecord", userRecord)
            End Sub
        End Class

        Public NotInheritable Class CspEMRJiwonProgram
            Inherits RefProgram
            Friend Sub New()
                MyBase.New("cspEMRJiwon")
            End Sub
            Public Sub BangPan(userRecord As Object, hwnd As Integer)
                Open("BangPan", "userRecord", userRecord, "hwnd", hwnd)
            End Sub
            Public Sub Bangsa(userRecord As Object, hwnd As Integer)
                Open("Bangsa", "userRecord", userRecord, "hwnd", hwnd)
            End Sub
            Public Sub Besik(userRecord As Object, hwnd As Integer)
                Open("Besik", "userRecord", userRecord, "hwnd", hwnd)
            End Sub
            Public Sub Capture(userRecord As Object)
                Open("Capture", "userRecord", userRecord)
            End Sub
            Public Sub HChimGu(userRecord As Object, hwnd As Integer)
                Open("HChimGu", "userRecord", userRecord, "hwnd", hwnd)
            End Sub
            Public Sub HGumsa(userRecord As Object, hwnd As Integer)
                Open("HGumsa", "userRecord", userRecord, "hwnd", hwnd)
            End Sub
            Public Sub HMulri(userRecord As Object, hwnd As Integer)
                Open("HMulri", "userRecord", userRecord, "hwnd", hwnd)
            End Sub
            Public Sub HTangJe(userRecord As Object, arg2 As Integer)
                Open("HTangJe", "userRecord", userRecord, "arg2", arg2)
            End Sub
            Public Sub Jusa(userRecord As Object, hwnd As Integer)
                Open("Jusa", "userRecord", userRecord, "hwnd", hwnd)
            End Sub
            Public Sub Lab(userRecord As Object, hwnd As Integer)
                Open("Lab", "userRecord", userRecord, "hwnd", hwnd)
            End Sub
            Public Sub Mulri(userRecord As Object, hwnd As Integer)
                Open("Mulri", "userRecord", userRecord, "hwnd", hwnd)
            End Sub
            Public Sub Optometry(userRecord As Object)
                Open("Optometry", "userRecord", userRecord)
            End Sub
            Public Sub ShowEndo(userRecord As Object)
                Open("ShowEndo", "userRecord", userRecord)
            End Sub
            Public Sub SocialWorkLoad(userRecord As Object)
                Open("SocialWorkLoad", "userRecord", userRecord)
            End Sub
            Public Sub SusulLoad(userRecord As Object, arg2 As Integer, arg3 As Object, arg4 As Object, ymd As String)
                Open("SusulLoad", "userRecord", userRecord, "arg2", arg2, "arg3", arg3, "arg4", arg4, "ymd", ymd)
            End Sub
            Public Sub TooSeok(userRecord As Object, hwnd As Integer)
                Open("TooSeok", "userRecord", userRecord, "hwnd", hwnd)
            End Sub
            Public Sub YakGuk(userRecord As Object, hwnd As Integer)
                Open("YakGuk", "userRecord", userRecord, "hwnd", hwnd)
            End Sub
        End Class

        Public NotInheritable Class CspEMRJupsuProgram
            Inherits RefProgram
            Friend Sub New()
                MyBase.New("cspEMRJupsu")
            End Sub
            Public Sub JupsuStart(userRecord As Object, goodoc As Object, ddocdoc As Object, medihome As Object)
                Open("JupsuStart", "userRecord", userRecord, "goodoc", goodoc, "ddocdoc", ddocdoc, "medihome", medihome)
            End Sub
        End Class

        Public NotInheritable Class CspEMRManagementProgram
            Inherits RefProgram
            Friend Sub New()
                MyBase.New("cspEMRManagement")
            End Sub
            Public Sub EMRPatientTripList(myCon As Object, WSREC As Object, WKSREC As Object, userRecord As Object, basePath As String)
                Open("EMRPatientTripList", "myCon", myCon, "WSREC", WSREC, "WKSREC", WKSREC, "userRecord", userRecord, "basePath", basePath)
            End Sub
            ''' <summary>EMR 뷰어: 창 이름은 frmEMRViewer (호출한 쪽이 Application.OpenForms("frmEMRViewer")로 찾는다).</summary>
            Public Sub EMRViewer(owner As Object, userRecord As Object, Optional path As String = "")
                Open("EMRViewer", "owner", owner, "userRecord", userRecord, "path", path).Name = "frmEMRViewer"
            End Sub
        End Class

        Public NotInheritable Class CspHSMPProgram
            Inherits RefProgram
            Friend Sub New()
                MyBase.New("cspHSMP")
            End Sub
            Public Sub Gansik(myCon As Object, WSREC As Object, WKSREC As Object, userRecord As Object, hwnd As Integer)
                Open("Gansik", "myCon", myCon, "WSREC", WSREC, "WKSREC", WKSREC, "userRecord", userRecord, "hwnd", hwnd)
            End Sub
        End Class

        Public NotInheritable Class CspHanJinchalProgram
            Inherits RefProgram
            Friend Sub New()
                MyBase.New("cspHanJinchal")
            End Sub
            Public Sub HByEntry(userRecord As Object)
                Open("HByEntry", "userRecord", userRecord)
            End Sub
            Public Sub HJinChal(userRecord As Object, goodoc As Object)
                Open("HJinChal", "userRecord", userRecord, "goodoc", goodoc)
            End Sub
            Public Sub HSnEntry(userRecord As Object)
                Open("HSnEntry", "userRecord", userRecord)
            End Sub
        End Class

        Public NotInheritable Class CspJegoProgram
            Inherits RefProgram
            Friend Sub New()
                MyBase.New("cspJego")
            End Sub
            Public Sub ManagementShow(userRecord As Object, gubun As String)
                Open("ManagementShow", "userRecord", userRecord, "gubun", gubun)
            End Sub
        End Class

        Public NotInheritable Class CspKichoProgram
            Inherits RefProgram
            Friend Sub New()
                MyBase.New("cspKicho")
            End Sub
            Public Sub Br(userRecord As Object, Optional arg2 As Object = Nothing, Optional gubun As String = "")
                Open("Br", "userRecord", userRecord, "arg2", arg2, "gubun", gubun)
            End Sub
            Public Sub ByungLoad(userRecord As Object)
                Open("ByungLoad", "userRecord", userRecord)
            End Sub
            Public Sub DRG(userRecord As Object)
                Open("DRG", "userRecord", userRecord)
            End Sub
            Public Sub Doctor(userRecord As Object)
                Open("Doctor", "userRecord", userRecord)
            End Sub
            Public Sub Dp(userRecord As Object)
                Open("Dp", "userRecord", userRecord)
            End Sub
            Public Sub DrugAdd(userRecord As Object, gubun As Integer, basePath As String)
                Open("DrugAdd", "userRecord", userRecord, "gubun", gubun, "basePath", basePath)
            End Sub
            Public Sub Edi(userRecord As Object)
                Open("Edi", "userRecord", userRecord)
            End Sub
            Public Sub Gh(userRecord As Object)
                Open("Gh", "userRecord", userRecord)
            End Sub
            Public Sub HMc(userRecord As Object)
                Open("HMc", "userRecord", userRecord)
            End Sub
            Public Sub HMcPrint(userRecord As Object)
                Open("HMcPrint", "userRecord", userRecord)
            End Sub
            Public Sub HYs(userRecord As Object)
                Open("HYs", "userRecord", userRecord)
            End Sub
            Public Sub Hospital(userRecord As Object)
                Open("Hospital", "userRecord", userRecord)
            End Sub
            Public Sub HyApp(userRecord As Object)
                Open("HyApp", "userRecord", userRecord)
            End Sub
            Public Sub ICD(userRecord As Object)
                Open("ICD", "userRecord", userRecord)
            End Sub
            Public Sub Jh(userRecord As Object)
                Open("Jh", "userRecord", userRecord)
            End Sub
            Public Sub Jung(userRecord As Object)
                Open("Jung", "userRecord", userRecord)
            End Sub
            Public Sub Kt(userRecord As Object, Optional arg2 As Object = Nothing, Optional gubun As String = "")
                Open("Kt", "userRecord", userRecord, "arg2", arg2, "gubun", gubun)
            End Sub
            Public Sub Mc(userRecord As Object)
                Open("Mc", "userRecord", userRecord)
            End Sub
            Public Sub McPrint(userRecord As Object)
                Open("McPrint", "userRecord", userRecord)
            End Sub
            Public Sub Post(userRecord As Object)
                Open("Post", "userRecord", userRecord)
            End Sub
            Public Sub SisulApp(userRecord As Object)
                Open("SisulApp", "userRecord", userRecord)
            End Sub
            Public Sub Sk(userRecord As Object, Optional gubun As String = "")
                Open("Sk", "userRecord", userRecord, "gubun", gubun)
            End Sub
            Public Sub Ys(userRecord As Object, ysCode As String)
                Open("Ys", "userRecord", userRecord, "ysCode", ysCode)
            End Sub
        End Class

        Public NotInheritable Class CspOutStationProgram
            Inherits RefProgram
            Friend Sub New()
                MyBase.New("cspOutStation")
            End Sub
            Public Sub OSshow(userRecord As Object)
                Open("OSshow", "userRecord", userRecord)
            End Sub
        End Class

        Public NotInheritable Class CspStatProgram
            Inherits RefProgram
            Friend Sub New()
                MyBase.New("cspStat")
            End Sub
            Public Sub TongMain_sub(userRecord As Object, progCode As String)
                Open("TongMain_sub", "userRecord", userRecord, "progCode", progCode)
            End Sub
        End Class

        Public NotInheritable Class CspSunapProgram
            Inherits RefProgram
            Friend Sub New()
                MyBase.New("cspSunap")
            End Sub
            Public Sub GitaSunapShow(userRecord As Object)
                Open("GitaSunapShow", "userRecord", userRecord)
            End Sub
        End Class

        Public NotInheritable Class CspWonmuProgram
            Inherits RefProgram
            Friend Sub New()
                MyBase.New("cspWonmu")
            End Sub
            Public Sub BalNumApp(userRecord As Object)
                Open("BalNumApp", "userRecord", userRecord)
            End Sub
            Public Sub Byungsil(userRecord As Object)
                Open("Byungsil", "userRecord", userRecord)
            End Sub
            Public Sub ItLoad(arg1 As String, userRecord As Object, arg3 As String, arg4 As Boolean, arg5 As Boolean)
                Open("ItLoad", "arg1", arg1, "userRecord", userRecord, "arg3", arg3, "arg4", arg4, "arg5", arg5)
            End Sub
            Public Sub ItTeList(userRecord As Object)
                Open("ItTeList", "userRecord", userRecord)
            End Sub
            Public Sub JaeMyung(userRecord As Object)
                Open("JaeMyung", "userRecord", userRecord)
            End Sub
            Public Sub JinapLoad(userRecord As Object)
                Open("JinapLoad", "userRecord", userRecord)
            End Sub
            Public Sub PaySubmitLoad(userRecord As Object)
                Open("PaySubmitLoad", "userRecord", userRecord)
            End Sub
            Public Sub ReserveLoad(userRecord As Object, arg2 As String, arg3 As String, arg4 As String, arg5 As String, arg6 As String, arg7 As String, arg8 As String, hwnd As Integer)
                Open("ReserveLoad", "userRecord", userRecord, "arg2", arg2, "arg3", arg3, "arg4", arg4, "arg5", arg5, "arg6", arg6, "arg7", arg7, "arg8", arg8, "hwnd", hwnd)
            End Sub
            Public Sub ShowJdWaitList(userRecord As Object)
                Open("ShowJdWaitList", "userRecord", userRecord)
            End Sub
            Public Sub SnApp(userRecord As Object)
                Open("SnApp", "userRecord", userRecord)
            End Sub
            Public Sub TeMyung(userRecord As Object)
                Open("TeMyung", "userRecord", userRecord)
            End Sub
        End Class

        Public NotInheritable Class Csp제증명Program
            Inherits RefProgram
            Friend Sub New()
                MyBase.New("csp제증명")
            End Sub
            Public Sub Certification(userRecord As Object)
                Open("Certification", "userRecord", userRecord)
            End Sub
        End Class

    End Class

End Namespace
