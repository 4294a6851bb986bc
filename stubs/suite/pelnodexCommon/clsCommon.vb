' Stand-in for pelnodexCommon.dll (loaded by file name): clsCommon.ProgramSetup opens a modal window naming the setting and the base folder.
Imports SuiteStandIn

Namespace Global.pelnodexCommon

    Public Class clsCommon
        ''' <summary>설정 창 (모달): 호출한 쪽은 닫힌 뒤 설정을 다시 읽는다.</summary>
        Public Sub ProgramSetup(setupName As String, basePath As String)
            Using f As New StandInWindow("pelnodexCommon", "ProgramSetup", "setupName", setupName, "basePath", basePath)
                f.ShowDialog()
            End Using
        End Sub
    End Class

End Namespace
