' Stand-in for DevComponents DotNetBar's editors (DevComponents.Editors): DateTimeInput on a
' DateTimePicker (short date format by default, so Text reads as the culture's short date),
' IntegerInput on a NumericUpDown (MinValue/MaxValue bound the value), ComboItem, and the calendar
' and alignment settings the designers set.
Imports DevComponents.DotNetBar

Namespace DevComponents.Editors

    Public Enum eHorizontalAlignment
        Left
        Center
        Right
        Far
    End Enum

    ' An item of a ComboBoxEx; shows its Text.
    Public Class ComboItem
        Inherits System.ComponentModel.Component

        Public Property Text As String = ""

        Public Overrides Function ToString() As String
            Return Text
        End Function
    End Class

    Public Class IntegerInput
        Inherits NumericUpDown

        Public ReadOnly Property BackgroundStyle As New ElementStyle
        Public ReadOnly Property ButtonFreeText As New InputButtonSettings
        Public Property AllowEmptyState As Boolean
        Public Property ShowUpDown As Boolean

        Public Sub New()
            Minimum = Integer.MinValue
            Maximum = Integer.MaxValue
        End Sub

        Public Property MinValue As Integer
            Get
                Return CInt(Minimum)
            End Get
            Set(value As Integer)
                Minimum = value
            End Set
        End Property

        Public Property MaxValue As Integer
            Get
                Return CInt(Maximum)
            End Get
            Set(value As Integer)
                Maximum = value
            End Set
        End Property

        Public Shadows Property Value As Integer
            Get
                Return CInt(MyBase.Value)
            End Get
            Set(value As Integer)
                MyBase.Value = Math.Max(Minimum, Math.Min(Maximum, value))
            End Set
        End Property
    End Class

    Namespace DateTimeAdv

        Public Class MonthCalendarSettings
            Public ReadOnly Property BackgroundStyle As New ElementStyle
            Public ReadOnly Property CommandsBackgroundStyle As New ElementStyle
            Public ReadOnly Property NavigationBackgroundStyle As New ElementStyle
            Public Property CalendarDimensions As Size
            Public Property DaySize As Size
            Public Property DisplayMonth As Date
            Public Property ClearButtonVisible As Boolean
            Public Property TodayButtonVisible As Boolean
        End Class

        Public Class DateTimeInput
            Inherits DateTimePicker
            Implements System.ComponentModel.ISupportInitialize

            Public ReadOnly Property BackgroundStyle As New ElementStyle
            Public ReadOnly Property ButtonDropDown As New InputButtonSettings
            Public ReadOnly Property ButtonCustom As New InputButtonSettings
            Public ReadOnly Property MonthCalendar As New MonthCalendarSettings
            Public Property InputHorizontalAlignment As eHorizontalAlignment
            Public Property IsPopupCalendarOpen As Boolean
            Public Property AllowEmptyState As Boolean
            Public Property Style As eDotNetBarStyle

            Public Sub New()
                Format = DateTimePickerFormat.Short
                CalendarFont = New Font(Font.FontFamily, 8)
            End Sub

            ' Mono's drop-down calendar takes the control's font and lays its days out from it, drawing
            ' none at 8.25 or 9pt; at 8pt they show.
            Protected Overrides Sub OnFontChanged(e As EventArgs)
                MyBase.OnFontChanged(e)
                CalendarFont = New Font(Font.FontFamily, 8)
            End Sub

            ' The value in the chosen format at any time (also before the control is shown); a set
            ' text is parsed as a date.
            Public Overrides Property Text As String
                Get
                    Dim f As Globalization.DateTimeFormatInfo = Globalization.DateTimeFormatInfo.CurrentInfo
                    Return Value.ToString(If(Format = DateTimePickerFormat.Custom, CustomFormat,
                                          If(Format = DateTimePickerFormat.Long, f.LongDatePattern,
                                          If(Format = DateTimePickerFormat.Time, f.LongTimePattern, f.ShortDatePattern))))
                End Get
                Set(value As String)
                    Dim d As Date
                    If Date.TryParse(value, d) Then Me.Value = d
                End Set
            End Property

                Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
            End Sub

            Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
            End Sub
        End Class

    End Namespace

End Namespace
