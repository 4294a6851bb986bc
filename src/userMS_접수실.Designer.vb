<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class userMS_접수실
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
        Me.components = New System.ComponentModel.Container()
        Dim FlatScrollBarRenderer1 As FarPoint.Win.Spread.FlatScrollBarRenderer = New FarPoint.Win.Spread.FlatScrollBarRenderer()
        Dim FlatScrollBarRenderer2 As FarPoint.Win.Spread.FlatScrollBarRenderer = New FarPoint.Win.Spread.FlatScrollBarRenderer()
        Me.LabelX10 = New DevComponents.DotNetBar.LabelX()
        Me.chkYkT1 = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.chkYkT2 = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.LabelX1 = New DevComponents.DotNetBar.LabelX()
        Me.txtBohunID = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX2 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX3 = New DevComponents.DotNetBar.LabelX()
        Me.txtBohunPW = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX4 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX5 = New DevComponents.DotNetBar.LabelX()
        Me.cmbYeyakPnum = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.LabelX6 = New DevComponents.DotNetBar.LabelX()
        Me.GroupBox19 = New System.Windows.Forms.GroupBox()
        Me.sprJGubun = New FarPoint.Win.Spread.FpSpread()
        Me.sprJGubun_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.chk접수구분사용 = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.GroupBox19.SuspendLayout()
        CType(Me.sprJGubun, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprJGubun_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.LabelX10.TabIndex = 62
        Me.LabelX10.Text = "예약 설정"
        '
        'chkYkT1
        '
        Me.chkYkT1.AutoSize = True
        Me.chkYkT1.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.chkYkT1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chkYkT1.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
        Me.chkYkT1.Checked = True
        Me.chkYkT1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkYkT1.CheckValue = "Y"
        Me.chkYkT1.Location = New System.Drawing.Point(3, 30)
        Me.chkYkT1.Name = "chkYkT1"
        Me.chkYkT1.Size = New System.Drawing.Size(109, 18)
        Me.chkYkT1.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.chkYkT1.TabIndex = 65
        Me.chkYkT1.Text = "하루에 한 번만"
        '
        'chkYkT2
        '
        Me.chkYkT2.AutoSize = True
        Me.chkYkT2.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.chkYkT2.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chkYkT2.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
        Me.chkYkT2.Location = New System.Drawing.Point(116, 30)
        Me.chkYkT2.Name = "chkYkT2"
        Me.chkYkT2.Size = New System.Drawing.Size(167, 18)
        Me.chkYkT2.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.chkYkT2.TabIndex = 66
        Me.chkYkT2.Text = "하루에 여러 번 예약 가능"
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
        Me.LabelX1.Location = New System.Drawing.Point(3, 289)
        Me.LabelX1.Name = "LabelX1"
        Me.LabelX1.Size = New System.Drawing.Size(142, 21)
        Me.LabelX1.Symbol = ChrW(&HF069)
        Me.LabelX1.SymbolSize = 10.0!
        Me.LabelX1.TabIndex = 67
        Me.LabelX1.Text = "보훈자격조회 설정"
        '
        'txtBohunID
        '
        '
        '
        '
        Me.txtBohunID.Border.Class = "TextBoxBorder"
        Me.txtBohunID.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtBohunID.Location = New System.Drawing.Point(200, 316)
        Me.txtBohunID.Name = "txtBohunID"
        Me.txtBohunID.PreventEnterBeep = True
        Me.txtBohunID.Size = New System.Drawing.Size(146, 21)
        Me.txtBohunID.TabIndex = 68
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
        Me.LabelX2.Location = New System.Drawing.Point(16, 316)
        Me.LabelX2.Name = "LabelX2"
        Me.LabelX2.Size = New System.Drawing.Size(163, 21)
        Me.LabelX2.Symbol = ChrW(&HF068)
        Me.LabelX2.SymbolSize = 10.0!
        Me.LabelX2.TabIndex = 69
        Me.LabelX2.Text = "보훈자격조회 아이디 :"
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
        Me.LabelX3.Location = New System.Drawing.Point(16, 343)
        Me.LabelX3.Name = "LabelX3"
        Me.LabelX3.Size = New System.Drawing.Size(150, 21)
        Me.LabelX3.Symbol = ChrW(&HF068)
        Me.LabelX3.SymbolSize = 10.0!
        Me.LabelX3.TabIndex = 71
        Me.LabelX3.Text = "보훈자격조회 비번 :"
        '
        'txtBohunPW
        '
        '
        '
        '
        Me.txtBohunPW.Border.Class = "TextBoxBorder"
        Me.txtBohunPW.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtBohunPW.Location = New System.Drawing.Point(200, 343)
        Me.txtBohunPW.Name = "txtBohunPW"
        Me.txtBohunPW.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtBohunPW.PreventEnterBeep = True
        Me.txtBohunPW.Size = New System.Drawing.Size(146, 21)
        Me.txtBohunPW.TabIndex = 70
        '
        'LabelX4
        '
        Me.LabelX4.AutoSize = True
        Me.LabelX4.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelX4.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX4.Font = New System.Drawing.Font("맑은 고딕", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.LabelX4.ForeColor = System.Drawing.Color.MidnightBlue
        Me.LabelX4.Location = New System.Drawing.Point(3, 216)
        Me.LabelX4.Name = "LabelX4"
        Me.LabelX4.Size = New System.Drawing.Size(120, 21)
        Me.LabelX4.Symbol = ChrW(&HF069)
        Me.LabelX4.SymbolSize = 10.0!
        Me.LabelX4.TabIndex = 72
        Me.LabelX4.Text = "예약 인원 설정"
        '
        'LabelX5
        '
        Me.LabelX5.AutoSize = True
        Me.LabelX5.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelX5.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX5.Font = New System.Drawing.Font("맑은 고딕", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.LabelX5.ForeColor = System.Drawing.Color.MidnightBlue
        Me.LabelX5.Location = New System.Drawing.Point(16, 243)
        Me.LabelX5.Name = "LabelX5"
        Me.LabelX5.Size = New System.Drawing.Size(155, 21)
        Me.LabelX5.SymbolSize = 10.0!
        Me.LabelX5.TabIndex = 73
        Me.LabelX5.Text = "- 시간당 최대 예약인원 :"
        '
        'cmbYeyakPnum
        '
        Me.cmbYeyakPnum.DisplayMember = "Text"
        Me.cmbYeyakPnum.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cmbYeyakPnum.FormattingEnabled = True
        Me.cmbYeyakPnum.ItemHeight = 15
        Me.cmbYeyakPnum.Location = New System.Drawing.Point(200, 243)
        Me.cmbYeyakPnum.Name = "cmbYeyakPnum"
        Me.cmbYeyakPnum.Size = New System.Drawing.Size(45, 21)
        Me.cmbYeyakPnum.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.cmbYeyakPnum.TabIndex = 74
        '
        'LabelX6
        '
        Me.LabelX6.AutoSize = True
        Me.LabelX6.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelX6.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX6.Font = New System.Drawing.Font("맑은 고딕", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.LabelX6.ForeColor = System.Drawing.Color.MidnightBlue
        Me.LabelX6.Location = New System.Drawing.Point(249, 243)
        Me.LabelX6.Name = "LabelX6"
        Me.LabelX6.Size = New System.Drawing.Size(20, 21)
        Me.LabelX6.SymbolSize = 10.0!
        Me.LabelX6.TabIndex = 75
        Me.LabelX6.Text = "명"
        '
        'GroupBox19
        '
        Me.GroupBox19.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox19.Controls.Add(Me.chk접수구분사용)
        Me.GroupBox19.Controls.Add(Me.sprJGubun)
        Me.GroupBox19.Location = New System.Drawing.Point(5, 54)
        Me.GroupBox19.Name = "GroupBox19"
        Me.GroupBox19.Size = New System.Drawing.Size(166, 162)
        Me.GroupBox19.TabIndex = 77
        Me.GroupBox19.TabStop = False
        Me.GroupBox19.Text = "접수 구분 설정"
        '
        'sprJGubun
        '
        Me.sprJGubun.AccessibleDescription = "FpSpread1, Sheet1, Row 0, Column 0, "
        Me.sprJGubun.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprJGubun.EditModeReplace = True
        Me.sprJGubun.HorizontalScrollBar.Buttons = New FarPoint.Win.Spread.FpScrollBarButtonCollection("BackwardLineButton,ThumbTrack,ForwardLineButton")
        Me.sprJGubun.HorizontalScrollBar.Name = ""
        FlatScrollBarRenderer1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprJGubun.HorizontalScrollBar.Renderer = FlatScrollBarRenderer1
        Me.sprJGubun.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprJGubun.Location = New System.Drawing.Point(3, 38)
        Me.sprJGubun.Name = "sprJGubun"
        Me.sprJGubun.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprJGubun_Sheet1})
        Me.sprJGubun.Size = New System.Drawing.Size(160, 123)
        Me.sprJGubun.Skin = FarPoint.Win.Spread.DefaultSpreadSkins.Office2016White
        Me.sprJGubun.TabIndex = 5
        Me.sprJGubun.VerticalScrollBar.Buttons = New FarPoint.Win.Spread.FpScrollBarButtonCollection("BackwardLineButton,ThumbTrack,ForwardLineButton")
        Me.sprJGubun.VerticalScrollBar.Name = ""
        FlatScrollBarRenderer2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprJGubun.VerticalScrollBar.Renderer = FlatScrollBarRenderer2
        '
        'sprJGubun_Sheet1
        '
        Me.sprJGubun_Sheet1.Reset()
        Me.sprJGubun_Sheet1.SheetName = "Sheet1"
        Me.sprJGubun_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprJGubun_Sheet1.ColumnCount = 1
        Me.sprJGubun_Sheet1.RowCount = 20
        Me.sprJGubun_Sheet1.ActiveSkin = FarPoint.Win.Spread.DefaultSkins.Default
        Me.sprJGubun_Sheet1.ColumnFooter.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprJGubun_Sheet1.ColumnFooter.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprJGubun_Sheet1.ColumnFooter.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprJGubun_Sheet1.ColumnFooter.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprJGubun_Sheet1.ColumnFooter.DefaultStyle.Locked = False
        Me.sprJGubun_Sheet1.ColumnFooter.DefaultStyle.Parent = "ColumnFooterFlatOffice2016White"
        Me.sprJGubun_Sheet1.ColumnFooter.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprJGubun_Sheet1.ColumnFooter.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprJGubun_Sheet1.ColumnFooter.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprJGubun_Sheet1.ColumnFooterSheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.sprJGubun_Sheet1.ColumnFooterSheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprJGubun_Sheet1.ColumnFooterSheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprJGubun_Sheet1.ColumnFooterSheetCornerStyle.Locked = False
        Me.sprJGubun_Sheet1.ColumnFooterSheetCornerStyle.Parent = "CornerFooterFlatOffice2016White"
        Me.sprJGubun_Sheet1.ColumnFooterSheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprJGubun_Sheet1.ColumnFooterSheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprJGubun_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "항목"
        Me.sprJGubun_Sheet1.ColumnHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprJGubun_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprJGubun_Sheet1.ColumnHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprJGubun_Sheet1.ColumnHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprJGubun_Sheet1.ColumnHeader.DefaultStyle.Locked = False
        Me.sprJGubun_Sheet1.ColumnHeader.DefaultStyle.Parent = "ColumnHeaderFlatOffice2016White"
        Me.sprJGubun_Sheet1.ColumnHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprJGubun_Sheet1.ColumnHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprJGubun_Sheet1.ColumnHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprJGubun_Sheet1.Columns.Get(0).Label = "항목"
        Me.sprJGubun_Sheet1.Columns.Get(0).Tag = "항목"
        Me.sprJGubun_Sheet1.Columns.Get(0).Width = 105.0!
        Me.sprJGubun_Sheet1.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprJGubun_Sheet1.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprJGubun_Sheet1.DefaultStyle.Locked = False
        Me.sprJGubun_Sheet1.DefaultStyle.Parent = "DataAreaDefault"
        Me.sprJGubun_Sheet1.FilterBar.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprJGubun_Sheet1.FilterBar.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprJGubun_Sheet1.FilterBar.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprJGubun_Sheet1.FilterBar.DefaultStyle.Locked = False
        Me.sprJGubun_Sheet1.FilterBar.DefaultStyle.Parent = "FilterBarFlatOffice2016White"
        Me.sprJGubun_Sheet1.FilterBar.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprJGubun_Sheet1.FilterBar.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprJGubun_Sheet1.FilterBarHeaderStyle.BackColor = System.Drawing.Color.Empty
        Me.sprJGubun_Sheet1.FilterBarHeaderStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprJGubun_Sheet1.FilterBarHeaderStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprJGubun_Sheet1.FilterBarHeaderStyle.Locked = False
        Me.sprJGubun_Sheet1.FilterBarHeaderStyle.Parent = "FilterBarHeaderFlatOffice2016White"
        Me.sprJGubun_Sheet1.FilterBarHeaderStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprJGubun_Sheet1.FilterBarHeaderStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprJGubun_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.sprJGubun_Sheet1.RowHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprJGubun_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprJGubun_Sheet1.RowHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprJGubun_Sheet1.RowHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprJGubun_Sheet1.RowHeader.DefaultStyle.Locked = False
        Me.sprJGubun_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderFlatOffice2016White"
        Me.sprJGubun_Sheet1.RowHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprJGubun_Sheet1.RowHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprJGubun_Sheet1.RowHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprJGubun_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.sprJGubun_Sheet1.SheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprJGubun_Sheet1.SheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprJGubun_Sheet1.SheetCornerStyle.Locked = False
        Me.sprJGubun_Sheet1.SheetCornerStyle.Parent = "CornerHeaderFlatOffice2016White"
        Me.sprJGubun_Sheet1.SheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprJGubun_Sheet1.SheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprJGubun_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'chk접수구분사용
        '
        Me.chk접수구분사용.AutoSize = True
        Me.chk접수구분사용.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.chk접수구분사용.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chk접수구분사용.Location = New System.Drawing.Point(109, 16)
        Me.chk접수구분사용.Name = "chk접수구분사용"
        Me.chk접수구분사용.Size = New System.Drawing.Size(51, 18)
        Me.chk접수구분사용.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.chk접수구분사용.TabIndex = 58
        Me.chk접수구분사용.Text = "사용"
        '
        'userMS_접수실
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.GroupBox19)
        Me.Controls.Add(Me.LabelX6)
        Me.Controls.Add(Me.cmbYeyakPnum)
        Me.Controls.Add(Me.LabelX5)
        Me.Controls.Add(Me.LabelX4)
        Me.Controls.Add(Me.LabelX3)
        Me.Controls.Add(Me.txtBohunPW)
        Me.Controls.Add(Me.LabelX2)
        Me.Controls.Add(Me.txtBohunID)
        Me.Controls.Add(Me.LabelX1)
        Me.Controls.Add(Me.chkYkT1)
        Me.Controls.Add(Me.chkYkT2)
        Me.Controls.Add(Me.LabelX10)
        Me.Name = "userMS_접수실"
        Me.Size = New System.Drawing.Size(566, 429)
        Me.GroupBox19.ResumeLayout(False)
        Me.GroupBox19.PerformLayout()
        CType(Me.sprJGubun, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprJGubun_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents LabelX10 As DevComponents.DotNetBar.LabelX
    Friend WithEvents chkYkT1 As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents chkYkT2 As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents LabelX1 As DevComponents.DotNetBar.LabelX
    Friend WithEvents txtBohunID As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX2 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX3 As DevComponents.DotNetBar.LabelX
    Friend WithEvents txtBohunPW As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX4 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX5 As DevComponents.DotNetBar.LabelX
    Friend WithEvents cmbYeyakPnum As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents LabelX6 As DevComponents.DotNetBar.LabelX
    Friend WithEvents GroupBox19 As System.Windows.Forms.GroupBox
    Friend WithEvents sprJGubun As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprJGubun_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents chk접수구분사용 As DevComponents.DotNetBar.Controls.CheckBoxX
End Class
