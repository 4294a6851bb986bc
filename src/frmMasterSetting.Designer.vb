<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMasterSetting
    Inherits DevComponents.DotNetBar.OfficeForm

    'Form은 Dispose를 재정의하여 구성 요소 목록을 정리합니다.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows Form 디자이너에 필요합니다.
    Private components As System.ComponentModel.IContainer

    '참고: 다음 프로시저는 Windows Form 디자이너에 필요합니다.
    '수정하려면 Windows Form 디자이너를 사용하십시오.  
    '코드 편집기를 사용하여 수정하지 마십시오.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMasterSetting))
        Me.PanelEx1 = New DevComponents.DotNetBar.PanelEx()
        Me.btnExit = New DevComponents.DotNetBar.ButtonX()
        Me.btnSave = New DevComponents.DotNetBar.ButtonX()
        Me.tabMaster = New DevComponents.DotNetBar.TabControl()
        Me.TabControlPanel14 = New DevComponents.DotNetBar.TabControlPanel()
        Me.UserMS_기간설정1 = New telteDex.UserMS_기간설정()
        Me.tabi기간설정 = New DevComponents.DotNetBar.TabItem(Me.components)
        Me.TabControlPanel13 = New DevComponents.DotNetBar.TabControlPanel()
        Me.UserMS_정신과 = New telteDex.UserMS_정신과()
        Me.TabItem12 = New DevComponents.DotNetBar.TabItem(Me.components)
        Me.TabControlPanel1 = New DevComponents.DotNetBar.TabControlPanel()
        Me.UserMS진료실 = New telteDex.UserMS_진료실()
        Me.TabItem1 = New DevComponents.DotNetBar.TabItem(Me.components)
        Me.TabControlPanel12 = New DevComponents.DotNetBar.TabControlPanel()
        Me.UserMS_네임밴드 = New telteDex.UserMS_네임밴드()
        Me.TabItem11 = New DevComponents.DotNetBar.TabItem(Me.components)
        Me.TabControlPanel11 = New DevComponents.DotNetBar.TabControlPanel()
        Me.UserMS_접수실 = New telteDex.userMS_접수실()
        Me.TabItem6 = New DevComponents.DotNetBar.TabItem(Me.components)
        Me.TabControlPanel2 = New DevComponents.DotNetBar.TabControlPanel()
        Me.UserMS_EMR뷰어 = New telteDex.userMS_EMR뷰어()
        Me.TabItem2 = New DevComponents.DotNetBar.TabItem(Me.components)
        Me.TabControlPanel4 = New DevComponents.DotNetBar.TabControlPanel()
        Me.UserMS지원실 = New telteDex.userMS_지원실()
        Me.TabItem4 = New DevComponents.DotNetBar.TabItem(Me.components)
        Me.TabControlPanel3 = New DevComponents.DotNetBar.TabControlPanel()
        Me.UserMS병동 = New telteDex.UserMS병동()
        Me.TabItem3 = New DevComponents.DotNetBar.TabItem(Me.components)
        Me.TabControlPanel6 = New DevComponents.DotNetBar.TabControlPanel()
        Me.UserMS_실손보험청구 = New telteDex.UserMS_실손보험청구()
        Me.tabi_실손보험청구 = New DevComponents.DotNetBar.TabItem(Me.components)
        Me.TabControlPanel10 = New DevComponents.DotNetBar.TabControlPanel()
        Me.UserMS_EMR서식 = New telteDex.userMS_EMR서식()
        Me.TabItem10 = New DevComponents.DotNetBar.TabItem(Me.components)
        Me.TabControlPanel5 = New DevComponents.DotNetBar.TabControlPanel()
        Me.UserMS기타 = New telteDex.userMS_기타()
        Me.TabItem5 = New DevComponents.DotNetBar.TabItem(Me.components)
        Me.TabControlPanel9 = New DevComponents.DotNetBar.TabControlPanel()
        Me.UserMS_청구 = New telteDex.userMS_청구()
        Me.TabItem9 = New DevComponents.DotNetBar.TabItem(Me.components)
        Me.TabControlPanel8 = New DevComponents.DotNetBar.TabControlPanel()
        Me.UserMS_공통서식 = New telteDex.UserMS_공통서식()
        Me.TabItem8 = New DevComponents.DotNetBar.TabItem(Me.components)
        Me.TabControlPanel7 = New DevComponents.DotNetBar.TabControlPanel()
        Me.UserMS_음성호출 = New telteDex.UserMS_음성호출()
        Me.TabItem7 = New DevComponents.DotNetBar.TabItem(Me.components)
        Me.PanelEx1.SuspendLayout()
        CType(Me.tabMaster, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabMaster.SuspendLayout()
        Me.TabControlPanel14.SuspendLayout()
        Me.TabControlPanel13.SuspendLayout()
        Me.TabControlPanel1.SuspendLayout()
        Me.TabControlPanel12.SuspendLayout()
        Me.TabControlPanel11.SuspendLayout()
        Me.TabControlPanel2.SuspendLayout()
        Me.TabControlPanel4.SuspendLayout()
        Me.TabControlPanel3.SuspendLayout()
        Me.TabControlPanel6.SuspendLayout()
        Me.TabControlPanel10.SuspendLayout()
        Me.TabControlPanel5.SuspendLayout()
        Me.TabControlPanel9.SuspendLayout()
        Me.TabControlPanel8.SuspendLayout()
        Me.TabControlPanel7.SuspendLayout()
        Me.SuspendLayout()
        '
        'PanelEx1
        '
        Me.PanelEx1.CanvasColor = System.Drawing.SystemColors.Control
        Me.PanelEx1.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.PanelEx1.Controls.Add(Me.btnExit)
        Me.PanelEx1.Controls.Add(Me.btnSave)
        Me.PanelEx1.DisabledBackColor = System.Drawing.Color.Empty
        Me.PanelEx1.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelEx1.Location = New System.Drawing.Point(0, 0)
        Me.PanelEx1.Name = "PanelEx1"
        Me.PanelEx1.Size = New System.Drawing.Size(769, 35)
        Me.PanelEx1.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx1.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.PanelEx1.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.PanelEx1.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PanelEx1.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.PanelEx1.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PanelEx1.Style.GradientAngle = 90
        Me.PanelEx1.TabIndex = 0
        '
        'btnExit
        '
        Me.btnExit.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnExit.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnExit.BackColor = System.Drawing.Color.Maroon
        Me.btnExit.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnExit.Location = New System.Drawing.Point(716, 3)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor()
        Me.btnExit.Size = New System.Drawing.Size(49, 29)
        Me.btnExit.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.btnExit.TabIndex = 63
        Me.btnExit.Text = "종료"
        Me.btnExit.TextColor = System.Drawing.Color.White
        '
        'btnSave
        '
        Me.btnSave.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSave.BackColor = System.Drawing.SystemColors.Highlight
        Me.btnSave.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnSave.Location = New System.Drawing.Point(665, 3)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor()
        Me.btnSave.Size = New System.Drawing.Size(49, 29)
        Me.btnSave.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.btnSave.TabIndex = 62
        Me.btnSave.Text = "저장"
        Me.btnSave.TextColor = System.Drawing.Color.White
        '
        'tabMaster
        '
        Me.tabMaster.BackColor = System.Drawing.Color.FromArgb(CType(CType(182, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.tabMaster.CanReorderTabs = True
        Me.tabMaster.Controls.Add(Me.TabControlPanel1)
        Me.tabMaster.Controls.Add(Me.TabControlPanel14)
        Me.tabMaster.Controls.Add(Me.TabControlPanel13)
        Me.tabMaster.Controls.Add(Me.TabControlPanel12)
        Me.tabMaster.Controls.Add(Me.TabControlPanel11)
        Me.tabMaster.Controls.Add(Me.TabControlPanel2)
        Me.tabMaster.Controls.Add(Me.TabControlPanel4)
        Me.tabMaster.Controls.Add(Me.TabControlPanel3)
        Me.tabMaster.Controls.Add(Me.TabControlPanel6)
        Me.tabMaster.Controls.Add(Me.TabControlPanel10)
        Me.tabMaster.Controls.Add(Me.TabControlPanel5)
        Me.tabMaster.Controls.Add(Me.TabControlPanel9)
        Me.tabMaster.Controls.Add(Me.TabControlPanel8)
        Me.tabMaster.Controls.Add(Me.TabControlPanel7)
        Me.tabMaster.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabMaster.Location = New System.Drawing.Point(0, 35)
        Me.tabMaster.Name = "tabMaster"
        Me.tabMaster.SelectedTabFont = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Bold)
        Me.tabMaster.SelectedTabIndex = 1
        Me.tabMaster.Size = New System.Drawing.Size(769, 532)
        Me.tabMaster.Style = DevComponents.DotNetBar.eTabStripStyle.Office2007
        Me.tabMaster.TabIndex = 8
        Me.tabMaster.TabLayoutType = DevComponents.DotNetBar.eTabLayoutType.FixedWithNavigationBox
        Me.tabMaster.Tabs.Add(Me.TabItem1)
        Me.tabMaster.Tabs.Add(Me.TabItem6)
        Me.tabMaster.Tabs.Add(Me.TabItem3)
        Me.tabMaster.Tabs.Add(Me.TabItem4)
        Me.tabMaster.Tabs.Add(Me.TabItem2)
        Me.tabMaster.Tabs.Add(Me.TabItem10)
        Me.tabMaster.Tabs.Add(Me.TabItem7)
        Me.tabMaster.Tabs.Add(Me.tabi_실손보험청구)
        Me.tabMaster.Tabs.Add(Me.TabItem8)
        Me.tabMaster.Tabs.Add(Me.TabItem9)
        Me.tabMaster.Tabs.Add(Me.TabItem5)
        Me.tabMaster.Tabs.Add(Me.TabItem11)
        Me.tabMaster.Tabs.Add(Me.TabItem12)
        Me.tabMaster.Tabs.Add(Me.tabi기간설정)
        Me.tabMaster.Text = "TabControl1"
        '
        'TabControlPanel14
        '
        Me.TabControlPanel14.Controls.Add(Me.UserMS_기간설정1)
        Me.TabControlPanel14.DisabledBackColor = System.Drawing.Color.Empty
        Me.TabControlPanel14.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControlPanel14.Location = New System.Drawing.Point(0, 47)
        Me.TabControlPanel14.Name = "TabControlPanel14"
        Me.TabControlPanel14.Padding = New System.Windows.Forms.Padding(1)
        Me.TabControlPanel14.Size = New System.Drawing.Size(769, 485)
        Me.TabControlPanel14.Style.BackColor1.Color = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TabControlPanel14.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.TabControlPanel14.Style.BorderColor.Color = System.Drawing.Color.FromArgb(CType(CType(91, Byte), Integer), CType(CType(134, Byte), Integer), CType(CType(170, Byte), Integer))
        Me.TabControlPanel14.Style.BorderSide = CType(((DevComponents.DotNetBar.eBorderSide.Left Or DevComponents.DotNetBar.eBorderSide.Right) _
            Or DevComponents.DotNetBar.eBorderSide.Bottom), DevComponents.DotNetBar.eBorderSide)
        Me.TabControlPanel14.Style.GradientAngle = 90
        Me.TabControlPanel14.TabIndex = 194
        Me.TabControlPanel14.TabItem = Me.tabi기간설정
        '
        'UserMS_기간설정1
        '
        Me.UserMS_기간설정1.BackColor = System.Drawing.Color.Transparent
        Me.UserMS_기간설정1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UserMS_기간설정1.Location = New System.Drawing.Point(1, 1)
        Me.UserMS_기간설정1.Name = "UserMS_기간설정1"
        Me.UserMS_기간설정1.Size = New System.Drawing.Size(767, 483)
        Me.UserMS_기간설정1.TabIndex = 0
        '
        'tabi기간설정
        '
        Me.tabi기간설정.AttachedControl = Me.TabControlPanel14
        Me.tabi기간설정.Name = "tabi기간설정"
        Me.tabi기간설정.Text = "기간설정"
        '
        'TabControlPanel13
        '
        Me.TabControlPanel13.Controls.Add(Me.UserMS_정신과)
        Me.TabControlPanel13.DisabledBackColor = System.Drawing.Color.Empty
        Me.TabControlPanel13.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControlPanel13.Location = New System.Drawing.Point(0, 47)
        Me.TabControlPanel13.Name = "TabControlPanel13"
        Me.TabControlPanel13.Padding = New System.Windows.Forms.Padding(1)
        Me.TabControlPanel13.Size = New System.Drawing.Size(769, 485)
        Me.TabControlPanel13.Style.BackColor1.Color = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TabControlPanel13.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.TabControlPanel13.Style.BorderColor.Color = System.Drawing.Color.FromArgb(CType(CType(91, Byte), Integer), CType(CType(134, Byte), Integer), CType(CType(170, Byte), Integer))
        Me.TabControlPanel13.Style.BorderSide = CType(((DevComponents.DotNetBar.eBorderSide.Left Or DevComponents.DotNetBar.eBorderSide.Right) _
            Or DevComponents.DotNetBar.eBorderSide.Bottom), DevComponents.DotNetBar.eBorderSide)
        Me.TabControlPanel13.Style.GradientAngle = 90
        Me.TabControlPanel13.TabIndex = 154
        Me.TabControlPanel13.TabItem = Me.TabItem12
        '
        'UserMS_정신과
        '
        Me.UserMS_정신과.BackColor = System.Drawing.Color.Transparent
        Me.UserMS_정신과.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UserMS_정신과.Location = New System.Drawing.Point(1, 1)
        Me.UserMS_정신과.Name = "UserMS_정신과"
        Me.UserMS_정신과.Size = New System.Drawing.Size(767, 483)
        Me.UserMS_정신과.TabIndex = 0
        '
        'TabItem12
        '
        Me.TabItem12.AttachedControl = Me.TabControlPanel13
        Me.TabItem12.Name = "TabItem12"
        Me.TabItem12.Text = "정신과"
        '
        'TabControlPanel1
        '
        Me.TabControlPanel1.Controls.Add(Me.UserMS진료실)
        Me.TabControlPanel1.DisabledBackColor = System.Drawing.Color.Empty
        Me.TabControlPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControlPanel1.Location = New System.Drawing.Point(0, 47)
        Me.TabControlPanel1.Name = "TabControlPanel1"
        Me.TabControlPanel1.Padding = New System.Windows.Forms.Padding(1)
        Me.TabControlPanel1.Size = New System.Drawing.Size(769, 485)
        Me.TabControlPanel1.Style.BackColor1.Color = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TabControlPanel1.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.TabControlPanel1.Style.BorderColor.Color = System.Drawing.Color.FromArgb(CType(CType(91, Byte), Integer), CType(CType(134, Byte), Integer), CType(CType(170, Byte), Integer))
        Me.TabControlPanel1.Style.BorderSide = CType(((DevComponents.DotNetBar.eBorderSide.Left Or DevComponents.DotNetBar.eBorderSide.Right) _
            Or DevComponents.DotNetBar.eBorderSide.Bottom), DevComponents.DotNetBar.eBorderSide)
        Me.TabControlPanel1.Style.GradientAngle = 90
        Me.TabControlPanel1.TabIndex = 1
        Me.TabControlPanel1.TabItem = Me.TabItem1
        '
        'UserMS진료실
        '
        Me.UserMS진료실.BackColor = System.Drawing.Color.Transparent
        Me.UserMS진료실.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UserMS진료실.Location = New System.Drawing.Point(1, 1)
        Me.UserMS진료실.Name = "UserMS진료실"
        Me.UserMS진료실.Size = New System.Drawing.Size(767, 483)
        Me.UserMS진료실.TabIndex = 0
        '
        'TabItem1
        '
        Me.TabItem1.AttachedControl = Me.TabControlPanel1
        Me.TabItem1.Name = "TabItem1"
        Me.TabItem1.Text = "진료실"
        '
        'TabControlPanel12
        '
        Me.TabControlPanel12.Controls.Add(Me.UserMS_네임밴드)
        Me.TabControlPanel12.DisabledBackColor = System.Drawing.Color.Empty
        Me.TabControlPanel12.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControlPanel12.Location = New System.Drawing.Point(0, 47)
        Me.TabControlPanel12.Name = "TabControlPanel12"
        Me.TabControlPanel12.Padding = New System.Windows.Forms.Padding(1)
        Me.TabControlPanel12.Size = New System.Drawing.Size(769, 485)
        Me.TabControlPanel12.Style.BackColor1.Color = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TabControlPanel12.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.TabControlPanel12.Style.BorderColor.Color = System.Drawing.Color.FromArgb(CType(CType(91, Byte), Integer), CType(CType(134, Byte), Integer), CType(CType(170, Byte), Integer))
        Me.TabControlPanel12.Style.BorderSide = CType(((DevComponents.DotNetBar.eBorderSide.Left Or DevComponents.DotNetBar.eBorderSide.Right) _
            Or DevComponents.DotNetBar.eBorderSide.Bottom), DevComponents.DotNetBar.eBorderSide)
        Me.TabControlPanel12.Style.GradientAngle = 90
        Me.TabControlPanel12.TabIndex = 117
        Me.TabControlPanel12.TabItem = Me.TabItem11
        '
        'UserMS_네임밴드
        '
        Me.UserMS_네임밴드.BackColor = System.Drawing.Color.Transparent
        Me.UserMS_네임밴드.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UserMS_네임밴드.Location = New System.Drawing.Point(1, 1)
        Me.UserMS_네임밴드.Name = "UserMS_네임밴드"
        Me.UserMS_네임밴드.Size = New System.Drawing.Size(767, 483)
        Me.UserMS_네임밴드.TabIndex = 0
        '
        'TabItem11
        '
        Me.TabItem11.AttachedControl = Me.TabControlPanel12
        Me.TabItem11.Name = "TabItem11"
        Me.TabItem11.Text = "네임밴드"
        '
        'TabControlPanel11
        '
        Me.TabControlPanel11.Controls.Add(Me.UserMS_접수실)
        Me.TabControlPanel11.DisabledBackColor = System.Drawing.Color.Empty
        Me.TabControlPanel11.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControlPanel11.Location = New System.Drawing.Point(0, 47)
        Me.TabControlPanel11.Name = "TabControlPanel11"
        Me.TabControlPanel11.Padding = New System.Windows.Forms.Padding(1)
        Me.TabControlPanel11.Size = New System.Drawing.Size(769, 485)
        Me.TabControlPanel11.Style.BackColor1.Color = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TabControlPanel11.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.TabControlPanel11.Style.BorderColor.Color = System.Drawing.Color.FromArgb(CType(CType(91, Byte), Integer), CType(CType(134, Byte), Integer), CType(CType(170, Byte), Integer))
        Me.TabControlPanel11.Style.BorderSide = CType(((DevComponents.DotNetBar.eBorderSide.Left Or DevComponents.DotNetBar.eBorderSide.Right) _
            Or DevComponents.DotNetBar.eBorderSide.Bottom), DevComponents.DotNetBar.eBorderSide)
        Me.TabControlPanel11.Style.GradientAngle = 90
        Me.TabControlPanel11.TabIndex = 83
        Me.TabControlPanel11.TabItem = Me.TabItem6
        '
        'UserMS_접수실
        '
        Me.UserMS_접수실.BackColor = System.Drawing.Color.Transparent
        Me.UserMS_접수실.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UserMS_접수실.Location = New System.Drawing.Point(1, 1)
        Me.UserMS_접수실.Name = "UserMS_접수실"
        Me.UserMS_접수실.Size = New System.Drawing.Size(767, 483)
        Me.UserMS_접수실.TabIndex = 0
        '
        'TabItem6
        '
        Me.TabItem6.AttachedControl = Me.TabControlPanel11
        Me.TabItem6.Name = "TabItem6"
        Me.TabItem6.Text = "접수실"
        '
        'TabControlPanel2
        '
        Me.TabControlPanel2.Controls.Add(Me.UserMS_EMR뷰어)
        Me.TabControlPanel2.DisabledBackColor = System.Drawing.Color.Empty
        Me.TabControlPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControlPanel2.Location = New System.Drawing.Point(0, 47)
        Me.TabControlPanel2.Name = "TabControlPanel2"
        Me.TabControlPanel2.Padding = New System.Windows.Forms.Padding(1)
        Me.TabControlPanel2.Size = New System.Drawing.Size(769, 485)
        Me.TabControlPanel2.Style.BackColor1.Color = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TabControlPanel2.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.TabControlPanel2.Style.BorderColor.Color = System.Drawing.Color.FromArgb(CType(CType(91, Byte), Integer), CType(CType(134, Byte), Integer), CType(CType(170, Byte), Integer))
        Me.TabControlPanel2.Style.BorderSide = CType(((DevComponents.DotNetBar.eBorderSide.Left Or DevComponents.DotNetBar.eBorderSide.Right) _
            Or DevComponents.DotNetBar.eBorderSide.Bottom), DevComponents.DotNetBar.eBorderSide)
        Me.TabControlPanel2.Style.GradientAngle = 90
        Me.TabControlPanel2.TabIndex = 5
        Me.TabControlPanel2.TabItem = Me.TabItem2
        '
        'UserMS_EMR뷰어
        '
        Me.UserMS_EMR뷰어.BackColor = System.Drawing.Color.Transparent
        Me.UserMS_EMR뷰어.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UserMS_EMR뷰어.Location = New System.Drawing.Point(1, 1)
        Me.UserMS_EMR뷰어.Name = "UserMS_EMR뷰어"
        Me.UserMS_EMR뷰어.Size = New System.Drawing.Size(767, 483)
        Me.UserMS_EMR뷰어.TabIndex = 0
        '
        'TabItem2
        '
        Me.TabItem2.AttachedControl = Me.TabControlPanel2
        Me.TabItem2.Name = "TabItem2"
        Me.TabItem2.Text = "EMR뷰어"
        '
        'TabControlPanel4
        '
        Me.TabControlPanel4.Controls.Add(Me.UserMS지원실)
        Me.TabControlPanel4.DisabledBackColor = System.Drawing.Color.Empty
        Me.TabControlPanel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControlPanel4.Location = New System.Drawing.Point(0, 47)
        Me.TabControlPanel4.Name = "TabControlPanel4"
        Me.TabControlPanel4.Padding = New System.Windows.Forms.Padding(1)
        Me.TabControlPanel4.Size = New System.Drawing.Size(769, 485)
        Me.TabControlPanel4.Style.BackColor1.Color = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TabControlPanel4.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.TabControlPanel4.Style.BorderColor.Color = System.Drawing.Color.FromArgb(CType(CType(91, Byte), Integer), CType(CType(134, Byte), Integer), CType(CType(170, Byte), Integer))
        Me.TabControlPanel4.Style.BorderSide = CType(((DevComponents.DotNetBar.eBorderSide.Left Or DevComponents.DotNetBar.eBorderSide.Right) _
            Or DevComponents.DotNetBar.eBorderSide.Bottom), DevComponents.DotNetBar.eBorderSide)
        Me.TabControlPanel4.Style.GradientAngle = 90
        Me.TabControlPanel4.TabIndex = 16
        Me.TabControlPanel4.TabItem = Me.TabItem4
        '
        'UserMS지원실
        '
        Me.UserMS지원실.BackColor = System.Drawing.Color.Transparent
        Me.UserMS지원실.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UserMS지원실.Location = New System.Drawing.Point(1, 1)
        Me.UserMS지원실.Name = "UserMS지원실"
        Me.UserMS지원실.Size = New System.Drawing.Size(767, 483)
        Me.UserMS지원실.TabIndex = 0
        '
        'TabItem4
        '
        Me.TabItem4.AttachedControl = Me.TabControlPanel4
        Me.TabItem4.Name = "TabItem4"
        Me.TabItem4.Text = "지원실"
        '
        'TabControlPanel3
        '
        Me.TabControlPanel3.Controls.Add(Me.UserMS병동)
        Me.TabControlPanel3.DisabledBackColor = System.Drawing.Color.Empty
        Me.TabControlPanel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControlPanel3.Location = New System.Drawing.Point(0, 47)
        Me.TabControlPanel3.Name = "TabControlPanel3"
        Me.TabControlPanel3.Padding = New System.Windows.Forms.Padding(1)
        Me.TabControlPanel3.Size = New System.Drawing.Size(769, 485)
        Me.TabControlPanel3.Style.BackColor1.Color = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TabControlPanel3.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.TabControlPanel3.Style.BorderColor.Color = System.Drawing.Color.FromArgb(CType(CType(91, Byte), Integer), CType(CType(134, Byte), Integer), CType(CType(170, Byte), Integer))
        Me.TabControlPanel3.Style.BorderSide = CType(((DevComponents.DotNetBar.eBorderSide.Left Or DevComponents.DotNetBar.eBorderSide.Right) _
            Or DevComponents.DotNetBar.eBorderSide.Bottom), DevComponents.DotNetBar.eBorderSide)
        Me.TabControlPanel3.Style.GradientAngle = 90
        Me.TabControlPanel3.TabIndex = 12
        Me.TabControlPanel3.TabItem = Me.TabItem3
        '
        'UserMS병동
        '
        Me.UserMS병동.BackColor = System.Drawing.Color.Transparent
        Me.UserMS병동.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UserMS병동.Location = New System.Drawing.Point(1, 1)
        Me.UserMS병동.Name = "UserMS병동"
        Me.UserMS병동.Size = New System.Drawing.Size(767, 483)
        Me.UserMS병동.TabIndex = 0
        '
        'TabItem3
        '
        Me.TabItem3.AttachedControl = Me.TabControlPanel3
        Me.TabItem3.Name = "TabItem3"
        Me.TabItem3.Text = "병동"
        '
        'TabControlPanel6
        '
        Me.TabControlPanel6.Controls.Add(Me.UserMS_실손보험청구)
        Me.TabControlPanel6.DisabledBackColor = System.Drawing.Color.Empty
        Me.TabControlPanel6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControlPanel6.Location = New System.Drawing.Point(0, 47)
        Me.TabControlPanel6.Name = "TabControlPanel6"
        Me.TabControlPanel6.Padding = New System.Windows.Forms.Padding(1)
        Me.TabControlPanel6.Size = New System.Drawing.Size(769, 485)
        Me.TabControlPanel6.Style.BackColor1.Color = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TabControlPanel6.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.TabControlPanel6.Style.BorderColor.Color = System.Drawing.Color.FromArgb(CType(CType(91, Byte), Integer), CType(CType(134, Byte), Integer), CType(CType(170, Byte), Integer))
        Me.TabControlPanel6.Style.BorderSide = CType(((DevComponents.DotNetBar.eBorderSide.Left Or DevComponents.DotNetBar.eBorderSide.Right) _
            Or DevComponents.DotNetBar.eBorderSide.Bottom), DevComponents.DotNetBar.eBorderSide)
        Me.TabControlPanel6.Style.GradientAngle = 90
        Me.TabControlPanel6.TabIndex = 26
        Me.TabControlPanel6.TabItem = Me.tabi_실손보험청구
        '
        'UserMS_실손보험청구
        '
        Me.UserMS_실손보험청구.BackColor = System.Drawing.Color.Transparent
        Me.UserMS_실손보험청구.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UserMS_실손보험청구.Location = New System.Drawing.Point(1, 1)
        Me.UserMS_실손보험청구.Name = "UserMS_실손보험청구"
        Me.UserMS_실손보험청구.Size = New System.Drawing.Size(767, 483)
        Me.UserMS_실손보험청구.TabIndex = 0
        '
        'tabi_실손보험청구
        '
        Me.tabi_실손보험청구.AttachedControl = Me.TabControlPanel6
        Me.tabi_실손보험청구.Name = "tabi_실손보험청구"
        Me.tabi_실손보험청구.Text = "메디홈(실손보험청구)"
        '
        'TabControlPanel10
        '
        Me.TabControlPanel10.Controls.Add(Me.UserMS_EMR서식)
        Me.TabControlPanel10.DisabledBackColor = System.Drawing.Color.Empty
        Me.TabControlPanel10.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControlPanel10.Location = New System.Drawing.Point(0, 47)
        Me.TabControlPanel10.Name = "TabControlPanel10"
        Me.TabControlPanel10.Padding = New System.Windows.Forms.Padding(1)
        Me.TabControlPanel10.Size = New System.Drawing.Size(769, 485)
        Me.TabControlPanel10.Style.BackColor1.Color = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TabControlPanel10.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.TabControlPanel10.Style.BorderColor.Color = System.Drawing.Color.FromArgb(CType(CType(91, Byte), Integer), CType(CType(134, Byte), Integer), CType(CType(170, Byte), Integer))
        Me.TabControlPanel10.Style.BorderSide = CType(((DevComponents.DotNetBar.eBorderSide.Left Or DevComponents.DotNetBar.eBorderSide.Right) _
            Or DevComponents.DotNetBar.eBorderSide.Bottom), DevComponents.DotNetBar.eBorderSide)
        Me.TabControlPanel10.Style.GradientAngle = 90
        Me.TabControlPanel10.TabIndex = 64
        Me.TabControlPanel10.TabItem = Me.TabItem10
        '
        'UserMS_EMR서식
        '
        Me.UserMS_EMR서식.BackColor = System.Drawing.Color.Transparent
        Me.UserMS_EMR서식.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UserMS_EMR서식.Location = New System.Drawing.Point(1, 1)
        Me.UserMS_EMR서식.Name = "UserMS_EMR서식"
        Me.UserMS_EMR서식.Size = New System.Drawing.Size(767, 483)
        Me.UserMS_EMR서식.TabIndex = 0
        '
        'TabItem10
        '
        Me.TabItem10.AttachedControl = Me.TabControlPanel10
        Me.TabItem10.Name = "TabItem10"
        Me.TabItem10.Text = "EMR서식"
        '
        'TabControlPanel5
        '
        Me.TabControlPanel5.Controls.Add(Me.UserMS기타)
        Me.TabControlPanel5.DisabledBackColor = System.Drawing.Color.Empty
        Me.TabControlPanel5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControlPanel5.Location = New System.Drawing.Point(0, 47)
        Me.TabControlPanel5.Name = "TabControlPanel5"
        Me.TabControlPanel5.Padding = New System.Windows.Forms.Padding(1)
        Me.TabControlPanel5.Size = New System.Drawing.Size(769, 485)
        Me.TabControlPanel5.Style.BackColor1.Color = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TabControlPanel5.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.TabControlPanel5.Style.BorderColor.Color = System.Drawing.Color.FromArgb(CType(CType(91, Byte), Integer), CType(CType(134, Byte), Integer), CType(CType(170, Byte), Integer))
        Me.TabControlPanel5.Style.BorderSide = CType(((DevComponents.DotNetBar.eBorderSide.Left Or DevComponents.DotNetBar.eBorderSide.Right) _
            Or DevComponents.DotNetBar.eBorderSide.Bottom), DevComponents.DotNetBar.eBorderSide)
        Me.TabControlPanel5.Style.GradientAngle = 90
        Me.TabControlPanel5.TabIndex = 20
        Me.TabControlPanel5.TabItem = Me.TabItem5
        '
        'UserMS기타
        '
        Me.UserMS기타.BackColor = System.Drawing.Color.Transparent
        Me.UserMS기타.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UserMS기타.Location = New System.Drawing.Point(1, 1)
        Me.UserMS기타.Name = "UserMS기타"
        Me.UserMS기타.Size = New System.Drawing.Size(767, 483)
        Me.UserMS기타.TabIndex = 0
        '
        'TabItem5
        '
        Me.TabItem5.AttachedControl = Me.TabControlPanel5
        Me.TabItem5.Name = "TabItem5"
        Me.TabItem5.Text = "기타"
        '
        'TabControlPanel9
        '
        Me.TabControlPanel9.Controls.Add(Me.UserMS_청구)
        Me.TabControlPanel9.DisabledBackColor = System.Drawing.Color.Empty
        Me.TabControlPanel9.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControlPanel9.Location = New System.Drawing.Point(0, 47)
        Me.TabControlPanel9.Name = "TabControlPanel9"
        Me.TabControlPanel9.Padding = New System.Windows.Forms.Padding(1)
        Me.TabControlPanel9.Size = New System.Drawing.Size(769, 485)
        Me.TabControlPanel9.Style.BackColor1.Color = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TabControlPanel9.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.TabControlPanel9.Style.BorderColor.Color = System.Drawing.Color.FromArgb(CType(CType(91, Byte), Integer), CType(CType(134, Byte), Integer), CType(CType(170, Byte), Integer))
        Me.TabControlPanel9.Style.BorderSide = CType(((DevComponents.DotNetBar.eBorderSide.Left Or DevComponents.DotNetBar.eBorderSide.Right) _
            Or DevComponents.DotNetBar.eBorderSide.Bottom), DevComponents.DotNetBar.eBorderSide)
        Me.TabControlPanel9.Style.GradientAngle = 90
        Me.TabControlPanel9.TabIndex = 42
        Me.TabControlPanel9.TabItem = Me.TabItem9
        '
        'UserMS_청구
        '
        Me.UserMS_청구.BackColor = System.Drawing.Color.Transparent
        Me.UserMS_청구.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UserMS_청구.Location = New System.Drawing.Point(1, 1)
        Me.UserMS_청구.Name = "UserMS_청구"
        Me.UserMS_청구.Size = New System.Drawing.Size(767, 483)
        Me.UserMS_청구.TabIndex = 0
        '
        'TabItem9
        '
        Me.TabItem9.AttachedControl = Me.TabControlPanel9
        Me.TabItem9.Name = "TabItem9"
        Me.TabItem9.Text = "청구"
        '
        'TabControlPanel8
        '
        Me.TabControlPanel8.Controls.Add(Me.UserMS_공통서식)
        Me.TabControlPanel8.DisabledBackColor = System.Drawing.Color.Empty
        Me.TabControlPanel8.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControlPanel8.Location = New System.Drawing.Point(0, 47)
        Me.TabControlPanel8.Name = "TabControlPanel8"
        Me.TabControlPanel8.Padding = New System.Windows.Forms.Padding(1)
        Me.TabControlPanel8.Size = New System.Drawing.Size(769, 485)
        Me.TabControlPanel8.Style.BackColor1.Color = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TabControlPanel8.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.TabControlPanel8.Style.BorderColor.Color = System.Drawing.Color.FromArgb(CType(CType(91, Byte), Integer), CType(CType(134, Byte), Integer), CType(CType(170, Byte), Integer))
        Me.TabControlPanel8.Style.BorderSide = CType(((DevComponents.DotNetBar.eBorderSide.Left Or DevComponents.DotNetBar.eBorderSide.Right) _
            Or DevComponents.DotNetBar.eBorderSide.Bottom), DevComponents.DotNetBar.eBorderSide)
        Me.TabControlPanel8.Style.GradientAngle = 90
        Me.TabControlPanel8.TabIndex = 38
        Me.TabControlPanel8.TabItem = Me.TabItem8
        '
        'UserMS_공통서식
        '
        Me.UserMS_공통서식.BackColor = System.Drawing.Color.Transparent
        Me.UserMS_공통서식.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UserMS_공통서식.Location = New System.Drawing.Point(1, 1)
        Me.UserMS_공통서식.Name = "UserMS_공통서식"
        Me.UserMS_공통서식.Size = New System.Drawing.Size(767, 483)
        Me.UserMS_공통서식.TabIndex = 0
        '
        'TabItem8
        '
        Me.TabItem8.AttachedControl = Me.TabControlPanel8
        Me.TabItem8.Name = "TabItem8"
        Me.TabItem8.Text = "공통서식"
        '
        'TabControlPanel7
        '
        Me.TabControlPanel7.Controls.Add(Me.UserMS_음성호출)
        Me.TabControlPanel7.DisabledBackColor = System.Drawing.Color.Empty
        Me.TabControlPanel7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControlPanel7.Location = New System.Drawing.Point(0, 47)
        Me.TabControlPanel7.Name = "TabControlPanel7"
        Me.TabControlPanel7.Padding = New System.Windows.Forms.Padding(1)
        Me.TabControlPanel7.Size = New System.Drawing.Size(769, 485)
        Me.TabControlPanel7.Style.BackColor1.Color = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TabControlPanel7.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.TabControlPanel7.Style.BorderColor.Color = System.Drawing.Color.FromArgb(CType(CType(91, Byte), Integer), CType(CType(134, Byte), Integer), CType(CType(170, Byte), Integer))
        Me.TabControlPanel7.Style.BorderSide = CType(((DevComponents.DotNetBar.eBorderSide.Left Or DevComponents.DotNetBar.eBorderSide.Right) _
            Or DevComponents.DotNetBar.eBorderSide.Bottom), DevComponents.DotNetBar.eBorderSide)
        Me.TabControlPanel7.Style.GradientAngle = 90
        Me.TabControlPanel7.TabIndex = 31
        Me.TabControlPanel7.TabItem = Me.TabItem7
        '
        'UserMS_음성호출
        '
        Me.UserMS_음성호출.BackColor = System.Drawing.Color.Transparent
        Me.UserMS_음성호출.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UserMS_음성호출.Location = New System.Drawing.Point(1, 1)
        Me.UserMS_음성호출.Name = "UserMS_음성호출"
        Me.UserMS_음성호출.Size = New System.Drawing.Size(767, 483)
        Me.UserMS_음성호출.TabIndex = 0
        '
        'TabItem7
        '
        Me.TabItem7.AttachedControl = Me.TabControlPanel7
        Me.TabItem7.Name = "TabItem7"
        Me.TabItem7.Text = "음성호출"
        '
        'frmMasterSetting
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(769, 567)
        Me.Controls.Add(Me.tabMaster)
        Me.Controls.Add(Me.PanelEx1)
        Me.DoubleBuffered = True
        Me.EnableGlass = False
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmMasterSetting"
        Me.Text = "관리자설정"
        Me.PanelEx1.ResumeLayout(False)
        CType(Me.tabMaster, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabMaster.ResumeLayout(False)
        Me.TabControlPanel14.ResumeLayout(False)
        Me.TabControlPanel13.ResumeLayout(False)
        Me.TabControlPanel1.ResumeLayout(False)
        Me.TabControlPanel12.ResumeLayout(False)
        Me.TabControlPanel11.ResumeLayout(False)
        Me.TabControlPanel2.ResumeLayout(False)
        Me.TabControlPanel4.ResumeLayout(False)
        Me.TabControlPanel3.ResumeLayout(False)
        Me.TabControlPanel6.ResumeLayout(False)
        Me.TabControlPanel10.ResumeLayout(False)
        Me.TabControlPanel5.ResumeLayout(False)
        Me.TabControlPanel9.ResumeLayout(False)
        Me.TabControlPanel8.ResumeLayout(False)
        Me.TabControlPanel7.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PanelEx1 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents btnExit As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btnSave As DevComponents.DotNetBar.ButtonX
    Friend WithEvents tabMaster As DevComponents.DotNetBar.TabControl
    Friend WithEvents TabControlPanel1 As DevComponents.DotNetBar.TabControlPanel
    Friend WithEvents TabItem1 As DevComponents.DotNetBar.TabItem
    Friend WithEvents TabControlPanel2 As DevComponents.DotNetBar.TabControlPanel
    Friend WithEvents TabItem2 As DevComponents.DotNetBar.TabItem
    Friend WithEvents TabControlPanel3 As DevComponents.DotNetBar.TabControlPanel
    Friend WithEvents TabItem3 As DevComponents.DotNetBar.TabItem
    Friend WithEvents TabControlPanel4 As DevComponents.DotNetBar.TabControlPanel
    Friend WithEvents TabItem4 As DevComponents.DotNetBar.TabItem
    Friend WithEvents TabControlPanel5 As DevComponents.DotNetBar.TabControlPanel
    Friend WithEvents TabItem5 As DevComponents.DotNetBar.TabItem
    Friend WithEvents TabControlPanel6 As DevComponents.DotNetBar.TabControlPanel
    Friend WithEvents TabControlPanel7 As DevComponents.DotNetBar.TabControlPanel
    Friend WithEvents TabItem7 As DevComponents.DotNetBar.TabItem
    Friend WithEvents TabControlPanel8 As DevComponents.DotNetBar.TabControlPanel
    Friend WithEvents TabItem8 As DevComponents.DotNetBar.TabItem
    Friend WithEvents TabControlPanel9 As DevComponents.DotNetBar.TabControlPanel
    Friend WithEvents TabItem9 As DevComponents.DotNetBar.TabItem
    Friend WithEvents TabControlPanel10 As DevComponents.DotNetBar.TabControlPanel
    Friend WithEvents TabItem10 As DevComponents.DotNetBar.TabItem
    Friend WithEvents UserMS지원실 As userMS_지원실
    Friend WithEvents UserMS기타 As userMS_기타
    Friend WithEvents UserMS진료실 As UserMS_진료실
    Friend WithEvents UserMS병동 As UserMS병동
    Friend WithEvents UserMS_EMR뷰어 As userMS_EMR뷰어
    Friend WithEvents UserMS_EMR서식 As userMS_EMR서식
    Friend WithEvents UserMS_청구 As userMS_청구
    Friend WithEvents UserMS_실손보험청구 As UserMS_실손보험청구
    Friend WithEvents UserMS_공통서식 As UserMS_공통서식
    Friend WithEvents tabi_실손보험청구 As DevComponents.DotNetBar.TabItem
    Friend WithEvents UserMS_음성호출 As UserMS_음성호출
    Friend WithEvents TabControlPanel11 As DevComponents.DotNetBar.TabControlPanel
    Friend WithEvents TabItem6 As DevComponents.DotNetBar.TabItem
    Friend WithEvents UserMS_접수실 As userMS_접수실
    Friend WithEvents TabControlPanel12 As DevComponents.DotNetBar.TabControlPanel
    Friend WithEvents TabItem11 As DevComponents.DotNetBar.TabItem
    Friend WithEvents UserMS_네임밴드 As UserMS_네임밴드
    Friend WithEvents TabControlPanel13 As DevComponents.DotNetBar.TabControlPanel
    Friend WithEvents TabItem12 As DevComponents.DotNetBar.TabItem
    Friend WithEvents UserMS_정신과 As UserMS_정신과
    Friend WithEvents TabControlPanel14 As DevComponents.DotNetBar.TabControlPanel
    Friend WithEvents UserMS_기간설정1 As UserMS_기간설정
    Friend WithEvents tabi기간설정 As DevComponents.DotNetBar.TabItem
End Class
