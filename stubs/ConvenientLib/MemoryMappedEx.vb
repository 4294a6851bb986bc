' Stand-in for ConvenientLib.Common.MemoryMapped.MemoryMappedEx: named shared text kept in a file under %TEMP% (named memory maps are Windows-only).
Imports System.IO
Imports System.Text

Namespace Global.ConvenientLib.Common.MemoryMapped

    Public Class MemoryMappedEx

        Private Shared ReadOnly _lock As New Object

        ''' <summary>이름별 공유 텍스트가 놓이는 파일 (%TEMP%\ConvenientLib.MemoryMapped\이름.txt)</summary>
        Private Shared Function MapFile(ByVal mapName As String) As String
            Dim dir As String = Path.Combine(Path.GetTempPath(), "ConvenientLib.MemoryMapped")
            If Not Directory.Exists(dir) Then Directory.CreateDirectory(dir)
            For Each c As Char In Path.GetInvalidFileNameChars()
                mapName = mapName.Replace(c, "_"c)
            Next
            Return Path.Combine(dir, mapName & ".txt")
        End Function

        ''' <summary>이름(mapName)으로 다른 프로그램(데몬 등)과 나눌 텍스트를 쓴다.</summary>
        Public Shared Sub WriteText(ByVal mapName As String, ByVal text As String)
            SyncLock _lock
                File.WriteAllText(MapFile(mapName), If(text, ""), Encoding.UTF8)
            End SyncLock
        End Sub

        ''' <summary>이름(mapName)으로 쓰인 텍스트를 읽는다. 없으면 빈 문자열.</summary>
        Public Shared Function ReadText(ByVal mapName As String) As String
            SyncLock _lock
                Dim f As String = MapFile(mapName)
                If Not File.Exists(f) Then Return ""
                Return File.ReadAllText(f, Encoding.UTF8)
            End SyncLock
        End Function

    End Class

End Namespace
