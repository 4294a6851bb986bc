' Stand-in for ConvenientLib.Common.Utils.ReadOnlyFixUtil: clears the read-only flag of a table's files in the database data folder and reopens the table.
Imports System.IO
Imports System.Text
Imports MySql.Data.MySqlClient

Namespace Global.ConvenientLib.Common.Utils

    Public Class ReadOnlyFixUtil

        ''' <summary>
        ''' "Table 'x' is read only" 오류가 난 테이블을 고친다: 서버의 데이터 폴더(@@datadir)에서
        ''' 그 테이블의 파일들(x.*)의 읽기전용 속성을 풀고 FLUSH TABLES 로 다시 연다.
        ''' tableName 은 "db.table" 또는 "table" (db 는 SuClient.ini [DB] Database).
        ''' gubun 은 호출측이 넘기는 구분값으로 로그에 함께 남긴다.
        ''' </summary>
        Public Sub FixReadonlyStatus(ByVal tableName As String, ByVal gubun As String)
            Try
                If String.IsNullOrWhiteSpace(tableName) Then Return
                Dim ini As String = Path.Combine(Application.StartupPath, "SuClient.ini")
                Dim db As String = IniRead(ini, "DB", "Database", "cs2002")
                Dim tbl As String = tableName.Replace("`", "").Trim()
                If tbl.Contains(".") Then
                    db = tbl.Substring(0, tbl.IndexOf("."c))
                    tbl = tbl.Substring(tbl.IndexOf("."c) + 1)
                End If

                Dim csb As New MySqlConnectionStringBuilder With {
                    .Server = IniRead(ini, "DB", "Server", "127.0.0.1"),
                    .Port = CUInt(Val(IniRead(ini, "DB", "Port", "3306"))),
                    .UserID = IniRead(ini, "DB", "User", ""),
                    .Password = IniRead(ini, "DB", "Password", ""),
                    .CharacterSet = "utf8mb4",
                    .SslMode = MySqlSslMode.Disabled
                }
                Using con As New MySqlConnection(csb.ConnectionString)
                    con.Open()
                    Dim dataDir As String
                    Using cmd As New MySqlCommand("SELECT @@datadir", con)
                        dataDir = Convert.ToString(cmd.ExecuteScalar())
                    End Using
                    Dim dbDir As String = Path.Combine(dataDir, db)
                    Dim fixedCount As Integer = 0
                    If Directory.Exists(dbDir) Then
                        For Each f As String In Directory.GetFiles(dbDir, tbl & ".*")
                            Dim attr As FileAttributes = File.GetAttributes(f)
                            If (attr And FileAttributes.ReadOnly) = FileAttributes.ReadOnly Then
                                File.SetAttributes(f, attr And Not FileAttributes.ReadOnly)
                                fixedCount += 1
                            End If
                        Next
                    End If
                    Using cmd As New MySqlCommand("FLUSH TABLES `" & db.Replace("`", "") & "`.`" & tbl.Replace("`", "") & "`", con)
                        cmd.ExecuteNonQuery()
                    End Using
                    LogUtils.Save($"ReadOnlyFix {db}.{tbl} ({gubun}): 읽기전용 해제 {fixedCount}개 파일, {dbDir}")
                End Using
            Catch ex As Exception
                LogUtils.Save($"ReadOnlyFix {tableName} ({gubun}) 실패: {ex.Message}")
            End Try
        End Sub

        ''' <summary>INI 값 읽기 (CP949). 없으면 def.</summary>
        Friend Shared Function IniRead(ByVal file As String, ByVal section As String, ByVal key As String, ByVal def As String) As String
            If Not IO.File.Exists(file) Then Return def
            Dim inSection As Boolean = False
            For Each raw As String In IO.File.ReadAllLines(file, Encoding.GetEncoding(949))
                Dim line As String = raw.Trim()
                If line.StartsWith("[") AndAlso line.EndsWith("]") Then
                    inSection = String.Equals(line.Substring(1, line.Length - 2).Trim(), section, StringComparison.OrdinalIgnoreCase)
                ElseIf inSection AndAlso line.Contains("=") Then
                    Dim k As String = line.Substring(0, line.IndexOf("="c)).Trim()
                    If String.Equals(k, key, StringComparison.OrdinalIgnoreCase) Then
                        Return line.Substring(line.IndexOf("="c) + 1).Trim()
                    End If
                End If
            Next
            Return def
        End Function

    End Class

End Namespace
