<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmNoticeShow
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
        Me.lblYmd = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.lblTitle = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.btnPrint = New DevComponents.DotNetBar.ButtonX()
        Me.lblFile = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.btnDownload = New DevComponents.DotNetBar.ButtonX()
        Me.txtNotice = New System.Windows.Forms.RichTextBox()
        Me.LabelX9 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX10 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX11 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX12 = New DevComponents.DotNetBar.LabelX()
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
        Me.btnPrint.Location = New System.Drawing.Point(477, 12)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(51, 21)
        Me.btnPrint.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnPrint.TabIndex = 9
        Me.btnPrint.Text = "출력"
        '
        'lblFile
        '
        Me.lblFile.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.lblFile.Border.Class = "TextBoxBorder"
        Me.lblFile.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lblFile.Location = New System.Drawing.Point(77, 336)
        Me.lblFile.Name = "lblFile"
        Me.lblFile.PreventEnterBeep = True
        Me.lblFile.ReadOnly = True
        Me.lblFile.Size = New System.Drawing.Size(396, 21)
        Me.lblFile.TabIndex = 13
        '
        'btnDownload
        '
        Me.btnDownload.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnDownload.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnDownload.Enabled = False
        Me.btnDownload.Location = New System.Drawing.Point(476, 336)
        Me.btnDownload.Name = "btnDownload"
        Me.btnDownload.Size = New System.Drawing.Size(51, 21)
        Me.btnDownload.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnDownload.TabIndex = 16
        Me.btnDownload.Text = "저장"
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
        'LabelX9
        '
        Me.LabelX9.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX9.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.LabelX9.ForeColor = System.Drawing.Color.Black
        Me.LabelX9.Location = New System.Drawing.Point(10, 334)
        Me.LabelX9.Name = "LabelX9"
        Me.LabelX9.Size = New System.Drawing.Size(63, 25)
        Me.LabelX9.TabIndex = 217
        Me.LabelX9.Text = " 첨  부"
        '
        'LabelX10
        '
        Me.LabelX10.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX10.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.LabelX10.ForeColor = System.Drawing.Color.Black
        Me.LabelX10.Location = New System.Drawing.Point(10, 70)
        Me.LabelX10.Name = "LabelX10"
        Me.LabelX10.Size = New System.Drawing.Size(63, 25)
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
        Me.LabelX12.TabIndex = 214
        Me.LabelX12.Text = " 일  자"
        '
        'frmNoticeShow
        '
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(225, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(541, 371)
        Me.Controls.Add(Me.LabelX9)
        Me.Controls.Add(Me.LabelX10)
        Me.Controls.Add(Me.LabelX11)
        Me.Controls.Add(Me.LabelX12)
        Me.Controls.Add(Me.btnDownload)
        Me.Controls.Add(Me.lblFile)
        Me.Controls.Add(Me.btnPrint)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.lblYmd)
        Me.Controls.Add(Me.txtNotice)
        Me.DoubleBuffered = True
        Me.EnableGlass = False
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmNoticeShow"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "공지사항"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblYmd As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents lblTitle As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents btnPrint As DevComponents.DotNetBar.ButtonX
    Friend WithEvents lblFile As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents btnDownload As DevComponents.DotNetBar.ButtonX
    Friend WithEvents txtNotice As RichTextBox
    Friend WithEvents LabelX9 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX10 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX11 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX12 As DevComponents.DotNetBar.LabelX
End Class
