Imports System.IO
Imports cspModCommon

Public Class 의료급여자격확인설치
    Private Const FILENAME As String = "의료급여자격관련설치V1.401_talneTro.exe"
    ReadOnly _fi As FileInfo
    Dim _installDi As DirectoryInfo
    Dim _installFi As FileInfo
    Private ReadOnly Property HttpFilePath As String
        Get
            ' Installer address: FILENAME is appended after the fixed server folder.
            Dim item As String = $"{"http://www.eligibility-install.example/EMR/InstallProgram"}/talneTro/{FILENAME}"
            Return item
        End Get
    End Property
    ''' <summary>
    ''' Lazily builds the path of the InstallProgram folder under the startup path; the folder
    ''' itself is created only in DownloadFile.
    ''' </summary>
    Private ReadOnly Property InstallDi As DirectoryInfo
        Get
            If _installDi Is Nothing Then
                Dim dirPath = Path.Combine(Application.StartupPath, "InstallProgram")
                _installDi = New DirectoryInfo(dirPath)
            End If
            Return _installDi
        End Get
    End Property
    Private ReadOnly Property InstallFi As FileInfo
        Get
            If _installFi Is Nothing Then
                _installFi = New FileInfo(Path.Combine(InstallDi.FullName, FILENAME))
            End If
            Return _installFi
        End Get
    End Property
    ''' <summary>
    ''' Downloads only when the installer is not already on disk, so a file kept from an earlier run
    ''' is reused as is.
    ''' </summary>
    Private Sub DownloadFile()
        If Not InstallFi.Exists Then
            If Not InstallDi.Exists Then
                InstallDi.Create()
            End If
            IxneNex_HTTPDownLoad(HttpFilePath, InstallFi.FullName)
        End If
    End Sub
    ''' <summary>
    ''' _fi points at nhic\XecureCPS.exe, whose presence and write time AutoInstall uses to decide
    ''' whether to install.
    ''' </summary>
    Sub New()
        Dim exePath = Path.Combine(Application.StartupPath, "nhic", "XecureCPS.exe")
        _fi = New FileInfo(exePath)
    End Sub
    ''' <summary>
    ''' Installs only when Setup159 and Setup160 are both non-blank and XecureCPS.exe is missing or
    ''' its last write time differs from the fixed timestamp below.
    ''' </summary>
    Public Sub AutoInstall()
        If Trim(WSREC.Setup159) <> "" AndAlso
            Trim(WSREC.Setup160) <> "" AndAlso
            (Not _fi.Exists OrElse
            _fi.LastWriteTime <> #8/17/2022 10:46:26 PM#) Then
            Install()
        End If
    End Sub
    Public Sub Install()
        DownloadFile()
        Process.Start(InstallFi.FullName)
    End Sub
End Class
