' Stand-in for cspMiddleware.Exceptions: the program-wide handler of unhandled exceptions (log with user and ykiho, show, fix read-only tables).
Imports System.Text.RegularExpressions
Imports System.Threading
Imports ConvenientLib.Common.Utils

Namespace Global.cspMiddleware.Exceptions

    ''' <summary>오류 기록에 넣을 사용자 ID, 사용자 이름, 요양기관번호를 돌려주는 함수들</summary>
    Public Class GlobalExceptionInjector
        Public Property GetUserId As Func(Of String)
        Public Property GetUserName As Func(Of String)
        Public Property GetYkiho As Func(Of String)
    End Class

    ''' <summary>
    ''' 처리되지 않은 예외(Application.ThreadException, AppDomain.UnhandledException)를 받아
    ''' 사용자/요양기관번호와 함께 로그(프로그램 폴더 Log\)에 남기고 메시지로 보여준다.
    ''' "Table 'x' is read only" 오류면 readOnlyTableFix(x) 를 불러 테이블을 고친다.
    ''' </summary>
    Public Class GlobalException

        Private ReadOnly _injector As GlobalExceptionInjector
        Private ReadOnly _readOnlyTableFix As Action(Of String)

        Public Sub New(ByVal injector As GlobalExceptionInjector, ByVal readOnlyTableFix As Action(Of String))
            _injector = If(injector, New GlobalExceptionInjector())
            _readOnlyTableFix = readOnlyTableFix
            Try
                Application.SetUnhandledExceptionMode(UnhandledExceptionMode.CatchException)
            Catch
                ' 이미 창이 만들어진 뒤면 바꿀 수 없다: 기본값으로 둔다.
            End Try
            AddHandler Application.ThreadException, AddressOf OnThreadException
            AddHandler AppDomain.CurrentDomain.UnhandledException, AddressOf OnUnhandledException
        End Sub

        Private Sub OnThreadException(ByVal sender As Object, ByVal e As ThreadExceptionEventArgs)
            Handle(e.Exception, False)
        End Sub

        Private Sub OnUnhandledException(ByVal sender As Object, ByVal e As UnhandledExceptionEventArgs)
            Handle(TryCast(e.ExceptionObject, Exception), e.IsTerminating)
        End Sub

        Private Shared Function Ask(ByVal f As Func(Of String)) As String
            Try
                Return If(f?.Invoke(), "")
            Catch
                Return ""
            End Try
        End Function

        Private Sub Handle(ByVal ex As Exception, ByVal terminating As Boolean)
            If ex Is Nothing Then Return
            Dim userId As String = Ask(_injector.GetUserId)
            Dim userName As String = Ask(_injector.GetUserName)
            Dim ykiho As String = Ask(_injector.GetYkiho)

            LogUtils.Save($"[처리되지 않은 오류] 사용자={userId}({userName}) 요양기관={ykiho}{If(terminating, " (종료)", "")}{vbCrLf}{ex}")

            ' 읽기전용 테이블 오류면 테이블을 고친다.
            Dim m As Match = Regex.Match(ex.ToString(), "Table '([^']+)' is read only", RegexOptions.IgnoreCase)
            If m.Success AndAlso _readOnlyTableFix IsNot Nothing Then
                Try
                    _readOnlyTableFix(m.Groups(1).Value)
                Catch fixEx As Exception
                    LogUtils.Save("읽기전용 테이블 복구 실패: " & fixEx.Message)
                End Try
            End If

            Try
                MessageBox.Show("프로그램 실행 중 오류가 발생하였습니다." & vbCrLf & vbCrLf &
                                ex.Message & vbCrLf & vbCrLf &
                                $"사용자: {userId} {userName}  요양기관번호: {ykiho}",
                                "오류", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Catch
            End Try
        End Sub

    End Class

End Namespace
