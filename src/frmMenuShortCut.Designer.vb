<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMenuShortCut
    Inherits System.Windows.Forms.Form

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
        Me.lblProgram = New System.Windows.Forms.Label()
        Me.txtSearch = New System.Windows.Forms.TextBox()
        Me.lstProgram = New System.Windows.Forms.ListBox()
        Me.btnAdd = New System.Windows.Forms.Button()
        Me.btnRemove = New System.Windows.Forms.Button()
        Me.lblQuick = New System.Windows.Forms.Label()
        Me.lstQuick = New System.Windows.Forms.ListBox()
        Me.btnUp = New System.Windows.Forms.Button()
        Me.btnDown = New System.Windows.Forms.Button()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lblProgram
        '
        Me.lblProgram.Location = New System.Drawing.Point(12, 9)
        Me.lblProgram.Name = "lblProgram"
        Me.lblProgram.Size = New System.Drawing.Size(200, 20)
        Me.lblProgram.TabIndex = 0
        Me.lblProgram.Text = "프로그램 (검색)"
        Me.lblProgram.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtSearch
        '
        Me.txtSearch.Location = New System.Drawing.Point(12, 32)
        Me.txtSearch.Name = "txtSearch"
        Me.txtSearch.Size = New System.Drawing.Size(200, 21)
        Me.txtSearch.TabIndex = 1
        '
        'lstProgram
        '
        Me.lstProgram.IntegralHeight = False
        Me.lstProgram.Location = New System.Drawing.Point(12, 58)
        Me.lstProgram.Name = "lstProgram"
        Me.lstProgram.Size = New System.Drawing.Size(200, 300)
        Me.lstProgram.TabIndex = 2
        '
        'btnAdd
        '
        Me.btnAdd.Location = New System.Drawing.Point(220, 150)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(60, 25)
        Me.btnAdd.TabIndex = 3
        Me.btnAdd.Text = "추가 >"
        '
        'btnRemove
        '
        Me.btnRemove.Location = New System.Drawing.Point(220, 185)
        Me.btnRemove.Name = "btnRemove"
        Me.btnRemove.Size = New System.Drawing.Size(60, 25)
        Me.btnRemove.TabIndex = 4
        Me.btnRemove.Text = "< 삭제"
        '
        'lblQuick
        '
        Me.lblQuick.Location = New System.Drawing.Point(288, 9)
        Me.lblQuick.Name = "lblQuick"
        Me.lblQuick.Size = New System.Drawing.Size(200, 20)
        Me.lblQuick.TabIndex = 5
        Me.lblQuick.Text = "빠른메뉴"
        Me.lblQuick.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lstQuick
        '
        Me.lstQuick.IntegralHeight = False
        Me.lstQuick.Location = New System.Drawing.Point(288, 32)
        Me.lstQuick.Name = "lstQuick"
        Me.lstQuick.Size = New System.Drawing.Size(200, 326)
        Me.lstQuick.TabIndex = 6
        '
        'btnUp
        '
        Me.btnUp.Location = New System.Drawing.Point(494, 150)
        Me.btnUp.Name = "btnUp"
        Me.btnUp.Size = New System.Drawing.Size(30, 25)
        Me.btnUp.TabIndex = 7
        Me.btnUp.Text = "▲"
        '
        'btnDown
        '
        Me.btnDown.Location = New System.Drawing.Point(494, 185)
        Me.btnDown.Name = "btnDown"
        Me.btnDown.Size = New System.Drawing.Size(30, 25)
        Me.btnDown.TabIndex = 8
        Me.btnDown.Text = "▼"
        '
        'btnSave
        '
        Me.btnSave.Location = New System.Drawing.Point(368, 368)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(75, 25)
        Me.btnSave.TabIndex = 9
        Me.btnSave.Text = "저장"
        '
        'btnClose
        '
        Me.btnClose.Location = New System.Drawing.Point(449, 368)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 25)
        Me.btnClose.TabIndex = 10
        Me.btnClose.Text = "닫기"
        '
        'frmMenuShortCut
        '
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(536, 405)
        Me.Controls.Add(Me.lblProgram)
        Me.Controls.Add(Me.txtSearch)
        Me.Controls.Add(Me.lstProgram)
        Me.Controls.Add(Me.btnAdd)
        Me.Controls.Add(Me.btnRemove)
        Me.Controls.Add(Me.lblQuick)
        Me.Controls.Add(Me.lstQuick)
        Me.Controls.Add(Me.btnUp)
        Me.Controls.Add(Me.btnDown)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.btnClose)
        Me.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmMenuShortCut"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "빠른메뉴 편집"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblProgram As System.Windows.Forms.Label
    Friend WithEvents txtSearch As System.Windows.Forms.TextBox
    Friend WithEvents lstProgram As System.Windows.Forms.ListBox
    Friend WithEvents btnAdd As System.Windows.Forms.Button
    Friend WithEvents btnRemove As System.Windows.Forms.Button
    Friend WithEvents lblQuick As System.Windows.Forms.Label
    Friend WithEvents lstQuick As System.Windows.Forms.ListBox
    Friend WithEvents btnUp As System.Windows.Forms.Button
    Friend WithEvents btnDown As System.Windows.Forms.Button
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
End Class
