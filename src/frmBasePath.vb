Imports System.IO
Imports cspModCommon

''' <summary>
''' First-run dialog of SuClientCheck: chooses the shared folder (the server's eClick folder that
''' holds SuClient.ini) and writes it to eSetup.ini [eClick] BasePath.
''' </summary>
Public Class frmBasePath
    Private ReadOnly Property SetupFileName As String
        Get
            Return Application.StartupPath & "\eSetup.ini"
        End Get
    End Property

    Private Sub frmBasePath_Load(sender As Object, e As EventArgs) Handles Me.Load
        txtBasePath.Text = Trim(IniFile_Read(SetupFileName, "eClick", "BasePath"))
    End Sub

    Private Sub btnFind_Click(sender As Object, e As EventArgs) Handles btnFind.Click
        Using fbd As New FolderBrowserDialog With {.Description = "공유폴더를 선택하세요.", .ShowNewFolderButton = False}
            If Trim(txtBasePath.Text) <> "" AndAlso Directory.Exists(Trim(txtBasePath.Text)) Then
                fbd.SelectedPath = Trim(txtBasePath.Text)
            End If
            If fbd.ShowDialog() = DialogResult.OK Then
                txtBasePath.Text = fbd.SelectedPath
            End If
        End Using
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        ' Stored without a trailing separator: the caller appends "\SuClient.ini".
        Dim sPath As String = Trim(txtBasePath.Text).TrimEnd("\"c, "/"c)
        If sPath = "" Then
            Msg("공유폴더를 선택하세요.", MessageBoxButtons.OK, 1, "")
            Exit Sub
        End If
        If Not Directory.Exists(sPath) Then
            Msg("공유폴더(" & sPath & ")가 존재하지 않습니다.", MessageBoxButtons.OK, 1, "")
            Exit Sub
        End If
        ' The local SuClient.ini is copied from this folder when it is missing.
        If Not File.Exists(Application.StartupPath & "\SuClient.ini") AndAlso Not File.Exists(sPath & "\SuClient.ini") Then
            Msg("공유폴더에 SuClient.ini 파일이 없습니다." & vbCrLf & "공유폴더를 확인하세요.", MessageBoxButtons.OK, 1, "")
            Exit Sub
        End If

        IniFile_Write(SetupFileName, "eClick", "BasePath", sPath)
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub frmBasePath_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' SuClientCheck does not dispose it, and under Mono the finalizer of an undisposed dialog fails.
        Me.Dispose()
    End Sub
End Class
