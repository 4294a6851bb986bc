Namespace Manual
Public Class FindControl
    ReadOnly projectName As String
    ReadOnly formName As String
    ReadOnly controlName As String
    ''' <summary>
    ''' Set once a match is found; it carries the result out of nested calls, because the recursive
    ''' TryGetControl call's return value is ignored.
    ''' </summary>
    Dim isFind As Boolean
    Sub New(projectName As String, formName As String, controlName As String)
        Me.projectName = projectName
        Me.formName = formName
        Me.controlName = controlName
    End Sub
    ''' <summary>
    ''' Searches the child tree depth-first. A control matches when its name, its top-level form's
    ''' name and that form's assembly name all equal the configured values, compared
    ''' case-insensitively.
    ''' </summary>
    Public Function TryGetControl(ByVal control As Control, ByRef getControl As Control) As Boolean
        For Each cc As Windows.Forms.Control In control.Controls
            If cc.Name?.ToLower = controlName?.ToLower Then
                If cc.TopLevelControl?.GetType().Assembly.GetName().Name.ToLower = projectName?.ToLower Then
                    If cc.TopLevelControl?.Name?.ToLower = formName?.ToLower Then
                        getControl = cc
                        isFind = True
                    End If
                End If
            End If
            If isFind Then Return isFind
            If cc.HasChildren Then
                TryGetControl(cc, getControl)
            End If
        Next

        Return isFind
    End Function
End Class
End Namespace
