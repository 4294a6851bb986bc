<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class UserMS_네임밴드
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
        Me.cmbCode = New System.Windows.Forms.ComboBox()
        Me.btnRowAdd = New DevComponents.DotNetBar.ButtonX()
        Me.btnRowDel = New DevComponents.DotNetBar.ButtonX()
        Me.btnColAdd = New DevComponents.DotNetBar.ButtonX()
        Me.btnColDel = New DevComponents.DotNetBar.ButtonX()
        Me.LabelX2 = New DevComponents.DotNetBar.LabelX()
        Me.sprNameBand = New FarPoint.Win.Spread.FpSpread()
        Me.sprNameBand_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.SuspendLayout()
        '
        'LabelX1
        '
        Me.LabelX1.BackColor = System.Drawing.Color.Transparent
        Me.LabelX1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX1.Location = New System.Drawing.Point(13, 3)
        Me.LabelX1.Name = "LabelX1"
        Me.LabelX1.Size = New System.Drawing.Size(60, 23)
        Me.LabelX1.TabIndex = 0
        Me.LabelX1.Text = "밴드구분"
        '
        'cmbCode
        '
        Me.cmbCode.Location = New System.Drawing.Point(79, 4)
        Me.cmbCode.Name = "cmbCode"
        Me.cmbCode.Size = New System.Drawing.Size(150, 20)
        Me.cmbCode.TabIndex = 1
        '
        'btnRowAdd
        '
        Me.btnRowAdd.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnRowAdd.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnRowAdd.Location = New System.Drawing.Point(245, 3)
        Me.btnRowAdd.Name = "btnRowAdd"
        Me.btnRowAdd.Size = New System.Drawing.Size(60, 21)
        Me.btnRowAdd.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnRowAdd.TabIndex = 2
        Me.btnRowAdd.Text = "행추가"
        '
        'btnRowDel
        '
        Me.btnRowDel.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnRowDel.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnRowDel.Location = New System.Drawing.Point(311, 3)
        Me.btnRowDel.Name = "btnRowDel"
        Me.btnRowDel.Size = New System.Drawing.Size(60, 21)
        Me.btnRowDel.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnRowDel.TabIndex = 3
        Me.btnRowDel.Text = "행삭제"
        '
        'btnColAdd
        '
        Me.btnColAdd.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnColAdd.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnColAdd.Location = New System.Drawing.Point(377, 3)
        Me.btnColAdd.Name = "btnColAdd"
        Me.btnColAdd.Size = New System.Drawing.Size(60, 21)
        Me.btnColAdd.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnColAdd.TabIndex = 4
        Me.btnColAdd.Text = "열추가"
        '
        'btnColDel
        '
        Me.btnColDel.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnColDel.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnColDel.Location = New System.Drawing.Point(443, 3)
        Me.btnColDel.Name = "btnColDel"
        Me.btnColDel.Size = New System.Drawing.Size(60, 21)
        Me.btnColDel.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnColDel.TabIndex = 5
        Me.btnColDel.Text = "열삭제"
        '
        'LabelX2
        '
        Me.LabelX2.BackColor = System.Drawing.Color.Transparent
        Me.LabelX2.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX2.Location = New System.Drawing.Point(13, 28)
        Me.LabelX2.Name = "LabelX2"
        Me.LabelX2.Size = New System.Drawing.Size(740, 23)
        Me.LabelX2.TabIndex = 6
        Me.LabelX2.Text = "첫 행에 X 위치, 첫 열에 Y 위치를 입력하고, 문구는 칸을 두 번 눌러 편집합니다."
        '
        'sprNameBand
        '
        Me.sprNameBand.AccessibleDescription = ""
        Me.sprNameBand.Location = New System.Drawing.Point(13, 54)
        Me.sprNameBand.Name = "sprNameBand"
        Me.sprNameBand.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprNameBand_Sheet1})
        Me.sprNameBand.Size = New System.Drawing.Size(740, 420)
        Me.sprNameBand.Skin = FarPoint.Win.Spread.DefaultSpreadSkins.Office2016White
        Me.sprNameBand.TabIndex = 7
        '
        'sprNameBand_Sheet1
        '
        Me.sprNameBand_Sheet1.Reset()
        Me.sprNameBand_Sheet1.SheetName = "Sheet1"
        Me.sprNameBand_Sheet1.ColumnCount = 1
        Me.sprNameBand_Sheet1.RowCount = 1
        Me.sprNameBand_Sheet1.Protect = True
        '
        'UserMS_네임밴드
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.LabelX1)
        Me.Controls.Add(Me.cmbCode)
        Me.Controls.Add(Me.btnRowAdd)
        Me.Controls.Add(Me.btnRowDel)
        Me.Controls.Add(Me.btnColAdd)
        Me.Controls.Add(Me.btnColDel)
        Me.Controls.Add(Me.LabelX2)
        Me.Controls.Add(Me.sprNameBand)
        Me.Name = "UserMS_네임밴드"
        Me.Size = New System.Drawing.Size(767, 483)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents LabelX1 As DevComponents.DotNetBar.LabelX
    Friend WithEvents cmbCode As System.Windows.Forms.ComboBox
    Friend WithEvents btnRowAdd As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btnRowDel As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btnColAdd As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btnColDel As DevComponents.DotNetBar.ButtonX
    Friend WithEvents LabelX2 As DevComponents.DotNetBar.LabelX
    Friend WithEvents sprNameBand As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprNameBand_Sheet1 As FarPoint.Win.Spread.SheetView
End Class
