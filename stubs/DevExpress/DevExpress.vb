' Stand-in for DevExpress: FluentDesignForm with its container and title bar, UserLookAndFeel, AppearanceObject.DefaultFont, BonusSkins.Register.
Imports System.ComponentModel

Namespace Global.DevExpress.Utils

    ''' <summary>Appearance settings; DefaultFont is the font the forms of this library start with.</summary>
    Public Class AppearanceObject
        Private Shared _defaultFont As Font

        Public Shared Property DefaultFont As Font
            Get
                Return If(_defaultFont, Control.DefaultFont)
            End Get
            Set(value As Font)
                _defaultFont = value
            End Set
        End Property
    End Class

End Namespace

Namespace Global.DevExpress.UserSkins

    ''' <summary>The extra skins; Register makes their names known to UserLookAndFeel.</summary>
    Public NotInheritable Class BonusSkins
        Private Sub New()
        End Sub

        Public Shared Sub Register()
            DevExpress.LookAndFeel.UserLookAndFeel.Registered = True
        End Sub
    End Class

End Namespace

Namespace Global.DevExpress.LookAndFeel

    ''' <summary>The skin of a form: its name and whether the default one is used; tells the form when it changes.</summary>
    Public Class UserLookAndFeel
        Friend Shared Registered As Boolean
        Friend Changed As Action
        Private _skinName As String = "DevExpress Style"
        Private _useDefault As Boolean = True

        Public Property SkinName As String
            Get
                Return _skinName
            End Get
            Set(value As String)
                _skinName = value
                Changed?.Invoke()
            End Set
        End Property

        Public Property UseDefaultLookAndFeel As Boolean
            Get
                Return _useDefault
            End Get
            Set(value As Boolean)
                _useDefault = value
                Changed?.Invoke()
            End Set
        End Property

        ''' <summary>Title bar colour of the skin in force.</summary>
        Friend Function TitleColor() As Color
            If Not _useDefault AndAlso _skinName IsNot Nothing AndAlso _skinName.Contains("Blue") Then Return Color.FromArgb(213, 228, 242)
            Return Color.FromArgb(240, 240, 240)
        End Function
    End Class

End Namespace

Namespace Global.DevExpress.XtraBars.FluentDesignSystem

    ''' <summary>A form whose content lies in ControlContainer under the FluentDesignFormControl title bar.</summary>
    Public Class FluentDesignForm
        Inherits Form

        Private _titleBar As FluentDesignFormControl

        Public ReadOnly Property LookAndFeel As New DevExpress.LookAndFeel.UserLookAndFeel
        Public Property ControlContainer As FluentDesignFormContainer

        Public Sub New()
            Font = DevExpress.Utils.AppearanceObject.DefaultFont
            LookAndFeel.Changed = Sub() _titleBar?.Invalidate()
        End Sub

        Public Property FluentDesignFormControl As FluentDesignFormControl
            Get
                Return _titleBar
            End Get
            Set(value As FluentDesignFormControl)
                _titleBar = value
                If value IsNot Nothing Then
                    value.FluentDesignForm = Me
                    value.Dock = DockStyle.Top
                End If
            End Set
        End Property

        Protected Overrides Sub OnTextChanged(e As EventArgs)
            MyBase.OnTextChanged(e)
            _titleBar?.Invalidate()
        End Sub
    End Class

    ''' <summary>The panel that holds a FluentDesignForm's content.</summary>
    Public Class FluentDesignFormContainer
        Inherits Panel
    End Class

    ''' <summary>The title bar of a FluentDesignForm: shows the form's Text in the skin's colour.</summary>
    Public Class FluentDesignFormControl
        Inherits Control
        Implements ISupportInitialize

        Private _form As FluentDesignForm

        Public Sub New()
            SetStyle(ControlStyles.ResizeRedraw Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.UserPaint, True)
        End Sub

        Public Property FluentDesignForm As FluentDesignForm
            Get
                Return _form
            End Get
            Set(value As FluentDesignForm)
                _form = value
                Invalidate()
            End Set
        End Property

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            Dim back = If(_form Is Nothing, SystemColors.Control, _form.LookAndFeel.TitleColor())
            e.Graphics.Clear(back)
            If _form IsNot Nothing Then
                Dim r = ClientRectangle
                r.Inflate(-8, 0)
                TextRenderer.DrawText(e.Graphics, _form.Text, _form.Font, r, SystemColors.ControlText, TextFormatFlags.Left Or TextFormatFlags.VerticalCenter Or TextFormatFlags.NoPrefix)
            End If
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            Invalidate()
        End Sub
    End Class

End Namespace
