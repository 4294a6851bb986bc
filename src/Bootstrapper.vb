' 프로그램 시작 준비: Sub Main이 창을 만들기 전에 처음 한 번 부른다.
Friend NotInheritable Class Bootstrapper

    Private Sub New()
    End Sub

    ''' <summary>
    ''' Sub Main을 직접 쓰는 프로그램이라 Windows Forms의 시작 설정(비주얼 스타일, 글자 그리기 방식)을
    ''' 여기서 한다. 어떤 창보다도 먼저 불러야 한다.
    ''' </summary>
    Public Shared Sub Initialize()
        Application.EnableVisualStyles()
        Application.SetCompatibleTextRenderingDefault(False)
    End Sub

End Class
