' Stand-in for ConvenientLib.Common.Utils.SurveyUtils: the user survey; opens the survey page set in SuClient.ini [SURVEY] URL, none when unset (offline).
Imports System.IO

Namespace Global.ConvenientLib.Common.Utils

    Public Class SurveyUtils

        ''' <summary>
        ''' 설문조사용 소속명: 진찰실(jinchal)이 지정된 사용자는 "진료실", 아니면 소속 코드(bu) 그대로 (없으면 "기타").
        ''' </summary>
        Public Shared Function SebuMyung(ByVal bu As String, ByVal jinchal As String) As String
            Dim j As String = If(jinchal, "").Trim()
            If j <> "" AndAlso j <> "0" Then Return "진료실"
            Dim b As String = If(bu, "").Trim()
            Return If(b = "", "기타", b)
        End Function

        ''' <summary>
        ''' 설문조사 시작: SuClient.ini [SURVEY] URL 이 있으면 사용자 ID, 이름, 소속명, 설문조사소속명을
        ''' 붙여 브라우저로 연다. 설정이 없으면 (설문 서버 없음) 로그만 남긴다.
        ''' userRecord 는 cspVarSetup.clsVarSetup.userRecord (ID, Name).
        ''' </summary>
        Public Shared Sub StartSurvey(ByVal userRecord As Object, ByVal 소속명 As String, ByVal 설문조사소속명 As String)
            Try
                Dim ini As String = Path.Combine(Application.StartupPath, "SuClient.ini")
                Dim url As String = ReadOnlyFixUtil.IniRead(ini, "SURVEY", "URL", "")
                If url = "" Then
                    LogUtils.Save("설문조사: SuClient.ini [SURVEY] URL 설정 없음, 설문 없음")
                    Return
                End If
                Dim id As String = "", name As String = ""
                If userRecord IsNot Nothing Then
                    id = If(CStr(userRecord.ID), "")
                    name = If(CStr(userRecord.Name), "")
                End If
                url &= If(url.Contains("?"), "&", "?") &
                       "id=" & Uri.EscapeDataString(id) &
                       "&name=" & Uri.EscapeDataString(name) &
                       "&part=" & Uri.EscapeDataString(If(소속명, "")) &
                       "&group=" & Uri.EscapeDataString(If(설문조사소속명, ""))
                Process.Start(New ProcessStartInfo(url) With {.UseShellExecute = True})
            Catch ex As Exception
                LogUtils.Save("설문조사 실패: " & ex.Message)
            End Try
        End Sub

    End Class

End Namespace
