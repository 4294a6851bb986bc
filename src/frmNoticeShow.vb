Imports System.IO
Imports cspModCommon

''' <summary>
''' Shows one central (system) notice of the nt table. frmMain.NtLoad fills lblTitle, lblYmd,
''' txtNotice (RTF from nt_notice or the plain nt_neyong text) and lblFile (nt_filename), enables
''' btnDownload when there is an attachment, and opens the default instance with ShowDialog.
''' </summary>
Public Class frmNoticeShow
    ''' <summary>
    ''' Central notice attachments are fetched from the update server when the shared folder
    ''' (Setup33 & "notice\") does not hold them.
    ''' </summary>
    Private Const NoticeFileUrl As String = "http://www.update-server.example/EMR/Notice/"

    Private Sub btnDownload_Click(sender As Object, e As EventArgs) Handles btnDownload.Click
        Dim fileName As String = Trim(lblFile.Text)
        If fileName = "" Then Exit Sub

        Dim sharedPath As String = Trim(WSREC.Setup33) & "notice\" & fileName
        Dim exts As New List(Of String)
        Dim ext As String = Path.GetExtension(fileName)
        ' The extension filter goes before All Files, so it is the default choice in the dialog.
        If ext <> "" Then exts.Add(String.Format("*{0}|*{0}", ext))
        exts.Add("All Files(*.*)|*.*")

        Using sfd As New SaveFileDialog With {.Title = "첨부파일 저장...", .Filter = Join(exts.ToArray(), "|"), .FileName = Path.GetFileName(fileName)}
            If sfd.ShowDialog() <> DialogResult.OK Then Exit Sub

            Try
                If File.Exists(sharedPath) Then
                    ' Overwrite is allowed because the dialog has already asked about replacing the file.
                    File.Copy(sharedPath, sfd.FileName, True)
                Else
                    ' Downloaded into temp first, so a failed download leaves the chosen file alone.
                    Dim tempDir As String = Application.StartupPath & "\temp"
                    If Not Directory.Exists(tempDir) Then Directory.CreateDirectory(tempDir)
                    Dim tempFile As String = tempDir & "\" & Path.GetFileName(fileName)
                    If File.Exists(tempFile) Then File.Delete(tempFile)

                    IxneNex_HTTPDownLoad(NoticeFileUrl & Uri.EscapeDataString(fileName), tempFile)

                    If Not File.Exists(tempFile) OrElse New FileInfo(tempFile).Length = 0 Then
                        Msg("첨부파일(" & fileName & ")을 내려받지 못했습니다." & vbCrLf & "인터넷 연결을 확인하세요.", MessageBoxButtons.OK, 1, "")
                        Exit Sub
                    End If
                    File.Copy(tempFile, sfd.FileName, True)
                    File.Delete(tempFile)
                End If
            Catch ex As Exception
                Msg("첨부파일(" & fileName & ")을 저장하지 못했습니다." & vbCrLf & ex.Message, MessageBoxButtons.OK, 1, "")
                Exit Sub
            End Try
        End Using

        MsgBox("저장되었습니다.")
    End Sub

    Private Sub btnPrint_Click(sender As Object, e As EventArgs) Handles btnPrint.Click
        ' The body is printed as plain text, also when the notice is rich text.
        Dim nt As New NtModel With {
            .Ymd = Trim(lblYmd.Text),
            .Title = Trim(lblTitle.Text),
            .Neyong = txtNotice.Text,
            .Filename = Trim(lblFile.Text)
        }
        Using frm As New frmMainPrints
            frm.NoticeShowPrintSetting(nt)
        End Using
    End Sub

    Private Sub frmNoticeShow_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' The default instance is disposed, so the next notice opens on a fresh form.
        Me.Dispose()
    End Sub
End Class
