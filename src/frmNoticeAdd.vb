Imports System.IO
Imports cspModCommon
Imports cspModComSpread

Public Class frmNoticeAdd

    ''' <summary>
    ''' Record currently shown in the editor; noticeSave reuses its Auto as the row key, and
    ''' noticeDelete refuses to run while its Auto is 0.
    ''' </summary>
    Dim nhR As NoticeHospRecord
    Dim mlState As Integer

#Region "Part 1. Etc Event -------------------------------------------------------------------------------------------------------"

    Private Sub mnuDel_Click(sender As Object, e As EventArgs) Handles mnuDel.Click
    End Sub

    ''' <summary>
    ''' Shared by the three attachment buttons. The full path goes into the text box, and the bare
    ''' file name goes into the text box Tag.
    ''' </summary>
    Private Sub btnFileClick(sender As Object, e As EventArgs) Handles btnFile1.Click, btnFile2.Click, btnFile3.Click
        Dim thisBtn = CType(sender, DevComponents.DotNetBar.ButtonX)
        Try
            Using dlg = New OpenFileDialog
                With dlg
                    .Title = "첨부파일 열기..."
                    .Filter = "All Files(*.*)|*.*"
                    If .ShowDialog = DialogResult.OK Then
                        ' The button name is upper-cased, so matching does not depend on the
                        ' casing of the designer names.
                        Select Case UCase(thisBtn.Name)
                            Case "BTNFILE1"
                                txtFile1.Text = .FileName
                                txtFile1.Tag = .SafeFileName
                                ' Clearing the button Tag drops any stored attachment bytes, so
                                ' noticeSave reads the newly chosen file from disk instead.
                                btnFile1.Tag = Nothing
                            Case "BTNFILE2"
                                txtFile2.Text = .FileName
                                txtFile2.Tag = .SafeFileName
                                btnFile2.Tag = Nothing
                            Case "BTNFILE3"
                                txtFile3.Text = .FileName
                                txtFile3.Tag = .SafeFileName
                                btnFile3.Tag = Nothing
                        End Select

                    End If
                End With
            End Using
        Catch ex As Exception
        End Try
    End Sub

    Private Sub cmdSave_Click(sender As Object, e As EventArgs) Handles cmdSave.Click, cmdCancel.Click, cmdDel.Click
        Dim thisBtn = CType(sender, DevComponents.DotNetBar.ButtonX)
        ' Dispatches on each button's Tag, not on which control raised the event. A Tag outside 0
        ' to 2 does nothing.
        Select Case thisBtn.Tag
            Case 0              '저장
                noticeSave()
            Case 1              '삭제
                noticeDelete()
            Case 2
                Clear()
        End Select
    End Sub

    ''' <summary>
    ''' Resets the date to today, makes sure the attachment folder exists, and fills the list before
    ''' any editing.
    ''' </summary>
    Private Sub frmNoticeAdd_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        SpreadSetCursor(Me)

        ' Format returns a string, and it is converted implicitly when assigned to the picker
        ' value.
        dtpYmd.Value = Format(Date.Today, "yyyy-MM-dd")
        makeDirectory()
        Call ListLoad()
    End Sub

    Private Sub makeDirectory()
        Try
            ' The folder sits under the path in WSREC.Setup33, so that setting is expected to end
            ' with a separator.
            Dim newPath = Trim(WSREC.Setup33) & "Notice\"

            ' Dir returns an empty string when the folder is missing. Any error in checking or
            ' creating it is swallowed, so loading continues.
            If Dir(newPath, FileAttribute.Directory) = "" Then
                MkDir(newPath)
            End If
        Catch ex As Exception
        End Try

    End Sub

    Private Sub frmNoticeAdd_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Opens a listed notice for editing, using the key that ListLoad writes into column 4.
    ''' </summary>
    Private Sub sprList_CellDoubleClick(sender As Object, e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprList.CellDoubleClick
        If e.RowHeader = True Then Return
        ' Clearing first keeps attachments and tags from the previous record out of the one being
        ' opened.
        Clear()

        Dim Auto As Double
        Dim sh = sprList.ActiveSheet
        Auto = 0.0#
        If IsNumeric(sh.Cells(e.Row, 4).Text) Then Auto = CDec(sh.Cells(e.Row, 4).Text)
        ' A non-numeric or zero key cell leaves the editor empty.
        If Auto = 0.0 Then Return
        sh = Nothing

        If noticeReadFromAuto(Auto, nhR, "") Then
            ' Ymd is stored as eight digits, yyyyMMdd. Formatting with "0000-00-00" inserts a dash
            ' after the fourth and the sixth digit.
            dtpYmd.Value = Format(Val(nhR.Ymd), "0000-00-00")
            txtTitle.Text = nhR.Title

            ' The rich text file is preferred when its path is set and the file exists. Otherwise,
            ' or when loading throws, the plain notice text is shown.
            If Trim(nhR.noticeFile) <> "" Then
                If File.Exists(nhR.noticeFile) Then
                    Try
                        rtxtNotice.LoadFile(nhR.noticeFile, RichTextBoxStreamType.RichText)
                        ' Text that differs from the plain copy (Korean lost by the rich text reader) loads the plain copy.
                        If Replace(rtxtNotice.Text, vbCr, "").Trim() <> Replace(nhR.Notice, vbCr, "").Trim() Then rtxtNotice.Text = nhR.Notice
                    Catch ex As Exception
                        rtxtNotice.Text = nhR.Notice
                    End Try

                Else
                    rtxtNotice.Text = nhR.Notice
                End If
            Else
                rtxtNotice.Text = nhR.Notice
            End If
            ' Each slot restores the path as text, the file name in the text box Tag, and the
            ' stored bytes in the button Tag. A Byte() in the button Tag later tells noticeSave to
            ' reuse those bytes.
            txtFile1.Text = nhR.filePath1
            txtFile1.Tag = nhR.File1
            btnFile1.Tag = nhR.Blob1
            ' A slot with a stored path becomes read-only, until it is cleared or a new file is
            ' picked.
            txtFile1.ReadOnly = (nhR.filePath1 <> "")

            txtFile2.Text = nhR.filePath2
            txtFile2.Tag = nhR.File2
            btnFile2.Tag = nhR.Blob2
            txtFile2.ReadOnly = (nhR.filePath2 <> "")

            txtFile3.Text = nhR.filePath3
            txtFile3.Tag = nhR.File3
            btnFile3.Tag = nhR.Blob3
            txtFile3.ReadOnly = (nhR.filePath3 <> "")

        End If

    End Sub

    ''' <summary>
    ''' Writes the notice text to a temp RTF file and loads it into the editor. It returns False
    ''' only if writing fails.
    ''' </summary>
    Private Function rtfLoad(Notice As String) As Boolean
        If Not Directory.Exists(Application.StartupPath & "\temp") Then
            Directory.CreateDirectory(Application.StartupPath & "\temp")
        End If
        Dim noticeFile As String = Application.StartupPath & "\temp\notice.rtf"
        ' The writer below opens in append mode, so an old file must be deleted first, or the new
        ' text would be added after it.
        If Dir(noticeFile, FileAttribute.Normal) <> "" Then Kill(noticeFile)

        ' "/@" is turned back into a backslash and a backtick into an apostrophe before the text
        ' is read as RTF.
        Notice = Replace(Replace(Notice, "/@", "\"), "`", "'")
        Try
            Using sw = New StreamWriter(noticeFile, True)
                sw.Write(Notice)
            End Using
        Catch ex As Exception
            Return False
        End Try
        rtxtNotice.LoadFile(noticeFile, RichTextBoxStreamType.RichText)
        Return True
    End Function

    Private Sub cmdEnd_Click(sender As Object, e As EventArgs) Handles cmdEnd.Click
        Me.Close()
    End Sub


    ''' <summary>
    ''' Returns the form to a new-notice state. Resetting nhR and every Tag means the next save
    ''' treats the notice as new and reads attachments from their paths.
    ''' </summary>
    Private Sub Clear()
        dtpYmd.Value = Format(Date.Today, "yyyy-MM-dd")
        txtTitle.Text = ""
        rtxtNotice.Text = ""
        rtxtNotice.Rtf = ""
        txtFile1.Text = ""
        txtFile2.Text = ""
        txtFile3.Text = ""

        txtFile1.ReadOnly = False
        txtFile2.ReadOnly = False
        txtFile3.ReadOnly = False

        txtFile1.Tag = Nothing
        txtFile2.Tag = Nothing
        txtFile3.Tag = Nothing

        btnFile1.Tag = Nothing
        btnFile2.Tag = Nothing
        btnFile3.Tag = Nothing

        nhR = Nothing
    End Sub

#End Region '--------------------------------------------------------------------------------------------------------------------

    ''' <summary>
    ''' Rebuilds nhR from the editor, keeping only the previous Auto. It writes the rich text and
    ''' attachments as compressed blobs in one upsert, then clears the form and reloads the list. It
    ''' returns False when the notice is empty or an attachment cannot be read.
    ''' </summary>
    Private Function noticeSave(Optional upTrue As Boolean = False, Optional tTime As String = "") As Boolean

        Dim Auto As Double
        Dim readFailed As Boolean = False
        ' Returns the compressed bytes of an existing file, or Nothing for a missing one. A read
        ' error only sets readFailed, so all three slots are tried before the single check after
        ' the With block.
        Dim lFileToString = Function(FilePath As String) As Byte()
                                Try
                                    If File.Exists(FilePath) Then
                                        Return CompressByte(FilePath)
                                    End If
                                Catch
                                    readFailed = True
                                End Try

                                Return Nothing
                            End Function

        ' Returns the file name and sets Extension through ByRef. For an empty, Nothing or missing
        ' path, both come back empty. Nothing?.Trim() gives Nothing, which equals "" in a Visual
        ' Basic string comparison.
        Dim lFileName = Function(FilePath As String, ByRef Extension As String) As String
                            Try
                                If FilePath?.Trim() = "" Then Return ""

                                Dim fileInfo = New FileInfo(FilePath)
                                If fileInfo.Exists Then
                                    Extension = fileInfo.Extension
                                    Return fileInfo.Name
                                End If
                            Catch
                            End Try

                            Extension = ""
                            Return ""
                        End Function

        ' Auto is copied out before nhR is reset, because the reset also clears it.
        Auto = nhR.Auto
        nhR = Nothing
        With nhR
            .Auto = Auto
            .Ymd = Format(dtpYmd.Value, "yyyyMMdd")
            .Title = GetStr(txtTitle.Text, 0)
            .Notice = RTrim(SqlStr(rtxtNotice.Text, 0))

            ' The check runs on the trimmed plain text, so whitespace alone counts as empty, and
            ' nothing is written to disk in that case.
            If Trim(.Notice) = "" Then
                Call Msg("공지사항 내용이 없습니다.!!", MessageBoxButtons.OK, 1, "")
                Return False
            End If
            ' The RTF markup is kept in noticeRTF, and the temp file saved next becomes the
            ' compressed noticeBlob.
            .noticeRTF = rtxtNotice.Rtf

            Directory.CreateDirectory(Application.StartupPath & "\temp")
            .noticeFile = Application.StartupPath & "\temp\notice.rtf"
            If File.Exists(.noticeFile) Then
                File.Delete(.noticeFile)
            End If

            rtxtNotice.SaveFile(.noticeFile, RichTextBoxStreamType.RichText)
            .noticeBlob = lFileToString(.noticeFile)

            ' Bytes already loaded from the database are reused as they are, and the extension is
            ' taken from the stored file name. Otherwise the file at the typed path is read.
            If TypeOf btnFile1.Tag Is Byte() Then
                .File1 = txtFile1.Tag
                .Extension1 = Path.GetExtension(CStr(txtFile1.Tag))
                .Blob1 = btnFile1.Tag
            Else
                .filePath1 = Trim(txtFile1.Text)
                .File1 = lFileName(.filePath1, .Extension1)
                .Blob1 = lFileToString(.filePath1)
            End If

            If TypeOf btnFile2.Tag Is Byte() Then
                .File2 = txtFile2.Tag
                .Extension2 = Path.GetExtension(CStr(txtFile2.Tag))
                .Blob2 = btnFile2.Tag
            Else
                .filePath2 = Trim(txtFile2.Text)
                .File2 = lFileName(.filePath2, .Extension2)
                .Blob2 = lFileToString(.filePath2)
            End If

            If TypeOf btnFile3.Tag Is Byte() Then
                .File3 = txtFile3.Tag
                .Extension3 = Path.GetExtension(CStr(txtFile3.Tag))
                .Blob3 = btnFile3.Tag
            Else
                .filePath3 = Trim(txtFile3.Text)
                .File3 = lFileName(.filePath3, .Extension3)
                .Blob3 = lFileToString(.filePath3)
            End If

            .Etc1 = "1"

        End With

        ' Checked only after all three slots, so one message covers any unreadable attachment and
        ' nothing is written to the database.
        If readFailed Then
            Call Msg("첨부파일을 읽을 수 없습니다.!!", MessageBoxButtons.OK, 1, "")
            Return False
        End If

        ' With nh_auto equal to an existing key, the ON DUPLICATE KEY UPDATE branch overwrites
        ' that row. Blob values are inserted without quotes, so Blob_To_Str output stands as a
        ' complete SQL value, while the text values go inside quotes.
        Dim sSql = String.Format("
                INSERT noticehosp SET
                  nh_auto = {0}
                , nh_ymd = '{1}'
                , nh_date = DATE_FORMAT(now(),'%Y%m%d%H%i%s')
                , nh_title = '{2}'
                , nh_notice = '{3}'
                , nh_noticeimage = {4}
                , nh_file1 = '{5}'
                , nh_file2 = '{6}'
                , nh_file3 = '{7}'
                , nh_etc1 = '{8}'
                , nh_etc2 = ''
                , nh_etc3 = ''
                , nh_blob1 =  {9}
                , nh_blob2 =  {10}
                , nh_blob3 =  {11}
                , nh_extension1 = '{12}'
                , nh_extension2 = '{13}'
                , nh_extension3 = '{14}'
                ON DUPLICATE KEY UPDATE
                  nh_ymd = VALUES(nh_ymd)
                , nh_date = VALUES(nh_date)
                , nh_title = VALUES(nh_title)
                , nh_notice = VALUES(nh_notice)
                , nh_noticeimage = VALUES(nh_noticeimage)",
                Auto, nhR.Ymd, nhR.Title, nhR.Notice, Blob_To_Str(nhR.noticeBlob),
                SqlText(nhR.File1), SqlText(nhR.File2), SqlText(nhR.File3), nhR.Etc1, Blob_To_Str(nhR.Blob1), Blob_To_Str(nhR.Blob2), Blob_To_Str(nhR.Blob3),
                SqlText(nhR.Extension1), SqlText(nhR.Extension2), SqlText(nhR.Extension3))

        ' Adds the per-slot update columns after nh_noticeimage, each starting with a comma. For i
        ' = 2 this adds nh_etc2, nh_extension2, nh_file2 and nh_blob2, each taken from VALUES.
        For i = 1 To 3
            sSql = sSql & String.Format("
                , nh_etc{0} = VALUES(nh_etc{1})
                , nh_extension{2} = VALUES(nh_extension{3})
                , nh_file{4} = VALUES(nh_file{5})
                , nh_blob{6} = VALUES(nh_blob{7}) ", i, i, i, i, i, i, i, i)
        Next

        ' After the statement runs, the form is cleared and the list reloaded, so the saved row
        ' appears in its sorted place.
        Call My_EXECUTE(myCon, sSql, WSREC.DBDir)

        MsgBox("저장이 완료되었습니다.!!")
        Call Clear()
        Call ListLoad()
        Return True
    End Function

    ''' <summary>
    ''' Nothing becomes an empty string. Other values pass through MySqlHelper.EscapeString, so
    ''' quotes and backslashes can sit inside a single-quoted literal.
    ''' </summary>
    Private Shared Function SqlText(value As String) As String
        If value Is Nothing Then Return ""
        Return MySql.Data.MySqlClient.MySqlHelper.EscapeString(value)
    End Function

    ''' <summary>
    ''' Deletes the loaded record by its key after a Yes/No confirmation, then resets the form and
    ''' the list.
    ''' </summary>
    Private Function noticeDelete() As Boolean

        If nhR.Auto = 0 Then
            MsgBox("삭제할 공지사항을 선택하고 삭제하세요.!!")
            Return False
        End If
        If MsgBox("공지사항을 삭제하시겠습니까?", vbYesNo, 2) = vbNo Then
            Return False
        End If

        Dim sSql = " DELETE FROM noticehosp "
        sSql = sSql + vbLf + " WHERE nh_auto = " & nhR.Auto & " "

        Call My_EXECUTE(myCon, sSql, WSREC.DBDir)

        MsgBox("삭제가 완료되었습니다.!!")
        Call Clear()
        Call ListLoad()
        Return True
    End Function

    ''' <summary>
    ''' Empties the sheet, then refills it from noticehosp, newest date first and then by save time.
    ''' </summary>
    Private Sub ListLoad()
        Dim sh = sprList.ActiveSheet
        sh.ClearRange(0, 0, sh.RowCount, sh.ColumnCount, True)
        sh.RowCount = 0
        sh = Nothing

        ' Attachment columns are fetched only as '1' or '0' flags, so listing does not transfer
        ' blob contents.
        Dim sSql = "
            SELECT nh_auto, nh_ymd, nh_date, nh_title, nh_notice, nh_noticertf, 
                   nh_file1, nh_file2, nh_file3, nh_etc1, nh_etc2, nh_etc3, 
                   CASE WHEN nh_blob1 IS NOT NULL THEN '1' ELSE '0' END blobexists1,
                   CASE WHEN nh_blob2 IS NOT NULL THEN '1' ELSE '0' END blobexists2,
                   CASE WHEN nh_blob3 IS NOT NULL THEN '1' ELSE '0' END blobexists3                     
            FROM noticehosp 
            ORDER BY nh_ymd DESC, nh_date DESC "

        Dim rsSql As DataTable = My_SELECT(myCon, sSql, WSREC.DBDir)
        ' With no rows, the sheet stays empty.
        If rsSql.Rows.Count = 0 Then
            rsSql.Dispose()
            Return
        End If

        Dim cRow = 0
        sh = sprList.ActiveSheet
        Dim i As Long = 0
        cRow = 0
        Dim nRec As NoticeHospRecord
        For Each dr As DataRow In rsSql.Rows
            i = i + 1

            nRec = noticeReadFromRs(dr)

            ' The row count grows by one for each record, so the sheet always matches the rows
            ' written.
            sh.RowCount = cRow + 1

            sh.Cells(cRow, 0).Text = Format(Val(nRec.Ymd), "0000-00-00")
            sh.Cells(cRow, 1).Text = Trim(nRec.Title)
            sh.Cells(cRow, 2).Text = Trim(nRec.Notice)
            ' nh_date is written by the save as yyyyMMddHHmmss, and this pattern splits those
            ' fourteen digits into a date and a time.
            sh.Cells(cRow, 3).Text = Format(Val(nRec.nDate), "0000-00-00 00:00:00")
            ' Column 4 holds the key that sprList_CellDoubleClick reads back.
            sh.Cells(cRow, 4).Text = nRec.Auto

            ' Each row is made 10% taller than its preferred height.
            sh.Rows(cRow).Height = sh.Rows(cRow).GetPreferredHeight * 1.1

            cRow = cRow + 1
        Next
        sh = Nothing
        rsSql = Nothing
    End Sub

    ''' <summary>
    ''' A right click with text selected opens a font dialog. The chosen font applies to the
    ''' selection, and the chosen color is set as the ForeColor of the whole box.
    ''' </summary>
    Private Sub rtxtNotice_MouseDown(sender As Object, e As MouseEventArgs) Handles rtxtNotice.MouseDown
        Select Case e.Button
            Case MouseButtons.Right
                Dim OD As FontDialog = New FontDialog()
                If rtxtNotice.SelectionLength > 0 Then
                    Try
                        With OD
                            .Font = If(rtxtNotice.SelectionFont, rtxtNotice.Font)
                            .Color = rtxtNotice.ForeColor
                            If .ShowDialog() = DialogResult.OK Then
                                rtxtNotice.SelectionFont = .Font
                                rtxtNotice.ForeColor = .Color
                            End If
                        End With
                    Catch ex As Exception
                    End Try
                End If
        End Select
    End Sub

    ''' <summary>
    ''' The last character of the button name, 1 to 3, picks the matching txtFile and btnFile
    ''' controls in pnlBody. Clearing both Tags makes the next save read that slot from its now
    ''' empty path, so it is stored as empty.
    ''' </summary>
    Private Sub btnClear_Click(sender As Object, e As EventArgs) Handles btnClear1.Click, btnClear2.Click, btnClear3.Click
        Dim Tag = Strings.Right(CType(sender, DevComponents.DotNetBar.ButtonX).Name, 1)

        Dim txtFile As TextBox = pnlBody.Controls.Item($"txtFile{Tag}")
        Dim btnFile As DevComponents.DotNetBar.ButtonX = pnlBody.Controls.Item($"btnFile{Tag}")

        txtFile.Text = Nothing
        txtFile.Tag = Nothing
        txtFile.ReadOnly = False

        btnFile.Tag = Nothing
    End Sub


End Class
