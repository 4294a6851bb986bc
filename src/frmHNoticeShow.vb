' A notice viewer form. noticeShow must run first: it reads one notice record by its number into
' nhR and fills the date labels, the body text and three attachment slots. Each attachment button
' then reads nhR again and saves either the record's stored bytes or a copy of a shared-folder
' file through a save dialog. Printing passes the shown date, title and body text on to
' frmMainPrints.
Imports System.IO
Imports DevComponents.DotNetBar
Imports cspModCommon.modCommon

Public Class frmHNoticeShow
    ''' <summary>
    ''' Filled by noticeShow and read by btnFileClick, so it must hold a record before any
    ''' attachment button is clicked.
    ''' </summary>
    Dim nhR As NoticeHospRecord

    Public Function noticeShow(ByVal nhAuto As Double) As Boolean
        ' When the record cannot be read, the method returns False and leaves every control
        ' unchanged.
        If noticeReadFromAuto(nhAuto, nhR, "") = False Then Return False

        ' Val and the picture format insert the separators, so a digit string such as "12345678"
        ' shows as "1234-56-78".
        lblYmd.Text = Format(Val(nhR.Ymd), "0000-00-00")
        lblDate.Text = Format(Val(nhR.nDate), "0000-00-00 00:00:00")
        lblTitle.Text = Trim(nhR.Title)
        ' The rich text file is used only when its path is not blank and the file exists. A
        ' missing file or a load error falls back to the plain Notice text.
        If Trim(nhR.noticeFile) <> "" AndAlso File.Exists(nhR.noticeFile) Then
            Try
                txtNotice.LoadFile(nhR.noticeFile, RichTextBoxStreamType.RichText)
                ' Text that differs from the plain copy (Korean lost by the rich text reader) shows the plain copy.
                If Replace(txtNotice.Text, vbCr, "").Trim() <> Replace(nhR.Notice, vbCr, "").Trim() Then txtNotice.Text = nhR.Notice
            Catch ex As Exception
                txtNotice.Text = nhR.Notice
            End Try
        Else
            txtNotice.Text = nhR.Notice
        End If
        lblFile1.Text = nhR.filePath1
        lblFile2.Text = nhR.filePath2
        lblFile3.Text = nhR.filePath3
        btnFile1.Tag = nhR.Blob1
        btnFile2.Tag = nhR.Blob2
        btnFile3.Tag = nhR.Blob3

        Return True
    End Function

    Private Sub btnFileClick(Sender As Object, e As EventArgs) Handles btnFile1.Click, btnFile2.Click, btnFile3.Click
        Dim btn = CType(Sender, ButtonX)
        Dim exts As List(Of String) = New List(Of String)
        Dim sharedPath As String
        Dim blob As Byte() = Nothing
        Dim fileName As String
        ' The clicked button picks the attachment slot by its name. An unknown sender leaves
        ' without doing anything.
        Select Case btn.Name
            Case btnFile1.Name
                sharedPath = nhR.filePath1
                fileName = nhR.File1
                blob = nhR.Blob1
                ' An extension such as ".pdf" gives the filter pair "*.pdf|*.pdf", which comes
                ' before the all-files entry added below.
                If nhR.Extension1 <> "" Then exts.Add(String.Format("*{0}|*{1}", nhR.Extension1, nhR.Extension1))
            Case btnFile2.Name
                sharedPath = nhR.filePath2
                fileName = nhR.File2
                blob = nhR.Blob2
                If nhR.Extension2 <> "" Then exts.Add(String.Format("*{0}|*{1}", nhR.Extension2, nhR.Extension2))
            Case btnFile3.Name
                sharedPath = nhR.filePath3
                fileName = nhR.File3
                blob = nhR.Blob3
                If nhR.Extension3 <> "" Then exts.Add(String.Format("*{0}|*{1}", nhR.Extension3, nhR.Extension3))
            Case Else
                Exit Sub
        End Select
        exts.Add("All Files(*.*)|*.*")

        ' Returns True only when the user confirms the dialog and the write succeeds. Cancelling
        ' returns False with no message.
        Dim saveFile = Function(tFileName As String) As Boolean
                           Using sfd As New SaveFileDialog With {.Title = "첨부파일 저장...", .Filter = Join(exts.ToArray(), "|"), .FileName = tFileName}
                               If sfd.ShowDialog() = DialogResult.OK Then
                                   Try
                                       ' Stored bytes take priority, so the shared path is used
                                       ' only when the record holds no bytes.
                                       If blob IsNot Nothing Then
                                           DecompressFile_FromByte(blob, sfd.FileName)
                                       Else
                                           File.Copy(sharedPath, sfd.FileName, True)
                                       End If
                                   Catch ex As Exception
                                       MsgBox("저장하지 못했습니다." & vbCrLf & ex.Message)
                                       Return False
                                   End Try
                                   Return True
                               End If
                               Return False
                           End Using
                       End Function

        ' Without stored bytes, a blank path exits quietly, and the default file name comes from
        ' the shared file instead of the record's name field.
        If blob Is Nothing Then
            If Trim(sharedPath) = "" Then Exit Sub
            Dim fi As New FileInfo(sharedPath)
            If Not fi.Exists Then
                Msg("공유폴더에 해당파일(" & sharedPath & ")이 존재하지 않습니다.", MessageBoxButtons.OK, 1, "")
                Return
            End If
            fileName = fi.Name
        End If

        If saveFile(fileName) Then
            MsgBox("저장되었습니다.")
        End If
    End Sub

    Private Sub frmNoticeShow_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' Because the form is disposed on close, each notice needs a new form instance.
        Me.Dispose()
    End Sub

    Private Sub btnPrint_Click(sender As Object, e As EventArgs) Handles btnPrint.Click
        ' As frmNoticeShow does: the body is printed as plain text through frmMainPrints.
        Dim nt As New NtModel With {.Ymd = Trim(lblYmd.Text), .Title = Trim(lblTitle.Text), .Neyong = txtNotice.Text}
        ' Using disposes the print form once NoticeShowPrintSetting returns.
        Using frm As New frmMainPrints
            frm.NoticeShowPrintSetting(nt)
        End Using
    End Sub
End Class
