<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class userMS_EMR서식
    Inherits System.Windows.Forms.UserControl

    'UserControl은 구성 요소 정리를 재정의합니다.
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
        Me.LabelX10 = New DevComponents.DotNetBar.LabelX()
        Me.chkTabletPC = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.diNew클릭변환높이비율 = New DevComponents.Editors.DoubleInput()
        Me.LabelX1 = New DevComponents.DotNetBar.LabelX()
        Me.chk서식등록출력시저장 = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.LabelX2 = New DevComponents.DotNetBar.LabelX()
        Me.ii서식리스트조회년도 = New DevComponents.Editors.IntegerInput()
        Me.LabelX3 = New DevComponents.DotNetBar.LabelX()
        CType(Me.diNew클릭변환높이비율, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ii서식리스트조회년도, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LabelX10
        '
        Me.LabelX10.AutoSize = True
        Me.LabelX10.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelX10.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX10.Font = New System.Drawing.Font("맑은 고딕", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.LabelX10.ForeColor = System.Drawing.Color.MidnightBlue
        Me.LabelX10.Location = New System.Drawing.Point(3, 3)
        Me.LabelX10.Name = "LabelX10"
        Me.LabelX10.Size = New System.Drawing.Size(243, 21)
        Me.LabelX10.Symbol = ChrW(&HF069)
        Me.LabelX10.SymbolSize = 10.0!
        Me.LabelX10.TabIndex = 86
        Me.LabelX10.Text = "New클릭 서식 변환 높이 비율 설정"
        '
        'chkTabletPC
        '
        Me.chkTabletPC.AutoSize = True
        Me.chkTabletPC.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.chkTabletPC.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chkTabletPC.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Bold)
        Me.chkTabletPC.Location = New System.Drawing.Point(19, 115)
        Me.chkTabletPC.Name = "chkTabletPC"
        Me.chkTabletPC.Size = New System.Drawing.Size(108, 20)
        Me.chkTabletPC.Style = CType(9, DevComponents.DotNetBar.eDotNetBarStyle)
        Me.chkTabletPC.TabIndex = 89
        Me.chkTabletPC.Text = "태블릿PC 사용"
        Me.chkTabletPC.TextColor = System.Drawing.Color.Black
        '
        'diNew클릭변환높이비율
        '
        '
        '
        '
        Me.diNew클릭변환높이비율.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.diNew클릭변환높이비율.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.diNew클릭변환높이비율.ButtonFreeText.Shortcut = DevComponents.DotNetBar.eShortcut.F2
        Me.diNew클릭변환높이비율.Increment = 1.0R
        Me.diNew클릭변환높이비율.Location = New System.Drawing.Point(252, 3)
        Me.diNew클릭변환높이비율.MaxValue = 2.0R
        Me.diNew클릭변환높이비율.MinValue = 1.0R
        Me.diNew클릭변환높이비율.Name = "diNew클릭변환높이비율"
        Me.diNew클릭변환높이비율.ShowUpDown = True
        Me.diNew클릭변환높이비율.Size = New System.Drawing.Size(57, 21)
        Me.diNew클릭변환높이비율.TabIndex = 88
        Me.diNew클릭변환높이비율.Value = 1.0R
        '
        'LabelX1
        '
        Me.LabelX1.AutoSize = True
        Me.LabelX1.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelX1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX1.Font = New System.Drawing.Font("맑은 고딕", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.LabelX1.ForeColor = System.Drawing.Color.MidnightBlue
        Me.LabelX1.Location = New System.Drawing.Point(3, 62)
        Me.LabelX1.Name = "LabelX1"
        Me.LabelX1.Size = New System.Drawing.Size(88, 21)
        Me.LabelX1.Symbol = ChrW(&HF069)
        Me.LabelX1.SymbolSize = 10.0!
        Me.LabelX1.TabIndex = 90
        Me.LabelX1.Text = "기타 설정"
        '
        'chk서식등록출력시저장
        '
        Me.chk서식등록출력시저장.AutoSize = True
        Me.chk서식등록출력시저장.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.chk서식등록출력시저장.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chk서식등록출력시저장.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Bold)
        Me.chk서식등록출력시저장.Location = New System.Drawing.Point(19, 89)
        Me.chk서식등록출력시저장.Name = "chk서식등록출력시저장"
        Me.chk서식등록출력시저장.Size = New System.Drawing.Size(213, 20)
        Me.chk서식등록출력시저장.Style = CType(9, DevComponents.DotNetBar.eDotNetBarStyle)
        Me.chk서식등록출력시저장.TabIndex = 91
        Me.chk서식등록출력시저장.Text = "서식 출력 시 자동 저장 기능 사용"
        Me.chk서식등록출력시저장.TextColor = System.Drawing.Color.Black
        '
        'LabelX2
        '
        Me.LabelX2.AutoSize = True
        Me.LabelX2.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelX2.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX2.Font = New System.Drawing.Font("맑은 고딕", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.LabelX2.ForeColor = System.Drawing.Color.MidnightBlue
        Me.LabelX2.Location = New System.Drawing.Point(3, 30)
        Me.LabelX2.Name = "LabelX2"
        Me.LabelX2.Size = New System.Drawing.Size(223, 21)
        Me.LabelX2.Symbol = ChrW(&HF069)
        Me.LabelX2.SymbolSize = 10.0!
        Me.LabelX2.TabIndex = 92
        Me.LabelX2.Text = "서식리스트 기본 조회 기간 설정"
        '
        'ii서식리스트조회년도
        '
        '
        '
        '
        Me.ii서식리스트조회년도.AllowEmptyState = False
        Me.ii서식리스트조회년도.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.ii서식리스트조회년도.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ii서식리스트조회년도.ButtonFreeText.Shortcut = DevComponents.DotNetBar.eShortcut.F2
        Me.ii서식리스트조회년도.Location = New System.Drawing.Point(252, 30)
        Me.ii서식리스트조회년도.MaxValue = 99
        Me.ii서식리스트조회년도.MinValue = 0
        Me.ii서식리스트조회년도.Name = "ii서식리스트조회년도"
        Me.ii서식리스트조회년도.ShowUpDown = True
        Me.ii서식리스트조회년도.Size = New System.Drawing.Size(39, 21)
        Me.ii서식리스트조회년도.TabIndex = 93
        '
        'LabelX3
        '
        Me.LabelX3.AutoSize = True
        Me.LabelX3.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelX3.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX3.Font = New System.Drawing.Font("맑은 고딕", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.LabelX3.ForeColor = System.Drawing.Color.MidnightBlue
        Me.LabelX3.Location = New System.Drawing.Point(289, 30)
        Me.LabelX3.Name = "LabelX3"
        Me.LabelX3.Size = New System.Drawing.Size(20, 21)
        Me.LabelX3.SymbolSize = 10.0!
        Me.LabelX3.TabIndex = 94
        Me.LabelX3.Text = "년"
        '
        'userMS_EMR서식
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Transparent
        Me.Controls.Add(Me.LabelX3)
        Me.Controls.Add(Me.ii서식리스트조회년도)
        Me.Controls.Add(Me.LabelX2)
        Me.Controls.Add(Me.chk서식등록출력시저장)
        Me.Controls.Add(Me.LabelX1)
        Me.Controls.Add(Me.chkTabletPC)
        Me.Controls.Add(Me.diNew클릭변환높이비율)
        Me.Controls.Add(Me.LabelX10)
        Me.Name = "userMS_EMR서식"
        Me.Size = New System.Drawing.Size(731, 449)
        CType(Me.diNew클릭변환높이비율, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ii서식리스트조회년도, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents LabelX10 As DevComponents.DotNetBar.LabelX
    Friend WithEvents chkTabletPC As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents diNew클릭변환높이비율 As DevComponents.Editors.DoubleInput
    Friend WithEvents LabelX1 As DevComponents.DotNetBar.LabelX
    Friend WithEvents chk서식등록출력시저장 As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents LabelX2 As DevComponents.DotNetBar.LabelX
    Friend WithEvents ii서식리스트조회년도 As DevComponents.Editors.IntegerInput
    Friend WithEvents LabelX3 As DevComponents.DotNetBar.LabelX

End Class
