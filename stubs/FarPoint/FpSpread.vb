' Stands in for FarPoint Spread's grid control (FarPoint.Win.Spread.FpSpread, SheetViewCollection): a Control
' that holds sheets, draws the active one (headers, visible cells, sheet tabs), lets the user select, edit,
' tick, pick and press, and raises the events the screens handle.
Imports System.ComponentModel
Imports FarPoint.Win.Spread.CellType

Namespace FarPoint.Win.Spread
    Public Class SheetViewCollection
        Inherits ObjectModel.Collection(Of SheetView)
        Private ReadOnly owner As FpSpread
        Friend Sub New(owner As FpSpread)
            Me.owner = owner
        End Sub
        Public Sub AddRange(sheets As SheetView())
            For Each s In sheets : Add(s) : Next
        End Sub
        Protected Overrides Sub InsertItem(index As Integer, item As SheetView)
            item.Owner = owner
            MyBase.InsertItem(index, item)
            owner.SheetChanged()
        End Sub
        Protected Overrides Sub RemoveItem(index As Integer)
            MyBase.RemoveItem(index)
            If owner.ActiveSheetIndex >= Count Then owner.ActiveSheetIndex = Math.Max(Count - 1, 0)
            owner.SheetChanged()
        End Sub
        Protected Overrides Sub ClearItems()
            MyBase.ClearItems()
            owner.SheetChanged()
        End Sub
    End Class

    Partial Public Class FpSpread
        Inherits Control
        Implements ISupportInitialize

        Private activeIndex As Integer
        Private ReadOnly vScroll As New VScrollBar, hScroll As New HScrollBar, tip As New ToolTip
        Private editor As Control, editRow As Integer, editCol As Integer, editStartText As String
        Private tipCell As Point = New Point(-9, -9)
        Private selAnchor As Point

        Public ReadOnly Property Sheets As SheetViewCollection
        Public Property AllowDragDrop As Boolean
        Public Property BorderStyle As BorderStyle = BorderStyle.FixedSingle
        Public Property ButtonDrawMode As ButtonDrawModes
        Public Property EditModeReplace As Boolean
        Public Property FocusRenderer As Object
        Public ReadOnly Property HorizontalScrollBar As New FpScrollBar
        Public ReadOnly Property VerticalScrollBar As New FpScrollBar
        Public Property HorizontalScrollBarPolicy As ScrollBarPolicy
        Public Property VerticalScrollBarPolicy As ScrollBarPolicy
        Public ReadOnly Property NamedStyles As New NamedStyleCollection
        Public Property Skin As SpreadSkin
        Public ReadOnly Property TabStrip As New TabStrip
        Public Property TabStripInsertTab As Boolean = True
        Public Property TabStripPolicy As TabStripPolicy
        Public Property TabStripRatio As Double = 0.5
        Public Property TextTipPolicy As TextTipPolicy

        Public Event CellClick As CellClickEventHandler
        Public Event CellDoubleClick As CellClickEventHandler
        Public Event ButtonClicked As EditorNotifyEventHandler
        Public Event ComboSelChange As EditorNotifyEventHandler
        Public Event ComboDropDown As EditorNotifyEventHandler
        Public Event ComboCloseUp As EditorNotifyEventHandler
        Public Event EditChange As EditorNotifyEventHandler
        Public Event EditModeOn As EventHandler
        Public Event EnterCell As EnterCellEventHandler
        Public Event LeaveCell As LeaveCellEventHandler
        Public Event DialogKey As DialogKeyEventHandler
        Public Event ActiveSheetChanged As EventHandler
        Public Event DragDropBlock As DragDropBlockEventHandler
        Public Event TextTipFetch As TextTipFetchEventHandler
        Public Event SubEditorOpening As SubEditorOpeningEventHandler

        Public Sub New()
            _Sheets = New SheetViewCollection(Me)
            SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.UserPaint Or ControlStyles.Selectable Or ControlStyles.ResizeRedraw, True)
            BackColor = SystemColors.Window
            Controls.Add(vScroll) : Controls.Add(hScroll)
            AddHandler vScroll.ValueChanged, Sub() If ActiveSheet IsNot Nothing AndAlso ActiveSheet.TopRow <> vScroll.Value Then ActiveSheet.TopRow = vScroll.Value : EndEdit(True) : Invalidate()
            AddHandler hScroll.ValueChanged, Sub() If ActiveSheet IsNot Nothing AndAlso ActiveSheet.LeftColumn <> hScroll.Value Then ActiveSheet.LeftColumn = hScroll.Value : EndEdit(True) : Invalidate()
        End Sub
        ''' <summary>
        ''' The legacyBehaviors argument is ignored in this stub, so the control is the same as one
        ''' made with the parameterless constructor; in Spread this argument selects which earlier
        ''' behaviors the control keeps.
        ''' </summary>
        Public Sub New(legacyBehaviors As LegacyBehaviors)
            Me.New()
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
            SheetChanged()
        End Sub

        Public Property ActiveSheetIndex As Integer
            Get
                Return activeIndex
            End Get
            Set(value As Integer)
                If value = activeIndex Then Exit Property
                EndEdit(True)
                activeIndex = value
                SheetChanged()
                RaiseEvent ActiveSheetChanged(Me, EventArgs.Empty)
            End Set
        End Property

        Public Property ActiveSheet As SheetView
            Get
                Return If(activeIndex < Sheets.Count, Sheets(activeIndex), Nothing)
            End Get
            Set(value As SheetView)
                ActiveSheetIndex = Sheets.IndexOf(value)
            End Set
        End Property

        ''' <summary>
        ''' viewportIndex is ignored in this stub, which keeps a single top row per sheet, whereas
        ''' Spread scrolls only the row viewport that the index names.
        ''' </summary>
        Public Sub SetViewportTopRow(viewportIndex As Integer, row As Integer)
            ActiveSheet.TopRow = Math.Max(0, Math.Min(row, ActiveSheet.RowCount - 1)) : SheetChanged()
        End Sub
        ''' <summary>
        ''' viewportIndex is ignored in this stub, which keeps a single left column per sheet,
        ''' whereas Spread scrolls only the column viewport that the index names.
        ''' </summary>
        Public Sub SetViewportLeftColumn(viewportIndex As Integer, column As Integer)
            ActiveSheet.LeftColumn = Math.Max(0, Math.Min(column, ActiveSheet.ColumnCount - 1)) : SheetChanged()
        End Sub
        ''' <summary>
        ''' viewportIndex is ignored here as well, and only the left column of the given sheet
        ''' changes; in Spread each column viewport of that sheet scrolls on its own.
        ''' </summary>
        Public Sub SetViewportLeftColumn(sheetIndex As Integer, viewportIndex As Integer, column As Integer)
            Sheets(sheetIndex).LeftColumn = Math.Max(0, Math.Min(column, Sheets(sheetIndex).ColumnCount - 1)) : SheetChanged()
        End Sub
        ' One viewport per sheet here, so there is no other to make active.
        Public Sub SetActiveViewport(sheetIndex As Integer, rowViewportIndex As Integer, columnViewportIndex As Integer)
        End Sub

        ' Cells change by the thousand while a screen fills a sheet: the scroll bars follow at the next paint.
        Private layoutDirty As Boolean
        Friend Sub SheetChanged()
            If editor IsNot Nothing AndAlso ActiveSheet IsNot Nothing AndAlso (editRow >= ActiveSheet.RowCount OrElse editCol >= ActiveSheet.ColumnCount) Then EndEdit(False)
            layoutDirty = True
            Invalidate()
        End Sub

        ' ---- layout ----
        Private ReadOnly Property ShowTabs As Boolean
            Get
                Return TabStripPolicy = TabStripPolicy.Always OrElse (TabStripPolicy = TabStripPolicy.AsNeeded AndAlso Sheets.Count > 1)
            End Get
        End Property
        Private ReadOnly Property HeaderHeight As Integer
            Get
                Dim s = ActiveSheet
                Return If(s Is Nothing OrElse Not s.HdrVisible, 0, CInt(s.HdrRows.Sum(Function(r) If(r.Visible, r.Height, 0))))
            End Get
        End Property
        Private ReadOnly Property RowHeaderWidth As Integer
            Get
                Dim s = ActiveSheet
                Return If(s Is Nothing OrElse Not s.RowHdrVisible, 0, CInt(s.RowHeaderCols.Sum(Function(c) If(c.Visible, c.Width, 0))))
            End Get
        End Property
        Private ReadOnly Property CellArea As Rectangle
            Get
                Dim w = ClientSize.Width - If(vScroll.Visible, vScroll.Width, 0)
                Dim h = ClientSize.Height - If(hScroll.Visible OrElse ShowTabs, hScroll.Height, 0)
                Return New Rectangle(RowHeaderWidth, HeaderHeight, Math.Max(0, w - RowHeaderWidth), Math.Max(0, h - HeaderHeight))
            End Get
        End Property

        ' Columns on screen: the frozen ones, then from the left column on, with their x and width.
        Private Function ColumnLayout() As List(Of (Col As Integer, X As Integer, W As Integer))
            Dim s = ActiveSheet, a = CellArea, list As New List(Of (Col As Integer, X As Integer, W As Integer)), x = a.Left
            If s Is Nothing Then Return list
            Dim cols = Enumerable.Range(0, Math.Min(s.FrozenColumnCount, s.ColumnCount)).Concat(Enumerable.Range(Math.Max(s.LeftColumn, s.FrozenColumnCount), Math.Max(0, s.ColumnCount - Math.Max(s.LeftColumn, s.FrozenColumnCount))))
            For Each c In cols
                If x >= a.Right Then Exit For
                If Not s.Cols(c).Visible Then Continue For
                Dim w = CInt(s.Cols(c).Width)
                If w <= 0 Then Continue For
                list.Add((c, x, w)) : x += w
            Next
            Return list
        End Function

        Private Function RowLayout() As List(Of (Row As Integer, Y As Integer, H As Integer))
            Dim s = ActiveSheet, a = CellArea, list As New List(Of (Row As Integer, Y As Integer, H As Integer)), y = a.Top
            If s Is Nothing Then Return list
            For r = Math.Max(0, s.TopRow) To s.RowCount - 1
                If y >= a.Bottom Then Exit For
                If Not s.Rws(r).Visible Then Continue For
                Dim h = CInt(s.Rws(r).Height)
                If h <= 0 Then Continue For
                list.Add((r, y, h)) : y += h
            Next
            Return list
        End Function

        Private Sub UpdateScrollBars()
            layoutDirty = False
            Dim s = ActiveSheet
            If s Is Nothing Then Exit Sub
            Dim th = hScroll.Height
            Dim needV = s.Rws.Where(Function(r) r.Visible).Sum(Function(r) CDbl(r.Height)) > ClientSize.Height - HeaderHeight - th
            Dim needH = s.Cols.Where(Function(c) c.Visible).Sum(Function(c) CDbl(c.Width)) > ClientSize.Width - RowHeaderWidth - vScroll.Width
            vScroll.Visible = VerticalScrollBarPolicy = ScrollBarPolicy.Always OrElse (VerticalScrollBarPolicy = ScrollBarPolicy.AsNeeded AndAlso needV)
            hScroll.Visible = HorizontalScrollBarPolicy = ScrollBarPolicy.Always OrElse (HorizontalScrollBarPolicy = ScrollBarPolicy.AsNeeded AndAlso needH)
            Dim bottom = ClientSize.Height - If(hScroll.Visible OrElse ShowTabs, th, 0)
            vScroll.SetBounds(ClientSize.Width - vScroll.Width, 0, vScroll.Width, Math.Max(0, bottom))
            Dim tabsW = If(ShowTabs, CInt(ClientSize.Width * TabStripRatio), 0)
            hScroll.SetBounds(tabsW, ClientSize.Height - th, Math.Max(0, ClientSize.Width - tabsW - If(vScroll.Visible, vScroll.Width, 0)), th)
            vScroll.Maximum = Math.Max(0, s.RowCount - 1) : vScroll.LargeChange = Math.Max(1, RowLayout().Count - 1)
            vScroll.Value = Math.Min(Math.Max(0, s.TopRow), vScroll.Maximum)
            hScroll.Maximum = Math.Max(0, s.ColumnCount - 1) : hScroll.LargeChange = Math.Max(1, ColumnLayout().Count - 1)
            hScroll.Value = Math.Min(Math.Max(0, s.LeftColumn), hScroll.Maximum)
        End Sub

        Protected Overrides Sub OnResize(e As EventArgs)
            MyBase.OnResize(e)
            UpdateScrollBars()
        End Sub

        ' Scrolls so that the cell is on screen.
        Friend Sub ShowCell(row As Integer, column As Integer)
            Dim s = ActiveSheet
            If s Is Nothing OrElse row < 0 OrElse row >= s.RowCount Then Exit Sub
            If row < s.TopRow Then
                s.TopRow = row
            Else
                Dim rows = RowLayout()
                Dim last = rows.LastOrDefault(Function(r) r.Y + r.H <= CellArea.Bottom)
                If rows.Count > 0 AndAlso row > last.Row Then
                    Dim h = 0, top = row
                    While top > 0 AndAlso h + CInt(s.Rws(top - 1).Height) + CInt(s.Rws(row).Height) <= CellArea.Height
                        top -= 1 : h += If(s.Rws(top).Visible, CInt(s.Rws(top).Height), 0)
                    End While
                    s.TopRow = top
                End If
            End If
            If column >= s.FrozenColumnCount AndAlso column < s.ColumnCount Then
                If column < s.LeftColumn Then
                    s.LeftColumn = column
                Else
                    Dim cols = ColumnLayout()
                    Dim last = cols.LastOrDefault(Function(c) c.X + c.W <= CellArea.Right)
                    If cols.Count > 0 AndAlso column > last.Col Then s.LeftColumn = Math.Min(column, s.LeftColumn + (column - last.Col))
                End If
            End If
            UpdateScrollBars()
            Invalidate()
        End Sub
    End Class
End Namespace
