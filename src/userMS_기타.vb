' Implements the IMasterSetting load and save cycle for a panel of miscellaneous options.
' Load_Data fills checkboxes, radio buttons, a text box and an icon picture from BaseListR values
' and clsBaseList key checks. Save_Data writes them back through CheckBoxSaveFunc,
' clsBaseList.Replace and clsBaseList.Delete. The image in pbIcon is state shared by loading, the
' click and clear handlers, and saving. A separate button creates a desktop shortcut for the
' backup executable.
Imports System.IO
Imports cspModCommon
Imports cspModCommon.modCommon
Imports System.Drawing.Imaging

Public Class userMS_기타
    Implements IMasterSetting
    Public Sub Load_Data() Implements IMasterSetting.Load_Data
        chk경과기록알림미사용.Checked = BaseListR.메세지.경과기록알림미사용
        chk마감사용여부.Checked = BaseListR.마감.사용
        chk간식비완료환자체크.Checked = BaseListR.간식비.완료환자체크
        pbIcon.Image = BaseListR.Icon?.ToBitmap()

        Dim ary As RadioButton() = {optBsCodeDisp0, optBsCodeDisp1, optBsCodeDisp2, optBsCodeDisp3, optBsCodeDisp4}
        ' Clamp keeps a stored value outside the five buttons from indexing past the array; for
        ' example, a stored 7 checks optBsCodeDisp4 and a negative value checks optBsCodeDisp0.
        ary(Clamp(BaseListR.bsCodeDisp, 0, UBound(ary))).Checked = True

        chkDCMsg.Checked = clsBaseList.Exists("msg", "day")
        chkSetting_일괄등록사용안함.Checked = clsBaseList.Exists("개인정신치료", "일괄등록사용안함")
        chk수납마감사용여부.Checked = clsBaseList.Exists("수납마감", "사용")
        chk청구마감사용여부.Checked = clsBaseList.Exists("청구마감", "사용")
        chk영수증기간.Checked = clsBaseList.Exists("영수증기간", "사용")
        chk영수증진료실설정.Checked = clsBaseList.Exists("영수증진료실설정", "사용")
        chkCardBase.Checked = clsBaseList.Exists("기본카드수납", "사용")
        chkEMR인증.Checked = BaseListR.EMR인증.사용
        chkConsultDB.Checked = BaseListR.consultDB.사용
        txtConsultDBComName.Text = BaseListR.consultDB.DemonConputer
        chk수납대장마감구분.Checked = clsBaseList.Exists("수납대장마감구분", "사용")
    End Sub

    Public Sub Save_Data() Implements IMasterSetting.Save_Data
        '메세지
        CheckBoxSaveFunc(chkDCMsg, "msg", "day")
        CheckBoxSaveFunc(chkSetting_일괄등록사용안함, "개인정신치료", "일괄등록사용안함")

        '아이콘
        If pbIcon.Image IsNot Nothing Then
            ' The icon is stored as PNG bytes. When the picture is empty, the key is deleted so
            ' that no icon is loaded next time.
            clsBaseList.Replace("icon", "", "", "", "", Nothing, Nothing, Nothing, Image2Byte(pbIcon.Image, ImageFormat.Png))
        Else
            clsBaseList.Delete("icon", "")
        End If

        'BaseList
        CheckBoxSaveFunc(chk경과기록알림미사용, "메세지", "경과기록알림미사용")
        CheckBoxSaveFunc(chk마감사용여부, "마감", "사용")
        CheckBoxSaveFunc(chk수납마감사용여부, "수납마감", "사용")
        CheckBoxSaveFunc(chk청구마감사용여부, "청구마감", "사용")
        CheckBoxSaveFunc(chk간식비완료환자체크, "간식비", "완료환자체크")

        CheckBoxSaveFunc(chk영수증기간, "영수증기간", "사용")
        CheckBoxSaveFunc(chk영수증진료실설정, "영수증진료실설정", "사용")
        CheckBoxSaveFunc(chkCardBase, "기본카드수납", "사용")

        ' The key is cleared first and rewritten only for a nonzero choice, so option 0 is saved
        ' as an absent key. For example, optBsCodeDisp2 gives IndexOf 2 and stores "2". If no
        ' button is checked, IndexOf returns -1 and the key stays deleted.
        clsBaseList.Delete("병동표시설정")
        Dim bsDisp = Array.IndexOf({optBsCodeDisp0.Checked, optBsCodeDisp1.Checked, optBsCodeDisp2.Checked,
                                   optBsCodeDisp3.Checked, optBsCodeDisp4.Checked}, True)
        If bsDisp > 0 Then clsBaseList.Replace("병동표시설정", bsDisp.ToString)

        CheckBoxSaveFunc(chkEMR인증, "EMR인증", "사용")

        CheckBoxSaveFunc(chkConsultDB, "consultDB", "사용")
        ' The computer name is written only while the checkbox is on.
        If chkConsultDB.Checked Then
            clsBaseList.Replace("consultDB", "DemonComputer", txtConsultDBComName.Text)
        Else
            clsBaseList.Delete("consultDB")
        End If
        CheckBoxSaveFunc(chk수납대장마감구분, "수납대장마감구분", "사용")
    End Sub

    Private Sub btnIconClear_Click(sender As Object, e As EventArgs) Handles btnIconClear.Click
        If pbIcon.Image IsNot Nothing Then
            ' Disposing releases the bitmap's resources before the reference is dropped.
            pbIcon.Image.Dispose()
            pbIcon.Image = Nothing
        End If
    End Sub

    Private Sub pbIcon_Click(sender As Object, e As EventArgs) Handles pbIcon.Click
        Try
            Using ofd As New OpenFileDialog()
                ofd.InitialDirectory = Application.StartupPath
                ofd.Filter = "icon files (*.ico)|*.ico"
                ofd.RestoreDirectory = True

                If ofd.ShowDialog = Windows.Forms.DialogResult.OK Then
                    Using icon As New Icon(ofd.FileName)
                        ' The old image is disposed only after the new bitmap is assigned, so the
                        ' PictureBox never shows a disposed image. ToBitmap gives a bitmap that
                        ' outlives the Icon, which is closed by Using.
                        Dim oldImage As Image = pbIcon.Image
                        pbIcon.Image = icon.ToBitmap
                        If oldImage IsNot Nothing Then oldImage.Dispose()
                    End Using
                End If
            End Using
        Catch
            ' Any failure to open or read the selected file ends here with a message, and the
            ' current image is left unchanged.
            Msg("아이콘을 불러오는 도중 오류가 발생하였습니다.", MessageBoxButtons.OK, 1, "")
        End Try
    End Sub

    Private Sub btnBackupIconAdd_Click(sender As Object, e As EventArgs) Handles btnBackupIconAdd.Click
        Dim FilePath As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.CommonDesktopDirectory),
                                              "pelnodexBackup.lnk")

        ' The shortcut is created only when the file at this common desktop path is absent.
        If Not File.Exists(FilePath) Then
            CreateShortcut(Application.StartupPath, "pelnodexBackUp.exe", "eClick백업.lnk",
                           Environment.SpecialFolder.Desktop, "A1")
        End If

    End Sub

End Class
