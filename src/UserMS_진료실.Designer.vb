<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class UserMS_진료실
    Inherits System.Windows.Forms.UserControl

    'UserControl은 구성 요소 목록을 정리하는 데 사용하는 Dispose 메서드를 재정의합니다.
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
        Dim FlatScrollBarRenderer1 As FarPoint.Win.Spread.FlatScrollBarRenderer = New FarPoint.Win.Spread.FlatScrollBarRenderer()
        Dim FlatScrollBarRenderer2 As FarPoint.Win.Spread.FlatScrollBarRenderer = New FarPoint.Win.Spread.FlatScrollBarRenderer()
        Me.spr진료실_구분 = New FarPoint.Win.Spread.FpSpread()
        Me.spr진료실_구분_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.iiPRNEndDay = New DevComponents.Editors.IntegerInput()
        Me.chk진료실_통계메뉴사용 = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.Line1 = New DevComponents.DotNetBar.Controls.Line()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.cmbFCJinchal = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.txtPLAN = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtPI = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtPHx = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtSHx = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtCC = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtFHx = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.txtROS = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.chk진료실_과거력명칭그대로 = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.chk진료실_이전입원으로저장 = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.chk달력색상표시 = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.chk원내체크해제 = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.chk타과선택 = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.chk환자수표시안함 = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.chk로딩표시안함 = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.chk산정특례특정기호X = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.LabelX10 = New DevComponents.DotNetBar.LabelX()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.LabelX1 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX2 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX3 = New DevComponents.DotNetBar.LabelX()
        Me.chk지원실처리여부체크안함 = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.chk묶음중지약수가알림 = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.chk달력색상항상표시 = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.chkNoMsg_정맥수액 = New DevComponents.DotNetBar.Controls.CheckBoxX()
        CType(Me.spr진료실_구분, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spr진료실_구분_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.iiPRNEndDay, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'spr진료실_구분
        '
        Me.spr진료실_구분.AccessibleDescription = "FpSpread1, Sheet1, Row 0, Column 0, "
        Me.spr진료실_구분.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.spr진료실_구분.EditModeReplace = True
        Me.spr진료실_구분.HorizontalScrollBar.Buttons = New FarPoint.Win.Spread.FpScrollBarButtonCollection("BackwardLineButton,ThumbTrack,ForwardLineButton")
        Me.spr진료실_구분.HorizontalScrollBar.Name = ""
        FlatScrollBarRenderer1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.spr진료실_구분.HorizontalScrollBar.Renderer = FlatScrollBarRenderer1
        Me.spr진료실_구분.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.spr진료실_구분.Location = New System.Drawing.Point(203, 30)
        Me.spr진료실_구분.Name = "spr진료실_구분"
        Me.spr진료실_구분.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.spr진료실_구분_Sheet1})
        Me.spr진료실_구분.Size = New System.Drawing.Size(160, 228)
        Me.spr진료실_구분.Skin = FarPoint.Win.Spread.DefaultSpreadSkins.Office2016White
        Me.spr진료실_구분.TabIndex = 5
        Me.spr진료실_구분.VerticalScrollBar.Buttons = New FarPoint.Win.Spread.FpScrollBarButtonCollection("BackwardLineButton,ThumbTrack,ForwardLineButton")
        Me.spr진료실_구분.VerticalScrollBar.Name = ""
        FlatScrollBarRenderer2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.spr진료실_구분.VerticalScrollBar.Renderer = FlatScrollBarRenderer2
        '
        'spr진료실_구분_Sheet1
        '
        Me.spr진료실_구분_Sheet1.Reset()
        Me.spr진료실_구분_Sheet1.SheetName = "Sheet1"
        Me.spr진료실_구분_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.spr진료실_구분_Sheet1.ColumnCount = 1
        Me.spr진료실_구분_Sheet1.RowCount = 20
        Me.spr진료실_구분_Sheet1.ActiveSkin = FarPoint.Win.Spread.DefaultSkins.Default
        Me.spr진료실_구분_Sheet1.ColumnFooter.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.[Auto]
        Me.spr진료실_구분_Sheet1.ColumnFooter.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.spr진료실_구분_Sheet1.ColumnFooter.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.spr진료실_구분_Sheet1.ColumnFooter.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.spr진료실_구분_Sheet1.ColumnFooter.DefaultStyle.Locked = False
        Me.spr진료실_구분_Sheet1.ColumnFooter.DefaultStyle.Parent = "ColumnFooterFlatOffice2016White"
        Me.spr진료실_구분_Sheet1.ColumnFooter.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.[Default]
        Me.spr진료실_구분_Sheet1.ColumnFooter.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.[Auto]
        Me.spr진료실_구분_Sheet1.ColumnFooter.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.[Auto]
        Me.spr진료실_구분_Sheet1.ColumnFooterSheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.spr진료실_구분_Sheet1.ColumnFooterSheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.spr진료실_구분_Sheet1.ColumnFooterSheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.spr진료실_구분_Sheet1.ColumnFooterSheetCornerStyle.Locked = False
        Me.spr진료실_구분_Sheet1.ColumnFooterSheetCornerStyle.Parent = "CornerFooterFlatOffice2016White"
        Me.spr진료실_구분_Sheet1.ColumnFooterSheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.[Default]
        Me.spr진료실_구분_Sheet1.ColumnFooterSheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.[Auto]
        Me.spr진료실_구분_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "항목"
        Me.spr진료실_구분_Sheet1.ColumnHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.[Auto]
        Me.spr진료실_구분_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.spr진료실_구분_Sheet1.ColumnHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.spr진료실_구분_Sheet1.ColumnHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.spr진료실_구분_Sheet1.ColumnHeader.DefaultStyle.Locked = False
        Me.spr진료실_구분_Sheet1.ColumnHeader.DefaultStyle.Parent = "ColumnHeaderFlatOffice2016White"
        Me.spr진료실_구분_Sheet1.ColumnHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.[Default]
        Me.spr진료실_구분_Sheet1.ColumnHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.[Auto]
        Me.spr진료실_구분_Sheet1.ColumnHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.[Auto]
        Me.spr진료실_구분_Sheet1.Columns.Get(0).Label = "항목"
        Me.spr진료실_구분_Sheet1.Columns.Get(0).Tag = "항목"
        Me.spr진료실_구분_Sheet1.Columns.Get(0).Width = 105.0!
        Me.spr진료실_구분_Sheet1.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.spr진료실_구분_Sheet1.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.spr진료실_구분_Sheet1.DefaultStyle.Locked = False
        Me.spr진료실_구분_Sheet1.DefaultStyle.Parent = "DataAreaDefault"
        Me.spr진료실_구분_Sheet1.FilterBar.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.spr진료실_구분_Sheet1.FilterBar.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.spr진료실_구분_Sheet1.FilterBar.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.spr진료실_구분_Sheet1.FilterBar.DefaultStyle.Locked = False
        Me.spr진료실_구분_Sheet1.FilterBar.DefaultStyle.Parent = "FilterBarFlatOffice2016White"
        Me.spr진료실_구분_Sheet1.FilterBar.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.[Default]
        Me.spr진료실_구분_Sheet1.FilterBar.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.[Auto]
        Me.spr진료실_구분_Sheet1.FilterBarHeaderStyle.BackColor = System.Drawing.Color.Empty
        Me.spr진료실_구분_Sheet1.FilterBarHeaderStyle.ForeColor = System.Drawing.Color.Empty
        Me.spr진료실_구분_Sheet1.FilterBarHeaderStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.spr진료실_구분_Sheet1.FilterBarHeaderStyle.Locked = False
        Me.spr진료실_구분_Sheet1.FilterBarHeaderStyle.Parent = "FilterBarHeaderFlatOffice2016White"
        Me.spr진료실_구분_Sheet1.FilterBarHeaderStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.[Default]
        Me.spr진료실_구분_Sheet1.FilterBarHeaderStyle.VisualStyles = FarPoint.Win.VisualStyles.[Auto]
        Me.spr진료실_구분_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.spr진료실_구분_Sheet1.RowHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.[Auto]
        Me.spr진료실_구분_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.spr진료실_구분_Sheet1.RowHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.spr진료실_구분_Sheet1.RowHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.spr진료실_구분_Sheet1.RowHeader.DefaultStyle.Locked = False
        Me.spr진료실_구분_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderFlatOffice2016White"
        Me.spr진료실_구분_Sheet1.RowHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.[Default]
        Me.spr진료실_구분_Sheet1.RowHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.[Auto]
        Me.spr진료실_구분_Sheet1.RowHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.[Auto]
        Me.spr진료실_구분_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.spr진료실_구분_Sheet1.SheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.spr진료실_구분_Sheet1.SheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.spr진료실_구분_Sheet1.SheetCornerStyle.Locked = False
        Me.spr진료실_구분_Sheet1.SheetCornerStyle.Parent = "CornerHeaderFlatOffice2016White"
        Me.spr진료실_구분_Sheet1.SheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.[Default]
        Me.spr진료실_구분_Sheet1.SheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.[Auto]
        Me.spr진료실_구분_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'iiPRNEndDay
        '
        Me.iiPRNEndDay.AllowEmptyState = False
        Me.iiPRNEndDay.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.iiPRNEndDay.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.iiPRNEndDay.ButtonFreeText.Shortcut = DevComponents.DotNetBar.eShortcut.F2
        Me.iiPRNEndDay.Location = New System.Drawing.Point(243, 264)
        Me.iiPRNEndDay.MaxValue = 999
        Me.iiPRNEndDay.MinValue = 0
        Me.iiPRNEndDay.Name = "iiPRNEndDay"
        Me.iiPRNEndDay.ShowUpDown = True
        Me.iiPRNEndDay.Size = New System.Drawing.Size(48, 21)
        Me.iiPRNEndDay.TabIndex = 0
        '
        'chk진료실_통계메뉴사용
        '
        Me.chk진료실_통계메뉴사용.AutoSize = True
        Me.chk진료실_통계메뉴사용.BackColor = System.Drawing.Color.Transparent
        Me.chk진료실_통계메뉴사용.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chk진료실_통계메뉴사용.Location = New System.Drawing.Point(387, 252)
        Me.chk진료실_통계메뉴사용.Name = "chk진료실_통계메뉴사용"
        Me.chk진료실_통계메뉴사용.Size = New System.Drawing.Size(109, 18)
        Me.chk진료실_통계메뉴사용.Style = CType(9, DevComponents.DotNetBar.eDotNetBarStyle)
        Me.chk진료실_통계메뉴사용.TabIndex = 56
        Me.chk진료실_통계메뉴사용.Text = "통계 메뉴 사용"
        '
        'Line1
        '
        Me.Line1.Location = New System.Drawing.Point(5, 26)
        Me.Line1.Name = "Line1"
        Me.Line1.Size = New System.Drawing.Size(147, 8)
        Me.Line1.TabIndex = 46
        Me.Line1.Text = "Line1"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.BackColor = System.Drawing.Color.Transparent
        Me.Label20.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label20.Location = New System.Drawing.Point(6, 7)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(44, 12)
        Me.Label20.TabIndex = 45
        Me.Label20.Text = "진료실"
        '
        'cmbFCJinchal
        '
        Me.cmbFCJinchal.DisplayMember = "Text"
        Me.cmbFCJinchal.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cmbFCJinchal.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbFCJinchal.FormattingEnabled = True
        Me.cmbFCJinchal.ItemHeight = 16
        Me.cmbFCJinchal.Location = New System.Drawing.Point(52, 3)
        Me.cmbFCJinchal.Name = "cmbFCJinchal"
        Me.cmbFCJinchal.Size = New System.Drawing.Size(100, 22)
        Me.cmbFCJinchal.Style = CType(9, DevComponents.DotNetBar.eDotNetBarStyle)
        Me.cmbFCJinchal.TabIndex = 44
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Location = New System.Drawing.Point(13, 201)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(37, 12)
        Me.Label13.TabIndex = 43
        Me.Label13.Text = "PLAN"
        '
        'txtPLAN
        '
        Me.txtPLAN.Border.Class = "TextBoxBorder"
        Me.txtPLAN.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtPLAN.Location = New System.Drawing.Point(52, 197)
        Me.txtPLAN.Name = "txtPLAN"
        Me.txtPLAN.PreventEnterBeep = True
        Me.txtPLAN.Size = New System.Drawing.Size(100, 21)
        Me.txtPLAN.TabIndex = 42
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Location = New System.Drawing.Point(22, 39)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(29, 12)
        Me.Label7.TabIndex = 36
        Me.Label7.Text = "C/C"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Location = New System.Drawing.Point(20, 174)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(30, 12)
        Me.Label8.TabIndex = 41
        Me.Label8.Text = "ROS"
        '
        'txtPI
        '
        Me.txtPI.Border.Class = "TextBoxBorder"
        Me.txtPI.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtPI.Location = New System.Drawing.Point(52, 62)
        Me.txtPI.Name = "txtPI"
        Me.txtPI.PreventEnterBeep = True
        Me.txtPI.Size = New System.Drawing.Size(100, 21)
        Me.txtPI.TabIndex = 31
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Location = New System.Drawing.Point(17, 147)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(33, 12)
        Me.Label9.TabIndex = 40
        Me.Label9.Text = "F/Hx"
        '
        'txtPHx
        '
        Me.txtPHx.Border.Class = "TextBoxBorder"
        Me.txtPHx.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtPHx.Location = New System.Drawing.Point(52, 89)
        Me.txtPHx.Name = "txtPHx"
        Me.txtPHx.PreventEnterBeep = True
        Me.txtPHx.Size = New System.Drawing.Size(100, 21)
        Me.txtPHx.TabIndex = 32
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Location = New System.Drawing.Point(17, 120)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(34, 12)
        Me.Label10.TabIndex = 39
        Me.Label10.Text = "S/Hx"
        '
        'txtSHx
        '
        Me.txtSHx.Border.Class = "TextBoxBorder"
        Me.txtSHx.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtSHx.Location = New System.Drawing.Point(52, 116)
        Me.txtSHx.Name = "txtSHx"
        Me.txtSHx.PreventEnterBeep = True
        Me.txtSHx.Size = New System.Drawing.Size(100, 21)
        Me.txtSHx.TabIndex = 33
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Location = New System.Drawing.Point(17, 93)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(34, 12)
        Me.Label11.TabIndex = 38
        Me.Label11.Text = "P/Hx"
        '
        'txtCC
        '
        Me.txtCC.Border.Class = "TextBoxBorder"
        Me.txtCC.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtCC.Location = New System.Drawing.Point(52, 35)
        Me.txtCC.Name = "txtCC"
        Me.txtCC.PreventEnterBeep = True
        Me.txtCC.Size = New System.Drawing.Size(100, 21)
        Me.txtCC.TabIndex = 30
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Location = New System.Drawing.Point(28, 66)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(22, 12)
        Me.Label12.TabIndex = 37
        Me.Label12.Text = "P/I"
        '
        'txtFHx
        '
        Me.txtFHx.Border.Class = "TextBoxBorder"
        Me.txtFHx.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtFHx.Location = New System.Drawing.Point(52, 143)
        Me.txtFHx.Name = "txtFHx"
        Me.txtFHx.PreventEnterBeep = True
        Me.txtFHx.Size = New System.Drawing.Size(100, 21)
        Me.txtFHx.TabIndex = 34
        '
        'txtROS
        '
        Me.txtROS.Border.Class = "TextBoxBorder"
        Me.txtROS.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtROS.Location = New System.Drawing.Point(52, 170)
        Me.txtROS.Name = "txtROS"
        Me.txtROS.PreventEnterBeep = True
        Me.txtROS.Size = New System.Drawing.Size(100, 21)
        Me.txtROS.TabIndex = 35
        '
        'chk진료실_과거력명칭그대로
        '
        Me.chk진료실_과거력명칭그대로.AutoSize = True
        Me.chk진료실_과거력명칭그대로.BackColor = System.Drawing.Color.Transparent
        Me.chk진료실_과거력명칭그대로.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chk진료실_과거력명칭그대로.Location = New System.Drawing.Point(387, 228)
        Me.chk진료실_과거력명칭그대로.Name = "chk진료실_과거력명칭그대로"
        Me.chk진료실_과거력명칭그대로.Size = New System.Drawing.Size(257, 18)
        Me.chk진료실_과거력명칭그대로.Style = CType(9, DevComponents.DotNetBar.eDotNetBarStyle)
        Me.chk진료실_과거력명칭그대로.TabIndex = 54
        Me.chk진료실_과거력명칭그대로.Text = "과거력반복-명칭 과거력 그대로 처방하기"
        '
        'chk진료실_이전입원으로저장
        '
        Me.chk진료실_이전입원으로저장.AutoSize = True
        Me.chk진료실_이전입원으로저장.BackColor = System.Drawing.Color.Transparent
        Me.chk진료실_이전입원으로저장.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chk진료실_이전입원으로저장.Location = New System.Drawing.Point(387, 204)
        Me.chk진료실_이전입원으로저장.Name = "chk진료실_이전입원으로저장"
        Me.chk진료실_이전입원으로저장.Size = New System.Drawing.Size(275, 18)
        Me.chk진료실_이전입원으로저장.Style = CType(9, DevComponents.DotNetBar.eDotNetBarStyle)
        Me.chk진료실_이전입원으로저장.TabIndex = 53
        Me.chk진료실_이전입원으로저장.Text = "입원으로저장 이전방식 사용(원내 처방 풀림)"
        '
        'chk달력색상표시
        '
        Me.chk달력색상표시.AutoSize = True
        Me.chk달력색상표시.BackColor = System.Drawing.Color.Transparent
        Me.chk달력색상표시.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chk달력색상표시.Location = New System.Drawing.Point(387, 142)
        Me.chk달력색상표시.Name = "chk달력색상표시"
        Me.chk달력색상표시.Size = New System.Drawing.Size(373, 32)
        Me.chk달력색상표시.Style = CType(9, DevComponents.DotNetBar.eDotNetBarStyle)
        Me.chk달력색상표시.TabIndex = 52
        Me.chk달력색상표시.Text = "(입원) 달력 색상 항상표시=>외박, 무료입원, 협의진찰, 낮병동" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "※수납등록, 처방등록만 적용"
        '
        'chk원내체크해제
        '
        Me.chk원내체크해제.AutoSize = True
        Me.chk원내체크해제.BackColor = System.Drawing.Color.Transparent
        Me.chk원내체크해제.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chk원내체크해제.Location = New System.Drawing.Point(387, 119)
        Me.chk원내체크해제.Name = "chk원내체크해제"
        Me.chk원내체크해제.Size = New System.Drawing.Size(352, 18)
        Me.chk원내체크해제.Style = CType(9, DevComponents.DotNetBar.eDotNetBarStyle)
        Me.chk원내체크해제.TabIndex = 51
        Me.chk원내체크해제.Text = "진료실 약수가조회(입원) 원내검색 기본체크값 변경 - 해제"
        '
        'chk타과선택
        '
        Me.chk타과선택.AutoSize = True
        Me.chk타과선택.BackColor = System.Drawing.Color.Transparent
        Me.chk타과선택.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chk타과선택.Location = New System.Drawing.Point(387, 95)
        Me.chk타과선택.Name = "chk타과선택"
        Me.chk타과선택.Size = New System.Drawing.Size(220, 18)
        Me.chk타과선택.Style = CType(9, DevComponents.DotNetBar.eDotNetBarStyle)
        Me.chk타과선택.TabIndex = 50
        Me.chk타과선택.Text = "진료실 사용자 타과 선택 기능 추가"
        '
        'chk환자수표시안함
        '
        Me.chk환자수표시안함.AutoSize = True
        Me.chk환자수표시안함.BackColor = System.Drawing.Color.Transparent
        Me.chk환자수표시안함.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chk환자수표시안함.Location = New System.Drawing.Point(387, 73)
        Me.chk환자수표시안함.Name = "chk환자수표시안함"
        Me.chk환자수표시안함.Size = New System.Drawing.Size(232, 18)
        Me.chk환자수표시안함.Style = CType(9, DevComponents.DotNetBar.eDotNetBarStyle)
        Me.chk환자수표시안함.TabIndex = 49
        Me.chk환자수표시안함.Text = "진료실 및 수납등록 환자수 표시 안함"
        '
        'chk로딩표시안함
        '
        Me.chk로딩표시안함.AutoSize = True
        Me.chk로딩표시안함.BackColor = System.Drawing.Color.Transparent
        Me.chk로딩표시안함.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chk로딩표시안함.Location = New System.Drawing.Point(387, 52)
        Me.chk로딩표시안함.Name = "chk로딩표시안함"
        Me.chk로딩표시안함.Size = New System.Drawing.Size(105, 18)
        Me.chk로딩표시안함.Style = CType(9, DevComponents.DotNetBar.eDotNetBarStyle)
        Me.chk로딩표시안함.TabIndex = 48
        Me.chk로딩표시안함.Text = "로딩 표시안함"
        '
        'chk산정특례특정기호X
        '
        Me.chk산정특례특정기호X.AutoSize = True
        Me.chk산정특례특정기호X.BackColor = System.Drawing.Color.Transparent
        Me.chk산정특례특정기호X.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chk산정특례특정기호X.Location = New System.Drawing.Point(387, 30)
        Me.chk산정특례특정기호X.Name = "chk산정특례특정기호X"
        Me.chk산정특례특정기호X.Size = New System.Drawing.Size(393, 18)
        Me.chk산정특례특정기호X.Style = CType(9, DevComponents.DotNetBar.eDotNetBarStyle)
        Me.chk산정특례특정기호X.TabIndex = 47
        Me.chk산정특례특정기호X.Text = "상병 입력시 산정특례 자격 있는 환자 특정기호 자동으로 입력안함"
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
        Me.LabelX10.Size = New System.Drawing.Size(115, 21)
        Me.LabelX10.Symbol = Global.Microsoft.VisualBasic.ChrW(61545)
        Me.LabelX10.SymbolSize = 10.0!
        Me.LabelX10.TabIndex = 62
        Me.LabelX10.Text = "초진차트 설정"
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.Line1)
        Me.Panel1.Controls.Add(Me.Label20)
        Me.Panel1.Controls.Add(Me.txtROS)
        Me.Panel1.Controls.Add(Me.cmbFCJinchal)
        Me.Panel1.Controls.Add(Me.txtFHx)
        Me.Panel1.Controls.Add(Me.Label13)
        Me.Panel1.Controls.Add(Me.Label12)
        Me.Panel1.Controls.Add(Me.txtPLAN)
        Me.Panel1.Controls.Add(Me.txtCC)
        Me.Panel1.Controls.Add(Me.Label7)
        Me.Panel1.Controls.Add(Me.Label11)
        Me.Panel1.Controls.Add(Me.Label8)
        Me.Panel1.Controls.Add(Me.txtSHx)
        Me.Panel1.Controls.Add(Me.txtPI)
        Me.Panel1.Controls.Add(Me.Label10)
        Me.Panel1.Controls.Add(Me.Label9)
        Me.Panel1.Controls.Add(Me.txtPHx)
        Me.Panel1.Location = New System.Drawing.Point(16, 31)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(164, 227)
        Me.Panel1.TabIndex = 63
        '
        'LabelX1
        '
        Me.LabelX1.AutoSize = True
        Me.LabelX1.BackColor = System.Drawing.Color.Transparent
        Me.LabelX1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX1.Font = New System.Drawing.Font("맑은 고딕", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.LabelX1.ForeColor = System.Drawing.Color.MidnightBlue
        Me.LabelX1.Location = New System.Drawing.Point(203, 3)
        Me.LabelX1.Name = "LabelX1"
        Me.LabelX1.Size = New System.Drawing.Size(88, 21)
        Me.LabelX1.Symbol = Global.Microsoft.VisualBasic.ChrW(61545)
        Me.LabelX1.SymbolSize = 10.0!
        Me.LabelX1.TabIndex = 64
        Me.LabelX1.Text = "구분 설정"
        '
        'LabelX2
        '
        Me.LabelX2.AutoSize = True
        Me.LabelX2.BackColor = System.Drawing.Color.Transparent
        Me.LabelX2.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX2.Font = New System.Drawing.Font("맑은 고딕", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.LabelX2.ForeColor = System.Drawing.Color.MidnightBlue
        Me.LabelX2.Location = New System.Drawing.Point(373, 3)
        Me.LabelX2.Name = "LabelX2"
        Me.LabelX2.Size = New System.Drawing.Size(88, 21)
        Me.LabelX2.Symbol = Global.Microsoft.VisualBasic.ChrW(61545)
        Me.LabelX2.SymbolSize = 10.0!
        Me.LabelX2.TabIndex = 65
        Me.LabelX2.Text = "기타 설정"
        '
        'LabelX3
        '
        Me.LabelX3.AutoSize = True
        Me.LabelX3.BackColor = System.Drawing.Color.Transparent
        Me.LabelX3.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX3.Font = New System.Drawing.Font("맑은 고딕", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.LabelX3.ForeColor = System.Drawing.Color.MidnightBlue
        Me.LabelX3.Location = New System.Drawing.Point(3, 264)
        Me.LabelX3.Name = "LabelX3"
        Me.LabelX3.Size = New System.Drawing.Size(234, 21)
        Me.LabelX3.Symbol = Global.Microsoft.VisualBasic.ChrW(61545)
        Me.LabelX3.SymbolSize = 10.0!
        Me.LabelX3.TabIndex = 66
        Me.LabelX3.Text = "PRN/인슐린 종료일 기간 설정(일)"
        '
        'chk지원실처리여부체크안함
        '
        Me.chk지원실처리여부체크안함.AutoSize = True
        Me.chk지원실처리여부체크안함.BackColor = System.Drawing.Color.Transparent
        Me.chk지원실처리여부체크안함.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chk지원실처리여부체크안함.Location = New System.Drawing.Point(387, 276)
        Me.chk지원실처리여부체크안함.Name = "chk지원실처리여부체크안함"
        Me.chk지원실처리여부체크안함.Size = New System.Drawing.Size(275, 18)
        Me.chk지원실처리여부체크안함.Style = CType(9, DevComponents.DotNetBar.eDotNetBarStyle)
        Me.chk지원실처리여부체크안함.TabIndex = 67
        Me.chk지원실처리여부체크안함.Text = "수납등록(관리자) 지원실 처리여부 체크 안함"
        '
        'chk묶음중지약수가알림
        '
        Me.chk묶음중지약수가알림.AutoSize = True
        Me.chk묶음중지약수가알림.BackColor = System.Drawing.Color.Transparent
        Me.chk묶음중지약수가알림.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chk묶음중지약수가알림.Location = New System.Drawing.Point(387, 300)
        Me.chk묶음중지약수가알림.Name = "chk묶음중지약수가알림"
        Me.chk묶음중지약수가알림.Size = New System.Drawing.Size(245, 18)
        Me.chk묶음중지약수가알림.Style = CType(9, DevComponents.DotNetBar.eDotNetBarStyle)
        Me.chk묶음중지약수가알림.TabIndex = 68
        Me.chk묶음중지약수가알림.Text = "묶음 처방시 중지된 약수가 메세지 알림"
        '
        'chk달력색상항상표시
        '
        Me.chk달력색상항상표시.AutoSize = True
        Me.chk달력색상항상표시.BackColor = System.Drawing.Color.Transparent
        Me.chk달력색상항상표시.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chk달력색상항상표시.Location = New System.Drawing.Point(387, 180)
        Me.chk달력색상항상표시.Name = "chk달력색상항상표시"
        Me.chk달력색상항상표시.Size = New System.Drawing.Size(138, 18)
        Me.chk달력색상항상표시.Style = CType(9, DevComponents.DotNetBar.eDotNetBarStyle)
        Me.chk달력색상항상표시.TabIndex = 69
        Me.chk달력색상항상표시.Text = "달력 색상 항상 표시"
        '
        'chkNoMsg_정맥수액
        '
        Me.chkNoMsg_정맥수액.AutoSize = True
        Me.chkNoMsg_정맥수액.BackColor = System.Drawing.Color.Transparent
        Me.chkNoMsg_정맥수액.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chkNoMsg_정맥수액.Location = New System.Drawing.Point(387, 324)
        Me.chkNoMsg_정맥수액.Name = "chkNoneMsg_정맥수액"
        Me.chkNoMsg_정맥수액.Size = New System.Drawing.Size(307, 18)
        Me.chkNoMsg_정맥수액.Style = CType(9, DevComponents.DotNetBar.eDotNetBarStyle)
        Me.chkNoMsg_정맥수액.TabIndex = 70
        Me.chkNoMsg_정맥수액.Text = "정맥 주사. 수액 처방 시 메세지 알림표시 사용안함"
        '
        'UserMS_진료실
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.chkNoMsg_정맥수액)
        Me.Controls.Add(Me.chk달력색상항상표시)
        Me.Controls.Add(Me.chk묶음중지약수가알림)
        Me.Controls.Add(Me.chk지원실처리여부체크안함)
        Me.Controls.Add(Me.iiPRNEndDay)
        Me.Controls.Add(Me.LabelX3)
        Me.Controls.Add(Me.LabelX2)
        Me.Controls.Add(Me.spr진료실_구분)
        Me.Controls.Add(Me.LabelX1)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.LabelX10)
        Me.Controls.Add(Me.chk진료실_통계메뉴사용)
        Me.Controls.Add(Me.chk진료실_과거력명칭그대로)
        Me.Controls.Add(Me.chk진료실_이전입원으로저장)
        Me.Controls.Add(Me.chk달력색상표시)
        Me.Controls.Add(Me.chk원내체크해제)
        Me.Controls.Add(Me.chk타과선택)
        Me.Controls.Add(Me.chk환자수표시안함)
        Me.Controls.Add(Me.chk로딩표시안함)
        Me.Controls.Add(Me.chk산정특례특정기호X)
        Me.Name = "UserMS_진료실"
        Me.Size = New System.Drawing.Size(793, 412)
        CType(Me.spr진료실_구분, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spr진료실_구분_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.iiPRNEndDay, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents spr진료실_구분 As FarPoint.Win.Spread.FpSpread
    Friend WithEvents spr진료실_구분_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents iiPRNEndDay As DevComponents.Editors.IntegerInput
    Friend WithEvents chk진료실_통계메뉴사용 As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents Line1 As DevComponents.DotNetBar.Controls.Line
    Friend WithEvents Label20 As Label
    Friend WithEvents cmbFCJinchal As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents Label13 As Label
    Friend WithEvents txtPLAN As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents Label7 As Label
    Friend WithEvents Label8 As Label
    Friend WithEvents txtPI As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents Label9 As Label
    Friend WithEvents txtPHx As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents Label10 As Label
    Friend WithEvents txtSHx As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents Label11 As Label
    Friend WithEvents txtCC As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents Label12 As Label
    Friend WithEvents txtFHx As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents txtROS As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents chk진료실_과거력명칭그대로 As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents chk진료실_이전입원으로저장 As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents chk달력색상표시 As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents chk원내체크해제 As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents chk타과선택 As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents chk환자수표시안함 As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents chk로딩표시안함 As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents chk산정특례특정기호X As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents LabelX10 As DevComponents.DotNetBar.LabelX
    Friend WithEvents Panel1 As Panel
    Friend WithEvents LabelX1 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX2 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX3 As DevComponents.DotNetBar.LabelX
    Friend WithEvents chk지원실처리여부체크안함 As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents chk묶음중지약수가알림 As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents chk달력색상항상표시 As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents chkNoMsg_정맥수액 As DevComponents.DotNetBar.Controls.CheckBoxX
End Class
