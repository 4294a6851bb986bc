Imports System.IO
Imports System.Reflection

''' <summary>The start from Sub Main and the command-line EMR viewer.</summary>
Public Class StartTests

    ''' <summary>
    ''' Runs telteDex.exe under mono from the test base directory and waits up to waitMs, returning
    ''' the process either way so callers judge a finished run by HasExited.
    ''' </summary>
    Private Shared Function RunProgram(args As String, waitMs As Integer) As Process
        Dim p = Process.Start(New ProcessStartInfo("mono", "telteDex.exe " & args) With {
            .WorkingDirectory = AppDomain.CurrentDomain.BaseDirectory, .UseShellExecute = False})
        p.WaitForExit(waitMs)
        Return p
    End Function

    Private Shared Sub KillStandIns()
        Process.Start("pkill", "-f cspClickDemon.exe").WaitForExit()
        Process.Start("pkill", "-f CLICKTALK.exe").WaitForExit()
    End Sub

    <Fact>
    Public Sub SubMain_PreparesTheDatabaseAndEndsAtTheAsCheck()
        ' Dropping examlog first means the count of 1 below can only hold if this run created it.
        Scalar("DROP DATABASE IF EXISTS examlog")
        Dim p = RunProgram("", 90000)
        ' Killing these before asserting keeps a failed assertion from leaving them running.
        KillStandIns()
        Assert.True(p.HasExited, "the start did not end at the A/S check")
        Assert.Equal(1L, CLng(Scalar("SELECT COUNT(*) FROM information_schema.schemata WHERE schema_name = 'examlog'")))
        Assert.Equal(1L, CLng(Scalar("SELECT COUNT(*) FROM information_schema.tables WHERE table_schema = 'cs2002' AND table_name = 'versionlist_hptest'")))
    End Sub

    <Fact>
    Public Sub ClickAS_AnswersNoDataWithoutContractAndExpiredForAPastOne()
        Harness.Start()
        Dim ykiho = cspModCommon.modCommon.WKSREC(1).Yoyangno
        Assert.Equal(telteDex.ClickAS.Result.NoData, New telteDex.ClickAS().Check(ykiho))
        ' The past cs_asymd date is what should turn the answer into Expired rather than NoData.
        Scalar($"INSERT INTO cpm.cs (cs_gubun, cs_code, cs_asymd) VALUES ('001', 'T-OLD', '20200101')")
        Try
            Assert.Equal(telteDex.ClickAS.Result.Expired, New telteDex.ClickAS().Check("T-OLD"))
        Finally
            Scalar("DELETE FROM cpm.cs WHERE cs_code = 'T-OLD'")
        End Try
    End Sub

    <Fact>
    Public Sub EmrViewer_RefusesAWrongPassword()
        Harness.Start()
        ' OtherProgramRead is non-public, so reflection fetches it from modMain in the ClickAS
        ' assembly.
        Dim read = GetType(telteDex.ClickAS).Assembly.GetType("telteDex.modMain").GetMethod("OtherProgramRead", BindingFlags.NonPublic Or BindingFlags.Static)
        ' The array mirrors a command line: program, -emrviewer, id, password, path.
        Ui(Sub() Assert.True(CBool(read.Invoke(Nothing, {New String() {"telteDex.exe", "-emrviewer", AdminId, "wrong", "/tmp"}}))))
        Assert.Contains(Seen, Function(s) s.Contains("아이디 혹은 비밀번호를 확인하세요."))
    End Sub

    <Fact>
    Public Sub EmrViewer_OpensTheViewerForTheRightPassword()
        ' After 8 seconds a still-running process is taken as the viewer being open.
        Dim p = RunProgram($"-emrviewer {AdminId} {AdminPw} /tmp", 8000)
        Try
            Assert.False(p.HasExited, "the program should wait while the EMR viewer is open")
        Finally
            ' Kill is guarded because killing an exited process throws.
            If Not p.HasExited Then p.Kill()
        End Try
    End Sub
End Class
