' Stand-in for the enumerations of the DevComponents DotNetBar control library that the programs name.
Namespace DevComponents.DotNetBar
    ''' <summary>
    ''' The library has more styles than these. Here the members are numbered from zero in the order
    ''' listed, so a style kept by its number may name a different style than it does in the
    ''' library.
    ''' </summary>
    Public Enum eDotNetBarStyle
        OfficeXP
        Office2003
        Office2007
        StyleManagerControlled
    End Enum

    Public Enum eStyle
        Office2007Blue
        Office2007Silver
        Office2007Black
        Office2010Silver
        Windows7Blue
    End Enum

    Public Enum eButtonColor
        Flat
        BlueWithBackground
        OrangeWithBackground
    End Enum

    Public Enum eButtonTextAlignment
        Center
        Left
        Right
    End Enum

    <Flags()> Public Enum eBorderSide
        None = 0
        Left = 1
        Right = 2
        Top = 4
        Bottom = 8
        All = 15
    End Enum

    Public Enum eBorderType
        None
        SingleLine
        Etched
    End Enum

    Public Enum eColorSchemePart
        None
        BarBackground
        ItemText
        ItemPressedBackground
        ItemPressedBackground2
        PanelBackground
        PanelBackground2
        PanelBorder
        PanelText
    End Enum

    Public Enum eCornerType
        Square
        Rounded
    End Enum

    Public Enum eItemAlignment
        Near
        Center
        Far
    End Enum

    Public Enum ePopupSide
        [Default]
        Bottom
    End Enum

    Public Enum eSplitterStyle
        Office2007
    End Enum

    Public Enum eSuperTabStyle
        Office2010BackstageBlue
    End Enum

    Public Enum eTabLayoutType
        FitContainer
        FixedWithNavigationBox
    End Enum

    Public Enum eTabStripAlignment
        Top
        Left
    End Enum

    Public Enum eTabStripStyle
        [Default]
        Office2007Document
    End Enum
End Namespace
