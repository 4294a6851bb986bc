' Stand-in for the maker's cspAddServiceAD library: the add-on service notice window beside the main menu, shown and closed.
Namespace Global.cspAddServiceAD

    Public Class clsAddServiceAD

        Private _frm As Form

        ''' <summary>부가서비스 안내 (이름, 설명)</summary>
        Private Shared ReadOnly Services As String(,) = {
            {"모바일 접수·예약", "환자가 앱으로 접수하고 예약합니다 (똑닥, 굿닥 연동)"},
            {"실손보험 청구", "진료비 영수증을 보험사로 바로 전송합니다"},
            {"키오스크 접수", "무인 접수기로 접수와 수납을 합니다"},
            {"통화 매니저", "걸려온 전화번호로 환자를 찾아 보여줍니다"},
            {"전자서명 패드", "동의서와 EMR 서식에 서명을 받습니다"},
            {"진료정보교류", "다른 의료기관과 진료기록을 주고받습니다"},
            {"청구 사전점검", "청구 전에 심사 기준으로 점검합니다"}
        }

        ''' <summary>
        ''' 부가서비스 안내 창을 owner(메인메뉴) 의 오른쪽 아래에 띄운다. 이미 떠 있으면 앞으로 가져온다.
        ''' </summary>
        Public Sub AddSerivceADShow(ByVal owner As Form, ByVal userId As String)
            If _frm IsNot Nothing AndAlso Not _frm.IsDisposed Then
                _frm.Activate()
                Return
            End If

            Dim frm As New Form With {
                .Text = "부가서비스 안내",
                .FormBorderStyle = FormBorderStyle.FixedToolWindow,
                .StartPosition = FormStartPosition.Manual,
                .ShowInTaskbar = False,
                .ClientSize = New Size(470, 250),
                .Font = New Font("맑은 고딕", 9.0!)
            }
            Dim lbl As New Label With {
                .Text = If(String.IsNullOrEmpty(userId), "", userId & " 님, ") & "아래 부가서비스를 이용해 보세요." & vbCrLf & "문의는 담당자에게 연락 바랍니다.",
                .Dock = DockStyle.Top, .Height = 48, .Padding = New Padding(6, 4, 6, 4)
            }
            Dim lv As New ListView With {
                .View = View.Details, .FullRowSelect = True, .HeaderStyle = ColumnHeaderStyle.Nonclickable,
                .Dock = DockStyle.Fill
            }
            lv.Columns.Add("서비스", 120)
            lv.Columns.Add("내용", 325)
            For i As Integer = 0 To Services.GetUpperBound(0)
                lv.Items.Add(New ListViewItem(New String() {Services(i, 0), Services(i, 1)}))
            Next
            Dim btnClose As New Button With {.Text = "닫기", .Dock = DockStyle.Bottom, .Height = 30}
            AddHandler btnClose.Click, Sub() frm.Close()
            frm.Controls.Add(lv)
            frm.Controls.Add(lbl)
            frm.Controls.Add(btnClose)
            frm.CancelButton = btnClose

            If owner IsNot Nothing Then
                frm.Owner = owner
                Dim r As Rectangle = owner.Bounds
                frm.Location = New Point(Math.Max(r.Left, r.Right - frm.Width - 10), Math.Max(r.Top, r.Bottom - frm.Height - 10))
            End If
            _frm = frm
            frm.Show()
        End Sub

        ''' <summary>부가서비스 안내 창이 떠 있으면 닫는다.</summary>
        Public Sub FrmAddServiceADClose()
            If _frm IsNot Nothing AndAlso Not _frm.IsDisposed Then _frm.Close()
            _frm = Nothing
        End Sub

    End Class

End Namespace
