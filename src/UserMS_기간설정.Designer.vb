<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class UserMS_기간설정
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
        Me.LabelX1 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX2 = New DevComponents.DotNetBar.LabelX()
        Me.dgvPeriod = New System.Windows.Forms.DataGridView()
        Me.colStart = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colEnd = New System.Windows.Forms.DataGridViewTextBoxColumn()
        CType(Me.dgvPeriod, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LabelX1
        '
        Me.LabelX1.BackColor = System.Drawing.Color.Transparent
        Me.LabelX1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX1.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.LabelX1.Location = New System.Drawing.Point(13, 3)
        Me.LabelX1.Name = "LabelX1"
        Me.LabelX1.Size = New System.Drawing.Size(300, 23)
        Me.LabelX1.TabIndex = 0
        Me.LabelX1.Text = "청구분리기간 설정 (일)"
        '
        'LabelX2
        '
        Me.LabelX2.BackColor = System.Drawing.Color.Transparent
        Me.LabelX2.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX2.Location = New System.Drawing.Point(13, 28)
        Me.LabelX2.Name = "LabelX2"
        Me.LabelX2.Size = New System.Drawing.Size(740, 40)
        Me.LabelX2.TabIndex = 1
        Me.LabelX2.Text = "한 달을 나누어 청구하는 기간을 시작일과 종료일로 입력합니다. 예) 1 ~ 15, 16 ~ 31" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "입력이 없으면 한 달(1일 ~ 말일)이 한 기간입니다. (기타 탭 '청구분리기간으로 기간설정')"
        '
        'dgvPeriod
        '
        Me.dgvPeriod.AllowUserToResizeRows = False
        Me.dgvPeriod.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colStart, Me.colEnd})
        Me.dgvPeriod.Location = New System.Drawing.Point(13, 72)
        Me.dgvPeriod.Name = "dgvPeriod"
        Me.dgvPeriod.RowTemplate.Height = 23
        Me.dgvPeriod.Size = New System.Drawing.Size(300, 250)
        Me.dgvPeriod.TabIndex = 2
        '
        'colStart
        '
        Me.colStart.HeaderText = "시작일"
        Me.colStart.MaxInputLength = 2
        Me.colStart.Name = "colStart"
        Me.colStart.Width = 110
        '
        'colEnd
        '
        Me.colEnd.HeaderText = "종료일"
        Me.colEnd.MaxInputLength = 2
        Me.colEnd.Name = "colEnd"
        Me.colEnd.Width = 110
        '
        'UserMS_기간설정
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.LabelX1)
        Me.Controls.Add(Me.LabelX2)
        Me.Controls.Add(Me.dgvPeriod)
        Me.Name = "UserMS_기간설정"
        Me.Size = New System.Drawing.Size(767, 483)
        CType(Me.dgvPeriod, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents LabelX1 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX2 As DevComponents.DotNetBar.LabelX
    Friend WithEvents dgvPeriod As System.Windows.Forms.DataGridView
    Friend WithEvents colStart As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colEnd As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
