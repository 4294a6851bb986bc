' Stand-in for the maker's cspModCommon library: the baselist settings store (clsBaseList) and the settings tree read from it (BaseListRecord).
Imports System.IO
Imports MySql.Data.MySqlClient

Namespace Global.cspModCommon

    ''' <summary>
    ''' baselist(bl_gubun, bl_code 가 키) 에 설정을 쓰고 지운다. 변경은 cs2002log.baselistlog 에도 남긴다.
    ''' </summary>
    Public Class clsBaseList

        Public Shared Sub Replace(ByVal gubun As String, Optional ByVal code As String = "", Optional ByVal myung As String = "",
                                  Optional ByVal etc1 As String = "", Optional ByVal etc2 As String = "", Optional ByVal etc3 As String = "",
                                  Optional ByVal etc4 As String = "", Optional ByVal etc5 As String = "", Optional ByVal image As Byte() = Nothing)
            Dim p As New Dictionary(Of String, Object) From {
                {"gubun", If(gubun, "")}, {"code", If(code, "")}, {"myung", If(myung, "")}, {"user", If(modCommon.COMNAME, "")},
                {"etc1", If(etc1, "")}, {"etc2", If(etc2, "")}, {"etc3", If(etc3, "")}, {"etc4", If(etc4, "")}, {"etc5", If(etc5, "")},
                {"image", If(image Is Nothing, CObj(DBNull.Value), image)}}
            modCommon.DpExecute(modCommon.myCon,
                "REPLACE INTO baselist (bl_gubun, bl_code, bl_myung, bl_user, bl_etc1, bl_etc2, bl_etc3, bl_etc4, bl_etc5, bl_image) " &
                "VALUES (@gubun, @code, @myung, @user, @etc1, @etc2, @etc3, @etc4, @etc5, @image)", p, "")
            WriteLog("R", gubun, code, myung, etc1)
        End Sub

        ''' <summary>gubun 의 줄을 지운다. code, myung 을 주면 그 값과 같은 줄만.</summary>
        Public Shared Sub Delete(ByVal gubun As String, Optional ByVal code As String = Nothing, Optional ByVal myung As String = Nothing)
            Dim sql As String = "DELETE FROM baselist WHERE bl_gubun = @gubun"
            If code IsNot Nothing Then sql &= " AND bl_code = @code"
            If myung IsNot Nothing Then sql &= " AND bl_myung = @myung"
            modCommon.DpExecute(modCommon.myCon, sql, New Dictionary(Of String, Object) From {
                {"gubun", If(gubun, "")}, {"code", If(code, "")}, {"myung", If(myung, "")}}, "")
            WriteLog("D", gubun, code, myung, "")
        End Sub

        Public Shared Function Exists(ByVal gubun As String, ByVal code As String) As Boolean
            Using dt = modCommon.QueryTable(modCommon.myCon, "SELECT 1 FROM baselist WHERE bl_gubun = @gubun AND bl_code = @code LIMIT 1",
                                            New With {.gubun = If(gubun, ""), .code = If(code, "")}, "")
                Return dt.Rows.Count > 0
            End Using
        End Function

        Private Shared Sub WriteLog(action As String, gubun As String, code As String, myung As String, etc1 As String)
            Try
                modCommon.DpExecute(modCommon.myCon,
                    "INSERT INTO baselistlog (bll_db, bll_action, bll_gubun, bll_code, bll_myung, bll_etc1, bll_computer, bll_date) " &
                    "VALUES (@db, @action, @gubun, @code, @myung, @etc1, @computer, NOW())",
                    New With {.db = modCommon.WSREC.DBDir, .action = action, .gubun = If(gubun, ""), .code = If(code, ""),
                              .myung = If(myung, ""), .etc1 = If(etc1, ""), .computer = If(modCommon.COMNAME, "")}, "cs2002log")
            Catch
            End Try
        End Sub
    End Class

    ''' <summary>
    ''' baselist 를 읽은 설정 나무. BaseListDataRead 가 새로 만든다. 모든 가지는 Nothing 이 아니다.
    ''' 체크 항목은 (gubun, code) 줄이 있으면 True.
    ''' </summary>
    Public Class BaseListRecord

        Private ReadOnly _rows As New Dictionary(Of String, BaseListModel)(StringComparer.OrdinalIgnoreCase)
        Private ReadOnly _all As New List(Of BaseListModel)

        Public 전송간호기록 As Boolean
        Public 진료실로딩표시X As Boolean
        Public 채혈시검체크 As Boolean
        Public bsCodeDisp As Integer
        Public Icon As Icon
        Public PStateArr As String()
        Public PStateColors As Color()
        Public EMR인증 As New Use_
        Public 마감 As New Use_
        Public consultDB As New consultDB_
        Public 간식비 As New 간식비_
        Public 메세지 As New 메세지_
        Public 정신과 As New 정신과_
        Public EMR서식 As New EMR서식_
        Public EMR뷰어 As New EMR뷰어_
        Public 공통서식사용여부 As New 공통서식사용여부_
        Public 실손보험청구 As New 실손보험청구_
        Public 지원실 As New 지원실_
        Public 진료실 As New 진료실_
        Public 접수실 As New 접수실_
        Public 병동 As New 병동_
        Public 검안실 As New 검안실_
        Public 마약류투약내역사용여부 As New 마약류투약내역사용여부_
        Public 마약류투약내역조회 As New List(Of BaseListModel)

        Public Class Use_
            Public 사용 As Boolean
        End Class
        Public Class consultDB_
            Public 사용 As Boolean
            Public DemonConputer As String = ""
        End Class
        Public Class 간식비_
            Public 완료환자체크 As Boolean
        End Class
        Public Class 메세지_
            Public 경과기록알림미사용 As Boolean
        End Class
        Public Class 정신과_
            Public notUseAutoProgress As Boolean
        End Class
        Public Class EMR서식_
            Public new클릭변환높이비율 As Double
            Public tabletPC사용 As Boolean
            Public 서식등록출력시저장 As Boolean
            Public 서식리스트조회년도 As Integer
        End Class
        Public Class EMR뷰어_
            Public 기본조회기간_외래 As String = ""
            Public 기본조회기간_입원 As String = ""
        End Class
        Public Class 공통서식사용여부_
            ''' <summary>"" = 모든 서식 사용, 아니면 "1 0 1 ..." (서식 7개).</summary>
            Public cfUse As String = ""
            Public Use낙상위험도평가도구 As Boolean = True
            Public Use낙상사고발생보고서 As Boolean = True
            Public Use욕창위험도평가기록지 As Boolean = True
            Public Use통증평가기록지 As Boolean = True
            Public UseMMSE As Boolean = True
            Public UseGDS As Boolean = True
            Public UseCDR As Boolean = True
        End Class
        Public Class 실손보험청구_
            Public CIcorpName As String = ""
            Public CIGWdrive As String = ""
            Public CIip As String = ""
            Public CIport As String = ""
            Public CIsms As String = ""
            Public ClwaitTime As String = ""
        End Class
        Public Class 대기자_
            Public 주사실 As Boolean
            Public 물리치료실 As Boolean
            Public 투석실 As Boolean
            Public 한방물리치료실 As Boolean
            Public 한방검사실 As Boolean
            Public 침구실 As Boolean
        End Class
        Public Class 지원실_
            Public 마약향정간호사사인 As Boolean
            Public PACS구분 As String = ""
            Public 검사실_결과치자동저장X As Boolean
            Public 검사실_위탁검사저장리스트완료 As Boolean
            Public 검사실_저장시검자동체크 As Boolean
            Public 방사선실_처리데이터만보기 As Boolean
            Public 약국_삭제메세지모두전송 As Boolean
            Public 출력_포트변환사용안함 As Boolean
            Public 물리치료완료 As Boolean
            Public 물리치료실타이틀 As String = ""
            Public 대기자 As New 대기자_
        End Class
        Public Class 진료실_
            Public 산정특례특정기호X As Boolean
            Public 환자수표시안함 As Boolean
            Public 타과선택 As Boolean
            Public 약수가조회_원내체크해제 As Boolean
            Public 달력색상표시 As Boolean
            Public 달력색상항상표시 As Boolean
            Public 이전입원으로저장 As Boolean
            Public 과거력_명칭그대로 As Boolean
            Public 통계메뉴사용 As Boolean
            Public 지원실처리여부체크안함 As Boolean
            Public 묶음중지약수가알림 As Boolean
            Public NoMsg_정맥수액 As Boolean
            Public PRN종료일수 As Integer
            Public dic처방내역구분 As New Dictionary(Of Integer, String)
        End Class
        Public Class 초진차트_
            Public CC As String = "CC"
            Public PI As String = "PI"
            Public PHx As String = "PHx"
            Public SHx As String = "SHx"
            Public FHx As String = "FHx"
            Public ROS As String = "ROS"
            Public PLAN As String = "PLAN"
        End Class
        Public Class 접수구분_
            Public 사용 As Boolean
            Public list As New List(Of String)
        End Class
        Public Class 접수실_
            Public 예약구분 As String = ""
            Public 예약인원 As String = ""
            Public 보훈아이디 As String = ""
            Public 보훈패스워드 As String = ""
            Public 접수구분 As New 접수구분_
        End Class
        Public Class 처방순서Item
            Public Gubun As String = ""
            Public Index As Integer
        End Class
        Public Class 병동_
            Public 간호시간순서NDE As Boolean
            Public 수술일자표시 As Boolean
            Public 채혈바코드만출력 As Boolean
            Public 바코드외용출력 As Boolean
            Public kardex이전과거력보기 As Boolean
            Public 간호묶음스테이션적용 As Boolean
            Public WorkList전체검사코드 As Boolean
            ''' <summary>저장된 신병동 처방 순서: 처방 대분류 코드 → (구분, 순번).</summary>
            Public 처방순서 As New Dictionary(Of String, 처방순서Item)

            ''' <summary>기본 순서: 처방 대분류 01~15 (코드 → 구분).</summary>
            Public ReadOnly Property GetBaseDict_처방순서 As Dictionary(Of String, String)
                Get
                    Dim d As New Dictionary(Of String, String)
                    For i As Integer = 1 To 15
                        d.Add(i.ToString("00"), If(i <= 10, "양방", "한방"))
                    Next
                    Return d
                End Get
            End Property
        End Class
        Public Class forumViewer_
            Public id As String = ""
            Public pwd As String = ""
        End Class
        Public Class 검안실_
            Public 항목 As New Dictionary(Of Integer, String)
            Friend 검사종류목록 As New Dictionary(Of Integer, String)
            Public 주요과목저장 As Boolean
            Public 안과검사환자연동 As Boolean
            Public forumViewer As New forumViewer_

            ''' <summary>저장된 검사종류. withBlank 가 True 면 0 번에 빈 항목(전체)을 더한다.</summary>
            Public ReadOnly Property 검사종류(Optional ByVal withBlank As Boolean = False) As Dictionary(Of Integer, String)
                Get
                    Dim d As New Dictionary(Of Integer, String)
                    If withBlank Then d.Add(0, "")
                    For Each kv In 검사종류목록
                        d(kv.Key) = kv.Value
                    Next
                    Return d
                End Get
            End Property
        End Class
        Public Class 마약류투약내역사용여부_
            Public NoUse As Boolean
        End Class

        Public Sub New()
            PStateArr = New String(6) {"", "", "", "", "", "", ""}
            PStateColors = New Color(6) {}
        End Sub

        ''' <summary>baselist 의 줄들로 나무를 채운다.</summary>
        Friend Sub New(rows As IEnumerable(Of BaseListModel))
            Me.New()
            For Each r In rows
                _all.Add(r)
                _rows(r.gubun & ChrW(1) & r.code) = r
            Next

            전송간호기록 = Has("병동", "전송간호기록")
            진료실로딩표시X = Has("진료실", "로딩표시안함")
            채혈시검체크 = Has("검사실", "채혈시검체크")
            Dim bs = _all.FirstOrDefault(Function(x) String.Equals(x.gubun, "병동표시설정", StringComparison.OrdinalIgnoreCase))
            If bs IsNot Nothing Then bsCodeDisp = CInt(Val(bs.code))

            Dim ic = Row("icon", "")
            If ic IsNot Nothing AndAlso ic.image IsNot Nothing AndAlso ic.image.Length > 0 Then Icon = IconFromImage(ic.image)

            For i As Integer = 1 To 6
                Dim ps = Row("11", CStr(i))
                If ps Is Nothing Then Continue For
                PStateArr(i) = ps.myung
                Dim rgb = Split(ps.etc1, ",")
                If rgb.Length = 3 Then PStateColors(i) = Color.FromArgb(CInt(Val(rgb(0))), CInt(Val(rgb(1))), CInt(Val(rgb(2))))
            Next

            EMR인증.사용 = Has("EMR인증", "사용")
            마감.사용 = Has("마감", "사용")
            consultDB.사용 = Has("consultDB", "사용")
            consultDB.DemonConputer = Myung("consultDB", "DemonComputer")
            간식비.완료환자체크 = Has("간식비", "완료환자체크")
            메세지.경과기록알림미사용 = Has("메세지", "경과기록알림미사용")
            정신과.notUseAutoProgress = Has("정신과", "notUseAutoProgress")

            EMR서식.new클릭변환높이비율 = Val(Myung("EMR서식", "new클릭변환높이비율"))
            EMR서식.tabletPC사용 = Has("EMR서식", "TabletPC사용")
            EMR서식.서식등록출력시저장 = Has("EMR서식", "서식등록출력시저장")
            EMR서식.서식리스트조회년도 = CInt(Val(Myung("EMR서식", "서식리스트조회년도")))

            EMR뷰어.기본조회기간_외래 = Myung("EMR뷰어", "기본조회기간(외래)")
            EMR뷰어.기본조회기간_입원 = Myung("EMR뷰어", "기본조회기간(입원)")

            Dim cf = Row("CFuse", "CFuse")
            If cf IsNot Nothing AndAlso Trim(cf.etc1) <> "" Then
                With 공통서식사용여부
                    .cfUse = Trim(cf.etc1)
                    Dim f = Split(.cfUse, " ")
                    Dim at = Function(i As Integer) i < f.Length AndAlso f(i) = "1"
                    .Use낙상위험도평가도구 = at(0) : .Use낙상사고발생보고서 = at(1) : .Use욕창위험도평가기록지 = at(2)
                    .Use통증평가기록지 = at(3) : .UseMMSE = at(4) : .UseGDS = at(5) : .UseCDR = at(6)
                End With
            End If

            Dim ci = Row("실손보험청구", "CInsurance")
            If ci IsNot Nothing Then
                With 실손보험청구
                    .CIcorpName = ci.myung : .CIGWdrive = ci.etc1 : .CIip = ci.etc2
                    .CIport = ci.etc3 : .CIsms = ci.etc4 : .ClwaitTime = ci.etc5
                End With
            End If

            With 지원실
                .마약향정간호사사인 = Has("JW", "y_마약향정간호사사인")
                .PACS구분 = Myung("지원실", "PACS구분")
                .검사실_결과치자동저장X = Has("지원실", "검사실_결과치자동저장X")
                .검사실_위탁검사저장리스트완료 = Has("지원실", "검사실_위탁검사저장리스트완료")
                .검사실_저장시검자동체크 = Has("지원실", "검사실_저장시검자동체크")
                .방사선실_처리데이터만보기 = Has("지원실", "방사선실_처리데이터만보기")
                .약국_삭제메세지모두전송 = Has("지원실", "약국_삭제메세지모두전송")
                .출력_포트변환사용안함 = Has("지원실", "출력_포트변환사용안함")
                .물리치료완료 = Has("JW", "m_1")
                .물리치료실타이틀 = Myung("JW", "m_타이틀")
                .대기자.주사실 = Has("지원실", "대기자_주사실")
                .대기자.물리치료실 = Has("지원실", "대기자_물리치료실")
                .대기자.투석실 = Has("지원실", "대기자_투석실")
                .대기자.한방물리치료실 = Has("지원실", "대기자_한방물리치료실")
                .대기자.한방검사실 = Has("지원실", "대기자_한방검사실")
                .대기자.침구실 = Has("지원실", "대기자_침구실")
            End With

            With 진료실
                .산정특례특정기호X = Has("진료실", "산정특례특정기호X")
                .환자수표시안함 = Has("진료실", "환자수표시안함")
                .타과선택 = Has("진료실", "타과선택")
                .약수가조회_원내체크해제 = Has("진료실", "약수가조회_원내체크해제")
                .달력색상표시 = Has("진료실", "달력색상표시")
                .달력색상항상표시 = Has("진료실", "달력색상항상표시")
                .이전입원으로저장 = Has("진료실", "이전입원으로저장")
                .과거력_명칭그대로 = Has("진료실", "과거력명칭그대로")
                .통계메뉴사용 = Has("진료실", "통계메뉴사용")
                .지원실처리여부체크안함 = Has("진료실", "지원실처리여부체크안함")
                .묶음중지약수가알림 = Has("진료실", "묶음중지약수가알림")
                .NoMsg_정맥수액 = Has("진료실", "NoMsg_정맥수액")
                .PRN종료일수 = CInt(Val(Myung("진료실", "PRN종료일수")))
                Dim n As Integer = 0
                For Each s In Split(Myung("진료실", "구분"), "|")
                    If Trim(s) = "" Then Continue For
                    n += 1
                    .dic처방내역구분.Add(n, Trim(s))
                Next
            End With

            With 접수실
                .예약구분 = Myung("접수실", "예약구분")
                .예약인원 = Myung("접수실", "예약인원")
                .보훈아이디 = Myung("접수실", "보훈아이디")
                .보훈패스워드 = Myung("접수실", "보훈패스워드")
                Dim jg = Row("접수실", "접수구분")
                If jg IsNot Nothing Then
                    .접수구분.사용 = jg.myung = "1"
                    .접수구분.list = Split(If(jg.etc1, ""), vbCrLf).Where(Function(s) Trim(s) <> "").ToList()
                End If
            End With

            With 병동
                .간호시간순서NDE = Has("병동", "간호시간순서NDE")
                .수술일자표시 = Has("병동", "수술일자표시")
                .채혈바코드만출력 = Has("병동", "채혈바코드만출력")
                .바코드외용출력 = Has("병동", "바코드외용출력")
                .kardex이전과거력보기 = Has("병동", "kardex이전과거력보기")
                .간호묶음스테이션적용 = Has("병동", "간호묶음스테이션적용")
                .WorkList전체검사코드 = Has("병동", "WorkList전체검사코드")
                For Each r In Group("신병동_처방순서")
                    .처방순서(r.code) = New 처방순서Item With {.Gubun = r.myung, .Index = CInt(Val(r.etc1))}
                Next
            End With

            With 검안실
                For Each r In Group("검안실_항목")
                    .항목(CInt(Val(r.code))) = r.myung
                Next
                For Each r In Group("검안실_검사종류")
                    .검사종류목록(CInt(Val(r.code))) = r.myung
                Next
                .주요과목저장 = Has("검안실", "주요과목저장")
                .안과검사환자연동 = Has("검안실", "안과검사환자연동")
                Dim fv = Row("검안실", "ForumViewer")
                If fv IsNot Nothing Then
                    .forumViewer.id = fv.etc1
                    .forumViewer.pwd = fv.etc2
                End If
            End With

            마약류투약내역사용여부.NoUse = Has("마약류투약내역사용여부", "NoUse")
            마약류투약내역조회 = Group("마약류투약내역조회").ToList()
        End Sub

        ''' <summary>
        ''' 초진차트 항목 이름. 진료실 코드가 ""면 공통 이름, 아니면 그 진료실의 이름(없으면 공통 이름).
        ''' </summary>
        Public ReadOnly Property 초진차트H(ByVal doctorCode As String) As 초진차트_
            Get
                Dim h As New 초진차트_
                h.CC = Named("CC", h.CC) : h.PI = Named("PI", h.PI) : h.PHx = Named("PHx", h.PHx) : h.SHx = Named("SHx", h.SHx)
                h.FHx = Named("FHx", h.FHx) : h.ROS = Named("ROS", h.ROS) : h.PLAN = Named("PLAN", h.PLAN)
                If If(doctorCode, "") <> "" Then
                    Dim r = Row("초진차트항목이름", doctorCode)
                    If r IsNot Nothing Then
                        Dim f = Split(r.myung, "|")
                        If f.Length = 7 Then
                            h.CC = f(0) : h.PI = f(1) : h.PHx = f(2) : h.SHx = f(3) : h.FHx = f(4) : h.ROS = f(5) : h.PLAN = f(6)
                        End If
                    End If
                End If
                Return h
            End Get
        End Property

        Private Function Named(code As String, fallback As String) As String
            Dim v = Myung("초진차트항목이름", code)
            Return If(v <> "", v, fallback)
        End Function

        Private Function Row(gubun As String, code As String) As BaseListModel
            Dim r As BaseListModel = Nothing
            _rows.TryGetValue(gubun & ChrW(1) & code, r)
            Return r
        End Function

        Private Function Has(gubun As String, code As String) As Boolean
            Return Row(gubun, code) IsNot Nothing
        End Function

        Private Function Myung(gubun As String, code As String) As String
            Dim r = Row(gubun, code)
            Return If(r Is Nothing, "", If(r.myung, ""))
        End Function

        Private Function Group(gubun As String) As IEnumerable(Of BaseListModel)
            Return _all.Where(Function(x) String.Equals(x.gubun, gubun, StringComparison.OrdinalIgnoreCase))
        End Function

        ''' <summary>저장된 그림(PNG 등)을 아이콘으로: PNG 를 담은 .ico 를 만들어 읽는다.</summary>
        Private Shared Function IconFromImage(data As Byte()) As Icon
            Try
                Using src As New Bitmap(New MemoryStream(data)), bmp As New Bitmap(src, New Size(32, 32))
                    Dim png As Byte()
                    Using ms As New MemoryStream
                        bmp.Save(ms, Imaging.ImageFormat.Png)
                        png = ms.ToArray()
                    End Using
                    Using ico As New MemoryStream, w As New BinaryWriter(ico)
                        w.Write(CShort(0)) : w.Write(CShort(1)) : w.Write(CShort(1))
                        w.Write(CByte(32)) : w.Write(CByte(32)) : w.Write(CByte(0)) : w.Write(CByte(0))
                        w.Write(CShort(1)) : w.Write(CShort(32)) : w.Write(png.Length) : w.Write(22)
                        w.Write(png)
                        w.Flush()
                        ico.Position = 0
                        Return New Icon(ico)
                    End Using
                End Using
            Catch ex As Exception
                Try
                    Using src As New Bitmap(New MemoryStream(data))
                        Return Icon.FromHandle(New Bitmap(src, New Size(32, 32)).GetHicon())
                    End Using
                Catch ex2 As Exception
                    modCommon.ErrLog2("baselist icon: " & ex2.Message, True)
                    Return Nothing
                End Try
            End Try
        End Function
    End Class

End Namespace
