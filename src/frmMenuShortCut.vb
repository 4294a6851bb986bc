Imports cspModCommon

''' <summary>
''' Edits the quick menu (빠른메뉴): SuClient.ini [빠른메뉴] keys 01 to 30 in the shared folder hold
''' program names (pronew.pro_myung), which frmMain.Create_MtPnlSubItems shows in that order.
''' </summary>
Public Class frmMenuShortCut
    ''' <summary>
    ''' MaxCount bounds the key loops in QuickListLoad and btnSave_Click as well as the add limit,
    ''' and Format(i, "00") makes the key names, so i = 7 reads and writes key "07".
    ''' </summary>
    Private Const MaxCount As Integer = 30
    Private Const Section As String = "빠른메뉴"

    ''' <summary>
    ''' Every usable program name is loaded once, without duplicates and in pro_seq then
    ''' pro_groupseq order; lstProgram only shows a filtered view of it, so typing a search never
    ''' queries the database again.
    ''' </summary>
    Private ReadOnly programNames As New List(Of String)

    Private ReadOnly Property IniFileName As String
        Get
            Return BasePath & "\SuClient.ini"
        End Get
    End Property

    Private Sub frmMenuShortCut_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' ProgramListLoad must run before ProgramListShow because the list is drawn from
        ' programNames; QuickListLoad also sets the count label through CountShow.
        ProgramListLoad()
        QuickListLoad()
        ProgramListShow()
    End Sub

    ''' <summary>
    ''' The programs a menu tile can open, filtered as frmMain filters its menus.
    ''' </summary>
    Private Sub ProgramListLoad()
        Dim sql As String
        sql = " SELECT pro_myung FROM pronew "
        sql &= " WHERE pro_index = '2' "
        sql &= " AND pro_dismenu <> '1' "
        sql &= " AND pro_etc1 <> 'N' "
        ' Each WSREC flag adds one more filter, and the values are quoted, so the comparisons are
        ' done on text.
        If WSREC.HanbangYn = False Then sql &= " AND pro_hanbang <= '1' "
        If WSREC.NonYn = False Then sql &= " AND pro_kind < '1' "
        If WSREC.HanLocalYn = True AndAlso WSREC.Setup18 = "N" Then
            sql &= " AND pro_hanbang in ('0', '2') "
        End If
        sql &= " ORDER BY pro_seq ASC, pro_groupseq ASC "

        programNames.Clear()
        Using dt As DataTable = My_SELECT(myCon, sql, WSREC.DBDir)
            For Each dr As DataRow In dt.Rows
                ' Appending "" turns a DBNull column into an empty string, which the next line
                ' then skips.
                Dim myung As String = Trim(dr("pro_myung") & "")
                If myung <> "" AndAlso Not programNames.Contains(myung) Then programNames.Add(myung)
            Next
        End Using
    End Sub

    Private Sub QuickListLoad()
        lstQuick.Items.Clear()
        ' Blank keys are skipped, as the menu itself skips them.
        For i As Integer = 1 To MaxCount
            ' Duplicate names are also skipped and the list closes up, so keys 01="A", 02="",
            ' 03="A", 04="B" load as A, B.
            Dim myung As String = Trim(IniFile_Read(IniFileName, Section, Format(i, "00")))
            If myung <> "" AndAlso Not lstQuick.Items.Contains(myung) Then lstQuick.Items.Add(myung)
        Next
        CountShow()
    End Sub

    Private Sub ProgramListShow()
        Dim search As String = Trim(txtSearch.Text)
        lstProgram.BeginUpdate()
        lstProgram.Items.Clear()
        For Each myung In programNames
            ' The match is a case-sensitive substring test, and an empty search shows every loaded
            ' name.
            If search = "" OrElse myung.Contains(search) Then lstProgram.Items.Add(myung)
        Next
        lstProgram.EndUpdate()
    End Sub

    Private Sub CountShow()
        lblQuick.Text = String.Format("빠른메뉴 ({0}/{1})", lstQuick.Items.Count, MaxCount)
    End Sub

    Private Sub txtSearch_TextChanged(sender As Object, e As EventArgs) Handles txtSearch.TextChanged
        ProgramListShow()
    End Sub

    Private Sub btnAdd_Click(sender As Object, e As EventArgs) Handles btnAdd.Click, lstProgram.DoubleClick
        ' With no selection, SelectedItem is Nothing and falls back to "", so the handler exits.
        Dim myung As String = If(lstProgram.SelectedItem, "").ToString
        If myung = "" Then Exit Sub
        ' A name is never added twice; the existing entry is selected instead, which keeps
        ' QuickListLoad's no-duplicate rule.
        If lstQuick.Items.Contains(myung) Then
            lstQuick.SelectedItem = myung
            Exit Sub
        End If
        If lstQuick.Items.Count >= MaxCount Then
            Msg("빠른메뉴는 " & MaxCount & "개까지 등록할 수 있습니다.", MessageBoxButtons.OK, 1, "")
            Exit Sub
        End If
        lstQuick.Items.Add(myung)
        lstQuick.SelectedIndex = lstQuick.Items.Count - 1
        CountShow()
    End Sub

    Private Sub btnRemove_Click(sender As Object, e As EventArgs) Handles btnRemove.Click, lstQuick.DoubleClick
        Dim idx As Integer = lstQuick.SelectedIndex
        If idx < 0 Then Exit Sub
        lstQuick.Items.RemoveAt(idx)
        ' The selection stays at the same index, or moves to the new last item: removing index 4
        ' of 5 items selects index 3.
        If lstQuick.Items.Count > 0 Then lstQuick.SelectedIndex = Math.Min(idx, lstQuick.Items.Count - 1)
        CountShow()
    End Sub

    Private Sub btnUp_Click(sender As Object, e As EventArgs) Handles btnUp.Click
        QuickMove(-1)
    End Sub

    Private Sub btnDown_Click(sender As Object, e As EventArgs) Handles btnDown.Click
        QuickMove(1)
    End Sub

    Private Sub QuickMove(offset As Integer)
        Dim idx As Integer = lstQuick.SelectedIndex
        Dim target As Integer = idx + offset
        ' Up on the first item (target -1), down on the last item, or no selection (idx -1) does
        ' nothing.
        If idx < 0 OrElse target < 0 OrElse target >= lstQuick.Items.Count Then Exit Sub
        Dim item = lstQuick.Items(idx)
        lstQuick.Items.RemoveAt(idx)
        lstQuick.Items.Insert(target, item)
        lstQuick.SelectedIndex = target
    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        ' Every key is written, so entries removed from the list are blanked in the file.
        For i As Integer = 1 To MaxCount
            ' List items fill keys in their display order, and the remaining keys get "": with 3
            ' items, keys 01-03 get names and 04-30 get "".
            Dim myung As String = If(i <= lstQuick.Items.Count, lstQuick.Items(i - 1).ToString, "")
            IniFile_Write(IniFileName, Section, Format(i, "00"), myung)
        Next
        ' Only this path writes the file and sets OK; btnClose closes without writing, so its
        ' edits are lost.
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub frmMenuShortCut_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' The default instance is disposed, so the next call reads the file again.
        Me.Dispose()
    End Sub
End Class
