' Stand-in for the A/S contract component prjAs.clsAs: it always refuses (no contract can be made here).
Imports System.Runtime.InteropServices

Namespace Global.prjAs

    <ComVisible(True), ProgId("prjAs.clsAs")>
    Public Class clsAs

        ''' <summary>
        ''' A/S 계약 요청. 이 환경에는 계약 서버가 없으므로 계약은 언제나 거부된다:
        ''' 안내 메시지를 띄우고 False 를 돌려준다 (계약 정보는 어디에도 쓰지 않는다).
        ''' </summary>
        Public Function AsContract(ByVal myCon As Object, ByVal AsString As String) As Boolean
            MessageBox.Show("A/S계약을 진행할 수 없습니다." & vbCrLf &
                            "계약 정보가 없습니다. 담당자에게 연락하시기 바랍니다.",
                            "A/S계약", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Return False
        End Function

    End Class

End Namespace
