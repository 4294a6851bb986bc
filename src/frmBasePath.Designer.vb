<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBasePath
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
        Me.lblInfo = New System.Windows.Forms.Label()
        Me.lblBasePath = New System.Windows.Forms.Label()
        Me.txtBasePath = New System.Windows.Forms.TextBox()
        Me.btnFind = New System.Windows.Forms.Button()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lblInfo
        '
        Me.lblInfo.Location = New System.Drawing.Point(12, 12)
        Me.lblInfo.Name = "lblInfo"
        Me.lblInfo.Size = New System.Drawing.Size(440, 34)
        Me.lblInfo.TabIndex = 0
        Me.lblInfo.Text = "서버의 공유폴더(SuClient.ini 가 있는 폴더)를 선택하세요." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "예) \\SERVER\eClick"
        '
        'lblBasePath
        '
        Me.lblBasePath.Location = New System.Drawing.Point(12, 56)
        Me.lblBasePath.Name = "lblBasePath"
        Me.lblBasePath.Size = New System.Drawing.Size(60, 21)
        Me.lblBasePath.TabIndex = 1
        Me.lblBasePath.Text = "공유폴더"
        Me.lblBasePath.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtBasePath
        '
        Me.txtBasePath.Location = New System.Drawing.Point(76, 56)
        Me.txtBasePath.Name = "txtBasePath"
        Me.txtBasePath.Size = New System.Drawing.Size(300, 21)
        Me.txtBasePath.TabIndex = 2
        '
        'btnFind
        '
        Me.btnFind.Location = New System.Drawing.Point(382, 55)
        Me.btnFind.Name = "btnFind"
        Me.btnFind.Size = New System.Drawing.Size(70, 23)
        Me.btnFind.TabIndex = 3
        Me.btnFind.Text = "찾아보기"
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(296, 92)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 25)
        Me.btnOK.TabIndex = 4
        Me.btnOK.Text = "확인"
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(377, 92)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 25)
        Me.btnCancel.TabIndex = 5
        Me.btnCancel.Text = "취소"
        '
        'frmBasePath
        '
        Me.AcceptButton = Me.btnOK
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(464, 129)
        Me.Controls.Add(Me.lblInfo)
        Me.Controls.Add(Me.lblBasePath)
        Me.Controls.Add(Me.txtBasePath)
        Me.Controls.Add(Me.btnFind)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnCancel)
        Me.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmBasePath"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "공유폴더 설정"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblInfo As System.Windows.Forms.Label
    Friend WithEvents lblBasePath As System.Windows.Forms.Label
    Friend WithEvents txtBasePath As System.Windows.Forms.TextBox
    Friend WithEvents btnFind As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
End Class
