' Stand-in for cspSeek.dll (loaded by file name): clsSeek.ShowManual opens a window naming the manual keyword.
Imports SuiteStandIn

Namespace Global.cspSeek

    Public Class clsSeek
        Public Sub ShowManual(keyword As String)
            Call New StandInWindow("cspSeek", "ShowManual", "keyword", keyword).Show()
        End Sub
    End Class

End Namespace
