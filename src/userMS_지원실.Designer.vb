<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class userMS_지원실
    Inherits System.Windows.Forms.UserControl

    'UserControl은 구성 요소 목록을 정리하는 Dispose를 재정의합니다.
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
        Me.chk주요과목저장 = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.LabelX14 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX13 = New DevComponents.DotNetBar.LabelX()
        Me.chk방사선실_처리데이터 = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.LabelX12 = New DevComponents.DotNetBar.LabelX()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.txt지원실_PacsGubun = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.LabelX11 = New DevComponents.DotNetBar.LabelX()
        Me.txtMuliTitle = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.chk채혈시검체크 = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.chkNotAnother = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.LabelX10 = New DevComponents.DotNetBar.LabelX()
        Me.GroupBox19 = New System.Windows.Forms.GroupBox()
        Me.sprOpKind = New FarPoint.Win.Spread.FpSpread()
        Me.sprOpKind_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.chkJiwonPrint_포트변환사용안함 = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.GroupBox16 = New System.Windows.Forms.GroupBox()
        Me.chk투석실 = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.chk침구실 = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.chk한방검사실 = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.chk한방물리치료실 = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.chk물리치료실 = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.chk주사실 = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.chk검사실_결과치자동저장X = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.LabelX1 = New DevComponents.DotNetBar.LabelX()
        Me.chk삭제메세지모두전송 = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.chk위탁검사저장리스트완료 = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.chk안과검사환자연동 = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.txtPwd_Forum = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.txtId_Forum = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX3 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX2 = New DevComponents.DotNetBar.LabelX()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.spr검사종류 = New FarPoint.Win.Spread.FpSpread()
        Me.spr검사종류_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.chk검사실_저장시검자동체크 = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.GroupBox19.SuspendLayout()
        CType(Me.sprOpKind, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprOpKind_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox16.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.spr검사종류, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spr검사종류_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'chk주요과목저장
        '
        Me.chk주요과목저장.AutoSize = True
        Me.chk주요과목저장.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.chk주요과목저장.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chk주요과목저장.Location = New System.Drawing.Point(359, 306)
        Me.chk주요과목저장.Name = "chk주요과목저장"
        Me.chk주요과목저장.Size = New System.Drawing.Size(158, 18)
        Me.chk주요과목저장.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.chk주요과목저장.TabIndex = 66
        Me.chk주요과목저장.Text = "주요과목 저장기능 사용"
        '
        'LabelX14
        '
        Me.LabelX14.AutoSize = True
        Me.LabelX14.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelX14.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX14.Font = New System.Drawing.Font("맑은 고딕", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.LabelX14.ForeColor = System.Drawing.Color.MidnightBlue
        Me.LabelX14.Location = New System.Drawing.Point(471, 51)
        Me.LabelX14.Name = "LabelX14"
        Me.LabelX14.Size = New System.Drawing.Size(88, 21)
        Me.LabelX14.Symbol = ChrW(&HF069)
        Me.LabelX14.SymbolSize = 10.0!
        Me.LabelX14.TabIndex = 65
        Me.LabelX14.Text = "기타 설정"
        '
        'LabelX13
        '
        Me.LabelX13.AutoSize = True
        Me.LabelX13.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelX13.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX13.Font = New System.Drawing.Font("맑은 고딕", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.LabelX13.ForeColor = System.Drawing.Color.MidnightBlue
        Me.LabelX13.Location = New System.Drawing.Point(5, 278)
        Me.LabelX13.Name = "LabelX13"
        Me.LabelX13.Size = New System.Drawing.Size(101, 21)
        Me.LabelX13.Symbol = ChrW(&HF069)
        Me.LabelX13.SymbolSize = 10.0!
        Me.LabelX13.TabIndex = 64
        Me.LabelX13.Text = "검안실 설정"
        '
        'chk방사선실_처리데이터
        '
        Me.chk방사선실_처리데이터.AutoSize = True
        Me.chk방사선실_처리데이터.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.chk방사선실_처리데이터.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chk방사선실_처리데이터.Location = New System.Drawing.Point(200, 249)
        Me.chk방사선실_처리데이터.Name = "chk방사선실_처리데이터"
        Me.chk방사선실_처리데이터.Size = New System.Drawing.Size(183, 18)
        Me.chk방사선실_처리데이터.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.chk방사선실_처리데이터.TabIndex = 57
        Me.chk방사선실_처리데이터.Text = "방사선실 처리데이터만 보기"
        '
        'LabelX12
        '
        Me.LabelX12.AutoSize = True
        Me.LabelX12.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelX12.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX12.Font = New System.Drawing.Font("맑은 고딕", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.LabelX12.ForeColor = System.Drawing.Color.MidnightBlue
        Me.LabelX12.Location = New System.Drawing.Point(3, 224)
        Me.LabelX12.Name = "LabelX12"
        Me.LabelX12.Size = New System.Drawing.Size(115, 21)
        Me.LabelX12.Symbol = ChrW(&HF069)
        Me.LabelX12.SymbolSize = 10.0!
        Me.LabelX12.TabIndex = 63
        Me.LabelX12.Text = "방사선실 설정"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.BackColor = System.Drawing.Color.Transparent
        Me.Label18.Location = New System.Drawing.Point(15, 252)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(98, 12)
        Me.Label18.TabIndex = 56
        Me.Label18.Text = "Pacs구분값 변경"
        '
        'txt지원실_PacsGubun
        '
        '
        '
        '
        Me.txt지원실_PacsGubun.Border.Class = "TextBoxBorder"
        Me.txt지원실_PacsGubun.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txt지원실_PacsGubun.Location = New System.Drawing.Point(119, 246)
        Me.txt지원실_PacsGubun.Name = "txt지원실_PacsGubun"
        Me.txt지원실_PacsGubun.PreventEnterBeep = True
        Me.txt지원실_PacsGubun.Size = New System.Drawing.Size(68, 21)
        Me.txt지원실_PacsGubun.TabIndex = 55
        Me.txt지원실_PacsGubun.WatermarkText = "ex) MS"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Location = New System.Drawing.Point(15, 201)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(185, 12)
        Me.Label14.TabIndex = 54
        Me.Label14.Text = "메인화면 물리치료실 타이틀 변경"
        '
        'LabelX11
        '
        Me.LabelX11.AutoSize = True
        Me.LabelX11.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelX11.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX11.Font = New System.Drawing.Font("맑은 고딕", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.LabelX11.ForeColor = System.Drawing.Color.MidnightBlue
        Me.LabelX11.Location = New System.Drawing.Point(3, 150)
        Me.LabelX11.Name = "LabelX11"
        Me.LabelX11.Size = New System.Drawing.Size(128, 21)
        Me.LabelX11.Symbol = ChrW(&HF069)
        Me.LabelX11.SymbolSize = 10.0!
        Me.LabelX11.TabIndex = 62
        Me.LabelX11.Text = "물리치료실 설정"
        '
        'txtMuliTitle
        '
        '
        '
        '
        Me.txtMuliTitle.Border.Class = "TextBoxBorder"
        Me.txtMuliTitle.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtMuliTitle.Location = New System.Drawing.Point(206, 197)
        Me.txtMuliTitle.Name = "txtMuliTitle"
        Me.txtMuliTitle.PreventEnterBeep = True
        Me.txtMuliTitle.Size = New System.Drawing.Size(100, 21)
        Me.txtMuliTitle.TabIndex = 53
        '
        'chk채혈시검체크
        '
        Me.chk채혈시검체크.AutoSize = True
        Me.chk채혈시검체크.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.chk채혈시검체크.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chk채혈시검체크.Location = New System.Drawing.Point(17, 78)
        Me.chk채혈시검체크.Name = "chk채혈시검체크"
        Me.chk채혈시검체크.Size = New System.Drawing.Size(146, 18)
        Me.chk채혈시검체크.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.chk채혈시검체크.TabIndex = 51
        Me.chk채혈시검체크.Text = "채혈시 `검` 체크 사용"
        '
        'chkNotAnother
        '
        Me.chkNotAnother.AutoSize = True
        Me.chkNotAnother.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.chkNotAnother.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chkNotAnother.Location = New System.Drawing.Point(17, 177)
        Me.chkNotAnother.Name = "chkNotAnother"
        Me.chkNotAnother.Size = New System.Drawing.Size(452, 18)
        Me.chkNotAnother.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.chkNotAnother.TabIndex = 52
        Me.chkNotAnother.Text = "완료된 물리치료내역을 다른 사용자가 풀지 못하도록 설정(관리자 계정 제외)"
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
        Me.LabelX10.Location = New System.Drawing.Point(3, 51)
        Me.LabelX10.Name = "LabelX10"
        Me.LabelX10.Size = New System.Drawing.Size(101, 21)
        Me.LabelX10.Symbol = ChrW(&HF069)
        Me.LabelX10.SymbolSize = 10.0!
        Me.LabelX10.TabIndex = 61
        Me.LabelX10.Text = "검사실 설정"
        '
        'GroupBox19
        '
        Me.GroupBox19.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox19.Controls.Add(Me.sprOpKind)
        Me.GroupBox19.Location = New System.Drawing.Point(15, 306)
        Me.GroupBox19.Name = "GroupBox19"
        Me.GroupBox19.Size = New System.Drawing.Size(166, 204)
        Me.GroupBox19.TabIndex = 60
        Me.GroupBox19.TabStop = False
        Me.GroupBox19.Text = "검안실 항목 설정"
        '
        'sprOpKind
        '
        Me.sprOpKind.AccessibleDescription = "FpSpread1, Sheet1, Row 0, Column 0, "
        Me.sprOpKind.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprOpKind.Dock = System.Windows.Forms.DockStyle.Fill
        Me.sprOpKind.EditModeReplace = True
        '
        '
        '
        Me.sprOpKind.HorizontalScrollBar.Buttons = New FarPoint.Win.Spread.FpScrollBarButtonCollection("BackwardLineButton,ThumbTrack,ForwardLineButton")
        Me.sprOpKind.HorizontalScrollBar.Name = ""
        FlatScrollBarRenderer1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprOpKind.HorizontalScrollBar.Renderer = FlatScrollBarRenderer1
        Me.sprOpKind.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprOpKind.Location = New System.Drawing.Point(3, 17)
        Me.sprOpKind.Name = "sprOpKind"
        Me.sprOpKind.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprOpKind_Sheet1})
        Me.sprOpKind.Size = New System.Drawing.Size(160, 184)
        Me.sprOpKind.Skin = FarPoint.Win.Spread.DefaultSpreadSkins.Office2016White
        Me.sprOpKind.TabIndex = 5
        '
        '
        '
        Me.sprOpKind.VerticalScrollBar.Buttons = New FarPoint.Win.Spread.FpScrollBarButtonCollection("BackwardLineButton,ThumbTrack,ForwardLineButton")
        Me.sprOpKind.VerticalScrollBar.Name = ""
        FlatScrollBarRenderer2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprOpKind.VerticalScrollBar.Renderer = FlatScrollBarRenderer2
        '
        'sprOpKind_Sheet1
        '
        Me.sprOpKind_Sheet1.Reset()
        Me.sprOpKind_Sheet1.SheetName = "Sheet1"
        'Formulas and custom names must be loaded with R1C1 reference style
        Me.sprOpKind_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprOpKind_Sheet1.ColumnCount = 1
        Me.sprOpKind_Sheet1.RowCount = 20
        Me.sprOpKind_Sheet1.ActiveSkin = FarPoint.Win.Spread.DefaultSkins.Default
        Me.sprOpKind_Sheet1.ColumnFooter.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprOpKind_Sheet1.ColumnFooter.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprOpKind_Sheet1.ColumnFooter.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprOpKind_Sheet1.ColumnFooter.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprOpKind_Sheet1.ColumnFooter.DefaultStyle.Locked = False
        Me.sprOpKind_Sheet1.ColumnFooter.DefaultStyle.Parent = "ColumnFooterFlatOffice2016White"
        Me.sprOpKind_Sheet1.ColumnFooter.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprOpKind_Sheet1.ColumnFooter.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprOpKind_Sheet1.ColumnFooter.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprOpKind_Sheet1.ColumnFooterSheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.sprOpKind_Sheet1.ColumnFooterSheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprOpKind_Sheet1.ColumnFooterSheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprOpKind_Sheet1.ColumnFooterSheetCornerStyle.Locked = False
        Me.sprOpKind_Sheet1.ColumnFooterSheetCornerStyle.Parent = "CornerFooterFlatOffice2016White"
        Me.sprOpKind_Sheet1.ColumnFooterSheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprOpKind_Sheet1.ColumnFooterSheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprOpKind_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "항목"
        Me.sprOpKind_Sheet1.ColumnHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprOpKind_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprOpKind_Sheet1.ColumnHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprOpKind_Sheet1.ColumnHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprOpKind_Sheet1.ColumnHeader.DefaultStyle.Locked = False
        Me.sprOpKind_Sheet1.ColumnHeader.DefaultStyle.Parent = "ColumnHeaderFlatOffice2016White"
        Me.sprOpKind_Sheet1.ColumnHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprOpKind_Sheet1.ColumnHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprOpKind_Sheet1.ColumnHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprOpKind_Sheet1.Columns.Get(0).Label = "항목"
        Me.sprOpKind_Sheet1.Columns.Get(0).Tag = "항목"
        Me.sprOpKind_Sheet1.Columns.Get(0).Width = 105.0!
        Me.sprOpKind_Sheet1.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprOpKind_Sheet1.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprOpKind_Sheet1.DefaultStyle.Locked = False
        Me.sprOpKind_Sheet1.DefaultStyle.Parent = "DataAreaDefault"
        Me.sprOpKind_Sheet1.FilterBar.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprOpKind_Sheet1.FilterBar.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprOpKind_Sheet1.FilterBar.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprOpKind_Sheet1.FilterBar.DefaultStyle.Locked = False
        Me.sprOpKind_Sheet1.FilterBar.DefaultStyle.Parent = "FilterBarFlatOffice2016White"
        Me.sprOpKind_Sheet1.FilterBar.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprOpKind_Sheet1.FilterBar.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprOpKind_Sheet1.FilterBarHeaderStyle.BackColor = System.Drawing.Color.Empty
        Me.sprOpKind_Sheet1.FilterBarHeaderStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprOpKind_Sheet1.FilterBarHeaderStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprOpKind_Sheet1.FilterBarHeaderStyle.Locked = False
        Me.sprOpKind_Sheet1.FilterBarHeaderStyle.Parent = "FilterBarHeaderFlatOffice2016White"
        Me.sprOpKind_Sheet1.FilterBarHeaderStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprOpKind_Sheet1.FilterBarHeaderStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprOpKind_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.sprOpKind_Sheet1.RowHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprOpKind_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprOpKind_Sheet1.RowHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprOpKind_Sheet1.RowHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprOpKind_Sheet1.RowHeader.DefaultStyle.Locked = False
        Me.sprOpKind_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderFlatOffice2016White"
        Me.sprOpKind_Sheet1.RowHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprOpKind_Sheet1.RowHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprOpKind_Sheet1.RowHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprOpKind_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.sprOpKind_Sheet1.SheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprOpKind_Sheet1.SheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprOpKind_Sheet1.SheetCornerStyle.Locked = False
        Me.sprOpKind_Sheet1.SheetCornerStyle.Parent = "CornerHeaderFlatOffice2016White"
        Me.sprOpKind_Sheet1.SheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprOpKind_Sheet1.SheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        'Formulas and custom names must be loaded with R1C1 reference style
        Me.sprOpKind_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'chkJiwonPrint_포트변환사용안함
        '
        Me.chkJiwonPrint_포트변환사용안함.AutoSize = True
        Me.chkJiwonPrint_포트변환사용안함.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.chkJiwonPrint_포트변환사용안함.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chkJiwonPrint_포트변환사용안함.Location = New System.Drawing.Point(492, 179)
        Me.chkJiwonPrint_포트변환사용안함.Name = "chkJiwonPrint_포트변환사용안함"
        Me.chkJiwonPrint_포트변환사용안함.Size = New System.Drawing.Size(259, 18)
        Me.chkJiwonPrint_포트변환사용안함.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.chkJiwonPrint_포트변환사용안함.TabIndex = 59
        Me.chkJiwonPrint_포트변환사용안함.Text = "지원실출력설정=>Port변환 기능 사용안함"
        '
        'GroupBox16
        '
        Me.GroupBox16.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox16.Controls.Add(Me.chk투석실)
        Me.GroupBox16.Controls.Add(Me.chk침구실)
        Me.GroupBox16.Controls.Add(Me.chk한방검사실)
        Me.GroupBox16.Controls.Add(Me.chk한방물리치료실)
        Me.GroupBox16.Controls.Add(Me.chk물리치료실)
        Me.GroupBox16.Controls.Add(Me.chk주사실)
        Me.GroupBox16.Location = New System.Drawing.Point(492, 78)
        Me.GroupBox16.Name = "GroupBox16"
        Me.GroupBox16.Size = New System.Drawing.Size(233, 94)
        Me.GroupBox16.TabIndex = 58
        Me.GroupBox16.TabStop = False
        Me.GroupBox16.Text = "대기자 진행상태 표시여부"
        '
        'chk투석실
        '
        Me.chk투석실.AutoSize = True
        '
        '
        '
        Me.chk투석실.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chk투석실.Location = New System.Drawing.Point(10, 68)
        Me.chk투석실.Name = "chk투석실"
        Me.chk투석실.Size = New System.Drawing.Size(64, 18)
        Me.chk투석실.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.chk투석실.TabIndex = 7
        Me.chk투석실.Text = "투석실"
        '
        'chk침구실
        '
        Me.chk침구실.AutoSize = True
        '
        '
        '
        Me.chk침구실.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chk침구실.Location = New System.Drawing.Point(121, 68)
        Me.chk침구실.Name = "chk침구실"
        Me.chk침구실.Size = New System.Drawing.Size(64, 18)
        Me.chk침구실.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.chk침구실.TabIndex = 6
        Me.chk침구실.Text = "침구실"
        '
        'chk한방검사실
        '
        Me.chk한방검사실.AutoSize = True
        '
        '
        '
        Me.chk한방검사실.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chk한방검사실.Location = New System.Drawing.Point(121, 44)
        Me.chk한방검사실.Name = "chk한방검사실"
        Me.chk한방검사실.Size = New System.Drawing.Size(88, 18)
        Me.chk한방검사실.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.chk한방검사실.TabIndex = 5
        Me.chk한방검사실.Text = "한방검사실"
        '
        'chk한방물리치료실
        '
        Me.chk한방물리치료실.AutoSize = True
        '
        '
        '
        Me.chk한방물리치료실.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chk한방물리치료실.Location = New System.Drawing.Point(121, 20)
        Me.chk한방물리치료실.Name = "chk한방물리치료실"
        Me.chk한방물리치료실.Size = New System.Drawing.Size(113, 18)
        Me.chk한방물리치료실.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.chk한방물리치료실.TabIndex = 4
        Me.chk한방물리치료실.Text = "한방물리치료실"
        '
        'chk물리치료실
        '
        Me.chk물리치료실.AutoSize = True
        '
        '
        '
        Me.chk물리치료실.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chk물리치료실.Location = New System.Drawing.Point(10, 44)
        Me.chk물리치료실.Name = "chk물리치료실"
        Me.chk물리치료실.Size = New System.Drawing.Size(88, 18)
        Me.chk물리치료실.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.chk물리치료실.TabIndex = 2
        Me.chk물리치료실.Text = "물리치료실"
        '
        'chk주사실
        '
        Me.chk주사실.AutoSize = True
        '
        '
        '
        Me.chk주사실.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chk주사실.Location = New System.Drawing.Point(10, 20)
        Me.chk주사실.Name = "chk주사실"
        Me.chk주사실.Size = New System.Drawing.Size(64, 18)
        Me.chk주사실.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.chk주사실.TabIndex = 1
        Me.chk주사실.Text = "주사실"
        '
        'chk검사실_결과치자동저장X
        '
        Me.chk검사실_결과치자동저장X.AutoSize = True
        Me.chk검사실_결과치자동저장X.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.chk검사실_결과치자동저장X.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chk검사실_결과치자동저장X.Location = New System.Drawing.Point(17, 102)
        Me.chk검사실_결과치자동저장X.Name = "chk검사실_결과치자동저장X"
        Me.chk검사실_결과치자동저장X.Size = New System.Drawing.Size(257, 18)
        Me.chk검사실_결과치자동저장X.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.chk검사실_결과치자동저장X.TabIndex = 67
        Me.chk검사실_결과치자동저장X.Text = "결과치 입력 시 자동 저장 기능 사용 안 함"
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
        Me.LabelX1.Location = New System.Drawing.Point(3, 0)
        Me.LabelX1.Name = "LabelX1"
        Me.LabelX1.Size = New System.Drawing.Size(88, 21)
        Me.LabelX1.Symbol = ChrW(&HF069)
        Me.LabelX1.SymbolSize = 10.0!
        Me.LabelX1.TabIndex = 68
        Me.LabelX1.Text = "약국 설정"
        '
        'chk삭제메세지모두전송
        '
        Me.chk삭제메세지모두전송.AutoSize = True
        Me.chk삭제메세지모두전송.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.chk삭제메세지모두전송.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chk삭제메세지모두전송.Location = New System.Drawing.Point(17, 27)
        Me.chk삭제메세지모두전송.Name = "chk삭제메세지모두전송"
        Me.chk삭제메세지모두전송.Size = New System.Drawing.Size(150, 18)
        Me.chk삭제메세지모두전송.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.chk삭제메세지모두전송.TabIndex = 69
        Me.chk삭제메세지모두전송.Text = "삭제 메세지 모두 전송"
        '
        'chk위탁검사저장리스트완료
        '
        Me.chk위탁검사저장리스트완료.AutoSize = True
        Me.chk위탁검사저장리스트완료.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.chk위탁검사저장리스트완료.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chk위탁검사저장리스트완료.Location = New System.Drawing.Point(169, 78)
        Me.chk위탁검사저장리스트완료.Name = "chk위탁검사저장리스트완료"
        Me.chk위탁검사저장리스트완료.Size = New System.Drawing.Size(211, 18)
        Me.chk위탁검사저장리스트완료.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.chk위탁검사저장리스트완료.TabIndex = 70
        Me.chk위탁검사저장리스트완료.Text = "위탁검사저장 - 리스트 완료 처리"
        '
        'chk안과검사환자연동
        '
        Me.chk안과검사환자연동.AutoSize = True
        Me.chk안과검사환자연동.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.chk안과검사환자연동.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chk안과검사환자연동.Location = New System.Drawing.Point(359, 330)
        Me.chk안과검사환자연동.Name = "chk안과검사환자연동"
        Me.chk안과검사환자연동.Size = New System.Drawing.Size(187, 18)
        Me.chk안과검사환자연동.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.chk안과검사환자연동.TabIndex = 71
        Me.chk안과검사환자연동.Text = "안과검사 환자연동 기능 사용"
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox1.Controls.Add(Me.txtPwd_Forum)
        Me.GroupBox1.Controls.Add(Me.txtId_Forum)
        Me.GroupBox1.Controls.Add(Me.LabelX3)
        Me.GroupBox1.Controls.Add(Me.LabelX2)
        Me.GroupBox1.Location = New System.Drawing.Point(359, 354)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(172, 69)
        Me.GroupBox1.TabIndex = 72
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Forum Viewer"
        '
        'txtPwd_Forum
        '
        '
        '
        '
        Me.txtPwd_Forum.Border.Class = "TextBoxBorder"
        Me.txtPwd_Forum.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtPwd_Forum.Location = New System.Drawing.Point(72, 41)
        Me.txtPwd_Forum.Name = "txtPwd_Forum"
        Me.txtPwd_Forum.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtPwd_Forum.PreventEnterBeep = True
        Me.txtPwd_Forum.Size = New System.Drawing.Size(86, 21)
        Me.txtPwd_Forum.TabIndex = 68
        '
        'txtId_Forum
        '
        '
        '
        '
        Me.txtId_Forum.Border.Class = "TextBoxBorder"
        Me.txtId_Forum.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtId_Forum.Location = New System.Drawing.Point(72, 17)
        Me.txtId_Forum.Name = "txtId_Forum"
        Me.txtId_Forum.PreventEnterBeep = True
        Me.txtId_Forum.Size = New System.Drawing.Size(86, 21)
        Me.txtId_Forum.TabIndex = 67
        '
        'LabelX3
        '
        Me.LabelX3.AutoSize = True
        Me.LabelX3.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelX3.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX3.ForeColor = System.Drawing.Color.MidnightBlue
        Me.LabelX3.Location = New System.Drawing.Point(13, 44)
        Me.LabelX3.Name = "LabelX3"
        Me.LabelX3.Size = New System.Drawing.Size(54, 18)
        Me.LabelX3.Symbol = ChrW(&HF069)
        Me.LabelX3.SymbolSize = 10.0!
        Me.LabelX3.TabIndex = 66
        Me.LabelX3.Text = "Pwd"
        '
        'LabelX2
        '
        Me.LabelX2.AutoSize = True
        Me.LabelX2.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelX2.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX2.ForeColor = System.Drawing.Color.MidnightBlue
        Me.LabelX2.Location = New System.Drawing.Point(13, 20)
        Me.LabelX2.Name = "LabelX2"
        Me.LabelX2.Size = New System.Drawing.Size(42, 18)
        Me.LabelX2.Symbol = ChrW(&HF069)
        Me.LabelX2.SymbolSize = 10.0!
        Me.LabelX2.TabIndex = 65
        Me.LabelX2.Text = "ID"
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox2.Controls.Add(Me.spr검사종류)
        Me.GroupBox2.Location = New System.Drawing.Point(187, 306)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(166, 204)
        Me.GroupBox2.TabIndex = 73
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "검안실 검사 종류 설정"
        '
        'spr검사종류
        '
        Me.spr검사종류.AccessibleDescription = "FpSpread1, Sheet1, Row 0, Column 0"
        Me.spr검사종류.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.spr검사종류.Dock = System.Windows.Forms.DockStyle.Fill
        Me.spr검사종류.EditModeReplace = True
        Me.spr검사종류.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.spr검사종류.Location = New System.Drawing.Point(3, 17)
        Me.spr검사종류.Name = "spr검사종류"
        Me.spr검사종류.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.spr검사종류_Sheet1})
        Me.spr검사종류.Size = New System.Drawing.Size(160, 184)
        Me.spr검사종류.Skin = FarPoint.Win.Spread.DefaultSpreadSkins.Office2016White
        Me.spr검사종류.TabIndex = 5
        '
        'spr검사종류_Sheet1
        '
        Me.spr검사종류_Sheet1.Reset()
        Me.spr검사종류_Sheet1.SheetName = "Sheet1"
        'Formulas and custom names must be loaded with R1C1 reference style
        Me.spr검사종류_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.spr검사종류_Sheet1.ColumnCount = 1
        Me.spr검사종류_Sheet1.RowCount = 20
        Me.spr검사종류_Sheet1.ActiveSkin = FarPoint.Win.Spread.DefaultSkins.Default
        Me.spr검사종류_Sheet1.ColumnFooter.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.spr검사종류_Sheet1.ColumnFooter.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.spr검사종류_Sheet1.ColumnFooter.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.spr검사종류_Sheet1.ColumnFooter.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.spr검사종류_Sheet1.ColumnFooter.DefaultStyle.Locked = False
        Me.spr검사종류_Sheet1.ColumnFooter.DefaultStyle.Parent = "ColumnFooterFlatOffice2016White"
        Me.spr검사종류_Sheet1.ColumnFooter.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.spr검사종류_Sheet1.ColumnFooter.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.spr검사종류_Sheet1.ColumnFooter.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.spr검사종류_Sheet1.ColumnFooterSheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.spr검사종류_Sheet1.ColumnFooterSheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.spr검사종류_Sheet1.ColumnFooterSheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.spr검사종류_Sheet1.ColumnFooterSheetCornerStyle.Locked = False
        Me.spr검사종류_Sheet1.ColumnFooterSheetCornerStyle.Parent = "CornerFooterFlatOffice2016White"
        Me.spr검사종류_Sheet1.ColumnFooterSheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.spr검사종류_Sheet1.ColumnFooterSheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.spr검사종류_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "검사종류"
        Me.spr검사종류_Sheet1.ColumnHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.spr검사종류_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.spr검사종류_Sheet1.ColumnHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.spr검사종류_Sheet1.ColumnHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.spr검사종류_Sheet1.ColumnHeader.DefaultStyle.Locked = False
        Me.spr검사종류_Sheet1.ColumnHeader.DefaultStyle.Parent = "ColumnHeaderFlatOffice2016White"
        Me.spr검사종류_Sheet1.ColumnHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.spr검사종류_Sheet1.ColumnHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.spr검사종류_Sheet1.ColumnHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.spr검사종류_Sheet1.Columns.Get(0).Label = "검사종류"
        Me.spr검사종류_Sheet1.Columns.Get(0).Tag = "검사종류"
        Me.spr검사종류_Sheet1.Columns.Get(0).Width = 105.0!
        Me.spr검사종류_Sheet1.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.spr검사종류_Sheet1.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.spr검사종류_Sheet1.DefaultStyle.Locked = False
        Me.spr검사종류_Sheet1.DefaultStyle.Parent = "DataAreaDefault"
        Me.spr검사종류_Sheet1.FilterBar.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.spr검사종류_Sheet1.FilterBar.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.spr검사종류_Sheet1.FilterBar.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.spr검사종류_Sheet1.FilterBar.DefaultStyle.Locked = False
        Me.spr검사종류_Sheet1.FilterBar.DefaultStyle.Parent = "FilterBarFlatOffice2016White"
        Me.spr검사종류_Sheet1.FilterBar.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.spr검사종류_Sheet1.FilterBar.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.spr검사종류_Sheet1.FilterBarHeaderStyle.BackColor = System.Drawing.Color.Empty
        Me.spr검사종류_Sheet1.FilterBarHeaderStyle.ForeColor = System.Drawing.Color.Empty
        Me.spr검사종류_Sheet1.FilterBarHeaderStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.spr검사종류_Sheet1.FilterBarHeaderStyle.Locked = False
        Me.spr검사종류_Sheet1.FilterBarHeaderStyle.Parent = "FilterBarHeaderFlatOffice2016White"
        Me.spr검사종류_Sheet1.FilterBarHeaderStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.spr검사종류_Sheet1.FilterBarHeaderStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.spr검사종류_Sheet1.Protect = True
        Me.spr검사종류_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.spr검사종류_Sheet1.RowHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.spr검사종류_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.spr검사종류_Sheet1.RowHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.spr검사종류_Sheet1.RowHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.spr검사종류_Sheet1.RowHeader.DefaultStyle.Locked = False
        Me.spr검사종류_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderFlatOffice2016White"
        Me.spr검사종류_Sheet1.RowHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.spr검사종류_Sheet1.RowHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.spr검사종류_Sheet1.RowHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.spr검사종류_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.spr검사종류_Sheet1.SheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.spr검사종류_Sheet1.SheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.spr검사종류_Sheet1.SheetCornerStyle.Locked = False
        Me.spr검사종류_Sheet1.SheetCornerStyle.Parent = "CornerHeaderFlatOffice2016White"
        Me.spr검사종류_Sheet1.SheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.spr검사종류_Sheet1.SheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        'Formulas and custom names must be loaded with R1C1 reference style
        Me.spr검사종류_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'chk검사실_저장시검자동체크
        '
        Me.chk검사실_저장시검자동체크.AutoSize = True
        Me.chk검사실_저장시검자동체크.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.chk검사실_저장시검자동체크.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chk검사실_저장시검자동체크.Location = New System.Drawing.Point(17, 126)
        Me.chk검사실_저장시검자동체크.Name = "chk검사실_저장시검자동체크"
        Me.chk검사실_저장시검자동체크.Size = New System.Drawing.Size(142, 18)
        Me.chk검사실_저장시검자동체크.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.chk검사실_저장시검자동체크.TabIndex = 74
        Me.chk검사실_저장시검자동체크.Text = "저장 시 검 자동 체크"
        '
        'userMS_지원실
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.chk검사실_저장시검자동체크)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.chk안과검사환자연동)
        Me.Controls.Add(Me.chk위탁검사저장리스트완료)
        Me.Controls.Add(Me.chk삭제메세지모두전송)
        Me.Controls.Add(Me.LabelX1)
        Me.Controls.Add(Me.chk검사실_결과치자동저장X)
        Me.Controls.Add(Me.chk주요과목저장)
        Me.Controls.Add(Me.LabelX14)
        Me.Controls.Add(Me.LabelX13)
        Me.Controls.Add(Me.chk방사선실_처리데이터)
        Me.Controls.Add(Me.LabelX12)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.txt지원실_PacsGubun)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.LabelX11)
        Me.Controls.Add(Me.txtMuliTitle)
        Me.Controls.Add(Me.chk채혈시검체크)
        Me.Controls.Add(Me.chkNotAnother)
        Me.Controls.Add(Me.LabelX10)
        Me.Controls.Add(Me.GroupBox19)
        Me.Controls.Add(Me.chkJiwonPrint_포트변환사용안함)
        Me.Controls.Add(Me.GroupBox16)
        Me.Name = "userMS_지원실"
        Me.Size = New System.Drawing.Size(762, 547)
        Me.GroupBox19.ResumeLayout(False)
        CType(Me.sprOpKind, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprOpKind_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox16.ResumeLayout(False)
        Me.GroupBox16.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        CType(Me.spr검사종류, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spr검사종류_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents chk주요과목저장 As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents LabelX14 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX13 As DevComponents.DotNetBar.LabelX
    Friend WithEvents chk방사선실_처리데이터 As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents LabelX12 As DevComponents.DotNetBar.LabelX
    Friend WithEvents Label18 As Label
    Friend WithEvents txt지원실_PacsGubun As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents Label14 As Label
    Friend WithEvents LabelX11 As DevComponents.DotNetBar.LabelX
    Friend WithEvents txtMuliTitle As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents chk채혈시검체크 As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents chkNotAnother As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents LabelX10 As DevComponents.DotNetBar.LabelX
    Friend WithEvents GroupBox19 As GroupBox
    Friend WithEvents sprOpKind As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprOpKind_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents chkJiwonPrint_포트변환사용안함 As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents GroupBox16 As GroupBox
    Friend WithEvents chk투석실 As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents chk침구실 As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents chk한방검사실 As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents chk한방물리치료실 As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents chk물리치료실 As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents chk주사실 As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents chk검사실_결과치자동저장X As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents LabelX1 As DevComponents.DotNetBar.LabelX
    Friend WithEvents chk삭제메세지모두전송 As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents chk위탁검사저장리스트완료 As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents chk안과검사환자연동 As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents txtPwd_Forum As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents txtId_Forum As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX3 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX2 As DevComponents.DotNetBar.LabelX
    Friend WithEvents GroupBox2 As GroupBox
    Friend WithEvents spr검사종류 As FarPoint.Win.Spread.FpSpread
    Friend WithEvents spr검사종류_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents chk검사실_저장시검자동체크 As DevComponents.DotNetBar.Controls.CheckBoxX
End Class
