Imports DevExpress.XtraBars.FluentDesignSystem
Imports FarPoint.CalcEngine
Imports FarPoint.Win
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports cspModCommon

Partial Public Class frmMainPrints
    Inherits DevExpress.XtraBars.FluentDesignSystem.FluentDesignForm

    Private ReadOnly Property Sv As SheetView
        Get
            Return Me.sprTest.ActiveSheet
        End Get
    End Property

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' The title block sits in rows 6 to 9 and the body starts at row 12; Print depends on that
    ''' layout.
    ''' </summary>
    Public Sub NoticeShowPrintSetting(nt As NtModel)
        Sv.VerticalGridLine = New GridLine(GridLineType.None)
        Sv.HorizontalGridLine = New GridLine(GridLineType.None)

        Call CellSet(Sv.Cells(6, 1), "등 록 일 자 :", 3, 3, New Font("굴림", 10, FontStyle.Bold))
        Sv.AddSpanCell(6, 1, 2, 4)
        Call DataCellSet(Sv.Cells(6, 5), "등록일자", 1, 3, New Font("굴림", 9, FontStyle.Bold))
        Sv.AddSpanCell(6, 5, 2, 29)
        ' This call writes over the empty text that DataCellSet just set on the same cell, while
        ' the tag stays.
        Call CellSetTxt(Sv.Cells(6, 5), nt.Ymd, 1, 3, New Font("굴림", 9, FontStyle.Bold))
        Sv.AddSpanCell(6, 5, 2, 29)

        Call CellSet(Sv.Cells(8, 1), "제      목 :", 3, 2, New Font("굴림", 12, FontStyle.Bold))
        Sv.AddSpanCell(8, 1, 2, 4)
        Call DataCellSet(Sv.Cells(8, 5), "제 목", 1, 2, New Font("굴림", 15, FontStyle.Bold))
        Sv.AddSpanCell(8, 5, 2, 29)
        Call CellSetTxt(Sv.Cells(8, 5), nt.Title, 1, 2, New Font("굴림", 15, FontStyle.Bold))
        Sv.AddSpanCell(8, 5, 2, 29)

        Call CellSet(Sv.Cells(11, 1), "내        용", 1, 2, New Font("굴림", 9, FontStyle.Bold))
        Sv.AddSpanCell(11, 1, 1, 29)
        Call Print(nt.Neyong)
    End Sub

    ''' <summary>
    ''' Fills the body rows and prints a sheet each time they run out.
    ''' </summary>
    Private Sub Print(neyong As String)
        ' Each element of the list becomes one sheet row, so the 750 width and the 9pt font set
        ' how much text fits on a line.
        Dim arr As List(Of String) = CsString.SplitWidth(neyong, New Font("굴림", 9), 750)

        Dim r As Integer = 12
        Dim p As Integer = 1
        Dim mPageSize As Integer = 54

        For i As Integer = 0 To arr.Count - 1
            If r > 5 Then
                Call CellSetTxt(Sv.Cells(r, 1), "", 1, 1, New Font("굴림", 9, FontStyle.Bold))
            End If
            Call CellSetTxt(Sv.Cells(r, 1), arr(i), 1, 1, New Font("굴림", 9, FontStyle.Bold))
            Sv.AddSpanCell(r, 1, 1, 34)
            r = r + 1
            ' Rows 12 through 54 hold the body, so a full page carries 43 lines; 100 lines print
            ' as pages of 43, 43 and 14.
            If r > mPageSize Then
                fprint(Me.sprTest, Sv, True)
                Sv.ClearRange(12, 1, mPageSize - 11, 1, True)

                ' Later pages reuse the same rows and write over them, keeping the header rows 6
                ' to 9 in place.
                r = 12
                p += 1
            End If

        Next

        ' Prints only if rows were written after the last page went out, so a line count that is
        ' an exact multiple of 43 adds no blank page.
        If r > 12 Then
            fprint(Me.sprTest, Sv, True)
        End If
    End Sub

    Private Sub fprint(ByVal Spread As FpSpread, Sv As SheetView,
                          Optional ByVal print As Boolean = False, Optional ByVal preview As Boolean = False,
                          Optional ByVal pageadd As Boolean = False, Optional ByVal pageLands As Boolean = False)
        '페이지를 추가시킴(여기는 하드코딩) 행단위임
        If pageadd Then
            Spread.Sheets(0).SetRowPageBreak(56, True)

        End If
        With Sv.PrintInfo
            .Margin.Top = 30
            .ShowColumnHeader = PrintHeader.Show
            .ShowRowHeader = PrintHeader.Show
            .Centering = Centering.Horizontal
            If pageLands = True Then
                .Orientation = PrintOrientation.Landscape
            End If
            .ShowColor = True          'W 칼라 사용
            .ShowBorder = False       'W 테두리 사용
            Dim rules As New SmartPrintRulesCollection
            rules.Add(New BestFitColumnRule(ResetOption.None))    ''크기조정 X
            ' The scale can drop from 1 to 0.3 in steps of 0.01 until the sheet fits the single
            ' page width set below.
            rules.Add(New ScaleRule(ResetOption.None, 1, 0.3, 0.01))
            .SmartPrintRules = rules
            .SmartPrintPagesWide = 1
            .Preview = preview
            .UseSmartPrint = True
        End With

        If print Then
            Spread.SafePrint(Spread, 0)
        End If

    End Sub

    Private Sub CellSet(ByVal Cell As Cell, ByVal Text As String,
                        Optional ByVal H_align As Integer = 2, Optional ByVal V_align As Integer = 2,
                        Optional tFont As Font = Nothing)
        Cell.Text = Text
        Cell.HorizontalAlignment = H_align
        Cell.VerticalAlignment = V_align
        If tFont IsNot Nothing Then Cell.Font = tFont
    End Sub

    Private Sub CellSetTxt(ByVal Cell As Cell, ByVal Text As String,
                           Optional ByVal H_align As Integer = 2, Optional ByVal V_align As Integer = 2,
                           Optional ByVal tFont As Font = Nothing, Optional ByVal MultiLine As Boolean = False)
        Cell.Text = Text
        Cell.HorizontalAlignment = H_align
        Cell.VerticalAlignment = V_align
        If tFont IsNot Nothing Then Cell.Font = tFont
        Dim Txt As New TextCellType With {.Multiline = MultiLine, .WordWrap = MultiLine}
        Cell.CellType = Txt
        Txt.MaxLength = Integer.MaxValue
    End Sub

    Private Sub DataCellSet(ByVal Cell As Cell, ByVal Tag As String,
                            Optional ByVal H_align As Integer = 1, Optional ByVal V_algin As Integer = 2,
                            Optional ByVal tFont As Font = Nothing, Optional ByVal MultiLine As Boolean = False)
        Cell.Text = ""
        Cell.Tag = Tag
        Cell.HorizontalAlignment = H_align
        Cell.VerticalAlignment = V_algin
        If tFont IsNot Nothing Then Cell.Font = tFont
        Dim Txt As New TextCellType With {.Multiline = MultiLine, .WordWrap = MultiLine}
        Cell.CellType = Txt
        Txt.MaxLength = Integer.MaxValue
    End Sub
End Class
