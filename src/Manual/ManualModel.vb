' Holds the F1 help table. ManualModel ties a project and form enum pair to a manual key and
' optional per-control keys. ControlModel ties a control name to its key, and ManualColllection
' finds the entry for a live form or control. Matching compares enum names with the form type's
' namespace, Form.Name and Control.Name, ignores case and returns the first hit.
Namespace Manual
Public Class ManualModel
    Public Property ProjectName As ProjectNm
    Public Property FormName As FormNm
    Public Property ManualKey As String
    Public Property ControlModels As ControlModel()

    ''' <summary>
    ''' The three shorter constructors all chain to the full one and leave the key or the control
    ''' array that was not given as Nothing.
    ''' </summary>
    Sub New(projectName As ProjectNm, formName As FormNm)
        Me.New(projectName, formName, Nothing, Nothing)
    End Sub

    Sub New(projectName As ProjectNm, formName As FormNm, manualCode As String)
        Me.New(projectName, formName, manualCode, Nothing)
    End Sub

    Sub New(projectName As ProjectNm, formName As FormNm, ControlModels As ControlModel())
        Me.New(projectName, formName, Nothing, ControlModels)
    End Sub

    Sub New(projectName As ProjectNm, formName As FormNm, manualKey As String, ControlModels As ControlModel())
        Me.ProjectName = projectName
        Me.FormName = formName
        Me.ManualKey = manualKey
        Me.ControlModels = ControlModels
    End Sub
End Class

Public Class ControlModel
    Public Property ControlName As String
    Public Property ManualKey As String

    Sub New(controlName As String, manualKey As String)
        Me.ControlName = controlName
        Me.ManualKey = manualKey
    End Sub
End Class

Public Class ManualColllection
    Inherits List(Of ManualModel)

    Public Function TryGetManual(form As Form, ByRef manual As ManualModel) As Boolean
        ' For example, a form named frmJupsu whose type is in the cspEMRJupsu namespace matches
        ' the cspEMRJupsu/frmJupsu entry whatever its letter case. A type with no namespace gives
        ' Nothing, which never equals an enum name.
        Dim manualFind = Me.FindAll(Function(x)
                                        Return _
                                            (x.ProjectName.ToString().ToLower() = form.GetType().Namespace?.ToLower()) AndAlso
                                            (x.FormName.ToString().ToLower() = form.Name.ToLower())
                                    End Function)

        If manualFind.Count = 0 Then Return False

        manual = manualFind(0)
        Return True
    End Function

    Public Function TryGetControlManual(control As Control, ByRef contModel As ControlModel) As Boolean
        Dim manModel As ManualModel = Nothing
        ' A control whose top-level form has no entry, or whose entry has no control array,
        ' returns False and leaves contModel unchanged.
        If Not Me.TryGetManual(control.TopLevelControl, manModel) Then Return False
        If manModel.ControlModels Is Nothing Then Return False

        ' Names are compared ignoring case, and only the first matching ControlModel is used.
        Dim contModelFind = manModel.ControlModels.ToList().FindAll(Function(x) x.ControlName.ToLower() = control.Name?.ToLower())
        If contModelFind.Count = 0 Then Return False

        contModel = contModelFind(0)
        Return True
    End Function
End Class
End Namespace
