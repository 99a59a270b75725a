' Stand-in for DevComponents DotNetBar's form and plain controls: OfficeForm, ButtonX (with a
' drop-down of sub items), LabelX, PanelEx, and in DotNetBar.Controls TextBoxX (with its custom
' button), CheckBoxX (also as a radio button), ComboBoxEx, GroupPanel, ProgressBarX, RichTextBoxEx and
' MaskedTextBoxAdv. Each is the nearest WinForms control with the members the forms use.
Imports System.Drawing.Drawing2D

Namespace DevComponents.DotNetBar

    Public Class OfficeForm
        Inherits Form

        Public Property EnableGlass As Boolean = True
        Private _disposing As Boolean

        ' A Dispose called again while disposing (a Disposed handler that disposes its form) returns, as .NET's does,
        ' and so does the finalizer's (disposing False): on its thread Mono's would detach the form from its owner and lay the owner out.
        Protected Overrides Sub Dispose(disposing As Boolean)
            If Not disposing OrElse _disposing Then Return
            _disposing = True
            MyBase.Dispose(disposing)
        End Sub

        ' A layout asked for on another thread (the finalizer disposing a dropped message box or dialog that this
        ' form owns: Mono's Form.Dispose detaches it from its owner, which lays the owner out) is left out.
        Protected Overrides Sub OnLayout(levent As LayoutEventArgs)
            If InvokeRequired Then Return
            MyBase.OnLayout(levent)
        End Sub
    End Class

    Public Class ButtonX
        Inherits Button

        Private _downX As Integer

        Public Event PopupOpen As EventHandler

        Public ReadOnly Property SubItems As New SubItemsCollection
        Public Property AutoExpandOnClick As Boolean
        Public Property SubItemsExpandWidth As Integer = 14
        ''' <summary>
        ''' ColorTable and Style are stored but never read, so this button paints as a plain
        ''' WinForms button, while DotNetBar's ButtonX takes its colours and look from them.
        ''' </summary>
        Public Property ColorTable As eButtonColor
        Public Property Style As eDotNetBarStyle
        ''' <summary>
        ''' The symbol settings are kept only; nothing here draws a symbol, while DotNetBar's
        ''' ButtonX shows the chosen symbol on the button.
        ''' </summary>
        Public Property Symbol As String = ""
        Public Property SymbolSize As Single
        Public Property SymbolColor As Color = Color.Empty
        Public Property SymbolSet As eSymbolSet

        Public Property TextColor As Color
            Get
                Return ForeColor
            End Get
            Set(value As Color)
                ForeColor = value
            End Set
        End Property

        Protected Overrides Sub OnMouseDown(e As MouseEventArgs)
            _downX = e.X
            MyBase.OnMouseDown(e)
        End Sub

        ' With sub items, a click on the arrow part (or anywhere, with AutoExpandOnClick) drops them down.
        Protected Overrides Sub OnClick(e As EventArgs)
            If SubItems.Count > 0 AndAlso (AutoExpandOnClick OrElse _downX >= Width - SubItemsExpandWidth) Then
                RaiseEvent PopupOpen(Me, EventArgs.Empty)
                ItemPopup.BuildMenu(SubItems).Show(Me, New Point(0, Height))
            Else
                MyBase.OnClick(e)
            End If
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            If SubItems.Count = 0 Then Return
            Dim x As Integer = Width - SubItemsExpandWidth \ 2 - 4, y As Integer = Height \ 2 - 2
            e.Graphics.FillPolygon(Brushes.Black, {New Point(x, y), New Point(x + 7, y), New Point(x + 3, y + 4)})
        End Sub
    End Class

    Public Class LabelX
        Inherits Label

        ''' <summary>
        ''' BackgroundStyle and the symbol settings are never read, so this label draws neither a
        ''' styled background nor a symbol, both of which DotNetBar's LabelX does.
        ''' </summary>
        Public ReadOnly Property BackgroundStyle As New ElementStyle
        Public Property Symbol As String = ""
        Public Property SymbolSize As Single
        Public Property SymbolColor As Color = Color.Empty

        Public Sub New()
            TextAlign = ContentAlignment.MiddleLeft
        End Sub

        Public Property TextAlignment As StringAlignment
            Get
                Select Case TextAlign
                    Case ContentAlignment.MiddleCenter : Return StringAlignment.Center
                    Case ContentAlignment.MiddleRight : Return StringAlignment.Far
                    Case Else : Return StringAlignment.Near
                End Select
            End Get
            Set(value As StringAlignment)
                TextAlign = If(value = StringAlignment.Center, ContentAlignment.MiddleCenter,
                               If(value = StringAlignment.Far, ContentAlignment.MiddleRight, ContentAlignment.MiddleLeft))
            End Set
        End Property

        Public Property FontBold As Boolean
            Get
                Return Font.Bold
            End Get
            Set(value As Boolean)
                Font = New Font(Font, If(value, FontStyle.Bold, FontStyle.Regular))
            End Set
        End Property
    End Class

    ' A panel drawn with its Style colours and its Text as a title.
    Public Class PanelEx
        Inherits Panel

        Public ReadOnly Property Style As New ItemStyle
        Public Property CanvasColor As Color
        Public Property ColorSchemeStyle As eDotNetBarStyle
        Public Property DisabledBackColor As Color

        Public Sub New()
            SetStyle(ControlStyles.ResizeRedraw Or ControlStyles.OptimizedDoubleBuffer, True)
        End Sub

        Protected Overrides Sub OnPaintBackground(e As PaintEventArgs)
            Dim c1 As Color = Style.BackColor1.Color
            If c1.IsEmpty OrElse Width <= 0 OrElse Height <= 0 Then MyBase.OnPaintBackground(e) : Return
            Dim c2 As Color = If(Style.BackColor2.Color.IsEmpty, c1, Style.BackColor2.Color)
            Using b As New LinearGradientBrush(ClientRectangle, c1, c2, CSng(Style.GradientAngle))
                e.Graphics.FillRectangle(b, ClientRectangle)
            End Using
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            If Style.Border <> eBorderType.None Then
                Using p As New Pen(If(Style.BorderColor.Color.IsEmpty, Color.Gray, Style.BorderColor.Color))
                    e.Graphics.DrawRectangle(p, 0, 0, Width - 1, Height - 1)
                End Using
            End If
            If Text = "" Then Return
            Dim flags As TextFormatFlags = TextFormatFlags.VerticalCenter Or TextFormatFlags.WordBreak Or
                If(Style.Alignment = StringAlignment.Center, TextFormatFlags.HorizontalCenter,
                   If(Style.Alignment = StringAlignment.Far, TextFormatFlags.Right, TextFormatFlags.Left))
            Dim r As New Rectangle(Style.MarginLeft, 0, Width - Style.MarginLeft, Height)
            TextRenderer.DrawText(e.Graphics, Text, If(Style.Font, Font), r, ForeColor, flags)
        End Sub

        Protected Overrides Sub OnTextChanged(e As EventArgs)
            MyBase.OnTextChanged(e)
            Invalidate()
        End Sub
    End Class

    ' The settings of an editor's extra button (on a TextBoxX a visible one shows and can be clicked).
    Public Class InputButtonSettings
        Friend Changed As Action
        Friend Clicked As Action
        Private _text As String = ""
        Private _visible As Boolean

        Public Property Symbol As String = ""
        Public Property SymbolSet As eSymbolSet
        Public Property Shortcut As eShortcut

        Public Property Text As String
            Get
                Return _text
            End Get
            Set(value As String)
                _text = value
                Changed?.Invoke()
            End Set
        End Property

        Public Property Visible As Boolean
            Get
                Return _visible
            End Get
            Set(value As Boolean)
                _visible = value
                Changed?.Invoke()
            End Set
        End Property
    End Class

    Namespace Controls

        ' Its visible custom buttons sit over its right end (as labels beside it in its parent, so
        ' that they draw); a click on ButtonCustom raises ButtonCustomClick, on ButtonCustom2 ButtonCustom2Click.
        Public Class TextBoxX
            Inherits TextBox

            Private ReadOnly _buttons As New Dictionary(Of InputButtonSettings, Label)

            Public Event ButtonCustomClick As EventHandler
            Public Event ButtonCustom2Click As EventHandler

            Public ReadOnly Property Border As New ElementStyle
            Public ReadOnly Property BackgroundStyle As New ElementStyle
            Public ReadOnly Property ButtonCustom As InputButtonSettings
            Public ReadOnly Property ButtonCustom2 As InputButtonSettings
            Public Property PreventEnterBeep As Boolean
            Public Property AutoSelectAll As Boolean
            ''' <summary>
            ''' The watermark settings are stored only, so an empty box shows nothing, whereas
            ''' DotNetBar's TextBoxX draws WatermarkText in it.
            ''' </summary>
            Public Property WatermarkText As String = ""
            Public Property WatermarkEnabled As Boolean = True
            Public Property WatermarkBehavior As eWatermarkBehavior
            ''' <summary>
            ''' DisabledBackColor is not applied here; DotNetBar's TextBoxX uses it as the
            ''' background while the box is disabled.
            ''' </summary>
            Public Property DisabledBackColor As Color

            Public Sub New()
                ButtonCustom = New InputButtonSettings With {.Changed = AddressOf LayoutButtons,
                                                            .Clicked = Sub() RaiseEvent ButtonCustomClick(Me, EventArgs.Empty)}
                ButtonCustom2 = New InputButtonSettings With {.Changed = AddressOf LayoutButtons,
                                                             .Clicked = Sub() RaiseEvent ButtonCustom2Click(Me, EventArgs.Empty)}
            End Sub

            Private Sub LayoutButtons()
                Dim x As Integer = Right - 2
                For Each s As InputButtonSettings In {ButtonCustom2, ButtonCustom}
                    Dim b As Label = Nothing
                    If Not _buttons.TryGetValue(s, b) Then
                        If Not s.Visible Then Continue For
                        b = New Label With {.BorderStyle = BorderStyle.FixedSingle, .BackColor = SystemColors.Control, .TextAlign = ContentAlignment.MiddleCenter}
                        AddHandler b.Click, Sub() s.Clicked?.Invoke()
                        _buttons(s) = b
                    End If
                    b.Text = If(s.Text = "", "…", s.Text)
                    b.Visible = s.Visible AndAlso Visible
                    If Not b.Visible Then Continue For
                    Dim w As Integer = Math.Max(20, TextRenderer.MeasureText(b.Text, Font).Width + 8)
                    x -= w
                    b.Bounds = New Rectangle(x, Top + 2, w, Height - 4)
                    If Parent IsNot Nothing AndAlso b.Parent IsNot Parent Then Parent.Controls.Add(b)
                    b.BringToFront()
                Next
            End Sub

            Protected Overrides Sub OnParentChanged(e As EventArgs)
                MyBase.OnParentChanged(e)
                LayoutButtons()
            End Sub

            Protected Overrides Sub OnLocationChanged(e As EventArgs)
                MyBase.OnLocationChanged(e)
                LayoutButtons()
            End Sub

            Protected Overrides Sub OnSizeChanged(e As EventArgs)
                MyBase.OnSizeChanged(e)
                LayoutButtons()
            End Sub

            Protected Overrides Sub OnVisibleChanged(e As EventArgs)
                MyBase.OnVisibleChanged(e)
                LayoutButtons()
            End Sub

            Protected Overrides Sub OnKeyPress(e As KeyPressEventArgs)
                If PreventEnterBeep AndAlso e.KeyChar = ControlChars.Cr Then e.Handled = True
                MyBase.OnKeyPress(e)
            End Sub

            Protected Overrides Sub OnEnter(e As EventArgs)
                MyBase.OnEnter(e)
                If AutoSelectAll Then SelectAll()
            End Sub
        End Class

        Public Class CheckBoxX
            Inherits CheckBox

            Private _chkStyle As eCheckBoxStyle

            Public Event CheckValueChanged As EventHandler

            Public ReadOnly Property BackgroundStyle As New ElementStyle
            Public Property Style As eDotNetBarStyle

            Public Property TextColor As Color
                Get
                    Return ForeColor
                End Get
                Set(value As Color)
                    ForeColor = value
                End Set
            End Property

            ' "Y" when checked, "N" when not; "Y" or True checks it.
            Public Property CheckValue As Object
                Get
                    ' The two values are fixed here, while DotNetBar's CheckBoxX reads them from
                    ' its CheckValueChecked and CheckValueUnchecked properties, which start as "Y"
                    ' and "N".
                    Return If(Checked, "Y", "N")
                End Get
                Set(value As Object)
                    Checked = Object.Equals(value, "Y") OrElse Object.Equals(value, True)
                End Set
            End Property

            ' As a radio button it checks on a click and unchecks its radio siblings.
            Public Property CheckBoxStyle As eCheckBoxStyle
                Get
                    Return _chkStyle
                End Get
                Set(value As eCheckBoxStyle)
                    _chkStyle = value
                    AutoCheck = value <> eCheckBoxStyle.RadioButton
                End Set
            End Property

            Protected Overrides Sub OnClick(e As EventArgs)
                If _chkStyle = eCheckBoxStyle.RadioButton Then Checked = True
                MyBase.OnClick(e)
            End Sub

            Protected Overrides Sub OnCheckedChanged(e As EventArgs)
                If _chkStyle = eCheckBoxStyle.RadioButton AndAlso Checked AndAlso Parent IsNot Nothing Then
                    For Each c As Control In Parent.Controls
                        If c IsNot Me AndAlso TypeOf c Is CheckBoxX AndAlso DirectCast(c, CheckBoxX).CheckBoxStyle = eCheckBoxStyle.RadioButton Then
                            DirectCast(c, CheckBoxX).Checked = False
                        End If
                    Next
                End If
                MyBase.OnCheckedChanged(e)
            End Sub

            Protected Overrides Sub OnPaint(e As PaintEventArgs)
                MyBase.OnPaint(e)
                If _chkStyle <> eCheckBoxStyle.RadioButton Then Return
                Dim r As New Rectangle(0, (Height - 13) \ 2, 13, 13)
                Using b As New SolidBrush(BackColor)
                    e.Graphics.FillRectangle(b, r)
                End Using
                ControlPaint.DrawRadioButton(e.Graphics, r, If(Checked, ButtonState.Checked, ButtonState.Normal))
            End Sub

            Protected Overrides Sub OnCheckStateChanged(e As EventArgs)
                MyBase.OnCheckStateChanged(e)
                RaiseEvent CheckValueChanged(Me, EventArgs.Empty)
            End Sub
        End Class

        ' Draws its own items (the designers set DrawMode OwnerDrawFixed), by their display text.
        Public Class ComboBoxEx
            Inherits ComboBox

            Public Property Style As eDotNetBarStyle
            Public Property EnablePopupResize As Boolean
            Public Property PopupCloseButtonVisible As Boolean

            Protected Overrides Sub OnDrawItem(e As DrawItemEventArgs)
                e.DrawBackground()
                If e.Index >= 0 AndAlso e.Index < Items.Count Then
                    TextRenderer.DrawText(e.Graphics, GetItemText(Items(e.Index)), e.Font, e.Bounds, e.ForeColor,
                                          TextFormatFlags.Left Or TextFormatFlags.VerticalCenter)
                End If
                e.DrawFocusRectangle()
                MyBase.OnDrawItem(e)
            End Sub
        End Class

        Public Class GroupPanel
            Inherits Panel

            ''' <summary>
            ''' These styles are never read: the panel always gets a gray outline and a title at its
            ''' top left, however Style, StyleMouseDown and StyleMouseOver are set, unlike
            ''' DotNetBar's GroupPanel, which draws from them.
            ''' </summary>
            Public ReadOnly Property Style As New ElementStyle
            Public ReadOnly Property StyleMouseDown As New ElementStyle
            Public ReadOnly Property StyleMouseOver As New ElementStyle
            Public Property CanvasColor As Color
            Public Property ColorSchemeStyle As eDotNetBarStyle
            Public Property DisabledBackColor As Color

            Public Sub New()
                SetStyle(ControlStyles.ResizeRedraw, True)
            End Sub

            Protected Overrides Sub OnPaint(e As PaintEventArgs)
                MyBase.OnPaint(e)
                e.Graphics.DrawRectangle(Pens.Gray, 0, 0, Width - 1, Height - 1)
                If Text <> "" Then TextRenderer.DrawText(e.Graphics, Text, Font, New Point(4, 2), ForeColor)
            End Sub

            Protected Overrides Sub OnTextChanged(e As EventArgs)
                MyBase.OnTextChanged(e)
                Invalidate()
            End Sub
        End Class

        ' A progress bar that draws its Text over the bar when TextVisible.
        Public Class ProgressBarX
            Inherits ProgressBar

            Public ReadOnly Property BackgroundStyle As New ElementStyle
            Public Property TextVisible As Boolean

            Public Sub New()
                SetStyle(ControlStyles.UserPaint Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer, True)
            End Sub

            Public Shadows Property Value As Integer
                Get
                    Return MyBase.Value
                End Get
                Set(value As Integer)
                    MyBase.Value = value
                    Invalidate()
                End Set
            End Property

            Protected Overrides Sub OnPaint(e As PaintEventArgs)
                Dim g As Graphics = e.Graphics
                g.Clear(Color.WhiteSmoke)
                Dim span As Integer = Math.Max(1, Maximum - Minimum)
                g.FillRectangle(Brushes.LightGreen, 0, 0, CInt((Width - 1) * (MyBase.Value - Minimum) / span), Height - 1)
                g.DrawRectangle(Pens.Gray, 0, 0, Width - 1, Height - 1)
                If TextVisible AndAlso Text <> "" Then
                    TextRenderer.DrawText(g, Text, Font, ClientRectangle, Color.Black, TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter)
                End If
            End Sub

            Protected Overrides Sub OnTextChanged(e As EventArgs)
                MyBase.OnTextChanged(e)
                Invalidate()
            End Sub
        End Class

        Public Class RichTextBoxEx
            Inherits RichTextBox

            Public ReadOnly Property BackgroundStyle As New ElementStyle
        End Class

        Public Class MaskedTextBoxAdv
            Inherits MaskedTextBox

            Public ReadOnly Property Border As New ElementStyle
            Public Property PreventEnterBeep As Boolean

            Protected Overrides Sub OnKeyPress(e As KeyPressEventArgs)
                If PreventEnterBeep AndAlso e.KeyChar = ControlChars.Cr Then e.Handled = True
                MyBase.OnKeyPress(e)
            End Sub
        End Class

    End Namespace

End Namespace
