Imports System.IO
Imports System.IO.Compression
Imports cspModCommon

Public Class KICADownloader
    ''' <summary>
    ''' When True, the missing-certificate prompt is suppressed and AllowCopy only replaces an older
    ''' kmCert.der.
    ''' </summary>
    ReadOnly _autoSave As Boolean
    Dim _kicaBuffer As Byte()
    Dim _appDi, _progDi, _tempDi, _tempKicaDi As DirectoryInfo
    Dim _tempZipFi As FileInfo

    ''' <summary>
    ''' Returns Nothing when the setup row is absent or su_image is null, and ExistCertification
    ''' then reports that as no certificate.
    ''' </summary>
    Private Function GetKICABuffer() As Byte()
        Dim buffer As Byte() = Nothing
        Dim sql As String
        sql = " SELECT su_image FROM setup "
        sql = sql & " WHERE su_kwamok = '00' "
        sql = sql & " AND su_no = '999' "
        Dim dt As DataTable = My_SELECT(myCon, sql, WSREC.DBDir)
        If dt.Rows.Count > 0 AndAlso Not dt.Rows(0).IsNull("su_image") Then
            buffer = dt.Rows(0)("su_image")
        End If
        dt.Dispose()
        Return buffer
    End Function
    Private Function GetBackupDirectoryInfo() As DirectoryInfo
        Dim di As New DirectoryInfo($"{Application.StartupPath}\cert_backup")
        If Not di.Exists Then
            di.Create()
        End If
        Return di
    End Function
    ''' <summary>
    ''' A missing source folder is skipped; otherwise the folder is zipped into cert_backup, with
    ''' the kind and a per-second timestamp in the name.
    ''' </summary>
    Private Sub CreateCertBackup(kind As String, source As String)
        If Not Directory.Exists(source) Then Return

        Dim di = GetBackupDirectoryInfo()
        Dim zipPath = $"{di.FullName}\cert_{kind}_{Date.Now:yyyyMMddHHmmss}.zip"
        ZipFile.CreateFromDirectory(source, zipPath)
    End Sub
    ''' <summary>
    ''' Gives the latest write time of kmCert.der across the top-level USER subfolders that match
    ''' the pattern. With no USER folder or no such file it stays Nothing, which is Date.MinValue
    ''' and older than any real date.
    ''' </summary>
    Private Function GetKmCertDateTime(KicaPath As String) As Date
        Dim UserPath = KicaPath & "\USER"
        If Not Directory.Exists(UserPath) Then Return Nothing

        Dim maxDate As Date = Nothing
        Dim dirs = Directory.GetDirectories(UserPath, "*ou=MOHW*", SearchOption.TopDirectoryOnly)
        For Each dir As String In dirs
            Dim kmCertFile = dir + "\kmCert.der"
            If File.Exists(kmCertFile) Then
                Dim [cDate] = FileDateTime(kmCertFile)
                If maxDate < [cDate] Then maxDate = [cDate]
            End If
        Next

        Return maxDate
    End Function
    ''' <summary>
    ''' Interactive runs always copy. In auto mode, an extracted archive without kmCert.der blocks
    ''' the copy; otherwise the target is replaced only when it is strictly older. So a disk date
    ''' equal to the temp date gives False, and a disk folder with no kmCert.der (MinValue) gives
    ''' True.
    ''' </summary>
    Private Function AllowCopy(certDir As String) As Boolean
        If Not _autoSave Then Return True
        Dim diskDate = GetKmCertDateTime(certDir)
        Dim tempDate = GetKmCertDateTime(_tempKicaDi.FullName)

        If tempDate = Nothing OrElse (diskDate >= tempDate) Then
            Return False
        Else
            Return True
        End If
    End Function
    ''' <summary>
    ''' Must run before SetFileInfo, which builds the zip path from _tempDi.
    ''' </summary>
    Private Sub SetDirectoryInfo()
        _appDi = New DirectoryInfo(Path.Combine(certDirSeek(), "NPKI", "KICA"))

        Dim programFiles = If(Environment.GetEnvironmentVariable("ProgramFiles"), "").TrimEnd(" (x86)".ToCharArray())
        _progDi = New DirectoryInfo(Path.Combine(programFiles, "NPKI", "KICA"))

        _tempDi = New DirectoryInfo(Path.Combine(Application.StartupPath, "temp"))
        _tempKicaDi = New DirectoryInfo(Path.Combine(_tempDi.FullName, "KICA"))

        ' ZipFile.ExtractToDirectory throws if a file it writes already exists, so leftovers from
        ' an earlier extraction are removed.
        If _tempKicaDi.Exists Then _tempKicaDi.Delete(True)
    End Sub
    Private Sub SetFileInfo()
        _tempZipFi = New FileInfo(Path.Combine(_tempDi.FullName, "KIKA.zip"))
        If _tempZipFi.Exists Then
            _tempZipFi.Delete()
        End If
    End Sub


    Sub New(autoSave As Boolean)
        _autoSave = autoSave
        _kicaBuffer = GetKICABuffer()
        SetDirectoryInfo()
        SetFileInfo()
    End Sub

    Friend Sub CreateBackup()
        CreateCertBackup("client(app)", _appDi.FullName)
        CreateCertBackup("client(prg)", _progDi.FullName)
    End Sub
    ''' <summary>
    ''' Call this before DownloadTempZipFile, which writes into _tempDi without creating it.
    ''' </summary>
    Friend Sub CreateDirectories()
        If Not _appDi.Exists Then _appDi.Create()
        If Not _progDi.Exists Then _progDi.Create()
        If Not _tempDi.Exists Then _tempDi.Create()
    End Sub
    ''' <summary>
    ''' Check this before DownloadTempZipFile, since File.WriteAllBytes throws on a Nothing buffer.
    ''' </summary>
    Friend ReadOnly Property ExistCertification As Boolean
        Get
            If _kicaBuffer Is Nothing Then
                If Not _autoSave Then Msg("먼저 공인인증서 저장을 해주세요.", MessageBoxButtons.OK, 1, "")
                Return False
            End If

            Return True
        End Get
    End Property
    ''' <summary>
    ''' Unpacks the stored archive into temp\KICA, which AllowCopy and CopyTempDirToCertDir read
    ''' next.
    ''' </summary>
    Friend Sub DownloadTempZipFile()
        File.WriteAllBytes(_tempZipFi.FullName, _kicaBuffer)
        ZipFile.ExtractToDirectory(_tempZipFi.FullName, _tempKicaDi.FullName)
    End Sub
    ''' <summary>
    ''' Both copy decisions are made up front and each copy has its own Try, so one failed target
    ''' does not stop the other; errors during temp cleanup are ignored.
    ''' </summary>
    Friend Sub CopyTempDirToCertDir()
        Dim validAppData = AllowCopy(_appDi.FullName)
        Dim validProgramFiles = AllowCopy(_progDi.FullName)

        If validAppData OrElse validProgramFiles Then
            Try
                If validAppData Then
                    CopyFilesRecursively(_tempKicaDi.FullName, _appDi.FullName)
                End If
            Catch ex As Exception
                Msg($"AppData 경로에 복사가 실패했습니다.{vbCrLf}{ex.Message}", MessageBoxButtons.OK, 1, "")
            End Try
            Try
                If validProgramFiles Then
                    CopyFilesRecursively(_tempKicaDi.FullName, _progDi.FullName)
                End If
            Catch ex As Exception
                Msg($"ProgramFiles 경로에 복사가 실패했습니다.{vbCrLf}{ex.Message}", MessageBoxButtons.OK, 1, "")
            End Try
        End If

        Try
            File.Delete(_tempZipFi.FullName)
            Directory.Delete(_tempKicaDi.FullName, True)
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Mirrors the tree by replacing the source root with the target root in each path. Directories
    ''' are created first so every copied file has its folder, and existing files are overwritten.
    ''' </summary>
    Private Shared Sub CopyFilesRecursively(sourcePath As String, targetPath As String)
        'Now Create all of the directories
        For Each dirPath As String In Directory.GetDirectories(sourcePath, "*", SearchOption.AllDirectories)
            Directory.CreateDirectory(dirPath.Replace(sourcePath, targetPath))
        Next

        'Copy all the files & Replaces any files with the same name
        For Each newPath As String In Directory.GetFiles(sourcePath, "*.*", SearchOption.AllDirectories)
            File.Copy(newPath, newPath.Replace(sourcePath, targetPath), True)
        Next
    End Sub
End Class
