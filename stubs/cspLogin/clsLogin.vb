' Stand-in for the maker's login library clsLogin: the program login that follows the main menu's user, and the password check without a dialog.
Imports cspModCommon
Imports cspVarSetup.clsVarSetup

Namespace Global.cspLogin

    Public Class clsLogin

        ''' <summary>
        ''' 메인메뉴에 로그인한 사용자(userRecord.ID)로 program 을 연다: 권한(authnew)을 읽어 채우고
        ''' 있으면 True. 아직 로그인한 사용자가 없으면 로그인 창을 띄운다.
        ''' wsrec, con 은 호출측의 WSREC, myCon (같은 공용 상태라 모듈의 것을 쓴다).
        ''' </summary>
        Public Function LoginAuth(ByVal wsrec As Object, ByVal con As Object, ByRef userRecord As userRecord, ByVal program As String) As Boolean
            If String.IsNullOrEmpty(userRecord.ID) Then
                Return LogIn(program, userRecord, 0, "", "", False)
            End If
            Return authReadFromID(userRecord, program, True)
        End Function

        ''' <summary>
        ''' 창 없이 아이디/비밀번호를 확인한다. 맞으면 userRecord 에 사용자와 program 권한을 채우고 True.
        ''' (로그인 기록은 남기지 않는다.)
        ''' </summary>
        Public Function PasswordConfirm(ByRef userRecord As userRecord, ByVal program As String, ByVal id As String, ByVal pw As String) As Boolean
            Dim user As userRecord = Nothing
            If CheckPassword(id, pw, user) IsNot Nothing Then Return False
            If CheckProgramAuth(program, user) IsNot Nothing Then Return False
            userRecord = user
            Return True
        End Function

    End Class

End Namespace
