' Lets the user edit two announcement texts kept as keys 01 and 02 of the 멘트 section in
' SuClient.ini beside the executable. Load reads both keys into the two text boxes. Save and
' Delete ask for confirmation, then go through MentSave, which writes both keys together, either
' with the trimmed box contents or with empty strings. Pressing Enter moves focus from the first
' box to the second and then to the Save button.
Imports cspModCommon.modCommon
Public Class frmMent

    Private Sub frmMent_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        MentRead()

        Lblinfo.Text = "이 곳에서 저장되는 멘트는 진료실에서 대기자를 더블 클릭 시 방송됩니다."

    End Sub


    ''' <summary>
    ''' Key 01 fills txtHoching and key 02 fills TxtMent, the same keys MentSave writes back.
    ''' </summary>
    Private Sub MentRead()
        Dim FileName As String = Application.StartupPath & "\SuClient.ini"

        Dim appSection As String = "멘트"

        Dim keyName As String = "01"
        Dim strTemp As String = IniFile_Read(FileName, appSection, keyName)
        txtHoching.Text = strTemp

        appSection = "멘트"
        keyName = "02"
        strTemp = IniFile_Read(FileName, appSection, keyName)
        TxtMent.Text = strTemp
    End Sub

    Private Sub CmdSave_Click(sender As Object, e As EventArgs) Handles CmdSave.Click

        Dim a As String = Msg("멘트를 저장하시겠습니까?", MessageBoxButtons.YesNo, 1, "")

        If a = vbYes Then

            ' Only the ment box is checked, so text in txtHoching alone is not saved.
            If Trim(TxtMent.Text) <> "" Then
                MentSave("저장")
                Msg("저장되었습니다.", MessageBoxButtons.OK, 1, "")
            Else
                Msg("저장할 자료가 없습니다.!!!", MessageBoxButtons.OK, 1, "")
                TxtMent.Focus()
            End If
        End If

    End Sub

    ''' <summary>
    ''' Gubun picks the mode: 저장 writes the trimmed box texts, and 삭제 clears both boxes and writes
    ''' empty strings to both keys.
    ''' </summary>
    Private Sub MentSave(Gubun As String)
        Dim FileName As String = Application.StartupPath & "\SuClient.ini"
        Dim appSection As String = "멘트"
        Dim strMent As String
        Dim strHochin As String
        If Gubun = "저장" Then
            strMent = Trim(TxtMent.Text)
            strHochin = Trim(txtHoching.Text)
        ElseIf Gubun = "삭제" Then
            strMent = ""
            strHochin = ""
            TxtMent.Text = ""
            txtHoching.Text = ""
        End If


        IniFile_Write(FileName, appSection, "01", strHochin)
        IniFile_Write(FileName, appSection, "02", strMent)

        txtHoching.Focus()
    End Sub

    Private Sub CmdDelete_Click(sender As Object, e As EventArgs) Handles CmdDelete.Click
        Dim a As String = Msg("저장된 멘트를 삭제하시겠습니까?", MessageBoxButtons.YesNo, 1, "")

        If a = vbYes Then

            ' Deletion goes ahead only when the ment box has text, whatever txtHoching holds.
            If Trim(TxtMent.Text) <> "" Then
                MentSave("삭제")
                Msg("삭제되었습니다.", MessageBoxButtons.OK, 1, "")
            Else
                Msg("삭제할 자료가 없습니다.!!!", MessageBoxButtons.OK, 1, "")
                TxtMent.Focus()
            End If
        End If
    End Sub

    Private Sub Cmdcancel_Click(sender As Object, e As EventArgs) Handles Cmdcancel.Click
        ' Clears only the boxes; the ini file keeps its values until Save or Delete runs.
        txtHoching.Text = ""
        TxtMent.Text = ""

    End Sub

    Private Sub CmdExit_Click(sender As Object, e As EventArgs) Handles CmdExit.Click
        Me.Close()
    End Sub

    Private Sub frmMent_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' ProgramLoad does not dispose it, and under Mono the finalizer of an undisposed dialog fails.
        Me.Dispose()
    End Sub

    Private Sub txtHoching_KeyDown(sender As Object, e As KeyEventArgs) Handles txtHoching.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter

                TxtMent.Focus()
        End Select
    End Sub

    Private Sub TxtMent_KeyDown(sender As Object, e As KeyEventArgs) Handles TxtMent.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter
                CmdSave.Focus()
        End Select
    End Sub
End Class
