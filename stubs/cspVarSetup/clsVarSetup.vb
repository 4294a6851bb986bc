' Stand-in for the maker's cspVarSetup library: the shared user record and the table-creation request.
Namespace Global.cspVarSetup

    Public Class clsVarSetup

        ''' <summary>
        ''' 로그인한 사용자 정보와 권한. 권한 값은 "1"(있음) / "0"(없음).
        ''' </summary>
        Public Structure userRecord
            Public ID As String
            Public Name As String
            Public Bu As String
            Public Jinchal As String
            Public Part As String
            Public ReadingAuth As String
            ''' <summary>로그인 기록(loginacclog.lal_auto)의 번호. 0이면 기록 없음.</summary>
            Public logAuto As Long
            Public All As String
            Public aSelect As String
            Public aInsert As String
            Public aUpdate As String
            Public aDelete As String
            Public aPrint As String
        End Structure

        ''' <summary>
        ''' TableCreate 에 넘기는 생성 요청: 데이터베이스, 테이블(또는 뷰) 이름,
        ''' 같은 구조로 만들 원본 테이블(LikeTable), 뷰 여부와 뷰의 원본 테이블.
        ''' </summary>
        Public Class CreateTableRecord
            Public DataBase As String
            Public TableName As String
            Public LikeTable As String
            Public IsView As Boolean
            Public ViewSource As String

            Public Sub New(ByVal dataBase As String, ByVal tableName As String,
                           Optional ByVal likeTable As String = "", Optional ByVal isView As Boolean = False,
                           Optional ByVal viewSource As String = "")
                Me.DataBase = dataBase
                Me.TableName = tableName
                Me.LikeTable = likeTable
                Me.IsView = isView
                Me.ViewSource = viewSource
            End Sub
        End Class

    End Class

End Namespace
