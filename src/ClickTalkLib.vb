' Keeps a Startup-folder shortcut to CLICKTALK.exe in line with a client setup flag, and launches
' that program when the flag allows it. The flag is read again on every access to UseShortCut, and
' callers reach both public methods through the shared Instance, which is created on first use.
Imports System.IO
Imports cspModCommon

Public Class ClickTalkLib
    Private Shared _instance As ClickTalkLib
    Private ReadOnly Property UseShortCut As Boolean
        Get
            ' When the first character of the setup value is anything other than "Y", both the
            ' shortcut and the autostart are on; when it is "Y", both are off.
            Return Left(clientSetupRead("0002", "70"), 1) <> "Y"
        End Get
    End Property

    Public Shared ReadOnly Property Instance As ClickTalkLib
        Get
            If _instance Is Nothing Then
                _instance = New ClickTalkLib()
            End If
            Return _instance
        End Get
    End Property

    Public Sub ShortCutSetting()
        Dim statupShortcut = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.Startup), "CLICKTALK.lnk")

        If UseShortCut Then
            If Not File.Exists(statupShortcut) Then
                CreateShortcut(
                    Application.StartupPath, "CLICKTALK.exe", "ClickTalk.lnk", Environment.SpecialFolder.Startup, "A")
            End If
        Else
            If File.Exists(statupShortcut) Then
                Try
                    ' A failed delete is ignored, so the shortcut may still be there on the next
                    ' call.
                    File.Delete(statupShortcut)
                Catch

                End Try
            End If
        End If
    End Sub

    Public Sub Start()
        ' The exe is launched only when no process named ClickTalk is running, so repeated calls
        ' do not start a second copy.
        If UseShortCut AndAlso
           (Process.GetProcessesByName("ClickTalk").Length = 0) Then commandExecute(Application.StartupPath & "\CLICKTALK.exe", "A", True, True)
    End Sub
End Class
