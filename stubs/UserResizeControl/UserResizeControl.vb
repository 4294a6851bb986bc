' Stand-in for UserResizeControl: scales the controls of Parent_Form with the form's size when UseCtrlResize is on.
Namespace Global.UserResizeControl

    ''' <summary>When Parent_Form is resized, moves and sizes every undocked control in proportion to the size at Load (TopLevelSize).</summary>
    Public Class UserResizeControl
        Inherits Control

        Private _form As Form
        Private ReadOnly _original As New Dictionary(Of Control, Rectangle)
        Private _baseSize As Size

        Public Property TopLevelSize As Size
        Public Property UseCtrlResize As Boolean
        Public Property _Combobox_DropDownWidth As Boolean
        Public Property _MaxLength_Replace_ToByte As Boolean
        Public Property _SelectAllOption As Boolean
        Public Property _Spread_DropDownWidth As Boolean

        Public Sub New()
            SetStyle(ControlStyles.SupportsTransparentBackColor, True)
            BackColor = Color.Transparent
        End Sub

        ''' <summary>Stays behind the other controls of its parent.</summary>
        Protected Overrides Sub OnParentChanged(e As EventArgs)
            MyBase.OnParentChanged(e)
            If Parent IsNot Nothing Then SendToBack()
        End Sub

        Public Property Parent_Form As Form
            Get
                Return _form
            End Get
            Set(value As Form)
                If _form IsNot Nothing Then
                    RemoveHandler _form.Load, AddressOf FormLoad
                    RemoveHandler _form.Resize, AddressOf FormResize
                End If
                _form = value
                If _form IsNot Nothing Then
                    AddHandler _form.Load, AddressOf FormLoad
                    AddHandler _form.Resize, AddressOf FormResize
                End If
            End Set
        End Property

        ''' <summary>Records each control's bounds as laid out for TopLevelSize.</summary>
        Private Sub FormLoad(sender As Object, e As EventArgs)
            _original.Clear()
            ' The layout at Load belongs to TopLevelSize, or to the client size the form was auto-scaled to.
            _baseSize = If(_form.ClientSize.Width > 0 AndAlso _form.ClientSize.Height > 0, _form.ClientSize, TopLevelSize)
            Record(_form)
            FormResize(sender, e)
        End Sub

        Private Sub Record(parent As Control)
            For Each c As Control In parent.Controls
                If c Is Me Then Continue For
                If c.Dock = DockStyle.None Then _original(c) = c.Bounds
                If Not TypeOf c Is UserControl Then Record(c)
            Next
        End Sub

        Private Sub FormResize(sender As Object, e As EventArgs)
            If Not UseCtrlResize OrElse _form Is Nothing OrElse _original.Count = 0 Then Return
            If _baseSize.Width <= 0 OrElse _baseSize.Height <= 0 Then Return
            If _form.WindowState = FormWindowState.Minimized Then Return
            Dim sx = _form.ClientSize.Width / _baseSize.Width
            Dim sy = _form.ClientSize.Height / _baseSize.Height
            _form.SuspendLayout()
            For Each kv In _original
                Dim r = kv.Value
                kv.Key.Bounds = New Rectangle(CInt(r.X * sx), CInt(r.Y * sy), CInt(r.Width * sx), CInt(r.Height * sy))
            Next
            _form.ResumeLayout()
        End Sub
    End Class

End Namespace
