<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class userMS_청구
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
        Me.chkEClick = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.chkMaxIlto = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.SuspendLayout()
        '
        'chkEClick
        '
        Me.chkEClick.AutoSize = True
        Me.chkEClick.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.chkEClick.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chkEClick.Location = New System.Drawing.Point(3, 3)
        Me.chkEClick.Name = "chkEClick"
        Me.chkEClick.Size = New System.Drawing.Size(185, 18)
        Me.chkEClick.Style = CType(9, DevComponents.DotNetBar.eDotNetBarStyle)
        Me.chkEClick.TabIndex = 3
        Me.chkEClick.Text = "청구시 eClick 인증번호 적용"
        '
        'chkMaxIlto
        '
        Me.chkMaxIlto.AutoSize = True
        Me.chkMaxIlto.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.chkMaxIlto.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chkMaxIlto.Location = New System.Drawing.Point(3, 27)
        Me.chkMaxIlto.Name = "chkMaxIlto"
        Me.chkMaxIlto.Size = New System.Drawing.Size(141, 18)
        Me.chkMaxIlto.Style = CType(9, DevComponents.DotNetBar.eDotNetBarStyle)
        Me.chkMaxIlto.TabIndex = 4
        Me.chkMaxIlto.Text = "최대일투 1부터 적용"
        '
        'userMS_청구
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Transparent
        Me.Controls.Add(Me.chkMaxIlto)
        Me.Controls.Add(Me.chkEClick)
        Me.Name = "userMS_청구"
        Me.Size = New System.Drawing.Size(551, 369)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents chkEClick As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents chkMaxIlto As DevComponents.DotNetBar.Controls.CheckBoxX
End Class
