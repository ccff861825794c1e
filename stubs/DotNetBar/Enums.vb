' Stand-in for the DevComponents DotNetBar control library, written for this project (not the
' vendor's code): the enumerations the forms' designers set. Only the members they name.
Namespace DevComponents.DotNetBar
    Public Enum eButtonColor
        BlueOrb
        BlueWithBackground
        OrangeWithBackground
    End Enum

    Public Enum eDotNetBarStyle
        Office2007
        StyleManagerControlled
        Windows7
    End Enum

    Public Enum eCornerType
        Square
    End Enum

    Public Enum eColorSchemePart
        PanelBackground
        PanelBackground2
        PanelBorder
        PanelText
        BarBackground
        BarBackground2
        BarDockedBorder
    End Enum

    Public Enum eBorderType
        SingleLine
    End Enum

    Public Enum eStyleBorderType
        Solid
    End Enum

    Public Enum eShortcut
        AltDown
    End Enum

    Public Enum eButtonStyle
        ImageAndText
    End Enum
End Namespace

Namespace DevComponents.Editors
    Public Enum eDateTimePickerFormat
        [Short]
        [Custom]
    End Enum
End Namespace
