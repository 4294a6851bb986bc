' Stand-in for the maker's cspModCommon library: the Cs* helper classes (message box, central server, file, window, string, combo) and table-creation shortcuts.
Imports System.IO
Imports MySql.Data.MySqlClient

Namespace Global.cspModCommon

    ''' <summary>버튼 글을 정할 수 있는 알림 창.</summary>
    Public Class frmMessageBox
        Inherits Form

        Public Enum CsMessageResult
            None = 0
            ButtonA = 1
            ButtonB = 2
            ButtonC = 3
        End Enum

        Public Property Result As CsMessageResult = CsMessageResult.None

        Public Sub New(ByVal title As String, ByVal text As String, ByVal buttons As String(), ByVal defaultIndex As Integer)
            Me.Text = If(title, "")
            FormBorderStyle = FormBorderStyle.FixedDialog
            MaximizeBox = False : MinimizeBox = False
            StartPosition = FormStartPosition.CenterScreen
            ShowInTaskbar = False
            Font = New Font("굴림", 9.0!)
            Dim lbl As New Label With {.Text = If(text, ""), .AutoSize = True, .MaximumSize = New Size(480, 0), .Location = New Point(16, 16)}
            Controls.Add(lbl)
            Dim top As Integer = Math.Max(60, lbl.PreferredSize.Height + 32)
            Dim x As Integer = 16
            For i As Integer = 0 To buttons.Length - 1
                If String.IsNullOrEmpty(buttons(i)) Then Continue For
                Dim r As CsMessageResult = CType(i + 1, CsMessageResult)
                Dim b As New Button With {.Text = buttons(i), .Location = New Point(x, top), .Size = New Size(96, 28)}
                AddHandler b.Click, Sub()
                                        Result = r
                                        DialogResult = DialogResult.OK
                                    End Sub
                Controls.Add(b)
                If i = defaultIndex Then AcceptButton = b
                x += 104
            Next
            ClientSize = New Size(Math.Max(x + 8, Math.Min(520, lbl.PreferredSize.Width + 40)), top + 44)
        End Sub
    End Class

    Public Class CsMsg
        ''' <summary>제목, 내용과 버튼 A/B/C 의 글. 누른 버튼을 돌려준다 (창을 닫으면 None).</summary>
        Public Shared Function Show(ByVal title As String, ByVal text As String, ByVal buttonA As String,
                                    Optional ByVal buttonB As String = Nothing, Optional ByVal buttonC As String = Nothing,
                                    Optional ByVal defaultIndex As Integer = 0) As frmMessageBox.CsMessageResult
            Using f As New frmMessageBox(title, text, {buttonA, buttonB, buttonC}, defaultIndex)
                f.ShowDialog()
                Return f.Result
            End Using
        End Function
    End Class

    ''' <summary>SuClient.ini 의 [name] 절로 연결하는 다른 서버 (예: "cpm").</summary>
    Public Class CsMariaServer
        Implements IDisposable

        Private ReadOnly _con As MySqlConnection

        Public Sub New(ByVal name As String)
            _con = New MySqlConnection(modCommon.ConnectionString(name.ToUpper()))
            _con.Open()
        End Sub

        Public Function Execute(ByVal sql As String) As Integer
            Using cmd As New MySqlCommand(sql, _con)
                Return cmd.ExecuteNonQuery()
            End Using
        End Function

        Public Function GetDataTable(ByVal sql As String) As DataTable
            Return GetDataTable(sql, Nothing)
        End Function

        Public Function GetDataTable(ByVal sql As String, ByVal param As Object) As DataTable
            Return modCommon.QueryTable(_con, sql, param, _con.Database)
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
            _con.Dispose()
        End Sub
    End Class

    Public Class CsFile
        Private ReadOnly _path As String

        Public Sub New(ByVal filePath As String)
            _path = If(filePath, "")
            If Path.DirectorySeparatorChar <> "\"c Then _path = _path.Replace("\"c, Path.DirectorySeparatorChar)
        End Sub

        ''' <summary>읽기 전용이어도 지운다. 지웠거나 없으면 True.</summary>
        Public Function Delete() As Boolean
            Try
                If File.Exists(_path) Then
                    File.SetAttributes(_path, FileAttributes.Normal)
                    File.Delete(_path)
                End If
                Return True
            Catch ex As Exception
                modCommon.ErrLog2("CsFile.Delete " & _path & ": " & ex.Message, True)
                Return False
            End Try
        End Function
    End Class

    Public Class CsException
        ''' <summary>
        ''' 사용자 설정 파일(user.config) 이 깨져 읽지 못한 경우: 파일을 지우고 알린 뒤 True (다시 실행해야 함).
        ''' 다른 오류는 기록만 하고 False.
        ''' </summary>
        Public Shared Function ErrorOfMySetting(ByVal ex As Exception) As Boolean
            Dim e As Exception = ex
            While e IsNot Nothing
                Dim ce = TryCast(e, System.Configuration.ConfigurationErrorsException)
                If ce IsNot Nothing AndAlso Not String.IsNullOrEmpty(ce.Filename) Then
                    Try
                        If File.Exists(ce.Filename) Then File.Delete(ce.Filename)
                    Catch
                    End Try
                    modCommon.Msg("설정 파일이 손상되어 초기화했습니다." & vbCrLf & "프로그램을 다시 실행해 주세요.", MessageBoxButtons.OK, 2)
                    Return True
                End If
                e = e.InnerException
            End While
            modCommon.ErrLog2("설정 읽기 오류: " & ex.ToString(), True)
            Return False
        End Function
    End Class

    Public Class CsWindow
        Public Class FrameWork
            Public Enum Version
                Net45 = 378389
                Net46 = 393295
                Net461 = 394254
                Net462 = 394802
                Net47 = 460798
                Net472 = 461808
                Net48 = 528040
            End Enum

            ''' <summary>설치된 .NET Framework 4.x 가 version 이상인지 (Mono 는 4.x 프로필 전체를 제공).</summary>
            Public Shared Function VersionCheck(ByVal version As Version) As Boolean
                If Type.GetType("Mono.Runtime") IsNot Nothing Then Return True
                Try
                    Using k = Microsoft.Win32.Registry.LocalMachine.OpenSubKey("SOFTWARE\Microsoft\NET Framework Setup\NDP\v4\Full")
                        Return k IsNot Nothing AndAlso CInt(k.GetValue("Release", 0)) >= CInt(version)
                    End Using
                Catch
                    Return False
                End Try
            End Function
        End Class
    End Class

    Public Class CsString
        ''' <summary>글을 폭(픽셀) 에 맞게 줄로 나눈다.</summary>
        Public Shared Function SplitWidth(ByVal text As String, ByVal font As Font, ByVal width As Integer) As List(Of String)
            Dim list As New List(Of String)
            For Each para In If(text, "").Replace(vbCrLf, vbLf).Split(ChrW(10))
                Dim line As String = ""
                For Each ch As Char In para
                    If line <> "" AndAlso TextRenderer.MeasureText(line & ch, font).Width > width Then
                        list.Add(line)
                        line = ""
                    End If
                    line &= ch
                Next
                list.Add(line)
            Next
            Return list
        End Function
    End Class

    Public Class csCombo
        ''' <summary>선택한 줄의 값: 데이터 원본이면 그 줄의 column 번째 열, 아니면 SelectedValue/SelectedItem. 없으면 "".</summary>
        Public Shared Function SelectedValue(ByVal cmb As ComboBox, Optional ByVal column As Integer = 0) As Object
            If cmb Is Nothing OrElse cmb.SelectedIndex < 0 Then Return ""
            Dim rv = TryCast(cmb.SelectedItem, DataRowView)
            If rv IsNot Nothing Then Return If(IsDBNull(rv(column)), "", rv(column))
            If cmb.SelectedValue IsNot Nothing Then Return cmb.SelectedValue
            Return If(cmb.SelectedItem, "")
        End Function
    End Class

    ''' <summary>기본 테이블을 한꺼번에 만든다.</summary>
    Public Class CreateTableUtils
        ''' <summary>WSREC.DBDir 에 정의된 기본 테이블을 (없으면) 만든다.</summary>
        Public Shared Sub AddTableCreateMain()
            For Each name In TableDefs.Columns.Keys.Concat(TableDefs.LikeOf.Keys)
                If name = "baselistlog" OrElse name = "database_intrfc_work_tbl" Then Continue For
                modCommon.TableCreate(modCommon.myCon, "", modCommon.WSREC.DBDir, name)
            Next
            modCommon.TableCreate(modCommon.myCon, "", "cs2002log", "baselistlog")
        End Sub

        ''' <summary>검진 데이터베이스(exam, examlog) 를 (없으면) 만든다.</summary>
        Public Shared Sub AddTableCreateGumjin()
            For Each db In {"exam", "examlog"}
                If Not modCommon.dataBaseExist(db) Then
                    Try
                        modCommon.My_EXECUTE(modCommon.myCon, "CREATE DATABASE IF NOT EXISTS `" & db & "` CHARACTER SET utf8mb4", "information_schema")
                    Catch
                    End Try
                End If
            Next
        End Sub
    End Class

    ' 다음 이름은 프로그램이 가져오기(Imports) 만 하고 구성원을 쓰지 않는다.
    Public Module DbCon
    End Module
    Public Class Controls
    End Class
    Public Class ModFuncDB
    End Class
    Public Class qVB
    End Class
    Public Class WriteLogger
    End Class

End Namespace
