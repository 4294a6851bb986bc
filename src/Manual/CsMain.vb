' Groups three enumerations under the Manual namespace; none assigns explicit values, so each
' member takes its zero-based position in declaration order.
Namespace Manual
''' <summary>
''' Members are numbered from zero in listed order, so inserting or reordering a member changes the
''' value of every member after it.
''' </summary>
Public Enum ProjectNm
    telteDex
    cspEMRJinchal
    cspEMRJupsu
    cspEMRManagement
    csp제증명
    cspKicho
    cspEMRByEntry
    cspEMRWardRecord
    cspEMRJiwon
    cspWonmu
    cspAccountDetail
    cspAccounting
    cspHanJinchal
    cspDaysOrder
    cspDaysBesik
    cspDRG
    cspChungGu
    cspStat
    cspBojo
    cspJego
    cspHSMP
    cspSunap
    cspCRM
End Enum

Public Enum FormNm
    frmMain 
    frmEMRJinchal
    frmNewJinchal
    frmHanJinchal
    frm제증명
    frm공휴일등록
    frm기타코드등록
    frmByEntry
    frmEMRByEntry
    frmMixPrint
    FrmEMRWardPrint
    frmEMRWardRecord
    FrmEMRYakGuk
    FrmEMRJusa
    FrmEMRLab
    FrmEMRMulri
    FrmEMRBang
    FrmEMRBesik
    frmhEMRTangJe 
    frmhEMRGumsa
    frmhEMRMulri
    frm약수가등록
    frm묶음등록
    frm의사등록 
    frm병실등록
    Frm병원관련등록 
    frmICD코드등록 
    frmJupsu
    FrmReserveMain
    FrmIb
    FrmJaeMyung
    frmAccountDetail
    frmYongsu
    FrmByungsil
    FrmSn
    frmCodeConv
    frmYuhyungConv 
    FrmBalNumApp
    frmPayList
    frmEMRViewer
    frmPaySubmit
    FrmItTeList 
    frmNewHJinchal
    frmHJinchal
    frmBatchOrder
    frmDaysBesik
    FrmLtcDrgMain
    frmChungGu
    frmStatMain
    frmJego
    frmHSMPMain
    frmUser
    FrmPersonaloutput
    frmSeReceipt
    frmCRMMain
End Enum

''' <summary>
''' With a single member, its only value is zero.
''' </summary>
Public Enum SetupKind
    telteDex
End Enum
End Namespace
