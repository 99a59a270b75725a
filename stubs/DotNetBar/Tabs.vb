' Stand-in for DevComponents DotNetBar's tab controls: SuperTabStrip, SuperTabControl with
' SuperTabItem / SuperTabControlPanel, and the older TabControl with TabItem / TabControlPanel.
' The strip draws one tab per visible tab item (a CheckBoxItem among them draws as a check box);
' a click selects the tab, shows its attached panel, hides the others and raises SelectedTabChanged.
Namespace DevComponents.DotNetBar

    Public Class SuperTabStripSelectedTabChangedEventArgs
        Inherits EventArgs

        Public ReadOnly Property OldValue As BaseItem
        Public ReadOnly Property NewValue As BaseItem

        Public Sub New(oldValue As BaseItem, newValue As BaseItem)
            Me.OldValue = oldValue
            Me.NewValue = newValue
        End Sub
    End Class

    Public Class SuperTabItem
        Inherits BaseItem

        Private _attached As Control

        Public Property FixedTabSize As Size
        Public Property TextAlignment As eItemAlignment

        Public Property AttachedControl As Control
            Get
                Return _attached
            End Get
            Set(value As Control)
                _attached = value
                Owner?.ItemsChanged()
            End Set
        End Property
    End Class

    Public Class SuperTabControlBox
        Inherits BaseItem

        Public ReadOnly Property MenuBox As New BaseItem
        ''' <summary>
        ''' The strip here never draws a control box, so MenuBox and CloseBox only hold their
        ''' settings, whereas DotNetBar's SuperTabStrip shows them as buttons at the end of the
        ''' strip.
        ''' </summary>
        Public ReadOnly Property CloseBox As New BaseItem
    End Class

    Public Class SuperTabStrip
        Inherits Control
        Implements System.ComponentModel.ISupportInitialize

        Protected Const StripHeight As Integer = 26
        Private _selected As BaseItem
        Private _pendingIndex As Integer = -1
        Private ReadOnly _rects As New List(Of KeyValuePair(Of BaseItem, Rectangle))

        Public Event SelectedTabChanged As EventHandler(Of SuperTabStripSelectedTabChangedEventArgs)

        Public ReadOnly Property Tabs As New SubItemsCollection
        Public ReadOnly Property ControlBox As New SuperTabControlBox
        Public ReadOnly Property BackgroundStyle As New ElementStyle
        Public Property TabFont As Font
        Public Property SelectedTabFont As Font
        ''' <summary>
        ''' TabStyle is only stored: OnPaint draws the same flat tabs for every eSuperTabStyle,
        ''' where DotNetBar draws the tabs in the chosen style.
        ''' </summary>
        Public Property TabStyle As eSuperTabStyle
        Public Property TabStripColor As Rendering.SuperTabColorTable
        ''' <summary>
        ''' ReorderTabsEnabled is only stored: OnMouseDown selects a tab and never drags one, while
        ''' DotNetBar lets the user drag tabs into a new order when this is set.
        ''' </summary>
        Public Property ReorderTabsEnabled As Boolean
        ''' <summary>
        ''' FixedTabSize, here and on SuperTabItem, is ignored by OnPaint, which sizes each tab from
        ''' its measured text, whereas DotNetBar uses a non-empty FixedTabSize as the tab size.
        ''' </summary>
        Public Property FixedTabSize As Size
        Public Property TabVerticalSpacing As Integer
        Public Property AutoSelectAttachedControl As Boolean = True
        Public Property ContainerControlProcessDialogKey As Boolean
        Public Property TabCloseButtonHot As Image

        Public Sub New()
            Tabs.Owner = Me
            SetStyle(ControlStyles.ResizeRedraw Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.UserPaint Or ControlStyles.AllPaintingInWmPaint, True)
        End Sub

        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
        End Sub

        Friend ReadOnly Property SelectedItem As BaseItem
            Get
                Return _selected
            End Get
        End Property

        Public Property SelectedTabIndex As Integer
            Get
                Return If(_selected Is Nothing, _pendingIndex, Tabs.IndexOf(_selected))
            End Get
            Set(value As Integer)
                If value >= 0 AndAlso value < Tabs.Count Then SelectItem(Tabs(value)) Else _pendingIndex = value
            End Set
        End Property

        Private Shared Function IsTab(item As BaseItem) As Boolean
            Return TypeOf item Is SuperTabItem OrElse TypeOf item Is TabItem
        End Function

        Friend Shared Function AttachedOf(item As BaseItem) As Control
            If TypeOf item Is SuperTabItem Then Return DirectCast(item, SuperTabItem).AttachedControl
            If TypeOf item Is TabItem Then Return DirectCast(item, TabItem).AttachedControl
            Return Nothing
        End Function

        Private Sub SelectItem(item As BaseItem)
            If item Is _selected OrElse Not IsTab(item) Then Return
            Dim old As BaseItem = _selected
            _selected = item
            SyncPanels()
            Invalidate()
            OnTabChanged(old, item)
        End Sub

        Protected Overridable Sub OnTabChanged(oldItem As BaseItem, newItem As BaseItem)
            RaiseEvent SelectedTabChanged(Me, New SuperTabStripSelectedTabChangedEventArgs(oldItem, newItem))
        End Sub

        ' Called when tabs are added, hidden or shown, or get their panel.
        Friend Sub ItemsChanged()
            If _selected Is Nothing AndAlso _pendingIndex < Tabs.Count Then
                ' No index, or one that names no tab (a CheckBoxItem), selects the first visible tab: the control always shows a page.
                _selected = If(_pendingIndex >= 0 AndAlso IsTab(Tabs(_pendingIndex)), Tabs(_pendingIndex), Tabs.FirstOrDefault(Function(t) IsTab(t) AndAlso t.Visible))
            End If
            If _selected IsNot Nothing AndAlso Not _selected.Visible Then
                Dim nextTab As BaseItem = Tabs.FirstOrDefault(Function(t) IsTab(t) AndAlso t.Visible)
                If nextTab IsNot Nothing Then SelectItem(nextTab)
            End If
            SyncPanels()
            Invalidate()
        End Sub

        Protected Overridable Sub SyncPanels()
        End Sub

        Protected Overrides Sub OnMouseDown(e As MouseEventArgs)
            MyBase.OnMouseDown(e)
            If e.Button <> MouseButtons.Left Then Return
            For Each kv In _rects
                If Not kv.Value.Contains(e.Location) Then Continue For
                If TypeOf kv.Key Is CheckBoxItem Then
                    Dim chk As CheckBoxItem = DirectCast(kv.Key, CheckBoxItem)
                    chk.Checked = Not chk.Checked
                ElseIf kv.Key.Enabled Then
                    SelectItem(kv.Key)
                End If
                Exit For
            Next
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            Dim g As Graphics = e.Graphics
            Dim back As Color = Color.FromArgb(221, 231, 238)
            If TabStripColor?.Background?.Colors IsNot Nothing AndAlso TabStripColor.Background.Colors.Length > 0 Then back = TabStripColor.Background.Colors(0)
            g.Clear(BackColor)
            Using b As New SolidBrush(back)
                g.FillRectangle(b, 0, 0, Width, StripHeight)
            End Using
            _rects.Clear()
            Dim x As Integer = 2
            For Each it As BaseItem In Tabs
                If Not it.Visible Then Continue For
                Dim f As Font = If(it Is _selected AndAlso SelectedTabFont IsNot Nothing, SelectedTabFont, If(TabFont, Font))
                Dim w As Integer = TextRenderer.MeasureText(it.Text, f).Width + 16
                Dim r As Rectangle
                If TypeOf it Is CheckBoxItem Then
                    Dim chk As CheckBoxItem = DirectCast(it, CheckBoxItem)
                    r = New Rectangle(x + 6, 2, w + 16, StripHeight - 4)
                    ControlPaint.DrawCheckBox(g, r.X, r.Y + (r.Height - 13) \ 2, 13, 13, If(chk.Checked, ButtonState.Checked, ButtonState.Normal))
                    TextRenderer.DrawText(g, it.Text, f, New Rectangle(r.X + 16, r.Y, w, r.Height), If(chk.TextColor.IsEmpty, ForeColor, chk.TextColor),
                                          TextFormatFlags.Left Or TextFormatFlags.VerticalCenter)
                Else
                    r = New Rectangle(x, 3, w, StripHeight - 3)
                    g.FillRectangle(If(it Is _selected, Brushes.White, Brushes.Gainsboro), r)
                    g.DrawRectangle(Pens.Gray, r)
                    TextRenderer.DrawText(g, it.Text, f, r, If(it.Enabled, ForeColor, SystemColors.GrayText),
                                          TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter)
                End If
                _rects.Add(New KeyValuePair(Of BaseItem, Rectangle)(it, r))
                x = r.Right + 2
            Next
            g.DrawLine(Pens.Gray, 0, StripHeight - 1, Width, StripHeight - 1)
        End Sub
    End Class

    ' The strip on top; below it the attached panel of the selected tab, the other panels hidden.
    Public Class SuperTabControl
        Inherits SuperTabStrip

        Public Overrides ReadOnly Property DisplayRectangle As Rectangle
            Get
                Return New Rectangle(0, StripHeight, Width, Math.Max(0, Height - StripHeight))
            End Get
        End Property

        Protected Overrides Sub SyncPanels()
            For Each it As BaseItem In Tabs
                Dim c As Control = AttachedOf(it)
                If c IsNot Nothing Then c.Visible = it Is SelectedItem
            Next
        End Sub
    End Class

    Public Class SuperTabControlPanel
        Inherits Panel

        Public Property TabItem As SuperTabItem
        Public Property PanelColor As Rendering.SuperTabPanelColorTable
        Public Property CanvasColor As Color
    End Class

    ' The older DotNetBar TabControl: same behaviour, its own item and event-args types.
    Public Class TabStripTabChangedEventArgs
        Inherits EventArgs

        Public ReadOnly Property OldTab As TabItem
        Public ReadOnly Property NewTab As TabItem

        Public Sub New(oldTab As TabItem, newTab As TabItem)
            Me.OldTab = oldTab
            Me.NewTab = newTab
        End Sub
    End Class

    Public Class TabItem
        Inherits BaseItem

        Private _attached As Control

        Public Sub New()
        End Sub

        Public Sub New(container As System.ComponentModel.IContainer)
            container.Add(Me)
        End Sub

        Public Property AttachedControl As Control
            Get
                Return _attached
            End Get
            Set(value As Control)
                _attached = value
                Owner?.ItemsChanged()
            End Set
        End Property
    End Class

    Public Class TabControl
        Inherits SuperTabControl

        Public Shadows Event SelectedTabChanged As EventHandler(Of TabStripTabChangedEventArgs)

        ''' <summary>
        ''' Style, TabLayoutType and CanReorderTabs are only stored: tabs draw as in SuperTabStrip
        ''' and cannot be dragged, whereas DotNetBar's TabControl draws by its Style and lets tabs
        ''' be dragged when CanReorderTabs is set.
        ''' </summary>
        Public Property Style As eTabStripStyle
        Public Property TabLayoutType As eTabLayoutType
        Public Property CanReorderTabs As Boolean

        Protected Overrides Sub OnTabChanged(oldItem As BaseItem, newItem As BaseItem)
            RaiseEvent SelectedTabChanged(Me, New TabStripTabChangedEventArgs(TryCast(oldItem, TabItem), TryCast(newItem, TabItem)))
        End Sub
    End Class

    Public Class TabControlPanel
        Inherits PanelEx

        Public Property TabItem As TabItem
    End Class

End Namespace
