' Stand-in for pelnodexBojo.dll (loaded by file name): clsBojo.DataExportLoad / MemoListLoad open a window naming the call and the user.
Imports SuiteStandIn

Namespace Global.pelnodexBojo

    Public Class clsBojo
        Public Sub DataExportLoad(userRecord As Object)
            Call New StandInWindow("pelnodexBojo", "DataExportLoad", "userRecord", userRecord).Show()
        End Sub

        Public Sub MemoListLoad(userRecord As Object)
            Call New StandInWindow("pelnodexBojo", "MemoListLoad", "userRecord", userRecord).Show()
        End Sub
    End Class

End Namespace
