' Stand-in for ConvenientLib.Common.Sqls.DataReaderEx: fills an object's properties from the reader's current row by column name.
Imports System.Reflection

Namespace Global.ConvenientLib.Common.Sqls

    Public Class DataReaderEx

        ''' <summary>
        ''' dr 의 현재 행에서 열 이름과 같은 이름(대소문자 무시)의 쓰기 가능한 속성에 값을 넣는다.
        ''' DBNull 은 문자열 속성이면 "" 로, 그 밖에는 건너뛴다.
        ''' </summary>
        Public Shared Sub SetProperties(ByVal target As Object, ByVal dr As IDataReader)
            If target Is Nothing OrElse dr Is Nothing Then Return
            Dim t As Type = target.GetType()
            For i As Integer = 0 To dr.FieldCount - 1
                Dim p As PropertyInfo = t.GetProperty(dr.GetName(i), BindingFlags.Public Or BindingFlags.Instance Or BindingFlags.IgnoreCase)
                If p Is Nothing OrElse Not p.CanWrite Then Continue For
                Dim v As Object = dr.GetValue(i)
                Dim pt As Type = If(Nullable.GetUnderlyingType(p.PropertyType), p.PropertyType)
                If v Is Nothing OrElse TypeOf v Is DBNull Then
                    If pt Is GetType(String) Then p.SetValue(target, "", Nothing)
                    Continue For
                End If
                If pt Is GetType(String) Then
                    If TypeOf v Is Byte() Then
                        v = System.Text.Encoding.UTF8.GetString(DirectCast(v, Byte()))
                    Else
                        v = Convert.ToString(v)
                    End If
                ElseIf Not pt.IsInstanceOfType(v) Then
                    v = Convert.ChangeType(v, pt)
                End If
                p.SetValue(target, v, Nothing)
            Next
        End Sub

    End Class

End Namespace
