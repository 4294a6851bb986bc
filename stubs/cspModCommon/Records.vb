' Stand-in for the maker's cspModCommon library: setup/hospital records and the small table readers (baselist, setup, doctor, kt).
Imports MySql.Data.MySqlClient

Namespace Global.cspModCommon

    ''' <summary>
    ''' 서버 설정(setup 테이블, su_kwamok = '00')과 접속 정보. DbConLoad 가 채운다.
    ''' SetupN 은 su_no = N(세 자리), 이름 있는 항목은 modCommon.WsSetupNo 의 번호를 읽는다.
    ''' </summary>
    Public Class WSRECORD
        ' 접속 정보 (SuClient.ini [DB]) 와 병원
        Public DBDir As String = ""
        Public UserDir As String = ""
        Public MisDir As String = ""
        Public JinryoDir As String = ""
        Public HosName As String = ""
        ' 사용 여부 (Y/1 = True)
        Public HanbangYn As Boolean
        Public NonYn As Boolean
        Public HanLocalYn As Boolean
        Public IbwonYn As Boolean
        Public YakukYn As Boolean
        Public JusasilYn As Boolean
        Public GumsasilYn As Boolean
        Public IhakYn As Boolean
        Public XrayYn As Boolean
        Public PandokYn As Boolean
        Public ChimguUse As Boolean
        Public InfoYn As Boolean
        Public InfoJW01 As Boolean
        Public PassYn As Boolean
        Public AutoRegist As Boolean
        Public preCheckUsing As Boolean
        Public Kiosk As Boolean
        Public UseReading As Boolean
        ' 문자값
        Public ARinterlockP As String = ""
        Public ChurbangPrtProg As String = ""
        Public NewByEntry As String = ""
        Public UseChuna As String = ""
        Public YoungsuPrt As String = ""
        Public preCheckSite As String = ""
        Public MedihomeUsePC As String = ""
        Public MedihomePCgubun As String = ""
        Public HyPrint_InForm As String = ""
        Public YakukPrint_InForm As String = ""
        Public YakukPrint_InTrue As String = ""
        ' 번호 설정
        Public Setup5 As String = ""
        Public Setup18 As String = ""
        Public Setup30 As String = ""
        Public Setup33 As String = ""
        Public Setup59 As String = ""
        Public Setup91 As String = ""
        Public Setup104 As String = ""
        Public Setup121 As String = ""
        Public Setup159 As String = ""
        Public Setup160 As String = ""
        Public Setup234 As String = ""
        Public Setup240 As String = ""
    End Class

    ''' <summary>사업장(병원) 한 곳: saup 테이블의 한 줄. WKSREC(saup_no).</summary>
    Public Class WKSRECORD
        Public SaupNo As Integer
        Public Yoyangno As String = ""
        Public HosName As String = ""
        Public kSetup10 As String = ""
        Public kSetup11 As String = ""
    End Class

    Public Class As권한_
        ''' <summary>A/S 사용 중지 여부 (cpm 의 cs.cs_etc35 = 'Y').</summary>
        Public NotUse As Boolean
    End Class

    ''' <summary>baselist 한 줄.</summary>
    Public Class BaseListModel
        Public gubun As String
        Public code As String
        Public myung As String
        Public user As String
        Public etc1 As String
        Public etc2 As String
        Public etc3 As String
        Public etc4 As String
        Public etc5 As String
        Public image As Byte()

        Friend Shared Function FromRow(r As DataRow) As BaseListModel
            Dim m As New BaseListModel
            Dim t = r.Table.Columns
            If t.Contains("bl_gubun") Then m.gubun = Txt(r("bl_gubun"))
            If t.Contains("bl_code") Then m.code = Txt(r("bl_code"))
            If t.Contains("bl_myung") Then m.myung = Txt(r("bl_myung"))
            If t.Contains("bl_user") Then m.user = Txt(r("bl_user"))
            If t.Contains("bl_etc1") Then m.etc1 = Txt(r("bl_etc1"))
            If t.Contains("bl_etc2") Then m.etc2 = Txt(r("bl_etc2"))
            If t.Contains("bl_etc3") Then m.etc3 = Txt(r("bl_etc3"))
            If t.Contains("bl_etc4") Then m.etc4 = Txt(r("bl_etc4"))
            If t.Contains("bl_etc5") Then m.etc5 = Txt(r("bl_etc5"))
            If t.Contains("bl_image") AndAlso Not IsDBNull(r("bl_image")) Then m.image = CType(r("bl_image"), Byte())
            Return m
        End Function

        Friend Shared Function Txt(v As Object) As String
            If v Is Nothing OrElse IsDBNull(v) Then Return ""
            If TypeOf v Is Byte() Then Return System.Text.Encoding.UTF8.GetString(CType(v, Byte()))
            Return CStr(v)
        End Function
    End Class

    ''' <summary>baselist 조회: 열 목록과 "AND ..." 조건을 받는다.</summary>
    Public Class BaseListData
        Public Shared As권한 As New As권한_

        Public Shared Function GetList(ByVal columns As String, ByVal whereSql As String) As List(Of BaseListModel)
            Dim list As New List(Of BaseListModel)
            Using dt = modCommon.My_SELECT(modCommon.myCon, "SELECT " & columns & " FROM baselist WHERE 1 = 1 " & whereSql, "")
                For Each r As DataRow In dt.Rows
                    list.Add(BaseListModel.FromRow(r))
                Next
            End Using
            Return list
        End Function

        Public Shared Function GetModel(ByVal columns As String, ByVal whereSql As String) As BaseListModel
            Dim list = GetList(columns, whereSql)
            Return If(list.Count > 0, list(0), New BaseListModel)
        End Function
    End Class

    Public Class SetupModel
        Public kwamok As String
        Public no As String
        Public value As String
    End Class

    ''' <summary>setup 테이블 조회.</summary>
    Public Class SetupData
        Public Shared Function GetModel(ByVal columns As String, ByVal whereSql As String) As SetupModel
            Dim m As New SetupModel
            Using dt = modCommon.My_SELECT(modCommon.myCon, "SELECT " & columns & " FROM setup WHERE 1 = 1 " & whereSql, "")
                If dt.Rows.Count > 0 Then
                    Dim r = dt.Rows(0)
                    If dt.Columns.Contains("su_kwamok") Then m.kwamok = BaseListModel.Txt(r("su_kwamok"))
                    If dt.Columns.Contains("su_no") Then m.no = BaseListModel.Txt(r("su_no"))
                    If dt.Columns.Contains("su_value") Then m.value = BaseListModel.Txt(r("su_value"))
                End If
            End Using
            Return m
        End Function
    End Class

    Public Class DoctorModel
        Public code As String
        Public myung As String
        Public saup As String
    End Class

    ''' <summary>doctor(진료실) 테이블 조회.</summary>
    Public Class DoctorData
        ''' <summary>그 날짜에 진료 중인 진료실: 시작일 이전이고 중지일이 없거나 뒤인 것.</summary>
        Public Shared Function GetWhereSql_InDoctor(ByVal ymd As String) As String
            Dim d As String = modCommon.SqlStr(ymd, 0)
            Return " AND doctor_ymd <= '" & d & "' AND (doctor_jungji = '' OR doctor_jungji > '" & d & "') "
        End Function

        Public Shared Function GetList(ByVal columns As String, ByVal whereSql As String) As List(Of DoctorModel)
            Dim list As New List(Of DoctorModel)
            Using dt = modCommon.My_SELECT(modCommon.myCon, "SELECT " & columns & " FROM doctor WHERE 1 = 1 " & whereSql, "")
                For Each r As DataRow In dt.Rows
                    Dim m As New DoctorModel
                    If dt.Columns.Contains("doctor_code") Then m.code = BaseListModel.Txt(r("doctor_code"))
                    If dt.Columns.Contains("doctor_myung") Then m.myung = BaseListModel.Txt(r("doctor_myung"))
                    If dt.Columns.Contains("doctor_saup") Then m.saup = BaseListModel.Txt(r("doctor_saup"))
                    list.Add(m)
                Next
            End Using
            Return list
        End Function
    End Class

    Public Class KtModel
        Public code As String = ""
        Public myung As String = ""
    End Class

    ''' <summary>기초코드(kt 테이블) 조회.</summary>
    Public Class clsKicho
        ''' <summary>kt_code = 대분류(hcode) &amp; code 인 기초코드. "*" 는 모든 열.</summary>
        Public Shared Function GetKtData(ByVal hcode As String, ByVal code As String, Optional ByVal columns As String = "*") As KtModel
            Dim m As New KtModel
            Dim sql As String = "SELECT " & columns & " FROM kt WHERE kt_code = @code"
            Using dt = modCommon.QueryTable(modCommon.myCon, sql, New With {.code = hcode & code}, "")
                If dt.Rows.Count > 0 Then
                    If dt.Columns.Contains("kt_code") Then m.code = BaseListModel.Txt(dt.Rows(0)("kt_code")).Trim
                    If dt.Columns.Contains("kt_myung") Then m.myung = BaseListModel.Txt(dt.Rows(0)("kt_myung")).Trim
                End If
            End Using
            Return m
        End Function
    End Class

End Namespace
