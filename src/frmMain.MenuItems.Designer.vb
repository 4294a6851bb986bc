Partial Class frmMain
    Inherits System.Windows.Forms.Form

    Friend WithEvents btnUpdateSub0 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnUpdateSub1 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnUpdateSub2 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnUpdateSub3 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnUpdateSub4 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnUpdateSub5 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btn공단공인인증서서버로저장 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnUpdateSub7 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnUpdateSub8 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btn공단공인인증서클라이언트로저장 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents mtpnlMain As DevComponents.DotNetBar.Metro.MetroTilePanel
    Friend WithEvents tmrMsg As Timer
    Friend WithEvents Button1 As Button
    Friend WithEvents btnDataBase As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents tmrMenu As Timer
    Friend WithEvents btnLogOutSet As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnDataMng As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnDataCheck As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnSignPadSetup As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnHiraAgent As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnMasterSetting As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents Label1 As Label
    Friend WithEvents Bar As DevComponents.DotNetBar.Controls.ProgressBarX
    Friend WithEvents btnDataMove As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnCafe As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btnCertInstall As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnTYjupsu As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnLogout As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btnKioskSetup As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnBackupSetting As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnBokwon As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents GalleryContainer2 As DevComponents.DotNetBar.GalleryContainer
    Friend WithEvents btn진료정보교류사업설치 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnMemolist As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnGooddoc As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnDdocdoc As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btn청구사전점검설치 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnHiwebNet As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnShowComVersion As DevComponents.DotNetBar.ButtonItem
End Class
