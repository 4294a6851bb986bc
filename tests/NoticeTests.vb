Imports System.IO
Imports System.Reflection
Imports FarPoint.Win.Spread

''' <summary>The central and hospital notices of frmMain, their search, and the notice editor frmNoticeAdd.</summary>
Public Class NoticeTests

    ''' <summary>Each test starts without the T2 rows that an interrupted run may have left.</summary>
    Public Sub New()
        ' xUnit builds a new instance for each test, so this runs before every test method.
        ' Program notices are matched by the T2- prefix of nt_time, the same key that each test's
        ' Finally block deletes by.
        Scalar("DELETE FROM nt WHERE nt_time LIKE 'T2-%'")
        ' Hospital notices are matched by title instead. Every title inserted or typed in these
        ' tests starts with T2, including the quoted and edited titles in the NoticeAdd test.
        Scalar("DELETE FROM noticehosp WHERE nh_title LIKE 'T2%'")
    End Sub

    ''' <summary>A user's double click on a row of a grid.</summary>
    Private Shared Sub DoubleClickRow(spr As FpSpread, row As Integer)
        ' The CellClickEventArgs constructor is reached through NonPublic binding. Its arguments
        ' are the row, the fixed column 1, the left button and two False flags, so every double
        ' click lands in the second column.
        Dim args = Activator.CreateInstance(GetType(CellClickEventArgs), BindingFlags.NonPublic Or BindingFlags.Instance, Nothing,
                                            {row, 1, MouseButtons.Left, False, False}, Nothing)
        ' The delegate in the spread's private CellDoubleClickEvent field is invoked directly. The
        ' form's handlers therefore run at once, on the calling thread, in the order they were
        ' attached.
        CType(GetType(FpSpread).GetField("CellDoubleClickEvent", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(spr), [Delegate]).DynamicInvoke(spr, args)
    End Sub

    ''' <summary>The row of the grid whose cell in the column holds the text.</summary>
    Private Shared Function RowOf(spr As FpSpread, column As Integer, text As String) As Integer
        Dim sh = spr.ActiveSheet
        ' Matching is by exact displayed Text. First throws InvalidOperationException when no row
        ' matches, so a test fails here if the expected row never reached the grid.
        Return Enumerable.Range(0, sh.RowCount).First(Function(r) sh.Cells(r, column).Text = text)
    End Function

    ''' <summary>The sheets that frmMainPrints printed (the FarPoint stand-in writes each as a text file) since the time; the files are removed.</summary>
    Private Shared Function TakePrinted(since As Date) As String
        Dim dir As New DirectoryInfo(Path.Combine(Application.StartupPath, "print"))
        ' A missing print folder means nothing was printed, and the result is an empty string.
        If Not dir.Exists Then Return ""
        ' Files are picked by name pattern and by write time. Callers pass a time one second
        ' before they started, so output older than that is ignored, but a file written in the
        ' same second still counts.
        Dim files = dir.GetFiles("sprTest_*.txt").Where(Function(f) f.LastWriteTime >= since).ToList()
        ' The contents of all matching sheets are joined with line feeds in GetFiles order, so
        ' callers can only check for substrings, not for sheet order.
        Dim text = String.Join(vbLf, files.Select(Function(f) File.ReadAllText(f.FullName)))
        ' The files are deleted after reading. A second call with the same since value then sees
        ' only newer prints, which is what the long-notice count relies on.
        files.ForEach(Sub(f) f.Delete())
        Return text
    End Function

    ''' <summary>Gzip bytes as a SQL hex literal: how the program stores notice bodies and attachments.</summary>
    Private Shared Function Gz(s As String) As String
        Using ms As New MemoryStream
            ' leaveOpen is True, so ms survives the GZipStream's disposal. The inner Using must
            ' end before ToArray, because the compressor writes its final block and trailer only
            ' when it is disposed.
            Using z As New IO.Compression.GZipStream(ms, IO.Compression.CompressionMode.Compress, True)
                Dim b = Text.Encoding.UTF8.GetBytes(s)
                z.Write(b, 0, b.Length)
            End Using
            ' BitConverter gives dash-separated pairs, for example 0A-FF. Removing the dashes
            ' gives 0AFF, which is wrapped as X'0AFF', the hex binary literal form MySQL accepts.
            Return "X'" & BitConverter.ToString(ms.ToArray()).Replace("-", "") & "'"
        End Using
    End Function

    ''' <summary>Rich text as Windows writes Korean: code-page-949 bytes (\'c7\'cf).</summary>
    Private Shared Function Cp949Rtf(s As String) As String
        ' Each byte below 128 stays as its character. Each other byte becomes an RTF \'hh escape,
        ' so byte 176 becomes \'b0, and a two-byte character whose bytes are both 128 or more
        ' becomes two escapes.
        Dim body = String.Concat(Text.Encoding.GetEncoding(949).GetBytes(s).Select(Function(b) If(b < 128, ChrW(b).ToString(), "\'" & b.ToString("x2"))))
        ' The header declares ansicpg949 and a charset 129 font, so a reader maps the escapes back
        ' through code page 949. The body ends with \par inside the outer group.
        Return "{\rtf1\ansi\ansicpg949\deff0{\fonttbl{\f0\fcharset129 Gulim;}}\f0 " & body & "\par}"
    End Function

    ''' <summary>
    ''' Reverses Gz for columns read back as byte arrays. StreamReader reads UTF-8 by default, which
    ''' matches the bytes Gz wrote.
    ''' </summary>
    Private Shared Function UnGz(b As Byte()) As String
        Using z As New IO.Compression.GZipStream(New MemoryStream(b), IO.Compression.CompressionMode.Decompress), r As New StreamReader(z)
            Return r.ReadToEnd()
        End Using
    End Function

    ''' <summary>
    ''' Walks depth-first, yielding each parent before its children, so nested name boxes and
    ''' buttons of a dialog are found at any depth. The starting control itself is not yielded.
    ''' </summary>
    Private Shared Iterator Function AllControls(c As Control) As IEnumerable(Of Control)
        For Each child As Control In c.Controls
            Yield child
            For Each g In AllControls(child)
                Yield g
            Next
        Next
    End Function

    ''' <summary>Answers a file dialog with the file, as a user types the name and presses Save or Open.</summary>
    Private Shared Function ChooseFile(dialog As Form, file As String) As Boolean
        Dim all = AllControls(dialog).ToList()
        ' The name box is taken as an exact ComboBox, not a subclass, in DropDown style. This
        ' excludes DropDownList combos and derived combo types on the same dialog.
        Dim name = all.OfType(Of ComboBox)().FirstOrDefault(Function(c) c.GetType() Is GetType(ComboBox) AndAlso c.DropDownStyle = ComboBoxStyle.DropDown)
        ' The button is matched by its exact English caption, so a dialog showing other captions
        ' is not answered.
        Dim ok = all.OfType(Of Button)().FirstOrDefault(Function(b) b.Text = "Save" OrElse b.Text = "Open")
        ' False tells the caller's form handler that this form was not answered here.
        If name Is Nothing OrElse ok Is Nothing Then Return False
        name.Text = file
        ' The click is queued with BeginInvoke, so it runs from the dialog's message loop after
        ' this handler has returned and the name has been set.
        dialog.BeginInvoke(Sub() ok.PerformClick())
        Return True
    End Function

    <Fact>
    Public Sub ProgramNotice_ShowsInTheListOpensOnDoubleClickAndPrints_ACafeNoticeGoesToTheBrowser()
        Harness.Start()
        ' The rich text copy holds the Korean as Windows writes it; the plain 내용 copy is shown when the reader loses it.
        Scalar("INSERT IGNORE INTO nt (nt_ymd, nt_time, nt_title, nt_neyong, nt_notice, nt_index) VALUES ('20260101', 'T2-0001', 'T2 공지 제목', 'T2 공지 본문입니다.', '" & Cp949Rtf("T2 공지 본문입니다.").Replace("\", "\\").Replace("'", "''") & "', '0')")
        ' This row has no body and carries an address in nt_etc3. A double click on it is expected
        ' to open that address rather than a notice window.
        Scalar("INSERT IGNORE INTO nt (nt_ymd, nt_time, nt_title, nt_index, nt_etc3) VALUES ('20260101', 'T2-0002', 'T2 카페 공지', '0', 'https://cafe.example/t2/1')")
        ' Fifty lines, T2줄1끝 to T2줄50끝, are joined with line feeds. Each line is unique, so the
        ' printout can be checked for every line appearing exactly once.
        Scalar("INSERT IGNORE INTO nt (nt_ymd, nt_time, nt_title, nt_neyong, nt_index) VALUES ('20260101', 'T2-0005', 'T2 긴 공지', '" & String.Join(vbLf, Enumerable.Range(1, 50).Select(Function(n) "T2줄" & n & "끝")) & "', '0')")
        ' bin holds the xdg-open script written below, and urls is the file that script appends
        ' each address to.
        Dim bin = Path.Combine(Path.GetTempPath(), "t2-browser"), urls = Path.Combine(bin, "urls.txt")
        Dim oldPath = Environment.GetEnvironmentVariable("PATH")
        ' Going one second back keeps prints written in the same file-time second as the start
        ' visible to TakePrinted.
        Dim t0 = Date.Now.AddSeconds(-1)
        Dim main As telteDex.frmMain = Nothing
        Try
            main = OpenMain()
            Dim shown = ""
            ' Opens a notice by a double click in the list and prints it.
            Dim openAndPrint = Sub(title As String)
                                   ' The handler returns False for any form other than
                                   ' frmNoticeShow. It reads the three shown fields before
                                   ' anything is clicked, then queues Print and Close on that same
                                   ' window.
                                   Ui(Sub() DoubleClickRow(main.sprNotice, RowOf(main.sprNotice, 0, title)),
                                      Function(f)
                                          Dim ns = TryCast(f, telteDex.frmNoticeShow)
                                          If ns Is Nothing Then Return False
                                          shown = ns.lblYmd.Text & "|" & ns.lblTitle.Text & "|" & ns.txtNotice.Text
                                          f.BeginInvoke(Sub()
                                                            ' Close follows Print in the same queued call, so
                                                            ' the window stays open until the print call has
                                                            ' returned.
                                                            ns.btnPrint.PerformClick()
                                                            f.Close()
                                                        End Sub)
                                          Return True
                                      End Function)
                               End Sub
            openAndPrint("T2 공지 제목")
            ' The stored date 20260101 is expected to be shown as 2026-01-01.
            Assert.Equal("2026-01-01|T2 공지 제목|T2 공지 본문입니다.", shown)
            Dim printed = TakePrinted(t0)
            Assert.Contains("T2 공지 제목", printed)
            Assert.Contains("T2 공지 본문입니다.", printed)

            ' 50 body lines print on two sheets of 43 body rows, each line once.
            openAndPrint("T2 긴 공지")
            printed = TakePrinted(t0)
            ' Splitting the printout on one line's text gives exactly two parts when that text
            ' occurs once. T2줄1 cannot match inside T2줄10 because of the trailing 끝. A count of 50
            ' means no line was lost at the sheet break and none was repeated on both sheets.
            Assert.Equal(50, Enumerable.Range(1, 50).Count(Function(n) printed.Split({"T2줄" & n & "끝"}, StringSplitOptions.None).Length = 2))

            ' The cafe notice opens its address in the browser (a stand-in xdg-open on PATH writes it down), not the notice window.
            Directory.CreateDirectory(bin)
            ' The shell script appends its first argument to urls. Because its folder is put first
            ' on PATH, it is found before any other xdg-open.
            File.WriteAllText(Path.Combine(bin, "xdg-open"), "#!/bin/sh" & vbLf & "echo ""$1"" >> """ & urls & """" & vbLf)
            ' The script needs the execute bit before it can run. WaitForExit ensures chmod has
            ' finished before PATH is changed.
            Process.Start("chmod", "+x " & Path.Combine(bin, "xdg-open")).WaitForExit()
            ' ':' is the Unix PATH separator, and prepending puts bin ahead of the existing
            ' entries. The old value is restored in Finally.
            Environment.SetEnvironmentVariable("PATH", bin & ":" & oldPath)
            Ui(Sub() DoubleClickRow(main.sprNotice, RowOf(main.sprNotice, 0, "T2 카페 공지")))
            Assert.Empty(Seen)
            ' The script runs as a separate process, so the file is polled up to 50 times at 100
            ' ms, about five seconds. If the file never appears, ReadAllText below throws
            ' FileNotFoundException.
            For n = 1 To 50
                If File.Exists(urls) Then Exit For
                Threading.Thread.Sleep(100)
            Next
            ' Trim removes the newline that echo appends.
            Assert.Equal("https://cafe.example/t2/1", File.ReadAllText(urls).Trim())
        Finally
            ' PATH is restored first, so a failure later in cleanup cannot leave the script ahead
            ' on PATH for other tests.
            Environment.SetEnvironmentVariable("PATH", oldPath)
            CloseMain(main)
            ' The recursive delete also removes urls.txt.
            If Directory.Exists(bin) Then Directory.Delete(bin, True)
            Scalar("DELETE FROM nt WHERE nt_time LIKE 'T2-%'")
        End Try
    End Sub

    <Fact>
    Public Sub HospitalNotice_OpensOnDoubleClickWithItsRtfBody_PrintsAndSavesItsAttachment()
        Harness.Start()
        Directory.CreateDirectory(Path.Combine(Application.StartupPath, "temp"))   ' as FirstLoad leaves it
        ' The stored RTF body (compressed, nh_etc1 = 1) holds its Korean as Windows writes it; the plain nh_notice copy is shown when the reader loses it.
        Scalar("INSERT INTO noticehosp (nh_ymd, nh_date, nh_title, nh_notice, nh_noticeimage, nh_etc1, nh_file1, nh_extension1, nh_blob1) VALUES " &
               "('20260102', '20260102090000', 'T2 병원공지', 'T2 병원 본문 hospital body', " & Gz(Cp949Rtf("T2 병원 본문 hospital body")) &
               ", '1', 'T2첨부.txt', '.txt', " & Gz("T2 attachment") & ")")
        ' nh_auto is assigned by the database, so it is read back by title. MAX picks the newest
        ' row if several share the title.
        Dim auto = CLng(Scalar("SELECT MAX(nh_auto) FROM noticehosp WHERE nh_title = 'T2 병원공지'"))
        ' The auto number in the file name gives each inserted row its own save path.
        Dim saved = Path.Combine(Path.GetTempPath(), "t2-attach-" & auto & ".txt")
        Dim t0 = Date.Now.AddSeconds(-1)
        Dim main As telteDex.frmMain = Nothing
        Try
            main = OpenMain()
            Dim shown = ""
            ' Column 4 of sprHNotice is matched against nh_auto, so the row is found by its key,
            ' not by title.
            Ui(Sub() DoubleClickRow(main.sprHNotice, RowOf(main.sprHNotice, 4, auto.ToString())),
               Function(f)
                   Dim hs = TryCast(f, telteDex.frmHNoticeShow)
                   ' Other forms, such as the file dialog opened by btnFile1, go to ChooseFile. It
                   ' fills only a form that has a name box and a Save or Open button, and returns
                   ' False for any other.
                   If hs Is Nothing Then Return ChooseFile(f, saved)
                   ' Trim drops the line break that the RTF's closing \par leaves in Text.
                   ' lblFile1 is expected to show the stored nh_file1 name.
                   shown = hs.lblYmd.Text & "|" & hs.lblTitle.Text & "|" & hs.txtNotice.Text.Trim() & "|" & hs.lblFile1.Text
                   f.BeginInvoke(Sub()
                                     ' Print, save the attachment, then close, all in one queued
                                     ' call. btnFile1's modal save dialog is answered by this same
                                     ' handler while the call waits on it.
                                     hs.btnPrint.PerformClick()
                                     hs.btnFile1.PerformClick()
                                     f.Close()
                                 End Sub)
                   Return True
               End Function)
            Assert.Equal("2026-01-02|T2 병원공지|T2 병원 본문 hospital body|T2첨부.txt", shown)
            Dim printed = TakePrinted(t0)
            Assert.Contains("T2 병원공지", printed)
            Assert.Contains("T2 병원 본문 hospital body", printed)
            ' The attachment is stored gzipped in nh_blob1, so plain text in the saved file shows
            ' it was decompressed before writing.
            Assert.Equal("T2 attachment", File.ReadAllText(saved))
            Assert.Contains(Seen, Function(x) x.Contains("저장되었습니다."))
        Finally
            CloseMain(main)
            File.Delete(saved)
            ' Deleting by nh_auto removes only the row this test inserted.
            Scalar("DELETE FROM noticehosp WHERE nh_auto = " & auto)
        End Try
    End Sub

    <Fact>
    Public Sub NoticeSearch_FiltersTheProgramNoticesByTitleOnEnter_AndTheHospitalNoticesByContent()
        Harness.Start()
        ' Only the first program notice has the search words in its title; the second has them
        ' only in its body. A title search must therefore list exactly one notice.
        Scalar("INSERT IGNORE INTO nt (nt_ymd, nt_time, nt_title, nt_neyong, nt_index) VALUES ('20260101', 'T2-0003', 'T2 찾는 공지', 'T2 본문', '0'), ('20260101', 'T2-0004', 'T2 다른 공지', 'T2 찾는 본문', '0')")
        ' The first hospital body contains single quotes, doubled here for SQL. The content search
        ' below must find text that includes a quote.
        Scalar("INSERT INTO noticehosp (nh_ymd, nh_date, nh_title, nh_notice) VALUES ('20260103', '20260103090000', 'T2 병원 하나', 'T2 찾는 ''본문'''), ('20260103', '20260103090001', 'T2 병원 둘', 'T2 다른 본문')")
        Dim main As telteDex.frmMain = Nothing
        ' Joins column 0 of every row in grid order. This gives the listed titles, or the single
        ' message row the grid shows when nothing is found.
        Dim titles = Function(spr As FpSpread) String.Join(",", Enumerable.Range(0, spr.ActiveSheet.RowCount).Select(Function(r) spr.ActiveSheet.Cells(r, 0).Text))
        Try
            main = OpenMain()
            Dim found = "", none = "", hfound = ""
            Ui(Sub()
                   ' Control.OnKeyDown is protected, so it is invoked through reflection. This
                   ' delivers Enter to txtNotice as a key press would, without needing keyboard
                   ' focus.
                   Dim enter = GetType(Control).GetMethod("OnKeyDown", BindingFlags.NonPublic Or BindingFlags.Instance)
                   main.cmbNotice.SelectedIndex = 0          ' 제목
                   main.txtNotice.Text = "T2 찾는"
                   enter.Invoke(main.txtNotice, {New KeyEventArgs(Keys.Enter)})
                   found = titles(main.sprNotice)
                   main.txtNotice.Text = "T2 없는 말"
                   ' Runs the same title search from the button instead of Enter. With no match,
                   ' the grid is left holding the message row checked below.
                   main.btnNotice.PerformClick()
                   none = titles(main.sprNotice)
                   main.cmbHnotice.SelectedIndex = 1         ' 내용
                   ' The quote in the user's search text must reach the database intact for 'T2 병원
                   ' 하나' to be found.
                   main.txtHnotice.Text = "찾는 '본문'"
                   main.btnHnotice.PerformClick()
                   hfound = titles(main.sprHNotice)
               End Sub)
            Assert.Equal("T2 찾는 공지", found)
            Assert.Equal("검색된 공지사항이 없습니다.!!", none)
            Assert.Equal("T2 병원 하나", hfound)
        Finally
            CloseMain(main)
            Scalar("DELETE FROM nt WHERE nt_time LIKE 'T2-%'")
            ' Both hospital rows inserted here have titles starting with 'T2 병원 '.
            Scalar("DELETE FROM noticehosp WHERE nh_title LIKE 'T2 병원 %'")
        End Try
    End Sub

    <Fact>
    Public Sub NoticeAdd_SavesAKoreanRtfNoticeWithAttachment_ShowsAndEditsItOnDoubleClick_AndDeletesIt()
        Harness.Start()
        Directory.CreateDirectory(Path.Combine(Application.StartupPath, "temp"))   ' as FirstLoad leaves it
        ' A Korean file name is used, and nh_file1 must store that name unchanged.
        Dim attach = Path.Combine(Path.GetTempPath(), "t2-add-첨부.txt")
        File.WriteAllText(attach, "T2 add attachment")
        Dim main As telteDex.frmMain = Nothing
        Dim failure As Exception = Nothing
        Dim auto = 0L, saved = "", loaded = "", edited = "", shown = "", deleted = -1L
        ' Reads a gzipped column of the row whose nh_auto is in auto, back as text. The lambda
        ' captures the variable, so it uses the value that is set later inside the editor.
        Dim blob = Function(col As String) UnGz(CType(Scalar("SELECT " & col & " FROM noticehosp WHERE nh_auto = " & auto), Byte()))
        ' Opens the notice editor from frmMain, does the work in it and closes it; file dialogs and Yes/No questions are answered.
        Dim inEditor = Sub(work As Action(Of telteDex.frmNoticeAdd))
                           ' The handler answers three kinds of form. A dialog titled 첨부파일 gets
                           ' attach as its file. Any other non-editor form with a Yes button gets
                           ' Yes pressed. The editor itself runs work from its own message loop.
                           Ui(Sub() main.btnAddHNotice.PerformClick(),
                              Function(f)
                                  Dim add = TryCast(f, telteDex.frmNoticeAdd)
                                  If add Is Nothing Then
                                      If f.Text.StartsWith("첨부파일") Then Return ChooseFile(f, attach)
                                      ' Removing & lets an access-key caption such as &Yes still
                                      ' match.
                                      Dim yes = AllControls(f).OfType(Of Button)().FirstOrDefault(Function(b) b.Text.Replace("&", "") = "Yes")
                                      If yes Is Nothing Then Return False
                                      f.BeginInvoke(Sub() yes.PerformClick())
                                      Return True
                                  End If
                                  f.BeginInvoke(Sub()
                                                    Try
                                                        ' An exception from work is kept rather than thrown
                                                        ' out of the queued call, so the editor is still
                                                        ' closed. It is rethrown after Ui returns.
                                                        work(add)
                                                    Catch ex As Exception
                                                        failure = ex
                                                    End Try
                                                    f.Close()
                                                End Sub)
                                  Return True
                              End Function)
                           ' Rethrowing on the calling thread makes an error inside the editor
                           ' fail the test.
                           If failure IsNot Nothing Then Throw failure
                       End Sub
        Try
            main = OpenMain()
            ' The body is typed with Korean in it (하나 본문), which Mono's rich text writer stores as \'D558.
            inEditor(Sub(add)
                         ' The title contains single quotes. The save must store them intact, and
                         ' the lookup below doubles them to find the row.
                         add.txtTitle.Text = "T2 '등록' 공지"
                         ' The bold group shows only in the RTF. The stored RTF is checked for the
                         ' \b control word, and the plain copy for the bare word bold.
                         add.rtxtNotice.Rtf = "{\rtf1\ansi\deff0{\fonttbl{\f0 Arial;}}\f0 T2 \u-10920?\u-20328? \u-17160?\u-17608? add body {\b bold}\par}"
                         ' Opens the attachment dialog, which the handler answers with attach.
                         add.btnFile1.PerformClick()
                         add.cmdSave.PerformClick()
                         ' IFNULL turns no matching row into 0, so CLng always gets a number.
                         auto = CLng(Scalar("SELECT IFNULL(MAX(nh_auto), 0) FROM noticehosp WHERE nh_title = 'T2 ''등록'' 공지'"))
                         ' Builds one string from five parts: the plain body without its trailing
                         ' newline, the nh_etc1 flag, the file name, whether the decompressed RTF
                         ' has the text before \b bold, and the decompressed attachment.
                         saved = CStr(Scalar("SELECT CONCAT(TRIM(TRAILING '\n' FROM nh_notice), '|', nh_etc1, '|', nh_file1) FROM noticehosp WHERE nh_auto = " & auto)) &
                                 "|" & (blob("nh_noticeimage") Like "*add body*\b bold*") & "|" & blob("nh_blob1")
                         ' Double-clicking the saved row in the editor's own list loads it for
                         ' editing. Column 4 holds nh_auto here as well.
                         DoubleClickRow(add.sprList, RowOf(add.sprList, 4, auto.ToString()))
                         loaded = add.txtTitle.Text & "|" & add.rtxtNotice.Text.Trim() & "|" & add.txtFile1.Text
                         add.txtTitle.Text = "T2 고친 공지"
                         ' Saving after the load must update the same row: COUNT must be 1, and
                         ' the attachment must survive although no file was chosen again.
                         add.cmdSave.PerformClick()
                         edited = CStr(Scalar("SELECT CONCAT(COUNT(*), '|', MAX(nh_title), '|', MAX(TRIM(TRAILING '\n' FROM nh_notice)), '|', MAX(nh_file1), '|', MAX(nh_extension1)) FROM noticehosp WHERE nh_auto = " & auto)) & "|" & blob("nh_blob1")
                     End Sub)
            ' frmMain's list must show the edited title and the unchanged body for the same
            ' nh_auto.
            Ui(Sub() DoubleClickRow(main.sprHNotice, RowOf(main.sprHNotice, 4, auto.ToString())),
               Function(f)
                   Dim hs = TryCast(f, telteDex.frmHNoticeShow)
                   If hs Is Nothing Then Return False
                   shown = hs.lblTitle.Text & "|" & hs.txtNotice.Text.Trim()
                   f.BeginInvoke(Sub() f.Close())
                   Return True
               End Function)
            inEditor(Sub(add)
                         ' The row is selected first, so the delete acts on it. Any Yes/No
                         ' question that the delete raises is answered Yes by the handler.
                         DoubleClickRow(add.sprList, RowOf(add.sprList, 4, auto.ToString()))
                         add.cmdDel.PerformClick()
                         ' A count of 0 shows that the row is gone from the table.
                         deleted = CLng(Scalar("SELECT COUNT(*) FROM noticehosp WHERE nh_auto = " & auto))
                     End Sub)
            Assert.Equal("T2 하나 본문 add body bold|1|t2-add-첨부.txt|True|T2 add attachment", saved)
            Assert.Equal("T2 '등록' 공지|T2 하나 본문 add body bold|t2-add-첨부.txt", loaded)
            Assert.Equal("1|T2 고친 공지|T2 하나 본문 add body bold|t2-add-첨부.txt|.txt|T2 add attachment", edited)
            Assert.Equal("T2 고친 공지|T2 하나 본문 add body bold", shown)
            Assert.Equal(0L, deleted)
            Assert.Contains(Seen, Function(x) x.Contains("삭제가 완료되었습니다."))
        Finally
            CloseMain(main)
            File.Delete(attach)
            ' Both titles the row could carry are removed, in case a step failed between the save
            ' and the delete.
            Scalar("DELETE FROM noticehosp WHERE nh_title IN ('T2 ''등록'' 공지', 'T2 고친 공지')")
        End Try
    End Sub
End Class
