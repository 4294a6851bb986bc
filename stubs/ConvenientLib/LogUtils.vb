' Stand-in for ConvenientLib.Common.Utils.LogUtils: appends a dated line to the program folder's Log\yyyyMMdd.log.
Imports System.IO
Imports System.Text

Namespace Global.ConvenientLib.Common.Utils

    Public Class LogUtils

        Private Shared ReadOnly _lock As New Object

        ''' <summary>프로그램 폴더의 Log\yyyyMMdd.log 에 시각과 함께 덧붙여 쓴다. 쓰기 실패는 무시한다.</summary>
        Public Shared Sub Save(ByVal message As String)
            Try
                Dim dir As String = Path.Combine(Application.StartupPath, "Log")
                SyncLock _lock
                    If Not Directory.Exists(dir) Then Directory.CreateDirectory(dir)
                    File.AppendAllText(Path.Combine(dir, Date.Now.ToString("yyyyMMdd") & ".log"),
                                       Date.Now.ToString("yyyy-MM-dd HH:mm:ss") & " " & message & Environment.NewLine,
                                       Encoding.UTF8)
                End SyncLock
            Catch
            End Try
        End Sub

    End Class

End Namespace
