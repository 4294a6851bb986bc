<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class UserMS병동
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
        Dim TextCellType1 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType2 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(UserMS병동))
        Me.chk바코드외용출력 = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.chk병동_채혈바코드 = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.btnNewBsDupReset = New DevComponents.DotNetBar.ButtonX()
        Me.sprNewBsDup = New FarPoint.Win.Spread.FpSpread()
        Me.sprNewBsDup_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.chk병동_수술일자 = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.chk병동_NDE = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.chk전송간호기록 = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.chk마약향정간호사사인 = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.chkHNotUsed = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.chkHEtc = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.chkHSisul = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.chkHToyak = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.chkNotUsed = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.chkMulri_bu = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.chkBangsa_bu = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.chkGumsa_bu = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.chkEtc = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.chkMulri = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.chkBangsa = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.chkGumsa = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.chkCheochi = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.chkJusa = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.chkToyak = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.cpPState6 = New DevComponents.DotNetBar.ColorPickerButton()
        Me.cpPState5 = New DevComponents.DotNetBar.ColorPickerButton()
        Me.cpPState4 = New DevComponents.DotNetBar.ColorPickerButton()
        Me.cpPState3 = New DevComponents.DotNetBar.ColorPickerButton()
        Me.cpPState2 = New DevComponents.DotNetBar.ColorPickerButton()
        Me.cpPState1 = New DevComponents.DotNetBar.ColorPickerButton()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtPState2 = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtPState3 = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtPState4 = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtPState1 = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtPState5 = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.txtPState6 = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX10 = New DevComponents.DotNetBar.LabelX()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.LabelX1 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX2 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX3 = New DevComponents.DotNetBar.LabelX()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.chkKardex이전과거력보기 = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.chk간호묶음스테이션적용 = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.chkWorkList전체검사코드 = New DevComponents.DotNetBar.Controls.CheckBoxX()
        CType(Me.sprNewBsDup, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprNewBsDup_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'chk바코드외용출력
        '
        Me.chk바코드외용출력.AutoSize = True
        Me.chk바코드외용출력.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.chk바코드외용출력.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chk바코드외용출력.Location = New System.Drawing.Point(20, 363)
        Me.chk바코드외용출력.Name = "chk바코드외용출력"
        Me.chk바코드외용출력.Size = New System.Drawing.Size(211, 18)
        Me.chk바코드외용출력.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.chk바코드외용출력.TabIndex = 47
        Me.chk바코드외용출력.Text = "투약바코드 - 외용제제 출력 설정"
        '
        'chk병동_채혈바코드
        '
        Me.chk병동_채혈바코드.AutoSize = True
        Me.chk병동_채혈바코드.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.chk병동_채혈바코드.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chk병동_채혈바코드.Location = New System.Drawing.Point(20, 339)
        Me.chk병동_채혈바코드.Name = "chk병동_채혈바코드"
        Me.chk병동_채혈바코드.Size = New System.Drawing.Size(125, 18)
        Me.chk병동_채혈바코드.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.chk병동_채혈바코드.TabIndex = 46
        Me.chk병동_채혈바코드.Text = "채혈바코드만출력"
        '
        'btnNewBsDupReset
        '
        Me.btnNewBsDupReset.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnNewBsDupReset.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueWithBackground
        Me.btnNewBsDupReset.Location = New System.Drawing.Point(498, 34)
        Me.btnNewBsDupReset.Name = "btnNewBsDupReset"
        Me.btnNewBsDupReset.Size = New System.Drawing.Size(63, 23)
        Me.btnNewBsDupReset.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.btnNewBsDupReset.TabIndex = 2
        Me.btnNewBsDupReset.Text = "기본설정"
        '
        'sprNewBsDup
        '
        Me.sprNewBsDup.AccessibleDescription = "sprNewBsDup, Sheet1, Row 0, Column 0, 항코드"
        Me.sprNewBsDup.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprNewBsDup.HorizontalScrollBar.Buttons = New FarPoint.Win.Spread.FpScrollBarButtonCollection("BackwardLineButton,ThumbTrack,ForwardLineButton")
        Me.sprNewBsDup.HorizontalScrollBar.Name = ""
        FlatScrollBarRenderer1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprNewBsDup.HorizontalScrollBar.Renderer = FlatScrollBarRenderer1
        Me.sprNewBsDup.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprNewBsDup.Location = New System.Drawing.Point(498, 67)
        Me.sprNewBsDup.Name = "sprNewBsDup"
        Me.sprNewBsDup.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprNewBsDup_Sheet1})
        Me.sprNewBsDup.Size = New System.Drawing.Size(196, 143)
        Me.sprNewBsDup.Skin = FarPoint.Win.Spread.DefaultSpreadSkins.Office2016White
        Me.sprNewBsDup.TabIndex = 0
        Me.sprNewBsDup.VerticalScrollBar.Buttons = New FarPoint.Win.Spread.FpScrollBarButtonCollection("BackwardLineButton,ThumbTrack,ForwardLineButton")
        Me.sprNewBsDup.VerticalScrollBar.Name = ""
        FlatScrollBarRenderer2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprNewBsDup.VerticalScrollBar.Renderer = FlatScrollBarRenderer2
        '
        'sprNewBsDup_Sheet1
        '
        Me.sprNewBsDup_Sheet1.Reset()
        Me.sprNewBsDup_Sheet1.SheetName = "Sheet1"
        Me.sprNewBsDup_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprNewBsDup_Sheet1.ColumnCount = 2
        Me.sprNewBsDup_Sheet1.RowCount = 21
        Me.sprNewBsDup_Sheet1.ActiveSkin = FarPoint.Win.Spread.DefaultSkins.Default
        Me.sprNewBsDup_Sheet1.Cells.Get(0, 0).Value = "항코드"
        Me.sprNewBsDup_Sheet1.Cells.Get(0, 1).Value = "01"
        Me.sprNewBsDup_Sheet1.Cells.Get(1, 0).Value = "항코드"
        Me.sprNewBsDup_Sheet1.Cells.Get(1, 1).Value = "02"
        Me.sprNewBsDup_Sheet1.Cells.Get(2, 0).Value = "항코드"
        Me.sprNewBsDup_Sheet1.Cells.Get(2, 1).Value = "03"
        Me.sprNewBsDup_Sheet1.Cells.Get(3, 0).Value = "항코드"
        Me.sprNewBsDup_Sheet1.Cells.Get(3, 1).Value = "04"
        Me.sprNewBsDup_Sheet1.Cells.Get(4, 0).Value = "항코드"
        Me.sprNewBsDup_Sheet1.Cells.Get(4, 1).Value = "05"
        Me.sprNewBsDup_Sheet1.Cells.Get(5, 0).Value = "항코드"
        Me.sprNewBsDup_Sheet1.Cells.Get(5, 1).Value = "06"
        Me.sprNewBsDup_Sheet1.Cells.Get(6, 0).Value = "항코드"
        Me.sprNewBsDup_Sheet1.Cells.Get(6, 1).Value = "07"
        Me.sprNewBsDup_Sheet1.Cells.Get(7, 0).Value = "항코드"
        Me.sprNewBsDup_Sheet1.Cells.Get(7, 1).Value = "08"
        Me.sprNewBsDup_Sheet1.Cells.Get(8, 0).Value = "항코드"
        Me.sprNewBsDup_Sheet1.Cells.Get(8, 1).Value = "09"
        Me.sprNewBsDup_Sheet1.Cells.Get(9, 0).Value = "항코드"
        Me.sprNewBsDup_Sheet1.Cells.Get(9, 1).Value = "10"
        Me.sprNewBsDup_Sheet1.Cells.Get(10, 0).Value = "항코드"
        Me.sprNewBsDup_Sheet1.Cells.Get(10, 1).Value = "11"
        Me.sprNewBsDup_Sheet1.Cells.Get(11, 0).Value = "항코드"
        Me.sprNewBsDup_Sheet1.Cells.Get(11, 1).Value = "12"
        Me.sprNewBsDup_Sheet1.Cells.Get(12, 0).Value = "항코드"
        Me.sprNewBsDup_Sheet1.Cells.Get(12, 1).Value = "13"
        Me.sprNewBsDup_Sheet1.Cells.Get(13, 0).Value = "항코드"
        Me.sprNewBsDup_Sheet1.Cells.Get(13, 1).Value = "14"
        Me.sprNewBsDup_Sheet1.Cells.Get(14, 0).Value = "항코드"
        Me.sprNewBsDup_Sheet1.Cells.Get(14, 1).Value = "15"
        Me.sprNewBsDup_Sheet1.Cells.Get(15, 0).Value = "기타"
        Me.sprNewBsDup_Sheet1.Cells.Get(15, 1).Value = "투석실처방"
        Me.sprNewBsDup_Sheet1.Cells.Get(16, 0).Value = "기타"
        Me.sprNewBsDup_Sheet1.Cells.Get(16, 1).Value = "수술실처방"
        Me.sprNewBsDup_Sheet1.Cells.Get(17, 0).Value = "기타"
        Me.sprNewBsDup_Sheet1.Cells.Get(17, 1).Value = "퇴원약"
        Me.sprNewBsDup_Sheet1.Cells.Get(18, 0).Value = "기타"
        Me.sprNewBsDup_Sheet1.Cells.Get(18, 1).Value = "지시오더"
        Me.sprNewBsDup_Sheet1.Cells.Get(19, 0).Value = "기타"
        Me.sprNewBsDup_Sheet1.Cells.Get(19, 1).Value = "지참약"
        Me.sprNewBsDup_Sheet1.Cells.Get(20, 0).Value = "기타"
        Me.sprNewBsDup_Sheet1.Cells.Get(20, 1).Value = "DC처방"
        Me.sprNewBsDup_Sheet1.ColumnFooter.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprNewBsDup_Sheet1.ColumnFooter.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprNewBsDup_Sheet1.ColumnFooter.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprNewBsDup_Sheet1.ColumnFooter.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprNewBsDup_Sheet1.ColumnFooter.DefaultStyle.Locked = False
        Me.sprNewBsDup_Sheet1.ColumnFooter.DefaultStyle.Parent = "ColumnFooterFlatOffice2016White"
        Me.sprNewBsDup_Sheet1.ColumnFooter.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.sprNewBsDup_Sheet1.ColumnFooter.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprNewBsDup_Sheet1.ColumnFooter.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprNewBsDup_Sheet1.ColumnFooterSheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.sprNewBsDup_Sheet1.ColumnFooterSheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprNewBsDup_Sheet1.ColumnFooterSheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprNewBsDup_Sheet1.ColumnFooterSheetCornerStyle.Locked = False
        Me.sprNewBsDup_Sheet1.ColumnFooterSheetCornerStyle.Parent = "CornerFooterFlatOffice2016White"
        Me.sprNewBsDup_Sheet1.ColumnFooterSheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.sprNewBsDup_Sheet1.ColumnFooterSheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprNewBsDup_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "구분"
        Me.sprNewBsDup_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Value"
        Me.sprNewBsDup_Sheet1.ColumnHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprNewBsDup_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprNewBsDup_Sheet1.ColumnHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprNewBsDup_Sheet1.ColumnHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprNewBsDup_Sheet1.ColumnHeader.DefaultStyle.Locked = False
        Me.sprNewBsDup_Sheet1.ColumnHeader.DefaultStyle.Parent = "ColumnHeaderFlatOffice2016White"
        Me.sprNewBsDup_Sheet1.ColumnHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.sprNewBsDup_Sheet1.ColumnHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprNewBsDup_Sheet1.ColumnHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprNewBsDup_Sheet1.Columns.Get(0).CellType = TextCellType1
        Me.sprNewBsDup_Sheet1.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprNewBsDup_Sheet1.Columns.Get(0).Label = "구분"
        Me.sprNewBsDup_Sheet1.Columns.Get(0).Locked = True
        Me.sprNewBsDup_Sheet1.Columns.Get(0).Tag = "구분"
        Me.sprNewBsDup_Sheet1.Columns.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Bottom
        Me.sprNewBsDup_Sheet1.Columns.Get(0).Width = 72.0!
        Me.sprNewBsDup_Sheet1.Columns.Get(1).CellType = TextCellType2
        Me.sprNewBsDup_Sheet1.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprNewBsDup_Sheet1.Columns.Get(1).Label = "Value"
        Me.sprNewBsDup_Sheet1.Columns.Get(1).Locked = True
        Me.sprNewBsDup_Sheet1.Columns.Get(1).Tag = "Value"
        Me.sprNewBsDup_Sheet1.Columns.Get(1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Bottom
        Me.sprNewBsDup_Sheet1.Columns.Get(1).Width = 70.0!
        Me.sprNewBsDup_Sheet1.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprNewBsDup_Sheet1.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprNewBsDup_Sheet1.DefaultStyle.Locked = False
        Me.sprNewBsDup_Sheet1.DefaultStyle.Parent = "DataAreaDefault"
        Me.sprNewBsDup_Sheet1.FilterBar.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprNewBsDup_Sheet1.FilterBar.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprNewBsDup_Sheet1.FilterBar.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprNewBsDup_Sheet1.FilterBar.DefaultStyle.Locked = False
        Me.sprNewBsDup_Sheet1.FilterBar.DefaultStyle.Parent = "FilterBarFlatOffice2016White"
        Me.sprNewBsDup_Sheet1.FilterBar.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.sprNewBsDup_Sheet1.FilterBar.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprNewBsDup_Sheet1.FilterBarHeaderStyle.BackColor = System.Drawing.Color.Empty
        Me.sprNewBsDup_Sheet1.FilterBarHeaderStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprNewBsDup_Sheet1.FilterBarHeaderStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprNewBsDup_Sheet1.FilterBarHeaderStyle.Locked = False
        Me.sprNewBsDup_Sheet1.FilterBarHeaderStyle.Parent = "FilterBarHeaderFlatOffice2016White"
        Me.sprNewBsDup_Sheet1.FilterBarHeaderStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.sprNewBsDup_Sheet1.FilterBarHeaderStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprNewBsDup_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.sprNewBsDup_Sheet1.RowHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprNewBsDup_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprNewBsDup_Sheet1.RowHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprNewBsDup_Sheet1.RowHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprNewBsDup_Sheet1.RowHeader.DefaultStyle.Locked = False
        Me.sprNewBsDup_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderFlatOffice2016White"
        Me.sprNewBsDup_Sheet1.RowHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.sprNewBsDup_Sheet1.RowHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprNewBsDup_Sheet1.RowHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprNewBsDup_Sheet1.Rows.Get(0).Tag = "01"
        Me.sprNewBsDup_Sheet1.Rows.Get(1).Tag = "02"
        Me.sprNewBsDup_Sheet1.Rows.Get(2).Tag = "03"
        Me.sprNewBsDup_Sheet1.Rows.Get(3).Tag = "04"
        Me.sprNewBsDup_Sheet1.Rows.Get(4).Tag = "05"
        Me.sprNewBsDup_Sheet1.Rows.Get(5).Tag = "06"
        Me.sprNewBsDup_Sheet1.Rows.Get(6).Tag = "07"
        Me.sprNewBsDup_Sheet1.Rows.Get(7).Tag = "08"
        Me.sprNewBsDup_Sheet1.Rows.Get(8).Tag = "09"
        Me.sprNewBsDup_Sheet1.Rows.Get(9).Tag = "10"
        Me.sprNewBsDup_Sheet1.Rows.Get(10).Tag = "11"
        Me.sprNewBsDup_Sheet1.Rows.Get(11).Tag = "12"
        Me.sprNewBsDup_Sheet1.Rows.Get(12).Tag = "13"
        Me.sprNewBsDup_Sheet1.Rows.Get(13).Tag = "14"
        Me.sprNewBsDup_Sheet1.Rows.Get(14).Tag = "15"
        Me.sprNewBsDup_Sheet1.Rows.Get(15).Tag = "투석실처방"
        Me.sprNewBsDup_Sheet1.Rows.Get(16).Tag = "수술실처방"
        Me.sprNewBsDup_Sheet1.Rows.Get(17).Tag = "퇴원약"
        Me.sprNewBsDup_Sheet1.Rows.Get(18).Tag = "지시오더"
        Me.sprNewBsDup_Sheet1.Rows.Get(19).Tag = "지참약"
        Me.sprNewBsDup_Sheet1.Rows.Get(20).Tag = "DC처방"
        Me.sprNewBsDup_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.sprNewBsDup_Sheet1.SheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprNewBsDup_Sheet1.SheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprNewBsDup_Sheet1.SheetCornerStyle.Locked = False
        Me.sprNewBsDup_Sheet1.SheetCornerStyle.Parent = "CornerHeaderFlatOffice2016White"
        Me.sprNewBsDup_Sheet1.SheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.sprNewBsDup_Sheet1.SheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprNewBsDup_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'chk병동_수술일자
        '
        Me.chk병동_수술일자.AutoSize = True
        Me.chk병동_수술일자.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.chk병동_수술일자.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chk병동_수술일자.Location = New System.Drawing.Point(20, 315)
        Me.chk병동_수술일자.Name = "chk병동_수술일자"
        Me.chk병동_수술일자.Size = New System.Drawing.Size(242, 18)
        Me.chk병동_수술일자.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.chk병동_수술일자.TabIndex = 44
        Me.chk병동_수술일자.Text = "입원환자리스트 수술일자 및 POD 표시"
        '
        'chk병동_NDE
        '
        Me.chk병동_NDE.AutoSize = True
        Me.chk병동_NDE.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.chk병동_NDE.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chk병동_NDE.Location = New System.Drawing.Point(20, 291)
        Me.chk병동_NDE.Name = "chk병동_NDE"
        Me.chk병동_NDE.Size = New System.Drawing.Size(224, 18)
        Me.chk병동_NDE.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.chk병동_NDE.TabIndex = 43
        Me.chk병동_NDE.Text = "간호시간순서 변경 D,E,N => N,D,E"
        '
        'chk전송간호기록
        '
        Me.chk전송간호기록.AutoSize = True
        Me.chk전송간호기록.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.chk전송간호기록.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chk전송간호기록.Location = New System.Drawing.Point(20, 267)
        Me.chk전송간호기록.Name = "chk전송간호기록"
        Me.chk전송간호기록.Size = New System.Drawing.Size(154, 18)
        Me.chk전송간호기록.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.chk전송간호기록.TabIndex = 40
        Me.chk전송간호기록.Text = "전송간호기록 항상보기"
        '
        'chk마약향정간호사사인
        '
        Me.chk마약향정간호사사인.AutoSize = True
        Me.chk마약향정간호사사인.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.chk마약향정간호사사인.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chk마약향정간호사사인.Location = New System.Drawing.Point(20, 243)
        Me.chk마약향정간호사사인.Name = "chk마약향정간호사사인"
        Me.chk마약향정간호사사인.Size = New System.Drawing.Size(402, 18)
        Me.chk마약향정간호사사인.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.chk마약향정간호사사인.TabIndex = 39
        Me.chk마약향정간호사사인.Text = "마약/향정 출력 => 간호사 사인 추가 (병동 들어갈때 사인으로 적용)"
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox2.Controls.Add(Me.chkHNotUsed)
        Me.GroupBox2.Controls.Add(Me.chkHEtc)
        Me.GroupBox2.Controls.Add(Me.chkHSisul)
        Me.GroupBox2.Controls.Add(Me.chkHToyak)
        Me.GroupBox2.Location = New System.Drawing.Point(390, 26)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(88, 184)
        Me.GroupBox2.TabIndex = 3
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "한방"
        '
        'chkHNotUsed
        '
        Me.chkHNotUsed.AutoSize = True
        '
        '
        '
        Me.chkHNotUsed.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chkHNotUsed.Location = New System.Drawing.Point(6, 92)
        Me.chkHNotUsed.Name = "chkHNotUsed"
        Me.chkHNotUsed.Size = New System.Drawing.Size(76, 18)
        Me.chkHNotUsed.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.chkHNotUsed.TabIndex = 12
        Me.chkHNotUsed.Text = "사용안함"
        '
        'chkHEtc
        '
        Me.chkHEtc.AutoSize = True
        '
        '
        '
        Me.chkHEtc.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chkHEtc.Checked = True
        Me.chkHEtc.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkHEtc.CheckValue = "Y"
        Me.chkHEtc.Location = New System.Drawing.Point(6, 68)
        Me.chkHEtc.Name = "chkHEtc"
        Me.chkHEtc.Size = New System.Drawing.Size(51, 18)
        Me.chkHEtc.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.chkHEtc.TabIndex = 7
        Me.chkHEtc.Text = "기타"
        '
        'chkHSisul
        '
        Me.chkHSisul.AutoSize = True
        '
        '
        '
        Me.chkHSisul.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chkHSisul.Checked = True
        Me.chkHSisul.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkHSisul.CheckValue = "Y"
        Me.chkHSisul.Location = New System.Drawing.Point(6, 44)
        Me.chkHSisul.Name = "chkHSisul"
        Me.chkHSisul.Size = New System.Drawing.Size(51, 18)
        Me.chkHSisul.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.chkHSisul.TabIndex = 3
        Me.chkHSisul.Text = "시술"
        '
        'chkHToyak
        '
        Me.chkHToyak.AutoSize = True
        '
        '
        '
        Me.chkHToyak.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chkHToyak.Checked = True
        Me.chkHToyak.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkHToyak.CheckValue = "Y"
        Me.chkHToyak.Location = New System.Drawing.Point(6, 20)
        Me.chkHToyak.Name = "chkHToyak"
        Me.chkHToyak.Size = New System.Drawing.Size(51, 18)
        Me.chkHToyak.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.chkHToyak.TabIndex = 2
        Me.chkHToyak.Text = "투약"
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox1.Controls.Add(Me.chkNotUsed)
        Me.GroupBox1.Controls.Add(Me.chkMulri_bu)
        Me.GroupBox1.Controls.Add(Me.chkBangsa_bu)
        Me.GroupBox1.Controls.Add(Me.Label15)
        Me.GroupBox1.Controls.Add(Me.chkGumsa_bu)
        Me.GroupBox1.Controls.Add(Me.chkEtc)
        Me.GroupBox1.Controls.Add(Me.chkMulri)
        Me.GroupBox1.Controls.Add(Me.chkBangsa)
        Me.GroupBox1.Controls.Add(Me.chkGumsa)
        Me.GroupBox1.Controls.Add(Me.chkCheochi)
        Me.GroupBox1.Controls.Add(Me.chkJusa)
        Me.GroupBox1.Controls.Add(Me.chkToyak)
        Me.GroupBox1.Location = New System.Drawing.Point(218, 26)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(166, 184)
        Me.GroupBox1.TabIndex = 2
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "양방"
        '
        'chkNotUsed
        '
        Me.chkNotUsed.AutoSize = True
        '
        '
        '
        Me.chkNotUsed.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chkNotUsed.Location = New System.Drawing.Point(86, 20)
        Me.chkNotUsed.Name = "chkNotUsed"
        Me.chkNotUsed.Size = New System.Drawing.Size(76, 18)
        Me.chkNotUsed.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.chkNotUsed.TabIndex = 11
        Me.chkNotUsed.Text = "사용안함"
        '
        'chkMulri_bu
        '
        Me.chkMulri_bu.AutoSize = True
        '
        '
        '
        Me.chkMulri_bu.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chkMulri_bu.Location = New System.Drawing.Point(86, 140)
        Me.chkMulri_bu.Name = "chkMulri_bu"
        Me.chkMulri_bu.Size = New System.Drawing.Size(51, 18)
        Me.chkMulri_bu.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.chkMulri_bu.TabIndex = 10
        Me.chkMulri_bu.Text = "제외"
        '
        'chkBangsa_bu
        '
        Me.chkBangsa_bu.AutoSize = True
        '
        '
        '
        Me.chkBangsa_bu.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chkBangsa_bu.Location = New System.Drawing.Point(86, 116)
        Me.chkBangsa_bu.Name = "chkBangsa_bu"
        Me.chkBangsa_bu.Size = New System.Drawing.Size(51, 18)
        Me.chkBangsa_bu.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.chkBangsa_bu.TabIndex = 9
        Me.chkBangsa_bu.Text = "제외"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("굴림", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label15.Location = New System.Drawing.Point(83, 73)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(77, 13)
        Me.Label15.TabIndex = 8
        Me.Label15.Text = "부서코드만"
        '
        'chkGumsa_bu
        '
        Me.chkGumsa_bu.AutoSize = True
        '
        '
        '
        Me.chkGumsa_bu.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chkGumsa_bu.Location = New System.Drawing.Point(86, 92)
        Me.chkGumsa_bu.Name = "chkGumsa_bu"
        Me.chkGumsa_bu.Size = New System.Drawing.Size(51, 18)
        Me.chkGumsa_bu.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.chkGumsa_bu.TabIndex = 7
        Me.chkGumsa_bu.Text = "제외"
        '
        'chkEtc
        '
        Me.chkEtc.AutoSize = True
        '
        '
        '
        Me.chkEtc.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chkEtc.Checked = True
        Me.chkEtc.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkEtc.CheckValue = "Y"
        Me.chkEtc.Location = New System.Drawing.Point(6, 164)
        Me.chkEtc.Name = "chkEtc"
        Me.chkEtc.Size = New System.Drawing.Size(51, 18)
        Me.chkEtc.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.chkEtc.TabIndex = 6
        Me.chkEtc.Text = "기타"
        '
        'chkMulri
        '
        Me.chkMulri.AutoSize = True
        '
        '
        '
        Me.chkMulri.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chkMulri.Checked = True
        Me.chkMulri.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkMulri.CheckValue = "Y"
        Me.chkMulri.Location = New System.Drawing.Point(6, 140)
        Me.chkMulri.Name = "chkMulri"
        Me.chkMulri.Size = New System.Drawing.Size(76, 18)
        Me.chkMulri.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.chkMulri.TabIndex = 5
        Me.chkMulri.Text = "물리치료"
        '
        'chkBangsa
        '
        Me.chkBangsa.AutoSize = True
        '
        '
        '
        Me.chkBangsa.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chkBangsa.Checked = True
        Me.chkBangsa.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkBangsa.CheckValue = "Y"
        Me.chkBangsa.Location = New System.Drawing.Point(6, 116)
        Me.chkBangsa.Name = "chkBangsa"
        Me.chkBangsa.Size = New System.Drawing.Size(64, 18)
        Me.chkBangsa.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.chkBangsa.TabIndex = 4
        Me.chkBangsa.Text = "방사선"
        '
        'chkGumsa
        '
        Me.chkGumsa.AutoSize = True
        '
        '
        '
        Me.chkGumsa.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chkGumsa.Checked = True
        Me.chkGumsa.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkGumsa.CheckValue = "Y"
        Me.chkGumsa.Location = New System.Drawing.Point(6, 92)
        Me.chkGumsa.Name = "chkGumsa"
        Me.chkGumsa.Size = New System.Drawing.Size(51, 18)
        Me.chkGumsa.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.chkGumsa.TabIndex = 3
        Me.chkGumsa.Text = "검사"
        '
        'chkCheochi
        '
        Me.chkCheochi.AutoSize = True
        '
        '
        '
        Me.chkCheochi.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chkCheochi.Checked = True
        Me.chkCheochi.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkCheochi.CheckValue = "Y"
        Me.chkCheochi.Location = New System.Drawing.Point(6, 68)
        Me.chkCheochi.Name = "chkCheochi"
        Me.chkCheochi.Size = New System.Drawing.Size(51, 18)
        Me.chkCheochi.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.chkCheochi.TabIndex = 2
        Me.chkCheochi.Text = "처치"
        '
        'chkJusa
        '
        Me.chkJusa.AutoSize = True
        '
        '
        '
        Me.chkJusa.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chkJusa.Checked = True
        Me.chkJusa.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkJusa.CheckValue = "Y"
        Me.chkJusa.Location = New System.Drawing.Point(6, 44)
        Me.chkJusa.Name = "chkJusa"
        Me.chkJusa.Size = New System.Drawing.Size(51, 18)
        Me.chkJusa.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.chkJusa.TabIndex = 1
        Me.chkJusa.Text = "주사"
        '
        'chkToyak
        '
        Me.chkToyak.AutoSize = True
        '
        '
        '
        Me.chkToyak.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chkToyak.Checked = True
        Me.chkToyak.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkToyak.CheckValue = "Y"
        Me.chkToyak.Location = New System.Drawing.Point(6, 20)
        Me.chkToyak.Name = "chkToyak"
        Me.chkToyak.Size = New System.Drawing.Size(51, 18)
        Me.chkToyak.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.chkToyak.TabIndex = 0
        Me.chkToyak.Text = "투약"
        '
        'cpPState6
        '
        Me.cpPState6.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.cpPState6.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueWithBackground
        Me.cpPState6.Image = CType(resources.GetObject("cpPState6.Image"), System.Drawing.Image)
        Me.cpPState6.Location = New System.Drawing.Point(124, 145)
        Me.cpPState6.Name = "cpPState6"
        Me.cpPState6.SelectedColorImageRectangle = New System.Drawing.Rectangle(2, 2, 12, 12)
        Me.cpPState6.Size = New System.Drawing.Size(37, 21)
        Me.cpPState6.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.cpPState6.TabIndex = 35
        '
        'cpPState5
        '
        Me.cpPState5.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.cpPState5.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueWithBackground
        Me.cpPState5.Image = CType(resources.GetObject("cpPState5.Image"), System.Drawing.Image)
        Me.cpPState5.Location = New System.Drawing.Point(124, 118)
        Me.cpPState5.Name = "cpPState5"
        Me.cpPState5.SelectedColorImageRectangle = New System.Drawing.Rectangle(2, 2, 12, 12)
        Me.cpPState5.Size = New System.Drawing.Size(37, 21)
        Me.cpPState5.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.cpPState5.TabIndex = 34
        '
        'cpPState4
        '
        Me.cpPState4.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.cpPState4.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueWithBackground
        Me.cpPState4.Image = CType(resources.GetObject("cpPState4.Image"), System.Drawing.Image)
        Me.cpPState4.Location = New System.Drawing.Point(124, 91)
        Me.cpPState4.Name = "cpPState4"
        Me.cpPState4.SelectedColorImageRectangle = New System.Drawing.Rectangle(2, 2, 12, 12)
        Me.cpPState4.Size = New System.Drawing.Size(37, 21)
        Me.cpPState4.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.cpPState4.TabIndex = 33
        '
        'cpPState3
        '
        Me.cpPState3.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.cpPState3.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueWithBackground
        Me.cpPState3.Image = CType(resources.GetObject("cpPState3.Image"), System.Drawing.Image)
        Me.cpPState3.Location = New System.Drawing.Point(124, 64)
        Me.cpPState3.Name = "cpPState3"
        Me.cpPState3.SelectedColorImageRectangle = New System.Drawing.Rectangle(2, 2, 12, 12)
        Me.cpPState3.Size = New System.Drawing.Size(37, 21)
        Me.cpPState3.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.cpPState3.TabIndex = 32
        '
        'cpPState2
        '
        Me.cpPState2.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.cpPState2.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueWithBackground
        Me.cpPState2.Image = CType(resources.GetObject("cpPState2.Image"), System.Drawing.Image)
        Me.cpPState2.Location = New System.Drawing.Point(124, 37)
        Me.cpPState2.Name = "cpPState2"
        Me.cpPState2.SelectedColorImageRectangle = New System.Drawing.Rectangle(2, 2, 12, 12)
        Me.cpPState2.Size = New System.Drawing.Size(37, 21)
        Me.cpPState2.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.cpPState2.TabIndex = 31
        '
        'cpPState1
        '
        Me.cpPState1.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.cpPState1.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueWithBackground
        Me.cpPState1.Image = CType(resources.GetObject("cpPState1.Image"), System.Drawing.Image)
        Me.cpPState1.Location = New System.Drawing.Point(124, 10)
        Me.cpPState1.Name = "cpPState1"
        Me.cpPState1.SelectedColorImageRectangle = New System.Drawing.Rectangle(2, 2, 12, 12)
        Me.cpPState1.Size = New System.Drawing.Size(37, 21)
        Me.cpPState1.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.cpPState1.TabIndex = 30
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(5, 14)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(11, 12)
        Me.Label1.TabIndex = 24
        Me.Label1.Text = "1"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Location = New System.Drawing.Point(5, 149)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(11, 12)
        Me.Label6.TabIndex = 29
        Me.Label6.Text = "6"
        '
        'txtPState2
        '
        '
        '
        '
        Me.txtPState2.Border.Class = "TextBoxBorder"
        Me.txtPState2.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtPState2.Location = New System.Drawing.Point(22, 37)
        Me.txtPState2.Name = "txtPState2"
        Me.txtPState2.PreventEnterBeep = True
        Me.txtPState2.Size = New System.Drawing.Size(100, 21)
        Me.txtPState2.TabIndex = 19
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Location = New System.Drawing.Point(5, 122)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(11, 12)
        Me.Label5.TabIndex = 28
        Me.Label5.Text = "5"
        '
        'txtPState3
        '
        '
        '
        '
        Me.txtPState3.Border.Class = "TextBoxBorder"
        Me.txtPState3.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtPState3.Location = New System.Drawing.Point(22, 64)
        Me.txtPState3.Name = "txtPState3"
        Me.txtPState3.PreventEnterBeep = True
        Me.txtPState3.Size = New System.Drawing.Size(100, 21)
        Me.txtPState3.TabIndex = 20
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Location = New System.Drawing.Point(5, 95)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(11, 12)
        Me.Label4.TabIndex = 27
        Me.Label4.Text = "4"
        '
        'txtPState4
        '
        '
        '
        '
        Me.txtPState4.Border.Class = "TextBoxBorder"
        Me.txtPState4.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtPState4.Location = New System.Drawing.Point(22, 91)
        Me.txtPState4.Name = "txtPState4"
        Me.txtPState4.PreventEnterBeep = True
        Me.txtPState4.Size = New System.Drawing.Size(100, 21)
        Me.txtPState4.TabIndex = 21
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Location = New System.Drawing.Point(5, 68)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(11, 12)
        Me.Label3.TabIndex = 26
        Me.Label3.Text = "3"
        '
        'txtPState1
        '
        '
        '
        '
        Me.txtPState1.Border.Class = "TextBoxBorder"
        Me.txtPState1.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtPState1.Location = New System.Drawing.Point(22, 10)
        Me.txtPState1.Name = "txtPState1"
        Me.txtPState1.PreventEnterBeep = True
        Me.txtPState1.Size = New System.Drawing.Size(100, 21)
        Me.txtPState1.TabIndex = 18
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Location = New System.Drawing.Point(5, 41)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(11, 12)
        Me.Label2.TabIndex = 25
        Me.Label2.Text = "2"
        '
        'txtPState5
        '
        '
        '
        '
        Me.txtPState5.Border.Class = "TextBoxBorder"
        Me.txtPState5.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtPState5.Location = New System.Drawing.Point(22, 118)
        Me.txtPState5.Name = "txtPState5"
        Me.txtPState5.PreventEnterBeep = True
        Me.txtPState5.Size = New System.Drawing.Size(100, 21)
        Me.txtPState5.TabIndex = 22
        '
        'txtPState6
        '
        '
        '
        '
        Me.txtPState6.Border.Class = "TextBoxBorder"
        Me.txtPState6.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtPState6.Location = New System.Drawing.Point(22, 145)
        Me.txtPState6.Name = "txtPState6"
        Me.txtPState6.PreventEnterBeep = True
        Me.txtPState6.Size = New System.Drawing.Size(100, 21)
        Me.txtPState6.TabIndex = 23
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
        Me.LabelX10.Size = New System.Drawing.Size(115, 21)
        Me.LabelX10.Symbol = "" & Global.Microsoft.VisualBasic.ChrW(61545)
        Me.LabelX10.SymbolSize = 10.0!
        Me.LabelX10.TabIndex = 63
        Me.LabelX10.Text = "환자정보 설정"
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.cpPState6)
        Me.Panel1.Controls.Add(Me.txtPState1)
        Me.Panel1.Controls.Add(Me.cpPState5)
        Me.Panel1.Controls.Add(Me.txtPState6)
        Me.Panel1.Controls.Add(Me.cpPState4)
        Me.Panel1.Controls.Add(Me.txtPState5)
        Me.Panel1.Controls.Add(Me.cpPState3)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.cpPState2)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.cpPState1)
        Me.Panel1.Controls.Add(Me.txtPState4)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Controls.Add(Me.txtPState3)
        Me.Panel1.Controls.Add(Me.txtPState2)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Location = New System.Drawing.Point(20, 34)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(169, 176)
        Me.Panel1.TabIndex = 64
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
        Me.LabelX1.Location = New System.Drawing.Point(210, 3)
        Me.LabelX1.Name = "LabelX1"
        Me.LabelX1.Size = New System.Drawing.Size(88, 21)
        Me.LabelX1.Symbol = "" & Global.Microsoft.VisualBasic.ChrW(61545)
        Me.LabelX1.SymbolSize = 10.0!
        Me.LabelX1.TabIndex = 65
        Me.LabelX1.Text = "액팅 설정"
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
        Me.LabelX2.Location = New System.Drawing.Point(484, 3)
        Me.LabelX2.Name = "LabelX2"
        Me.LabelX2.Size = New System.Drawing.Size(223, 21)
        Me.LabelX2.Symbol = "" & Global.Microsoft.VisualBasic.ChrW(61545)
        Me.LabelX2.SymbolSize = 10.0!
        Me.LabelX2.TabIndex = 66
        Me.LabelX2.Text = "신병동 전체내역 목록 순서 설정"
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
        Me.LabelX3.Location = New System.Drawing.Point(3, 216)
        Me.LabelX3.Name = "LabelX3"
        Me.LabelX3.Size = New System.Drawing.Size(88, 21)
        Me.LabelX3.Symbol = "" & Global.Microsoft.VisualBasic.ChrW(61545)
        Me.LabelX3.SymbolSize = 10.0!
        Me.LabelX3.TabIndex = 67
        Me.LabelX3.Text = "기타 설정"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(569, 39)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(125, 12)
        Me.Label21.TabIndex = 68
        Me.Label21.Text = "※ Alt + 위아래 방향키"
        '
        'chkKardex이전과거력보기
        '
        Me.chkKardex이전과거력보기.AutoSize = True
        Me.chkKardex이전과거력보기.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.chkKardex이전과거력보기.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chkKardex이전과거력보기.Location = New System.Drawing.Point(20, 387)
        Me.chkKardex이전과거력보기.Name = "chkKardex이전과거력보기"
        Me.chkKardex이전과거력보기.Size = New System.Drawing.Size(165, 18)
        Me.chkKardex이전과거력보기.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.chkKardex이전과거력보기.TabIndex = 69
        Me.chkKardex이전과거력보기.Text = "Kardex 이전 과거력 보기"
        '
        'chk간호묶음스테이션적용
        '
        Me.chk간호묶음스테이션적용.AutoSize = True
        Me.chk간호묶음스테이션적용.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.chk간호묶음스테이션적용.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chk간호묶음스테이션적용.Location = New System.Drawing.Point(20, 411)
        Me.chk간호묶음스테이션적용.Name = "chk간호묶음스테이션적용"
        Me.chk간호묶음스테이션적용.Size = New System.Drawing.Size(158, 18)
        Me.chk간호묶음스테이션적용.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.chk간호묶음스테이션적용.TabIndex = 70
        Me.chk간호묶음스테이션적용.Text = "간호묶음 스테이션 적용"
        '
        'chkWorkList전체검사코드
        '
        Me.chkWorkList전체검사코드.AutoSize = True
        Me.chkWorkList전체검사코드.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.chkWorkList전체검사코드.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chkWorkList전체검사코드.Location = New System.Drawing.Point(428, 243)
        Me.chkWorkList전체검사코드.Name = "chkWorkList전체코드"
        Me.chkWorkList전체검사코드.Size = New System.Drawing.Size(191, 18)
        Me.chkWorkList전체검사코드.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.chkWorkList전체검사코드.TabIndex = 71
        Me.chkWorkList전체검사코드.Text = "WorkList 전체 검사 코드 보기"
        '
        'UserMS병동
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.chkWorkList전체검사코드)
        Me.Controls.Add(Me.chk간호묶음스테이션적용)
        Me.Controls.Add(Me.chkKardex이전과거력보기)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.LabelX3)
        Me.Controls.Add(Me.btnNewBsDupReset)
        Me.Controls.Add(Me.LabelX2)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.sprNewBsDup)
        Me.Controls.Add(Me.LabelX1)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.LabelX10)
        Me.Controls.Add(Me.chk바코드외용출력)
        Me.Controls.Add(Me.chk병동_채혈바코드)
        Me.Controls.Add(Me.chk병동_수술일자)
        Me.Controls.Add(Me.chk병동_NDE)
        Me.Controls.Add(Me.chk전송간호기록)
        Me.Controls.Add(Me.chk마약향정간호사사인)
        Me.Name = "UserMS병동"
        Me.Size = New System.Drawing.Size(723, 462)
        CType(Me.sprNewBsDup, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprNewBsDup_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents chk바코드외용출력 As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents chk병동_채혈바코드 As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents btnNewBsDupReset As DevComponents.DotNetBar.ButtonX
    Friend WithEvents sprNewBsDup As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprNewBsDup_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents chk병동_수술일자 As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents chk병동_NDE As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents chk전송간호기록 As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents chk마약향정간호사사인 As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents chkHEtc As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents chkHSisul As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents chkHToyak As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents chkMulri_bu As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents chkBangsa_bu As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents chkGumsa_bu As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents chkEtc As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents chkMulri As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents chkBangsa As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents chkGumsa As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents chkCheochi As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents chkJusa As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents chkToyak As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents cpPState6 As DevComponents.DotNetBar.ColorPickerButton
    Friend WithEvents cpPState5 As DevComponents.DotNetBar.ColorPickerButton
    Friend WithEvents cpPState4 As DevComponents.DotNetBar.ColorPickerButton
    Friend WithEvents cpPState3 As DevComponents.DotNetBar.ColorPickerButton
    Friend WithEvents cpPState2 As DevComponents.DotNetBar.ColorPickerButton
    Friend WithEvents cpPState1 As DevComponents.DotNetBar.ColorPickerButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtPState2 As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtPState3 As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtPState4 As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtPState1 As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtPState5 As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents txtPState6 As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX10 As DevComponents.DotNetBar.LabelX
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents LabelX1 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX2 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX3 As DevComponents.DotNetBar.LabelX
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents chkKardex이전과거력보기 As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents chk간호묶음스테이션적용 As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents chkHNotUsed As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents chkNotUsed As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents chkWorkList전체검사코드 As DevComponents.DotNetBar.Controls.CheckBoxX
End Class
