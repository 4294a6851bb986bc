<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmHNoticeShow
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmHNoticeShow))
        Me.lblYmd = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.lblTitle = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.btnPrint = New DevComponents.DotNetBar.ButtonX()
        Me.lblFile1 = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.lblFile2 = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.lblFile3 = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.btnFile1 = New DevComponents.DotNetBar.ButtonX()
        Me.btnFile2 = New DevComponents.DotNetBar.ButtonX()
        Me.btnFile3 = New DevComponents.DotNetBar.ButtonX()
        Me.lblDate = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.txtNotice = New System.Windows.Forms.RichTextBox()
        Me.StyleManager1 = New DevComponents.DotNetBar.StyleManager(Me.components)
        Me.LabelX9 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX10 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX11 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX12 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX1 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX2 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX3 = New DevComponents.DotNetBar.LabelX()
        Me.SuspendLayout()
        '
        'lblYmd
        '
        Me.lblYmd.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.lblYmd.Border.Class = "TextBoxBorder"
        Me.lblYmd.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lblYmd.Location = New System.Drawing.Point(77, 12)
        Me.lblYmd.Name = "lblYmd"
        Me.lblYmd.PreventEnterBeep = True
        Me.lblYmd.ReadOnly = True
        Me.lblYmd.Size = New System.Drawing.Size(121, 21)
        Me.lblYmd.TabIndex = 4
        '
        'lblTitle
        '
        Me.lblTitle.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.lblTitle.Border.Class = "TextBoxBorder"
        Me.lblTitle.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lblTitle.Location = New System.Drawing.Point(77, 41)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.PreventEnterBeep = True
        Me.lblTitle.ReadOnly = True
        Me.lblTitle.Size = New System.Drawing.Size(451, 21)
        Me.lblTitle.TabIndex = 7
        '
        'btnPrint
        '
        Me.btnPrint.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnPrint.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnPrint.Location = New System.Drawing.Point(473, 9)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(51, 21)
        Me.btnPrint.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnPrint.TabIndex = 9
        Me.btnPrint.Text = "출력"
        '
        'lblFile1
        '
        Me.lblFile1.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.lblFile1.Border.Class = "TextBoxBorder"
        Me.lblFile1.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lblFile1.Location = New System.Drawing.Point(77, 336)
        Me.lblFile1.Name = "lblFile1"
        Me.lblFile1.PreventEnterBeep = True
        Me.lblFile1.ReadOnly = True
        Me.lblFile1.Size = New System.Drawing.Size(396, 21)
        Me.lblFile1.TabIndex = 13
        '
        'lblFile2
        '
        Me.lblFile2.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.lblFile2.Border.Class = "TextBoxBorder"
        Me.lblFile2.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lblFile2.Location = New System.Drawing.Point(77, 368)
        Me.lblFile2.Name = "lblFile2"
        Me.lblFile2.PreventEnterBeep = True
        Me.lblFile2.ReadOnly = True
        Me.lblFile2.Size = New System.Drawing.Size(396, 21)
        Me.lblFile2.TabIndex = 14
        '
        'lblFile3
        '
        Me.lblFile3.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.lblFile3.Border.Class = "TextBoxBorder"
        Me.lblFile3.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lblFile3.Location = New System.Drawing.Point(77, 398)
        Me.lblFile3.Name = "lblFile3"
        Me.lblFile3.PreventEnterBeep = True
        Me.lblFile3.ReadOnly = True
        Me.lblFile3.Size = New System.Drawing.Size(396, 21)
        Me.lblFile3.TabIndex = 15
        '
        'btnFile1
        '
        Me.btnFile1.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnFile1.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnFile1.Location = New System.Drawing.Point(476, 336)
        Me.btnFile1.Name = "btnFile1"
        Me.btnFile1.Size = New System.Drawing.Size(51, 21)
        Me.btnFile1.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnFile1.TabIndex = 16
        Me.btnFile1.Text = "저장"
        '
        'btnFile2
        '
        Me.btnFile2.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnFile2.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnFile2.Location = New System.Drawing.Point(476, 368)
        Me.btnFile2.Name = "btnFile2"
        Me.btnFile2.Size = New System.Drawing.Size(51, 21)
        Me.btnFile2.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnFile2.TabIndex = 17
        Me.btnFile2.Text = "저장"
        '
        'btnFile3
        '
        Me.btnFile3.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnFile3.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnFile3.Location = New System.Drawing.Point(476, 398)
        Me.btnFile3.Name = "btnFile3"
        Me.btnFile3.Size = New System.Drawing.Size(51, 21)
        Me.btnFile3.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnFile3.TabIndex = 18
        Me.btnFile3.Text = "저장"
        '
        'lblDate
        '
        Me.lblDate.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.lblDate.Border.Class = "TextBoxBorder"
        Me.lblDate.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lblDate.Location = New System.Drawing.Point(309, 12)
        Me.lblDate.Name = "lblDate"
        Me.lblDate.PreventEnterBeep = True
        Me.lblDate.ReadOnly = True
        Me.lblDate.Size = New System.Drawing.Size(121, 21)
        Me.lblDate.TabIndex = 20
        '
        'txtNotice
        '
        Me.txtNotice.BackColor = System.Drawing.Color.White
        Me.txtNotice.Location = New System.Drawing.Point(77, 68)
        Me.txtNotice.Name = "txtNotice"
        Me.txtNotice.ReadOnly = True
        Me.txtNotice.Size = New System.Drawing.Size(451, 262)
        Me.txtNotice.TabIndex = 21
        Me.txtNotice.Text = ""
        '
        'StyleManager1
        '
        Me.StyleManager1.ManagerColorTint = System.Drawing.Color.DarkSlateGray
        Me.StyleManager1.ManagerStyle = DevComponents.DotNetBar.eStyle.VisualStudio2012Light
        Me.StyleManager1.MetroColorParameters = New DevComponents.DotNetBar.Metro.ColorTables.MetroColorGeneratorParameters(System.Drawing.Color.White, System.Drawing.Color.FromArgb(CType(CType(43, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(154, Byte), Integer)))
        '
        'LabelX9
        '
        Me.LabelX9.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX9.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.LabelX9.ForeColor = System.Drawing.Color.Black
        Me.LabelX9.Location = New System.Drawing.Point(10, 334)
        Me.LabelX9.Name = "LabelX9"
        Me.LabelX9.Size = New System.Drawing.Size(63, 25)
        Me.LabelX9.Symbol = ""
        Me.LabelX9.SymbolSize = 10.0!
        Me.LabelX9.TabIndex = 217
        Me.LabelX9.Text = " 첨 부1"
        '
        'LabelX10
        '
        Me.LabelX10.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX10.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.LabelX10.ForeColor = System.Drawing.Color.Black
        Me.LabelX10.Location = New System.Drawing.Point(10, 70)
        Me.LabelX10.Name = "LabelX10"
        Me.LabelX10.Size = New System.Drawing.Size(63, 25)
        Me.LabelX10.Symbol = ""
        Me.LabelX10.SymbolSize = 10.0!
        Me.LabelX10.TabIndex = 216
        Me.LabelX10.Text = " 내  용"
        '
        'LabelX11
        '
        Me.LabelX11.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX11.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.LabelX11.ForeColor = System.Drawing.Color.Black
        Me.LabelX11.Location = New System.Drawing.Point(10, 40)
        Me.LabelX11.Name = "LabelX11"
        Me.LabelX11.Size = New System.Drawing.Size(63, 25)
        Me.LabelX11.Symbol = ""
        Me.LabelX11.SymbolSize = 10.0!
        Me.LabelX11.TabIndex = 215
        Me.LabelX11.Text = " 제  목"
        '
        'LabelX12
        '
        Me.LabelX12.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX12.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.LabelX12.ForeColor = System.Drawing.Color.Black
        Me.LabelX12.Location = New System.Drawing.Point(10, 10)
        Me.LabelX12.Name = "LabelX12"
        Me.LabelX12.Size = New System.Drawing.Size(63, 25)
        Me.LabelX12.Symbol = ""
        Me.LabelX12.SymbolSize = 10.0!
        Me.LabelX12.TabIndex = 214
        Me.LabelX12.Text = " 일  자"
        '
        'LabelX1
        '
        Me.LabelX1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX1.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.LabelX1.ForeColor = System.Drawing.Color.Black
        Me.LabelX1.Location = New System.Drawing.Point(10, 365)
        Me.LabelX1.Name = "LabelX1"
        Me.LabelX1.Size = New System.Drawing.Size(63, 25)
        Me.LabelX1.Symbol = ""
        Me.LabelX1.SymbolSize = 10.0!
        Me.LabelX1.TabIndex = 218
        Me.LabelX1.Text = " 첨 부2"
        '
        'LabelX2
        '
        Me.LabelX2.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX2.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.LabelX2.ForeColor = System.Drawing.Color.Black
        Me.LabelX2.Location = New System.Drawing.Point(10, 396)
        Me.LabelX2.Name = "LabelX2"
        Me.LabelX2.Size = New System.Drawing.Size(63, 25)
        Me.LabelX2.Symbol = ""
        Me.LabelX2.SymbolSize = 10.0!
        Me.LabelX2.TabIndex = 219
        Me.LabelX2.Text = " 첨 부3"
        '
        'LabelX3
        '
        Me.LabelX3.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX3.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.LabelX3.ForeColor = System.Drawing.Color.Black
        Me.LabelX3.Location = New System.Drawing.Point(228, 10)
        Me.LabelX3.Name = "LabelX3"
        Me.LabelX3.Size = New System.Drawing.Size(75, 25)
        Me.LabelX3.Symbol = ""
        Me.LabelX3.SymbolSize = 10.0!
        Me.LabelX3.TabIndex = 220
        Me.LabelX3.Text = " 공지일자"
        '
        'frmHNoticeShow
        '
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(225, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(541, 431)
        Me.Controls.Add(Me.LabelX3)
        Me.Controls.Add(Me.LabelX2)
        Me.Controls.Add(Me.LabelX1)
        Me.Controls.Add(Me.LabelX9)
        Me.Controls.Add(Me.LabelX10)
        Me.Controls.Add(Me.LabelX11)
        Me.Controls.Add(Me.LabelX12)
        Me.Controls.Add(Me.lblDate)
        Me.Controls.Add(Me.btnFile3)
        Me.Controls.Add(Me.btnFile2)
        Me.Controls.Add(Me.btnFile1)
        Me.Controls.Add(Me.lblFile3)
        Me.Controls.Add(Me.lblFile2)
        Me.Controls.Add(Me.lblFile1)
        Me.Controls.Add(Me.btnPrint)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.lblYmd)
        Me.Controls.Add(Me.txtNotice)
        Me.DoubleBuffered = True
        Me.EnableGlass = False
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximumSize = New System.Drawing.Size(2500, 1500)
        Me.Name = "frmHNoticeShow"
        Me.Text = "병원 공지사항"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblYmd As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents lblTitle As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents btnPrint As DevComponents.DotNetBar.ButtonX
    Friend WithEvents lblFile1 As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents lblFile2 As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents lblFile3 As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents btnFile1 As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btnFile2 As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btnFile3 As DevComponents.DotNetBar.ButtonX
    Friend WithEvents lblDate As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents txtNotice As RichTextBox
    Friend WithEvents StyleManager1 As DevComponents.DotNetBar.StyleManager
    Friend WithEvents LabelX3 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX2 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX1 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX9 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX10 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX11 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX12 As DevComponents.DotNetBar.LabelX
End Class
