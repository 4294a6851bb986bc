<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class UserMS_정신과
    Inherits System.Windows.Forms.UserControl

    'UserControl은 구성 요소 정리를 재정의합니다.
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
        Me.chkNotUseAutoProgress = New DevComponents.DotNetBar.Controls.CheckBoxX()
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
        Me.LabelX10.Size = New System.Drawing.Size(88, 21)
        Me.LabelX10.Symbol = ChrW(&HF069)
        Me.LabelX10.SymbolSize = 10.0!
        Me.LabelX10.TabIndex = 64
        Me.LabelX10.Text = "기타 설정"
        '
        'chkNotUseAutoProgress
        '
        Me.chkNotUseAutoProgress.AutoSize = True
        '
        '
        '
        Me.chkNotUseAutoProgress.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chkNotUseAutoProgress.Location = New System.Drawing.Point(17, 30)
        Me.chkNotUseAutoProgress.Name = "chkProgressAutoSetting"
        Me.chkNotUseAutoProgress.Size = New System.Drawing.Size(307, 18)
        Me.chkNotUseAutoProgress.Style = CType(9, DevComponents.DotNetBar.eDotNetBarStyle)
        Me.chkNotUseAutoProgress.TabIndex = 65
        Me.chkNotUseAutoProgress.Text = "정신과기록지 작성 시 경과기록 자동입력 사용안함"
        '
        'UserMS_정신과
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Transparent
        Me.Controls.Add(Me.chkNotUseAutoProgress)
        Me.Controls.Add(Me.LabelX10)
        Me.Name = "UserMS_정신과"
        Me.Size = New System.Drawing.Size(750, 514)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents LabelX10 As DevComponents.DotNetBar.LabelX
    Friend WithEvents chkNotUseAutoProgress As DevComponents.DotNetBar.Controls.CheckBoxX
End Class
