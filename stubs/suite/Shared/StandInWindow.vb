' Stand-in window shared by the stand-ins of the suite's other programs: names the program, the method and what was handed to it.
Imports System.Text

Namespace Global.SuiteStandIn

    ''' <summary>
    ''' Shows a fixed-size window listing the program name, the method name if one is given, and the
    ''' passed name/value pairs; a trailing name with no value shows Nothing. Describe quotes
    ''' strings, gives delegates' method names and arrays' element type and length, reads ID and
    ''' Name late-bound (failures become Nothing), and otherwise gives the type name.
    ''' </summary>
    Public Class StandInWindow
        Inherits Form

        Private ReadOnly txtInfo As TextBox
        Private ReadOnly btnClose As Button

        ''' <summary>nameValues: 인수 이름과 값을 번갈아 (이름1, 값1, 이름2, 값2 …)</summary>
        Public Sub New(programName As String, methodName As String, ParamArray nameValues() As Object)
            Dim sb As New StringBuilder
            sb.AppendLine("프로그램: " & programName)
            If methodName <> "" Then sb.AppendLine("메서드: " & methodName)
            If nameValues IsNot Nothing AndAlso nameValues.Length > 0 Then
                sb.AppendLine("넘겨받은 값:")
                For i As Integer = 0 To nameValues.Length - 1 Step 2
                    Dim value As Object = If(i + 1 < nameValues.Length, nameValues(i + 1), Nothing)
                    sb.AppendLine("  " & CStr(nameValues(i)) & " = " & Describe(value))
                Next
            Else
                sb.AppendLine("넘겨받은 값: 없음")
            End If

            Me.Text = If(methodName <> "", programName & " - " & methodName, programName)
            Me.StartPosition = FormStartPosition.CenterScreen
            Me.FormBorderStyle = FormBorderStyle.FixedDialog
            Me.MaximizeBox = False
            Me.ClientSize = New Size(440, 240)
            Me.Font = New Font("NanumGothic", 9.0!)

            txtInfo = New TextBox With {
                .Multiline = True,
                .ReadOnly = True,
                .ScrollBars = ScrollBars.Vertical,
                .TabStop = False,
                .Location = New Point(10, 10),
                .Size = New Size(420, 180),
                .Text = sb.ToString().TrimEnd()
            }
            btnClose = New Button With {
                .Text = "닫기",
                .Location = New Point(355, 202),
                .Size = New Size(75, 28)
            }
            AddHandler btnClose.Click, Sub() Me.Close()
            Me.Controls.Add(txtInfo)
            Me.Controls.Add(btnClose)
            Me.AcceptButton = btnClose
            Me.CancelButton = btnClose
            Me.ActiveControl = btnClose
        End Sub

        ''' <summary>넘겨받은 값을 읽을 수 있는 글로 (사용자 기록은 ID와 이름)</summary>
        Public Shared Function Describe(value As Object) As String
            If value Is Nothing Then Return "Nothing"
            If TypeOf value Is String Then Return """" & CStr(value) & """"
            If value.GetType().IsPrimitive Then Return CStr(value)
            If TypeOf value Is [Delegate] Then Return "콜백 " & DirectCast(value, [Delegate]).Method.Name
            If TypeOf value Is Array Then Return value.GetType().GetElementType().Name & "(" & DirectCast(value, Array).Length & ")"

            Dim userId As Object = LateGet(value, "ID")
            If userId IsNot Nothing Then
                Return "사용자 " & CStr(userId) & " (" & CStr(LateGet(value, "Name")) & ")"
            End If
            Return value.GetType().Name
        End Function

        Private Shared Function LateGet(value As Object, memberName As String) As Object
            Try
                Return CallByName(value, memberName, CallType.Get)
            Catch ex As Exception
                Return Nothing
            End Try
        End Function
    End Class

End Namespace
