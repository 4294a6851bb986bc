<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class userMS_기타
    Inherits System.Windows.Forms.UserControl

    'UserControl은 구성 요소 목록을 정리하는 Dispose를 재정의합니다.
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
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.optBsCodeDisp0 = New System.Windows.Forms.RadioButton()
        Me.optBsCodeDisp3 = New System.Windows.Forms.RadioButton()
        Me.optBsCodeDisp1 = New System.Windows.Forms.RadioButton()
        Me.optBsCodeDisp2 = New System.Windows.Forms.RadioButton()
        Me.LabelX15 = New DevComponents.DotNetBar.LabelX()
        Me.chk마감사용여부 = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.LabelX14 = New DevComponents.DotNetBar.LabelX()
        Me.btnIconClear = New System.Windows.Forms.Button()
        Me.LabelX13 = New DevComponents.DotNetBar.LabelX()
        Me.pbIcon = New System.Windows.Forms.PictureBox()
        Me.btnBackupIconAdd = New DevComponents.DotNetBar.ButtonX()
        Me.LabelX12 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX11 = New DevComponents.DotNetBar.LabelX()
        Me.chkSetting_일괄등록사용안함 = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.chk경과기록알림미사용 = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.LabelX10 = New DevComponents.DotNetBar.LabelX()
        Me.chkDCMsg = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.chk수납마감사용여부 = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.chk청구마감사용여부 = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.LabelX1 = New DevComponents.DotNetBar.LabelX()
        Me.chk영수증기간 = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.LabelX2 = New DevComponents.DotNetBar.LabelX()
        Me.chkCardBase = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.chkEMR인증 = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.LabelX3 = New DevComponents.DotNetBar.LabelX()
        Me.chk영수증진료실설정 = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.LabelX4 = New DevComponents.DotNetBar.LabelX()
        Me.chkConsultDB = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.LabelX5 = New DevComponents.DotNetBar.LabelX()
        Me.txtConsultDBComName = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX6 = New DevComponents.DotNetBar.LabelX()
        Me.chk간식비완료환자체크 = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.chk수납대장마감구분 = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.LabelX7 = New DevComponents.DotNetBar.LabelX()
        Me.optBsCodeDisp4 = New System.Windows.Forms.RadioButton()
        Me.Panel3.SuspendLayout()
        CType(Me.pbIcon, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.Transparent
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Controls.Add(Me.optBsCodeDisp4)
        Me.Panel3.Controls.Add(Me.optBsCodeDisp0)
        Me.Panel3.Controls.Add(Me.optBsCodeDisp3)
        Me.Panel3.Controls.Add(Me.optBsCodeDisp1)
        Me.Panel3.Controls.Add(Me.optBsCodeDisp2)
        Me.Panel3.Location = New System.Drawing.Point(294, 113)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(326, 51)
        Me.Panel3.TabIndex = 91
        '
        'optBsCodeDisp0
        '
        Me.optBsCodeDisp0.AutoSize = True
        Me.optBsCodeDisp0.Checked = True
        Me.optBsCodeDisp0.Location = New System.Drawing.Point(9, 5)
        Me.optBsCodeDisp0.Name = "optBsCodeDisp0"
        Me.optBsCodeDisp0.Size = New System.Drawing.Size(59, 16)
        Me.optBsCodeDisp0.TabIndex = 3
        Me.optBsCodeDisp0.TabStop = True
        Me.optBsCodeDisp0.Text = "기본값"
        Me.optBsCodeDisp0.UseVisualStyleBackColor = True
        '
        'optBsCodeDisp3
        '
        Me.optBsCodeDisp3.AutoSize = True
        Me.optBsCodeDisp3.Location = New System.Drawing.Point(225, 5)
        Me.optBsCodeDisp3.Name = "optBsCodeDisp3"
        Me.optBsCodeDisp3.Size = New System.Drawing.Size(89, 16)
        Me.optBsCodeDisp3.TabIndex = 2
        Me.optBsCodeDisp3.Text = "100/0100/01"
        Me.optBsCodeDisp3.UseVisualStyleBackColor = True
        '
        'optBsCodeDisp1
        '
        Me.optBsCodeDisp1.AutoSize = True
        Me.optBsCodeDisp1.Location = New System.Drawing.Point(74, 5)
        Me.optBsCodeDisp1.Name = "optBsCodeDisp1"
        Me.optBsCodeDisp1.Size = New System.Drawing.Size(53, 16)
        Me.optBsCodeDisp1.TabIndex = 0
        Me.optBsCodeDisp1.Text = "100호"
        Me.optBsCodeDisp1.UseVisualStyleBackColor = True
        '
        'optBsCodeDisp2
        '
        Me.optBsCodeDisp2.AutoSize = True
        Me.optBsCodeDisp2.Location = New System.Drawing.Point(132, 5)
        Me.optBsCodeDisp2.Name = "optBsCodeDisp2"
        Me.optBsCodeDisp2.Size = New System.Drawing.Size(87, 16)
        Me.optBsCodeDisp2.TabIndex = 1
        Me.optBsCodeDisp2.Text = "1병동 100호"
        Me.optBsCodeDisp2.UseVisualStyleBackColor = True
        '
        'LabelX15
        '
        Me.LabelX15.AutoSize = True
        '
        '
        '
        Me.LabelX15.BackColor = System.Drawing.Color.Transparent
        Me.LabelX15.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX15.Font = New System.Drawing.Font("맑은 고딕", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.LabelX15.ForeColor = System.Drawing.Color.MidnightBlue
        Me.LabelX15.Location = New System.Drawing.Point(281, 91)
        Me.LabelX15.Name = "LabelX15"
        Me.LabelX15.Size = New System.Drawing.Size(115, 21)
        Me.LabelX15.Symbol = ChrW(&HF069)
        Me.LabelX15.SymbolSize = 10.0!
        Me.LabelX15.TabIndex = 90
        Me.LabelX15.Text = "병실표시 설정"
        '
        'chk마감사용여부
        '
        Me.chk마감사용여부.AutoSize = True
        '
        '
        '
        Me.chk마감사용여부.BackColor = System.Drawing.Color.Transparent
        Me.chk마감사용여부.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chk마감사용여부.Location = New System.Drawing.Point(22, 166)
        Me.chk마감사용여부.Name = "chk마감사용여부"
        Me.chk마감사용여부.Size = New System.Drawing.Size(76, 18)
        Me.chk마감사용여부.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.chk마감사용여부.TabIndex = 79
        Me.chk마감사용여부.Text = "사용여부"
        Me.chk마감사용여부.Visible = False
        '
        'LabelX14
        '
        Me.LabelX14.AutoSize = True
        '
        '
        '
        Me.LabelX14.BackColor = System.Drawing.Color.Transparent
        Me.LabelX14.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX14.Font = New System.Drawing.Font("맑은 고딕", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.LabelX14.ForeColor = System.Drawing.Color.MidnightBlue
        Me.LabelX14.Location = New System.Drawing.Point(3, 91)
        Me.LabelX14.Name = "LabelX14"
        Me.LabelX14.Size = New System.Drawing.Size(88, 21)
        Me.LabelX14.Symbol = ChrW(&HF069)
        Me.LabelX14.SymbolSize = 10.0!
        Me.LabelX14.TabIndex = 89
        Me.LabelX14.Text = "마감 설정"
        '
        'btnIconClear
        '
        Me.btnIconClear.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnIconClear.ForeColor = System.Drawing.Color.Red
        Me.btnIconClear.Location = New System.Drawing.Point(677, 29)
        Me.btnIconClear.Name = "btnIconClear"
        Me.btnIconClear.Size = New System.Drawing.Size(22, 23)
        Me.btnIconClear.TabIndex = 80
        Me.btnIconClear.Text = "X"
        Me.btnIconClear.UseVisualStyleBackColor = True
        '
        'LabelX13
        '
        Me.LabelX13.AutoSize = True
        '
        '
        '
        Me.LabelX13.BackColor = System.Drawing.Color.Transparent
        Me.LabelX13.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX13.Font = New System.Drawing.Font("맑은 고딕", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.LabelX13.ForeColor = System.Drawing.Color.MidnightBlue
        Me.LabelX13.Location = New System.Drawing.Point(594, 3)
        Me.LabelX13.Name = "LabelX13"
        Me.LabelX13.Size = New System.Drawing.Size(101, 21)
        Me.LabelX13.Symbol = ChrW(&HF069)
        Me.LabelX13.SymbolSize = 10.0!
        Me.LabelX13.TabIndex = 88
        Me.LabelX13.Text = "아이콘 설정"
        '
        'pbIcon
        '
        Me.pbIcon.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbIcon.Location = New System.Drawing.Point(611, 29)
        Me.pbIcon.Name = "pbIcon"
        Me.pbIcon.Size = New System.Drawing.Size(60, 60)
        Me.pbIcon.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pbIcon.TabIndex = 78
        Me.pbIcon.TabStop = False
        '
        'btnBackupIconAdd
        '
        Me.btnBackupIconAdd.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnBackupIconAdd.BackColor = System.Drawing.SystemColors.Highlight
        Me.btnBackupIconAdd.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueOrb
        Me.btnBackupIconAdd.Location = New System.Drawing.Point(472, 33)
        Me.btnBackupIconAdd.Name = "btnBackupIconAdd"
        Me.btnBackupIconAdd.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor()
        Me.btnBackupIconAdd.Size = New System.Drawing.Size(105, 39)
        Me.btnBackupIconAdd.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.btnBackupIconAdd.TabIndex = 84
        Me.btnBackupIconAdd.Text = "바탕화면에 " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "바로가기 생성"
        Me.btnBackupIconAdd.TextColor = System.Drawing.Color.White
        '
        'LabelX12
        '
        Me.LabelX12.AutoSize = True
        '
        '
        '
        Me.LabelX12.BackColor = System.Drawing.Color.Transparent
        Me.LabelX12.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX12.Font = New System.Drawing.Font("맑은 고딕", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.LabelX12.ForeColor = System.Drawing.Color.MidnightBlue
        Me.LabelX12.Location = New System.Drawing.Point(451, 3)
        Me.LabelX12.Name = "LabelX12"
        Me.LabelX12.Size = New System.Drawing.Size(88, 21)
        Me.LabelX12.Symbol = ChrW(&HF069)
        Me.LabelX12.SymbolSize = 10.0!
        Me.LabelX12.TabIndex = 87
        Me.LabelX12.Text = "백업 설정"
        '
        'LabelX11
        '
        Me.LabelX11.AutoSize = True
        '
        '
        '
        Me.LabelX11.BackColor = System.Drawing.Color.Transparent
        Me.LabelX11.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX11.Font = New System.Drawing.Font("맑은 고딕", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.LabelX11.ForeColor = System.Drawing.Color.MidnightBlue
        Me.LabelX11.Location = New System.Drawing.Point(281, 3)
        Me.LabelX11.Name = "LabelX11"
        Me.LabelX11.Size = New System.Drawing.Size(142, 21)
        Me.LabelX11.Symbol = ChrW(&HF069)
        Me.LabelX11.SymbolSize = 10.0!
        Me.LabelX11.TabIndex = 86
        Me.LabelX11.Text = "개인정신치료 설정"
        '
        'chkSetting_일괄등록사용안함
        '
        Me.chkSetting_일괄등록사용안함.AutoSize = True
        '
        '
        '
        Me.chkSetting_일괄등록사용안함.BackColor = System.Drawing.Color.Transparent
        Me.chkSetting_일괄등록사용안함.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chkSetting_일괄등록사용안함.Location = New System.Drawing.Point(294, 31)
        Me.chkSetting_일괄등록사용안함.Name = "chkSetting_일괄등록사용안함"
        Me.chkSetting_일괄등록사용안함.Size = New System.Drawing.Size(129, 18)
        Me.chkSetting_일괄등록사용안함.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.chkSetting_일괄등록사용안함.TabIndex = 81
        Me.chkSetting_일괄등록사용안함.Text = "일괄등록 사용안함"
        '
        'chk경과기록알림미사용
        '
        Me.chk경과기록알림미사용.AutoSize = True
        '
        '
        '
        Me.chk경과기록알림미사용.BackColor = System.Drawing.Color.Transparent
        Me.chk경과기록알림미사용.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chk경과기록알림미사용.Location = New System.Drawing.Point(22, 52)
        Me.chk경과기록알림미사용.Name = "chk경과기록알림미사용"
        Me.chk경과기록알림미사용.Size = New System.Drawing.Size(241, 32)
        Me.chk경과기록알림미사용.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.chk경과기록알림미사용.TabIndex = 83
        Me.chk경과기록알림미사용.Text = "경과기록, 의사지시기록 알림 사용안함" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(재실행 후 적용)"
        '
        'LabelX10
        '
        Me.LabelX10.AutoSize = True
        '
        '
        '
        Me.LabelX10.BackColor = System.Drawing.Color.Transparent
        Me.LabelX10.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX10.Font = New System.Drawing.Font("맑은 고딕", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.LabelX10.ForeColor = System.Drawing.Color.MidnightBlue
        Me.LabelX10.Location = New System.Drawing.Point(3, 3)
        Me.LabelX10.Name = "LabelX10"
        Me.LabelX10.Size = New System.Drawing.Size(101, 21)
        Me.LabelX10.Symbol = ChrW(&HF069)
        Me.LabelX10.SymbolSize = 10.0!
        Me.LabelX10.TabIndex = 85
        Me.LabelX10.Text = "메세지 설정"
        '
        'chkDCMsg
        '
        Me.chkDCMsg.AutoSize = True
        '
        '
        '
        Me.chkDCMsg.BackColor = System.Drawing.Color.Transparent
        Me.chkDCMsg.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chkDCMsg.Location = New System.Drawing.Point(22, 30)
        Me.chkDCMsg.Name = "chkDCMsg"
        Me.chkDCMsg.Size = New System.Drawing.Size(243, 18)
        Me.chkDCMsg.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.chkDCMsg.TabIndex = 82
        Me.chkDCMsg.Text = "D/C, 추가처방 메세지 처방일자별 알림"
        '
        'chk수납마감사용여부
        '
        Me.chk수납마감사용여부.AutoSize = True
        '
        '
        '
        Me.chk수납마감사용여부.BackColor = System.Drawing.Color.Transparent
        Me.chk수납마감사용여부.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chk수납마감사용여부.Location = New System.Drawing.Point(22, 117)
        Me.chk수납마감사용여부.Name = "chk수납마감사용여부"
        Me.chk수납마감사용여부.Size = New System.Drawing.Size(125, 18)
        Me.chk수납마감사용여부.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.chk수납마감사용여부.TabIndex = 92
        Me.chk수납마감사용여부.Text = "수납마감사용여부"
        '
        'chk청구마감사용여부
        '
        Me.chk청구마감사용여부.AutoSize = True
        '
        '
        '
        Me.chk청구마감사용여부.BackColor = System.Drawing.Color.Transparent
        Me.chk청구마감사용여부.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chk청구마감사용여부.Location = New System.Drawing.Point(22, 141)
        Me.chk청구마감사용여부.Name = "chk청구마감사용여부"
        Me.chk청구마감사용여부.Size = New System.Drawing.Size(125, 18)
        Me.chk청구마감사용여부.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.chk청구마감사용여부.TabIndex = 93
        Me.chk청구마감사용여부.Text = "청구마감사용여부"
        '
        'LabelX1
        '
        Me.LabelX1.AutoSize = True
        '
        '
        '
        Me.LabelX1.BackColor = System.Drawing.Color.Transparent
        Me.LabelX1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX1.Font = New System.Drawing.Font("맑은 고딕", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.LabelX1.ForeColor = System.Drawing.Color.MidnightBlue
        Me.LabelX1.Location = New System.Drawing.Point(3, 199)
        Me.LabelX1.Name = "LabelX1"
        Me.LabelX1.Size = New System.Drawing.Size(159, 21)
        Me.LabelX1.Symbol = ChrW(&HF069)
        Me.LabelX1.SymbolSize = 10.0!
        Me.LabelX1.TabIndex = 94
        Me.LabelX1.Text = "영수증, 진료비내역서"
        '
        'chk영수증기간
        '
        Me.chk영수증기간.AutoSize = True
        '
        '
        '
        Me.chk영수증기간.BackColor = System.Drawing.Color.Transparent
        Me.chk영수증기간.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chk영수증기간.Location = New System.Drawing.Point(22, 226)
        Me.chk영수증기간.Name = "chk영수증기간"
        Me.chk영수증기간.Size = New System.Drawing.Size(179, 18)
        Me.chk영수증기간.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.chk영수증기간.TabIndex = 95
        Me.chk영수증기간.Text = "청구분리기간으로 기간설정"
        '
        'LabelX2
        '
        Me.LabelX2.AutoSize = True
        '
        '
        '
        Me.LabelX2.BackColor = System.Drawing.Color.Transparent
        Me.LabelX2.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX2.Font = New System.Drawing.Font("맑은 고딕", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.LabelX2.ForeColor = System.Drawing.Color.MidnightBlue
        Me.LabelX2.Location = New System.Drawing.Point(281, 199)
        Me.LabelX2.Name = "LabelX2"
        Me.LabelX2.Size = New System.Drawing.Size(57, 21)
        Me.LabelX2.Symbol = ChrW(&HF069)
        Me.LabelX2.SymbolSize = 10.0!
        Me.LabelX2.TabIndex = 96
        Me.LabelX2.Text = "수납"
        '
        'chkCardBase
        '
        Me.chkCardBase.AutoSize = True
        '
        '
        '
        Me.chkCardBase.BackColor = System.Drawing.Color.Transparent
        Me.chkCardBase.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chkCardBase.Location = New System.Drawing.Point(294, 226)
        Me.chkCardBase.Name = "chkCardBase"
        Me.chkCardBase.Size = New System.Drawing.Size(171, 18)
        Me.chkCardBase.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.chkCardBase.TabIndex = 97
        Me.chkCardBase.Text = "카드금액을 기본으로 설정"
        '
        'chkEMR인증
        '
        Me.chkEMR인증.AutoSize = True
        '
        '
        '
        Me.chkEMR인증.BackColor = System.Drawing.Color.Transparent
        Me.chkEMR인증.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chkEMR인증.Location = New System.Drawing.Point(22, 310)
        Me.chkEMR인증.Name = "chkEMR인증"
        Me.chkEMR인증.Size = New System.Drawing.Size(51, 18)
        Me.chkEMR인증.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.chkEMR인증.TabIndex = 99
        Me.chkEMR인증.Text = "사용"
        '
        'LabelX3
        '
        Me.LabelX3.AutoSize = True
        '
        '
        '
        Me.LabelX3.BackColor = System.Drawing.Color.Transparent
        Me.LabelX3.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX3.Font = New System.Drawing.Font("맑은 고딕", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.LabelX3.ForeColor = System.Drawing.Color.MidnightBlue
        Me.LabelX3.Location = New System.Drawing.Point(3, 283)
        Me.LabelX3.Name = "LabelX3"
        Me.LabelX3.Size = New System.Drawing.Size(85, 21)
        Me.LabelX3.Symbol = ChrW(&HF069)
        Me.LabelX3.SymbolSize = 10.0!
        Me.LabelX3.TabIndex = 98
        Me.LabelX3.Text = "EMR인증"
        '
        'chk영수증진료실설정
        '
        Me.chk영수증진료실설정.AutoSize = True
        '
        '
        '
        Me.chk영수증진료실설정.BackColor = System.Drawing.Color.Transparent
        Me.chk영수증진료실설정.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chk영수증진료실설정.Location = New System.Drawing.Point(22, 250)
        Me.chk영수증진료실설정.Name = "chk영수증진료실설정"
        Me.chk영수증진료실설정.Size = New System.Drawing.Size(241, 18)
        Me.chk영수증진료실설정.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.chk영수증진료실설정.TabIndex = 100
        Me.chk영수증진료실설정.Text = "영수증 종료일자 기준으로 진료실 설정"
        '
        'LabelX4
        '
        Me.LabelX4.AutoSize = True
        '
        '
        '
        Me.LabelX4.BackColor = System.Drawing.Color.Transparent
        Me.LabelX4.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX4.Font = New System.Drawing.Font("맑은 고딕", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.LabelX4.ForeColor = System.Drawing.Color.MidnightBlue
        Me.LabelX4.Location = New System.Drawing.Point(281, 283)
        Me.LabelX4.Name = "LabelX4"
        Me.LabelX4.Size = New System.Drawing.Size(159, 21)
        Me.LabelX4.Symbol = ChrW(&HF069)
        Me.LabelX4.SymbolSize = 10.0!
        Me.LabelX4.TabIndex = 101
        Me.LabelX4.Text = "ConsultDB 사용 여부"
        '
        'chkConsultDB
        '
        Me.chkConsultDB.AutoSize = True
        '
        '
        '
        Me.chkConsultDB.BackColor = System.Drawing.Color.Transparent
        Me.chkConsultDB.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chkConsultDB.Location = New System.Drawing.Point(294, 310)
        Me.chkConsultDB.Name = "chkConsultDB"
        Me.chkConsultDB.Size = New System.Drawing.Size(51, 18)
        Me.chkConsultDB.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.chkConsultDB.TabIndex = 102
        Me.chkConsultDB.Text = "사용"
        '
        'LabelX5
        '
        Me.LabelX5.AutoSize = True
        '
        '
        '
        Me.LabelX5.BackColor = System.Drawing.Color.Transparent
        Me.LabelX5.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX5.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.LabelX5.Location = New System.Drawing.Point(351, 310)
        Me.LabelX5.Name = "LabelX5"
        Me.LabelX5.Size = New System.Drawing.Size(71, 18)
        Me.LabelX5.Symbol = ChrW(&HF0A4)
        Me.LabelX5.SymbolSize = 10.0!
        Me.LabelX5.TabIndex = 103
        Me.LabelX5.Text = "데몬PC"
        '
        'txtConsultDBComName
        '
        '
        '
        '
        Me.txtConsultDBComName.Border.Class = "TextBoxBorder"
        Me.txtConsultDBComName.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtConsultDBComName.Location = New System.Drawing.Point(428, 307)
        Me.txtConsultDBComName.Name = "txtConsultDBComName"
        Me.txtConsultDBComName.PreventEnterBeep = True
        Me.txtConsultDBComName.Size = New System.Drawing.Size(86, 21)
        Me.txtConsultDBComName.TabIndex = 104
        '
        'LabelX6
        '
        Me.LabelX6.AutoSize = True
        '
        '
        '
        Me.LabelX6.BackColor = System.Drawing.Color.Transparent
        Me.LabelX6.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX6.Font = New System.Drawing.Font("맑은 고딕", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.LabelX6.ForeColor = System.Drawing.Color.MidnightBlue
        Me.LabelX6.Location = New System.Drawing.Point(529, 199)
        Me.LabelX6.Name = "LabelX6"
        Me.LabelX6.Size = New System.Drawing.Size(101, 21)
        Me.LabelX6.Symbol = ChrW(&HF069)
        Me.LabelX6.SymbolSize = 10.0!
        Me.LabelX6.TabIndex = 106
        Me.LabelX6.Text = "간식비 관리"
        '
        'chk간식비완료환자체크
        '
        Me.chk간식비완료환자체크.AutoSize = True
        '
        '
        '
        Me.chk간식비완료환자체크.BackColor = System.Drawing.Color.Transparent
        Me.chk간식비완료환자체크.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chk간식비완료환자체크.Location = New System.Drawing.Point(542, 227)
        Me.chk간식비완료환자체크.Name = "chk간식비완료환자체크"
        Me.chk간식비완료환자체크.Size = New System.Drawing.Size(105, 18)
        Me.chk간식비완료환자체크.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.chk간식비완료환자체크.TabIndex = 105
        Me.chk간식비완료환자체크.Text = "완료환자 체크"
        '
        'chk수납대장마감구분
        '
        Me.chk수납대장마감구분.AutoSize = True
        '
        '
        '
        Me.chk수납대장마감구분.BackColor = System.Drawing.Color.Transparent
        Me.chk수납대장마감구분.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chk수납대장마감구분.Location = New System.Drawing.Point(22, 369)
        Me.chk수납대장마감구분.Name = "chk수납대장마감구분"
        Me.chk수납대장마감구분.Size = New System.Drawing.Size(251, 18)
        Me.chk수납대장마감구분.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.chk수납대장마감구분.TabIndex = 108
        Me.chk수납대장마감구분.Text = "심야2~심야1으로 설정(기본 정상~정상)"
        '
        'LabelX7
        '
        Me.LabelX7.AutoSize = True
        '
        '
        '
        Me.LabelX7.BackColor = System.Drawing.Color.Transparent
        Me.LabelX7.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX7.Font = New System.Drawing.Font("맑은 고딕", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.LabelX7.ForeColor = System.Drawing.Color.MidnightBlue
        Me.LabelX7.Location = New System.Drawing.Point(3, 342)
        Me.LabelX7.Name = "LabelX7"
        Me.LabelX7.Size = New System.Drawing.Size(142, 21)
        Me.LabelX7.Symbol = ChrW(&HF069)
        Me.LabelX7.SymbolSize = 10.0!
        Me.LabelX7.TabIndex = 107
        Me.LabelX7.Text = "수납대장 마감구분"
        '
        'optBsCodeDisp4
        '
        Me.optBsCodeDisp4.AutoSize = True
        Me.optBsCodeDisp4.Location = New System.Drawing.Point(74, 27)
        Me.optBsCodeDisp4.Name = "optBsCodeDisp4"
        Me.optBsCodeDisp4.Size = New System.Drawing.Size(109, 16)
        Me.optBsCodeDisp4.TabIndex = 4
        Me.optBsCodeDisp4.Text = "1병동 100호 1번"
        Me.optBsCodeDisp4.UseVisualStyleBackColor = True
        '
        'userMS_기타
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.chk수납대장마감구분)
        Me.Controls.Add(Me.LabelX7)
        Me.Controls.Add(Me.LabelX6)
        Me.Controls.Add(Me.chk간식비완료환자체크)
        Me.Controls.Add(Me.txtConsultDBComName)
        Me.Controls.Add(Me.LabelX5)
        Me.Controls.Add(Me.chkConsultDB)
        Me.Controls.Add(Me.LabelX4)
        Me.Controls.Add(Me.chk영수증진료실설정)
        Me.Controls.Add(Me.chkEMR인증)
        Me.Controls.Add(Me.LabelX3)
        Me.Controls.Add(Me.chkCardBase)
        Me.Controls.Add(Me.LabelX2)
        Me.Controls.Add(Me.chk영수증기간)
        Me.Controls.Add(Me.LabelX1)
        Me.Controls.Add(Me.chk청구마감사용여부)
        Me.Controls.Add(Me.chk수납마감사용여부)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.LabelX15)
        Me.Controls.Add(Me.chk마감사용여부)
        Me.Controls.Add(Me.LabelX14)
        Me.Controls.Add(Me.btnIconClear)
        Me.Controls.Add(Me.LabelX13)
        Me.Controls.Add(Me.pbIcon)
        Me.Controls.Add(Me.btnBackupIconAdd)
        Me.Controls.Add(Me.LabelX12)
        Me.Controls.Add(Me.LabelX11)
        Me.Controls.Add(Me.chkSetting_일괄등록사용안함)
        Me.Controls.Add(Me.chk경과기록알림미사용)
        Me.Controls.Add(Me.LabelX10)
        Me.Controls.Add(Me.chkDCMsg)
        Me.Name = "userMS_기타"
        Me.Size = New System.Drawing.Size(716, 407)
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        CType(Me.pbIcon, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Panel3 As Panel
    Friend WithEvents optBsCodeDisp0 As RadioButton
    Friend WithEvents optBsCodeDisp3 As RadioButton
    Friend WithEvents optBsCodeDisp1 As RadioButton
    Friend WithEvents optBsCodeDisp2 As RadioButton
    Friend WithEvents LabelX15 As DevComponents.DotNetBar.LabelX
    Friend WithEvents chk마감사용여부 As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents LabelX14 As DevComponents.DotNetBar.LabelX
    Friend WithEvents btnIconClear As Button
    Friend WithEvents LabelX13 As DevComponents.DotNetBar.LabelX
    Friend WithEvents pbIcon As PictureBox
    Friend WithEvents btnBackupIconAdd As DevComponents.DotNetBar.ButtonX
    Friend WithEvents LabelX12 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX11 As DevComponents.DotNetBar.LabelX
    Friend WithEvents chkSetting_일괄등록사용안함 As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents chk경과기록알림미사용 As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents LabelX10 As DevComponents.DotNetBar.LabelX
    Friend WithEvents chkDCMsg As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents chk수납마감사용여부 As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents chk청구마감사용여부 As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents LabelX1 As DevComponents.DotNetBar.LabelX
    Friend WithEvents chk영수증기간 As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents LabelX2 As DevComponents.DotNetBar.LabelX
    Friend WithEvents chkCardBase As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents chkEMR인증 As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents LabelX3 As DevComponents.DotNetBar.LabelX
    Friend WithEvents chk영수증진료실설정 As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents LabelX4 As DevComponents.DotNetBar.LabelX
    Friend WithEvents chkConsultDB As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents LabelX5 As DevComponents.DotNetBar.LabelX
    Friend WithEvents txtConsultDBComName As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX6 As DevComponents.DotNetBar.LabelX
    Friend WithEvents chk간식비완료환자체크 As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents chk수납대장마감구분 As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents LabelX7 As DevComponents.DotNetBar.LabelX
    Friend WithEvents optBsCodeDisp4 As RadioButton
End Class
