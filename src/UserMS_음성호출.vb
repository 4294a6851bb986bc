' A user control for editing the VCall entries kept by clsBaseList. Each entry pairs a computer
' name with a text of doctor codes, and both are edited in the sprVoiceCall grid. Load_Data fills
' that grid from the stored entries and fills sprJRforVC with today's doctors. Double-clicking a
' doctor appends its code to the active row. Save_Data writes every row back through
' clsBaseList.Replace, while a right-click menu deletes one entry and reloads the grid.
Option Explicit On

Imports System.Windows.Forms
Imports cspModCommon.modCommon
Imports cspModCommon
Imports FarPoint.Win
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win.Spread.Model

Public Class UserMS_음성호출
    Inherits UserControl
    Implements IMasterSetting

    ''' <summary>
    ''' Both grids are rebuilt from the database, so any edits that have not been saved are lost.
    ''' </summary>
    Public Sub Load_Data() Implements IMasterSetting.Load_Data
        sprVCListShow()
        sprJRlistShow()
    End Sub

    Public Sub Save_Data() Implements IMasterSetting.Save_Data
        Call VoiceCallSave()
    End Sub

    ''' <summary>
    ''' Each row's computer name and 진료실 text are passed to clsBaseList.Replace under "VCall". A row
    ''' removed from the grid is not deleted from storage; only the context menu does that.
    ''' </summary>
    Private Sub VoiceCallSave()
        Dim i As Integer
        Dim strCode As String
        Dim strMyung As String

        With sprVoiceCall.Sheets(0)
            For i = 0 To .RowCount - 1
                strCode = CStr(.Cells(i, .Columns("설정컴퓨터").Index).Value)
                strMyung = CStr(.Cells(i, .Columns("진료실").Index).Value)

                Call clsBaseList.Replace("VCall", strCode, strMyung)
            Next
        End With
    End Sub


    ''' <summary>
    ''' Existing rows are discarded first, so typing 3 leaves exactly three empty rows. Each row
    ''' gets its own combo, and each combo runs a separate computer query.
    ''' </summary>
    Private Sub btnComAdd_Click(sender As Object, e As EventArgs) Handles btnComAdd.Click
        If IsNumeric(txtComNum.Text) = True Then
            Dim intRow As Integer = CInt(txtComNum.Text)

            With sprVoiceCall.Sheets(0)
                .RowCount = 0
                .RowCount += intRow
                For i As Integer = 0 To .RowCount - 1
                    Dim cboComNum As New ComboBoxCellType
                    cboComNum.Items = VCcomSet()
                    .Cells(i, .Columns("설정컴퓨터").Index).CellType = cboComNum
                Next
            End With

        Else
            Msg("숫자를 입력해 주세요!!")
        End If

    End Sub

    ''' <summary>
    ''' Returns the trimmed computer names in ascending order. With no rows, the array is sized to
    ''' -1 and so comes back empty.
    ''' </summary>
    Private Function VCcomSet() As String()
        Dim strSQL As String
        Dim dt As DataTable
        Dim arrRtn As String()

        strSQL = " SELECT computer_name FROM computer ORDER BY computer_name ASC "
        dt = My_SELECT(myCon, strSQL, WSREC.DBDir)

        ReDim Preserve arrRtn(dt.Rows.Count - 1)

        Dim i As Integer
        ' i starts at its default of 0 and follows the row position.
        For Each dr As DataRow In dt.Rows
            arrRtn(i) = Trim(dr("computer_name") & "")
            i += 1
        Next

        Return arrRtn
    End Function


    ''' <summary>
    ''' Loads the stored VCall entries into rows in list order, giving each row a fresh computer
    ''' combo. When nothing is stored, the grid stays empty.
    ''' </summary>
    Private Sub sprVCListShow()
        With sprVoiceCall.Sheets(0)
            .RowCount = 0

            Dim lst As List(Of BaseListModel) = BaseListData.GetList("bl_code, bl_myung", "AND bl_gubun = 'VCall'")
            Dim i As Integer
            If lst.Count <> 0 Then
                .RowCount = lst.Count
                For Each m As BaseListModel In lst
                    Dim cboComNum As New ComboBoxCellType
                    cboComNum.Items = VCcomSet()
                    .Cells(i, .Columns("설정컴퓨터").Index).CellType = cboComNum
                    .Cells(i, .Columns("설정컴퓨터").Index).Text = m.code
                    .Cells(i, .Columns("진료실").Index).Value = m.myung
                    i += 1
                Next
            End If
        End With
    End Sub

    Private Sub sprJRlistShow()
        With sprJRforVC.Sheets(0)
            Dim strWhere As String
            Dim lstDoc As List(Of DoctorModel)
            ' The filter for doctors on duty is built for today's date in yyyyMMdd form. Doctors
            ' whose doctor_etc3 is '1' are left out.
            strWhere = cspModCommon.DoctorData.GetWhereSql_InDoctor(Date.Now.ToString("yyyyMMdd"))
            lstDoc = cspModCommon.DoctorData.GetList("doctor_code, doctor_myung", $"{strWhere} AND doctor_etc3 <> '1' ORDER BY doctor_code")

            ' The row count is only set when doctors are found.
            If lstDoc.Count > 0 Then
                .RowCount = lstDoc.Count

                ' Starts at -1 because the index is incremented before it is used.
                Dim i As Integer = -1
                For Each d As DoctorModel In lstDoc
                    i += 1
                    .Cells(i, .Columns("코드").Index).Value = d.code
                    .Cells(i, .Columns("진료실").Index).Value = d.myung
                Next
            End If
        End With
    End Sub


    ''' <summary>
    ''' Appends the clicked doctor's code to the active voice-call row: an empty cell becomes "A",
    ''' and "A" becomes "A, B". The same code can be appended twice.
    ''' </summary>
    Private Sub sprJRforVC_CellDoubleClick(sender As Object, e As CellClickEventArgs) Handles sprJRforVC.CellDoubleClick
        Dim code As String
        With sprJRforVC.ActiveSheet
            code = CStr(.Cells(e.Row, .Columns("코드").Index).Value)
        End With
        With sprVoiceCall.ActiveSheet
            If .Cells(.ActiveRowIndex, .Columns("진료실").Index).Value <> "" Then
                .Cells(.ActiveRowIndex, .Columns("진료실").Index).Value += ", " + code
            Else
                .Cells(.ActiveRowIndex, .Columns("진료실").Index).Value += code
            End If
        End With

    End Sub

    ''' <summary>
    ''' Deletes the entry matching both the computer and the 진료실 text, then reloads the grid,
    ''' dropping any edits that have not been saved.
    ''' </summary>
    Private Sub 줄삭제ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 줄삭제ToolStripMenuItem.Click

        Dim Computer_num As String
        Dim Myung As String
        With sprVoiceCall.ActiveSheet
            ' Delete acts on the active row, which the right-click sets to the clicked
            ' row.
            Computer_num = CStr(.Cells(.ActiveRowIndex, .Columns("설정컴퓨터").Index).Value)
            Myung = CStr(.Cells(.ActiveRowIndex, .Columns("진료실").Index).Value)
        End With


        Call clsBaseList.Delete("VCall", Computer_num, Myung)
        Msg("해당 컴퓨터의 설정이 삭제되었습니다.")
        Call sprVCListShow()
    End Sub

    ''' <summary>
    ''' Right-clicks on an empty grid are ignored. A header click keeps the current active cell, so
    ''' a delete then acts on the row that was previously active.
    ''' </summary>
    Private Sub sprVoiceCall_CellClick(sender As Object, e As CellClickEventArgs) Handles sprVoiceCall.CellClick
        With sprVoiceCall.Sheets(0)
            If e.Button = MouseButtons.Right Then
                If .RowCount = 0 Then Exit Sub
                If Not e.ColumnHeader Then .SetActiveCell(e.Row, e.Column)
                ContextMenuStrip1.Show(Cursor.Position)
            End If
        End With
    End Sub
End Class
