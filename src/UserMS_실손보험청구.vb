' Loads and saves the settings for filing private medical insurance claims on a settings page that
' implements IMasterSetting. Load_Data reads slash-delimited strings from BaseListR.실손보험청구, splits
' them and fills the form. Save_Data rebuilds those strings from the controls and either replaces
' the "CInsurance" record or deletes it, depending on chkInsUse. chkInsUse_CheckedChanged enables
' or disables every input to match that box.
Imports cspModCommon

Public Class UserMS_실손보험청구
    Implements IMasterSetting
    Public Sub Load_Data() Implements IMasterSetting.Load_Data
        txtInsName.Text = ""
        cmbInsGateWay.Items.Clear()
        txtInsIP.Text = ""
        txtInsPort.Text = ""
        Dim SetInsWaitTime() As String
        Dim HDDList As IO.DriveInfo()
        Dim SetInsIP() As String
        Dim SetInsReqName() As String
        ' Each stored value packs several settings separated by "/", so the number of pieces
        ' decides which controls get filled.
        SetInsWaitTime = Split(BaseListR.실손보험청구.ClwaitTime, "/")
        HDDList = IO.DriveInfo.GetDrives()
        SetInsIP = Split(BaseListR.실손보험청구.CIip, "/")
        SetInsReqName = Split(BaseListR.실손보험청구.CIcorpName, "/")
        ' The gateway combo lists every drive on the machine, so a stored drive can only be
        ' selected if it exists here.
        For i = 0 To HDDList.Length - 1
            cmbInsGateWay.Items.Add(HDDList(i).Name)
        Next

        If SetInsReqName(0) <> "" Then

            ' Checking this box runs chkInsUse_CheckedChanged, which enables chkUseR and chkUseT.
            ' The branch below may then disable them again, so this line has to come first.
            chkInsUse.Checked = True
            txtInsName.Text = SetInsReqName(0)

            ' With only a name stored and no usage code after the slash, the R/T choice is locked
            ' off.
            If SetInsReqName.Count > 1 Then
                Select Case SetInsReqName(1)
                    Case "0"
                        chkUseR.Checked = False
                        chkUseT.Checked = False
                    Case "1"
                        chkUseR.Checked = True
                    Case "2"
                        chkUseT.Checked = True
                End Select
            Else
                chkUseR.Enabled = False : chkUseT.Enabled = False
                chkUseR.Checked = False : chkUseT.Checked = False
            End If

            ' One piece means the IP was stored without a drive, and the drive comes from
            ' CIGWdrive. Two pieces means a drive was saved in front of the IP, as Save_Data
            ' writes it.
            Select Case SetInsIP.Count
                Case 1 'gw폴더 기본설정일때 G:
                    cmbInsGateWay.SelectedItem = BaseListR.실손보험청구.CIGWdrive
                    txtInsIP.Text = BaseListR.실손보험청구.CIip
                    txtHPintroduction.Text = ""
                ' In this form CIGWdrive holds the hospital introduction text rather than a drive.
                Case 2 'gw설치 드라이브 변경 했을때 예 H:/ 일수있으므로 ip앞에 드라이브문자가있다.
                    cmbInsGateWay.SelectedItem = SetInsIP(0)
                    txtInsIP.Text = SetInsIP(1)
                    txtHPintroduction.Text = BaseListR.실손보험청구.CIGWdrive
            End Select

            txtInsPort.Text = BaseListR.실손보험청구.CIport
            If BaseListR.실손보험청구.CIsms = "1" Then
                chkSMSJupsu.Checked = True
            ElseIf BaseListR.실손보험청구.CIsms = "2" Then
                chkSMSSunap.Checked = True
            ElseIf BaseListR.실손보험청구.CIsms = "3" Then
                chkSMSDirect.Checked = True
            End If

            ' The pieces are the wait time, the waiting count, the alarm and the after-payment
            ' flag. Older records with fewer pieces leave the missing fields blank.
            txtWaitTime.Text = SetInsWaitTime(0)
            Select Case SetInsWaitTime.Count
                Case 1
                    txtDaegiNum.Text = ""
                    txtykAlarm.Text = ""
                Case 2
                    txtDaegiNum.Text = SetInsWaitTime(1)
                    txtykAlarm.Text = ""
                Case 3
                    txtDaegiNum.Text = SetInsWaitTime(1)
                    txtykAlarm.Text = SetInsWaitTime(2)
                Case 4
                    txtDaegiNum.Text = SetInsWaitTime(1)
                    txtykAlarm.Text = SetInsWaitTime(2)
                    If SetInsWaitTime(3) = "1" Then
                        chkIbSunapUseY.Checked = True
                    Else
                        chkIbSunapUseN.Checked = True
                    End If
            End Select
        Else
            chkUseR.Enabled = False : chkUseT.Enabled = False
            chkUseR.Checked = False : chkUseT.Checked = False
        End If
    End Sub
    Public Sub Save_Data() Implements IMasterSetting.Save_Data
        Dim CorpName As String
        Dim IsUse As String
        Dim CCorpName As String
        CorpName = Trim(txtInsName.Text)
        ' chkUseR wins when both boxes are checked. With use switched off, IsUse is "0".
        If chkInsUse.Checked = True Then
            If chkUseR.Checked = True Then
                IsUse = "1"
            ElseIf chkUseT.Checked = True Then
                IsUse = "2"
            End If
        Else
            IsUse = "0"
        End If
        CCorpName = CorpName + "/" + IsUse

        Dim strCorpName As String
        Dim strIP As String
        Dim strPort As String
        Dim strGWdrIP As String
        Dim strUSE As String
        Dim strWaitTime1 As String
        Dim strIbSunapUse4 As String

        strCorpName = cmbInsGateWay.SelectedItem
        strIP = txtInsIP.Text
        strPort = txtInsPort.Text
        ' This builds "drive/IP", for example a drive of "D:\" with 10.0.0.5. Load_Data splits it
        ' back apart into two pieces.
        strGWdrIP = SqlString(strCorpName) + "/" + strIP

        ' Only the first checked SMS option is saved, in the order 1, 2, 3.
        If chkSMSJupsu.Checked = True Then
            strUSE = "1"
        ElseIf chkSMSSunap.Checked = True Then
            strUSE = "2"
        ElseIf chkSMSDirect.Checked = True Then
            strUSE = "3"
        End If

        Dim strHospIntroduction As String
        strHospIntroduction = txtHPintroduction.Text

        If chkIbSunapUseY.Checked Then
            strIbSunapUse4 = "1"
        Else
            strIbSunapUse4 = "0"
        End If

        ' All four pieces are always written, for example "30/5/10/1". Load_Data therefore reaches
        ' its Case 4 branch on the next load.
        strWaitTime1 = txtWaitTime.Text + "/" + txtDaegiNum.Text + "/" + txtykAlarm.Text + "/" + strIbSunapUse4
        If chkInsUse.Checked = True Then
            ' When use is switched off, the whole record is removed instead of being saved with a
            ' "0" flag.
            clsBaseList.Replace("실손보험청구", "CInsurance", CCorpName, strHospIntroduction, strGWdrIP, strPort, strUSE, strWaitTime1, Nothing)
        Else
            clsBaseList.Delete("실손보험청구", "CInsurance")
        End If
    End Sub

    ''' <summary>
    ''' The panels are toggled as a whole, so every SMS and payment option inside them follows the
    ''' main checkbox.
    ''' </summary>
    Private Sub chkInsUse_CheckedChanged(sender As Object, e As EventArgs) Handles chkInsUse.CheckedChanged
        Dim bln As Boolean
        bln = chkInsUse.Checked
        txtInsName.Enabled = bln
        cmbInsGateWay.Enabled = bln
        txtInsIP.Enabled = bln
        txtInsPort.Enabled = bln
        chkUseR.Enabled = bln
        chkUseT.Enabled = bln
        txtWaitTime.Enabled = bln
        txtDaegiNum.Enabled = bln
        txtykAlarm.Enabled = bln
        pnlSMS.Enabled = bln
        pnlibSunap.Enabled = bln

    End Sub
End Class
