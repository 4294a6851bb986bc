Imports System.IO
Imports System.Net
Imports Microsoft.Win32
Imports cspModCommon

''' <summary>
''' Progress window of the Visual C++ runtime install that the Cef (Chromium) browser needs
''' (menu 크롬웹브라우저(Cef) 설치): downloads the redistributable into InstallDirectory, runs it
''' and reports the result.
''' </summary>
Public Class frmprogress
    Private Const VCRedistFileName As String = "VC_redist.x86.exe"
    Private Const VCRedistUrl As String = "http://www.update-server.example/EMR/InstallProgram/" & VCRedistFileName

    ''' <summary>
    ''' Set while the download or installer runs so FormClosing blocks the user; every exit of
    ''' InstallAsync clears it, and the shared method clears it again before its own Close.
    ''' </summary>
    Private busy As Boolean

    ''' <summary>
    ''' With skipIfInstalled True nothing is shown when the runtime is already installed; the menu
    ''' passes False, so it always downloads (if needed) and runs the installer.
    ''' </summary>
    Public Shared Async Function ShowVCRedistInstallProgressAsync(skipIfInstalled As Boolean) As Task
        ' The check runs before the form is created, so an installed runtime shows no window at
        ' all.
        If skipIfInstalled AndAlso VCRedistInstalled() Then Return

        Dim frm As New frmprogress
        Try
            ' The window is modeless while the install is awaited, and Finally closes and disposes
            ' it even if InstallAsync throws.
            frm.Show()
            Await frm.InstallAsync()
        Finally
            frm.busy = False
            frm.Close()
            frm.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' The Visual C++ 2015-2022 runtime writes Installed = 1 under this key.
    ''' </summary>
    Private Shared Function VCRedistInstalled() As Boolean
        ' Both the native and the WOW6432Node views are checked; a key that throws on open is
        ' treated as absent. A missing value defaults to 0, and Val of it plus "" gives a number.
        For Each keyName In {"SOFTWARE\Microsoft\VisualStudio\14.0\VC\Runtimes\x86",
                             "SOFTWARE\WOW6432Node\Microsoft\VisualStudio\14.0\VC\Runtimes\x86"}
            Try
                Using key = Registry.LocalMachine.OpenSubKey(keyName)
                    If key IsNot Nothing AndAlso Val(key.GetValue("Installed", 0) & "") = 1 Then Return True
                End Using
            Catch ex As Exception
            End Try
        Next
        Return False
    End Function

    Private Async Function InstallAsync() As Task
        busy = True
        Dim setupPath As String = Path.Combine(InstallDirectory, VCRedistFileName)

        Try
            If Not Directory.Exists(InstallDirectory) Then Directory.CreateDirectory(InstallDirectory)

            ' A setup file already in InstallDirectory is reused, so later runs skip the download.
            If Not File.Exists(setupPath) Then
                SetStatus("Visual C++ 재배포 패키지를 내려받는 중입니다...", ProgressBarStyle.Continuous)
                ' Downloaded under another name first, so a broken download is never run.
                Dim tempPath As String = setupPath & ".download"
                ' A partial file left by an earlier failed download is removed first.
                If File.Exists(tempPath) Then File.Delete(tempPath)
                Using wc As New WebClient
                    ' The progress event may arrive on another thread; SetProgress marshals it to
                    ' the UI thread.
                    AddHandler wc.DownloadProgressChanged, Sub(s, e) SetProgress(e.ProgressPercentage)
                    Await wc.DownloadFileTaskAsync(New Uri(VCRedistUrl), tempPath)
                End Using
                ' The rename happens only after the download finishes; if anything throws,
                ' setupPath stays missing and the next run downloads again.
                File.Move(tempPath, setupPath)
            End If
        Catch ex As Exception
            ' Returning here lets the Finally in ShowVCRedistInstallProgressAsync close the form.
            busy = False
            Msg("Visual C++ 재배포 패키지를 내려받지 못했습니다." & vbCrLf & ex.Message, MessageBoxButtons.OK, 1, "")
            Return
        End Try

        Dim exitCode As Integer
        Try
            SetStatus("Visual C++ 재배포 패키지를 설치하는 중입니다...", ProgressBarStyle.Marquee)
            ' WaitForExit runs on a pool thread, so the UI keeps painting the marquee. If the
            ' start is refused, for example when the user declines elevation, Process.Start throws
            ' and the catch below reports it.
            exitCode = Await Task.Run(Function()
                                          Using p = Process.Start(New ProcessStartInfo(setupPath, "/install /quiet /norestart") With {.UseShellExecute = True})
                                              p.WaitForExit()
                                              Return p.ExitCode
                                          End Using
                                      End Function)
        Catch ex As Exception
            busy = False
            Msg("Visual C++ 재배포 패키지를 설치하지 못했습니다." & vbCrLf & ex.Message, MessageBoxButtons.OK, 1, "")
            Return
        End Try

        busy = False
        SetStatus("완료", ProgressBarStyle.Continuous)
        SetProgress(100)
        ' 0, 3010 and 1638 are Windows Installer results (success, success needing a restart,
        ' newer or same version present); any other code is shown as a failure with its number.
        Select Case exitCode
            Case 0
                Msg("Visual C++ 재배포 패키지가 설치되었습니다.", MessageBoxButtons.OK, 1, "")
            Case 3010
                Msg("Visual C++ 재배포 패키지가 설치되었습니다." & vbCrLf & "컴퓨터를 다시 시작해야 적용됩니다.", MessageBoxButtons.OK, 1, "")
            Case 1638
                Msg("이미 같은 버전 이상의 Visual C++ 재배포 패키지가 설치되어 있습니다.", MessageBoxButtons.OK, 1, "")
            Case Else
                Msg("Visual C++ 재배포 패키지 설치에 실패했습니다. (코드: " & exitCode & ")", MessageBoxButtons.OK, 1, "")
        End Select
    End Function

    Private Sub SetStatus(text As String, style As ProgressBarStyle)
        ' BeginInvoke posts the call without waiting, so a worker thread is never blocked on the
        ' UI.
        If InvokeRequired Then
            BeginInvoke(New Action(Of String, ProgressBarStyle)(AddressOf SetStatus), text, style)
            Return
        End If
        lblStatus.Text = text
        pgbProgress.Style = style
        ' Switching back to Continuous resets the bar to 0 for the new phase; Marquee ignores
        ' Value.
        If style = ProgressBarStyle.Continuous Then pgbProgress.Value = 0
    End Sub

    Private Sub SetProgress(percent As Integer)
        If InvokeRequired Then
            BeginInvoke(New Action(Of Integer)(AddressOf SetProgress), percent)
            Return
        End If
        ' The value is clamped, so 150 becomes 100 and -5 becomes 0.
        pgbProgress.Value = Math.Max(0, Math.Min(100, percent))
    End Sub

    Private Sub frmprogress_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' The window stays while the download or the installer runs.
        If busy AndAlso e.CloseReason = CloseReason.UserClosing Then e.Cancel = True
    End Sub
End Class
