' Stand-in for the maker's login library: the login dialog (ID and password) that LogIn shows.
Namespace Global.cspLogin

    ''' <summary>
    ''' 로그인 창. [로그인] 을 누르면 Check(아이디, 비밀번호) 를 부르고, 그 결과가 오류 문구면
    ''' 메시지를 보인 뒤 창은 그대로 남는다 (비밀번호를 지우고 다시 입력받는다). Nothing 이면 OK 로 닫힌다.
    ''' </summary>
    Friend Class frmLogin
        Inherits Form

        Private ReadOnly txtID As New TextBox
        Private ReadOnly txtPW As New TextBox
        Private ReadOnly btnOK As New Button
        Private ReadOnly btnCancel As New Button
        Private ReadOnly _check As Func(Of String, String, String)

        Public Sub New(ByVal program As String, ByVal mode As Integer, ByVal id As String, ByVal tablet As Boolean,
                       ByVal hospital As String, ByVal check As Func(Of String, String, String))
            _check = check
            Dim scale As Single = If(tablet, 1.6!, 1.0!)
            Me.Font = New Font("맑은 고딕", 9.0! * scale)
            Me.Text = If(mode = 2, "로그인", "다시 로그인") & If(String.IsNullOrEmpty(program), "", " - " & program)
            Me.FormBorderStyle = FormBorderStyle.FixedDialog
            Me.MaximizeBox = False
            Me.MinimizeBox = False
            Me.StartPosition = FormStartPosition.CenterScreen
            Me.ShowInTaskbar = True
            Me.TopMost = True
            Me.ClientSize = New Size(CInt(320 * scale), CInt(170 * scale))
            Me.BackColor = Color.FromArgb(228, 235, 241)

            Dim lblTitle As New Label With {
                .Text = If(String.IsNullOrEmpty(hospital), "사용자 로그인", hospital),
                .Font = New Font("맑은 고딕", 11.0! * scale, FontStyle.Bold),
                .Location = New Point(CInt(16 * scale), CInt(12 * scale)), .AutoSize = True
            }
            Dim lblID As New Label With {.Text = "아이디", .Location = New Point(CInt(20 * scale), CInt(52 * scale)), .AutoSize = True}
            Dim lblPW As New Label With {.Text = "비밀번호", .Location = New Point(CInt(20 * scale), CInt(86 * scale)), .AutoSize = True}
            txtID.Location = New Point(CInt(100 * scale), CInt(48 * scale))
            txtID.Size = New Size(CInt(200 * scale), CInt(24 * scale))
            txtID.CharacterCasing = CharacterCasing.Upper
            txtID.Text = If(id, "")
            txtPW.Location = New Point(CInt(100 * scale), CInt(82 * scale))
            txtPW.Size = New Size(CInt(200 * scale), CInt(24 * scale))
            txtPW.UseSystemPasswordChar = True
            btnOK.Text = "로그인"
            btnOK.Location = New Point(CInt(100 * scale), CInt(124 * scale))
            btnOK.Size = New Size(CInt(95 * scale), CInt(32 * scale))
            btnCancel.Text = "취소"
            btnCancel.Location = New Point(CInt(205 * scale), CInt(124 * scale))
            btnCancel.Size = New Size(CInt(95 * scale), CInt(32 * scale))
            btnCancel.DialogResult = DialogResult.Cancel

            Me.Controls.AddRange(New Control() {lblTitle, lblID, txtID, lblPW, txtPW, btnOK, btnCancel})
            Me.AcceptButton = btnOK
            Me.CancelButton = btnCancel
            AddHandler btnOK.Click, AddressOf btnOK_Click
            AddHandler Me.Shown, Sub()
                                     If txtID.Text = "" Then txtID.Focus() Else txtPW.Focus()
                                 End Sub
        End Sub

        Private Sub btnOK_Click(sender As Object, e As EventArgs)
            If txtID.Text.Trim() = "" Then
                MessageBox.Show(Me, "아이디를 입력하세요.", "로그인", MessageBoxButtons.OK, MessageBoxIcon.Information)
                txtID.Focus()
                Return
            End If
            Dim err As String = _check(txtID.Text.Trim(), txtPW.Text)
            If err IsNot Nothing Then
                MessageBox.Show(Me, err, "로그인", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                txtPW.Text = ""
                txtPW.Focus()
                Return
            End If
            Me.DialogResult = DialogResult.OK
            Me.Close()
        End Sub

    End Class

End Namespace
