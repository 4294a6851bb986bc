Partial Class frmMain
    Inherits System.Windows.Forms.Form

    '참고:  다음 프로시저는 Windows Form 디자이너에 필요합니다.
    '수정하려면 Windows Form 디자이너를 사용하십시오.  
    '코드 편집기를 사용하여 수정하지 마십시오.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim ScrollBarRenderer1 As FarPoint.Win.Spread.FlatScrollBarRenderer = New FarPoint.Win.Spread.FlatScrollBarRenderer()
        Dim ScrollBarRenderer2 As FarPoint.Win.Spread.FlatScrollBarRenderer = New FarPoint.Win.Spread.FlatScrollBarRenderer()
        Dim ScrollBarRenderer3 As FarPoint.Win.Spread.FlatScrollBarRenderer = New FarPoint.Win.Spread.FlatScrollBarRenderer()
        Dim ScrollBarRenderer4 As FarPoint.Win.Spread.FlatScrollBarRenderer = New FarPoint.Win.Spread.FlatScrollBarRenderer()
        Dim ImageCellType2 As FarPoint.Win.Spread.CellType.ImageCellType = New FarPoint.Win.Spread.CellType.ImageCellType()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.UserResizeControl1 = New UserResizeControl.UserResizeControl()
        Me.pnlHospital = New DevComponents.DotNetBar.PanelEx()
        Me.btnAdditionalService = New DevComponents.DotNetBar.ButtonX()
        Me.btnMessage = New DevComponents.DotNetBar.ButtonX()
        Me.btnLogout = New DevComponents.DotNetBar.ButtonX()
        Me.btnRemote = New DevComponents.DotNetBar.ButtonX()
        Me.btnUpdate = New DevComponents.DotNetBar.ButtonX()
        Me.btnUpdateSub0 = New DevComponents.DotNetBar.ButtonItem()
        Me.btnUpdateSub1 = New DevComponents.DotNetBar.ButtonItem()
        Me.btnUpdateSub2 = New DevComponents.DotNetBar.ButtonItem()
        Me.btnUpdateSub3 = New DevComponents.DotNetBar.ButtonItem()
        Me.btnUpdateSub4 = New DevComponents.DotNetBar.ButtonItem()
        Me.btnUpdateSub5 = New DevComponents.DotNetBar.ButtonItem()
        Me.btn공단공인인증서서버로저장 = New DevComponents.DotNetBar.ButtonItem()
        Me.btn공단공인인증서클라이언트로저장 = New DevComponents.DotNetBar.ButtonItem()
        Me.btnUpdateSub7 = New DevComponents.DotNetBar.ButtonItem()
        Me.btnUpdateSub8 = New DevComponents.DotNetBar.ButtonItem()
        Me.btnHiraAgent = New DevComponents.DotNetBar.ButtonItem()
        Me.btnCertInstall = New DevComponents.DotNetBar.ButtonItem()
        Me.btn진료정보교류사업설치 = New DevComponents.DotNetBar.ButtonItem()
        Me.btn청구사전점검설치 = New DevComponents.DotNetBar.ButtonItem()
        Me.btnCef설치 = New DevComponents.DotNetBar.ButtonItem()
        Me.btnSelectComVersion = New DevComponents.DotNetBar.ButtonItem()
        Me.btnSuClientSave = New DevComponents.DotNetBar.ButtonItem()
        Me.btnSuClientDownload = New DevComponents.DotNetBar.ButtonItem()
        Me.btnSetting = New DevComponents.DotNetBar.ButtonX()
        Me.btnSettingSub0 = New DevComponents.DotNetBar.ButtonItem()
        Me.btnSettingSub1 = New DevComponents.DotNetBar.ButtonItem()
        Me.btnSettingSub2 = New DevComponents.DotNetBar.ButtonItem()
        Me.btnSettingSub3 = New DevComponents.DotNetBar.ButtonItem()
        Me.btnSettingSub4 = New DevComponents.DotNetBar.ButtonItem()
        Me.btnSettingSub5 = New DevComponents.DotNetBar.ButtonItem()
        Me.btnTYjupsu = New DevComponents.DotNetBar.ButtonItem()
        Me.btnHiwebNet = New DevComponents.DotNetBar.ButtonItem()
        Me.btnHiwebNet1 = New DevComponents.DotNetBar.ButtonItem()
        Me.btnHiwebNet2 = New DevComponents.DotNetBar.ButtonItem()
        Me.btnGooddoc = New DevComponents.DotNetBar.ButtonItem()
        Me.btnDdocdoc = New DevComponents.DotNetBar.ButtonItem()
        Me.btnMasterSetting = New DevComponents.DotNetBar.ButtonItem()
        Me.btnDataBase = New DevComponents.DotNetBar.ButtonItem()
        Me.btnDataMng = New DevComponents.DotNetBar.ButtonItem()
        Me.btnDataCheck = New DevComponents.DotNetBar.ButtonItem()
        Me.btnDataMove = New DevComponents.DotNetBar.ButtonItem()
        Me.btnLogOutSet = New DevComponents.DotNetBar.ButtonItem()
        Me.btnSignPadSetup = New DevComponents.DotNetBar.ButtonItem()
        Me.btnKioskSetup = New DevComponents.DotNetBar.ButtonItem()
        Me.btnBackupSetting = New DevComponents.DotNetBar.ButtonItem()
        Me.btnBokwon = New DevComponents.DotNetBar.ButtonItem()
        Me.btnMemolist = New DevComponents.DotNetBar.ButtonItem()
        Me.btnServerEMRForm = New DevComponents.DotNetBar.ButtonItem()
        Me.txtSearch = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.btnBack = New DevComponents.DotNetBar.ButtonX()
        Me.pnlCrumb = New System.Windows.Forms.Panel()
        Me.PanelEx3 = New DevComponents.DotNetBar.PanelEx()
        Me.btnAddHNotice = New DevComponents.DotNetBar.ButtonX()
        Me.sprHNotice = New FarPoint.Win.Spread.FpSpread()
        Me.sprHNotice_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.txtHnotice = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.cmbHnotice = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.ComboItem4 = New DevComponents.Editors.ComboItem()
        Me.ComboItem5 = New DevComponents.Editors.ComboItem()
        Me.ComboItem6 = New DevComponents.Editors.ComboItem()
        Me.btnHnotice = New DevComponents.DotNetBar.ButtonX()
        Me.PanelEx4 = New DevComponents.DotNetBar.PanelEx()
        Me.btnCafe = New DevComponents.DotNetBar.ButtonX()
        Me.txtNotice = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.cmbNotice = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.ComboItem1 = New DevComponents.Editors.ComboItem()
        Me.ComboItem2 = New DevComponents.Editors.ComboItem()
        Me.ComboItem3 = New DevComponents.Editors.ComboItem()
        Me.btnNotice = New DevComponents.DotNetBar.ButtonX()
        Me.sprNotice = New FarPoint.Win.Spread.FpSpread()
        Me.sprNotice_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.mtpnlMain = New DevComponents.DotNetBar.Metro.MetroTilePanel()
        Me.btnQuick = New DevComponents.DotNetBar.Metro.MetroTileItem()
        Me.btnWonmu = New DevComponents.DotNetBar.Metro.MetroTileItem()
        Me.btnJinryo = New DevComponents.DotNetBar.Metro.MetroTileItem()
        Me.btnBD = New DevComponents.DotNetBar.Metro.MetroTileItem()
        Me.btnJiwon = New DevComponents.DotNetBar.Metro.MetroTileItem()
        Me.btnChung = New DevComponents.DotNetBar.Metro.MetroTileItem()
        Me.btnKicho = New DevComponents.DotNetBar.Metro.MetroTileItem()
        Me.btnTong = New DevComponents.DotNetBar.Metro.MetroTileItem()
        Me.btnBojo = New DevComponents.DotNetBar.Metro.MetroTileItem()
        Me.mtpnlSub = New DevComponents.DotNetBar.Metro.MetroTilePanel()
        Me.imgHira = New System.Windows.Forms.PictureBox()
        Me.imgGongDan = New System.Windows.Forms.PictureBox()
        Me.imgBokji = New System.Windows.Forms.PictureBox()
        Me.imgSanjae = New System.Windows.Forms.PictureBox()
        Me.imgHosp = New System.Windows.Forms.PictureBox()
        Me.imgDoctor = New System.Windows.Forms.PictureBox()
        Me.LabelX4 = New DevComponents.DotNetBar.LabelX()
        Me.tmrMsg = New System.Windows.Forms.Timer(Me.components)
        Me.Button1 = New System.Windows.Forms.Button()
        Me.tmrMenu = New System.Windows.Forms.Timer(Me.components)
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Bar = New DevComponents.DotNetBar.Controls.ProgressBarX()
        Me.GalleryContainer2 = New DevComponents.DotNetBar.GalleryContainer()
        Me.imgClickStore = New System.Windows.Forms.PictureBox()
        Me.pnlTitle = New DevComponents.DotNetBar.PanelEx()
        Me.pnlHospital.SuspendLayout()
        Me.PanelEx3.SuspendLayout()
        CType(Me.sprHNotice, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprHNotice_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelEx4.SuspendLayout()
        CType(Me.sprNotice, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprNotice_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgHira, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgGongDan, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgBokji, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgSanjae, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgHosp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgDoctor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgClickStore, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        'UserResizeControl1
        Me.UserResizeControl1._Combobox_DropDownWidth = False
        Me.UserResizeControl1._MaxLength_Replace_ToByte = False
        Me.UserResizeControl1._SelectAllOption = True
        Me.UserResizeControl1._Spread_DropDownWidth = False
        Me.UserResizeControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UserResizeControl1.Enabled = False
        Me.UserResizeControl1.Location = New System.Drawing.Point(0, 0)
        Me.UserResizeControl1.Name = "UserResizeControl1"
        Me.UserResizeControl1.Parent_Form = Me
        Me.UserResizeControl1.Size = New System.Drawing.Size(1110, 730)
        Me.UserResizeControl1.TabIndex = 4
        Me.UserResizeControl1.TabStop = False
        Me.UserResizeControl1.TopLevelSize = New System.Drawing.Size(1110, 730)
        Me.UserResizeControl1.UseCtrlResize = True
        'pnlHospital
        Me.pnlHospital.CanvasColor = System.Drawing.SystemColors.Control
        Me.pnlHospital.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2016
        Me.pnlHospital.Controls.Add(Me.btnAdditionalService)
        Me.pnlHospital.Controls.Add(Me.btnMessage)
        Me.pnlHospital.Controls.Add(Me.btnLogout)
        Me.pnlHospital.Controls.Add(Me.btnRemote)
        Me.pnlHospital.Controls.Add(Me.btnUpdate)
        Me.pnlHospital.Controls.Add(Me.btnSetting)
        Me.pnlHospital.DisabledBackColor = System.Drawing.Color.Empty
        Me.pnlHospital.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlHospital.Font = New System.Drawing.Font("돋움", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.pnlHospital.Location = New System.Drawing.Point(0, 0)
        Me.pnlHospital.Name = "pnlHospital"
        Me.pnlHospital.Size = New System.Drawing.Size(1110, 37)
        Me.pnlHospital.Style.BackColor1.Color = System.Drawing.Color.Transparent
        Me.pnlHospital.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.pnlHospital.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarItemText
        Me.pnlHospital.Style.GradientAngle = 90
        Me.pnlHospital.Style.MarginLeft = 20
        Me.pnlHospital.TabIndex = 30
        'btnAdditionalService
        Me.btnAdditionalService.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnAdditionalService.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnAdditionalService.Font = New System.Drawing.Font("돋움", 9.0!)
        Me.btnAdditionalService.Image = CType(resources.GetObject("btnAdditionalService.Image"), System.Drawing.Image)
        Me.btnAdditionalService.ImageFixedSize = New System.Drawing.Size(30, 30)
        Me.btnAdditionalService.Location = New System.Drawing.Point(439, 4)
        Me.btnAdditionalService.Name = "btnAdditionalService"
        Me.btnAdditionalService.Size = New System.Drawing.Size(130, 33)
        Me.btnAdditionalService.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2016
        Me.btnAdditionalService.SymbolColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnAdditionalService.SymbolSet = DevComponents.DotNetBar.eSymbolSet.Material
        Me.btnAdditionalService.TabIndex = 21
        Me.btnAdditionalService.Text = "부가서비스 문의"
        'btnMessage
        Me.btnMessage.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnMessage.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnMessage.Font = New System.Drawing.Font("돋움", 9.0!)
        Me.btnMessage.Image = CType(resources.GetObject("btnMessage.Image"), System.Drawing.Image)
        Me.btnMessage.ImageFixedSize = New System.Drawing.Size(30, 30)
        Me.btnMessage.Location = New System.Drawing.Point(575, 4)
        Me.btnMessage.Name = "btnMessage"
        Me.btnMessage.Size = New System.Drawing.Size(65, 33)
        Me.btnMessage.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2016
        Me.btnMessage.SymbolColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnMessage.SymbolSet = DevComponents.DotNetBar.eSymbolSet.Material
        Me.btnMessage.SymbolSize = 18.0!
        Me.btnMessage.TabIndex = 20
        Me.btnMessage.Text = "쪽지"
        'btnLogout
        Me.btnLogout.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnLogout.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnLogout.Font = New System.Drawing.Font("돋움", 9.0!)
        Me.btnLogout.Image = CType(resources.GetObject("btnLogout.Image"), System.Drawing.Image)
        Me.btnLogout.ImageFixedSize = New System.Drawing.Size(30, 24)
        Me.btnLogout.Location = New System.Drawing.Point(1017, 4)
        Me.btnLogout.Name = "btnLogout"
        Me.btnLogout.Size = New System.Drawing.Size(90, 33)
        Me.btnLogout.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2016
        Me.btnLogout.SymbolSize = 17.0!
        Me.btnLogout.TabIndex = 19
        Me.btnLogout.Text = "로그아웃"
        'btnRemote
        Me.btnRemote.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnRemote.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnRemote.Font = New System.Drawing.Font("돋움", 9.0!)
        Me.btnRemote.Image = CType(resources.GetObject("btnRemote.Image"), System.Drawing.Image)
        Me.btnRemote.ImageFixedSize = New System.Drawing.Size(30, 24)
        Me.btnRemote.Location = New System.Drawing.Point(896, 4)
        Me.btnRemote.Name = "btnRemote"
        Me.btnRemote.Size = New System.Drawing.Size(115, 33)
        Me.btnRemote.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2016
        Me.btnRemote.TabIndex = 15
        Me.btnRemote.Text = "원격지원요청"
        'btnUpdate
        Me.btnUpdate.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnUpdate.AutoExpandOnClick = True
        Me.btnUpdate.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnUpdate.Font = New System.Drawing.Font("돋움", 9.0!)
        Me.btnUpdate.Image = CType(resources.GetObject("btnUpdate.Image"), System.Drawing.Image)
        Me.btnUpdate.ImageFixedSize = New System.Drawing.Size(24, 24)
        Me.btnUpdate.Location = New System.Drawing.Point(750, 4)
        Me.btnUpdate.Name = "btnUpdate"
        Me.btnUpdate.Size = New System.Drawing.Size(140, 33)
        Me.btnUpdate.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2016
        Me.btnUpdate.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.btnUpdateSub0, Me.btnUpdateSub1, Me.btnUpdateSub2, Me.btnUpdateSub3, Me.btnUpdateSub4, Me.btnUpdateSub5, Me.btn공단공인인증서서버로저장, Me.btn공단공인인증서클라이언트로저장, Me.btnUpdateSub7, Me.btnUpdateSub8, Me.btnHiraAgent, Me.btnCertInstall, Me.btn진료정보교류사업설치, Me.btn청구사전점검설치, Me.btnCef설치, Me.btnSelectComVersion, Me.btnSuClientSave, Me.btnSuClientDownload})
        Me.btnUpdate.TabIndex = 14
        Me.btnUpdate.Text = "업데이트 & 도움말"
        'btnUpdateSub0
        Me.btnUpdateSub0.GlobalItem = False
        Me.btnUpdateSub0.Name = "btnUpdateSub0"
        Me.btnUpdateSub0.Text = "프로그램업데이트"
        'btnUpdateSub1
        Me.btnUpdateSub1.GlobalItem = False
        Me.btnUpdateSub1.Name = "btnUpdateSub1"
        Me.btnUpdateSub1.Text = "프로그램재설치"
        'btnUpdateSub2
        Me.btnUpdateSub2.GlobalItem = False
        Me.btnUpdateSub2.Name = "btnUpdateSub2"
        Me.btnUpdateSub2.Text = "약가업데이트"
        'btnUpdateSub3
        Me.btnUpdateSub3.GlobalItem = False
        Me.btnUpdateSub3.Name = "btnUpdateSub3"
        Me.btnUpdateSub3.Text = "재료업데이트"
        'btnUpdateSub4
        Me.btnUpdateSub4.GlobalItem = False
        Me.btnUpdateSub4.Name = "btnUpdateSub4"
        Me.btnUpdateSub4.Text = "수가업데이트"
        'btnUpdateSub5
        Me.btnUpdateSub5.GlobalItem = False
        Me.btnUpdateSub5.Name = "btnUpdateSub5"
        Me.btnUpdateSub5.Text = "A/S계약"
        'btn공단공인인증서서버로저장
        Me.btn공단공인인증서서버로저장.BeginGroup = True
        Me.btn공단공인인증서서버로저장.GlobalItem = False
        Me.btn공단공인인증서서버로저장.Name = "btn공단공인인증서서버로저장"
        Me.btn공단공인인증서서버로저장.Text = "공단공인인증서(서버로 저장)"
        'btn공단공인인증서클라이언트로저장
        Me.btn공단공인인증서클라이언트로저장.GlobalItem = False
        Me.btn공단공인인증서클라이언트로저장.Name = "btn공단공인인증서클라이언트로저장"
        Me.btn공단공인인증서클라이언트로저장.Text = "공단공인인증서(클라이언트로 저장)"
        'btnUpdateSub7
        Me.btnUpdateSub7.BeginGroup = True
        Me.btnUpdateSub7.GlobalItem = False
        Me.btnUpdateSub7.Name = "btnUpdateSub7"
        Me.btnUpdateSub7.Text = "의료급여자격관련설치"
        'btnUpdateSub8
        Me.btnUpdateSub8.GlobalItem = False
        Me.btnUpdateSub8.Name = "btnUpdateSub8"
        Me.btnUpdateSub8.Text = "DUR설치"
        'btnHiraAgent
        Me.btnHiraAgent.BeginGroup = True
        Me.btnHiraAgent.GlobalItem = False
        Me.btnHiraAgent.Name = "btnHiraAgent"
        Me.btnHiraAgent.Text = "심평원 Agent 설치"
        'btnCertInstall
        Me.btnCertInstall.GlobalItem = False
        Me.btnCertInstall.Name = "btnCertInstall"
        Me.btnCertInstall.Text = "공인인증서 설치"
        'btn진료정보교류사업설치
        Me.btn진료정보교류사업설치.GlobalItem = False
        Me.btn진료정보교류사업설치.Name = "btn진료정보교류사업설치"
        Me.btn진료정보교류사업설치.Text = "진료정보교류사업 설치"
        'btn청구사전점검설치
        Me.btn청구사전점검설치.GlobalItem = False
        Me.btn청구사전점검설치.Name = "btn청구사전점검설치"
        Me.btn청구사전점검설치.Text = "청구사전점검 설치"
        'btnCef설치
        Me.btnCef설치.GlobalItem = False
        Me.btnCef설치.Name = "btnCef설치"
        Me.btnCef설치.Text = "크롬웹브라우저(Cef) 설치"
        'btnSelectComVersion
        Me.btnSelectComVersion.BeginGroup = True
        Me.btnSelectComVersion.GlobalItem = False
        Me.btnSelectComVersion.Name = "btnSelectComVersion"
        Me.btnSelectComVersion.Text = "컴퓨터별 버전 확인"
        'btnSuClientSave
        Me.btnSuClientSave.BeginGroup = True
        Me.btnSuClientSave.GlobalItem = False
        Me.btnSuClientSave.Name = "btnSuClientSave"
        Me.btnSuClientSave.Text = "클라이언트 환경설정 서버에 업로드"
        'btnSuClientDownload
        Me.btnSuClientDownload.GlobalItem = False
        Me.btnSuClientDownload.Name = "btnSuClientDownload"
        Me.btnSuClientDownload.Text = "클라이언트 환경설정 서버에서 다운로드"
        'btnSetting
        Me.btnSetting.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnSetting.AutoExpandOnClick = True
        Me.btnSetting.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnSetting.Font = New System.Drawing.Font("돋움", 9.0!)
        Me.btnSetting.Image = CType(resources.GetObject("btnSetting.Image"), System.Drawing.Image)
        Me.btnSetting.ImageFixedSize = New System.Drawing.Size(25, 25)
        Me.btnSetting.Location = New System.Drawing.Point(646, 4)
        Me.btnSetting.Name = "btnSetting"
        Me.btnSetting.Size = New System.Drawing.Size(98, 33)
        Me.btnSetting.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2016
        Me.btnSetting.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.btnSettingSub0, Me.btnSettingSub1, Me.btnSettingSub2, Me.btnSettingSub3, Me.btnSettingSub4, Me.btnSettingSub5, Me.btnTYjupsu, Me.btnMasterSetting, Me.btnDataBase, Me.btnDataMng, Me.btnDataCheck, Me.btnDataMove, Me.btnLogOutSet, Me.btnSignPadSetup, Me.btnKioskSetup, Me.btnBackupSetting, Me.btnBokwon, Me.btnMemolist, Me.btnServerEMRForm})
        Me.btnSetting.TabIndex = 13
        Me.btnSetting.Text = "설정관리"
        'btnSettingSub0
        Me.btnSettingSub0.GlobalItem = False
        Me.btnSettingSub0.Name = "btnSettingSub0"
        Me.btnSettingSub0.Text = "환경설정"
        'btnSettingSub1
        Me.btnSettingSub1.GlobalItem = False
        Me.btnSettingSub1.Name = "btnSettingSub1"
        Me.btnSettingSub1.Text = "환경설정 Reset"
        'btnSettingSub2
        Me.btnSettingSub2.GlobalItem = False
        Me.btnSettingSub2.Name = "btnSettingSub2"
        Me.btnSettingSub2.Text = "진료안내멘트등록"
        'btnSettingSub3
        Me.btnSettingSub3.GlobalItem = False
        Me.btnSettingSub3.Name = "btnSettingSub3"
        Me.btnSettingSub3.Text = "진료기록부설정"
        Me.btnSettingSub3.Visible = False
        'btnSettingSub4
        Me.btnSettingSub4.GlobalItem = False
        Me.btnSettingSub4.Name = "btnSettingSub4"
        Me.btnSettingSub4.Text = "카드체크기 설정"
        'btnSettingSub5
        Me.btnSettingSub5.GlobalItem = False
        Me.btnSettingSub5.Name = "btnSettingSub5"
        Me.btnSettingSub5.Text = "청구사전점검관련설정"
        'btnTYjupsu
        Me.btnTYjupsu.GlobalItem = False
        Me.btnTYjupsu.Name = "btnTYjupsu"
        Me.btnTYjupsu.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.btnHiwebNet, Me.btnHiwebNet1, Me.btnHiwebNet2, Me.btnGooddoc, Me.btnDdocdoc})
        Me.btnTYjupsu.Text = "자동접수 연동가입"
        'btnHiwebNet
        Me.btnHiwebNet.Name = "btnHiwebNet"
        Me.btnHiwebNet.Text = "메디홈 전체 서비스 가입"
        'btnHiwebNet1
        Me.btnHiwebNet1.Name = "btnHiwebNet1"
        Me.btnHiwebNet1.Text = "메디홈 실손청구 가입"
        'btnHiwebNet2
        Me.btnHiwebNet2.Name = "btnHiwebNet2"
        Me.btnHiwebNet2.Text = "메디홈 관리페이지 로그인"
        'btnGooddoc
        Me.btnGooddoc.Name = "btnGooddoc"
        Me.btnGooddoc.Text = "굿닥 서비스가입"
        'btnDdocdoc
        Me.btnDdocdoc.Name = "btnDdocdoc"
        Me.btnDdocdoc.Text = "똑닥 서비스가입"
        'btnMasterSetting
        Me.btnMasterSetting.BeginGroup = True
        Me.btnMasterSetting.GlobalItem = False
        Me.btnMasterSetting.Name = "btnMasterSetting"
        Me.btnMasterSetting.Text = "관리자설정"
        'btnDataBase
        Me.btnDataBase.BeginGroup = True
        Me.btnDataBase.Name = "btnDataBase"
        Me.btnDataBase.Text = "DataBase 체크"
        'btnDataMng
        Me.btnDataMng.GlobalItem = False
        Me.btnDataMng.Name = "btnDataMng"
        Me.btnDataMng.Text = "데이터관리"
        'btnDataCheck
        Me.btnDataCheck.GlobalItem = False
        Me.btnDataCheck.Name = "btnDataCheck"
        Me.btnDataCheck.Text = "데이터복구"
        'btnDataMove
        Me.btnDataMove.GlobalItem = False
        Me.btnDataMove.Name = "btnDataMove"
        Me.btnDataMove.Text = "데이터이동"
        'btnLogOutSet
        Me.btnLogOutSet.BeginGroup = True
        Me.btnLogOutSet.GlobalItem = False
        Me.btnLogOutSet.Name = "btnLogOutSet"
        Me.btnLogOutSet.Text = "자동로그아웃설정"
        'btnSignPadSetup
        Me.btnSignPadSetup.GlobalItem = False
        Me.btnSignPadSetup.Name = "btnSignPadSetup"
        Me.btnSignPadSetup.Text = "사인패드 설정"
        'btnKioskSetup
        Me.btnKioskSetup.GlobalItem = False
        Me.btnKioskSetup.Name = "btnKioskSetup"
        Me.btnKioskSetup.Text = "키오스크 설정"
        'btnBackupSetting
        Me.btnBackupSetting.BeginGroup = True
        Me.btnBackupSetting.GlobalItem = False
        Me.btnBackupSetting.Name = "btnBackupSetting"
        Me.btnBackupSetting.Text = "백업설정"
        Me.btnBackupSetting.Visible = False
        'btnBokwon
        Me.btnBokwon.GlobalItem = False
        Me.btnBokwon.Name = "btnBokwon"
        Me.btnBokwon.Text = "백업데이터 복원"
        Me.btnBokwon.Visible = False
        'btnMemolist
        Me.btnMemolist.BeginGroup = True
        Me.btnMemolist.GlobalItem = False
        Me.btnMemolist.Name = "btnMemolist"
        Me.btnMemolist.Text = "메모리스트"
        'btnServerEMRForm
        Me.btnServerEMRForm.BeginGroup = True
        Me.btnServerEMRForm.GlobalItem = False
        Me.btnServerEMRForm.Name = "btnServerEMRForm"
        Me.btnServerEMRForm.Text = "서버서식관리"
        'txtSearch
        Me.txtSearch.BackColor = System.Drawing.Color.White
        Me.txtSearch.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtSearch.Border.BorderBottomWidth = 1
        Me.txtSearch.Border.BorderColor = System.Drawing.Color.YellowGreen
        Me.txtSearch.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtSearch.Border.BorderLeftWidth = 1
        Me.txtSearch.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtSearch.Border.BorderRightWidth = 1
        Me.txtSearch.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtSearch.Border.BorderTopWidth = 1
        Me.txtSearch.Border.Class = "DataGridViewBorder"
        Me.txtSearch.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtSearch.ButtonCustom.Symbol = ChrW(&HF002)
        Me.txtSearch.Font = New System.Drawing.Font("돋움", 12.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.txtSearch.Location = New System.Drawing.Point(423, 63)
        Me.txtSearch.Name = "txtSearch"
        Me.txtSearch.PreventEnterBeep = True
        Me.txtSearch.Size = New System.Drawing.Size(263, 29)
        Me.txtSearch.TabIndex = 9
        Me.txtSearch.Tag = "검색,0,0,0,0,"
        Me.txtSearch.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty
        Me.txtSearch.WatermarkColor = System.Drawing.SystemColors.ControlDark
        Me.txtSearch.WatermarkText = "검색하기"
        'btnBack
        Me.btnBack.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnBack.ColorTable = DevComponents.DotNetBar.eButtonColor.Blue
        Me.btnBack.Location = New System.Drawing.Point(691, 63)
        Me.btnBack.Name = "btnBack"
        Me.btnBack.Size = New System.Drawing.Size(26, 29)
        Me.btnBack.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2016
        Me.btnBack.Symbol = ChrW(&HF060)
        Me.btnBack.SymbolSize = 15.0!
        Me.btnBack.TabIndex = 10
        'pnlCrumb
        Me.pnlCrumb.Location = New System.Drawing.Point(16, 63)
        Me.pnlCrumb.Name = "pnlCrumb"
        Me.pnlCrumb.Size = New System.Drawing.Size(400, 30)
        Me.pnlCrumb.TabIndex = 11
        Me.pnlCrumb.Tag = "-c"
        'PanelEx3
        Me.PanelEx3.CanvasColor = System.Drawing.SystemColors.Control
        Me.PanelEx3.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2016
        Me.PanelEx3.Controls.Add(Me.btnAddHNotice)
        Me.PanelEx3.Controls.Add(Me.sprHNotice)
        Me.PanelEx3.Controls.Add(Me.txtHnotice)
        Me.PanelEx3.Controls.Add(Me.cmbHnotice)
        Me.PanelEx3.Controls.Add(Me.btnHnotice)
        Me.PanelEx3.DisabledBackColor = System.Drawing.Color.Empty
        Me.PanelEx3.Location = New System.Drawing.Point(560, 475)
        Me.PanelEx3.Name = "PanelEx3"
        Me.PanelEx3.Size = New System.Drawing.Size(534, 213)
        Me.PanelEx3.Style.BackColor1.Color = System.Drawing.Color.White
        Me.PanelEx3.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PanelEx3.Style.BorderColor.Color = System.Drawing.Color.CornflowerBlue
        Me.PanelEx3.Style.Font = New System.Drawing.Font("굴림", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.PanelEx3.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.RibbonTabItemText
        Me.PanelEx3.Style.GradientAngle = 90
        Me.PanelEx3.Style.LineAlignment = System.Drawing.StringAlignment.Near
        Me.PanelEx3.Style.MarginLeft = 5
        Me.PanelEx3.Style.MarginTop = 5
        Me.PanelEx3.TabIndex = 10
        Me.PanelEx3.Text = "병원 공지사항"
        'btnAddHNotice
        Me.btnAddHNotice.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnAddHNotice.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueWithBackground
        Me.btnAddHNotice.Location = New System.Drawing.Point(495, 3)
        Me.btnAddHNotice.Name = "btnAddHNotice"
        Me.btnAddHNotice.Size = New System.Drawing.Size(31, 21)
        Me.btnAddHNotice.Symbol = ChrW(&HF040)
        Me.btnAddHNotice.SymbolSize = 15.0!
        Me.btnAddHNotice.TabIndex = 19
        'sprHNotice
        Me.sprHNotice.AccessibleDescription = "sprHNotice, Sheet1, Row 0, Column 0, "
        Me.sprHNotice.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.sprHNotice.HorizontalScrollBar.Buttons = New FarPoint.Win.Spread.FpScrollBarButtonCollection("BackwardLineButton,ThumbTrack,ForwardLineButton")
        Me.sprHNotice.HorizontalScrollBar.Name = ""
        ScrollBarRenderer1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprHNotice.HorizontalScrollBar.Renderer = ScrollBarRenderer1
        Me.sprHNotice.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprHNotice.Location = New System.Drawing.Point(11, 37)
        Me.sprHNotice.Name = "sprHNotice"
        Me.sprHNotice.RetainSelectionBlock = False
        Me.sprHNotice.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprHNotice_Sheet1})
        Me.sprHNotice.Size = New System.Drawing.Size(514, 141)
        Me.sprHNotice.Skin = FarPoint.Win.Spread.DefaultSpreadSkins.Office2016White
        Me.sprHNotice.TabIndex = 18
        Me.sprHNotice.VerticalScrollBar.Buttons = New FarPoint.Win.Spread.FpScrollBarButtonCollection("BackwardLineButton,ThumbTrack,ForwardLineButton")
        Me.sprHNotice.VerticalScrollBar.Name = ""
        ScrollBarRenderer2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprHNotice.VerticalScrollBar.Renderer = ScrollBarRenderer2
        'sprHNotice_Sheet1
        Me.sprHNotice_Sheet1.Reset()
        Me.sprHNotice_Sheet1.SheetName = "Sheet1"
        Me.sprHNotice_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprHNotice_Sheet1.ColumnCount = 10
        Me.sprHNotice_Sheet1.RowCount = 10
        Me.sprHNotice_Sheet1.ActiveSkin = FarPoint.Win.Spread.DefaultSkins.Default
        Me.sprHNotice_Sheet1.ColumnFooter.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprHNotice_Sheet1.ColumnFooter.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprHNotice_Sheet1.ColumnFooter.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprHNotice_Sheet1.ColumnFooter.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprHNotice_Sheet1.ColumnFooter.DefaultStyle.Locked = False
        Me.sprHNotice_Sheet1.ColumnFooter.DefaultStyle.Parent = "ColumnFooterFlatOffice2016White"
        Me.sprHNotice_Sheet1.ColumnFooter.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprHNotice_Sheet1.ColumnFooter.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprHNotice_Sheet1.ColumnFooter.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprHNotice_Sheet1.ColumnFooterSheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.sprHNotice_Sheet1.ColumnFooterSheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprHNotice_Sheet1.ColumnFooterSheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprHNotice_Sheet1.ColumnFooterSheetCornerStyle.Locked = False
        Me.sprHNotice_Sheet1.ColumnFooterSheetCornerStyle.Parent = "CornerFooterFlatOffice2016White"
        Me.sprHNotice_Sheet1.ColumnFooterSheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprHNotice_Sheet1.ColumnFooterSheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprHNotice_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "제목"
        Me.sprHNotice_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "내용"
        Me.sprHNotice_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "일자"
        Me.sprHNotice_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "첨부"
        Me.sprHNotice_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "구분"
        Me.sprHNotice_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "실행"
        Me.sprHNotice_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "공지"
        Me.sprHNotice_Sheet1.ColumnHeader.Cells.Get(0, 7).Value = "종별"
        Me.sprHNotice_Sheet1.ColumnHeader.Cells.Get(0, 8).Value = "첨부파일"
        Me.sprHNotice_Sheet1.ColumnHeader.Cells.Get(0, 9).Value = "확장자"
        Me.sprHNotice_Sheet1.ColumnHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprHNotice_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprHNotice_Sheet1.ColumnHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprHNotice_Sheet1.ColumnHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprHNotice_Sheet1.ColumnHeader.DefaultStyle.Locked = False
        Me.sprHNotice_Sheet1.ColumnHeader.DefaultStyle.Parent = "ColumnHeaderFlatOffice2016White"
        Me.sprHNotice_Sheet1.ColumnHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprHNotice_Sheet1.ColumnHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprHNotice_Sheet1.ColumnHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprHNotice_Sheet1.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprHNotice_Sheet1.Columns.Get(0).Label = "제목"
        Me.sprHNotice_Sheet1.Columns.Get(0).Locked = True
        Me.sprHNotice_Sheet1.Columns.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprHNotice_Sheet1.Columns.Get(0).Width = 370.0!
        Me.sprHNotice_Sheet1.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprHNotice_Sheet1.Columns.Get(1).Label = "내용"
        Me.sprHNotice_Sheet1.Columns.Get(1).Locked = True
        Me.sprHNotice_Sheet1.Columns.Get(1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprHNotice_Sheet1.Columns.Get(1).Width = 207.0!
        Me.sprHNotice_Sheet1.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprHNotice_Sheet1.Columns.Get(2).Label = "일자"
        Me.sprHNotice_Sheet1.Columns.Get(2).Locked = True
        Me.sprHNotice_Sheet1.Columns.Get(2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprHNotice_Sheet1.Columns.Get(2).Width = 82.0!
        Me.sprHNotice_Sheet1.Columns.Get(3).Label = "첨부"
        Me.sprHNotice_Sheet1.Columns.Get(3).Locked = True
        Me.sprHNotice_Sheet1.Columns.Get(4).Label = "구분"
        Me.sprHNotice_Sheet1.Columns.Get(4).Locked = True
        Me.sprHNotice_Sheet1.Columns.Get(5).Label = "실행"
        Me.sprHNotice_Sheet1.Columns.Get(5).Locked = True
        Me.sprHNotice_Sheet1.Columns.Get(6).Label = "공지"
        Me.sprHNotice_Sheet1.Columns.Get(6).Locked = True
        Me.sprHNotice_Sheet1.Columns.Get(7).Label = "종별"
        Me.sprHNotice_Sheet1.Columns.Get(7).Locked = True
        Me.sprHNotice_Sheet1.Columns.Get(8).Label = "첨부파일"
        Me.sprHNotice_Sheet1.Columns.Get(8).Locked = True
        Me.sprHNotice_Sheet1.Columns.Get(9).Label = "확장자"
        Me.sprHNotice_Sheet1.Columns.Get(9).Locked = True
        Me.sprHNotice_Sheet1.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprHNotice_Sheet1.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprHNotice_Sheet1.DefaultStyle.Locked = False
        Me.sprHNotice_Sheet1.DefaultStyle.Parent = "DataAreaDefault"
        Me.sprHNotice_Sheet1.FilterBar.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprHNotice_Sheet1.FilterBar.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprHNotice_Sheet1.FilterBar.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprHNotice_Sheet1.FilterBar.DefaultStyle.Locked = False
        Me.sprHNotice_Sheet1.FilterBar.DefaultStyle.Parent = "FilterBarFlatOffice2016White"
        Me.sprHNotice_Sheet1.FilterBar.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprHNotice_Sheet1.FilterBar.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprHNotice_Sheet1.FilterBarHeaderStyle.BackColor = System.Drawing.Color.Empty
        Me.sprHNotice_Sheet1.FilterBarHeaderStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprHNotice_Sheet1.FilterBarHeaderStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprHNotice_Sheet1.FilterBarHeaderStyle.Locked = False
        Me.sprHNotice_Sheet1.FilterBarHeaderStyle.Parent = "FilterBarHeaderFlatOffice2016White"
        Me.sprHNotice_Sheet1.FilterBarHeaderStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprHNotice_Sheet1.FilterBarHeaderStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprHNotice_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.sprHNotice_Sheet1.RowHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprHNotice_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprHNotice_Sheet1.RowHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprHNotice_Sheet1.RowHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprHNotice_Sheet1.RowHeader.DefaultStyle.Locked = False
        Me.sprHNotice_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderFlatOffice2016White"
        Me.sprHNotice_Sheet1.RowHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprHNotice_Sheet1.RowHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprHNotice_Sheet1.RowHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprHNotice_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.sprHNotice_Sheet1.SheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprHNotice_Sheet1.SheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprHNotice_Sheet1.SheetCornerStyle.Locked = False
        Me.sprHNotice_Sheet1.SheetCornerStyle.Parent = "CornerHeaderFlatOffice2016White"
        Me.sprHNotice_Sheet1.SheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprHNotice_Sheet1.SheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprHNotice_Sheet1.VerticalGridLine = New FarPoint.Win.Spread.GridLine(FarPoint.Win.Spread.GridLineType.None)
        Me.sprHNotice_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        'txtHnotice
        Me.txtHnotice.Border.Class = "TextBoxBorder"
        Me.txtHnotice.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtHnotice.Location = New System.Drawing.Point(155, 184)
        Me.txtHnotice.Name = "txtHnotice"
        Me.txtHnotice.PreventEnterBeep = True
        Me.txtHnotice.Size = New System.Drawing.Size(279, 21)
        Me.txtHnotice.TabIndex = 17
        'cmbHnotice
        Me.cmbHnotice.DisplayMember = "Text"
        Me.cmbHnotice.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cmbHnotice.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbHnotice.FormattingEnabled = True
        Me.cmbHnotice.ItemHeight = 16
        Me.cmbHnotice.Items.AddRange(New Object() {Me.ComboItem4, Me.ComboItem5, Me.ComboItem6})
        Me.cmbHnotice.Location = New System.Drawing.Point(63, 184)
        Me.cmbHnotice.Name = "cmbHnotice"
        Me.cmbHnotice.Size = New System.Drawing.Size(86, 22)
        Me.cmbHnotice.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2016
        Me.cmbHnotice.TabIndex = 16
        'ComboItem4
        Me.ComboItem4.Text = "제목"
        'ComboItem5
        Me.ComboItem5.Text = "내용"
        'ComboItem6
        Me.ComboItem6.Text = "제목+내용"
        'btnHnotice
        Me.btnHnotice.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnHnotice.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueWithBackground
        Me.btnHnotice.Location = New System.Drawing.Point(440, 184)
        Me.btnHnotice.Name = "btnHnotice"
        Me.btnHnotice.Size = New System.Drawing.Size(58, 21)
        Me.btnHnotice.TabIndex = 15
        Me.btnHnotice.Text = "검색"
        'PanelEx4
        Me.PanelEx4.CanvasColor = System.Drawing.SystemColors.Control
        Me.PanelEx4.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2016
        Me.PanelEx4.Controls.Add(Me.btnCafe)
        Me.PanelEx4.Controls.Add(Me.txtNotice)
        Me.PanelEx4.Controls.Add(Me.cmbNotice)
        Me.PanelEx4.Controls.Add(Me.btnNotice)
        Me.PanelEx4.Controls.Add(Me.sprNotice)
        Me.PanelEx4.DisabledBackColor = System.Drawing.Color.Empty
        Me.PanelEx4.Location = New System.Drawing.Point(16, 475)
        Me.PanelEx4.Name = "PanelEx4"
        Me.PanelEx4.Size = New System.Drawing.Size(534, 213)
        Me.PanelEx4.Style.BackColor1.Color = System.Drawing.Color.White
        Me.PanelEx4.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PanelEx4.Style.BorderColor.Color = System.Drawing.Color.CornflowerBlue
        Me.PanelEx4.Style.Font = New System.Drawing.Font("굴림", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.PanelEx4.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.RibbonTabItemText
        Me.PanelEx4.Style.GradientAngle = 90
        Me.PanelEx4.Style.LineAlignment = System.Drawing.StringAlignment.Near
        Me.PanelEx4.Style.MarginLeft = 5
        Me.PanelEx4.Style.MarginTop = 5
        Me.PanelEx4.TabIndex = 3
        Me.PanelEx4.Text = "프로그램 공지사항"
        'btnCafe
        Me.btnCafe.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnCafe.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnCafe.Image = CType(resources.GetObject("btnCafe.Image"), System.Drawing.Image)
        Me.btnCafe.Location = New System.Drawing.Point(305, 4)
        Me.btnCafe.Name = "btnCafe"
        Me.btnCafe.Size = New System.Drawing.Size(226, 23)
        Me.btnCafe.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2016
        Me.btnCafe.TabIndex = 15
        Me.btnCafe.Text = "<font color=""#22B14C""><u><b>샘플의료정보 네이버카페 바로가기</b></u></font>"
        'txtNotice
        Me.txtNotice.Border.Class = "TextBoxBorder"
        Me.txtNotice.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtNotice.Location = New System.Drawing.Point(155, 184)
        Me.txtNotice.Name = "txtNotice"
        Me.txtNotice.PreventEnterBeep = True
        Me.txtNotice.Size = New System.Drawing.Size(279, 21)
        Me.txtNotice.TabIndex = 13
        'cmbNotice
        Me.cmbNotice.DisplayMember = "Text"
        Me.cmbNotice.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cmbNotice.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbNotice.FormattingEnabled = True
        Me.cmbNotice.ItemHeight = 16
        Me.cmbNotice.Items.AddRange(New Object() {Me.ComboItem1, Me.ComboItem2, Me.ComboItem3})
        Me.cmbNotice.Location = New System.Drawing.Point(63, 184)
        Me.cmbNotice.Name = "cmbNotice"
        Me.cmbNotice.Size = New System.Drawing.Size(86, 22)
        Me.cmbNotice.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2016
        Me.cmbNotice.TabIndex = 12
        'ComboItem1
        Me.ComboItem1.Text = "제목"
        'ComboItem2
        Me.ComboItem2.Text = "내용"
        'ComboItem3
        Me.ComboItem3.Text = "제목+내용"
        'btnNotice
        Me.btnNotice.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnNotice.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueWithBackground
        Me.btnNotice.Location = New System.Drawing.Point(440, 184)
        Me.btnNotice.Name = "btnNotice"
        Me.btnNotice.Size = New System.Drawing.Size(58, 21)
        Me.btnNotice.TabIndex = 11
        Me.btnNotice.Text = "검색"
        'sprNotice
        Me.sprNotice.AccessibleDescription = "sprNotice, Sheet1, Row 0, Column 0, "
        Me.sprNotice.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.sprNotice.HorizontalScrollBar.Buttons = New FarPoint.Win.Spread.FpScrollBarButtonCollection("BackwardLineButton,ThumbTrack,ForwardLineButton")
        Me.sprNotice.HorizontalScrollBar.Name = ""
        ScrollBarRenderer3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprNotice.HorizontalScrollBar.Renderer = ScrollBarRenderer3
        Me.sprNotice.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprNotice.Location = New System.Drawing.Point(11, 37)
        Me.sprNotice.Name = "sprNotice"
        Me.sprNotice.RetainSelectionBlock = False
        Me.sprNotice.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprNotice_Sheet1})
        Me.sprNotice.Size = New System.Drawing.Size(514, 141)
        Me.sprNotice.Skin = FarPoint.Win.Spread.DefaultSpreadSkins.Office2016White
        Me.sprNotice.TabIndex = 3
        Me.sprNotice.VerticalScrollBar.Buttons = New FarPoint.Win.Spread.FpScrollBarButtonCollection("BackwardLineButton,ThumbTrack,ForwardLineButton")
        Me.sprNotice.VerticalScrollBar.Name = ""
        ScrollBarRenderer4.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprNotice.VerticalScrollBar.Renderer = ScrollBarRenderer4
        'sprNotice_Sheet1
        Me.sprNotice_Sheet1.Reset()
        Me.sprNotice_Sheet1.SheetName = "Sheet1"
        Me.sprNotice_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprNotice_Sheet1.ColumnCount = 11
        Me.sprNotice_Sheet1.RowCount = 10
        Me.sprNotice_Sheet1.ActiveSkin = FarPoint.Win.Spread.DefaultSkins.Default
        Me.sprNotice_Sheet1.ColumnFooter.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprNotice_Sheet1.ColumnFooter.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprNotice_Sheet1.ColumnFooter.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprNotice_Sheet1.ColumnFooter.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprNotice_Sheet1.ColumnFooter.DefaultStyle.Locked = False
        Me.sprNotice_Sheet1.ColumnFooter.DefaultStyle.Parent = "ColumnFooterFlatOffice2016White"
        Me.sprNotice_Sheet1.ColumnFooter.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprNotice_Sheet1.ColumnFooter.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprNotice_Sheet1.ColumnFooter.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprNotice_Sheet1.ColumnFooterSheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.sprNotice_Sheet1.ColumnFooterSheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprNotice_Sheet1.ColumnFooterSheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprNotice_Sheet1.ColumnFooterSheetCornerStyle.Locked = False
        Me.sprNotice_Sheet1.ColumnFooterSheetCornerStyle.Parent = "CornerFooterFlatOffice2016White"
        Me.sprNotice_Sheet1.ColumnFooterSheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprNotice_Sheet1.ColumnFooterSheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprNotice_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "제목"
        Me.sprNotice_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "내용"
        Me.sprNotice_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "카페"
        Me.sprNotice_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "일자"
        Me.sprNotice_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "첨부"
        Me.sprNotice_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "구분"
        Me.sprNotice_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "실행"
        Me.sprNotice_Sheet1.ColumnHeader.Cells.Get(0, 7).Value = "공지"
        Me.sprNotice_Sheet1.ColumnHeader.Cells.Get(0, 8).Value = "종별"
        Me.sprNotice_Sheet1.ColumnHeader.Cells.Get(0, 9).Value = "첨부파일"
        Me.sprNotice_Sheet1.ColumnHeader.Cells.Get(0, 10).Value = "확장자"
        Me.sprNotice_Sheet1.ColumnHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprNotice_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprNotice_Sheet1.ColumnHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprNotice_Sheet1.ColumnHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprNotice_Sheet1.ColumnHeader.DefaultStyle.Locked = False
        Me.sprNotice_Sheet1.ColumnHeader.DefaultStyle.Parent = "ColumnHeaderFlatOffice2016White"
        Me.sprNotice_Sheet1.ColumnHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprNotice_Sheet1.ColumnHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprNotice_Sheet1.ColumnHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprNotice_Sheet1.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprNotice_Sheet1.Columns.Get(0).Label = "제목"
        Me.sprNotice_Sheet1.Columns.Get(0).Locked = True
        Me.sprNotice_Sheet1.Columns.Get(0).Tag = "제목"
        Me.sprNotice_Sheet1.Columns.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprNotice_Sheet1.Columns.Get(0).Width = 345.0!
        Me.sprNotice_Sheet1.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprNotice_Sheet1.Columns.Get(1).Label = "내용"
        Me.sprNotice_Sheet1.Columns.Get(1).Locked = True
        Me.sprNotice_Sheet1.Columns.Get(1).Tag = "내용"
        Me.sprNotice_Sheet1.Columns.Get(1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprNotice_Sheet1.Columns.Get(1).Width = 207.0!
        ImageCellType2.Style = FarPoint.Win.RenderStyle.Tile
        ImageCellType2.TransparencyColor = System.Drawing.Color.Empty
        ImageCellType2.TransparencyTolerance = 0
        Me.sprNotice_Sheet1.Columns.Get(2).CellType = ImageCellType2
        Me.sprNotice_Sheet1.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprNotice_Sheet1.Columns.Get(2).Label = "카페"
        Me.sprNotice_Sheet1.Columns.Get(2).Tag = "카페"
        Me.sprNotice_Sheet1.Columns.Get(2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprNotice_Sheet1.Columns.Get(2).Width = 32.0!
        Me.sprNotice_Sheet1.Columns.Get(3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprNotice_Sheet1.Columns.Get(3).Label = "일자"
        Me.sprNotice_Sheet1.Columns.Get(3).Locked = True
        Me.sprNotice_Sheet1.Columns.Get(3).Tag = "일자"
        Me.sprNotice_Sheet1.Columns.Get(3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprNotice_Sheet1.Columns.Get(3).Width = 80.0!
        Me.sprNotice_Sheet1.Columns.Get(4).Label = "첨부"
        Me.sprNotice_Sheet1.Columns.Get(4).Locked = True
        Me.sprNotice_Sheet1.Columns.Get(4).Tag = "첨부"
        Me.sprNotice_Sheet1.Columns.Get(5).Label = "구분"
        Me.sprNotice_Sheet1.Columns.Get(5).Locked = True
        Me.sprNotice_Sheet1.Columns.Get(5).Tag = "구분"
        Me.sprNotice_Sheet1.Columns.Get(6).Label = "실행"
        Me.sprNotice_Sheet1.Columns.Get(6).Locked = True
        Me.sprNotice_Sheet1.Columns.Get(6).Tag = "실행"
        Me.sprNotice_Sheet1.Columns.Get(7).Label = "공지"
        Me.sprNotice_Sheet1.Columns.Get(7).Locked = True
        Me.sprNotice_Sheet1.Columns.Get(7).Tag = "공지"
        Me.sprNotice_Sheet1.Columns.Get(8).Label = "종별"
        Me.sprNotice_Sheet1.Columns.Get(8).Locked = True
        Me.sprNotice_Sheet1.Columns.Get(8).Tag = "종별"
        Me.sprNotice_Sheet1.Columns.Get(9).Label = "첨부파일"
        Me.sprNotice_Sheet1.Columns.Get(9).Locked = True
        Me.sprNotice_Sheet1.Columns.Get(9).Tag = "첨부파일"
        Me.sprNotice_Sheet1.Columns.Get(10).Label = "확장자"
        Me.sprNotice_Sheet1.Columns.Get(10).Locked = True
        Me.sprNotice_Sheet1.Columns.Get(10).Tag = "확장자"
        Me.sprNotice_Sheet1.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprNotice_Sheet1.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprNotice_Sheet1.DefaultStyle.Locked = False
        Me.sprNotice_Sheet1.DefaultStyle.Parent = "DataAreaDefault"
        Me.sprNotice_Sheet1.FilterBar.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprNotice_Sheet1.FilterBar.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprNotice_Sheet1.FilterBar.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprNotice_Sheet1.FilterBar.DefaultStyle.Locked = False
        Me.sprNotice_Sheet1.FilterBar.DefaultStyle.Parent = "FilterBarFlatOffice2016White"
        Me.sprNotice_Sheet1.FilterBar.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprNotice_Sheet1.FilterBar.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprNotice_Sheet1.FilterBarHeaderStyle.BackColor = System.Drawing.Color.Empty
        Me.sprNotice_Sheet1.FilterBarHeaderStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprNotice_Sheet1.FilterBarHeaderStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprNotice_Sheet1.FilterBarHeaderStyle.Locked = False
        Me.sprNotice_Sheet1.FilterBarHeaderStyle.Parent = "FilterBarHeaderFlatOffice2016White"
        Me.sprNotice_Sheet1.FilterBarHeaderStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprNotice_Sheet1.FilterBarHeaderStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprNotice_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.sprNotice_Sheet1.RowHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprNotice_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprNotice_Sheet1.RowHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprNotice_Sheet1.RowHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprNotice_Sheet1.RowHeader.DefaultStyle.Locked = False
        Me.sprNotice_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderFlatOffice2016White"
        Me.sprNotice_Sheet1.RowHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprNotice_Sheet1.RowHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprNotice_Sheet1.RowHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprNotice_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.sprNotice_Sheet1.SheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprNotice_Sheet1.SheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprNotice_Sheet1.SheetCornerStyle.Locked = False
        Me.sprNotice_Sheet1.SheetCornerStyle.Parent = "CornerHeaderFlatOffice2016White"
        Me.sprNotice_Sheet1.SheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprNotice_Sheet1.SheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprNotice_Sheet1.VerticalGridLine = New FarPoint.Win.Spread.GridLine(FarPoint.Win.Spread.GridLineType.None)
        Me.sprNotice_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        'mtpnlMain
        Me.mtpnlMain.BackgroundStyle.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.mtpnlMain.BackgroundStyle.BorderBottomWidth = 1
        Me.mtpnlMain.BackgroundStyle.BorderColor = System.Drawing.Color.CornflowerBlue
        Me.mtpnlMain.BackgroundStyle.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.mtpnlMain.BackgroundStyle.BorderLeftWidth = 1
        Me.mtpnlMain.BackgroundStyle.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.mtpnlMain.BackgroundStyle.BorderRightWidth = 1
        Me.mtpnlMain.BackgroundStyle.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.mtpnlMain.BackgroundStyle.BorderTopWidth = 1
        Me.mtpnlMain.BackgroundStyle.Class = "MetroTilePanel"
        Me.mtpnlMain.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.mtpnlMain.ContainerControlProcessDialogKey = True
        Me.mtpnlMain.DragDropSupport = True
        Me.mtpnlMain.HorizontalItemAlignment = DevComponents.DotNetBar.eHorizontalItemsAlignment.Center
        Me.mtpnlMain.Items.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.btnQuick, Me.btnWonmu, Me.btnJinryo, Me.btnBD, Me.btnJiwon, Me.btnChung, Me.btnKicho, Me.btnTong, Me.btnBojo})
        Me.mtpnlMain.LicenseKey = "F962CEC7-CD8F-4911-A9E9-CAB39962FC1F"
        Me.mtpnlMain.Location = New System.Drawing.Point(16, 99)
        Me.mtpnlMain.MultiLine = True
        Me.mtpnlMain.Name = "mtpnlMain"
        Me.mtpnlMain.Size = New System.Drawing.Size(1078, 368)
        Me.mtpnlMain.TabIndex = 42
        Me.mtpnlMain.Text = "MetroTilePanel1"
        'btnQuick
        Me.btnQuick.ImageIndent = New System.Drawing.Point(0, -10)
        Me.btnQuick.ImageTextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnQuick.Name = "btnQuick"
        Me.btnQuick.SymbolColor = System.Drawing.Color.Green
        Me.btnQuick.Tag = "B0B0000001"
        Me.btnQuick.Text = "빠른메뉴"
        Me.btnQuick.TileColor = DevComponents.DotNetBar.Metro.eMetroTileColor.Theme
        Me.btnQuick.TileSize = New System.Drawing.Size(150, 150)
        Me.btnQuick.TileStyle.BackColor = System.Drawing.Color.White
        Me.btnQuick.TileStyle.BackColor2 = System.Drawing.Color.White
        Me.btnQuick.TileStyle.BorderColor = System.Drawing.Color.White
        Me.btnQuick.TileStyle.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.btnQuick.TileStyle.Font = New System.Drawing.Font("돋움", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btnQuick.TileStyle.PaddingBottom = 30
        Me.btnQuick.TileStyle.TextAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Center
        Me.btnQuick.TileStyle.TextColor = System.Drawing.Color.Black
        'btnWonmu
        Me.btnWonmu.ImageIndent = New System.Drawing.Point(0, -10)
        Me.btnWonmu.ImageTextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnWonmu.Name = "btnWonmu"
        Me.btnWonmu.SymbolColor = System.Drawing.Color.Empty
        Me.btnWonmu.Tag = "C0C0000001"
        Me.btnWonmu.Text = "원무과"
        Me.btnWonmu.TileColor = DevComponents.DotNetBar.Metro.eMetroTileColor.Theme
        Me.btnWonmu.TileSize = New System.Drawing.Size(150, 150)
        Me.btnWonmu.TileStyle.BackColor = System.Drawing.Color.White
        Me.btnWonmu.TileStyle.BackColor2 = System.Drawing.Color.White
        Me.btnWonmu.TileStyle.BorderColor = System.Drawing.Color.White
        Me.btnWonmu.TileStyle.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.btnWonmu.TileStyle.Font = New System.Drawing.Font("돋움", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btnWonmu.TileStyle.PaddingBottom = 30
        Me.btnWonmu.TileStyle.TextAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Center
        Me.btnWonmu.TileStyle.TextColor = System.Drawing.Color.Black
        'btnJinryo
        Me.btnJinryo.ImageIndent = New System.Drawing.Point(0, -10)
        Me.btnJinryo.ImageTextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnJinryo.Name = "btnJinryo"
        Me.btnJinryo.SymbolColor = System.Drawing.Color.Empty
        Me.btnJinryo.Tag = "D0D0000001"
        Me.btnJinryo.Text = "진료실"
        Me.btnJinryo.TileColor = DevComponents.DotNetBar.Metro.eMetroTileColor.Theme
        Me.btnJinryo.TileSize = New System.Drawing.Size(150, 150)
        Me.btnJinryo.TileStyle.BackColor = System.Drawing.Color.White
        Me.btnJinryo.TileStyle.BackColor2 = System.Drawing.Color.White
        Me.btnJinryo.TileStyle.BorderColor = System.Drawing.Color.White
        Me.btnJinryo.TileStyle.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.btnJinryo.TileStyle.Font = New System.Drawing.Font("돋움", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btnJinryo.TileStyle.PaddingBottom = 30
        Me.btnJinryo.TileStyle.TextAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Center
        Me.btnJinryo.TileStyle.TextColor = System.Drawing.Color.Black
        'btnBD
        Me.btnBD.ImageIndent = New System.Drawing.Point(0, -10)
        Me.btnBD.ImageTextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnBD.Name = "btnBD"
        Me.btnBD.SymbolColor = System.Drawing.Color.Empty
        Me.btnBD.SymbolSet = DevComponents.DotNetBar.eSymbolSet.Material
        Me.btnBD.Tag = "E0E0000001"
        Me.btnBD.Text = "병동"
        Me.btnBD.TileColor = DevComponents.DotNetBar.Metro.eMetroTileColor.Theme
        Me.btnBD.TileSize = New System.Drawing.Size(150, 150)
        Me.btnBD.TileStyle.BackColor = System.Drawing.Color.White
        Me.btnBD.TileStyle.BackColor2 = System.Drawing.Color.White
        Me.btnBD.TileStyle.BorderColor = System.Drawing.Color.White
        Me.btnBD.TileStyle.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.btnBD.TileStyle.Font = New System.Drawing.Font("돋움", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btnBD.TileStyle.PaddingBottom = 30
        Me.btnBD.TileStyle.TextAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Center
        Me.btnBD.TileStyle.TextColor = System.Drawing.Color.Black
        'btnJiwon
        Me.btnJiwon.ImageIndent = New System.Drawing.Point(0, -10)
        Me.btnJiwon.ImageTextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnJiwon.Name = "btnJiwon"
        Me.btnJiwon.SymbolColor = System.Drawing.Color.Empty
        Me.btnJiwon.SymbolSet = DevComponents.DotNetBar.eSymbolSet.Material
        Me.btnJiwon.Tag = "F0F0000001"
        Me.btnJiwon.Text = "지원실"
        Me.btnJiwon.TileColor = DevComponents.DotNetBar.Metro.eMetroTileColor.Theme
        Me.btnJiwon.TileSize = New System.Drawing.Size(150, 150)
        Me.btnJiwon.TileStyle.BackColor = System.Drawing.Color.White
        Me.btnJiwon.TileStyle.BackColor2 = System.Drawing.Color.White
        Me.btnJiwon.TileStyle.BorderColor = System.Drawing.Color.White
        Me.btnJiwon.TileStyle.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.btnJiwon.TileStyle.Font = New System.Drawing.Font("돋움", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btnJiwon.TileStyle.PaddingBottom = 30
        Me.btnJiwon.TileStyle.TextAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Center
        Me.btnJiwon.TileStyle.TextColor = System.Drawing.Color.Black
        'btnChung
        Me.btnChung.ImageIndent = New System.Drawing.Point(0, -10)
        Me.btnChung.ImageTextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnChung.Name = "btnChung"
        Me.btnChung.SymbolColor = System.Drawing.Color.Empty
        Me.btnChung.Tag = "G0G0000001"
        Me.btnChung.Text = "청구업무"
        Me.btnChung.TileColor = DevComponents.DotNetBar.Metro.eMetroTileColor.Theme
        Me.btnChung.TileSize = New System.Drawing.Size(150, 150)
        Me.btnChung.TileStyle.BackColor = System.Drawing.Color.White
        Me.btnChung.TileStyle.BackColor2 = System.Drawing.Color.White
        Me.btnChung.TileStyle.BorderColor = System.Drawing.Color.White
        Me.btnChung.TileStyle.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.btnChung.TileStyle.Font = New System.Drawing.Font("돋움", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btnChung.TileStyle.PaddingBottom = 30
        Me.btnChung.TileStyle.TextAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Center
        Me.btnChung.TileStyle.TextColor = System.Drawing.Color.Black
        'btnKicho
        Me.btnKicho.ImageIndent = New System.Drawing.Point(0, -10)
        Me.btnKicho.ImageTextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnKicho.Name = "btnKicho"
        Me.btnKicho.SymbolColor = System.Drawing.Color.Empty
        Me.btnKicho.SymbolSet = DevComponents.DotNetBar.eSymbolSet.Material
        Me.btnKicho.Tag = "0,H0H0000001,7,0,0,"
        Me.btnKicho.Text = "기초자료"
        Me.btnKicho.TileColor = DevComponents.DotNetBar.Metro.eMetroTileColor.Theme
        Me.btnKicho.TileSize = New System.Drawing.Size(150, 150)
        Me.btnKicho.TileStyle.BackColor = System.Drawing.Color.White
        Me.btnKicho.TileStyle.BackColor2 = System.Drawing.Color.White
        Me.btnKicho.TileStyle.BorderColor = System.Drawing.Color.White
        Me.btnKicho.TileStyle.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.btnKicho.TileStyle.Font = New System.Drawing.Font("돋움", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btnKicho.TileStyle.PaddingBottom = 30
        Me.btnKicho.TileStyle.TextAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Center
        Me.btnKicho.TileStyle.TextColor = System.Drawing.Color.Black
        'btnTong
        Me.btnTong.ImageIndent = New System.Drawing.Point(0, -10)
        Me.btnTong.ImageTextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnTong.Name = "btnTong"
        Me.btnTong.SymbolColor = System.Drawing.Color.Empty
        Me.btnTong.Tag = "J0J0000001"
        Me.btnTong.Text = "통계업무"
        Me.btnTong.TileColor = DevComponents.DotNetBar.Metro.eMetroTileColor.Theme
        Me.btnTong.TileSize = New System.Drawing.Size(150, 150)
        Me.btnTong.TileStyle.BackColor = System.Drawing.Color.White
        Me.btnTong.TileStyle.BackColor2 = System.Drawing.Color.White
        Me.btnTong.TileStyle.BorderColor = System.Drawing.Color.White
        Me.btnTong.TileStyle.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.btnTong.TileStyle.Font = New System.Drawing.Font("돋움", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btnTong.TileStyle.PaddingBottom = 30
        Me.btnTong.TileStyle.TextAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Center
        Me.btnTong.TileStyle.TextColor = System.Drawing.Color.Black
        'btnBojo
        Me.btnBojo.ImageIndent = New System.Drawing.Point(0, -10)
        Me.btnBojo.ImageTextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnBojo.Name = "btnBojo"
        Me.btnBojo.SymbolColor = System.Drawing.Color.Empty
        Me.btnBojo.SymbolSet = DevComponents.DotNetBar.eSymbolSet.Material
        Me.btnBojo.Tag = "K0K0000001"
        Me.btnBojo.Text = "보조업무"
        Me.btnBojo.TileColor = DevComponents.DotNetBar.Metro.eMetroTileColor.Theme
        Me.btnBojo.TileSize = New System.Drawing.Size(150, 150)
        Me.btnBojo.TileStyle.BackColor = System.Drawing.Color.White
        Me.btnBojo.TileStyle.BackColor2 = System.Drawing.Color.White
        Me.btnBojo.TileStyle.BorderColor = System.Drawing.Color.White
        Me.btnBojo.TileStyle.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.btnBojo.TileStyle.Font = New System.Drawing.Font("돋움", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btnBojo.TileStyle.PaddingBottom = 30
        Me.btnBojo.TileStyle.TextAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Center
        Me.btnBojo.TileStyle.TextColor = System.Drawing.Color.Black
        'mtpnlSub
        Me.mtpnlSub.BackColor = System.Drawing.Color.LightGray
        Me.mtpnlSub.BackgroundStyle.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.mtpnlSub.BackgroundStyle.BorderBottomWidth = 1
        Me.mtpnlSub.BackgroundStyle.BorderColor = System.Drawing.Color.CornflowerBlue
        Me.mtpnlSub.BackgroundStyle.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.mtpnlSub.BackgroundStyle.BorderLeftWidth = 1
        Me.mtpnlSub.BackgroundStyle.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.mtpnlSub.BackgroundStyle.BorderRightWidth = 1
        Me.mtpnlSub.BackgroundStyle.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.mtpnlSub.BackgroundStyle.BorderTopWidth = 1
        Me.mtpnlSub.BackgroundStyle.Class = "MetroTilePanel"
        Me.mtpnlSub.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.mtpnlSub.ContainerControlProcessDialogKey = True
        Me.mtpnlSub.DragDropSupport = True
        Me.mtpnlSub.LicenseKey = "F962CEC7-CD8F-4911-A9E9-CAB39962FC1F"
        Me.mtpnlSub.Location = New System.Drawing.Point(922, 104)
        Me.mtpnlSub.MultiLine = True
        Me.mtpnlSub.Name = "mtpnlSub"
        Me.mtpnlSub.Size = New System.Drawing.Size(176, 131)
        Me.mtpnlSub.TabIndex = 43
        Me.mtpnlSub.Text = "MetroTilePanel1"
        'imgHira
        Me.imgHira.Cursor = System.Windows.Forms.Cursors.Hand
        Me.imgHira.Image = CType(resources.GetObject("imgHira.Image"), System.Drawing.Image)
        Me.imgHira.Location = New System.Drawing.Point(18, 694)
        Me.imgHira.Name = "imgHira"
        Me.imgHira.Size = New System.Drawing.Size(85, 27)
        Me.imgHira.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgHira.TabIndex = 102
        Me.imgHira.TabStop = False
        'imgGongDan
        Me.imgGongDan.Cursor = System.Windows.Forms.Cursors.Hand
        Me.imgGongDan.Image = CType(resources.GetObject("imgGongDan.Image"), System.Drawing.Image)
        Me.imgGongDan.Location = New System.Drawing.Point(140, 694)
        Me.imgGongDan.Name = "imgGongDan"
        Me.imgGongDan.Size = New System.Drawing.Size(85, 27)
        Me.imgGongDan.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgGongDan.TabIndex = 103
        Me.imgGongDan.TabStop = False
        'imgBokji
        Me.imgBokji.Cursor = System.Windows.Forms.Cursors.Hand
        Me.imgBokji.Image = CType(resources.GetObject("imgBokji.Image"), System.Drawing.Image)
        Me.imgBokji.Location = New System.Drawing.Point(262, 694)
        Me.imgBokji.Name = "imgBokji"
        Me.imgBokji.Size = New System.Drawing.Size(85, 27)
        Me.imgBokji.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgBokji.TabIndex = 104
        Me.imgBokji.TabStop = False
        'imgSanjae
        Me.imgSanjae.Cursor = System.Windows.Forms.Cursors.Hand
        Me.imgSanjae.Image = CType(resources.GetObject("imgSanjae.Image"), System.Drawing.Image)
        Me.imgSanjae.Location = New System.Drawing.Point(384, 694)
        Me.imgSanjae.Name = "imgSanjae"
        Me.imgSanjae.Size = New System.Drawing.Size(85, 27)
        Me.imgSanjae.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgSanjae.TabIndex = 105
        Me.imgSanjae.TabStop = False
        'imgHosp
        Me.imgHosp.Cursor = System.Windows.Forms.Cursors.Hand
        Me.imgHosp.Image = CType(resources.GetObject("imgHosp.Image"), System.Drawing.Image)
        Me.imgHosp.Location = New System.Drawing.Point(506, 694)
        Me.imgHosp.Name = "imgHosp"
        Me.imgHosp.Size = New System.Drawing.Size(85, 27)
        Me.imgHosp.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgHosp.TabIndex = 106
        Me.imgHosp.TabStop = False
        'imgDoctor
        Me.imgDoctor.BackColor = System.Drawing.Color.Transparent
        Me.imgDoctor.Cursor = System.Windows.Forms.Cursors.Hand
        Me.imgDoctor.Image = CType(resources.GetObject("imgDoctor.Image"), System.Drawing.Image)
        Me.imgDoctor.Location = New System.Drawing.Point(628, 694)
        Me.imgDoctor.Name = "imgDoctor"
        Me.imgDoctor.Size = New System.Drawing.Size(85, 27)
        Me.imgDoctor.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgDoctor.TabIndex = 107
        Me.imgDoctor.TabStop = False
        'LabelX4
        Me.LabelX4.AutoSize = True
        Me.LabelX4.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX4.Font = New System.Drawing.Font("돋움", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.LabelX4.Location = New System.Drawing.Point(884, 699)
        Me.LabelX4.Name = "LabelX4"
        Me.LabelX4.Size = New System.Drawing.Size(210, 22)
        Me.LabelX4.TabIndex = 108
        Me.LabelX4.Text = "고객지원센터     1500-0000"
        'Button1
        Me.Button1.Location = New System.Drawing.Point(991, 709)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(67, 21)
        Me.Button1.TabIndex = 118
        Me.Button1.Text = "Button1"
        Me.Button1.UseVisualStyleBackColor = True
        Me.Button1.Visible = False
        'Label1
        Me.Label1.ForeColor = System.Drawing.Color.Red
        Me.Label1.Location = New System.Drawing.Point(723, 65)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(371, 23)
        Me.Label1.TabIndex = 128
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'Bar
        Me.Bar.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Bar.ChunkColor = System.Drawing.Color.OrangeRed
        Me.Bar.ChunkColor2 = System.Drawing.Color.NavajoWhite
        Me.Bar.Location = New System.Drawing.Point(16, 439)
        Me.Bar.Name = "Bar"
        Me.Bar.ProgressType = DevComponents.DotNetBar.eProgressItemType.Marquee
        Me.Bar.Size = New System.Drawing.Size(1078, 29)
        Me.Bar.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2000
        Me.Bar.TabIndex = 139
        Me.Bar.Text = "데이터 변환중 입니다."
        Me.Bar.TextVisible = True
        Me.Bar.Value = 100
        Me.Bar.Visible = False
        'GalleryContainer2
        Me.GalleryContainer2.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.GalleryContainer2.EnableGalleryPopup = False
        Me.GalleryContainer2.LayoutOrientation = DevComponents.DotNetBar.eOrientation.Vertical
        Me.GalleryContainer2.MinimumSize = New System.Drawing.Size(150, 200)
        Me.GalleryContainer2.MultiLine = False
        Me.GalleryContainer2.Name = "GalleryContainer2"
        Me.GalleryContainer2.PopupUsesStandardScrollbars = False
        Me.GalleryContainer2.TitleStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        'imgClickStore
        Me.imgClickStore.BackColor = System.Drawing.Color.Transparent
        Me.imgClickStore.Cursor = System.Windows.Forms.Cursors.Hand
        Me.imgClickStore.Image = CType(resources.GetObject("imgClickStore.Image"), System.Drawing.Image)
        Me.imgClickStore.Location = New System.Drawing.Point(750, 696)
        Me.imgClickStore.Name = "imgClickStore"
        Me.imgClickStore.Size = New System.Drawing.Size(96, 23)
        Me.imgClickStore.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgClickStore.TabIndex = 149
        Me.imgClickStore.TabStop = False
        'pnlTitle
        Me.pnlTitle.CanvasColor = System.Drawing.SystemColors.Control
        Me.pnlTitle.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2016
        Me.pnlTitle.DisabledBackColor = System.Drawing.Color.Empty
        Me.pnlTitle.Font = New System.Drawing.Font("돋움", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.pnlTitle.Location = New System.Drawing.Point(2, 2)
        Me.pnlTitle.Name = "pnlTitle"
        Me.pnlTitle.Size = New System.Drawing.Size(431, 60)
        Me.pnlTitle.Style.BackColor1.Color = System.Drawing.Color.Transparent
        Me.pnlTitle.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.pnlTitle.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarItemText
        Me.pnlTitle.Style.GradientAngle = 90
        Me.pnlTitle.Style.MarginLeft = 20
        Me.pnlTitle.TabIndex = 162
        Me.pnlTitle.Text = "병원명칭"
        'frmMain
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(228, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1110, 730)
        Me.Controls.Add(Me.pnlTitle)
        Me.Controls.Add(Me.imgClickStore)
        Me.Controls.Add(Me.Bar)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.LabelX4)
        Me.Controls.Add(Me.imgSanjae)
        Me.Controls.Add(Me.imgDoctor)
        Me.Controls.Add(Me.imgHosp)
        Me.Controls.Add(Me.txtSearch)
        Me.Controls.Add(Me.imgBokji)
        Me.Controls.Add(Me.PanelEx3)
        Me.Controls.Add(Me.imgGongDan)
        Me.Controls.Add(Me.btnBack)
        Me.Controls.Add(Me.imgHira)
        Me.Controls.Add(Me.mtpnlSub)
        Me.Controls.Add(Me.mtpnlMain)
        Me.Controls.Add(Me.pnlCrumb)
        Me.Controls.Add(Me.pnlHospital)
        Me.Controls.Add(Me.PanelEx4)
        Me.Controls.Add(Me.UserResizeControl1)
        Me.DoubleBuffered = True
        Me.Font = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(50, 30)
        Me.MaximumSize = New System.Drawing.Size(2500, 1500)
        Me.Name = "frmMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Form1"
        Me.pnlHospital.ResumeLayout(False)
        Me.PanelEx3.ResumeLayout(False)
        CType(Me.sprHNotice, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprHNotice_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelEx4.ResumeLayout(False)
        CType(Me.sprNotice, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprNotice_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgHira, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgGongDan, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgBokji, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgSanjae, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgHosp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgDoctor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgClickStore, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
