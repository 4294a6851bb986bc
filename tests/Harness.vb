Imports System.Threading
Imports cspModCommon

''' <summary>
''' Runs the tests behind the licence check: the program folder's settings, the database connection, the base lists and
''' the ADMINISTRATOR's record, as FirstLoad and LogIn leave them; and one UI thread, whose modal windows a watcher reads
''' and answers.
''' </summary>
Public Module Harness
    Public Const AdminId As String = "ADMINISTRATOR"
    Public Const AdminPw As String = "admin1234"

    Private _ui As Thread
    Private _host As Form
    Private ReadOnly _ready As New ManualResetEvent(False)
    Private _started As Boolean
    Private _stuck As ManualResetEvent
    Private _stuckWhy As String

    ''' <summary>Dialogs seen by the watcher during the last <see cref="Ui"/> call: caption and texts.</summary>
    Public ReadOnly Property Seen As New List(Of String)

    Public Sub Start()
        If _started Then Return
        _started = True
        _ui = New Thread(Sub()
                             _host = New Form With {.ShowInTaskbar = False, .Opacity = 0}
                             Dim h = _host.Handle
                             _ready.Set()
                             Application.Run()
                         End Sub) With {.IsBackground = True}
        _ui.SetApartmentState(ApartmentState.STA)
        _ui.Start()
        _ready.WaitOne()
        Ui(Sub()
               BasePath = Application.StartupPath
               COMNAME = My.Computer.Name
               If Not DbConLoad(False) Then Throw New InvalidOperationException("MariaDB")
               BaseListDataRead()
               Dim u As New cspVarSetup.clsVarSetup.userRecord
               If Not New cspLogin.clsLogin().PasswordConfirm(u, "메인메뉴", AdminId, AdminPw) Then Throw New InvalidOperationException("login")
               telteDex.ModVariables.CurrentUserRecord = u
               telteDex.ModVariables.SessionUserRecord = u
           End Sub)
    End Sub

    ''' <summary>
    ''' Runs the action on the UI thread. A window that opens meanwhile (message box, dialog) is read into
    ''' <see cref="Seen"/> and handed to answer, which closes it (default: its first button, else Close).
    ''' </summary>
    Public Sub Ui(action As Action, Optional answer As Func(Of Form, Boolean) = Nothing)
        If _stuck IsNot Nothing AndAlso Not _stuck.WaitOne(0) Then Throw New TimeoutException("the UI thread is still busy with an earlier test: " & _stuckWhy)
        Dim err As Exception = Nothing
        Dim done As New ManualResetEvent(False)
        _host.BeginInvoke(Sub()
                              Seen.Clear()
                              Dim before As New HashSet(Of Form)(Application.OpenForms.Cast(Of Form))
                              Dim watch As New Windows.Forms.Timer With {.Interval = 300}
                              AddHandler watch.Tick, Sub()
                                                         For Each f In Application.OpenForms.Cast(Of Form).ToList()
                                                             If before.Contains(f) OrElse Not f.Visible OrElse Not f.Modal Then Continue For
                                                             before.Add(f)
                                                             Seen.Add(f.Text & ": " & String.Join(" | ", Texts(f)))
                                                             If answer Is Nothing OrElse Not answer(f) Then f.Close()
                                                         Next
                                                     End Sub
                              watch.Start()
                              Try
                                  action()
                              Catch ex As Exception
                                  err = ex
                              Finally
                                  watch.Dispose()
                                  done.Set()
                              End Try
                          End Sub)
        If Not done.WaitOne(120000) Then
            _stuck = done
            Dim open = String.Join("; ", Application.OpenForms.Cast(Of Form).Select(Function(f) f.GetType().Name & " '" & f.Text & "'"))
            _stuckWhy = "open windows: " & open
            Throw New TimeoutException("the UI thread did not answer; " & _stuckWhy)
        End If
        If err IsNot Nothing Then Throw New Exception(err.Message, err)
    End Sub

    ''' <summary>Lets the UI thread handle its pending messages and timers for the given time.</summary>
    Public Sub Pump(ms As Integer)
        Dim until = Date.Now.AddMilliseconds(ms)
        Ui(Sub()
               While Date.Now < until
                   Application.DoEvents()
                   Thread.Sleep(20)
               End While
           End Sub)
    End Sub

    Public Function Texts(c As Control) As List(Of String)
        Dim list As New List(Of String)
        ' A message box draws its text itself: read it from the box's own string fields.
        If TypeOf c Is Form AndAlso c.GetType().Assembly Is GetType(Form).Assembly Then
            For Each fld In c.GetType().GetFields(Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                If fld.FieldType Is GetType(String) AndAlso fld.DeclaringType Is c.GetType() Then list.Add(CStr(fld.GetValue(c)))
            Next
        End If
        For Each child As Control In c.Controls
            If Not String.IsNullOrEmpty(child.Text) Then list.Add(child.Text)
            list.AddRange(Texts(child))
        Next
        Return list
    End Function

    ''' <summary>The open windows (other than the host) whose caption or texts contain the text.</summary>
    Public Function OpenWindows(text As String) As List(Of Form)
        Dim r As New List(Of Form)
        Ui(Sub() r.AddRange(Application.OpenForms.Cast(Of Form).Where(Function(f) f IsNot _host AndAlso
                                                                         (f.Text.Contains(text) OrElse Texts(f).Any(Function(t) t.Contains(text))))))
        Return r
    End Function

    ''' <summary>Opens frmMain as ProgramRun does (shown, loaded).</summary>
    Public Function OpenMain() As telteDex.frmMain
        Start()
        Dim f As telteDex.frmMain = Nothing
        Ui(Sub()
               f = New telteDex.frmMain()
               f.Show()
           End Sub)
        Pump(300)
        Return f
    End Function

    ''' <summary>Closes all windows; frmMain's FormClosed (Application.Exit) is unhooked first so the tests' UI loop goes on.</summary>
    Public Sub CloseMain(main As telteDex.frmMain)
        If main IsNot Nothing Then
            Ui(Sub()
                   Dim m = GetType(telteDex.frmMain).GetMethod("frmMain_FormClosed", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                   RemoveHandler main.FormClosed, DirectCast([Delegate].CreateDelegate(GetType(FormClosedEventHandler), main, m), FormClosedEventHandler)
               End Sub)
        End If
        CloseOthers()
    End Sub

    ''' <summary>Closes all windows but the host and keep.</summary>
    Public Sub CloseOthers(Optional keep As Form = Nothing)
        Ui(Sub()
               For Each f In Application.OpenForms.Cast(Of Form).ToList()
                   If f IsNot _host AndAlso f IsNot keep Then f.Close()
               Next
           End Sub)
    End Sub

    Public Function Scalar(sql As String) As Object
        Using con As New MySql.Data.MySqlClient.MySqlConnection("server=127.0.0.1;port=3306;user id=telte;password=telte;database=cs2002;charset=utf8mb4;sslmode=none")
            con.Open()
            Using cmd As New MySql.Data.MySqlClient.MySqlCommand(sql, con)
                Return cmd.ExecuteScalar()
            End Using
        End Using
    End Function
End Module
