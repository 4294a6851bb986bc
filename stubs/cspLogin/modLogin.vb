' Stand-in for the maker's login library: login dialog, password check against the usr table, rights from usr/authnew, login log rows.
Imports cspModCommon
Imports cspVarSetup.clsVarSetup

Namespace Global.cspLogin

    Public Module modLogin__

        ''' <summary>마지막으로 로그인한 사용자 (키오스크 등 다른 모듈에 넘긴다).</summary>
        Public usrR As userRecord

        ''' <summary>usr 테이블 한 줄 (DpQueryFirst 가 열 이름으로 채운다).</summary>
        Friend Class UsrRow
            Public usr_id As String
            Public usr_name As String
            Public usr_bu As String
            Public usr_jinchal As String
            Public usr_part As String
            Public usr_readingauth As String
            Public usr_stop As String
            Public pass_ok As Long
        End Class

        ''' <summary>authnew 한 줄</summary>
        Friend Class AuthRow
            Public auth_auth As String
            Public auth_select As String
            Public auth_delete As String
            Public auth_insert As String
            Public auth_update As String
            Public auth_print As String
        End Class

        ''' <summary>전체 권한을 가진 관리자 아이디</summary>
        Friend Function IsAdministrator(ByVal id As String) As Boolean
            Dim u As String = If(id, "").Trim().ToUpper()
            Return u = "ADMINISTRATOR" OrElse u = "@SUPER"
        End Function

        ''' <summary>프로그램 권한을 보지 않고 로그인만 하는 이름 (메인메뉴, 태블릿)</summary>
        Private Function IsMenuLogin(ByVal program As String) As Boolean
            Dim p As String = If(program, "").Trim().ToUpper()
            Return p = "" OrElse p = "메인메뉴" OrElse p = "TABLETPC"
        End Function

        ''' <summary>
        ''' 아이디와 비밀번호를 usr 테이블(usr_pass = SHA2(비밀번호, 256))과 맞춰 보고, 맞으면 user 에
        ''' 사용자 정보(ID, Name, Bu, Jinchal, Part, ReadingAuth)를 채운다. 틀리면 그 까닭(문구)을 돌려준다.
        ''' </summary>
        Friend Function CheckPassword(ByVal id As String, ByVal pw As String, ByRef user As userRecord) As String
            Dim row As UsrRow
            Try
                row = DpQueryFirst(Of UsrRow)(myCon,
                    "SELECT usr_id, usr_name, usr_bu, usr_jinchal, usr_part, usr_readingauth, usr_stop, " &
                    "       (usr_pass = SHA2(@pw, 256)) AS pass_ok " &
                    "FROM usr WHERE usr_id = @id",
                    New With {.id = If(id, "").Trim(), .pw = If(pw, "")}, WSREC.DBDir)
            Catch ex As Exception
                Return "사용자 정보를 읽지 못했습니다." & vbCrLf & ex.Message
            End Try
            If row Is Nothing Then Return "등록되지 않은 아이디입니다."
            If row.pass_ok = 0 Then Return "비밀번호가 일치하지 않습니다."
            Dim stopYmd As String = If(row.usr_stop, "").Trim()
            If stopYmd <> "" AndAlso String.CompareOrdinal(stopYmd, Date.Today.ToString("yyyyMMdd")) <= 0 Then
                Return "사용이 중지된 아이디입니다. (" & stopYmd & ")"
            End If

            user = New userRecord With {
                .ID = Trim(row.usr_id & ""),
                .Name = Trim(row.usr_name & ""),
                .Bu = Trim(row.usr_bu & ""),
                .Jinchal = Trim(row.usr_jinchal & ""),
                .Part = Trim(row.usr_part & ""),
                .ReadingAuth = Trim(row.usr_readingauth & ""),
                .All = "0", .aSelect = "0", .aInsert = "0", .aUpdate = "0", .aDelete = "0", .aPrint = "0"
            }
            Return Nothing
        End Function

        ''' <summary>
        ''' 비밀번호가 맞은 user 의 권한을 program 에 맞춰 채운다. 메인메뉴/태블릿 로그인은 권한을 묻지 않는다
        ''' (관리자는 전체 권한). 다른 프로그램은 authReadFromID 로 권한이 있어야 한다. 안 되면 그 까닭.
        ''' </summary>
        Friend Function CheckProgramAuth(ByVal program As String, ByRef user As userRecord) As String
            If IsAdministrator(user.ID) Then
                usrAuthSetting(user)
                Return Nothing
            End If
            If IsMenuLogin(program) Then Return Nothing
            If authReadFromID(user, program, False) Then Return Nothing
            Return "'" & program & "' 사용 권한이 없습니다."
        End Function

        ''' <summary>
        ''' 로그인. id 와 pw 가 주어지면 먼저 창 없이 확인하고, 안 되면(또는 주어지지 않으면) 로그인 창을 띄운다.
        ''' 틀린 비밀번호는 알림 뒤 창에 머문다. 성공하면 userRecord 를 채우고 로그인 기록을 남긴다
        ''' (userRecord.logAuto = loginacclog.lal_auto) 뒤 True, 취소하면 False.
        ''' mode: 2 = 프로그램을 시작할 때의 로그인, 0 = 다시 로그인(로그아웃 뒤, 프로그램별). tablet: 큰 글씨의 태블릿 화면.
        ''' </summary>
        Public Function LogIn(ByVal program As String, ByRef userRecord As userRecord, ByVal mode As Integer,
                              ByVal id As String, ByVal pw As String, ByVal tablet As Boolean) As Boolean
            Dim user As userRecord = Nothing

            Dim ok As Boolean = False
            If Not String.IsNullOrEmpty(id) AndAlso Not String.IsNullOrEmpty(pw) Then
                ok = CheckPassword(id, pw, user) Is Nothing AndAlso CheckProgramAuth(program, user) Is Nothing
            End If

            If Not ok Then
                Dim checked As userRecord = Nothing
                Dim check As Func(Of String, String, String) =
                    Function(i As String, p As String) As String
                        Dim u As userRecord = Nothing
                        Dim err As String = CheckPassword(i, p, u)
                        If err Is Nothing Then err = CheckProgramAuth(program, u)
                        If err Is Nothing Then checked = u
                        Return err
                    End Function
                Using frm As New frmLogin(program, mode, If(id, ""), tablet, WSREC?.HosName, check)
                    If frm.ShowDialog() <> DialogResult.OK Then Return False
                End Using
                user = checked
            End If

            LoginLogInsert_In(program, user)
            userRecord = user
            usrR = user
            Return True
        End Function

        ''' <summary>
        ''' userRecord.ID 의 program 권한을 authnew 에서 읽어 All/aSelect/aDelete/aInsert/aUpdate/aPrint 에 넣는다
        ''' (관리자는 전체 권한). 전체/조회/삭제/입력/수정 중 하나라도 있으면 True; 없고 showMsg 면 알린다.
        ''' </summary>
        Public Function authReadFromID(ByRef userRecord As userRecord, ByVal program As String, ByVal showMsg As Boolean) As Boolean
            If IsAdministrator(userRecord.ID) Then
                usrAuthSetting(userRecord)
                Return True
            End If

            Dim row As AuthRow = Nothing
            Try
                row = DpQueryFirst(Of AuthRow)(myCon,
                    "SELECT auth_auth, auth_select, auth_delete, auth_insert, auth_update, auth_print " &
                    "FROM authnew WHERE auth_user = @id AND auth_promyung = @pro",
                    New With {.id = If(userRecord.ID, ""), .pro = If(program, "").Trim()}, WSREC.DBDir)
            Catch
                row = Nothing
            End Try

            Dim one = Function(v As String) If(Trim(v & "") = "1", "1", "0")
            If row Is Nothing Then
                userRecord.All = "0" : userRecord.aSelect = "0" : userRecord.aDelete = "0"
                userRecord.aInsert = "0" : userRecord.aUpdate = "0" : userRecord.aPrint = "0"
            Else
                userRecord.All = one(row.auth_auth)
                If userRecord.All = "1" Then
                    userRecord.aSelect = "1" : userRecord.aDelete = "1" : userRecord.aInsert = "1"
                    userRecord.aUpdate = "1" : userRecord.aPrint = "1"
                Else
                    userRecord.aSelect = one(row.auth_select)
                    userRecord.aDelete = one(row.auth_delete)
                    userRecord.aInsert = one(row.auth_insert)
                    userRecord.aUpdate = one(row.auth_update)
                    userRecord.aPrint = one(row.auth_print)
                End If
            End If

            Dim allowed As Boolean = userRecord.All = "1" OrElse userRecord.aSelect = "1" OrElse userRecord.aDelete = "1" OrElse
                                     userRecord.aInsert = "1" OrElse userRecord.aUpdate = "1"
            If Not allowed AndAlso showMsg Then
                Msg("'" & program & "' 사용 권한이 없습니다." & vbCrLf & "관리자에게 권한을 요청하세요.", MessageBoxButtons.OK, 2)
            End If
            Return allowed
        End Function

        ''' <summary>전체 권한을 준다 (관리자, 로그인을 쓰지 않는 설정, 관리 메뉴).</summary>
        Public Sub usrAuthSetting(ByRef userRecord As userRecord)
            userRecord.All = "1"
            userRecord.aSelect = "1"
            userRecord.aInsert = "1"
            userRecord.aUpdate = "1"
            userRecord.aDelete = "1"
            userRecord.aPrint = "1"
        End Sub

    End Module

End Namespace
