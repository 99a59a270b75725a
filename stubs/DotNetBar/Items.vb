' Stand-in for DevComponents DotNetBar's items: BaseItem, ButtonItem, CheckBoxItem, ProgressBarItem,
' the SubItems collections, ContextMenuBar (SetContextMenuEx shows an item's sub items on a right
' click) and Bar. Sub items drop down as a WinForms ContextMenuStrip; clicking one raises its Click.
Imports System.ComponentModel
Imports System.Collections.ObjectModel

Namespace DevComponents.DotNetBar

    Public Class SubItemsCollection
        Inherits Collection(Of BaseItem)

        Friend Owner As SuperTabStrip

        Public Sub AddRange(items As BaseItem())
            For Each it As BaseItem In items
                Add(it)
            Next
        End Sub

        Protected Overrides Sub InsertItem(index As Integer, item As BaseItem)
            MyBase.InsertItem(index, item)
            If Owner Is Nothing Then Return
            item.Owner = Owner
            Owner.ItemsChanged()
        End Sub
    End Class

    Public Class BaseItem
        Inherits Component

        Private _text As String = ""
        Private _visible As Boolean = True
        Friend Owner As SuperTabStrip     ' the tab strip the item is a tab of

        Public Event Click As EventHandler

        Public Property Name As String = ""
        Public Property Tag As Object
        Public Property Enabled As Boolean = True
        Public Property GlobalItem As Boolean
        Public Property BeginGroup As Boolean
        Public ReadOnly Property SubItems As New SubItemsCollection

        Public Property Text As String
            Get
                Return _text
            End Get
            Set(value As String)
                _text = value
                Owner?.Invalidate()
            End Set
        End Property

        Public Property Visible As Boolean
            Get
                Return _visible
            End Get
            Set(value As Boolean)
                _visible = value
                Owner?.ItemsChanged()
            End Set
        End Property

        Friend Sub RaiseClick()
            RaiseEvent Click(Me, EventArgs.Empty)
        End Sub

        Public Overrides Function ToString() As String
            Return Text
        End Function
    End Class

    Public Class ButtonItem
        Inherits BaseItem

        Public Property AutoExpandOnClick As Boolean
        Public Property ColorTable As eButtonColor
        Public Property Style As eDotNetBarStyle
        ''' <summary>
        ''' Symbol, SymbolSize and SymbolColor are only stored here: neither the menu built in
        ''' ItemPopup nor any paint code draws them, while DotNetBar's ButtonItem draws the symbol
        ''' as a glyph.
        ''' </summary>
        Public Property Symbol As String = ""
        Public Property SymbolSize As Single
        Public Property SymbolColor As Color = Color.Empty
    End Class

    Public Class CheckBoxChangeEventArgs
        Inherits EventArgs
    End Class

    Public Class CheckBoxItem
        Inherits BaseItem

        Private _checked As Boolean

        Public Event CheckedChanged(sender As Object, e As CheckBoxChangeEventArgs)

        Public Property TextColor As Color = Color.Empty

        Public Property Checked As Boolean
            Get
                Return _checked
            End Get
            Set(value As Boolean)
                If _checked = value Then Return
                _checked = value
                Owner?.Invalidate()
                RaiseEvent CheckedChanged(Me, New CheckBoxChangeEventArgs)
            End Set
        End Property
    End Class

    ''' <summary>
    ''' ProgressBarItem here has no value or range and draws nothing, unlike DotNetBar's, which
    ''' shows a progress bar inside its container.
    ''' </summary>
    Public Class ProgressBarItem
        Inherits BaseItem
    End Class

    ' Builds and shows the drop-down of an item's (or a button's) sub items.
    Friend Module ItemPopup
        Friend Function BuildMenu(items As IEnumerable(Of BaseItem)) As ContextMenuStrip
            Dim menu As New ContextMenuStrip
            Fill(menu.Items, items)
            Return menu
        End Function

        Private Sub Fill(target As ToolStripItemCollection, items As IEnumerable(Of BaseItem))
            For Each it As BaseItem In items
                If Not it.Visible Then Continue For
                If it.BeginGroup AndAlso target.Count > 0 Then target.Add(New ToolStripSeparator)
                Dim src As BaseItem = it
                Dim mi As New ToolStripMenuItem(it.Text) With {.Enabled = it.Enabled, .Name = it.Name}
                If TypeOf it Is CheckBoxItem Then
                    mi.Checked = DirectCast(it, CheckBoxItem).Checked
                    AddHandler mi.Click, Sub() DirectCast(src, CheckBoxItem).Checked = Not DirectCast(src, CheckBoxItem).Checked
                ElseIf it.SubItems.Count > 0 Then
                    Fill(mi.DropDownItems, it.SubItems)
                Else
                    AddHandler mi.Click, Sub() src.RaiseClick()
                End If
                target.Add(mi)
            Next
        End Sub
    End Module

    ' Invisible at run time; SetContextMenuEx makes a control show an item's sub items on a right click.
    Public Class ContextMenuBar
        Inherits Control
        Implements ISupportInitialize

        Private ReadOnly _menus As New Dictionary(Of Control, ButtonItem)

        Public ReadOnly Property Items As New SubItemsCollection
        Public Property AntiAlias As Boolean
        Public Property DockSide As eDockSide
        Public Property IsMaximized As Boolean
        Public Property Stretch As Boolean
        Public Property Style As eDotNetBarStyle

        Public Sub New()
            Visible = False
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

        Public Sub SetContextMenuEx(ctl As Control, item As ButtonItem)
            If Not _menus.ContainsKey(ctl) Then AddHandler ctl.MouseUp, AddressOf TargetMouseUp
            _menus(ctl) = item
        End Sub

        Private Sub TargetMouseUp(sender As Object, e As MouseEventArgs)
            If e.Button <> MouseButtons.Right Then Return
            Dim ctl As Control = DirectCast(sender, Control)
            Dim item As ButtonItem = Nothing
            If _menus.TryGetValue(ctl, item) AndAlso item IsNot Nothing Then
                ItemPopup.BuildMenu(item.SubItems).Show(ctl, e.Location)
            End If
        End Sub
    End Class

    ' A tool bar holding items (frmYongsu's progress bar item).
    Public Class Bar
        Inherits Control

        ''' <summary>
        ''' Bar is a plain control here that keeps its items without laying them out or drawing
        ''' them, unlike DotNetBar's Bar, which draws each item as a tool bar entry.
        ''' </summary>
        Public ReadOnly Property Items As New SubItemsCollection
        Public ReadOnly Property BackgroundStyle As New ElementStyle
    End Class

End Namespace
