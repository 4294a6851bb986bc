' Adds F1 help to the open forms of this program. After Setup fills the table of entries and
' starts the timer, each one-second tick scans Application.OpenForms. Each form is matched to an
' entry by its type's namespace and its name. When a form matches, KeyUp handlers are attached to
' the form, and to any named child controls listed in the entry. On F1, those handlers look the
' entry up again and pass its manual key to ShowManual in cspSeek.dll. Forms that are already
' wired are kept in Forms so that their handlers are attached only once. Dispose stops the timer.
Imports cspModCommon

Namespace Manual
Public Class ManualMiddleWare
    Implements IDisposable
    ''' <summary>
    ''' Because the timer is declared WithEvents, Timer_Tick can handle its Tick event. With the
    ''' 1000 ms interval, a newly opened form gets F1 help within about one second.
    ''' </summary>
    Private WithEvents Timer As Timer = New Timer() With {.Interval = 1000}
    ''' <summary>
    ''' Holds form instances that already have handlers. A form that is closed and opened again is a
    ''' new instance, so it is wired again.
    ''' </summary>
    Private Forms As List(Of Form) = New List(Of Form)
    ''' <summary>
    ''' Lookups take the first matching entry, so the order of Add calls decides the result when two
    ''' entries share a project and form name.
    ''' </summary>
    Private manuals As ManualColllection = New ManualColllection()
    Private ReadOnly _setupKind As SetupKind

    ''' <summary>
    ''' Each entry names a project, which must equal the namespace of the form's type, and a form
    ''' name, which must equal Form.Name; both are compared ignoring case. The string is the manual
    ''' key given to ShowManual. The optional array adds separate keys for child controls found by
    ''' name.
    ''' </summary>
    Private Sub SetupTelteDexMiddleWard()
        Me.manuals.Add(New ManualModel(ProjectNm.telteDex, FormNm.frmMain, "<default>"))

        Me.manuals.Add(New ManualModel(ProjectNm.cspEMRJupsu, FormNm.frmJupsu, "원무과|접수실"))
        Me.manuals.Add(New ManualModel(ProjectNm.cspWonmu, FormNm.FrmReserveMain, "원무과|예약관리"))
        Me.manuals.Add(New ManualModel(ProjectNm.cspWonmu, FormNm.FrmIb, "원무과|입퇴원등록"))
        Me.manuals.Add(New ManualModel(ProjectNm.cspWonmu, FormNm.FrmJaeMyung, "원무과|재원환자명부"))
        Me.manuals.Add(New ManualModel(ProjectNm.cspWonmu, FormNm.FrmItTeList, "원무과|입퇴원현황"))
        Me.manuals.Add(New ManualModel(ProjectNm.cspWonmu, FormNm.FrmByungsil, "원무과|병실현황판"))
        Me.manuals.Add(New ManualModel(ProjectNm.cspWonmu, FormNm.FrmSn, "원무과|수납대장출력"))
        Me.manuals.Add(New ManualModel(ProjectNm.cspWonmu, FormNm.frmCodeConv, "원무과|처방코드변환"))
        Me.manuals.Add(New ManualModel(ProjectNm.cspWonmu, FormNm.frmYuhyungConv, "원무과|유형변환"))
        Me.manuals.Add(New ManualModel(ProjectNm.cspWonmu, FormNm.FrmBalNumApp, "원무과|발행번호출력"))
        Me.manuals.Add(New ManualModel(ProjectNm.cspWonmu, FormNm.frmPayList, "원무과|진료비납입확인서"))
        Me.manuals.Add(New ManualModel(ProjectNm.cspWonmu, FormNm.frmPaySubmit, "원무과|소득공제자료제출"))

        Me.manuals.Add(New ManualModel(ProjectNm.cspAccounting, FormNm.frmYongsu, "원무과|영수증"))
        Me.manuals.Add(New ManualModel(ProjectNm.cspAccountDetail, FormNm.frmAccountDetail, "원무과|진료내역출력"))
        Me.manuals.Add(New ManualModel(ProjectNm.csp제증명, FormNm.frm제증명, "원무과|제증명"))
        Me.manuals.Add(New ManualModel(ProjectNm.cspEMRManagement, FormNm.frmEMRViewer, "원무과|의무기록출력"))

        ' frmEMRJinchal and frmNewJinchal each get their own array with the same control names and
        ' keys. A change to one must be copied to the other.
        Me.manuals.Add(New ManualModel(ProjectNm.cspEMRJinchal, FormNm.frmEMRJinchal, "진료실|진료실", {
            New ControlModel("sprCb", "진료실|처방입력"),
            New ControlModel("sprCbSk", "진료실|상병조회"),
            New ControlModel("sprHistory", "진료실|과거력"),
            New ControlModel("sprCode", "진료실|약수가조회"),
            New ControlModel("txtProgress", "진료실|주요,진단,진료이미지,경과기록")
        }))
        Me.manuals.Add(New ManualModel(ProjectNm.cspEMRJinchal, FormNm.frmNewJinchal, "진료실|진료실", {
            New ControlModel("sprCb", "진료실|처방입력"),
            New ControlModel("sprCbSk", "진료실|상병조회"),
            New ControlModel("sprHistory", "진료실|과거력"),
            New ControlModel("sprCode", "진료실|약수가조회"),
            New ControlModel("txtProgress", "진료실|주요,진단,진료이미지,경과기록")
        }))
        ' This form is found only if its type is in the cspEMRJinchal namespace, even though its
        ' keys point to different manual pages from the other cspEMRJinchal forms.
        Me.manuals.Add(New ManualModel(ProjectNm.cspEMRJinchal, FormNm.frmNewHJinchal, "한방진료실|화면구성", {
            New ControlModel("sprCb", "한방진료실|처방입력"),
            New ControlModel("sprCbSk", "진료실|상병조회"),
            New ControlModel("sprHistory", "한방진료실|과거력및약수가조회"),
            New ControlModel("sprCode", "한방진료실|과거력및약수가조회"),
            New ControlModel("txtProgress", "진료실|주요,진단,진료이미지,경과기록")
        }))
        Me.manuals.Add(New ManualModel(ProjectNm.cspHanJinchal, FormNm.frmHJinchal, "한방진료실|화면구성", {
            New ControlModel("sprCb", "한방진료실|처방입력"),
            New ControlModel("sprCbSk", "진료실|상병조회"),
            New ControlModel("sprHistory", "한방진료실|과거력및약수가조회"),
            New ControlModel("sprCode", "한방진료실|과거력및약수가조회"),
            New ControlModel("txtProgress", "진료실|주요,진단,진료이미지,경과기록")
        }))

        Me.manuals.Add(New ManualModel(ProjectNm.cspEMRByEntry, FormNm.frmByEntry, "병동|병동등록", {
            New ControlModel("sprHistory", "병동|과거력"),
            New ControlModel("sprCode", "병동|약수가조회방법")
        }))
        Me.manuals.Add(New ManualModel(ProjectNm.cspEMRByEntry, FormNm.frmEMRByEntry, "병동|병동등록", {
            New ControlModel("sprHistory", "병동|과거력"),
            New ControlModel("sprCode", "병동|약수가조회방법")
        }))
        Me.manuals.Add(New ManualModel(ProjectNm.cspEMRWardRecord, FormNm.frmEMRWardRecord, "병동|병동기록지(간호기록지)"))
        Me.manuals.Add(New ManualModel(ProjectNm.cspEMRWardRecord, FormNm.frmMixPrint, "병동|처방바코드출력"))
        Me.manuals.Add(New ManualModel(ProjectNm.cspEMRJiwon, FormNm.FrmEMRWardPrint, "병동|마약향정출력"))

        Me.manuals.Add(New ManualModel(ProjectNm.cspDaysOrder, FormNm.frmBatchOrder, "병동|처방일괄입력"))
        Me.manuals.Add(New ManualModel(ProjectNm.cspDaysBesik, FormNm.frmDaysBesik, "병동|배식일괄입력"))

        Me.manuals.Add(New ManualModel(ProjectNm.cspDRG, FormNm.FrmLtcDrgMain, "병동|장기요양점검표"))


        Me.manuals.Add(New ManualModel(ProjectNm.cspChungGu, FormNm.frmChungGu, "청구업무|외래환자청구"))

        Me.manuals.Add(New ManualModel(ProjectNm.cspBojo, FormNm.frmUser, "보조업무|사용자관리"))
        Me.manuals.Add(New ManualModel(ProjectNm.cspBojo, FormNm.FrmPersonaloutput, "보조업무|인적사항출력"))
        Me.manuals.Add(New ManualModel(ProjectNm.cspCRM, FormNm.frmCRMMain, "보조업무|SMS"))
        Me.manuals.Add(New ManualModel(ProjectNm.cspJego, FormNm.frmJego, "보조업무|재고관리"))
        Me.manuals.Add(New ManualModel(ProjectNm.cspHSMP, FormNm.frmHSMPMain, "보조업무|간식비관리"))
        Me.manuals.Add(New ManualModel(ProjectNm.cspSunap, FormNm.frmSeReceipt, "보조업무|기타수납"))

        Me.manuals.Add(New ManualModel(ProjectNm.cspStat, FormNm.frmStatMain, "통계업무|메인"))

        Me.manuals.Add(New ManualModel(ProjectNm.cspEMRJiwon, FormNm.FrmEMRYakGuk, "지원실|약국"))
        Me.manuals.Add(New ManualModel(ProjectNm.cspEMRJiwon, FormNm.FrmEMRJusa, "지원실|주사실"))
        Me.manuals.Add(New ManualModel(ProjectNm.cspEMRJiwon, FormNm.FrmEMRLab, "지원실|검사실"))
        Me.manuals.Add(New ManualModel(ProjectNm.cspEMRJiwon, FormNm.FrmEMRMulri, "지원실|물리치료실"))
        Me.manuals.Add(New ManualModel(ProjectNm.cspEMRJiwon, FormNm.FrmEMRBang, "지원실|방사선실"))
        Me.manuals.Add(New ManualModel(ProjectNm.cspEMRJiwon, FormNm.FrmEMRBesik, "지원실|영양실"))
        Me.manuals.Add(New ManualModel(ProjectNm.cspEMRJiwon, FormNm.frmhEMRTangJe, "지원실|탕제실"))
        Me.manuals.Add(New ManualModel(ProjectNm.cspEMRJiwon, FormNm.frmhEMRGumsa, "지원실|한방검사실"))
        Me.manuals.Add(New ManualModel(ProjectNm.cspEMRJiwon, FormNm.frmhEMRMulri, "지원실|한방물리치료실"))

        Me.manuals.Add(New ManualModel(ProjectNm.cspKicho, FormNm.frm공휴일등록, "기초자료|공휴일등록"))
        Me.manuals.Add(New ManualModel(ProjectNm.cspKicho, FormNm.frm약수가등록, "기초자료|약수가등록"))
        Me.manuals.Add(New ManualModel(ProjectNm.cspKicho, FormNm.frm묶음등록, "기초자료|묶음등록"))
        Me.manuals.Add(New ManualModel(ProjectNm.cspKicho, FormNm.frm의사등록, "기초자료|의사등록"))
        Me.manuals.Add(New ManualModel(ProjectNm.cspKicho, FormNm.frm병실등록, "기초자료|병실등록"))
        Me.manuals.Add(New ManualModel(ProjectNm.cspKicho, FormNm.Frm병원관련등록, "기초자료|병원관련등록"))
        Me.manuals.Add(New ManualModel(ProjectNm.cspKicho, FormNm.frmICD코드등록, "기초자료|ICD코드등록"))
        Me.manuals.Add(New ManualModel(ProjectNm.cspKicho, FormNm.frm기타코드등록, "기초자료|기타코드등록"))
    End Sub


    ''' <summary>
    ''' Every tick scans again, so forms opened after Setup are picked up. Forms already in the
    ''' Forms list are skipped.
    ''' </summary>
    Private Sub Timer_Tick(sender As Object, e As EventArgs) Handles Timer.Tick
        AddManual()
    End Sub

    Private Sub AddManual()
        For Each hForm As Form In Application.OpenForms
            Me.AddManual(hForm)
        Next
    End Sub

    Private Sub AddManual(form As Form)
        ' Forms that have no entry are not stored, so every tick tests them again.
        If Not Me.Forms.Contains(form) Then
            Dim manual As ManualModel = Nothing
            If Me.manuals.TryGetManual(form, manual) Then
                Me.Forms.Add(form)
                ' Control-level help counts only when the array exists and has at least one item.
                Dim existControlManual As Boolean = (manual.ControlModels IsNot Nothing) AndAlso (manual.ControlModels.Count > 0)

                ' VB treats a Nothing string as equal to "". Entries built without a key therefore
                ' get no form-level handler and no FormClosed removal.
                If manual.ManualKey <> "" Then
                    AddHandler form.KeyUp, AddressOf ManualCall_FormKeyUp

                    ' The closed form is removed from Forms so that it does not stay referenced
                    ' there.
                    AddHandler form.FormClosed, Sub(s, ev)
                                                     Me.Forms.Remove(s)
                                                 End Sub
                    ' With KeyPreview on, F1 pressed in any child control also reaches the form
                    ' handler. Turning it on when control entries exist would open the form page
                    ' as well as the control page.
                    If Not existControlManual Then
                        form.KeyPreview = True
                    End If
                End If

                If existControlManual Then
                    For Each ctlManual In manual.ControlModels
                        ' FindControl receives the project and form names as enum text. Controls
                        ' it cannot find are skipped and get no handler.
                        Dim findCtl = New FindControl(manual.ProjectName.ToString(), manual.FormName.ToString(), ctlManual.ControlName)
                        Dim ctl As Control = Nothing
                        If findCtl.TryGetControl(form, ctl) Then
                            AddHandler ctl.KeyUp, AddressOf ManualCall_ControlKeyUp
                        End If
                    Next
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' The entry is looked up again from the sender at each key press instead of being captured
    ''' when the handler is attached.
    ''' </summary>
    Private Sub ManualCall_FormKeyUp(sender As Object, e As KeyEventArgs)
        If e.KeyCode = Keys.F1 Then
            Dim manual As ManualModel = Nothing
            If Me.manuals.TryGetManual(sender, manual) Then
                Me.CallManual(manual.ManualKey)
            End If
        End If
    End Sub

    Private Sub CallManual(keyword As String)
        Try
            ' The class is loaded and its method is called late-bound on every F1 press. Any
            ' exception is swallowed, so a missing or failing DLL cannot break the form.
            DllRef("cspSeek.dll", "clsSeek").ShowManual(keyword)
        Catch ex As Exception
            ' Nothing
        End Try
    End Sub

    Private Sub ManualCall_ControlKeyUp(sender As Object, e As KeyEventArgs)
        If e.KeyCode = Keys.F1 Then
            Dim control As ControlModel = Nothing
            Dim ctl = CType(sender, Control)

            ' The lookup starts from the control's top-level form, so the control entry is chosen
            ' from that form's entry.
            If Me.manuals.TryGetControlManual(ctl, control) Then
                Me.CallManual(control.ManualKey)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Only stores the kind; nothing is registered and no timer runs until Setup is called.
    ''' </summary>
    Public Sub New(setupKind As SetupKind)
        Me._setupKind = setupKind
    End Sub

    Public Sub Setup()
        ' Only the telteDex kind registers entries. Other kinds start the timer with an empty list,
        ' and each tick matches nothing.
        If Me._setupKind = SetupKind.telteDex Then
            SetupTelteDexMiddleWard()

        End If
        Me.Timer.Start()
    End Sub

    ''' <summary>
    ''' Only the timer is stopped; handlers already attached to open forms stay in place.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        If Timer IsNot Nothing Then
            Me.Timer.Enabled = False
            Me.Timer.Dispose()
        End If
    End Sub
End Class
End Namespace
