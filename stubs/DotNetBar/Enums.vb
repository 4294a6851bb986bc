' Stand-in for DevComponents DotNetBar: the enumerations the designers set.
Namespace Global.DevComponents.DotNetBar

    <Flags>
    Public Enum eBorderSide
        None = 0
        Left = 1
        Right = 2
        Top = 4
        Bottom = 8
        All = Left Or Right Or Top Or Bottom
    End Enum

    Public Enum eBorderType
        None
        SingleLine
    End Enum

    Public Enum eButtonColor
        Blue
        BlueOrb
        BlueWithBackground
        OrangeWithBackground
    End Enum

    Public Enum eCheckBoxStyle
        CheckBox
        RadioButton
        SquareCheckBox
    End Enum

    Public Enum eColorSchemePart
        None
        BarItemText
        PanelBackground
        PanelBackground2
        PanelBorder
        PanelText
        RibbonTabItemText
    End Enum

    Public Enum eCornerType
        Inherit
        Square
        Rounded
        Rectangular
    End Enum

    Public Enum eDockSide
        None
        Document
    End Enum

    Public Enum eDotNetBarStyle
        Office2000
        Office2007
        Office2010
        Office2016
        StyleManagerControlled
    End Enum

    Public Enum eHorizontalItemsAlignment
        Left
        Center
        Right
    End Enum

    Public Enum eOrientation
        Horizontal
        Vertical
    End Enum

    Public Enum eProgressItemType
        Standard
        Marquee
    End Enum

    Public Enum eShortcut
        None = 0
        F2 = Keys.F2
    End Enum

    Public Enum eStyle
        VisualStudio2012Light
    End Enum

    Public Enum eStyleBorderType
        None
        Solid
    End Enum

    Public Enum eStyleTextAlignment
        Near
        Center
        Far
    End Enum

    Public Enum eSymbolSet
        Awesome
        Material
    End Enum

    Public Enum eTabLayoutType
        FixedWithNavigationBox
    End Enum

    Public Enum eTabStripStyle
        Office2007
    End Enum

    Public Enum eWatermarkBehavior
        HideOnFocus
        HideNonEmpty
    End Enum

End Namespace

Namespace Global.DevComponents.DotNetBar.Metro

    Public Enum eMetroTileColor
        Theme
    End Enum

End Namespace
