' Settings form that treats a fixed set of panels through the shared IMasterSetting interface.
' When the form loads, each panel loads its data. Save has every panel save, shows a confirmation,
' calls BaseListDataRead, then reloads every panel.
Imports cspModCommon

Public Class frmMasterSetting
    Public Sub New()

        ' 이 호출은 디자이너에 필요합니다.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        tabMaster.SelectedTabIndex = 0
        tabi_실손보험청구.Visible = WSREC.MedihomeUsePC = "Y"

    End Sub
    Public LoadChk As Boolean

    Private Sub frmMasterSetting_Load(sender As Object, e As EventArgs) Handles Me.Load
        Load_Datas()
        ' Set only after every panel's Load_Data has returned.
        LoadChk = True
    End Sub

    Public ReadOnly Property CtrlList As List(Of IMasterSetting)
        Get
            ' A new list is built on each access, and panels load and save in this order.
            Return New IMasterSetting() {UserMS진료실, UserMS_접수실, UserMS병동, UserMS지원실, UserMS기타, UserMS_EMR뷰어, UserMS_EMR서식, UserMS_청구, UserMS_실손보험청구, UserMS_공통서식, UserMS_음성호출, UserMS_네임밴드, UserMS_정신과, UserMS_기간설정1}.ToList
        End Get
    End Property
    Private Sub Load_Datas()
        CtrlList.ForEach(Sub(ctrl As IMasterSetting) ctrl.Load_Data())
    End Sub
    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click

        CtrlList.ForEach(Sub(ctrl As IMasterSetting) ctrl.Save_Data())

        Msg("저장되었습니다.", MessageBoxButtons.OK, 1, "")

        BaseListDataRead()

        ' Runs after BaseListDataRead, so panels load again once it has run.
        Load_Datas()
    End Sub

    Private Sub btnExit_Click(sender As Object, e As EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub


End Class
