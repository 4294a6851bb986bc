<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class userMS_EMR뷰어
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
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.optViewer입원_입원일 = New System.Windows.Forms.RadioButton()
        Me.optViewer입원_1개월 = New System.Windows.Forms.RadioButton()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.optViewer외래_최초내원일 = New System.Windows.Forms.RadioButton()
        Me.optViewer외래_1개월 = New System.Windows.Forms.RadioButton()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Panel2.SuspendLayout()
        Me.Panel1.SuspendLayout()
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
        Me.LabelX10.Size = New System.Drawing.Size(142, 21)
        Me.LabelX10.Symbol = ChrW(&HF069)
        Me.LabelX10.SymbolSize = 10.0!
        Me.LabelX10.TabIndex = 86
        Me.LabelX10.Text = "기본조회기간 설정"
        '
        'Panel2
        '
        Me.Panel2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel2.Controls.Add(Me.optViewer입원_입원일)
        Me.Panel2.Controls.Add(Me.optViewer입원_1개월)
        Me.Panel2.Controls.Add(Me.Label17)
        Me.Panel2.Location = New System.Drawing.Point(11, 55)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(214, 23)
        Me.Panel2.TabIndex = 4
        '
        'optViewer입원_입원일
        '
        Me.optViewer입원_입원일.AutoSize = True
        Me.optViewer입원_입원일.Location = New System.Drawing.Point(99, 2)
        Me.optViewer입원_입원일.Name = "optViewer입원_입원일"
        Me.optViewer입원_입원일.Size = New System.Drawing.Size(59, 16)
        Me.optViewer입원_입원일.TabIndex = 4
        Me.optViewer입원_입원일.Text = "입원일"
        Me.optViewer입원_입원일.UseVisualStyleBackColor = True
        '
        'optViewer입원_1개월
        '
        Me.optViewer입원_1개월.AutoSize = True
        Me.optViewer입원_1개월.Checked = True
        Me.optViewer입원_1개월.Location = New System.Drawing.Point(40, 2)
        Me.optViewer입원_1개월.Name = "optViewer입원_1개월"
        Me.optViewer입원_1개월.Size = New System.Drawing.Size(53, 16)
        Me.optViewer입원_1개월.TabIndex = 3
        Me.optViewer입원_1개월.TabStop = True
        Me.optViewer입원_1개월.Text = "1개월"
        Me.optViewer입원_1개월.UseVisualStyleBackColor = True
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label17.Location = New System.Drawing.Point(3, 3)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(31, 15)
        Me.Label17.TabIndex = 1
        Me.Label17.Text = "입원"
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.Controls.Add(Me.optViewer외래_최초내원일)
        Me.Panel1.Controls.Add(Me.optViewer외래_1개월)
        Me.Panel1.Controls.Add(Me.Label16)
        Me.Panel1.Location = New System.Drawing.Point(11, 30)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(214, 24)
        Me.Panel1.TabIndex = 3
        '
        'optViewer외래_최초내원일
        '
        Me.optViewer외래_최초내원일.AutoSize = True
        Me.optViewer외래_최초내원일.Location = New System.Drawing.Point(99, 3)
        Me.optViewer외래_최초내원일.Name = "optViewer외래_최초내원일"
        Me.optViewer외래_최초내원일.Size = New System.Drawing.Size(83, 16)
        Me.optViewer외래_최초내원일.TabIndex = 3
        Me.optViewer외래_최초내원일.Text = "최초내원일"
        Me.optViewer외래_최초내원일.UseVisualStyleBackColor = True
        '
        'optViewer외래_1개월
        '
        Me.optViewer외래_1개월.AutoSize = True
        Me.optViewer외래_1개월.Checked = True
        Me.optViewer외래_1개월.Location = New System.Drawing.Point(40, 3)
        Me.optViewer외래_1개월.Name = "optViewer외래_1개월"
        Me.optViewer외래_1개월.Size = New System.Drawing.Size(53, 16)
        Me.optViewer외래_1개월.TabIndex = 2
        Me.optViewer외래_1개월.TabStop = True
        Me.optViewer외래_1개월.Text = "1개월"
        Me.optViewer외래_1개월.UseVisualStyleBackColor = True
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label16.Location = New System.Drawing.Point(3, 3)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(31, 15)
        Me.Label16.TabIndex = 0
        Me.Label16.Text = "외래"
        '
        'userMS_EMR뷰어
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Transparent
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.LabelX10)
        Me.Name = "userMS_EMR뷰어"
        Me.Size = New System.Drawing.Size(756, 385)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents LabelX10 As DevComponents.DotNetBar.LabelX
    Friend WithEvents Panel2 As Panel
    Friend WithEvents optViewer입원_입원일 As RadioButton
    Friend WithEvents optViewer입원_1개월 As RadioButton
    Friend WithEvents Label17 As Label
    Friend WithEvents Panel1 As Panel
    Friend WithEvents optViewer외래_최초내원일 As RadioButton
    Friend WithEvents optViewer외래_1개월 As RadioButton
    Friend WithEvents Label16 As Label
End Class
