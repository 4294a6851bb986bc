Imports cspModCommon

''' <summary>
''' Master-setting tab 네임밴드: edits the custom name band print layout of one band code with
''' CustomNamePrintView and keeps it as XML in baselist (bl_gubun 'CustomNameBandPrint',
''' bl_code = the band code, bl_etc1 = the layout).
''' </summary>
Public Class UserMS_네임밴드
    Implements IMasterSetting

    Private Const Gubun As String = "CustomNameBandPrint"
    Private Const DefaultCode As String = "기본"

    Private _view As CustomNamePrintView
    ''' <summary>The code whose layout the spread shows, and the XML it was loaded with.</summary>
    Private loadedCode As String = ""
    Private loadedXml As String = ""
    Private loading As Boolean

    Private ReadOnly Property View As CustomNamePrintView
        Get
            If _view Is Nothing Then _view = New CustomNamePrintView(sprNameBand_Sheet1)
            Return _view
        End Get
    End Property

    Public Sub Load_Data() Implements IMasterSetting.Load_Data
        Dim code As String = If(loadedCode <> "", loadedCode, DefaultCode)

        loading = True
        cmbCode.Items.Clear()
        Dim codes = BaseListData.GetList("bl_code", "AND bl_gubun = '" & Gubun & "'").
                        Select(Function(m) Trim(m.code)).Where(Function(c) c <> "").Distinct.OrderBy(Function(c) c).ToList
        If Not codes.Contains(DefaultCode) Then codes.Insert(0, DefaultCode)
        For Each c In codes
            cmbCode.Items.Add(c)
        Next
        If Not cmbCode.Items.Contains(code) Then cmbCode.Items.Add(code)
        cmbCode.SelectedItem = code
        loading = False

        LayoutLoad(code)
    End Sub

    Public Sub Save_Data() Implements IMasterSetting.Save_Data
        LayoutSave()
    End Sub

    Private Sub LayoutLoad(code As String)
        View.DataLoad(code)
        loadedCode = code
        loadedXml = LayoutXml()
    End Sub

    ''' <summary>
    ''' The layout on the spread as XML; Nothing (after a message) when a position is missing or
    ''' is not a number.
    ''' </summary>
    Private Function LayoutXml() As String
        Try
            Return View.GetXmlText_FromSpread()
        Catch ex As InvalidCastException
            Msg("위치 값은 숫자로 입력하세요.", MessageBoxButtons.OK, 1, "")
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' False when a text has no X or Y position (the view has told the user); nothing is saved then.
    ''' An empty layout removes the baselist row.
    ''' </summary>
    Private Function LayoutSave() As Boolean
        If loadedCode = "" Then Return True
        Dim xml As String = LayoutXml()
        If xml Is Nothing Then Return False

        If CustomNamePrintRepository.GetNpList_FromXml(xml).Count = 0 Then
            clsBaseList.Delete(Gubun, loadedCode)
        Else
            clsBaseList.Replace(Gubun, loadedCode, "네임밴드", xml)
        End If
        loadedXml = xml
        Return True
    End Function

    ''' <summary>
    ''' Before another code is shown, unsaved changes of the current one may be saved.
    ''' </summary>
    Private Sub CodeChange()
        If loading Then Return
        Dim code As String = Trim(cmbCode.Text)
        If code = "" OrElse code = loadedCode Then Return

        Dim xml As String = LayoutXml()
        If xml IsNot Nothing AndAlso xml <> loadedXml Then
            If Msg("[" & loadedCode & "] 의 변경 내용을 저장하시겠습니까?", MessageBoxButtons.YesNo, 1, "") = DialogResult.Yes Then
                LayoutSave()
            End If
        End If

        If Not cmbCode.Items.Contains(code) Then cmbCode.Items.Add(code)
        LayoutLoad(code)
    End Sub

    Private Sub cmbCode_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbCode.SelectedIndexChanged
        CodeChange()
    End Sub

    Private Sub cmbCode_KeyDown(sender As Object, e As KeyEventArgs) Handles cmbCode.KeyDown
        If e.KeyCode = Keys.Enter Then CodeChange()
    End Sub

    Private Sub cmbCode_Leave(sender As Object, e As EventArgs) Handles cmbCode.Leave
        CodeChange()
    End Sub

    Private Sub sprNameBand_CellDoubleClick(sender As Object, e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprNameBand.CellDoubleClick
        View.ShowEdit(e.Row, e.Column)
    End Sub

    ''' <summary>New rows and columns go after the active one, or at the end.</summary>
    Private Sub btnRowAdd_Click(sender As Object, e As EventArgs) Handles btnRowAdd.Click
        Dim row As Integer = sprNameBand_Sheet1.ActiveRowIndex
        View.AddRow(If(row >= 0 AndAlso row < sprNameBand_Sheet1.RowCount, row + 1, sprNameBand_Sheet1.RowCount))
    End Sub

    Private Sub btnColAdd_Click(sender As Object, e As EventArgs) Handles btnColAdd.Click
        Dim col As Integer = sprNameBand_Sheet1.ActiveColumnIndex
        View.AddColumn(If(col >= 0 AndAlso col < sprNameBand_Sheet1.ColumnCount, col + 1, sprNameBand_Sheet1.ColumnCount))
    End Sub

    ''' <summary>Row 0 and column 0 hold the positions and are not removed.</summary>
    Private Sub btnRowDel_Click(sender As Object, e As EventArgs) Handles btnRowDel.Click
        Dim row As Integer = sprNameBand_Sheet1.ActiveRowIndex
        If row < 1 OrElse row >= sprNameBand_Sheet1.RowCount Then Return
        View.RemoveRow(row)
    End Sub

    Private Sub btnColDel_Click(sender As Object, e As EventArgs) Handles btnColDel.Click
        Dim col As Integer = sprNameBand_Sheet1.ActiveColumnIndex
        If col < 1 OrElse col >= sprNameBand_Sheet1.ColumnCount Then Return
        View.RemoveColumn(col)
    End Sub
End Class
