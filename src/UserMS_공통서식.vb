' Lets the user choose between using all seven common forms or only a chosen subset, stored under
' the "CFuse" setting. Load_Data shows the stored choice. The two top check boxes switch the group
' of seven boxes on or off. Save_Data turns the boxes into a space-separated string of "1"/"0"
' flags.
Imports DevComponents.DotNetBar.Controls

Imports cspModCommon.clsBaseList
Imports cspModCommon.modCommon

Public Class UserMS_공통서식
    Implements IMasterSetting

#Region "IMasterSetting 멤버"
    Public Sub Load_Data() Implements IMasterSetting.Load_Data
        ' An empty stored value means every form is in use, so only the "all" box is checked.
        If BaseListR.공통서식사용여부.cfUse = "" Then
            Me.chkCFAll.Checked = True
        Else
            SetCheckBoxChecked()
            Me.chkCFPart.Checked = True
        End If
    End Sub

    Public Sub Save_Data() Implements IMasterSetting.Save_Data
        Dim cfUse As New Dictionary(Of Integer, Boolean)
        Dim cfUseValue As String = Nothing

        If Not Me.chkCFAll.Checked Then
            For i As Integer = 1 To 7
                Dim cfPart As CheckBoxX = CType(Me.gb_cfPart.Controls(String.Format("chkCF0{0}", i)), CheckBoxX)
                cfUse.Add(i, cfPart.Checked)
            Next

            ' With boxes 1–6 checked and 7 unchecked, the flags join into "1 1 1 1 1 1 0".
            Dim pr() As String = cfUse.Values.Select(Function(x) If(x = True, "1", "0")).ToArray

            ' With no "0" present, every form is chosen, which is saved like "all": the setting is
            ' deleted.
            If Array.IndexOf(pr, "0") = -1 Then
                cfUseValue = ""
            Else
                cfUseValue = Join(pr, " ")
            End If
        End If

        If cfUseValue = "" Then
            Delete("CFuse", "CFuse")
        Else
            Replace("CFuse", "CFuse", "공통서식사용여부", cfUseValue)
        End If
    End Sub
#End Region

    Private Sub chkCFPart_CheckedChanged(sender As Object, e As EventArgs) Handles chkCFPart.CheckedChanged, chkCFAll.CheckedChanged
        ' Only the box just checked does the work below; unchecking its counterpart re-enters this
        ' handler and exits here.
        If sender.Checked = False Then Exit Sub
        ' Only one of the two may stay checked: Save_Data reads chkCFAll first.
        If sender Is chkCFPart Then chkCFAll.Checked = False Else chkCFPart.Checked = False

        gb_cfPart.Enabled = chkCFPart.Checked
        If chkCFPart.Checked = True Then
            SetCheckBoxChecked()
        Else
            ' Choosing "all" clears the seven boxes.
            chkCF01.Checked = False : chkCF02.Checked = False
            chkCF03.Checked = False : chkCF04.Checked = False
            chkCF05.Checked = False : chkCF06.Checked = False
            chkCF07.Checked = False
        End If
    End Sub

    Private Sub SetCheckBoxChecked()
        chkCF01.Checked = BaseListR.공통서식사용여부.Use낙상위험도평가도구
        chkCF02.Checked = BaseListR.공통서식사용여부.Use낙상사고발생보고서
        chkCF03.Checked = BaseListR.공통서식사용여부.Use욕창위험도평가기록지
        chkCF04.Checked = BaseListR.공통서식사용여부.Use통증평가기록지
        chkCF05.Checked = BaseListR.공통서식사용여부.UseMMSE
        chkCF06.Checked = BaseListR.공통서식사용여부.UseGDS
        chkCF07.Checked = BaseListR.공통서식사용여부.UseCDR
    End Sub
End Class
