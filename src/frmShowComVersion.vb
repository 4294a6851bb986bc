' Lists each computer's highest recorded update version with its user name, next to the latest
' version taken from the setup settings. ListLoad runs when the form is shown and on each Search
' click, and every run rebuilds the grid from the database.
#Region "Option & Import"
Option Explicit On

Imports cspModCommon.modCommon
Imports cspModCommon.WriteLogger
Imports cspModCommon.ModFuncDB
Imports cspModCommon


Imports System.Data.SqlClient
Imports DevComponents.DotNetBar
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win.Spread.Model
Imports ConvenientLib.SharedModule
#End Region

Public Class frmShowComVersion
#Region "SPR시트변수"
    Private ReadOnly Property Sv As FarPoint.Win.Spread.SheetView
        Get
            Return SpreadView.Sheets(0)
        End Get
    End Property
#End Region

    ' 조회
    Private Sub ListLoad()
        '설정값에서 최신버전 가져오기
        Dim sm As SetupModel = SetupData.GetModel("su_value", "AND su_kwamok = '00' AND su_no = '098'")
        txtVer.Text = sm.value

        ' 접속한 컴퓨터별 버전 리스트
        Dim SQL As String = "
SELECT computer_uname userName, puc_computername comName, MAX(puc_version) maxVer FROM proupdateclient
INNER JOIN computer
ON puc_computername = computer_name
GROUP BY puc_computername "
        Dim dt As DataTable = My_SELECT(myCon, SQL, WSREC.DBDir)

        ' Sizing the sheet first makes the cells written below exist, and an empty result clears
        ' every row left from the previous search.
        Sv.RowCount = dt.Rows.Count

        If dt.Rows.Count > 0 Then
            Dim row As Integer = -1

            For Each dr As DataRow In dt.Rows
                Dim userName As String = Trim(dr("userName") & "")
                Dim comName As String = Trim(dr("comName") & "")
                Dim Ver As String = Trim(dr("maxVer") & "")
                ' The first character is dropped and the rest read as a number. For example,
                ' "X10040100" gives 10040100, which is below the threshold, so the row turns red.
                ' Empty or non-numeric text gives 0 and also turns red.
                Dim intVer As Integer = CInt(Val(Mid(Ver, 2)))

                row += 1

                Sv.Cells(row, Sv.Columns("컴퓨터명").Index).Value = comName
                Sv.Cells(row, Sv.Columns("사용자명").Index).Value = userName
                Sv.Cells(row, Sv.Columns("버전").Index).Value = Ver
                If intVer < 10040201 Then
                    Sv.Rows(row).ForeColor = Color.Red
                Else
                    ' Rows are reused across searches, so the colour is reset here or a row could
                    ' stay red from an earlier result.
                    Sv.Rows(row).ForeColor = Color.Empty
                End If
            Next
        End If

        dt.Dispose()
    End Sub

    ' 폼쇼
    Private Sub frmShowComVersion_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ListLoad()
    End Sub

    ' 조회
    Private Sub btnSearch_Click(sender As Object, e As EventArgs) Handles btnSearch.Click
        ListLoad()
    End Sub

    ' 종료
    Private Sub btnExit_Click(sender As Object, e As EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub
End Class
