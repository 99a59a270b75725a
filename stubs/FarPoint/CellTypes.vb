' Stands in for FarPoint Spread's cell types (FarPoint.Win.Spread.CellType): how a cell's value shows as
' text, is parsed back from typed text, and whether it is edited in a text box, a combo, a check box or a button.
Imports System.Globalization

Namespace FarPoint.Win.Spread.CellType
    Public Enum CharacterSet
        Ascii = 0
        AlphaNumeric = 1
        Alpha = 2
        Numeric = 3
    End Enum
    Public Enum EditorValue
        [String] = 0
        Index = 1
        ItemData = 2
    End Enum

    Public MustInherit Class BaseCellType
        Implements ICloneable
        ' The text a value shows as.
        Friend Overridable Function Format(value As Object) As String
            If value Is Nothing OrElse IsDBNull(value) Then Return ""
            If TypeOf value Is Date Then Return CDate(value).ToString("yyyy-MM-dd")
            Return Convert.ToString(value)
        End Function
        ' The value typed text stands for.
        Friend Overridable Function Parse(text As String) As Object
            If text = "" Then Return Nothing
            Return text
        End Function
        Friend Overridable ReadOnly Property IsReadOnly As Boolean
            Get
                Return False
            End Get
        End Property
        Public Function Clone() As Object Implements ICloneable.Clone
            Return MemberwiseClone()
        End Function
    End Class

    Public Class GeneralCellType
        Inherits BaseCellType
        Public Property TextOrientation As FarPoint.Win.TextOrientation
    End Class

    Public Class TextCellType
        Inherits BaseCellType
        Public Property Multiline As Boolean
        Public Property WordWrap As Boolean
        Public Property [ReadOnly] As Boolean
        Public Property MaxLength As Integer = 255
        Public Property CharacterCasing As CharacterCasing
        Public Property CharacterSet As CharacterSet
        ''' <summary>
        ''' Text is kept exactly as typed: MaxLength, CharacterCasing and CharacterSet are not
        ''' applied, while Spread's text editor limits the length and characters and changes the
        ''' case as the user types.
        ''' </summary>
        Friend Overrides Function Parse(text As String) As Object
            Return text
        End Function
        Friend Overrides ReadOnly Property IsReadOnly As Boolean
            Get
                Return [ReadOnly]
            End Get
        End Property
    End Class

    Public Class NumberCellType
        Inherits BaseCellType
        Public Property DecimalPlaces As Integer = 2
        Public Property MaximumValue As Double = 99999999999999.0
        Public Property MinimumValue As Double = -99999999999999.0
        Public Property Separator As String = ","
        Public Property ShowSeparator As Boolean
        Public Property [ReadOnly] As Boolean
        Friend Overrides Function Format(value As Object) As String
            If value Is Nothing OrElse IsDBNull(value) Then Return ""
            If Not IsNumeric(value) Then Return Convert.ToString(value)
            Return Prefix & CDbl(value).ToString(If(ShowSeparator, "#,##0", "0") & If(DecimalPlaces > 0, "." & New String("0"c, DecimalPlaces), "")).Replace(",", If(ShowSeparator, Separator, ""))
        End Function
        Friend Overridable ReadOnly Property Prefix As String
            Get
                Return ""
            End Get
        End Property
        Friend Overrides Function Parse(text As String) As Object
            Dim t = text.Replace(Separator, "").Replace(",", "")
            If Prefix <> "" Then t = t.Replace(Prefix, "")
            If Trim(t) = "" Then Return Nothing
            If Not IsNumeric(t) Then Return Nothing
            Return Math.Max(MinimumValue, Math.Min(MaximumValue, Math.Round(CDbl(t), DecimalPlaces)))
        End Function
        Friend Overrides ReadOnly Property IsReadOnly As Boolean
            Get
                Return [ReadOnly]
            End Get
        End Property
    End Class

    Public Class CurrencyCellType
        Inherits NumberCellType
        Public Property ShowCurrencySymbol As Boolean = True
        Public Sub New()
            ShowSeparator = True
            DecimalPlaces = CultureInfo.CurrentCulture.NumberFormat.CurrencyDecimalDigits
        End Sub
        Friend Overrides ReadOnly Property Prefix As String
            Get
                Return If(ShowCurrencySymbol, CultureInfo.CurrentCulture.NumberFormat.CurrencySymbol, "")
            End Get
        End Property
    End Class

    Public Class DateTimeCellType
        Inherits BaseCellType
        Public Property Calendar As Calendar
        Public Property CalendarSurroundingDaysColor As Color
        Public Property MinimumDate As Date = New Date(1, 1, 1)
        Public Property MaximumTime As TimeSpan
        Public Property TimeDefault As Date
        ''' <summary>
        ''' Dates always show as yyyy-MM-dd here, whatever the culture, while Spread's
        ''' DateTimeCellType formats by its DateTimeFormat setting, which is short date by default.
        ''' </summary>
        Friend Overrides Function Format(value As Object) As String
            If value Is Nothing OrElse IsDBNull(value) Then Return ""
            If TypeOf value Is Date Then Return CDate(value).ToString("yyyy-MM-dd")
            Return Convert.ToString(value)
        End Function
        ''' <summary>
        ''' Parse accepts any date the current culture can read and checks it against neither
        ''' MinimumDate nor any maximum, where Spread's editor keeps the value within the cell's set
        ''' range.
        ''' </summary>
        Friend Overrides Function Parse(text As String) As Object
            If IsDate(text) Then Return CDate(text)
            Return Nothing
        End Function
    End Class

    Public Class CheckBoxCellType
        Inherits BaseCellType
        Friend Overrides Function Format(value As Object) As String
            Return If(IsChecked(value), "True", "False")
        End Function
        Friend Overrides Function Parse(text As String) As Object
            Return IsChecked(text)
        End Function
        Friend Shared Function IsChecked(value As Object) As Boolean
            If value Is Nothing OrElse IsDBNull(value) Then Return False
            If TypeOf value Is Boolean Then Return CBool(value)
            Dim s = Trim(Convert.ToString(value))
            If IsNumeric(s) Then Return CDbl(s) <> 0
            Return String.Equals(s, "True", StringComparison.OrdinalIgnoreCase)
        End Function
    End Class

    Public Class ComboBoxCellType
        Inherits BaseCellType
        Public Property Items As String() = New String() {}
        Public Property ItemData As String() = New String() {}
        Public Property Editable As Boolean
        Public Property EditorValue As EditorValue
        Public Property AutoSearch As FarPoint.Win.AutoSearch
        Public Property ListWidth As Integer
        Public Property ButtonAlign As FarPoint.Win.ButtonAlign
        Public Property AllowEditorVerticalAlign As Boolean
        ' The index in Items of a stored value.
        Friend Function IndexOf(value As Object) As Integer
            If value Is Nothing OrElse IsDBNull(value) Then Return -1
            Select Case EditorValue
                Case EditorValue.Index : Return If(IsNumeric(value), CInt(value), -1)
                Case EditorValue.ItemData : If ItemData IsNot Nothing Then Return Array.IndexOf(ItemData, Convert.ToString(value))
            End Select
            Return If(Items Is Nothing, -1, Array.IndexOf(Items, Convert.ToString(value)))
        End Function
        ' The value stored when item i is picked.
        Friend Function ValueAt(i As Integer) As Object
            Select Case EditorValue
                Case EditorValue.Index : Return i
                Case EditorValue.ItemData : If ItemData IsNot Nothing AndAlso i < ItemData.Length Then Return ItemData(i)
            End Select
            Return Items(i)
        End Function
        Friend Overrides Function Format(value As Object) As String
            Dim i = IndexOf(value)
            If i >= 0 AndAlso Items IsNot Nothing AndAlso i < Items.Length Then Return Items(i)
            Return If(EditorValue = EditorValue.String, MyBase.Format(value), "")
        End Function
        Friend Overrides Function Parse(text As String) As Object
            Dim i = If(Items Is Nothing, -1, Array.IndexOf(Items, text))
            If i >= 0 Then Return ValueAt(i)
            Return If(Editable OrElse EditorValue = EditorValue.String, CObj(text), Nothing)
        End Function
    End Class

    Public Class ButtonCellType
        Inherits BaseCellType
        Public Property Text As String = ""
        Public Property Picture As Image
        Public Property ButtonColor2 As Color
        Friend Overrides ReadOnly Property IsReadOnly As Boolean
            Get
                Return True
            End Get
        End Property
    End Class

    Public Class FilterBarCellType
        Inherits BaseCellType
        Public Property FormatString As String
    End Class

    ' Header renderers: the designers set their colours; the control draws headers in one plain style.
    Public Class EnhancedColumnHeaderRenderer
        Inherits BaseCellType
        Public Property Name As String
        Public Property BackColor As Color
        Public Property BackColor2 As Color
        Public Property DarkColor As Color
        Public Property LightColor As Color
        Public Property Font As Font
        Public Property ForeColor As Color
        Public Property HorizontalAlignment As FarPoint.Win.HorizontalAlignment
        Public Property VerticalAlignment As FarPoint.Win.VerticalAlignment
        Public Property PictureZoomEffect As Boolean
        Public Property RightToLeft As RightToLeft
        Public Property TextRotationAngle As Double
        Public Property ZoomFactor As Single = 1
    End Class
    Public Class EnhancedRowHeaderRenderer
        Inherits EnhancedColumnHeaderRenderer
    End Class
    Public Class EnhancedCornerRenderer
        Public Property BackColor As Color
        Public Property ForeColor As Color
    End Class
End Namespace
