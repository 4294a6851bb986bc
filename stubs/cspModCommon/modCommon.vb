' Stand-in for the maker's cspModCommon library: the shared state (WSREC, WKSREC, myCon, BaseListR ...) and the common functions.
Imports System.IO
Imports System.IO.Compression
Imports System.Net
Imports System.Reflection
Imports System.Text
Imports System.Drawing.Imaging
Imports MySql.Data.MySqlClient
Imports cspVarSetup.clsVarSetup

Namespace Global.cspModCommon

    Public Module modCommon

#Region "공용 상태"
        Public BasePath As String = ""
        Public COMNAME As String = ""
        Public COMIP As String = ""
        Public WSREC As New WSRECORD
        Public WKSREC As WKSRECORD() = NewSaupArray(3)
        Public myCon As MySqlConnection
        Public BaseListR As New BaseListRecord
        ''' <summary>ENCODE()/DECODE() 로 암호화하는 열의 키.</summary>
        Public EnKey As String = "telteDexKey"
        ''' <summary>자동 로그아웃을 멈추는 다른 모듈의 안내 문구.</summary>
        Public LogoutTimerMessage As String = ""
        Public LogoutTimerMessageList As New List(Of String)

        ''' <summary>내려받은 설치 파일을 두는 폴더 (프로그램 폴더\InstallProgram).</summary>
        Public ReadOnly Property InstallDirectory As String
            Get
                Return Path.Combine(ProgramFolder(), "InstallProgram")
            End Get
        End Property

        ''' <summary>WSRECORD 의 이름 있는 항목이 읽는 setup 번호 (su_kwamok = '00').</summary>
        Friend ReadOnly WsSetupNo As New Dictionary(Of String, String) From {
            {"Setup5", "058"},
            {"HanbangYn", "201"}, {"NonYn", "202"}, {"HanLocalYn", "203"}, {"IbwonYn", "204"}, {"YakukYn", "205"},
            {"JusasilYn", "206"}, {"GumsasilYn", "207"}, {"IhakYn", "208"}, {"XrayYn", "209"}, {"PandokYn", "210"},
            {"ChimguUse", "211"}, {"InfoYn", "212"}, {"InfoJW01", "213"}, {"PassYn", "214"}, {"AutoRegist", "215"},
            {"ARinterlockP", "216"}, {"ChurbangPrtProg", "217"}, {"NewByEntry", "218"}, {"UseChuna", "219"},
            {"YoungsuPrt", "220"}, {"preCheckUsing", "221"}, {"preCheckSite", "222"}, {"Kiosk", "223"},
            {"UseReading", "224"}, {"MedihomeUsePC", "225"}, {"MedihomePCgubun", "226"}, {"HyPrint_InForm", "227"},
            {"YakukPrint_InForm", "228"}, {"YakukPrint_InTrue", "229"}, {"MisDir", "231"}, {"JinryoDir", "232"}}

        Private Function NewSaupArray(ByVal upper As Integer) As WKSRECORD()
            Dim a(upper) As WKSRECORD
            For i As Integer = 0 To upper
                a(i) = New WKSRECORD With {.SaupNo = i}
            Next
            Return a
        End Function

        Friend Function ProgramFolder() As String
            Return If(String.IsNullOrEmpty(BasePath), Application.StartupPath, BasePath)
        End Function

        Private Function SuClientPath() As String
            Return Path.Combine(ProgramFolder(), "SuClient.ini")
        End Function
#End Region

#Region "DB 연결"
        ''' <summary>
        ''' SuClient.ini [DB] 로 myCon 을 열고 WSREC(setup), WKSREC(saup) 를 채운다.
        ''' 서버에 닿지 않으면 False (msgShow 가 True 면 알림 창).
        ''' </summary>
        Public Function DbConLoad(Optional ByVal msgShow As Boolean = True) As Boolean
            Dim ini As String = SuClientPath()
            Dim server As String = IniOr(ini, "DB", "Server", "127.0.0.1")
            Dim port As String = IniOr(ini, "DB", "Port", "3306")
            Dim database As String = IniOr(ini, "DB", "Database", "cs2002")
            Try
                If myCon IsNot Nothing Then
                    Try
                        myCon.Close()
                        myCon.Dispose()
                    Catch
                    End Try
                End If
                myCon = New MySqlConnection(ConnectionString("DB"))
                myCon.Open()
            Catch ex As Exception
                ErrLog2("DbConLoad: " & ex.Message, True)
                If msgShow Then
                    Msg("데이터베이스 서버(" & server & ":" & port & ")에 연결할 수 없습니다." & vbCrLf & ex.Message, MessageBoxButtons.OK, 3, "DB 연결")
                End If
                Return False
            End Try

            Dim ws As New WSRECORD With {.DBDir = database, .UserDir = server}
            Dim values As New Dictionary(Of String, String)
            Using dt = My_SELECT(myCon, "SELECT su_no, su_value FROM setup WHERE su_kwamok = '00'", database)
                For Each r As DataRow In dt.Rows
                    values(Trim(r("su_no") & "")) = Trim(r("su_value") & "")
                Next
            End Using
            For Each f In GetType(WSRECORD).GetFields()
                Dim no As String = Nothing
                If Not WsSetupNo.TryGetValue(f.Name, no) AndAlso f.Name.StartsWith("Setup") AndAlso IsNumeric(f.Name.Substring(5)) Then
                    no = CInt(f.Name.Substring(5)).ToString("000")
                End If
                Dim v As String = Nothing
                If no Is Nothing OrElse Not values.TryGetValue(no, v) Then Continue For
                If f.FieldType Is GetType(Boolean) Then
                    f.SetValue(ws, YesNo(v))
                Else
                    f.SetValue(ws, v)
                End If
            Next

            Dim saups As New List(Of WKSRECORD)
            Using dt = My_SELECT(myCon, "SELECT saup_no, saup_yoyangno, saup_name, saup_setup10, saup_setup11 FROM saup ORDER BY saup_no", database)
                For Each r As DataRow In dt.Rows
                    saups.Add(New WKSRECORD With {.SaupNo = CInt(r("saup_no")), .Yoyangno = Trim(r("saup_yoyangno") & ""),
                              .HosName = Trim(r("saup_name") & ""), .kSetup10 = Trim(r("saup_setup10") & ""), .kSetup11 = Trim(r("saup_setup11") & "")})
                Next
            End Using
            Dim ks = NewSaupArray(Math.Max(3, If(saups.Count = 0, 0, saups.Max(Function(s) s.SaupNo))))
            For Each s In saups
                If s.SaupNo >= 0 Then ks(s.SaupNo) = s
            Next
            ws.HosName = If(ks.Skip(1).FirstOrDefault(Function(s) s.HosName <> "")?.HosName, "")

            WSREC = ws
            WKSREC = ks
            BaseListData.As권한.NotUse = ReadAsNotUse(ks(1).Yoyangno)
            Return True
        End Function

        ''' <summary>중앙 서버(cpm) 의 병원 줄에 A/S 사용 중지('Y') 가 적혀 있는지.</summary>
        Private Function ReadAsNotUse(ByVal yoyangno As String) As Boolean
            If Trim(yoyangno) = "" Then Return False
            Try
                Using cpm As New CsMariaServer("cpm")
                    Using dt = cpm.GetDataTable("SELECT cs_etc35 FROM cs WHERE cs_gubun = '001' AND cs_code = @code", New With {.code = yoyangno})
                        Return dt.Rows.Count > 0 AndAlso Trim(dt.Rows(0)(0) & "") = "Y"
                    End Using
                End Using
            Catch ex As Exception
                ErrLog2("cpm: " & ex.Message, True)
                Return False
            End Try
        End Function

        ''' <summary>SuClient.ini 의 [section] (DB, CPM) 으로 만든 연결 문자열.</summary>
        Friend Function ConnectionString(ByVal section As String) As String
            Dim ini As String = SuClientPath()
            Dim b As New MySqlConnectionStringBuilder With {
                .Server = IniOr(ini, section, "Server", "127.0.0.1"),
                .Port = CUInt(Val(IniOr(ini, section, "Port", "3306"))),
                .UserID = IniOr(ini, section, "User", "telte"),
                .Password = IniOr(ini, section, "Password", ""),
                .Database = IniOr(ini, section, "Database", If(section = "DB", "cs2002", section.ToLower())),
                .CharacterSet = "utf8mb4",
                .SslMode = MySqlSslMode.Disabled,
                .ConvertZeroDateTime = True,
                .AllowUserVariables = True,
                .ConnectionTimeout = 10}
            Return b.ConnectionString
        End Function

        Private Function IniOr(file As String, section As String, key As String, def As String) As String
            Dim v As String = IniFile_Read(file, section, key)
            Return If(v = "", def, v)
        End Function

        Private Function YesNo(ByVal v As String) As Boolean
            Select Case UCase(Trim(v))
                Case "Y", "1", "TRUE", "T" : Return True
                Case Else : Return False
            End Select
        End Function
#End Region

#Region "SQL"
        Private Sub Prepare(ByVal con As MySqlConnection, ByVal db As String)
            If con Is Nothing Then Throw New InvalidOperationException("데이터베이스에 연결되어 있지 않습니다.")
            If con.State = ConnectionState.Broken Then con.Close()
            If con.State = ConnectionState.Closed Then
                If String.IsNullOrEmpty(con.ConnectionString) Then con.ConnectionString = ConnectionString("DB")
                con.Open()
            End If
            If String.IsNullOrEmpty(db) Then db = WSREC.DBDir
            If Not String.IsNullOrEmpty(db) AndAlso Not String.Equals(con.Database, db, StringComparison.OrdinalIgnoreCase) Then
                con.ChangeDatabase(db)
            End If
        End Sub

        ''' <summary>param: 익명 객체(속성 = @이름) 또는 IDictionary(Of String, Object). 문자열·숫자는 무시.</summary>
        Private Sub AddParams(ByVal cmd As MySqlCommand, ByVal param As Object)
            If param Is Nothing OrElse TypeOf param Is String OrElse param.GetType().IsPrimitive Then Return
            If TypeOf param Is IDictionary(Of String, Object) Then
                For Each kv In CType(param, IDictionary(Of String, Object))
                    cmd.Parameters.AddWithValue("@" & kv.Key, If(kv.Value, DBNull.Value))
                Next
                Return
            End If
            For Each p In param.GetType().GetProperties(BindingFlags.Public Or BindingFlags.Instance)
                If p.GetIndexParameters().Length = 0 Then cmd.Parameters.AddWithValue("@" & p.Name, If(p.GetValue(param, Nothing), DBNull.Value))
            Next
        End Sub

        ''' <summary>매개변수를 받는 조회 (오류는 그대로 던진다).</summary>
        Friend Function QueryTable(ByVal con As MySqlConnection, ByVal sql As String, ByVal param As Object, ByVal db As String) As DataTable
            Prepare(con, db)
            Using cmd As New MySqlCommand(sql, con)
                AddParams(cmd, param)
                Dim dt As New DataTable
                Using da As New MySqlDataAdapter(cmd)
                    da.Fill(dt)
                End Using
                Return dt
            End Using
        End Function

        ''' <summary>조회. 오류면 빈 DataTable 과 오류 기록.</summary>
        Public Function My_SELECT(ByVal con As MySqlConnection, ByVal sql As String, Optional ByVal db As String = "") As DataTable
            Try
                Return QueryTable(con, sql, Nothing, db)
            Catch ex As Exception
                ErrLog2("My_SELECT: " & ex.Message & vbCrLf & sql, True)
                Return New DataTable
            End Try
        End Function

        ''' <summary>실행. 영향 받은 줄 수. 오류는 기록하고 던진다.</summary>
        Public Function My_EXECUTE(ByVal con As MySqlConnection, ByVal sql As String, Optional ByVal db As String = "") As Integer
            Return DpExecute(con, sql, Nothing, db)
        End Function

        Public Function MyReader(ByVal con As MySqlConnection, ByVal sql As String, Optional ByVal db As String = "") As MySqlDataReader
            Try
                Prepare(con, db)
                Using cmd As New MySqlCommand(sql, con)
                    Return cmd.ExecuteReader()
                End Using
            Catch ex As Exception
                ErrLog2("MyReader: " & ex.Message & vbCrLf & sql, True)
                Throw
            End Try
        End Function

        Public Function DpExecute(ByVal con As MySqlConnection, ByVal sql As String, Optional ByVal param As Object = Nothing, Optional ByVal db As String = "") As Integer
            Try
                Prepare(con, db)
                Using cmd As New MySqlCommand(sql, con)
                    AddParams(cmd, param)
                    Return cmd.ExecuteNonQuery()
                End Using
            Catch ex As Exception
                ErrLog2("EXECUTE: " & ex.Message & vbCrLf & sql, True)
                Throw
            End Try
        End Function

        ''' <summary>첫 줄을 T 로 (단순형은 첫 열, 클래스는 열 이름 = 필드/속성). 줄이 없으면 Nothing(기본값).</summary>
        Public Function DpQueryFirst(Of T)(ByVal con As MySqlConnection, ByVal sql As String, Optional ByVal param As Object = Nothing, Optional ByVal db As String = "") As T
            Dim dt As DataTable
            Try
                dt = QueryTable(con, sql, param, db)
            Catch ex As Exception
                ErrLog2("DpQueryFirst: " & ex.Message & vbCrLf & sql, True)
                Throw
            End Try
            If dt.Rows.Count = 0 Then Return Nothing
            Dim r As DataRow = dt.Rows(0)
            Dim tt As Type = If(Nullable.GetUnderlyingType(GetType(T)), GetType(T))
            If tt.IsPrimitive OrElse tt Is GetType(String) OrElse tt Is GetType(Decimal) OrElse tt Is GetType(Date) OrElse tt.IsEnum Then
                Dim v As Object = r(0)
                If IsDBNull(v) Then Return Nothing
                If tt Is GetType(Boolean) Then
                    Dim s As String = v.ToString()
                    Return CType(CObj(s.Equals("true", StringComparison.OrdinalIgnoreCase) OrElse Val(s) <> 0), T)
                End If
                If TypeOf v Is Byte() AndAlso tt Is GetType(String) Then Return CType(CObj(Encoding.UTF8.GetString(CType(v, Byte()))), T)
                Return CType(Convert.ChangeType(v, tt), T)
            End If
            Dim o As Object = Activator.CreateInstance(tt)
            For Each c As DataColumn In dt.Columns
                Dim v As Object = If(IsDBNull(r(c)), Nothing, r(c))
                Dim f = tt.GetField(c.ColumnName, BindingFlags.Public Or BindingFlags.Instance Or BindingFlags.IgnoreCase)
                If f IsNot Nothing Then
                    f.SetValue(o, If(v Is Nothing, Nothing, Convert.ChangeType(v, If(Nullable.GetUnderlyingType(f.FieldType), f.FieldType))))
                    Continue For
                End If
                Dim p = tt.GetProperty(c.ColumnName, BindingFlags.Public Or BindingFlags.Instance Or BindingFlags.IgnoreCase)
                If p IsNot Nothing AndAlso p.CanWrite Then p.SetValue(o, If(v Is Nothing, Nothing, Convert.ChangeType(v, If(Nullable.GetUnderlyingType(p.PropertyType), p.PropertyType))), Nothing)
            Next
            Return CType(o, T)
        End Function

        Public Function dataBaseExist(ByVal db As String) As Boolean
            Using dt = My_SELECTP("SELECT 1 FROM information_schema.SCHEMATA WHERE SCHEMA_NAME = @db", New With {.db = db})
                Return dt.Rows.Count > 0
            End Using
        End Function

        ''' <summary>db 의 테이블(또는 뷰)이 있는지. db 가 ""면 WSREC.DBDir. host 와 마지막 인자는 쓰지 않는다.</summary>
        Public Function TableExist(ByVal con As MySqlConnection, ByVal host As String, ByVal db As String, ByVal table As String, Optional ByVal showMsg As Boolean = False) As Boolean
            If String.IsNullOrEmpty(db) Then db = WSREC.DBDir
            Try
                Using dt = QueryTable(con, "SELECT 1 FROM information_schema.TABLES WHERE TABLE_SCHEMA = @db AND TABLE_NAME = @tb",
                                      New With {.db = db, .tb = table}, "information_schema")
                    Return dt.Rows.Count > 0
                End Using
            Catch ex As Exception
                ErrLog2("TableExist: " & ex.Message, True)
                Return False
            End Try
        End Function

        Public Function TableExists(ByVal db As String, ByVal table As String) As Boolean
            Return TableExist(myCon, "", db, table, False)
        End Function

        Private Function My_SELECTP(ByVal sql As String, ByVal param As Object) As DataTable
            Try
                Return QueryTable(myCon, sql, param, "information_schema")
            Catch ex As Exception
                ErrLog2(ex.Message & vbCrLf & sql, True)
                Return New DataTable
            End Try
        End Function

        ''' <summary>db(""면 WSREC.DBDir) 에 table 을 만든다 (없을 때만).</summary>
        Public Function TableCreate(ByVal con As MySqlConnection, ByVal host As String, ByVal db As String, ByVal table As String) As Boolean
            If String.IsNullOrEmpty(db) Then db = WSREC.DBDir
            Dim sql As String
            Dim likeTable As String = Nothing
            If TableDefs.Columns.ContainsKey(table) Then
                sql = "CREATE TABLE IF NOT EXISTS `" & db & "`.`" & table & "` (" & vbLf & TableDefs.Columns(table) & vbLf & ") ENGINE=InnoDB DEFAULT CHARSET=utf8mb4"
            ElseIf TableDefs.LikeOf.TryGetValue(table, likeTable) Then
                TableCreate(con, host, db, likeTable)
                sql = "CREATE TABLE IF NOT EXISTS `" & db & "`.`" & table & "` LIKE `" & db & "`.`" & likeTable & "`"
            Else
                ErrLog2("TableCreate: 정의가 없는 테이블 " & db & "." & table, True)
                Return False
            End If
            Try
                DpExecute(con, "CREATE DATABASE IF NOT EXISTS `" & db & "` CHARACTER SET utf8mb4", Nothing, "information_schema")
                DpExecute(con, sql, Nothing, db)
                Return True
            Catch
                Return False
            End Try
        End Function

        ''' <summary>요청마다 테이블(정의 또는 LikeTable 과 같은 구조) 이나 뷰(ViewSource 의 모든 열) 를 만든다.</summary>
        Public Function TableCreate(ByVal con As MySqlConnection, ByVal list As List(Of CreateTableRecord)) As Boolean
            Dim ok As Boolean = True
            For Each t In list
                Dim db As String = If(String.IsNullOrEmpty(t.DataBase), WSREC.DBDir, t.DataBase)
                Try
                    If t.IsView Then
                        DpExecute(con, "CREATE OR REPLACE VIEW `" & db & "`.`" & t.TableName & "` AS SELECT * FROM `" & db & "`.`" & t.ViewSource & "`", Nothing, db)
                    ElseIf Not String.IsNullOrEmpty(t.LikeTable) Then
                        DpExecute(con, "CREATE TABLE IF NOT EXISTS `" & db & "`.`" & t.TableName & "` LIKE `" & db & "`.`" & t.LikeTable & "`", Nothing, db)
                    Else
                        ok = TableCreate(con, "", db, t.TableName) AndAlso ok
                    End If
                Catch
                    ok = False
                End Try
            Next
            Return ok
        End Function

        ''' <summary>SQL 문자열 값으로: \ 와 ' 를 이스케이프. mode 1 이면 앞뒤 공백도 없앤다.</summary>
        Public Function SqlStr(ByVal text As String, Optional ByVal mode As Integer = 0) As String
            Dim s As String = If(text, "")
            If mode = 1 Then s = s.Trim()
            Return s.Replace("\", "\\").Replace("'", "''")
        End Function

        ''' <summary>작은따옴표만 겹친다.</summary>
        Public Function SqlString(ByVal text As String) As String
            Return If(text, "").Replace("'", "''")
        End Function

        ''' <summary>앞뒤 공백을 없앤 SQL 문자열 값.</summary>
        Public Function GetStr(ByVal text As String, Optional ByVal mode As Integer = 0) As String
            Return SqlStr(Trim(If(text, "")), mode)
        End Function

        ''' <summary>바이트 배열을 SQL 값으로: 0x16진수, 없으면 NULL.</summary>
        Public Function Blob_To_Str(ByVal data As Byte()) As String
            If data Is Nothing OrElse data.Length = 0 Then Return "NULL"
            Return "0x" & BitConverter.ToString(data).Replace("-", "")
        End Function
#End Region

#Region "설정 (INI, setup)"
        Private ReadOnly IniEncoding As Encoding = Encoding.GetEncoding(949)

        Private Function LocalPath(ByVal file As String) As String
            If file Is Nothing Then Return ""
            If Path.DirectorySeparatorChar <> "\"c Then file = file.Replace("\"c, Path.DirectorySeparatorChar)
            Return file
        End Function

        Public Function IniFile_Read(ByVal fileName As String, ByVal section As String, ByVal key As String) As String
            Dim p As String = LocalPath(fileName)
            If Not File.Exists(p) Then Return ""
            Dim inSection As Boolean = False
            For Each line In File.ReadAllLines(p, IniEncoding)
                Dim t As String = line.Trim()
                If t.StartsWith("[") AndAlso t.EndsWith("]") Then
                    inSection = String.Equals(t.Substring(1, t.Length - 2).Trim(), section, StringComparison.OrdinalIgnoreCase)
                ElseIf inSection AndAlso Not t.StartsWith(";") AndAlso t.Contains("=") Then
                    Dim i As Integer = t.IndexOf("="c)
                    If String.Equals(t.Substring(0, i).Trim(), key, StringComparison.OrdinalIgnoreCase) Then Return t.Substring(i + 1).Trim()
                End If
            Next
            Return ""
        End Function

        Public Function IniFile_Write(ByVal fileName As String, ByVal section As String, ByVal key As String, ByVal value As String) As Boolean
            Try
                Dim p As String = LocalPath(fileName)
                Dim lines As New List(Of String)
                If File.Exists(p) Then lines.AddRange(File.ReadAllLines(p, IniEncoding))
                Dim entry As String = key & "=" & If(value, "")
                Dim secStart As Integer = -1, lastInSec As Integer = -1
                For i As Integer = 0 To lines.Count - 1
                    Dim t As String = lines(i).Trim()
                    If t.StartsWith("[") AndAlso t.EndsWith("]") Then
                        If secStart >= 0 Then Exit For
                        If String.Equals(t.Substring(1, t.Length - 2).Trim(), section, StringComparison.OrdinalIgnoreCase) Then secStart = i : lastInSec = i
                    ElseIf secStart >= 0 Then
                        If t <> "" Then lastInSec = i
                        If t.Contains("=") AndAlso String.Equals(t.Substring(0, t.IndexOf("="c)).Trim(), key, StringComparison.OrdinalIgnoreCase) Then
                            lines(i) = entry
                            File.WriteAllLines(p, lines, IniEncoding)
                            Return True
                        End If
                    End If
                Next
                If secStart < 0 Then
                    If lines.Count > 0 AndAlso lines(lines.Count - 1).Trim() <> "" Then lines.Add("")
                    lines.Add("[" & section & "]")
                    lines.Add(entry)
                Else
                    lines.Insert(lastInSec + 1, entry)
                End If
                Dim dir As String = Path.GetDirectoryName(Path.GetFullPath(p))
                If Not Directory.Exists(dir) Then Directory.CreateDirectory(dir)
                File.WriteAllLines(p, lines, IniEncoding)
                Return True
            Catch ex As Exception
                ErrLog2("IniFile_Write: " & ex.Message, True)
                Return False
            End Try
        End Function

        ''' <summary>이 컴퓨터의 설정: SuClient.ini [section] key.</summary>
        Public Function clientSetupRead(ByVal section As String, ByVal key As String) As String
            Return IniFile_Read(SuClientPath(), section, key)
        End Function

        Public Function clientSetupSave(ByVal section As String, ByVal key As String, ByVal value As String) As Boolean
            Return IniFile_Write(SuClientPath(), section, key, value)
        End Function

        ''' <summary>서버 설정: setup 테이블 (su_kwamok, su_no) 의 값.</summary>
        Public Function ServerSetupRead(ByVal kwamok As String, ByVal no As String) As String
            Using dt = My_SELECTDb("SELECT su_value FROM setup WHERE su_kwamok = @k AND su_no = @n", New With {.k = kwamok, .n = no})
                Return If(dt.Rows.Count > 0, Trim(dt.Rows(0)(0) & ""), "")
            End Using
        End Function

        Private Function My_SELECTDb(ByVal sql As String, ByVal param As Object) As DataTable
            Try
                Return QueryTable(myCon, sql, param, "")
            Catch ex As Exception
                ErrLog2(ex.Message & vbCrLf & sql, True)
                Return New DataTable
            End Try
        End Function
#End Region

#Region "baselist, 사업장, 사용자"
        ''' <summary>baselist 를 다시 읽어 BaseListR 을 새로 만든다.</summary>
        Public Sub BaseListDataRead()
            Dim rows As New List(Of BaseListModel)
            Using dt = My_SELECT(myCon, "SELECT bl_gubun, bl_code, bl_myung, bl_user, bl_etc1, bl_etc2, bl_etc3, bl_etc4, bl_etc5, bl_image FROM baselist", "")
                For Each r As DataRow In dt.Rows
                    rows.Add(BaseListModel.FromRow(r))
                Next
            End Using
            BaseListR = New BaseListRecord(rows)
        End Sub

        ''' <summary>그 날짜에 진료 중인 진료실 중 가장 앞 사업장 번호 (없으면 1).</summary>
        Public Function DoctorSaupSeek(ByVal ymd As String) As Integer
            Using dt = My_SELECTDb("SELECT doctor_saup FROM doctor WHERE doctor_ymd <= @d AND (doctor_jungji = '' OR doctor_jungji > @d) ORDER BY doctor_saup LIMIT 1", New With {.d = ymd})
                Dim n As Integer = If(dt.Rows.Count > 0, CInt(Val(dt.Rows(0)(0) & "")), 1)
                Return If(n >= 1 AndAlso n <= UBound(WKSREC), n, 1)
            End Using
        End Function

        ''' <summary>요양기관번호가 있는 사업장 번호들 ("01", "02" ...).</summary>
        Public Function GetSaupList() As List(Of String)
            Dim list As New List(Of String)
            For i As Integer = 1 To UBound(WKSREC)
                If WKSREC(i) IsNot Nothing AndAlso Trim(WKSREC(i).Yoyangno) <> "" Then list.Add(i.ToString("00"))
            Next
            Return list
        End Function

        Public Function userNameSeek(ByVal id As String) As String
            Using dt = My_SELECTDb("SELECT usr_name FROM usr WHERE usr_id = @id", New With {.id = id})
                Return If(dt.Rows.Count > 0, Trim(dt.Rows(0)(0) & ""), "")
            End Using
        End Function

        ''' <summary>물리치료실 메뉴 이름: 설정(JW/m_타이틀) 이 있으면 그것.</summary>
        Public Function GetMuliTitle(ByVal user As userRecord) As String
            Dim t As String = BaseListR.지원실.물리치료실타이틀
            Return If(Trim(t) <> "", Trim(t), "물리치료실")
        End Function

        ''' <summary>메뉴(pronew) 에서 프로그램 이름으로 코드와 etc1 을 찾는다.</summary>
        Public Function ProgramExist(ByVal program As String, ByRef progCode As String, ByRef proEtc1 As String) As Boolean
            Using dt = My_SELECTDb("SELECT pro_code, pro_etc1 FROM pronew WHERE pro_myung = @m ORDER BY pro_index DESC LIMIT 1", New With {.m = program})
                If dt.Rows.Count = 0 Then Return False
                progCode = Trim(dt.Rows(0)("pro_code") & "")
                proEtc1 = Trim(dt.Rows(0)("pro_etc1") & "")
                Return True
            End Using
        End Function

        ''' <summary>로그인 기록을 남기고 그 번호를 user.logAuto 에 넣는다 (cspLogin 이 부른다).</summary>
        Public Function LoginLogInsert_In(ByVal program As String, ByRef user As userRecord) As Long
            Try
                DpExecute(myCon, "INSERT INTO loginacclog (lal_user, lal_program, lal_computer, lal_ip, lal_indate) VALUES (@u, @p, @c, @ip, NOW())",
                          New With {.u = If(user.ID, ""), .p = If(program, ""), .c = If(COMNAME, Environment.MachineName), .ip = If(COMIP, "")}, "")
                user.logAuto = DpQueryFirst(Of Long)(myCon, "SELECT LAST_INSERT_ID()", Nothing, "")
            Catch
                user.logAuto = 0
            End Try
            Return user.logAuto
        End Function

        ''' <summary>로그아웃: 로그인 기록 logAuto 에 나간 시각을 적는다.</summary>
        Public Sub LoginLogInsert_Out(ByVal logAuto As Long, ByVal user As userRecord, ByVal etc As String)
            Try
                DpExecute(myCon, "UPDATE loginacclog SET lal_outdate = NOW(), lal_etc = @e WHERE lal_auto = @a AND lal_user = @u",
                          New With {.e = If(etc, ""), .a = logAuto, .u = If(user.ID, "")}, "")
            Catch
            End Try
        End Sub
#End Region

#Region "알림 창"
        ''' <summary>알림 창. icon: 0 없음, 1 정보, 2 경고, 3 오류, 4 질문.</summary>
        Public Function Msg(ByVal text As String, Optional ByVal buttons As MessageBoxButtons = MessageBoxButtons.OK,
                            Optional ByVal icon As Integer = 1, Optional ByVal caption As String = "") As DialogResult
            Dim ic As MessageBoxIcon
            Select Case icon
                Case 0 : ic = MessageBoxIcon.None
                Case 2 : ic = MessageBoxIcon.Warning
                Case 3 : ic = MessageBoxIcon.Error
                Case 4 : ic = MessageBoxIcon.Question
                Case Else : ic = MessageBoxIcon.Information
            End Select
            Return MessageBox.Show(If(text, ""), If(String.IsNullOrEmpty(caption), "알림", caption), buttons, ic)
        End Function
#End Region

#Region "파일, 로그"
        Private Function LogFile(ByVal name As String) As String
            Dim dir As String = Path.Combine(ProgramFolder(), "Log")
            If Not Directory.Exists(dir) Then Directory.CreateDirectory(dir)
            Return Path.Combine(dir, name & "_" & Date.Now.ToString("yyyyMMdd") & ".txt")
        End Function

        ''' <summary>program 의 오류 기록 파일(Log\program_yyyyMMdd.txt) 에 덧붙인다.</summary>
        Public Sub ErrLog(ByVal program As String, ByVal title As String, ByVal text As String, Optional ByVal withTime As Boolean = True)
            Try
                File.AppendAllText(LogFile(If(String.IsNullOrEmpty(program), "ErrLog", program)),
                                   If(withTime, "[" & Date.Now.ToString("yyyy-MM-dd HH:mm:ss") & "] ", "") & title & vbCrLf & text & vbCrLf, Encoding.UTF8)
            Catch
            End Try
        End Sub

        ''' <summary>공용 오류 기록 파일(Log\ErrLog_yyyyMMdd.txt) 에 덧붙인다.</summary>
        Public Sub ErrLog2(ByVal text As String, Optional ByVal withTime As Boolean = True)
            Try
                File.AppendAllText(LogFile("ErrLog"), If(withTime, "[" & Date.Now.ToString("yyyy-MM-dd HH:mm:ss") & "] ", "") & text & vbCrLf, Encoding.UTF8)
            Catch
            End Try
        End Sub

        ''' <summary>파일을 GZip 으로 압축한 바이트.</summary>
        Public Function CompressByte(ByVal filePath As String) As Byte()
            Using ms As New MemoryStream
                Using gz As New GZipStream(ms, CompressionMode.Compress, True), fs As FileStream = File.OpenRead(LocalPath(filePath))
                    fs.CopyTo(gz)
                End Using
                Return ms.ToArray()
            End Using
        End Function

        ''' <summary>CompressByte 의 바이트를 풀어 파일로 쓴다.</summary>
        Public Function DecompressFile_FromByte(ByVal data As Byte(), ByVal filePath As String) As Boolean
            Try
                Using gz As New GZipStream(New MemoryStream(data), CompressionMode.Decompress), fs As FileStream = File.Create(LocalPath(filePath))
                    gz.CopyTo(fs)
                End Using
                Return True
            Catch ex As Exception
                ErrLog2("DecompressFile_FromByte: " & ex.Message, True)
                Return False
            End Try
        End Function

        Public Function Image2Byte(ByVal img As Image, ByVal format As ImageFormat) As Byte()
            If img Is Nothing Then Return Nothing
            Using ms As New MemoryStream
                img.Save(ms, format)
                Return ms.ToArray()
            End Using
        End Function

        ''' <summary>HTTP 로 내려받아 localPath 에 저장한다. 실패하면 False (기록만).</summary>
        Public Function IxneNex_HTTPDownLoad(ByVal url As String, ByVal savePath As String) As Boolean
            Dim target As String = LocalPath(savePath)
            Dim temp As String = target & ".download"
            Try
                Dim dir As String = Path.GetDirectoryName(Path.GetFullPath(target))
                If Not Directory.Exists(dir) Then Directory.CreateDirectory(dir)
                Using wc As New WebClient()
                    wc.DownloadFile(url, temp)
                End Using
                If File.Exists(target) Then File.Delete(target)
                File.Move(temp, target)
                Return True
            Catch ex As Exception
                ErrLog2("다운로드 실패 " & url & ": " & ex.Message, True)
                Try
                    If File.Exists(temp) Then File.Delete(temp)
                Catch
                End Try
                Return False
            End Try
        End Function
#End Region

#Region "프로세스, 창"
        Private Function MakeStartInfo(ByVal filePath As String, ByVal args As String) As ProcessStartInfo
            Dim p As String = LocalPath(filePath)
            Dim psi As New ProcessStartInfo With {.WorkingDirectory = If(Path.GetDirectoryName(Path.GetFullPath(p)), ProgramFolder())}
            If Environment.OSVersion.Platform = PlatformID.Unix AndAlso p.EndsWith(".exe", StringComparison.OrdinalIgnoreCase) Then
                psi.FileName = "mono"
                psi.Arguments = """" & p & """" & If(String.IsNullOrEmpty(args), "", " " & args)
                psi.UseShellExecute = False
            Else
                psi.FileName = p
                psi.Arguments = If(args, "")
            End If
            Return psi
        End Function

        ''' <summary>파일을 실행한다 (Linux 에서 .exe 는 mono 로).</summary>
        Public Function ProcStart(ByVal filePath As String, ByVal args As String, Optional ByVal style As ProcessWindowStyle = ProcessWindowStyle.Normal) As Boolean
            Try
                If Not File.Exists(LocalPath(filePath)) Then
                    ErrLog2("실행 파일 없음: " & filePath, True)
                    Return False
                End If
                Dim psi = MakeStartInfo(filePath, args)
                psi.WindowStyle = style
                Process.Start(psi)
                Return True
            Catch ex As Exception
                ErrLog2("ProcStart " & filePath & ": " & ex.Message, True)
                Return False
            End Try
        End Function

        ''' <summary>실행하고, wait 가 True 면 끝날 때까지 기다린다.</summary>
        Public Function ProcessStart(ByVal filePath As String, Optional ByVal wait As Boolean = False) As Boolean
            Try
                If Not File.Exists(LocalPath(filePath)) Then Return False
                Dim p = Process.Start(MakeStartInfo(filePath, ""))
                If wait AndAlso p IsNot Nothing Then p.WaitForExit()
                Return True
            Catch ex As Exception
                ErrLog2("ProcessStart " & filePath & ": " & ex.Message, True)
                Return False
            End Try
        End Function

        ''' <summary>args 를 주어 실행. 파일이 없을 때 showMissing 이면 알리고, single 이면 이미 떠 있는 것은 다시 띄우지 않는다.</summary>
        Public Function commandExecute(ByVal filePath As String, ByVal args As String, Optional ByVal showMissing As Boolean = False, Optional ByVal [single] As Boolean = False) As Boolean
            If Not File.Exists(LocalPath(filePath)) Then
                If showMissing Then Msg("파일이 존재하지 않습니다." & vbCrLf & filePath, MessageBoxButtons.OK, 2)
                Return False
            End If
            If [single] AndAlso IsRunning(filePath) Then Return True
            Return ProcStart(filePath, args)
        End Function

        Private Function IsRunning(ByVal filePath As String) As Boolean
            Dim name As String = Path.GetFileNameWithoutExtension(LocalPath(filePath))
            If Process.GetProcessesByName(name).Length > 0 Then Return True
            For Each p In Process.GetProcessesByName("mono")
                Try
                    If p.MainWindowTitle <> "" AndAlso p.MainModule IsNot Nothing AndAlso p.StartInfo.Arguments.Contains(name) Then Return True
                Catch
                End Try
            Next
            Return False
        End Function

        Public Function browserStart(ByVal url As String) As Boolean
            Try
                If Environment.OSVersion.Platform = PlatformID.Unix Then
                    Process.Start(New ProcessStartInfo("xdg-open", """" & url & """") With {.UseShellExecute = False})
                Else
                    Process.Start(url)
                End If
                Return True
            Catch ex As Exception
                ErrLog2("browserStart " & url & ": " & ex.Message, True)
                Return False
            End Try
        End Function

        ''' <summary>
        ''' folder\exeName 의 바로가기 lnkName 을 특수 폴더에 만든다. Windows 가 아니면 같은 이름의 .desktop 파일.
        ''' </summary>
        Public Function CreateShortcut(ByVal folder As String, ByVal exeName As String, ByVal lnkName As String,
                                       ByVal place As Environment.SpecialFolder, Optional ByVal args As String = "") As Boolean
            Try
                Dim dir As String = Environment.GetFolderPath(place)
                If String.IsNullOrEmpty(dir) Then Return False
                If Not Directory.Exists(dir) Then Directory.CreateDirectory(dir)
                Dim target As String = Path.Combine(LocalPath(folder), exeName)
                If Environment.OSVersion.Platform = PlatformID.Unix Then
                    Dim file As String = Path.Combine(dir, Path.GetFileNameWithoutExtension(lnkName) & ".desktop")
                    Dim text As String = "[Desktop Entry]" & vbLf & "Type=Application" & vbLf &
                        "Name=" & Path.GetFileNameWithoutExtension(lnkName) & vbLf &
                        "Exec=mono """ & target & """" & If(String.IsNullOrEmpty(args), "", " " & args) & vbLf &
                        "Path=" & LocalPath(folder) & vbLf
                    System.IO.File.WriteAllText(file, text, New UTF8Encoding(False))
                    Return True
                End If
                Dim shell As Object = CreateObject("WScript.Shell")
                Dim lnk As Object = shell.CreateShortcut(Path.Combine(dir, lnkName))
                lnk.TargetPath = target
                lnk.Arguments = If(args, "")
                lnk.WorkingDirectory = folder
                lnk.Save()
                Return True
            Catch ex As Exception
                ErrLog2("CreateShortcut " & lnkName & ": " & ex.Message, True)
                Return False
            End Try
        End Function

        ''' <summary>제목이 windowTitle 인 창을 가진 프로세스에 닫기를 요청한다 (className 은 쓰지 않는다).</summary>
        Public Function FindWindowClose(ByVal className As String, ByVal windowTitle As String) As Boolean
            Dim closed As Boolean = False
            For Each p In Process.GetProcesses()
                Try
                    If p.Id <> Process.GetCurrentProcess().Id AndAlso p.MainWindowTitle = windowTitle Then
                        closed = p.CloseMainWindow() OrElse closed
                    End If
                Catch
                End Try
            Next
            Return closed
        End Function

        ''' <summary>설치된 프로그램 목록(Uninstall 레지스트리) 에 이름이 있는지.</summary>
        Public Function ApplicationExists(ByVal name As String) As Boolean
            Dim keys As String() = {"SOFTWARE\Microsoft\Windows\CurrentVersion\Uninstall", "SOFTWARE\WOW6432Node\Microsoft\Windows\CurrentVersion\Uninstall"}
            For Each root In {Microsoft.Win32.Registry.LocalMachine, Microsoft.Win32.Registry.CurrentUser}
                For Each k In keys
                    Try
                        Using u = root.OpenSubKey(k)
                            If u Is Nothing Then Continue For
                            For Each s In u.GetSubKeyNames()
                                Using sk = u.OpenSubKey(s)
                                    Dim dn As String = TryCast(sk?.GetValue("DisplayName"), String)
                                    If dn IsNot Nothing AndAlso dn.IndexOf(name, StringComparison.OrdinalIgnoreCase) >= 0 Then Return True
                                End Using
                            Next
                        End Using
                    Catch
                    End Try
                Next
            Next
            Return False
        End Function

        ''' <summary>컴퓨터 이름(또는 주소) 의 IPv4 주소. 찾지 못하면 "".</summary>
        Public Function ComputerIPSeek(ByVal computerName As String) As String
            Try
                If String.IsNullOrEmpty(computerName) Then Return ""
                Dim addrs = Dns.GetHostAddresses(computerName)
                Dim a = addrs.FirstOrDefault(Function(x) x.AddressFamily = Sockets.AddressFamily.InterNetwork)
                Return If(a Is Nothing, "", a.ToString())
            Catch
                Return ""
            End Try
        End Function

        ''' <summary>이름이 formName 인 열린 창이 있으면 앞으로 가져오고 True.</summary>
        Public Function FormActing(ByVal formName As String) As Boolean
            For Each f As Form In Application.OpenForms
                If String.Equals(f.Name, formName, StringComparison.OrdinalIgnoreCase) Then
                    If f.WindowState = FormWindowState.Minimized Then f.WindowState = FormWindowState.Normal
                    f.Activate()
                    Return True
                End If
            Next
            Return False
        End Function

        ''' <summary>typeName 의 컨트롤을 만들어 parent 에 넣고 돌려준다. 새 컨트롤은 parent 의 마지막 컨트롤 오른쪽에 놓인다.</summary>
        Public Function AddControl(ByVal parent As Object, ByVal typeName As String) As Control
            Dim t As Type = Type.GetType(typeName)
            If t Is Nothing Then t = GetType(Control).Assembly.GetType(typeName)
            If t Is Nothing Then
                For Each a In AppDomain.CurrentDomain.GetAssemblies()
                    t = a.GetType(typeName)
                    If t IsNot Nothing Then Exit For
                Next
            End If
            If t Is Nothing Then Throw New ArgumentException("컨트롤 형식을 찾을 수 없습니다: " & typeName)
            Dim c As Control = CType(Activator.CreateInstance(t), Control)
            Dim siblings As Control.ControlCollection = CType(parent, Control).Controls
            If siblings.Count > 0 Then c.Left = siblings(siblings.Count - 1).Right
            siblings.Add(c)
            Return c
        End Function
#End Region

#Region "DLL"
        ''' <summary>프로그램 폴더의 dll 을 읽어 className 인 형식을 만든다.</summary>
        Public Function DllReflection(ByVal dllFileName As String, ByVal className As String) As Object
            Dim file As String = Path.Combine(ProgramFolder(), dllFileName)
            If Not System.IO.File.Exists(file) Then Throw New FileNotFoundException("파일이 존재하지 않습니다.", file)
            Dim asm As Assembly = Assembly.LoadFrom(file)
            Dim t As Type = If(asm.GetTypes().FirstOrDefault(Function(x) x.FullName = className),
                               asm.GetTypes().FirstOrDefault(Function(x) String.Equals(x.Name, className, StringComparison.OrdinalIgnoreCase)))
            If t Is Nothing Then Throw New TypeLoadException(dllFileName & " 에 " & className & " 이(가) 없습니다.")
            Return Activator.CreateInstance(t)
        End Function

        Public Function DllRef(ByVal dllFileName As String, ByVal className As String) As Object
            Return DllReflection(dllFileName, className)
        End Function
#End Region

#Region "기타"
        Public Function Clamp(ByVal value As Integer, ByVal min As Integer, ByVal max As Integer) As Integer
            Return Math.Max(min, Math.Min(max, value))
        End Function

        ''' <summary>width 글자마다 줄을 바꾼다.</summary>
        Public Function InsertLineBreaks(ByVal text As String, ByVal width As Integer) As String
            If String.IsNullOrEmpty(text) OrElse width <= 0 Then Return If(text, "")
            Dim sb As New StringBuilder
            For i As Integer = 0 To text.Length - 1 Step width
                If sb.Length > 0 Then sb.Append(vbCrLf)
                sb.Append(text.Substring(i, Math.Min(width, text.Length - i)))
            Next
            Return sb.ToString()
        End Function

        ''' <summary>
        ''' 진료실 목록(값 = doctor_code, 글 = doctor_myung). addBlank 면 첫 줄에 빈 값,
        ''' showCode 면 글 앞에 코드, withStopped 면 중지된 진료실도.
        ''' </summary>
        Public Sub ComboSet_Doctor(ByVal cmb As ComboBox, ByVal ymd As String, Optional ByVal addBlank As Boolean = True,
                                   Optional ByVal showCode As Boolean = False, Optional ByVal withStopped As Boolean = False)
            Dim where As String = If(withStopped, "", DoctorData.GetWhereSql_InDoctor(ymd))
            Dim list = DoctorData.GetList("doctor_code, doctor_myung", where & " ORDER BY doctor_code")
            Dim dt As New DataTable
            dt.Columns.Add("code", GetType(String))
            dt.Columns.Add("myung", GetType(String))
            If addBlank Then dt.Rows.Add("", "")
            For Each d In list
                dt.Rows.Add(d.code, If(showCode, "[" & d.code & "] ", "") & d.myung)
            Next
            cmb.DataSource = Nothing
            cmb.DisplayMember = "myung"
            cmb.ValueMember = "code"
            cmb.DataSource = dt
        End Sub
#End Region

    End Module

End Namespace
