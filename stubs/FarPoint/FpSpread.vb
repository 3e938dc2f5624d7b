' Stand-in for FarPoint Spread for WinForms: the FpSpread control (sheets, events, painting, editing),
' written from this program's calls.
Imports System.ComponentModel
Imports FarPoint.Win.Spread.CellType

Namespace FarPoint.Win.Spread

    Partial Public Class FpSpread
        Inherits Control
        Implements ISupportInitialize

        Public Event Change(sender As Object, e As ChangeEventArgs)
        Public Event ButtonClicked(sender As Object, e As EditorNotifyEventArgs)
        Public Event CellClick(sender As Object, e As CellClickEventArgs)
        Public Event CellDoubleClick(sender As Object, e As CellClickEventArgs)
        Public Event EnterCell(sender As Object, e As EnterCellEventArgs)
        Public Event SheetTabClick(sender As Object, e As SheetTabClickEventArgs)
        Public Event AutoSortingColumn(sender As Object, e As AutoSortingColumnEventArgs)
        Public Event AutoSortedColumn(sender As Object, e As AutoSortedColumnEventArgs)
        Public Event EditModeOn As EventHandler
        Public Event EditModeOff As EventHandler

        Private activeIndex As Integer
        Private ReadOnly inputMaps As New Dictionary(Of InputMapMode, InputMap)
        Private ReadOnly hBar As New FpHorizontalScrollBar
        Private ReadOnly vBar As New FpVerticalScrollBar
        Private ReadOnly scrollPos As New Dictionary(Of SheetView, Point)
        Private editor As Control
        Private editRow, editCol As Integer
        Private editSheet As SheetView
        Private dragging As Boolean

        Public Sub New()
            SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw Or ControlStyles.UserPaint Or ControlStyles.Selectable, True)
            Sheets = New SheetViewCollection(Me)
            BackColor = SystemColors.Window
            vBar.Visible = False : hBar.Visible = False
            Controls.Add(vBar) : Controls.Add(hBar)
            AddHandler vBar.Scroll, Sub(s, e) ScrollTo(CurrentLeft, vBar.Value)
            AddHandler hBar.Scroll, Sub(s, e) ScrollTo(hBar.Value, CurrentTop)
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            Invalidate()
        End Sub

#Region "Sheets"
        Public ReadOnly Property Sheets As SheetViewCollection

        ' Leaves exactly one new, empty sheet.
        Public Sub Reset()
            ' Only the sheets, scroll positions, edit state and active index are reset here, and
            ' the control's own properties and input maps keep their values, whereas Spread's
            ' Reset returns the whole control to its default state.
            CancelEdit()
            Sheets.Clear()
            scrollPos.Clear()
            activeIndex = 0
            Sheets.Add(New SheetView)
        End Sub

        Friend Sub SheetsChanged()
            Invalidate()
        End Sub

        ' An index set before the sheets are added (designer order) is kept until they are.
        Public Property ActiveSheetIndex As Integer
            Get
                Return Math.Max(0, Math.Min(activeIndex, Sheets.Count - 1))
            End Get
            Set(value As Integer)
                If value < 0 OrElse value = activeIndex Then Return
                CommitEdit(False)
                activeIndex = value
                Invalidate()
            End Set
        End Property

        Public Property ActiveSheet As SheetView
            Get
                Return If(Sheets.Count = 0, Nothing, Sheets(ActiveSheetIndex))
            End Get
            Set(value As SheetView)
                Dim i = Sheets.List.IndexOf(value)
                If i >= 0 Then ActiveSheetIndex = i
            End Set
        End Property

        Friend Sub RaiseAutoSorting(e As AutoSortingColumnEventArgs)
            RaiseEvent AutoSortingColumn(Me, e)
        End Sub

        Friend Sub RaiseAutoSorted(e As AutoSortedColumnEventArgs)
            RaiseEvent AutoSortedColumn(Me, e)
        End Sub

        Friend Sub ActiveCellMoved(sheet As SheetView)
            If sheet Is editSheet Then CommitEdit(False)
            If sheet Is ActiveSheet Then EnsureVisible(sheet, sheet.ActiveRowValue, sheet.ActiveColumnValue)
        End Sub

        ' Finds text in a sheet, down each column from (startRow, startCol), then in the columns after it.
        ' The two unnamed switches are always False in this program and are not used.
        Public Sub Search(sheetIndex As Integer, searchString As String, caseSensitive As Boolean, exactMatch As Boolean, switch1 As Boolean, switch2 As Boolean,
                          startRow As Integer, startColumn As Integer, ByRef foundRow As Integer, ByRef foundColumn As Integer)
            foundRow = -1 : foundColumn = -1
            If sheetIndex < 0 OrElse sheetIndex >= Sheets.Count Then Return
            Dim sv = Sheets(sheetIndex)
            Dim cmp = If(caseSensitive, StringComparison.CurrentCulture, StringComparison.CurrentCultureIgnoreCase)
            For c = Math.Max(0, startColumn) To sv.ColumnCount - 1
                For r = If(c = startColumn, Math.Max(0, startRow), 0) To Math.Min(sv.RowCount, sv.RowList.Count) - 1
                    If sv.GetCell(AreaKind.Data, r, c, False) Is Nothing Then Continue For
                    Dim t = sv.FormatCell(AreaKind.Data, r, c)
                    If If(exactMatch, String.Equals(t, searchString, cmp), t.IndexOf(searchString, cmp) >= 0) Then
                        foundRow = r : foundColumn = c
                        Return
                    End If
                Next
            Next
        End Sub

        Public Function GetInputMap(mode As InputMapMode) As InputMap
            If Not inputMaps.ContainsKey(mode) Then inputMaps(mode) = New InputMap
            Return inputMaps(mode)
        End Function

        Private Function MappedAction(key As Keys) As Object
            For Each m In inputMaps.Values
                If m.Map.ContainsKey(key) Then Return m.Map(key)
            Next
            Return Nothing
        End Function
#End Region

#Region "Appearance settings (kept, mostly not drawn)"
        ''' <summary>
        ''' Painting in this stub draws no control border, text tips, visual styles or interface
        ''' renderer, and it draws a button in every button cell whatever ButtonDrawMode says;
        ''' Spread uses these settings when it draws.
        ''' </summary>
        Public Property BorderStyle As BorderStyle = BorderStyle.Fixed3D
        Public Property ButtonDrawMode As ButtonDrawModes
        ''' <summary>
        ''' Editing here opens only on F2, a typed key, a double click or a combo click, and it
        ''' closes on commit, whatever EditModePermanent says; in Spread, setting it keeps the
        ''' active cell in edit mode at all times.
        ''' </summary>
        Public Property EditModePermanent As Boolean
        Public Property EditModeReplace As Boolean
        Public Property FocusRenderer As Object
        Public Property InterfaceRenderer As Object
        Public Property HorizontalScrollBarPolicy As ScrollBarPolicy
        Public Property VerticalScrollBarPolicy As ScrollBarPolicy
        Public Property TabStripPolicy As TabStripPolicy
        Public Property TabStripRatio As Double = 0.5
        Public Property TextTipAppearance As TipAppearance
        Public Property TextTipDelay As Integer = 500
        Public Property TextTipPolicy As TextTipPolicy
        Public Property VisualStyles As VisualStyles

        Public ReadOnly Property VerticalScrollBar As FpVerticalScrollBar
            Get
                Return vBar
            End Get
        End Property

        Public ReadOnly Property HorizontalScrollBarHeight As Integer
            Get
                Return SystemInformation.HorizontalScrollBarHeight
            End Get
        End Property

        ''' <summary>
        ''' Empty here, so nothing scrolls; in Spread this call scrolls the given viewport so that
        ''' the column is the leftmost one shown.
        ''' </summary>
        Public Sub SetViewportLeftColumn(rowViewport As Integer, columnViewport As Integer, column As Integer)
        End Sub
#End Region

#Region "Scrolling and geometry"
        Friend Structure Slot
            Public Index As Integer
            Public Pos As Integer
            Public Size As Integer
        End Structure

        Private ReadOnly Property CurrentTop As Integer
            Get
                Dim p As Point
                Return If(ActiveSheet IsNot Nothing AndAlso scrollPos.TryGetValue(ActiveSheet, p), p.Y, 0)
            End Get
        End Property

        Private ReadOnly Property CurrentLeft As Integer
            Get
                Dim p As Point
                Return If(ActiveSheet IsNot Nothing AndAlso scrollPos.TryGetValue(ActiveSheet, p), p.X, 0)
            End Get
        End Property

        Private Sub ScrollTo(left As Integer, top As Integer)
            Dim sv = ActiveSheet
            If sv Is Nothing Then Return
            CommitEdit(False)
            scrollPos(sv) = New Point(Math.Max(0, Math.Min(left, sv.ColumnCount - 1)), Math.Max(0, Math.Min(top, sv.RowCount - 1)))
            Invalidate()
        End Sub

        ' Visible lines from a starting index, laid out from origin up to limit.
        Friend Shared Function Slots(sv As SheetView, area As AreaKind, isRow As Boolean, start As Integer, last As Integer, origin As Integer, limit As Integer) As List(Of Slot)
            Dim list As New List(Of Slot)
            Dim pos = origin
            For i = Math.Max(0, start) To last
                If pos >= limit Then Exit For
                If Not sv.LineVisible(area, isRow, i) Then Continue For
                Dim s = CInt(sv.LineSize(area, isRow, i))
                If s <= 0 Then Continue For
                list.Add(New Slot With {.Index = i, .Pos = pos, .Size = s})
                pos += s
            Next
            Return list
        End Function

        ' Visible data rows (or columns) on screen: the frozen ones, then those from the scroll position.
        Private Shared Function DataSlots(sv As SheetView, isRow As Boolean, first As Integer, vp As Rectangle) As List(Of Slot)
            Dim count = If(isRow, sv.RowCount, sv.ColumnCount)
            Dim frozen = Math.Min(count, If(isRow, sv.FrozenRowCount, sv.FrozenColumnCount))
            Dim origin = If(isRow, vp.Top, vp.Left), limit = If(isRow, vp.Bottom, vp.Right)
            Dim list = Slots(sv, AreaKind.Data, isRow, 0, frozen - 1, origin, limit)
            Dim pos = If(list.Count = 0, origin, list.Last.Pos + list.Last.Size)
            list.AddRange(Slots(sv, AreaKind.Data, isRow, Math.Max(frozen, first), count - 1, pos, limit))
            Return list
        End Function

        Friend Shared Function HeaderWidth(sv As SheetView) As Integer
            If Not sv.RowHeader.Visible Then Return 0
            Return Slots(sv, AreaKind.RowHeader, False, 0, sv.HeaderColCountValue - 1, 0, Integer.MaxValue).Sum(Function(s) s.Size)
        End Function

        Friend Shared Function HeaderHeight(sv As SheetView) As Integer
            If Not sv.ColumnHeader.Visible Then Return 0
            Return Slots(sv, AreaKind.ColumnHeader, True, 0, sv.HeaderRowCountValue - 1, 0, Integer.MaxValue).Sum(Function(s) s.Size)
        End Function

        Private ReadOnly Property ShowTabs As Boolean
            Get
                Return TabStripPolicy = TabStripPolicy.Always OrElse (TabStripPolicy = TabStripPolicy.AsNeeded AndAlso Sheets.Count > 1)
            End Get
        End Property

        Private Const TabHeight As Integer = 22

        ' The cell area left once headers, scroll bars and the tab strip are placed.
        Private Function Viewport() As Rectangle
            Dim sv = ActiveSheet
            Dim x = HeaderWidth(sv), y = HeaderHeight(sv)
            Dim w = ClientSize.Width - x - If(vBar.Visible, vBar.Width, 0)
            Dim h = ClientSize.Height - y - If(hBar.Visible OrElse ShowTabs, hBar.Height, 0)
            Return New Rectangle(x, y, Math.Max(0, w), Math.Max(0, h))
        End Function

        Private Sub UpdateScrollBars()
            Dim sv = ActiveSheet
            If sv Is Nothing Then Return
            Dim full = New Rectangle(HeaderWidth(sv), HeaderHeight(sv), ClientSize.Width - HeaderWidth(sv), ClientSize.Height - HeaderHeight(sv))
            Dim rowsFit = Slots(sv, AreaKind.Data, True, 0, sv.RowCount - 1, 0, Integer.MaxValue).Sum(Function(s) s.Size) <= full.Height - If(ShowTabs, hBar.Height, 0)
            Dim colsFit = Slots(sv, AreaKind.Data, False, 0, sv.ColumnCount - 1, 0, Integer.MaxValue).Sum(Function(s) s.Size) <= full.Width
            Dim showV = VerticalScrollBarPolicy = ScrollBarPolicy.Always OrElse (VerticalScrollBarPolicy = ScrollBarPolicy.AsNeeded AndAlso (Not rowsFit OrElse CurrentTop > 0))
            Dim showH = HorizontalScrollBarPolicy = ScrollBarPolicy.Always OrElse (HorizontalScrollBarPolicy = ScrollBarPolicy.AsNeeded AndAlso (Not colsFit OrElse CurrentLeft > 0))
            Dim hh = SystemInformation.HorizontalScrollBarHeight, vw = SystemInformation.VerticalScrollBarWidth
            Dim bottom = If(showH OrElse ShowTabs, hh, 0)
            Dim tabW = If(ShowTabs, If(showH, CInt((ClientSize.Width - If(showV, vw, 0)) * Math.Max(0.1, Math.Min(0.9, TabStripRatio))), ClientSize.Width), 0)
            SetBar(vBar, showV, New Rectangle(ClientSize.Width - vw, 0, vw, ClientSize.Height - bottom), sv.RowCount, CurrentTop)
            SetBar(hBar, showH, New Rectangle(tabW, ClientSize.Height - hh, ClientSize.Width - tabW - If(showV, vw, 0), hh), sv.ColumnCount, CurrentLeft)
        End Sub

        Private Shared Sub SetBar(bar As ScrollBar, show As Boolean, bounds As Rectangle, count As Integer, value As Integer)
            If bar.Visible <> show Then bar.Visible = show
            If Not show Then Return
            If bar.Bounds <> bounds Then bar.Bounds = bounds
            Dim large = Math.Max(1, Math.Min(10, count))
            If bar.Maximum <> Math.Max(0, count - 1) + large - 1 Then bar.Maximum = Math.Max(0, count - 1) + large - 1
            If bar.LargeChange <> large Then bar.LargeChange = large
            If bar.Value <> Math.Min(value, bar.Maximum) Then bar.Value = Math.Min(value, bar.Maximum)
        End Sub

        Private Sub EnsureVisible(sv As SheetView, row As Integer, col As Integer)
            Dim vp = Viewport()
            If vp.Width <= 0 OrElse vp.Height <= 0 Then Return
            Dim top = CurrentTop, left = CurrentLeft
            If row >= sv.FrozenRowCount AndAlso row < top Then top = row
            If col >= sv.FrozenColumnCount AndAlso col < left Then left = col
            Dim rows = DataSlots(sv, True, top, vp)
            While row > top AndAlso Not rows.Any(Function(s) s.Index = row AndAlso s.Pos + s.Size <= vp.Bottom)
                top += 1
                rows = DataSlots(sv, True, top, vp)
                If rows.Count = 0 Then Exit While
            End While
            Dim cols = DataSlots(sv, False, left, vp)
            While col > left AndAlso Not cols.Any(Function(s) s.Index = col AndAlso s.Pos + s.Size <= vp.Right)
                left += 1
                cols = DataSlots(sv, False, left, vp)
                If cols.Count = 0 Then Exit While
            End While
            If top <> CurrentTop OrElse left <> CurrentLeft Then scrollPos(sv) = New Point(left, top)
            Invalidate()
        End Sub

        ''' <summary>
        ''' rowViewport is ignored because the stub has a single view. Any position other than Top
        ''' and Center is handled like Bottom, so Nearest also brings the row to the bottom edge
        ''' instead of scrolling only as far as needed.
        ''' </summary>
        Public Sub ShowRow(rowViewport As Integer, row As Integer, position As VerticalPosition)
            Dim sv = ActiveSheet
            If sv Is Nothing Then Return
            Dim top = row
            If position <> VerticalPosition.Top Then
                Dim vp = Viewport()
                Dim room = If(position = VerticalPosition.Center, vp.Height \ 2, vp.Height)
                Dim used = CInt(sv.LineSize(AreaKind.Data, True, row))
                While top > 0 AndAlso used + CInt(sv.LineSize(AreaKind.Data, True, top - 1)) <= room
                    top -= 1
                    If sv.LineVisible(AreaKind.Data, True, top) Then used += CInt(sv.LineSize(AreaKind.Data, True, top))
                End While
            End If
            scrollPos(sv) = New Point(CurrentLeft, Math.Max(0, top))
            Invalidate()
        End Sub

        Public Sub ShowActiveCell(vertical As VerticalPosition, horizontal As HorizontalPosition)
            Dim sv = ActiveSheet
            If sv Is Nothing Then Return
            ShowRow(0, sv.ActiveRowValue, vertical)
            ' Only Left is honoured for the horizontal position. Center, Right and Nearest all
            ' scroll just far enough to bring the column into view, whereas Spread centres or
            ' right-aligns the column for the first two.
            If horizontal = HorizontalPosition.Left Then scrollPos(sv) = New Point(sv.ActiveColumnValue, CurrentTop) Else EnsureVisible(sv, sv.ActiveRowValue, sv.ActiveColumnValue)
        End Sub

        Private Enum HitKind
            None
            Cell
            RowHeader
            ColumnHeader
            Corner
            Tab
        End Enum

        Private Function HitTest(p As Point, ByRef row As Integer, ByRef col As Integer) As HitKind
            Dim sv = ActiveSheet
            row = -1 : col = -1
            If sv Is Nothing Then Return HitKind.None
            If ShowTabs AndAlso p.Y >= ClientSize.Height - hBar.Height Then
                For i = 0 To Sheets.Count - 1
                    If TabRect(i).Contains(p) Then row = i : Return HitKind.Tab
                Next
                Return HitKind.None
            End If
            Dim vp = Viewport()
            Dim inRows = p.Y >= vp.Top, inCols = p.X >= vp.Left
            If inRows Then
                For Each s In DataSlots(sv, True, CurrentTop, vp)
                    If p.Y >= s.Pos AndAlso p.Y < s.Pos + s.Size Then row = s.Index
                Next
            Else
                For Each s In Slots(sv, AreaKind.ColumnHeader, True, 0, sv.HeaderRowCountValue - 1, 0, vp.Top)
                    If p.Y >= s.Pos AndAlso p.Y < s.Pos + s.Size Then row = s.Index
                Next
            End If
            If inCols Then
                For Each s In DataSlots(sv, False, CurrentLeft, vp)
                    If p.X >= s.Pos AndAlso p.X < s.Pos + s.Size Then col = s.Index
                Next
            Else
                For Each s In Slots(sv, AreaKind.RowHeader, False, 0, sv.HeaderColCountValue - 1, 0, vp.Left)
                    If p.X >= s.Pos AndAlso p.X < s.Pos + s.Size Then col = s.Index
                Next
            End If
            If row < 0 OrElse col < 0 Then Return HitKind.None
            If inRows AndAlso inCols Then Return HitKind.Cell
            If inRows Then Return HitKind.RowHeader
            If inCols Then Return HitKind.ColumnHeader
            Return HitKind.Corner
        End Function

        ' Screen rectangle of a data cell, spans included (empty when not on screen).
        Private Function CellRect(sv As SheetView, row As Integer, col As Integer) As Rectangle
            Dim vp = Viewport()
            Dim cd = sv.GetCell(AreaKind.Data, row, col, False)
            Dim r2 = row + If(cd Is Nothing, 1, cd.RowSpan) - 1, c2 = col + If(cd Is Nothing, 1, cd.ColumnSpan) - 1
            Dim rs = DataSlots(sv, True, CurrentTop, vp).Where(Function(s) s.Index >= row AndAlso s.Index <= r2).ToList()
            Dim cs = DataSlots(sv, False, CurrentLeft, vp).Where(Function(s) s.Index >= col AndAlso s.Index <= c2).ToList()
            If rs.Count = 0 OrElse cs.Count = 0 Then Return Rectangle.Empty
            Return Rectangle.FromLTRB(cs.First.Pos, rs.First.Pos, cs.Last.Pos + cs.Last.Size, rs.Last.Pos + rs.Last.Size)
        End Function

        Private Function TabRect(i As Integer) As Rectangle
            Dim x = 2
            Using g = CreateGraphics()
                For k = 0 To i
                    Dim w = TextRenderer.MeasureText(g, Sheets(k).SheetName, Font).Width + 16
                    If k = i Then Return New Rectangle(x, ClientSize.Height - hBar.Height, w, hBar.Height)
                    x += w
                Next
            End Using
            Return Rectangle.Empty
        End Function
#End Region

#Region "Painting"
        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim sv = ActiveSheet
            If sv Is Nothing Then e.Graphics.Clear(SystemColors.ControlDark) : Return
            UpdateScrollBars()
            Dim g = e.Graphics
            Dim vp = Viewport()
            g.Clear(If(sv.GrayAreaBackColor.IsEmpty, SystemColors.ControlDark, sv.GrayAreaBackColor))
            Dim rows = DataSlots(sv, True, CurrentTop, vp)
            Dim cols = DataSlots(sv, False, CurrentLeft, vp)
            Dim hRows = If(sv.ColumnHeader.Visible, Slots(sv, AreaKind.ColumnHeader, True, 0, sv.HeaderRowCountValue - 1, 0, vp.Top), New List(Of Slot))
            Dim hCols = If(sv.RowHeader.Visible, Slots(sv, AreaKind.RowHeader, False, 0, sv.HeaderColCountValue - 1, 0, vp.Left), New List(Of Slot))
            g.SetClip(vp)
            PaintArea(g, sv, AreaKind.Data, rows, cols, False)
            ' Only the first selection range is shaded, and a Shift-click or drag replaces it;
            ' Spread can hold and draw several ranges at once.
            Dim sel = sv.GetSelection(0)
            If sel IsNot Nothing AndAlso (sel.RowCount > 1 OrElse sel.ColumnCount > 1) Then
                Using b As New SolidBrush(Color.FromArgb(50, SystemColors.Highlight))
                    For Each r In rows.Where(Function(s) s.Index >= sel.Row AndAlso s.Index < sel.Row + sel.RowCount)
                        For Each c In cols.Where(Function(s) s.Index >= sel.Column AndAlso s.Index < sel.Column + sel.ColumnCount)
                            g.FillRectangle(b, c.Pos, r.Pos, c.Size, r.Size)
                        Next
                    Next
                End Using
            End If
            Dim ar = CellRect(sv, sv.ActiveRowValue, sv.ActiveColumnValue)
            Dim focusPen = TryCast(FocusRenderer, SolidFocusIndicatorRenderer)
            If Not ar.IsEmpty AndAlso (focusPen Is Nothing OrElse focusPen.Thickness > 0) Then
                Using p As New Pen(If(focusPen Is Nothing, Color.Black, focusPen.Color), If(focusPen Is Nothing, 2, focusPen.Thickness))
                    g.DrawRectangle(p, ar.X + 1, ar.Y + 1, ar.Width - 2, ar.Height - 2)
                End Using
            End If
            g.ResetClip()
            g.SetClip(Rectangle.FromLTRB(vp.Left, 0, vp.Right, vp.Top))
            PaintArea(g, sv, AreaKind.ColumnHeader, hRows, cols, False)
            g.ResetClip()
            g.SetClip(Rectangle.FromLTRB(0, vp.Top, vp.Left, vp.Bottom))
            PaintArea(g, sv, AreaKind.RowHeader, rows, hCols, False)
            g.ResetClip()
            If vp.Left > 0 AndAlso vp.Top > 0 Then
                Dim corner = New Rectangle(0, 0, vp.Left, vp.Top)
                Dim cb = If(sv.SheetCornerStyle.BackColor.IsEmpty, SystemColors.Control, sv.SheetCornerStyle.BackColor)
                Using b As New SolidBrush(cb)
                    g.FillRectangle(b, corner)
                End Using
                ControlPaint.DrawBorder3D(g, corner, Border3DStyle.Etched)
            End If
            If ShowTabs Then PaintTabs(g)
        End Sub

        Private Sub PaintTabs(g As Graphics)
            Dim y = ClientSize.Height - hBar.Height
            g.FillRectangle(SystemBrushes.Control, 0, y, If(hBar.Visible, hBar.Left, ClientSize.Width), hBar.Height)
            For i = 0 To Sheets.Count - 1
                Dim r = TabRect(i)
                g.FillRectangle(If(i = ActiveSheetIndex, SystemBrushes.Window, SystemBrushes.ControlLight), r)
                g.DrawRectangle(SystemPens.ControlDark, r.X, r.Y, r.Width - 1, r.Height - 1)
                TextRenderer.DrawText(g, Sheets(i).SheetName, If(i = ActiveSheetIndex, New Font(Font, FontStyle.Bold), Font), r, SystemColors.ControlText, TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter)
            Next
        End Sub

        ' Draws one area (data, row header or column header) over the given visible rows and columns.
        Friend Shared Sub PaintArea(g As Graphics, sv As SheetView, area As AreaKind, rows As List(Of Slot), cols As List(Of Slot), print As Boolean)
            If rows.Count = 0 OrElse cols.Count = 0 Then Return
            Dim covered As New HashSet(Of Long)
            Dim spans As New List(Of Point)
            Dim rowLines = sv.RowLines(area)
            For r = 0 To Math.Min(rowLines.Count, rows.Last.Index + 1) - 1
                For Each kv In If(area = AreaKind.RowHeader, rowLines(r).HeaderCells, rowLines(r).Cells)
                    If kv.Value.RowSpan > 1 OrElse kv.Value.ColumnSpan > 1 Then
                        spans.Add(New Point(kv.Key, r))
                        For rr = r To r + kv.Value.RowSpan - 1
                            For cc = kv.Key To kv.Key + kv.Value.ColumnSpan - 1
                                If rr <> r OrElse cc <> kv.Key Then covered.Add(CLng(rr) << 32 Or cc)
                            Next
                        Next
                    End If
                Next
            Next
            For Each r In rows
                For Each c In cols
                    If covered.Contains(CLng(r.Index) << 32 Or c.Index) Then Continue For
                    Dim cd = sv.GetCell(area, r.Index, c.Index, False)
                    Dim rect = New Rectangle(c.Pos, r.Pos, c.Size, r.Size)
                    If cd IsNot Nothing AndAlso (cd.RowSpan > 1 OrElse cd.ColumnSpan > 1) Then
                        Dim rr = rows.Where(Function(s) s.Index >= r.Index AndAlso s.Index < r.Index + cd.RowSpan).ToList()
                        Dim cc = cols.Where(Function(s) s.Index >= c.Index AndAlso s.Index < c.Index + cd.ColumnSpan).ToList()
                        rect = Rectangle.FromLTRB(c.Pos, r.Pos, cc.Last.Pos + cc.Last.Size, rr.Last.Pos + rr.Last.Size)
                    End If
                    DrawCell(g, sv, area, r.Index, c.Index, rect, print)
                Next
            Next
            ' Span anchors scrolled above or left of the view still cover the cells shown.
            For Each sp In spans
                Dim cd = sv.GetCell(area, sp.Y, sp.X, False)
                If rows.Any(Function(s) s.Index = sp.Y) AndAlso cols.Any(Function(s) s.Index = sp.X) Then Continue For
                Dim rr = rows.Where(Function(s) s.Index >= sp.Y AndAlso s.Index < sp.Y + cd.RowSpan).ToList()
                Dim cc = cols.Where(Function(s) s.Index >= sp.X AndAlso s.Index < sp.X + cd.ColumnSpan).ToList()
                If rr.Count = 0 OrElse cc.Count = 0 Then Continue For
                DrawCell(g, sv, area, sp.Y, sp.X, Rectangle.FromLTRB(cc.First.Pos, rr.First.Pos, cc.Last.Pos + cc.Last.Size, rr.Last.Pos + rr.Last.Size), print)
            Next
        End Sub

        Friend Shared Sub DrawCell(g As Graphics, sv As SheetView, area As AreaKind, row As Integer, col As Integer, rect As Rectangle, print As Boolean)
            Dim header = area <> AreaKind.Data
            Dim back = sv.EffectiveColor(area, row, col, True)
            If back.IsEmpty Then
                If header Then
                    Dim st = If(area = AreaKind.RowHeader, sv.RowHeader.DefaultStyle, sv.ColumnHeader.DefaultStyle)
                    back = If(st.BackColor.IsEmpty, SystemColors.Control, st.BackColor)
                Else
                    back = sv.AlternatingRows.ColorFor(row)
                    If back.IsEmpty Then back = Color.White
                End If
            End If
            If print AndAlso header Then back = Color.White
            Using b As New SolidBrush(back)
                g.FillRectangle(b, rect)
            End Using
            If Not print OrElse header Then g.DrawRectangle(If(header, SystemPens.ControlDark, Pens.LightGray), rect.X, rect.Y, rect.Width - 1, rect.Height - 1)
            Dim ct = sv.EffectiveCellType(area, row, col)
            Dim fore = sv.EffectiveColor(area, row, col, False)
            If fore.IsEmpty Then fore = SystemColors.ControlText
            If Not header AndAlso sv.Protect AndAlso Not sv.LockForeColor.IsEmpty AndAlso sv.EffectiveLocked(area, row, col) Then fore = sv.LockForeColor
            Dim value = sv.GetCell(area, row, col, False)?.Value
            Dim inner = Rectangle.Inflate(rect, -2, -2)
            If TypeOf ct Is CheckBoxCellType Then
                Dim box = New Rectangle(inner.X + (inner.Width - 13) \ 2, inner.Y + (inner.Height - 13) \ 2, 13, 13)
                ControlPaint.DrawCheckBox(g, box, If(CheckBoxCellType.Checked(value), ButtonState.Checked, ButtonState.Normal) Or ButtonState.Flat)
                Return
            End If
            Dim text = sv.FormatCell(area, row, col)
            If header AndAlso (value Is Nothing OrElse value.ToString() = "") Then text = AutoText(sv, area, row, col)
            If TypeOf ct Is ButtonCellType Then
                Dim bt = DirectCast(ct, ButtonCellType)
                ControlPaint.DrawButton(g, inner, If(bt.TwoState AndAlso CheckBoxCellType.Checked(value), ButtonState.Pushed, ButtonState.Normal))
            End If
            If text = "" Then Return
            Dim pad = sv.GetCell(area, row, col, False)?.Padding
            Dim indent = If(sv.GetCell(area, row, col, False)?.TextIndent, 0)
            If pad IsNot Nothing Then inner = Rectangle.FromLTRB(inner.Left + pad.Left, inner.Top + pad.Top, inner.Right - pad.Right, inner.Bottom - pad.Bottom)
            inner.X += indent : inner.Width -= indent
            Dim flags = TextFormatFlags.NoPrefix Or TextFormatFlags.EndEllipsis
            Select Case sv.EffectiveHAlign(area, row, col)
                Case CellHorizontalAlignment.Center : flags = flags Or TextFormatFlags.HorizontalCenter
                Case CellHorizontalAlignment.Right : flags = flags Or TextFormatFlags.Right
            End Select
            Dim eb = TryCast(ct, EditBaseCellType)
            If eb IsNot Nothing AndAlso eb.WordWrap Then flags = flags Or TextFormatFlags.WordBreak
            Select Case sv.EffectiveVAlign(area, row, col)
                Case CellVerticalAlignment.Top : flags = flags Or TextFormatFlags.Top
                Case CellVerticalAlignment.Bottom : flags = flags Or TextFormatFlags.Bottom
                Case Else : If (flags And TextFormatFlags.WordBreak) = 0 Then flags = flags Or TextFormatFlags.VerticalCenter Or TextFormatFlags.SingleLine
            End Select
            If print Then
                Dim sf As New StringFormat With {.Trimming = StringTrimming.EllipsisCharacter}
                sf.Alignment = If((flags And TextFormatFlags.HorizontalCenter) <> 0, StringAlignment.Center, If((flags And TextFormatFlags.Right) <> 0, StringAlignment.Far, StringAlignment.Near))
                sf.LineAlignment = If((flags And TextFormatFlags.Top) <> 0, StringAlignment.Near, If((flags And TextFormatFlags.Bottom) <> 0, StringAlignment.Far, StringAlignment.Center))
                If (flags And TextFormatFlags.WordBreak) = 0 Then sf.FormatFlags = StringFormatFlags.NoWrap
                Using b As New SolidBrush(fore)
                    g.DrawString(text, sv.EffectiveFont(area, row, col), b, inner, sf)
                End Using
            Else
                TextRenderer.DrawText(g, text, sv.EffectiveFont(area, row, col), inner, fore, flags)
            End If
        End Sub

        Private Shared Function AutoText(sv As SheetView, area As AreaKind, row As Integer, col As Integer) As String
            If area = AreaKind.RowHeader Then
                If col <> sv.HeaderColCountValue - 1 OrElse sv.RowHeader.AutoText <> HeaderAutoText.Numbers Then Return ""
                Return (row + 1).ToString()
            End If
            If row <> sv.HeaderRowCountValue - 1 Then Return ""
            Select Case sv.ColumnHeader.AutoText
                Case HeaderAutoText.Numbers : Return (col + 1).ToString()
                Case HeaderAutoText.Letters
                    Dim s = "", n = col + 1
                    While n > 0
                        s = ChrW(AscW("A"c) + (n - 1) Mod 26) & s
                        n = (n - 1) \ 26
                    End While
                    Return s
            End Select
            Return ""
        End Function
#End Region

#Region "Mouse and keys"
        Protected Overrides Sub OnMouseDown(e As MouseEventArgs)
            MyBase.OnMouseDown(e)
            Focus()
            Dim sv = ActiveSheet
            Dim row, col As Integer
            Dim hit = HitTest(e.Location, row, col)
            Select Case hit
                Case HitKind.Tab
                    CommitEdit(False)
                    RaiseEvent SheetTabClick(Me, New SheetTabClickEventArgs(row))
                    ActiveSheetIndex = row
                Case HitKind.ColumnHeader
                    CommitEdit(False)
                    RaiseEvent CellClick(Me, New CellClickEventArgs(-1, col, False, True, e.Button))
                    If e.Button = MouseButtons.Left AndAlso sv.Columns(col).AllowAutoSort Then
                        sv.AutoSortColumn(col, Not (sv.SortColumn = col AndAlso sv.SortAscending))
                        RaiseEvent EnterCell(Me, New EnterCellEventArgs(sv.ActiveRowValue, sv.ActiveColumnValue))
                    End If
                Case HitKind.RowHeader
                    CommitEdit(False)
                    RaiseEvent CellClick(Me, New CellClickEventArgs(row, -1, True, False, e.Button))
                Case HitKind.Cell
                    If editor IsNot Nothing AndAlso editSheet Is sv AndAlso editRow = row AndAlso editCol = col Then Return
                    CommitEdit(False)
                    Dim args As New CellClickEventArgs(row, col, False, False, e.Button)
                    RaiseEvent CellClick(Me, args)
                    If args.Cancel OrElse sv IsNot ActiveSheet Then Return
                    If (ModifierKeys And Keys.Shift) <> 0 Then
                        sv.SelAnchor = New Point(sv.ActiveColumnValue, sv.ActiveRowValue)
                        sv.SelEnd = New Point(col, row)
                        Invalidate()
                        Return
                    End If
                    MoveActive(sv, row, col)
                    dragging = e.Button = MouseButtons.Left
                    If e.Button = MouseButtons.Left Then ClickCell(sv, row, col, True)
            End Select
        End Sub

        Protected Overrides Sub OnMouseMove(e As MouseEventArgs)
            MyBase.OnMouseMove(e)
            If Not dragging OrElse e.Button <> MouseButtons.Left OrElse editor IsNot Nothing Then Return
            Dim sv = ActiveSheet
            Dim row, col As Integer
            If HitTest(e.Location, row, col) <> HitKind.Cell Then Return
            If row = sv.ActiveRowValue AndAlso col = sv.ActiveColumnValue Then
                sv.SelAnchor = New Point(-1, -1)
            Else
                sv.SelAnchor = New Point(sv.ActiveColumnValue, sv.ActiveRowValue)
                sv.SelEnd = New Point(col, row)
            End If
            Invalidate()
        End Sub

        Protected Overrides Sub OnMouseUp(e As MouseEventArgs)
            MyBase.OnMouseUp(e)
            dragging = False
        End Sub

        Protected Overrides Sub OnMouseDoubleClick(e As MouseEventArgs)
            MyBase.OnMouseDoubleClick(e)
            Dim sv = ActiveSheet
            Dim row, col As Integer
            Dim hit = HitTest(e.Location, row, col)
            If hit <> HitKind.Cell AndAlso hit <> HitKind.RowHeader AndAlso hit <> HitKind.ColumnHeader Then Return
            Dim args As New CellClickEventArgs(If(hit = HitKind.ColumnHeader, -1, row), If(hit = HitKind.RowHeader, -1, col), hit = HitKind.RowHeader, hit = HitKind.ColumnHeader, e.Button)
            RaiseEvent CellDoubleClick(Me, args)
            If args.Cancel OrElse hit <> HitKind.Cell OrElse sv IsNot ActiveSheet Then Return
            Dim ct = sv.EffectiveCellType(AreaKind.Data, row, col)
            If Not (TypeOf ct Is ButtonCellType OrElse TypeOf ct Is CheckBoxCellType) Then StartEdit(Nothing)
        End Sub

        Protected Overrides Sub OnMouseWheel(e As MouseEventArgs)
            MyBase.OnMouseWheel(e)
            ScrollTo(CurrentLeft, CurrentTop - Math.Sign(e.Delta) * 3)
        End Sub

        Private Function Editable(sv As SheetView, row As Integer, col As Integer) As Boolean
            Return Not (sv.Protect AndAlso sv.EffectiveLocked(AreaKind.Data, row, col))
        End Function

        ' A click (or space) on a button or check box cell presses it.
        Private Sub ClickCell(sv As SheetView, row As Integer, col As Integer, byMouse As Boolean)
            Dim ct = sv.EffectiveCellType(AreaKind.Data, row, col)
            If Not Editable(sv, row, col) Then Return
            If TypeOf ct Is ButtonCellType Then
                If DirectCast(ct, ButtonCellType).TwoState Then
                    Dim cd = sv.GetCell(AreaKind.Data, row, col, True)
                    cd.Value = Not CheckBoxCellType.Checked(cd.Value)
                    Invalidate()
                End If
                RaiseEvent ButtonClicked(Me, New EditorNotifyEventArgs(row, col))
            ElseIf TypeOf ct Is CheckBoxCellType Then
                Dim cd = sv.GetCell(AreaKind.Data, row, col, True)
                cd.Value = Not CheckBoxCellType.Checked(cd.Value)
                Invalidate()
                RaiseEvent ButtonClicked(Me, New EditorNotifyEventArgs(row, col))
                RaiseEvent Change(Me, New ChangeEventArgs(row, col))
            ElseIf TypeOf ct Is ComboBoxCellType AndAlso byMouse Then
                StartEdit(Nothing)
            End If
        End Sub

        Private Sub MoveActive(sv As SheetView, row As Integer, col As Integer)
            row = Math.Max(0, Math.Min(row, sv.RowCount - 1))
            col = Math.Max(0, Math.Min(col, sv.ColumnCount - 1))
            sv.SelAnchor = New Point(-1, -1)
            If row = sv.ActiveRowValue AndAlso col = sv.ActiveColumnValue Then Return
            sv.ActiveRowValue = row : sv.ActiveColumnValue = col
            EnsureVisible(sv, row, col)
            RaiseEvent EnterCell(Me, New EnterCellEventArgs(row, col))
        End Sub

        ' Next visible line in a direction, or the same one at the edge.
        Private Shared Function NextLine(sv As SheetView, isRow As Boolean, index As Integer, dir As Integer) As Integer
            Dim count = If(isRow, sv.RowCount, sv.ColumnCount)
            Dim i = index + dir
            While i >= 0 AndAlso i < count
                If sv.LineVisible(AreaKind.Data, isRow, i) AndAlso sv.LineSize(AreaKind.Data, isRow, i) > 0 Then Return i
                i += dir
            End While
            Return index
        End Function

        Private Sub Navigate(key As Keys)
            Dim sv = ActiveSheet
            Dim r = sv.ActiveRowValue, c = sv.ActiveColumnValue
            Select Case key
                Case Keys.Up : r = NextLine(sv, True, r, -1)
                Case Keys.Down : r = NextLine(sv, True, r, 1)
                Case Keys.Left : c = NextLine(sv, False, c, -1)
                Case Keys.Right, Keys.Tab : c = NextLine(sv, False, c, 1)
                ' The page keys move a fixed 10 rows, where Spread moves by the number of rows
                ' that fit on screen.
                Case Keys.PageDown : r = Math.Min(sv.RowCount - 1, r + 10)
                Case Keys.PageUp : r = Math.Max(0, r - 10)
                Case Keys.Home : c = 0
                Case Keys.End : c = sv.ColumnCount - 1
            End Select
            MoveActive(sv, r, c)
        End Sub

        Private Function EnterKeyMove() As Keys
            Dim a = MappedAction(Keys.Enter)
            Return If(a Is SpreadActions.MoveToNextColumn, Keys.Right, Keys.Down)
        End Function

        Protected Overrides Function IsInputKey(keyData As Keys) As Boolean
            Select Case keyData And Keys.KeyCode
                Case Keys.Up, Keys.Down, Keys.Left, Keys.Right, Keys.Enter, Keys.Tab, Keys.PageUp, Keys.PageDown, Keys.Home, Keys.End
                    Return True
            End Select
            Return MyBase.IsInputKey(keyData)
        End Function

        Protected Overrides Sub OnKeyDown(e As KeyEventArgs)
            MyBase.OnKeyDown(e)
            Dim sv = ActiveSheet
            If sv Is Nothing OrElse editor IsNot Nothing Then Return
            ' Of the input maps, only the Enter key's entry is read, and only MoveToNextColumn
            ' changes anything. The other keys keep the fixed moves below, whereas Spread looks
            ' each key up in its maps.
            Select Case e.KeyCode
                Case Keys.Up, Keys.Down, Keys.Left, Keys.Right, Keys.Tab, Keys.PageUp, Keys.PageDown, Keys.Home, Keys.End
                    Navigate(e.KeyCode) : e.Handled = True
                Case Keys.Enter
                    Navigate(EnterKeyMove()) : e.Handled = True
                Case Keys.F2
                    StartEdit(Nothing) : e.Handled = True
                Case Keys.Space
                    Dim ct = sv.EffectiveCellType(AreaKind.Data, sv.ActiveRowValue, sv.ActiveColumnValue)
                    If TypeOf ct Is ButtonCellType OrElse TypeOf ct Is CheckBoxCellType Then
                        ClickCell(sv, sv.ActiveRowValue, sv.ActiveColumnValue, False)
                        e.Handled = True : e.SuppressKeyPress = True
                    End If
            End Select
        End Sub

        Protected Overrides Sub OnKeyPress(e As KeyPressEventArgs)
            MyBase.OnKeyPress(e)
            If editor IsNot Nothing OrElse Char.IsControl(e.KeyChar) Then Return
            StartEdit(e.KeyChar.ToString())
            e.Handled = True
        End Sub

        Protected Overrides Sub OnGotFocus(e As EventArgs)
            MyBase.OnGotFocus(e)
            Invalidate()
        End Sub

        Protected Overrides Sub OnLostFocus(e As EventArgs)
            MyBase.OnLostFocus(e)
            Invalidate()
        End Sub
#End Region

#Region "Editing"
        ' Opens the editor of the active cell's type; typed is the first key pressed, if any.
        Private Sub StartEdit(typed As String)
            Dim sv = ActiveSheet
            If sv Is Nothing OrElse editor IsNot Nothing Then Return
            Dim row = sv.ActiveRowValue, col = sv.ActiveColumnValue
            If Not Editable(sv, row, col) Then Return
            Dim ct = sv.EffectiveCellType(AreaKind.Data, row, col)
            If TypeOf ct Is ButtonCellType OrElse TypeOf ct Is CheckBoxCellType Then Return
            EnsureVisible(sv, row, col)
            Dim rect = CellRect(sv, row, col)
            If rect.IsEmpty Then Return
            editSheet = sv : editRow = row : editCol = col
            RaiseEvent EditModeOn(Me, EventArgs.Empty)
            If sv IsNot ActiveSheet OrElse editSheet Is Nothing Then Return
            Dim font = sv.EffectiveFont(AreaKind.Data, row, col)
            Dim combo = TryCast(ct, ComboBoxCellType)
            If combo IsNot Nothing Then
                Dim cb As New EditCombo With {.Font = font, .DropDownStyle = If(combo.Editable, ComboBoxStyle.DropDown, ComboBoxStyle.DropDownList), .MaxDropDownItems = Math.Max(1, combo.MaxDrop)}
                If combo.Items IsNot Nothing Then cb.Items.AddRange(combo.Items)
                cb.SelectedIndex = cb.Items.IndexOf(sv.FormatCell(AreaKind.Data, row, col))
                If typed IsNot Nothing AndAlso combo.Editable Then cb.Text = typed
                AddHandler cb.SelectionChangeCommitted, Sub(s, e) If Not cb.DroppedDown Then CommitEdit(False)
                AddHandler cb.DropDownClosed, Sub(s, e) BeginInvoke(New Action(Sub() If editor Is cb Then CommitEdit(False)))
                editor = cb
            Else
                Dim tb As New EditBox With {.Font = font, .BorderStyle = Windows.Forms.BorderStyle.None}
                tb.Text = If(typed, sv.FormatCell(AreaKind.Data, row, col))
                Select Case sv.EffectiveHAlign(AreaKind.Data, row, col)
                    Case CellHorizontalAlignment.Right : tb.TextAlign = HorizontalAlignment.Right
                    Case CellHorizontalAlignment.Center : tb.TextAlign = HorizontalAlignment.Center
                End Select
                editor = tb
            End If
            editor.Bounds = If(TypeOf editor Is TextBox, Rectangle.Inflate(rect, -2, -3), rect)
            AddHandler editor.KeyDown, AddressOf EditorKeyDown
            AddHandler editor.Leave, Sub(s, e) If editor Is s Then CommitEdit(False)
            Controls.Add(editor)
            editor.Focus()
            Dim tbox = TryCast(editor, TextBox)
            ' Typing replaces the text; otherwise EditModeReplace selects it all, or the caret goes to the end.
            If tbox IsNot Nothing AndAlso typed Is Nothing AndAlso EditModeReplace Then tbox.SelectAll() Else If tbox IsNot Nothing Then tbox.SelectionStart = tbox.TextLength
            If combo IsNot Nothing AndAlso typed Is Nothing Then DirectCast(editor, ComboBox).DroppedDown = True
        End Sub

        Private Sub EditorKeyDown(sender As Object, e As KeyEventArgs)
            Select Case e.KeyCode
                Case Keys.Escape
                    CancelEdit() : e.Handled = True : e.SuppressKeyPress = True
                Case Keys.Enter, Keys.Tab
                    e.Handled = True : e.SuppressKeyPress = True
                    CommitEdit(True, If(e.KeyCode = Keys.Tab, Keys.Right, EnterKeyMove()))
                Case Keys.Up, Keys.Down
                    If TypeOf sender Is TextBox Then
                        e.Handled = True
                        CommitEdit(True, e.KeyCode)
                    End If
            End Select
        End Sub

        Private Sub CloseEditor()
            Dim ed = editor
            editor = Nothing
            editSheet = Nothing
            If ed IsNot Nothing Then
                Controls.Remove(ed)
                ed.Dispose()
            End If
        End Sub

        Private Sub CancelEdit()
            If editor Is Nothing Then Return
            CloseEditor()
            RaiseEvent EditModeOff(Me, EventArgs.Empty)
            Invalidate()
        End Sub

        ' Puts the editor's text into the cell (through its cell type), then raises EditModeOff and,
        ' when the value changed, Change. With a move key the active cell then moves, unless a handler
        ' has moved it already.
        Private Sub CommitEdit(refocus As Boolean, Optional moveKey As Keys = Keys.None)
            If editor Is Nothing Then Return
            Dim sv = editSheet, row = editRow, col = editCol
            Dim text = editor.Text
            Dim oldValue = sv.GetCell(AreaKind.Data, row, col, False)?.Value
            Dim oldText = sv.FormatCell(AreaKind.Data, row, col)
            Dim hadFocus = editor.Focused
            CloseEditor()
            Dim changed = False
            If text <> oldText Then
                If sv.ParseInto(AreaKind.Data, row, col, text, True) Then
                    Dim nv = sv.GetCell(AreaKind.Data, row, col, False)?.Value
                    changed = Not Object.Equals(nv, oldValue)
                Else
                    System.Media.SystemSounds.Beep.Play()
                End If
            End If
            If refocus OrElse hadFocus Then Focus()
            RaiseEvent EditModeOff(Me, EventArgs.Empty)
            If changed Then RaiseEvent Change(Me, New ChangeEventArgs(row, col))
            If moveKey <> Keys.None AndAlso sv Is ActiveSheet AndAlso sv.ActiveRowValue = row AndAlso sv.ActiveColumnValue = col Then Navigate(moveKey)
            Invalidate()
        End Sub
#End Region

    End Class

    ' Editors keep Enter, Tab and Escape from the form's accept and cancel buttons.
    Friend Class EditBox
        Inherits TextBox
        Protected Overrides Function IsInputKey(keyData As Keys) As Boolean
            Return keyData = Keys.Enter OrElse keyData = Keys.Tab OrElse keyData = Keys.Escape OrElse MyBase.IsInputKey(keyData)
        End Function
    End Class

    Friend Class EditCombo
        Inherits ComboBox
        Protected Overrides Function IsInputKey(keyData As Keys) As Boolean
            Return keyData = Keys.Enter OrElse keyData = Keys.Tab OrElse keyData = Keys.Escape OrElse MyBase.IsInputKey(keyData)
        End Function
    End Class

End Namespace
