' Stand-in for FarPoint Spread: the enumerations and small setting types the program's designers and code use.
Namespace Global.FarPoint.Win

    ''' <summary>How an image cell draws its picture (0 = not set: drawn once at the cell's alignment).</summary>
    Public Enum RenderStyle
        Tile = 1
    End Enum

    ''' <summary>Visual style switch of headers and styles; the stand-in draws flat in every case.</summary>
    Public Enum VisualStyles
        Auto = 0
    End Enum

End Namespace

Namespace Global.FarPoint.CalcEngine
    ' The program imports this namespace and uses nothing from it; a namespace exists in an assembly only
    ' through a type, so this one holds a type that nothing outside can see.
    Friend NotInheritable Class CalcEngineNamespace
    End Class
End Namespace

Namespace Global.FarPoint.Win.Spread.Model

    Public Enum ReferenceStyle
        A1 = 0
        R1C1 = 1
    End Enum

    Public Enum SelectionPolicy
        [Single] = 1
    End Enum

    Public Enum SelectionUnit
        Row = 1
    End Enum

    Public Enum SortIndicator
        None = 0
    End Enum

End Namespace

Namespace Global.FarPoint.Win.Spread

    Public Enum CellHorizontalAlignment
        General = 0
        Left = 1
        Center = 2
        Right = 3
    End Enum

    Public Enum CellVerticalAlignment
        General = 0
        Top = 1
        Center = 2
        Bottom = 3
        [Default] = 4
    End Enum

    Public Enum ButtonDrawModes
        CurrentCell = 1
    End Enum

    Public Enum Centering
        Horizontal = 1
    End Enum

    Public Enum GridLineType
        None = 1
    End Enum

    Public Enum InputMapMode
        WhenFocused = 0
        WhenAncestorOfFocused = 1
    End Enum

    ''' <summary>What the user may do in a sheet: Normal edits cells, the others select only.</summary>
    Public Enum OperationMode
        Normal = 0
        [ReadOnly] = 1
        RowMode = 2
        SingleSelect = 3
        MultiSelect = 4
        ExtendedSelect = 5
    End Enum

    Public Enum PrintHeader
        Show = 1
    End Enum

    Public Enum PrintOrientation
        Landscape = 2
    End Enum

    Public Enum ResetOption
        None = 0
    End Enum

    Public Enum ScrollBarPolicy
        AsNeeded = 0
        Always = 1
        Never = 2
    End Enum

    ''' <summary>A grid line setting of a sheet; GridLineType.None hides the lines.</summary>
    Public Class GridLine
        Friend ReadOnly LineType As GridLineType

        Public Sub New(type As GridLineType)
            LineType = type
        End Sub
    End Class

    ''' <summary>Look of a sheet (header and grid colours).</summary>
    Public NotInheritable Class DefaultSkins
        Public Shared ReadOnly [Default] As New DefaultSkins(Color.FromArgb(240, 240, 240), Color.FromArgb(208, 215, 229))
        Public Shared ReadOnly Classic As New DefaultSkins(SystemColors.Control, Color.FromArgb(192, 192, 192))

        Friend ReadOnly HeaderBackColor As Color
        Friend ReadOnly GridColor As Color

        Private Sub New(headerBack As Color, grid As Color)
            HeaderBackColor = headerBack
            GridColor = grid
        End Sub
    End Class

    ''' <summary>Look of a whole spread control; it overrides the sheet's skin colours.</summary>
    Public NotInheritable Class DefaultSpreadSkins
        Public Shared ReadOnly Office2016White As New DefaultSpreadSkins(Color.White, Color.FromArgb(212, 212, 212))

        Friend ReadOnly HeaderBackColor As Color
        Friend ReadOnly GridColor As Color

        Private Sub New(headerBack As Color, grid As Color)
            HeaderBackColor = headerBack
            GridColor = grid
        End Sub
    End Class

    ''' <summary>Colours of the tip that shows a cell's text.</summary>
    Public Class TipAppearance
        Public Property BackColor As Color
        Public Property Font As Font
        Public Property ForeColor As Color
    End Class

    ''' <summary>Colours of the spread's scroll bars; the stand-in keeps them (its bars are the system's).</summary>
    Public Class FlatScrollBarRenderer
        Public Property ArrowColor As Color
        Public Property BackColor As Color
        Public Property BorderActiveColor As Color
        Public Property TrackBarBackColor As Color
    End Class

    ''' <summary>Renderer of the active cell's frame.</summary>
    Public Class FlatFocusIndicatorRenderer
    End Class

    ''' <summary>The buttons of a scroll bar, given as a comma separated list of names.</summary>
    Public Class FpScrollBarButtonCollection
        Friend ReadOnly Names As String

        Public Sub New(names As String)
            Me.Names = names
        End Sub
    End Class

    ''' <summary>One of the spread's scroll bars (the system scroll bar inside the control).</summary>
    Public Class SpreadScrollBar
        Friend ReadOnly Bar As ScrollBar

        Friend Sub New(bar As ScrollBar)
            Me.Bar = bar
        End Sub

        Public Property Buttons As FpScrollBarButtonCollection

        Public Property Renderer As FlatScrollBarRenderer

        Public Property Name As String
            Get
                Return Bar.Name
            End Get
            Set(value As String)
                Bar.Name = value
            End Set
        End Property

        Public Property TabIndex As Integer
            Get
                Return Bar.TabIndex
            End Get
            Set(value As Integer)
                Bar.TabIndex = value
            End Set
        End Property
    End Class

    ''' <summary>A key with its modifier keys, the key of an input map entry.</summary>
    Public Class Keystroke
        Friend ReadOnly KeyData As Keys

        Public Sub New(keyCode As Keys, modifiers As Keys)
            KeyData = keyCode Or modifiers
        End Sub
    End Class

    ''' <summary>The actions a key can be bound to in an input map.</summary>
    Public NotInheritable Class SpreadActions
        Public Shared ReadOnly None As New SpreadActions()
        Public Shared ReadOnly MoveToNextColumn As New SpreadActions()

        Private Sub New()
        End Sub
    End Class

    ''' <summary>Binds keystrokes to actions; FpSpread.SetInputMap installs one per mode.</summary>
    Public Class InputMap
        Friend ReadOnly Map As New Dictionary(Of Keys, SpreadActions)

        Public Sub Put(key As Keystroke, action As SpreadActions)
            Map(key.KeyData) = action
        End Sub
    End Class

End Namespace
