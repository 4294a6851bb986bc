' Stand-in for the maker's login library Alert: the small notice window for received memos (0) and reading requests (1).
Namespace Global.cspLogin

    ''' <summary>
    ''' 알림 창. New Alert(0) = 전달받은 쪽지, New Alert(1) = 판독요청.
    ''' 종류마다 창은 하나: Show 는 없으면 화면 오른쪽 아래에 띄우고, Close 는 떠 있는 창을 닫는다.
    ''' </summary>
    Public Class Alert

        Private Shared ReadOnly _shown As New Dictionary(Of Integer, Form)
        Private ReadOnly _kind As Integer

        Public Sub New(ByVal kind As Integer)
            _kind = kind
        End Sub

        Private ReadOnly Property Current As Form
            Get
                Dim f As Form = Nothing
                If _shown.TryGetValue(_kind, f) AndAlso f IsNot Nothing AndAlso Not f.IsDisposed Then Return f
                Return Nothing
            End Get
        End Property

        ''' <summary>이 종류의 알림 창이 대화상자(모달)로 떠 있으면 True. 알림만 떠 있을 때는 False (타이머가 닫을 수 있다).</summary>
        Public ReadOnly Property IsShownDialogForm As Boolean
            Get
                Dim f As Form = Current
                Return f IsNot Nothing AndAlso f.Visible AndAlso f.Modal
            End Get
        End Property

        ''' <summary>알림 창을 띄운다 (이미 떠 있으면 그대로 둔다).</summary>
        Public Sub Show()
            If Current IsNot Nothing Then
                If Not Current.Visible Then Current.Show()
                Return
            End If

            Dim title As String = If(_kind = 1, "판독요청", "쪽지")
            Dim text As String = If(_kind = 1, "오늘 들어온 판독요청이 있습니다." & vbCrLf & "판독 프로그램에서 확인하세요.",
                                               "전달받은 쪽지가 있습니다." & vbCrLf & "쪽지함에서 확인하세요.")
            Dim frm As New Form With {
                .Text = title & " 알림",
                .FormBorderStyle = FormBorderStyle.FixedToolWindow,
                .StartPosition = FormStartPosition.Manual,
                .ShowInTaskbar = False,
                .TopMost = True,
                .ClientSize = New Size(260, 110),
                .Font = New Font("맑은 고딕", 9.0!),
                .BackColor = If(_kind = 1, Color.FromArgb(255, 243, 224), Color.FromArgb(232, 244, 255))
            }
            Dim lbl As New Label With {.Text = text, .Dock = DockStyle.Fill, .TextAlign = ContentAlignment.MiddleCenter}
            Dim btn As New Button With {.Text = "확인", .Dock = DockStyle.Bottom, .Height = 28}
            AddHandler btn.Click, Sub() frm.Close()
            frm.Controls.Add(lbl)
            frm.Controls.Add(btn)
            Dim wa As Rectangle = Screen.PrimaryScreen.WorkingArea
            frm.Location = New Point(wa.Right - frm.Width - 8 - _kind * (frm.Width + 8), wa.Bottom - frm.Height - 8)
            Dim kind As Integer = _kind
            AddHandler frm.FormClosed, Sub()
                                           Dim f As Form = Nothing
                                           If _shown.TryGetValue(kind, f) AndAlso f Is frm Then _shown.Remove(kind)
                                       End Sub
            _shown(_kind) = frm
            frm.Show()
        End Sub

        ''' <summary>이 종류의 알림 창이 떠 있으면 닫는다.</summary>
        Public Sub Close()
            Dim f As Form = Current
            If f IsNot Nothing Then f.Close()
            _shown.Remove(_kind)
        End Sub

    End Class

End Namespace
