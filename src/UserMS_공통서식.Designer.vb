<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class UserMS_공통서식
    Inherits System.Windows.Forms.UserControl

    'UserControl은 Dispose를 재정의하여 구성 요소 목록을 정리합니다.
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

    'Windows Form Designer에 필요합니다.
    Private components As System.ComponentModel.IContainer

    '참고: 다음 프로시저는 Windows Form Designer에 필요합니다.
    '수정하려면 Windows Form Designer를 사용하십시오.  
    '코드 편집기를 사용하여 수정하지 마십시오.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.chkCFPart = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.gb_cfPart = New System.Windows.Forms.GroupBox()
        Me.chkCF07 = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.chkCF06 = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.chkCF05 = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.chkCF04 = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.chkCF03 = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.chkCF02 = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.chkCF01 = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.chkCFAll = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.gb_cfPart.SuspendLayout()
        Me.SuspendLayout()
        '
        'chkCFPart
        '
        Me.chkCFPart.BackColor = System.Drawing.Color.Transparent
        Me.chkCFPart.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Rectangular
        Me.chkCFPart.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.SquareCheckBox
        Me.chkCFPart.Location = New System.Drawing.Point(91, 3)
        Me.chkCFPart.Name = "chkCFPart"
        Me.chkCFPart.Size = New System.Drawing.Size(73, 23)
        Me.chkCFPart.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.chkCFPart.TabIndex = 51
        Me.chkCFPart.Text = "부분사용"
        '
        'gb_cfPart
        '
        Me.gb_cfPart.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gb_cfPart.BackColor = System.Drawing.Color.Transparent
        Me.gb_cfPart.Controls.Add(Me.chkCF07)
        Me.gb_cfPart.Controls.Add(Me.chkCF06)
        Me.gb_cfPart.Controls.Add(Me.chkCF05)
        Me.gb_cfPart.Controls.Add(Me.chkCF04)
        Me.gb_cfPart.Controls.Add(Me.chkCF03)
        Me.gb_cfPart.Controls.Add(Me.chkCF02)
        Me.gb_cfPart.Controls.Add(Me.chkCF01)
        Me.gb_cfPart.Location = New System.Drawing.Point(3, 32)
        Me.gb_cfPart.Name = "gb_cfPart"
        Me.gb_cfPart.Size = New System.Drawing.Size(416, 223)
        Me.gb_cfPart.TabIndex = 49
        Me.gb_cfPart.TabStop = False
        Me.gb_cfPart.Text = "사용설정"
        '
        'chkCF07
        '
        Me.chkCF07.BackColor = System.Drawing.Color.Transparent
        Me.chkCF07.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Rectangular
        Me.chkCF07.Location = New System.Drawing.Point(13, 189)
        Me.chkCF07.Name = "chkCF07"
        Me.chkCF07.Size = New System.Drawing.Size(185, 23)
        Me.chkCF07.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.chkCF07.TabIndex = 55
        Me.chkCF07.Text = "CDR"
        '
        'chkCF06
        '
        Me.chkCF06.BackColor = System.Drawing.Color.Transparent
        Me.chkCF06.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Rectangular
        Me.chkCF06.Location = New System.Drawing.Point(13, 163)
        Me.chkCF06.Name = "chkCF06"
        Me.chkCF06.Size = New System.Drawing.Size(185, 23)
        Me.chkCF06.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.chkCF06.TabIndex = 54
        Me.chkCF06.Text = "GDS"
        '
        'chkCF05
        '
        Me.chkCF05.BackColor = System.Drawing.Color.Transparent
        Me.chkCF05.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Rectangular
        Me.chkCF05.Location = New System.Drawing.Point(13, 137)
        Me.chkCF05.Name = "chkCF05"
        Me.chkCF05.Size = New System.Drawing.Size(185, 23)
        Me.chkCF05.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.chkCF05.TabIndex = 53
        Me.chkCF05.Text = "MMSE"
        '
        'chkCF04
        '
        Me.chkCF04.BackColor = System.Drawing.Color.Transparent
        Me.chkCF04.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Rectangular
        Me.chkCF04.Location = New System.Drawing.Point(13, 110)
        Me.chkCF04.Name = "chkCF04"
        Me.chkCF04.Size = New System.Drawing.Size(185, 23)
        Me.chkCF04.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.chkCF04.TabIndex = 52
        Me.chkCF04.Text = "통증정도 평가기록지"
        '
        'chkCF03
        '
        Me.chkCF03.BackColor = System.Drawing.Color.Transparent
        Me.chkCF03.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Rectangular
        Me.chkCF03.Location = New System.Drawing.Point(13, 83)
        Me.chkCF03.Name = "chkCF03"
        Me.chkCF03.Size = New System.Drawing.Size(185, 23)
        Me.chkCF03.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.chkCF03.TabIndex = 51
        Me.chkCF03.Text = "욕창위험도 평가기록지"
        '
        'chkCF02
        '
        Me.chkCF02.BackColor = System.Drawing.Color.Transparent
        Me.chkCF02.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Rectangular
        Me.chkCF02.Location = New System.Drawing.Point(13, 56)
        Me.chkCF02.Name = "chkCF02"
        Me.chkCF02.Size = New System.Drawing.Size(185, 23)
        Me.chkCF02.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.chkCF02.TabIndex = 50
        Me.chkCF02.Text = "낙상사고 발생보고서"
        '
        'chkCF01
        '
        Me.chkCF01.BackColor = System.Drawing.Color.Transparent
        Me.chkCF01.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Rectangular
        Me.chkCF01.Location = New System.Drawing.Point(13, 30)
        Me.chkCF01.Name = "chkCF01"
        Me.chkCF01.Size = New System.Drawing.Size(185, 23)
        Me.chkCF01.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.chkCF01.TabIndex = 49
        Me.chkCF01.Text = "낙상위험도 평가도구"
        '
        'chkCFAll
        '
        Me.chkCFAll.BackColor = System.Drawing.Color.Transparent
        Me.chkCFAll.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Rectangular
        Me.chkCFAll.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.SquareCheckBox
        Me.chkCFAll.Checked = True
        Me.chkCFAll.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkCFAll.CheckValue = "Y"
        Me.chkCFAll.Location = New System.Drawing.Point(3, 3)
        Me.chkCFAll.Name = "chkCFAll"
        Me.chkCFAll.Size = New System.Drawing.Size(82, 23)
        Me.chkCFAll.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.chkCFAll.TabIndex = 50
        Me.chkCFAll.Text = "전체사용"
        '
        'UserMS_공통서식
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Transparent
        Me.Controls.Add(Me.chkCFPart)
        Me.Controls.Add(Me.gb_cfPart)
        Me.Controls.Add(Me.chkCFAll)
        Me.Name = "UserMS_공통서식"
        Me.Size = New System.Drawing.Size(782, 493)
        Me.gb_cfPart.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents chkCFPart As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents gb_cfPart As System.Windows.Forms.GroupBox
    Friend WithEvents chkCF07 As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents chkCF06 As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents chkCF05 As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents chkCF04 As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents chkCF03 As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents chkCF02 As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents chkCF01 As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents chkCFAll As DevComponents.DotNetBar.Controls.CheckBoxX

End Class
