Partial Class frmMain
    Inherits System.Windows.Forms.Form

    Friend WithEvents UserResizeControl1 As UserResizeControl.UserResizeControl
    Friend WithEvents pnlHospital As DevComponents.DotNetBar.PanelEx
    Friend WithEvents pnlCrumb As System.Windows.Forms.Panel
    Friend WithEvents btnBack As DevComponents.DotNetBar.ButtonX
    Friend WithEvents txtSearch As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents PanelEx3 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents sprHNotice As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprHNotice_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents txtHnotice As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents cmbHnotice As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents ComboItem4 As DevComponents.Editors.ComboItem
    Friend WithEvents ComboItem5 As DevComponents.Editors.ComboItem
    Friend WithEvents ComboItem6 As DevComponents.Editors.ComboItem
    Friend WithEvents btnHnotice As DevComponents.DotNetBar.ButtonX
    Friend WithEvents PanelEx4 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents txtNotice As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents cmbNotice As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents ComboItem1 As DevComponents.Editors.ComboItem
    Friend WithEvents ComboItem2 As DevComponents.Editors.ComboItem
    Friend WithEvents ComboItem3 As DevComponents.Editors.ComboItem
    Friend WithEvents btnNotice As DevComponents.DotNetBar.ButtonX
    Friend WithEvents sprNotice As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprNotice_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents btnAddHNotice As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btnQuick As DevComponents.DotNetBar.Metro.MetroTileItem
    Friend WithEvents btnWonmu As DevComponents.DotNetBar.Metro.MetroTileItem
    Friend WithEvents btnJinryo As DevComponents.DotNetBar.Metro.MetroTileItem
    Friend WithEvents btnBD As DevComponents.DotNetBar.Metro.MetroTileItem
    Friend WithEvents btnJiwon As DevComponents.DotNetBar.Metro.MetroTileItem
    Friend WithEvents btnChung As DevComponents.DotNetBar.Metro.MetroTileItem
    Friend WithEvents btnKicho As DevComponents.DotNetBar.Metro.MetroTileItem
    Friend WithEvents btnTong As DevComponents.DotNetBar.Metro.MetroTileItem
    Friend WithEvents btnBojo As DevComponents.DotNetBar.Metro.MetroTileItem
    Friend WithEvents mtpnlSub As DevComponents.DotNetBar.Metro.MetroTilePanel
    Friend WithEvents LabelX4 As DevComponents.DotNetBar.LabelX
    Friend WithEvents imgSanjae As System.Windows.Forms.PictureBox
    Friend WithEvents imgDoctor As System.Windows.Forms.PictureBox
    Friend WithEvents imgHosp As System.Windows.Forms.PictureBox
    Friend WithEvents imgBokji As System.Windows.Forms.PictureBox
    Friend WithEvents imgGongDan As System.Windows.Forms.PictureBox
    Friend WithEvents imgHira As System.Windows.Forms.PictureBox
    Friend WithEvents btnRemote As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btnUpdate As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btnSetting As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btnSettingSub0 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnSettingSub1 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnSettingSub2 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnSettingSub3 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnSettingSub4 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnSettingSub5 As DevComponents.DotNetBar.ButtonItem

End Class
