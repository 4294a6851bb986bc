' Stand-in for cspEMRManagement.dll (loaded by file name): clsEMRManagement.EMRViewer opens the viewer window "frmEMRViewer".
Imports SuiteStandIn

Namespace Global.cspEMRManagement

    Public Class clsEMRManagement
        ''' <summary>EMR 뷰어를 연다 (모달 아님). 호출한 쪽은 Application.OpenForms("frmEMRViewer")가 닫힐 때 끝난다.</summary>
        Public Sub EMRViewer(owner As Object, userRecord As Object, Optional path As String = "")
            Dim f As New StandInWindow("cspEMRManagement", "EMRViewer", "owner", owner, "userRecord", userRecord, "path", path)
            f.Name = "frmEMRViewer"
            f.Show()
        End Sub
    End Class

End Namespace
