<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class UserMS_실손보험청구
    Inherits System.Windows.Forms.UserControl

    'UserControl은 Dispose를 재정의하여 구성 요소 목록을 정리합니다.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.LabelX10 = New DevComponents.DotNetBar.LabelX()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.LabelX14 = New DevComponents.DotNetBar.LabelX()
        Me.chkUseT = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.LabelX13 = New DevComponents.DotNetBar.LabelX()
        Me.chkUseR = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.txtHPintroduction = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX12 = New DevComponents.DotNetBar.LabelX()
        Me.pnlSMS = New DevComponents.DotNetBar.PanelEx()
        Me.chkSMSDirect = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.chkSMSJupsu = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.chkSMSSunap = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.LabelX11 = New DevComponents.DotNetBar.LabelX()
        Me.txtykAlarm = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX6 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX5 = New DevComponents.DotNetBar.LabelX()
        Me.txtDaegiNum = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX4 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX7 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX9 = New DevComponents.DotNetBar.LabelX()
        Me.txtWaitTime = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX8 = New DevComponents.DotNetBar.LabelX()
        Me.cmbInsGateWay = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.LabelX3 = New DevComponents.DotNetBar.LabelX()
        Me.txtInsPort = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX2 = New DevComponents.DotNetBar.LabelX()
        Me.txtInsIP = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX1 = New DevComponents.DotNetBar.LabelX()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.txtInsName = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.chkInsUse = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.LabelX15 = New DevComponents.DotNetBar.LabelX()
        Me.pnlibSunap = New DevComponents.DotNetBar.PanelEx()
        Me.chkIbSunapUseY = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.chkIbSunapUseN = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.Panel1.SuspendLayout()
        Me.pnlSMS.SuspendLayout()
        Me.pnlibSunap.SuspendLayout()
        Me.SuspendLayout()
        '
        'LabelX10
        '
        Me.LabelX10.AutoSize = True
        Me.LabelX10.BackColor = System.Drawing.Color.Transparent
        Me.LabelX10.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX10.Font = New System.Drawing.Font("맑은 고딕", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.LabelX10.ForeColor = System.Drawing.Color.MidnightBlue
        Me.LabelX10.Location = New System.Drawing.Point(3, 3)
        Me.LabelX10.Name = "LabelX10"
        Me.LabelX10.Size = New System.Drawing.Size(88, 21)
        Me.LabelX10.Symbol = ChrW(&HF069)
        Me.LabelX10.SymbolSize = 10.0!
        Me.LabelX10.TabIndex = 86
        Me.LabelX10.Text = "사용 설정"
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.pnlibSunap)
        Me.Panel1.Controls.Add(Me.LabelX15)
        Me.Panel1.Controls.Add(Me.LabelX14)
        Me.Panel1.Controls.Add(Me.chkUseT)
        Me.Panel1.Controls.Add(Me.LabelX13)
        Me.Panel1.Controls.Add(Me.chkUseR)
        Me.Panel1.Controls.Add(Me.txtHPintroduction)
        Me.Panel1.Controls.Add(Me.LabelX12)
        Me.Panel1.Controls.Add(Me.pnlSMS)
        Me.Panel1.Controls.Add(Me.LabelX11)
        Me.Panel1.Controls.Add(Me.txtykAlarm)
        Me.Panel1.Controls.Add(Me.LabelX6)
        Me.Panel1.Controls.Add(Me.LabelX5)
        Me.Panel1.Controls.Add(Me.txtDaegiNum)
        Me.Panel1.Controls.Add(Me.LabelX4)
        Me.Panel1.Controls.Add(Me.LabelX7)
        Me.Panel1.Controls.Add(Me.LabelX9)
        Me.Panel1.Controls.Add(Me.txtWaitTime)
        Me.Panel1.Controls.Add(Me.LabelX8)
        Me.Panel1.Controls.Add(Me.cmbInsGateWay)
        Me.Panel1.Controls.Add(Me.LabelX3)
        Me.Panel1.Controls.Add(Me.txtInsPort)
        Me.Panel1.Controls.Add(Me.LabelX2)
        Me.Panel1.Controls.Add(Me.txtInsIP)
        Me.Panel1.Controls.Add(Me.LabelX1)
        Me.Panel1.Controls.Add(Me.Label19)
        Me.Panel1.Controls.Add(Me.txtInsName)
        Me.Panel1.Controls.Add(Me.chkInsUse)
        Me.Panel1.Location = New System.Drawing.Point(15, 30)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(663, 301)
        Me.Panel1.TabIndex = 87
        '
        'LabelX14
        '
        Me.LabelX14.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX14.Location = New System.Drawing.Point(393, 1)
        Me.LabelX14.Name = "LabelX14"
        Me.LabelX14.Size = New System.Drawing.Size(10, 23)
        Me.LabelX14.TabIndex = 87
        Me.LabelX14.Text = ")"
        '
        'chkUseT
        '
        Me.chkUseT.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chkUseT.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
        Me.chkUseT.Checked = True
        Me.chkUseT.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkUseT.CheckValue = "Y"
        Me.chkUseT.Location = New System.Drawing.Point(333, 0)
        Me.chkUseT.Name = "chkUseT"
        Me.chkUseT.Size = New System.Drawing.Size(67, 23)
        Me.chkUseT.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.chkUseT.TabIndex = 86
        Me.chkUseT.Text = "테스트"
        '
        'LabelX13
        '
        Me.LabelX13.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX13.Location = New System.Drawing.Point(255, 1)
        Me.LabelX13.Name = "LabelX13"
        Me.LabelX13.Size = New System.Drawing.Size(10, 23)
        Me.LabelX13.TabIndex = 85
        Me.LabelX13.Text = "("
        '
        'chkUseR
        '
        Me.chkUseR.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chkUseR.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
        Me.chkUseR.Location = New System.Drawing.Point(269, 0)
        Me.chkUseR.Name = "chkUseR"
        Me.chkUseR.Size = New System.Drawing.Size(67, 23)
        Me.chkUseR.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.chkUseR.TabIndex = 84
        Me.chkUseR.Text = "실운영"
        '
        'txtHPintroduction
        '
        '
        '
        '
        Me.txtHPintroduction.Border.Class = "TextBoxBorder"
        Me.txtHPintroduction.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtHPintroduction.Location = New System.Drawing.Point(350, 61)
        Me.txtHPintroduction.Multiline = True
        Me.txtHPintroduction.Name = "txtHPintroduction"
        Me.txtHPintroduction.PreventEnterBeep = True
        Me.txtHPintroduction.Size = New System.Drawing.Size(284, 112)
        Me.txtHPintroduction.TabIndex = 80
        '
        'LabelX12
        '
        Me.LabelX12.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX12.Location = New System.Drawing.Point(350, 36)
        Me.LabelX12.Name = "LabelX12"
        Me.LabelX12.Size = New System.Drawing.Size(60, 23)
        Me.LabelX12.TabIndex = 79
        Me.LabelX12.Text = "병원소개"
        '
        'pnlSMS
        '
        '
        '
        '
        Me.pnlSMS.CanvasColor = System.Drawing.SystemColors.Control
        Me.pnlSMS.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.pnlSMS.Controls.Add(Me.chkSMSDirect)
        Me.pnlSMS.Controls.Add(Me.chkSMSJupsu)
        Me.pnlSMS.Controls.Add(Me.chkSMSSunap)
        Me.pnlSMS.DisabledBackColor = System.Drawing.Color.Empty
        Me.pnlSMS.Location = New System.Drawing.Point(185, 231)
        Me.pnlSMS.Name = "pnlSMS"
        Me.pnlSMS.Size = New System.Drawing.Size(225, 26)
        Me.pnlSMS.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.pnlSMS.Style.BackColor1.Color = System.Drawing.Color.Transparent
        Me.pnlSMS.Style.BackColor2.Color = System.Drawing.Color.Transparent
        Me.pnlSMS.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.pnlSMS.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.pnlSMS.Style.GradientAngle = 90
        Me.pnlSMS.TabIndex = 75
        '
        'chkSMSDirect
        '
        Me.chkSMSDirect.AutoSize = True
        Me.chkSMSDirect.BackColor = System.Drawing.Color.Transparent
        Me.chkSMSDirect.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chkSMSDirect.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
        Me.chkSMSDirect.Location = New System.Drawing.Point(138, 4)
        Me.chkSMSDirect.Name = "chkSMSDirect"
        Me.chkSMSDirect.Size = New System.Drawing.Size(76, 18)
        Me.chkSMSDirect.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.chkSMSDirect.TabIndex = 65
        Me.chkSMSDirect.Text = "직접전송"
        '
        'chkSMSJupsu
        '
        Me.chkSMSJupsu.AutoSize = True
        Me.chkSMSJupsu.BackColor = System.Drawing.Color.Transparent
        Me.chkSMSJupsu.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chkSMSJupsu.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
        Me.chkSMSJupsu.Checked = True
        Me.chkSMSJupsu.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkSMSJupsu.CheckValue = "Y"
        Me.chkSMSJupsu.Location = New System.Drawing.Point(3, 4)
        Me.chkSMSJupsu.Name = "chkSMSJupsu"
        Me.chkSMSJupsu.Size = New System.Drawing.Size(64, 18)
        Me.chkSMSJupsu.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.chkSMSJupsu.TabIndex = 63
        Me.chkSMSJupsu.Text = "접수시"
        '
        'chkSMSSunap
        '
        Me.chkSMSSunap.AutoSize = True
        Me.chkSMSSunap.BackColor = System.Drawing.Color.Transparent
        Me.chkSMSSunap.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chkSMSSunap.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
        Me.chkSMSSunap.Location = New System.Drawing.Point(68, 4)
        Me.chkSMSSunap.Name = "chkSMSSunap"
        Me.chkSMSSunap.Size = New System.Drawing.Size(64, 18)
        Me.chkSMSSunap.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.chkSMSSunap.TabIndex = 64
        Me.chkSMSSunap.Text = "수납시"
        '
        'LabelX11
        '
        Me.LabelX11.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX11.Location = New System.Drawing.Point(225, 204)
        Me.LabelX11.Name = "LabelX11"
        Me.LabelX11.Size = New System.Drawing.Size(81, 23)
        Me.LabelX11.TabIndex = 71
        Me.LabelX11.Text = "시간 전 알림"
        '
        'txtykAlarm
        '
        '
        '
        '
        Me.txtykAlarm.Border.Class = "TextBoxBorder"
        Me.txtykAlarm.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtykAlarm.Location = New System.Drawing.Point(185, 204)
        Me.txtykAlarm.Name = "txtykAlarm"
        Me.txtykAlarm.PreventEnterBeep = True
        Me.txtykAlarm.Size = New System.Drawing.Size(35, 21)
        Me.txtykAlarm.TabIndex = 70
        Me.txtykAlarm.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LabelX6
        '
        Me.LabelX6.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX6.Location = New System.Drawing.Point(-3, 205)
        Me.LabelX6.Name = "LabelX6"
        Me.LabelX6.Size = New System.Drawing.Size(182, 23)
        Me.LabelX6.TabIndex = 69
        Me.LabelX6.Text = "예약알림 -> 예약시간"
        Me.LabelX6.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'LabelX5
        '
        Me.LabelX5.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX5.Location = New System.Drawing.Point(225, 178)
        Me.LabelX5.Name = "LabelX5"
        Me.LabelX5.Size = New System.Drawing.Size(27, 23)
        Me.LabelX5.TabIndex = 68
        Me.LabelX5.Text = "명"
        '
        'txtDaegiNum
        '
        '
        '
        '
        Me.txtDaegiNum.Border.Class = "TextBoxBorder"
        Me.txtDaegiNum.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtDaegiNum.Location = New System.Drawing.Point(185, 177)
        Me.txtDaegiNum.Name = "txtDaegiNum"
        Me.txtDaegiNum.PreventEnterBeep = True
        Me.txtDaegiNum.Size = New System.Drawing.Size(35, 21)
        Me.txtDaegiNum.TabIndex = 67
        Me.txtDaegiNum.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LabelX4
        '
        Me.LabelX4.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX4.Location = New System.Drawing.Point(-3, 178)
        Me.LabelX4.Name = "LabelX4"
        Me.LabelX4.Size = New System.Drawing.Size(182, 23)
        Me.LabelX4.TabIndex = 66
        Me.LabelX4.Text = "대기순번알림 인원"
        Me.LabelX4.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'LabelX7
        '
        Me.LabelX7.BackColor = System.Drawing.Color.Transparent
        Me.LabelX7.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX7.Location = New System.Drawing.Point(54, 235)
        Me.LabelX7.Name = "LabelX7"
        Me.LabelX7.Size = New System.Drawing.Size(125, 23)
        Me.LabelX7.TabIndex = 65
        Me.LabelX7.Text = "SMS요청"
        Me.LabelX7.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'LabelX9
        '
        Me.LabelX9.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX9.Location = New System.Drawing.Point(225, 150)
        Me.LabelX9.Name = "LabelX9"
        Me.LabelX9.Size = New System.Drawing.Size(27, 23)
        Me.LabelX9.TabIndex = 62
        Me.LabelX9.Text = "분"
        '
        'txtWaitTime
        '
        '
        '
        '
        Me.txtWaitTime.Border.Class = "TextBoxBorder"
        Me.txtWaitTime.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtWaitTime.Location = New System.Drawing.Point(185, 150)
        Me.txtWaitTime.Name = "txtWaitTime"
        Me.txtWaitTime.PreventEnterBeep = True
        Me.txtWaitTime.Size = New System.Drawing.Size(35, 21)
        Me.txtWaitTime.TabIndex = 61
        Me.txtWaitTime.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LabelX8
        '
        Me.LabelX8.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX8.Location = New System.Drawing.Point(-3, 150)
        Me.LabelX8.Name = "LabelX8"
        Me.LabelX8.Size = New System.Drawing.Size(182, 23)
        Me.LabelX8.TabIndex = 60
        Me.LabelX8.Text = "진료대기시간 설정(1인)"
        Me.LabelX8.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'cmbInsGateWay
        '
        Me.cmbInsGateWay.DisplayMember = "Text"
        Me.cmbInsGateWay.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cmbInsGateWay.Enabled = False
        Me.cmbInsGateWay.FormattingEnabled = True
        Me.cmbInsGateWay.ItemHeight = 15
        Me.cmbInsGateWay.Location = New System.Drawing.Point(185, 66)
        Me.cmbInsGateWay.Name = "cmbInsGateWay"
        Me.cmbInsGateWay.Size = New System.Drawing.Size(115, 21)
        Me.cmbInsGateWay.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.cmbInsGateWay.TabIndex = 59
        '
        'LabelX3
        '
        Me.LabelX3.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX3.Location = New System.Drawing.Point(5, 66)
        Me.LabelX3.Name = "LabelX3"
        Me.LabelX3.Size = New System.Drawing.Size(174, 23)
        Me.LabelX3.TabIndex = 58
        Me.LabelX3.Text = "게이트웨이 설치 드라이브"
        Me.LabelX3.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'txtInsPort
        '
        '
        '
        '
        Me.txtInsPort.Border.Class = "TextBoxBorder"
        Me.txtInsPort.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtInsPort.Enabled = False
        Me.txtInsPort.Location = New System.Drawing.Point(185, 122)
        Me.txtInsPort.Name = "txtInsPort"
        Me.txtInsPort.PreventEnterBeep = True
        Me.txtInsPort.Size = New System.Drawing.Size(115, 21)
        Me.txtInsPort.TabIndex = 57
        '
        'LabelX2
        '
        Me.LabelX2.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX2.Location = New System.Drawing.Point(138, 121)
        Me.LabelX2.Name = "LabelX2"
        Me.LabelX2.Size = New System.Drawing.Size(41, 23)
        Me.LabelX2.TabIndex = 56
        Me.LabelX2.Text = "PORT"
        Me.LabelX2.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'txtInsIP
        '
        '
        '
        '
        Me.txtInsIP.Border.Class = "TextBoxBorder"
        Me.txtInsIP.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtInsIP.Enabled = False
        Me.txtInsIP.Location = New System.Drawing.Point(185, 95)
        Me.txtInsIP.Name = "txtInsIP"
        Me.txtInsIP.PreventEnterBeep = True
        Me.txtInsIP.Size = New System.Drawing.Size(115, 21)
        Me.txtInsIP.TabIndex = 55
        '
        'LabelX1
        '
        Me.LabelX1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX1.Location = New System.Drawing.Point(138, 94)
        Me.LabelX1.Name = "LabelX1"
        Me.LabelX1.Size = New System.Drawing.Size(41, 23)
        Me.LabelX1.TabIndex = 54
        Me.LabelX1.Text = "IP"
        Me.LabelX1.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.BackColor = System.Drawing.Color.Transparent
        Me.Label19.Location = New System.Drawing.Point(138, 36)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(41, 12)
        Me.Label19.TabIndex = 53
        Me.Label19.Text = "업체명"
        '
        'txtInsName
        '
        '
        '
        '
        Me.txtInsName.Border.Class = "TextBoxBorder"
        Me.txtInsName.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtInsName.Enabled = False
        Me.txtInsName.Location = New System.Drawing.Point(185, 31)
        Me.txtInsName.Name = "txtInsName"
        Me.txtInsName.PreventEnterBeep = True
        Me.txtInsName.Size = New System.Drawing.Size(137, 21)
        Me.txtInsName.TabIndex = 52
        '
        'chkInsUse
        '
        Me.chkInsUse.AutoSize = True
        Me.chkInsUse.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chkInsUse.Location = New System.Drawing.Point(185, 3)
        Me.chkInsUse.Name = "chkInsUse"
        Me.chkInsUse.Size = New System.Drawing.Size(76, 18)
        Me.chkInsUse.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.chkInsUse.TabIndex = 51
        Me.chkInsUse.Text = "사용여부"
        '
        'LabelX15
        '
        Me.LabelX15.BackColor = System.Drawing.Color.Transparent
        Me.LabelX15.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX15.Location = New System.Drawing.Point(23, 264)
        Me.LabelX15.Name = "LabelX15"
        Me.LabelX15.Size = New System.Drawing.Size(156, 23)
        Me.LabelX15.TabIndex = 91
        Me.LabelX15.Text = "입원 중간수납 사용여부"
        Me.LabelX15.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'pnlibSunap
        '
        '
        '
        '
        Me.pnlibSunap.CanvasColor = System.Drawing.SystemColors.Control
        Me.pnlibSunap.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.pnlibSunap.Controls.Add(Me.chkIbSunapUseY)
        Me.pnlibSunap.Controls.Add(Me.chkIbSunapUseN)
        Me.pnlibSunap.DisabledBackColor = System.Drawing.Color.Empty
        Me.pnlibSunap.Location = New System.Drawing.Point(185, 262)
        Me.pnlibSunap.Name = "pnlibSunap"
        Me.pnlibSunap.Size = New System.Drawing.Size(151, 26)
        Me.pnlibSunap.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.pnlibSunap.Style.BackColor1.Color = System.Drawing.Color.Transparent
        Me.pnlibSunap.Style.BackColor2.Color = System.Drawing.Color.Transparent
        Me.pnlibSunap.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.pnlibSunap.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.pnlibSunap.Style.GradientAngle = 90
        Me.pnlibSunap.TabIndex = 95
        '
        'chkIbSunapUseY
        '
        Me.chkIbSunapUseY.AutoSize = True
        Me.chkIbSunapUseY.BackColor = System.Drawing.Color.Transparent
        Me.chkIbSunapUseY.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chkIbSunapUseY.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
        Me.chkIbSunapUseY.Location = New System.Drawing.Point(3, 4)
        Me.chkIbSunapUseY.Name = "chkIbSunapUseY"
        Me.chkIbSunapUseY.Size = New System.Drawing.Size(51, 18)
        Me.chkIbSunapUseY.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.chkIbSunapUseY.TabIndex = 63
        Me.chkIbSunapUseY.Text = "사용"
        '
        'chkIbSunapUseN
        '
        Me.chkIbSunapUseN.AutoSize = True
        Me.chkIbSunapUseN.BackColor = System.Drawing.Color.Transparent
        Me.chkIbSunapUseN.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chkIbSunapUseN.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
        Me.chkIbSunapUseN.Checked = True
        Me.chkIbSunapUseN.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkIbSunapUseN.CheckValue = "Y"
        Me.chkIbSunapUseN.Location = New System.Drawing.Point(68, 4)
        Me.chkIbSunapUseN.Name = "chkIbSunapUseN"
        Me.chkIbSunapUseN.Size = New System.Drawing.Size(76, 18)
        Me.chkIbSunapUseN.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.chkIbSunapUseN.TabIndex = 64
        Me.chkIbSunapUseN.Text = "사용안함"
        '
        'UserMS_실손보험청구
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Transparent
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.LabelX10)
        Me.Name = "UserMS_실손보험청구"
        Me.Size = New System.Drawing.Size(698, 346)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.pnlSMS.ResumeLayout(False)
        Me.pnlSMS.PerformLayout()
        Me.pnlibSunap.ResumeLayout(False)
        Me.pnlibSunap.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents LabelX10 As DevComponents.DotNetBar.LabelX
    Friend WithEvents Panel1 As Panel
    Friend WithEvents LabelX9 As DevComponents.DotNetBar.LabelX
    Friend WithEvents txtWaitTime As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX8 As DevComponents.DotNetBar.LabelX
    Friend WithEvents cmbInsGateWay As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents LabelX3 As DevComponents.DotNetBar.LabelX
    Friend WithEvents txtInsPort As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX2 As DevComponents.DotNetBar.LabelX
    Friend WithEvents txtInsIP As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX1 As DevComponents.DotNetBar.LabelX
    Friend WithEvents Label19 As Label
    Friend WithEvents txtInsName As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents chkInsUse As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents LabelX7 As DevComponents.DotNetBar.LabelX
    Friend WithEvents chkSMSSunap As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents chkSMSJupsu As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents LabelX5 As DevComponents.DotNetBar.LabelX
    Friend WithEvents txtDaegiNum As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX4 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX11 As DevComponents.DotNetBar.LabelX
    Friend WithEvents txtykAlarm As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX6 As DevComponents.DotNetBar.LabelX
    Friend WithEvents pnlSMS As DevComponents.DotNetBar.PanelEx
    Friend WithEvents txtHPintroduction As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX12 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX14 As DevComponents.DotNetBar.LabelX
    Friend WithEvents chkUseT As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents LabelX13 As DevComponents.DotNetBar.LabelX
    Friend WithEvents chkUseR As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents chkSMSDirect As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents pnlibSunap As DevComponents.DotNetBar.PanelEx
    Friend WithEvents chkIbSunapUseY As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents chkIbSunapUseN As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents LabelX15 As DevComponents.DotNetBar.LabelX
End Class
