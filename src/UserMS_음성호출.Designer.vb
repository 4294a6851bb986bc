<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class UserMS_음성호출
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
        Dim FlatFocusIndicatorRenderer3 As FarPoint.Win.Spread.FlatFocusIndicatorRenderer = New FarPoint.Win.Spread.FlatFocusIndicatorRenderer()
        Dim FlatScrollBarRenderer9 As FarPoint.Win.Spread.FlatScrollBarRenderer = New FarPoint.Win.Spread.FlatScrollBarRenderer()
        Dim FlatScrollBarRenderer10 As FarPoint.Win.Spread.FlatScrollBarRenderer = New FarPoint.Win.Spread.FlatScrollBarRenderer()
        Dim FlatScrollBarRenderer11 As FarPoint.Win.Spread.FlatScrollBarRenderer = New FarPoint.Win.Spread.FlatScrollBarRenderer()
        Dim FlatScrollBarRenderer12 As FarPoint.Win.Spread.FlatScrollBarRenderer = New FarPoint.Win.Spread.FlatScrollBarRenderer()
        Dim ListBoxCellType1 As FarPoint.Win.Spread.CellType.ListBoxCellType = New FarPoint.Win.Spread.CellType.ListBoxCellType()
        Me.sprJRforVC = New FarPoint.Win.Spread.FpSpread()
        Me.sprJRforVC_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprVoiceCall = New FarPoint.Win.Spread.FpSpread()
        Me.sprVoiceCall_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.btnComAdd = New DevComponents.DotNetBar.ButtonX()
        Me.txtComNum = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX4 = New DevComponents.DotNetBar.LabelX()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.줄삭제ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        CType(Me.sprJRforVC, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprJRforVC_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprVoiceCall, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprVoiceCall_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'sprJRforVC
        '
        Me.sprJRforVC.AccessibleDescription = ""
        Me.sprJRforVC.FocusRenderer = FlatFocusIndicatorRenderer3
        Me.sprJRforVC.HorizontalScrollBar.Buttons = New FarPoint.Win.Spread.FpScrollBarButtonCollection("BackwardLineButton,ThumbTrack,ForwardLineButton")
        Me.sprJRforVC.HorizontalScrollBar.Name = ""
        FlatScrollBarRenderer9.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprJRforVC.HorizontalScrollBar.Renderer = FlatScrollBarRenderer9
        Me.sprJRforVC.HorizontalScrollBar.TabIndex = 5
        Me.sprJRforVC.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprJRforVC.Location = New System.Drawing.Point(344, 48)
        Me.sprJRforVC.Name = "sprJRforVC"
        Me.sprJRforVC.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprJRforVC_Sheet1})
        Me.sprJRforVC.Size = New System.Drawing.Size(200, 243)
        Me.sprJRforVC.Skin = FarPoint.Win.Spread.DefaultSpreadSkins.Office2016White
        Me.sprJRforVC.TabIndex = 73
        Me.sprJRforVC.VerticalScrollBar.Buttons = New FarPoint.Win.Spread.FpScrollBarButtonCollection("BackwardLineButton,ThumbTrack,ForwardLineButton")
        Me.sprJRforVC.VerticalScrollBar.Name = ""
        FlatScrollBarRenderer10.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprJRforVC.VerticalScrollBar.Renderer = FlatScrollBarRenderer10
        Me.sprJRforVC.VerticalScrollBar.TabIndex = 6
        '
        'sprJRforVC_Sheet1
        '
        Me.sprJRforVC_Sheet1.Reset()
        Me.sprJRforVC_Sheet1.SheetName = "Sheet1"
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.sprJRforVC_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprJRforVC_Sheet1.ColumnCount = 2
        Me.sprJRforVC_Sheet1.RowCount = 0
        Me.sprJRforVC_Sheet1.RowHeader.ColumnCount = 0
        Me.sprJRforVC_Sheet1.ActiveColumnIndex = -1
        Me.sprJRforVC_Sheet1.ActiveRowIndex = -1
        Me.sprJRforVC_Sheet1.ColumnFooter.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprJRforVC_Sheet1.ColumnFooter.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.sprJRforVC_Sheet1.ColumnFooter.DefaultStyle.Parent = "ColumnFooterFlatOffice2016White"
        Me.sprJRforVC_Sheet1.ColumnFooter.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.sprJRforVC_Sheet1.ColumnFooterSheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprJRforVC_Sheet1.ColumnFooterSheetCornerStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.sprJRforVC_Sheet1.ColumnFooterSheetCornerStyle.Parent = "CornerFooterFlatOffice2016White"
        Me.sprJRforVC_Sheet1.ColumnFooterSheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.sprJRforVC_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "코드"
        Me.sprJRforVC_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "진료실"
        Me.sprJRforVC_Sheet1.ColumnHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprJRforVC_Sheet1.ColumnHeader.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.sprJRforVC_Sheet1.ColumnHeader.DefaultStyle.Parent = "ColumnHeaderFlatOffice2016White"
        Me.sprJRforVC_Sheet1.ColumnHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.sprJRforVC_Sheet1.Columns.Get(0).Label = "코드"
        Me.sprJRforVC_Sheet1.Columns.Get(0).Tag = "코드"
        Me.sprJRforVC_Sheet1.Columns.Get(0).Width = 36.0!
        Me.sprJRforVC_Sheet1.Columns.Get(1).Label = "진료실"
        Me.sprJRforVC_Sheet1.Columns.Get(1).Tag = "진료실"
        Me.sprJRforVC_Sheet1.Columns.Get(1).Width = 141.0!
        Me.sprJRforVC_Sheet1.FilterBar.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprJRforVC_Sheet1.FilterBar.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.sprJRforVC_Sheet1.FilterBar.DefaultStyle.Parent = "FilterBarFlatOffice2016White"
        Me.sprJRforVC_Sheet1.FilterBar.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.sprJRforVC_Sheet1.FilterBarHeaderStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprJRforVC_Sheet1.FilterBarHeaderStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.sprJRforVC_Sheet1.FilterBarHeaderStyle.Parent = "FilterBarHeaderFlatOffice2016White"
        Me.sprJRforVC_Sheet1.FilterBarHeaderStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.sprJRforVC_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.sprJRforVC_Sheet1.RowHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprJRforVC_Sheet1.RowHeader.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.sprJRforVC_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderFlatOffice2016White"
        Me.sprJRforVC_Sheet1.RowHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.sprJRforVC_Sheet1.SheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprJRforVC_Sheet1.SheetCornerStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.sprJRforVC_Sheet1.SheetCornerStyle.Parent = "CornerHeaderFlatOffice2016White"
        Me.sprJRforVC_Sheet1.SheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.sprJRforVC_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'sprVoiceCall
        '
        Me.sprVoiceCall.AccessibleDescription = ""
        Me.sprVoiceCall.FocusRenderer = FlatFocusIndicatorRenderer3
        Me.sprVoiceCall.HorizontalScrollBar.Buttons = New FarPoint.Win.Spread.FpScrollBarButtonCollection("BackwardLineButton,ThumbTrack,ForwardLineButton")
        Me.sprVoiceCall.HorizontalScrollBar.Name = ""
        FlatScrollBarRenderer11.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprVoiceCall.HorizontalScrollBar.Renderer = FlatScrollBarRenderer11
        Me.sprVoiceCall.HorizontalScrollBar.TabIndex = 5
        Me.sprVoiceCall.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprVoiceCall.Location = New System.Drawing.Point(3, 48)
        Me.sprVoiceCall.Name = "sprVoiceCall"
        Me.sprVoiceCall.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprVoiceCall_Sheet1})
        Me.sprVoiceCall.Size = New System.Drawing.Size(331, 243)
        Me.sprVoiceCall.Skin = FarPoint.Win.Spread.DefaultSpreadSkins.Office2016White
        Me.sprVoiceCall.TabIndex = 72
        Me.sprVoiceCall.VerticalScrollBar.Buttons = New FarPoint.Win.Spread.FpScrollBarButtonCollection("BackwardLineButton,ThumbTrack,ForwardLineButton")
        Me.sprVoiceCall.VerticalScrollBar.Name = ""
        FlatScrollBarRenderer12.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprVoiceCall.VerticalScrollBar.Renderer = FlatScrollBarRenderer12
        Me.sprVoiceCall.VerticalScrollBar.TabIndex = 6
        '
        'sprVoiceCall_Sheet1
        '
        Me.sprVoiceCall_Sheet1.Reset()
        Me.sprVoiceCall_Sheet1.SheetName = "Sheet1"
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.sprVoiceCall_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprVoiceCall_Sheet1.ColumnCount = 2
        Me.sprVoiceCall_Sheet1.RowCount = 0
        Me.sprVoiceCall_Sheet1.RowHeader.ColumnCount = 0
        Me.sprVoiceCall_Sheet1.ActiveColumnIndex = -1
        Me.sprVoiceCall_Sheet1.ActiveRowIndex = -1
        Me.sprVoiceCall_Sheet1.ColumnFooter.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprVoiceCall_Sheet1.ColumnFooter.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.sprVoiceCall_Sheet1.ColumnFooter.DefaultStyle.Parent = "ColumnFooterFlatOffice2016White"
        Me.sprVoiceCall_Sheet1.ColumnFooter.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.sprVoiceCall_Sheet1.ColumnFooterSheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprVoiceCall_Sheet1.ColumnFooterSheetCornerStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.sprVoiceCall_Sheet1.ColumnFooterSheetCornerStyle.Parent = "CornerFooterFlatOffice2016White"
        Me.sprVoiceCall_Sheet1.ColumnFooterSheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.sprVoiceCall_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "설정컴퓨터"
        Me.sprVoiceCall_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "진료실"
        Me.sprVoiceCall_Sheet1.ColumnHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprVoiceCall_Sheet1.ColumnHeader.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.sprVoiceCall_Sheet1.ColumnHeader.DefaultStyle.Parent = "ColumnHeaderFlatOffice2016White"
        Me.sprVoiceCall_Sheet1.ColumnHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.sprVoiceCall_Sheet1.Columns.Get(0).CellType = ListBoxCellType1
        Me.sprVoiceCall_Sheet1.Columns.Get(0).Label = "설정컴퓨터"
        Me.sprVoiceCall_Sheet1.Columns.Get(0).Tag = "설정컴퓨터"
        Me.sprVoiceCall_Sheet1.Columns.Get(0).Width = 107.0!
        Me.sprVoiceCall_Sheet1.Columns.Get(1).Label = "진료실"
        Me.sprVoiceCall_Sheet1.Columns.Get(1).Tag = "진료실"
        Me.sprVoiceCall_Sheet1.Columns.Get(1).Width = 195.0!
        Me.sprVoiceCall_Sheet1.FilterBar.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprVoiceCall_Sheet1.FilterBar.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.sprVoiceCall_Sheet1.FilterBar.DefaultStyle.Parent = "FilterBarFlatOffice2016White"
        Me.sprVoiceCall_Sheet1.FilterBar.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.sprVoiceCall_Sheet1.FilterBarHeaderStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprVoiceCall_Sheet1.FilterBarHeaderStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.sprVoiceCall_Sheet1.FilterBarHeaderStyle.Parent = "FilterBarHeaderFlatOffice2016White"
        Me.sprVoiceCall_Sheet1.FilterBarHeaderStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.sprVoiceCall_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.sprVoiceCall_Sheet1.RowHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprVoiceCall_Sheet1.RowHeader.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.sprVoiceCall_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderFlatOffice2016White"
        Me.sprVoiceCall_Sheet1.RowHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.sprVoiceCall_Sheet1.SheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprVoiceCall_Sheet1.SheetCornerStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.sprVoiceCall_Sheet1.SheetCornerStyle.Parent = "CornerHeaderFlatOffice2016White"
        Me.sprVoiceCall_Sheet1.SheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.sprVoiceCall_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'btnComAdd
        '
        Me.btnComAdd.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnComAdd.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnComAdd.BackColor = System.Drawing.SystemColors.Highlight
        Me.btnComAdd.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueOrb
        Me.btnComAdd.Location = New System.Drawing.Point(372, 3)
        Me.btnComAdd.Name = "btnComAdd"
        Me.btnComAdd.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor()
        Me.btnComAdd.Size = New System.Drawing.Size(78, 21)
        Me.btnComAdd.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnComAdd.TabIndex = 71
        Me.btnComAdd.Text = "추가"
        Me.btnComAdd.TextColor = System.Drawing.Color.White
        '
        'txtComNum
        '
        Me.txtComNum.Border.Class = "TextBoxBorder"
        Me.txtComNum.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtComNum.Location = New System.Drawing.Point(121, 3)
        Me.txtComNum.Name = "txtComNum"
        Me.txtComNum.PreventEnterBeep = True
        Me.txtComNum.Size = New System.Drawing.Size(39, 21)
        Me.txtComNum.TabIndex = 70
        '
        'LabelX4
        '
        Me.LabelX4.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelX4.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX4.Location = New System.Drawing.Point(13, 3)
        Me.LabelX4.Name = "LabelX4"
        Me.LabelX4.Size = New System.Drawing.Size(102, 23)
        Me.LabelX4.TabIndex = 69
        Me.LabelX4.Text = "설정할 컴퓨터 수"
        Me.LabelX4.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.줄삭제ToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(111, 26)
        '
        '줄삭제ToolStripMenuItem
        '
        Me.줄삭제ToolStripMenuItem.Name = "줄삭제ToolStripMenuItem"
        Me.줄삭제ToolStripMenuItem.Size = New System.Drawing.Size(110, 22)
        Me.줄삭제ToolStripMenuItem.Text = "줄삭제"
        '
        'UserMS_음성호출
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Transparent
        Me.Controls.Add(Me.sprJRforVC)
        Me.Controls.Add(Me.sprVoiceCall)
        Me.Controls.Add(Me.btnComAdd)
        Me.Controls.Add(Me.txtComNum)
        Me.Controls.Add(Me.LabelX4)
        Me.Name = "UserMS_음성호출"
        Me.Size = New System.Drawing.Size(682, 542)
        CType(Me.sprJRforVC, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprJRforVC_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprVoiceCall, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprVoiceCall_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents sprJRforVC As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprJRforVC_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents sprVoiceCall As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprVoiceCall_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents btnComAdd As DevComponents.DotNetBar.ButtonX
    Friend WithEvents txtComNum As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX4 As DevComponents.DotNetBar.LabelX
    Friend WithEvents ContextMenuStrip1 As ContextMenuStrip
    Friend WithEvents 줄삭제ToolStripMenuItem As ToolStripMenuItem
End Class
