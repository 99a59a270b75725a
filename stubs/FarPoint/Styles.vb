' Stands in for FarPoint Spread for Windows Forms (FarPoint.Win, FarPoint.Win.Spread, FarPoint.Win.Spread.Model):
' the enums, borders, grid lines, named styles, skins and renderers that the designers set up.
' Renderers and skins only hold what is set on them; the control draws in one plain style.
Namespace FarPoint.Win
    Public Enum ComplexBorderSideStyle
        None = 0
        ThinLine = 1
        MediumLine = 2
        ThickLine = 3
        DoubleLine = 4
        Thin = 5
        ThickFlat = 6
        ThickOutset = 7
        SolidThickLight = 8
    End Enum
    Public Enum VisualStyles
        Auto = 0
        [On] = 1
        Off = 2
    End Enum
    Public Enum HorizontalAlignment
        Left = 0
        Center = 1
        Right = 2
    End Enum
    Public Enum VerticalAlignment
        Top = 0
        Center = 1
        Bottom = 2
    End Enum
    Public Enum ButtonAlign
        Left = 0
        Right = 1
    End Enum
    Public Enum TextOrientation
        TextHorizontal = 0
        TextTopDown = 1
    End Enum
    Public Enum AutoSearch
        None = 0
        SingleCharacter = 1
        MultipleCharacter = 2
    End Enum

    Public Class ComplexBorderSide
        Public Property Style As ComplexBorderSideStyle
        Public Property Color As Color = Color.Black
        Public Sub New(style As ComplexBorderSideStyle)
            Me.Style = style
        End Sub
        Public Sub New(style As ComplexBorderSideStyle, color As Color)
            Me.Style = style : Me.Color = color
        End Sub
        Friend ReadOnly Property Width As Integer
            Get
                Select Case Style
                    Case ComplexBorderSideStyle.None : Return 0
                    Case ComplexBorderSideStyle.MediumLine, ComplexBorderSideStyle.ThickFlat, ComplexBorderSideStyle.SolidThickLight, ComplexBorderSideStyle.DoubleLine : Return 2
                    Case ComplexBorderSideStyle.ThickLine, ComplexBorderSideStyle.ThickOutset : Return 3
                    Case Else : Return 1
                End Select
            End Get
        End Property
    End Class

    Public Class ComplexBorder
        Public ReadOnly Property Left As ComplexBorderSide
        Public ReadOnly Property Top As ComplexBorderSide
        Public ReadOnly Property Right As ComplexBorderSide
        Public ReadOnly Property Bottom As ComplexBorderSide
        Public Sub New(left As ComplexBorderSide, top As ComplexBorderSide, right As ComplexBorderSide, bottom As ComplexBorderSide)
            _Left = left : _Top = top : _Right = right : _Bottom = bottom
        End Sub
        ''' <summary>
        ''' The diagonal side and its up and down flags are dropped here, so no diagonal is ever
        ''' drawn; Spread's ComplexBorder keeps them and draws the diagonal line.
        ''' </summary>
        Public Sub New(left As ComplexBorderSide, top As ComplexBorderSide, right As ComplexBorderSide, bottom As ComplexBorderSide, diagonal As ComplexBorderSide, diagonalUp As Boolean, diagonalDown As Boolean)
            Me.New(left, top, right, bottom)
        End Sub
        ' Draws the sides that have a style inside the given cell rectangle.
        Friend Sub Draw(g As Graphics, r As Rectangle)
            DrawSide(g, Left, r.Left, r.Top, r.Left, r.Bottom - 1)
            DrawSide(g, Top, r.Left, r.Top, r.Right - 1, r.Top)
            DrawSide(g, Right, r.Right - 1, r.Top, r.Right - 1, r.Bottom - 1)
            DrawSide(g, Bottom, r.Left, r.Bottom - 1, r.Right - 1, r.Bottom - 1)
        End Sub
        Private Shared Sub DrawSide(g As Graphics, s As ComplexBorderSide, x1 As Integer, y1 As Integer, x2 As Integer, y2 As Integer)
            If s Is Nothing OrElse s.Width = 0 Then Exit Sub
            Using p As New Pen(s.Color, s.Width)
                g.DrawLine(p, x1, y1, x2, y2)
            End Using
        End Sub
    End Class
End Namespace

Namespace FarPoint.Win.Spread.Model
    Public Enum ReferenceStyle
        [Default] = 0
        A1 = 1
        R1C1 = 2
    End Enum
    Public Enum SelectionUnit
        Cell = 0
        Row = 1
        Column = 2
    End Enum
    Public Enum SelectionPolicy
        [Single] = 0
        Range = 1
        MultiRange = 2
    End Enum
End Namespace

Namespace FarPoint.Win.Spread
    Public Enum CellHorizontalAlignment
        General = 0
        Left = 1
        Center = 2
        Right = 3
        Distributed = 4
    End Enum
    Public Enum CellVerticalAlignment
        General = 0
        Top = 1
        Center = 2
        Bottom = 3
    End Enum
    Public Enum OperationMode
        Normal = 0
        [ReadOnly] = 1
        RowMode = 2
        SingleSelect = 3
        MultiSelect = 4
        ExtendedSelect = 5
    End Enum
    Public Enum NonEmptyItemFlag
        Data = 1
        Style = 2
        Tag = 4
        Sparkline = 8
    End Enum
    Public Enum GridLineType
        None = 0
        Flat = 1
        Raised = 2
        Lowered = 3
    End Enum
    Public Enum ScrollBarPolicy
        AsNeeded = 0
        Always = 1
        Never = 2
    End Enum
    Public Enum TabStripPolicy
        AsNeeded = 0
        Always = 1
        Never = 2
    End Enum
    Public Enum TabStripButtonPolicy
        AsNeeded = 0
        Always = 1
        Never = 2
        ShowFirstLastAndActiveButtons = 3
    End Enum
    Public Enum TextTipPolicy
        Off = 0
        Fixed = 1
        Floating = 2
        FixedFocus = 3
        FloatingFocus = 4
    End Enum
    Public Enum ButtonDrawModes
        Always = 0
        CurrentCell = 1
        CurrentColumn = 2
        CurrentRow = 4
        AlwaysPrimaryButton = 8
        AlwaysSecondaryButton = 16
    End Enum
    Public Enum LegacyBehaviors
        None = 0
    End Enum
    Public Enum PrintHeader
        Show = 0
        Hide = 1
    End Enum
    Public Enum PrintOrientation
        Auto = 0
        Portrait = 1
        Landscape = 2
    End Enum
    Public Enum PrintType
        All = 0
        CellRange = 1
        CurrentPage = 2
        PageRange = 3
    End Enum

    Public Class GridLine
        Public ReadOnly Property Type As GridLineType
        Public ReadOnly Property Color As Color = Color.FromArgb(208, 215, 229)
        Public Sub New(type As GridLineType)
            _Type = type
        End Sub
        ''' <summary>
        ''' highlightColor and shadowColor are ignored in this stub; Spread's GridLine keeps them
        ''' and uses them for raised and lowered lines.
        ''' </summary>
        Public Sub New(type As GridLineType, color As Color, highlightColor As Color, shadowColor As Color)
            _Type = type : _Color = color
        End Sub
    End Class

    ' The style a sheet, header or skin starts its cells from.
    Public Class NamedStyle
        Inherits StyleInfo
        Public Property Name As String
        Public Property Parent As String
        Public Property NoteIndicatorColor As Color
        Public Property Renderer As Object
        Public Sub New()
        End Sub
        Public Sub New(name As String)
            Me.Name = name
        End Sub
    End Class

    Public Class NamedStyleCollection
        Inherits List(Of NamedStyle)
        Public Overloads Sub AddRange(styles As NamedStyle())
            MyBase.AddRange(styles)
        End Sub
    End Class

    Public Class StatusBarSkin
        Public Property Name As String
        Public Property BackColor As Color
        Public Property ForeColor As Color
        Public Property Font As Font
        Public Property ZoomButtonHoverColor As Color
        Public Property ZoomSliderColor As Color
        Public Property ZoomSliderHoverColor As Color
        Public Property ZoomSliderTrackColor As Color
    End Class

    Public Class SpreadSkin
        Public Property Name As String
        Public Property DefaultStyle As NamedStyle
        Public Property ColumnHeaderDefaultStyle As NamedStyle
        Public Property RowHeaderDefaultStyle As NamedStyle
        Public Property CornerDefaultStyle As NamedStyle
        Public Property ColumnFooterDefaultStyle As NamedStyle
        Public Property FilterBarDefaultStyle As NamedStyle
        Public Property FilterBarHeaderDefaultStyle As NamedStyle
        Public Property FocusRenderer As Object
        Public Property InterfaceRenderer As Object
        Public Property ScrollBarRenderer As Object
        Public Property SelectionRenderer As Object
        Public Property StatusBarSkin As StatusBarSkin
        Public Sub New()
        End Sub
        Friend Sub New(name As String)
            Me.Name = name
        End Sub
    End Class

    Public Class DefaultSpreadSkins
        Public Shared ReadOnly Property Office2007 As New SpreadSkin("Office2007")
        Public Shared ReadOnly Property Office2016White As New SpreadSkin("Office2016White")
        Public Shared ReadOnly Property Office2016Colorful As New SpreadSkin("Office2016Colorful")
    End Class

    Public Class SheetSkin
        Public Property Name As String
        Friend Sub New(name As String)
            Me.Name = name
        End Sub
    End Class

    Public Class DefaultSkins
        Public Shared ReadOnly Property [Default] As New SheetSkin("Default")
    End Class

    Public Class FlatScrollBarRenderer
        Public Property ArrowColor As Color
        Public Property BackColor As Color
        Public Property BorderActiveColor As Color
        Public Property TrackBarBackColor As Color
    End Class
    Public Class EnhancedScrollBarRenderer
    End Class
    Public Class FlatFocusIndicatorRenderer
    End Class
    Public Class EnhancedFocusIndicatorRenderer
        Public Sub New()
        End Sub
        ''' <summary>
        ''' The thickness is ignored here; Spread's EnhancedFocusIndicatorRenderer uses it as the
        ''' width of the focus rectangle.
        ''' </summary>
        Public Sub New(thickness As Integer)
        End Sub
    End Class
    Public Class DefaultSelectionRenderer
    End Class
    Public Class EnhancedInterfaceRenderer
        Public Property ScrollBoxBackgroundColor As Color
        Public Property SheetTabLowerActiveColor As Color
        Public Property SheetTabLowerNormalColor As Color
        Public Property SheetTabUpperActiveColor As Color
        Public Property SheetTabUpperNormalColor As Color
        Public Property TabStripBackgroundColor As Color
    End Class

    Public Class FpScrollBarButtonCollection
        Public ReadOnly Property Names As String
        Public Sub New(names As String)
            _Names = names
        End Sub
    End Class

    ' What the designers set on HorizontalScrollBar/VerticalScrollBar; the control draws real scroll bars.
    Public Class FpScrollBar
        Public Property Buttons As FpScrollBarButtonCollection
        Public Property Name As String
        Public Property Renderer As Object
        Public Property TabIndex As Integer
    End Class

    Public Class TabStrip
        Public Property ButtonPolicy As TabStripButtonPolicy
    End Class

    Public Class PrintMargin
        Public Property Left As Integer
        Public Property Right As Integer
        Public Property Top As Integer
        Public Property Bottom As Integer
        Public Property Header As Integer
        Public Property Footer As Integer
        Friend Function Copy() As Object
            Return MemberwiseClone()
        End Function
    End Class

    ' How SafePrint lays out a sheet (see lib/pelnodexModComSpread/SheetPrinter.vb).
    Public Class PrintInfo
        Public Property Orientation As PrintOrientation
        Public Property ShowBorder As Boolean = True
        Public Property ShowGrid As Boolean = True
        Public Property ShowColor As Boolean = True
        Public Property ShowShadows As Boolean = True
        Public Property UseMax As Boolean = True
        Public Property PrintType As PrintType
        Public Property Margin As New PrintMargin
        Public Property Header As String = ""
        Public Property Footer As String = ""
        Public Property ShowPrintDialog As Boolean
        Public Property ShowColumnHeader As PrintHeader
        Public Property ShowRowHeader As PrintHeader
        Public Property Preview As Boolean
        Friend Function Copy() As Object
            Dim p = DirectCast(MemberwiseClone(), PrintInfo)
            p.Margin = DirectCast(Margin.Copy(), PrintMargin)
            Return p
        End Function
    End Class
End Namespace
