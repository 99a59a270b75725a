' Stand-in for DevComponents DotNetBar's style settings: the e* enums and the style objects
' (ElementStyle, ItemStyle, the SuperTab colour tables) that the forms' designers set. They only
' keep what is set; the controls read the few that change what is drawn (colours, font, alignment).
Namespace DevComponents.DotNetBar

    Public Enum eCornerType
        Square
        Rounded
    End Enum

    Public Enum eButtonColor
        BlueOrb
        BlueWithBackground
        Flat
        Magenta
        Office2007WithBackground
        Office2010
        Office2010WithBackground
        OrangeWithBackground
    End Enum

    Public Enum eDotNetBarStyle
        Office2007
        Office2010
        StyleManagerControlled
        Windows7
    End Enum

    Public Enum eColorSchemePart
        None
        BarBackground
        BarBackground2
        BarDockedBorder
        PanelBackground
        PanelBackground2
        PanelBorder
        PanelText
    End Enum

    Public Enum eBorderType
        None
        SingleLine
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

    <Flags>
    Public Enum eBorderSide
        None = 0
        Left = 1
        Right = 2
        Top = 4
        Bottom = 8
    End Enum

    Public Enum eCheckBoxStyle
        CheckBox
        RadioButton
    End Enum

    Public Enum eDockSide
        ''' <summary>
        ''' eDockSide has just None and Top here, while DotNetBar's also has Left, Right, Bottom and
        ''' Document.
        ''' </summary>
        None
        Top
    End Enum

    Public Enum eItemAlignment
        ''' <summary>
        ''' eItemAlignment has only Near here, while DotNetBar's also has Center and Far.
        ''' </summary>
        Near
    End Enum

    Public Enum eShortcut
        None
        AltDown
        AltDownArrow
        F2
    End Enum

    Public Enum eSuperTabStyle
        Office2007Dock
        Office2010BackstageBlue
        OneNote2007
    End Enum

    Public Enum eSymbolSet
        Awesome
        Material
    End Enum

    Public Enum eTabLayoutType
        FixedWithNavigationBox
    End Enum

    Public Enum eTabStripStyle
        Office2007Document
        OneNote
    End Enum

    Public Enum eWatermarkBehavior
        HideOnFocus
        HideNonFocused
        HideNonInteractive
    End Enum

    ' BackgroundStyle / Border / GroupPanel.Style / the calendar's styles.
    Public Class ElementStyle
        Public Property [Class] As String = ""
        Public Property CornerType As eCornerType
        Public Property CornerDiameter As Integer
        Public Property BackColorSchemePart As eColorSchemePart
        Public Property BackColor2SchemePart As eColorSchemePart
        Public Property BackColorGradientAngle As Integer
        Public Property BorderColorSchemePart As eColorSchemePart
        Public Property BorderTop As eStyleBorderType
        Public Property BorderBottom As eStyleBorderType
        Public Property BorderLeft As eStyleBorderType
        Public Property BorderRight As eStyleBorderType
        Public Property BorderTopWidth As Integer
        Public Property BorderBottomWidth As Integer
        Public Property BorderLeftWidth As Integer
        Public Property BorderRightWidth As Integer
        Public Property BorderTopColorSchemePart As eColorSchemePart
        Public Property TextColorSchemePart As eColorSchemePart
        Public Property TextAlignment As eStyleTextAlignment
        Public Property TextLineAlignment As eStyleTextAlignment
    End Class

    ' PanelEx.Style / TabControlPanel.Style.
    Public Class ItemStyle
        Public Property BackColor1 As New ColorEx
        Public Property BackColor2 As New ColorEx
        Public Property BorderColor As New ColorEx
        Public Property ForeColor As New ColorEx
        Public Property GradientAngle As Integer
        Public Property Border As eBorderType
        Public Property BorderSide As eBorderSide = eBorderSide.Left Or eBorderSide.Right Or eBorderSide.Top Or eBorderSide.Bottom
        Public Property Alignment As StringAlignment = StringAlignment.Near
        Public Property Font As Font
        Public Property MarginLeft As Integer
    End Class

    Public Class ColorEx
        Public Property Color As Color = Color.Empty
        Public Property ColorSchemePart As eColorSchemePart
    End Class

    Namespace Rendering
        Public Class SuperTabLinearGradientColorTable
            Public Property Colors As Color()
        End Class

        Public Class SuperTabColorTable
            Public Property Background As SuperTabLinearGradientColorTable
        End Class

        Public Class SuperTabPanelItemColorTable
            Public Property Background As SuperTabLinearGradientColorTable
        End Class

        Public Class SuperTabPanelColorTable
            Public Property [Default] As SuperTabPanelItemColorTable
        End Class
    End Namespace

End Namespace
