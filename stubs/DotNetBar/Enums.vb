' Stand-in for DevComponents DotNetBar: the enums and the members that src/ names.
Namespace DevComponents.DotNetBar

    Public Enum eButtonColor
        BlueWithBackground
        Flat
        Office2007WithBackground
        Orange
        OrangeWithBackground
    End Enum

    Public Enum eButtonTextAlignment
        Center
        Left
    End Enum

    Public Enum eColorSchemePart
        None
        PanelBackground
        PanelBackground2
        PanelBorder
        MonthCalendarNavigationBackground
        MonthCalendarNavigationBackground2
    End Enum

    Public Enum eCornerType
        Square
    End Enum

    Public Enum eDotNetBarStyle
        Office2007
        Office2010
        StyleManagerControlled
    End Enum

    Public Enum eImagePosition
        Left
        Top
    End Enum

    Public Enum eShortcut
        None
        AltDownArrow
    End Enum

    Public Enum eStyleBorderType
        None
        Solid
    End Enum

    <Flags()> Public Enum eTaskDialogButton
        None = 0
        Ok = 1
        Yes = 2
        No = 4
        Cancel = 8
    End Enum

    Public Enum eTaskDialogResult
        None
        Ok
        Yes
        No
        Cancel
    End Enum

    Public Enum eTaskDialogIcon
        None
        Key32
    End Enum

End Namespace
