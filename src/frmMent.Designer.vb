<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMent
    Inherits DevComponents.DotNetBar.OfficeForm

    'Form은 Dispose를 재정의하여 구성 요소 목록을 정리합니다.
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMent))
        Me.PanelEx1 = New DevComponents.DotNetBar.PanelEx()
        Me.LabelX3 = New DevComponents.DotNetBar.LabelX()
        Me.PanelEx3 = New DevComponents.DotNetBar.PanelEx()
        Me.Lblinfo = New DevComponents.DotNetBar.LabelX()
        Me.TxtMent = New DevComponents.DotNetBar.Controls.RichTextBoxEx()
        Me.txtHoching = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX2 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX1 = New DevComponents.DotNetBar.LabelX()
        Me.PanelEx2 = New DevComponents.DotNetBar.PanelEx()
        Me.CmdSave = New DevComponents.DotNetBar.ButtonX()
        Me.Line3 = New DevComponents.DotNetBar.Controls.Line()
        Me.CmdDelete = New DevComponents.DotNetBar.ButtonX()
        Me.Line2 = New DevComponents.DotNetBar.Controls.Line()
        Me.Cmdcancel = New DevComponents.DotNetBar.ButtonX()
        Me.Line1 = New DevComponents.DotNetBar.Controls.Line()
        Me.CmdExit = New DevComponents.DotNetBar.ButtonX()
        Me.PanelEx1.SuspendLayout()
        Me.PanelEx3.SuspendLayout()
        Me.PanelEx2.SuspendLayout()
        Me.SuspendLayout()
        '
        'PanelEx1
        '
        Me.PanelEx1.CanvasColor = System.Drawing.SystemColors.Control
        Me.PanelEx1.ColorSchemeStyle = CType(9, DevComponents.DotNetBar.eDotNetBarStyle)
        Me.PanelEx1.Controls.Add(Me.LabelX3)
        Me.PanelEx1.Controls.Add(Me.PanelEx3)
        Me.PanelEx1.Controls.Add(Me.TxtMent)
        Me.PanelEx1.Controls.Add(Me.txtHoching)
        Me.PanelEx1.Controls.Add(Me.LabelX2)
        Me.PanelEx1.Controls.Add(Me.LabelX1)
        Me.PanelEx1.DisabledBackColor = System.Drawing.Color.Empty
        Me.PanelEx1.Dock = System.Windows.Forms.DockStyle.Left
        Me.PanelEx1.Location = New System.Drawing.Point(0, 0)
        Me.PanelEx1.Name = "PanelEx1"
        Me.PanelEx1.Size = New System.Drawing.Size(352, 246)
        Me.PanelEx1.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx1.Style.BackColor1.Color = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.PanelEx1.Style.BackColor2.Color = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.PanelEx1.Style.BorderColor.ColorSchemePart = CType(53, DevComponents.DotNetBar.eColorSchemePart)
        Me.PanelEx1.Style.ForeColor.ColorSchemePart = CType(54, DevComponents.DotNetBar.eColorSchemePart)
        Me.PanelEx1.Style.GradientAngle = 90
        Me.PanelEx1.TabIndex = 0
        '
        'LabelX3
        '
        Me.LabelX3.AutoSize = True
        Me.LabelX3.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX3.Location = New System.Drawing.Point(15, 162)
        Me.LabelX3.Name = "LabelX3"
        Me.LabelX3.Size = New System.Drawing.Size(31, 18)
        Me.LabelX3.TabIndex = 12
        Me.LabelX3.Text = "안내"
        '
        'PanelEx3
        '
        Me.PanelEx3.CanvasColor = System.Drawing.SystemColors.Control
        Me.PanelEx3.ColorSchemeStyle = CType(9, DevComponents.DotNetBar.eDotNetBarStyle)
        Me.PanelEx3.Controls.Add(Me.Lblinfo)
        Me.PanelEx3.DisabledBackColor = System.Drawing.Color.Empty
        Me.PanelEx3.Location = New System.Drawing.Point(8, 170)
        Me.PanelEx3.Name = "PanelEx3"
        Me.PanelEx3.Size = New System.Drawing.Size(327, 64)
        Me.PanelEx3.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx3.Style.BackColor1.Color = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.PanelEx3.Style.BackColor2.Color = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.PanelEx3.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PanelEx3.Style.BorderColor.ColorSchemePart = CType(53, DevComponents.DotNetBar.eColorSchemePart)
        Me.PanelEx3.Style.ForeColor.ColorSchemePart = CType(54, DevComponents.DotNetBar.eColorSchemePart)
        Me.PanelEx3.Style.GradientAngle = 90
        Me.PanelEx3.TabIndex = 11
        '
        'Lblinfo
        '
        Me.Lblinfo.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.Lblinfo.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Lblinfo.Location = New System.Drawing.Point(9, 10)
        Me.Lblinfo.Name = "Lblinfo"
        Me.Lblinfo.Size = New System.Drawing.Size(309, 45)
        Me.Lblinfo.TabIndex = 13
        Me.Lblinfo.WordWrap = True
        '
        'TxtMent
        '
        Me.TxtMent.BackgroundStyle.Class = "RichTextBoxBorder"
        Me.TxtMent.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.TxtMent.Location = New System.Drawing.Point(73, 48)
        Me.TxtMent.Name = "TxtMent"
        Me.TxtMent.Rtf = "{\rtf1\ansi\ansicpg949\deff0\nouicompat\deflang1033\deflangfe1042{\fonttbl{\f0\fnil" &
    "\fcharset129 \'b1\'bc\'b8\'b2;}}" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "{\*\generator Riched20 10.0.19041}\viewkind4" &
    "\uc1 " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "\pard\f0\fs18\lang1042\par" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "}" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.TxtMent.Size = New System.Drawing.Size(262, 116)
        Me.TxtMent.TabIndex = 2
        '
        'txtHoching
        '
        Me.txtHoching.Border.Class = "TextBoxBorder"
        Me.txtHoching.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtHoching.Location = New System.Drawing.Point(73, 19)
        Me.txtHoching.Name = "txtHoching"
        Me.txtHoching.PreventEnterBeep = True
        Me.txtHoching.Size = New System.Drawing.Size(100, 21)
        Me.txtHoching.TabIndex = 1
        '
        'LabelX2
        '
        Me.LabelX2.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX2.Location = New System.Drawing.Point(8, 48)
        Me.LabelX2.Name = "LabelX2"
        Me.LabelX2.Size = New System.Drawing.Size(58, 23)
        Me.LabelX2.TabIndex = 1
        Me.LabelX2.Text = "안내멘트"
        '
        'LabelX1
        '
        Me.LabelX1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX1.Location = New System.Drawing.Point(8, 19)
        Me.LabelX1.Name = "LabelX1"
        Me.LabelX1.Size = New System.Drawing.Size(58, 23)
        Me.LabelX1.TabIndex = 0
        Me.LabelX1.Text = "안내호칭"
        '
        'PanelEx2
        '
        Me.PanelEx2.CanvasColor = System.Drawing.SystemColors.Control
        Me.PanelEx2.ColorSchemeStyle = CType(9, DevComponents.DotNetBar.eDotNetBarStyle)
        Me.PanelEx2.Controls.Add(Me.CmdSave)
        Me.PanelEx2.Controls.Add(Me.Line3)
        Me.PanelEx2.Controls.Add(Me.CmdDelete)
        Me.PanelEx2.Controls.Add(Me.Line2)
        Me.PanelEx2.Controls.Add(Me.Cmdcancel)
        Me.PanelEx2.Controls.Add(Me.Line1)
        Me.PanelEx2.Controls.Add(Me.CmdExit)
        Me.PanelEx2.DisabledBackColor = System.Drawing.Color.Empty
        Me.PanelEx2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelEx2.Location = New System.Drawing.Point(352, 0)
        Me.PanelEx2.Name = "PanelEx2"
        Me.PanelEx2.Size = New System.Drawing.Size(89, 246)
        Me.PanelEx2.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx2.Style.BackColor1.Color = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.PanelEx2.Style.BackColor2.Color = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.PanelEx2.Style.BorderColor.ColorSchemePart = CType(53, DevComponents.DotNetBar.eColorSchemePart)
        Me.PanelEx2.Style.ForeColor.ColorSchemePart = CType(54, DevComponents.DotNetBar.eColorSchemePart)
        Me.PanelEx2.Style.GradientAngle = 90
        Me.PanelEx2.TabIndex = 7
        '
        'CmdSave
        '
        Me.CmdSave.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.CmdSave.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.CmdSave.ColorTable = CType(0, DevComponents.DotNetBar.eButtonColor)
        Me.CmdSave.CustomColorName = "MyColors1"
        Me.CmdSave.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.CmdSave.Location = New System.Drawing.Point(0, -1)
        Me.CmdSave.Name = "CmdSave"
        Me.CmdSave.Size = New System.Drawing.Size(89, 61)
        Me.CmdSave.Style = CType(7, DevComponents.DotNetBar.eDotNetBarStyle)
        Me.CmdSave.Symbol = Global.Microsoft.VisualBasic.ChrW(&HF0C7)
        Me.CmdSave.TabIndex = 3
        Me.CmdSave.Text = "저 장"
        '
        'Line3
        '
        Me.Line3.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Line3.ForeColor = System.Drawing.SystemColors.Control
        Me.Line3.Location = New System.Drawing.Point(0, 60)
        Me.Line3.Name = "Line3"
        Me.Line3.Size = New System.Drawing.Size(89, 1)
        Me.Line3.TabIndex = 463
        Me.Line3.Text = "Line3"
        '
        'CmdDelete
        '
        Me.CmdDelete.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.CmdDelete.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.CmdDelete.ColorTable = CType(0, DevComponents.DotNetBar.eButtonColor)
        Me.CmdDelete.CustomColorName = "MyColors1"
        Me.CmdDelete.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.CmdDelete.Location = New System.Drawing.Point(0, 61)
        Me.CmdDelete.Name = "CmdDelete"
        Me.CmdDelete.Size = New System.Drawing.Size(89, 61)
        Me.CmdDelete.Style = CType(7, DevComponents.DotNetBar.eDotNetBarStyle)
        Me.CmdDelete.Symbol = Global.Microsoft.VisualBasic.ChrW(&HF00D)
        Me.CmdDelete.TabIndex = 4
        Me.CmdDelete.Text = "삭 제"
        '
        'Line2
        '
        Me.Line2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Line2.ForeColor = System.Drawing.SystemColors.Control
        Me.Line2.Location = New System.Drawing.Point(0, 122)
        Me.Line2.Name = "Line2"
        Me.Line2.Size = New System.Drawing.Size(89, 1)
        Me.Line2.TabIndex = 461
        Me.Line2.Text = "Line2"
        '
        'Cmdcancel
        '
        Me.Cmdcancel.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.Cmdcancel.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.Cmdcancel.ColorTable = CType(0, DevComponents.DotNetBar.eButtonColor)
        Me.Cmdcancel.CustomColorName = "MyColors1"
        Me.Cmdcancel.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Cmdcancel.Location = New System.Drawing.Point(0, 123)
        Me.Cmdcancel.Name = "Cmdcancel"
        Me.Cmdcancel.Size = New System.Drawing.Size(89, 61)
        Me.Cmdcancel.Style = CType(7, DevComponents.DotNetBar.eDotNetBarStyle)
        Me.Cmdcancel.Symbol = Global.Microsoft.VisualBasic.ChrW(&HF01E)
        Me.Cmdcancel.TabIndex = 5
        Me.Cmdcancel.Text = "취 소"
        '
        'Line1
        '
        Me.Line1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Line1.ForeColor = System.Drawing.SystemColors.Control
        Me.Line1.Location = New System.Drawing.Point(0, 184)
        Me.Line1.Name = "Line1"
        Me.Line1.Size = New System.Drawing.Size(89, 1)
        Me.Line1.TabIndex = 459
        Me.Line1.Text = "Line1"
        '
        'CmdExit
        '
        Me.CmdExit.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.CmdExit.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.CmdExit.ColorTable = CType(0, DevComponents.DotNetBar.eButtonColor)
        Me.CmdExit.CustomColorName = "MyColors1"
        Me.CmdExit.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.CmdExit.Location = New System.Drawing.Point(0, 185)
        Me.CmdExit.Name = "CmdExit"
        Me.CmdExit.Size = New System.Drawing.Size(89, 61)
        Me.CmdExit.Style = CType(7, DevComponents.DotNetBar.eDotNetBarStyle)
        Me.CmdExit.Symbol = Global.Microsoft.VisualBasic.ChrW(&HF011)
        Me.CmdExit.SymbolColor = System.Drawing.Color.Red
        Me.CmdExit.TabIndex = 6
        Me.CmdExit.Text = "종 료"
        '
        'frmMent
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(441, 246)
        Me.Controls.Add(Me.PanelEx2)
        Me.Controls.Add(Me.PanelEx1)
        Me.DoubleBuffered = True
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmMent"
        Me.Text = "진료안내멘트등록"
        Me.PanelEx1.ResumeLayout(False)
        Me.PanelEx1.PerformLayout()
        Me.PanelEx3.ResumeLayout(False)
        Me.PanelEx2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents PanelEx1 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents LabelX3 As DevComponents.DotNetBar.LabelX
    Friend WithEvents PanelEx3 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents Lblinfo As DevComponents.DotNetBar.LabelX
    Friend WithEvents TxtMent As DevComponents.DotNetBar.Controls.RichTextBoxEx
    Friend WithEvents txtHoching As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX2 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX1 As DevComponents.DotNetBar.LabelX
    Friend WithEvents PanelEx2 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents CmdSave As DevComponents.DotNetBar.ButtonX
    Friend WithEvents Line3 As DevComponents.DotNetBar.Controls.Line
    Friend WithEvents CmdDelete As DevComponents.DotNetBar.ButtonX
    Friend WithEvents Line2 As DevComponents.DotNetBar.Controls.Line
    Friend WithEvents Cmdcancel As DevComponents.DotNetBar.ButtonX
    Friend WithEvents Line1 As DevComponents.DotNetBar.Controls.Line
    Friend WithEvents CmdExit As DevComponents.DotNetBar.ButtonX
End Class
