' Handlers on the main form start two maintenance tasks, a confirmed database table check and an
' awaited progress routine, and a private structure holds the fields of one program record.
Imports cspModCommon
Partial Public Class frmMain
   Inherits Form


   Private Async Sub btnDataBase_Click(sender As Object, e As EventArgs) Handles btnDataBase.Click
      ' Only a No answer cancels, so any other result from Msg goes on to TableCheck.
      If Msg("데이터베이스 체크 입니다." & vbCrLf & "계속 실행하시겠습니까?", MessageBoxButtons.YesNo, 1, "") = Windows.Forms.DialogResult.No Then Return
      Await TableCheck()
   End Sub

   Private Async Sub btnCef설치_Click(sender As Object, e As EventArgs) Handles btnCef설치.Click
      ' Awaited, so this handler ends only after the progress routine has completed.
      Await frmprogress.ShowVCRedistInstallProgressAsync(False)
   End Sub

   ''' <summary>
   ''' Every field is a String except the three Integer fields Seq, GroupSeq and sGroupSeq.
   ''' </summary>
   Private Structure NewProgramRecord
      Public Idx As String
      Public Code As String
      Public Code1 As String
      Public Code2 As String
      Public Group As String
      Public SGroup As String
      Public Myung As String
      Public Seq As Integer
      Public GroupSeq As Integer
      Public sGroupSeq As Integer
      Public Remark As String
      Public Han As String
      Public Kind As String
      Public disMenu As String
      Public DisLogin As String
      Public Etc1 As String
      Public Etc2 As String
      Public Etc3 As String
      Public Etc4 As String
      Public Etc5 As String
      Public aAll As String
      Public aSelect As String
      Public aDelete As String
      Public aInsert As String
      Public aUpdate As String
      Public aPrint As String
   End Structure

End Class
