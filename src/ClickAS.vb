Imports System.Globalization
Imports cspModCommon
Imports ConvenientLib.Common.Utils

''' <summary>
'''  A/S 계약 확인 (modMain.FirstLoad)
'''  중앙서버(cpm, SuClient.ini [CPM])의 cs 테이블에서 병원(cs_gubun = '001', cs_code = 요양기관번호)의
'''  A/S 계약 만료일(cs_asymd, yyyyMMdd)을 읽는다.
''' </summary>
Public Class ClickAS

    Public Enum Result
        ''' <summary>A/S 계약 없음: 프로그램을 시작하지 않는다.</summary>
        NoData
        ''' <summary>A/S 계약 유효</summary>
        Success
        ''' <summary>A/S 계약 만료: 업데이트 확인 후 시작한다.</summary>
        Expired
    End Enum

    Public Function Check(ByVal 요양기관번호 As String) As Result
        If Trim(요양기관번호 & "") = "" Then Return Result.NoData

        Dim asYmd As String
        Try
            asYmd = AsEndYmdRead(Trim(요양기관번호))
        Catch ex As Exception
            ' 중앙서버에 물을 수 없으면 계약을 확인할 수 없으므로 계약 없음으로 본다.
            LogUtils.Save(ex.ToString())
            Return Result.NoData
        End Try

        Dim asEnd As Date
        If Not Date.TryParseExact(Trim(asYmd & ""), "yyyyMMdd", CultureInfo.InvariantCulture, DateTimeStyles.None, asEnd) Then
            Return Result.NoData
        End If

        If asEnd >= Date.Today Then
            Return Result.Success
        End If
        Return Result.Expired
    End Function

    ' 계약 행이 없으면 Nothing
    Private Function AsEndYmdRead(ByVal yoyangkiho As String) As String
        Using cpmServer As New CsMariaServer("cpm")
            Dim dTab As DataTable = cpmServer.GetDataTable("SELECT cs_asymd FROM cs WHERE cs_gubun = '001' AND cs_code = @cs_code", New With {.cs_code = yoyangkiho})
            If dTab.Rows.Count = 0 OrElse IsDBNull(dTab.Rows(0).Item("cs_asymd")) Then Return Nothing
            Return CStr(dTab.Rows(0).Item("cs_asymd"))
        End Using
    End Function

End Class
