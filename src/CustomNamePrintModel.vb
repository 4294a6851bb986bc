''' <summary>
''' One text item of the custom name band (네임밴드) print: its text and its print position.
''' Kept in a spread cell's Tag while the layout is edited, so it is changed in place.
''' </summary>
Public Class CustomNamePrintModel
    ''' <summary>출력 문구</summary>
    Public text As String = ""
    ''' <summary>X 위치. Whole numbers: CustomNamePrintView finds a position's column or row by an Integer.</summary>
    Public xValue As Integer
    ''' <summary>Y 위치</summary>
    Public yValue As Integer
    ''' <summary>True after FrmCustomNameBandEdit confirmed a change; not stored in the XML.</summary>
    Public hasEdit As Boolean
End Class
