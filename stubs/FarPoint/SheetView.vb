' Stand-in for FarPoint Spread for WinForms: the sheet model (rows, columns, headers, cells, sorting),
' written from this program's calls.
Imports System.ComponentModel
Imports FarPoint.Win.Spread.CellType

Namespace FarPoint.Win.Spread

    Friend Enum AreaKind
        Data
        RowHeader
        ColumnHeader
    End Enum

    ' One row or column: its own settings plus, for rows, the cells it holds.
    Friend Class LineInfo
        Public Tag As Object
        Public Visible As Boolean = True
        Public Locked As Boolean?
        Public CellType As ICellType
        Public Font As Font
        Public BackColor As Color = Color.Empty
        Public ForeColor As Color = Color.Empty
        Public HAlign As CellHorizontalAlignment = CellHorizontalAlignment.General
        Public VAlign As CellVerticalAlignment = CellVerticalAlignment.General
        Public Size As Single = -1
        Public Resizable As Boolean = True
        Public AllowAutoSort As Boolean
        Public ShowSortIndicator As Boolean = True
        Public VisualStyles As VisualStyles
        Public ReadOnly Cells As New Dictionary(Of Integer, CellData)
        Public ReadOnly HeaderCells As New Dictionary(Of Integer, CellData)
    End Class

    Friend Class CellData
        Public Value As Object
        Public CellType As ICellType
        Public Locked As Boolean?
        Public Font As Font
        Public BackColor As Color = Color.Empty
        Public ForeColor As Color = Color.Empty
        Public HAlign As CellHorizontalAlignment = CellHorizontalAlignment.General
        Public VAlign As CellVerticalAlignment = CellVerticalAlignment.General
        Public Tag As Object
        Public RowSpan As Integer = 1
        Public ColumnSpan As Integer = 1
        Public Padding As CellPadding
        Public TextIndent As Integer
        Public CanFocus As Boolean = True
    End Class

    Public Class SheetView
        Implements ISupportInitialize

        Friend Owner As FpSpread
        Friend RowList As List(Of LineInfo)
        Friend ColList As List(Of LineInfo)
        Friend HeaderRowList As List(Of LineInfo)
        Friend HeaderColList As List(Of LineInfo)
        Friend DefaultRow, DefaultCol, DefaultHeaderRow, DefaultHeaderCol As LineInfo
        Friend RowCountValue, ColumnCountValue, HeaderRowCountValue, HeaderColCountValue As Integer
        Friend ActiveRowValue, ActiveColumnValue As Integer
        Friend SelAnchor As Point = New Point(-1, -1), SelEnd As Point
        Friend SortColumn As Integer = -1, SortAscending As Boolean = True

        Public Sub New()
            Reset()
        End Sub

        Public Sub Reset()
            RowList = New List(Of LineInfo) : ColList = New List(Of LineInfo)
            HeaderRowList = New List(Of LineInfo) : HeaderColList = New List(Of LineInfo)
            DefaultRow = New LineInfo : DefaultCol = New LineInfo : DefaultHeaderRow = New LineInfo : DefaultHeaderCol = New LineInfo
            RowCountValue = 500 : ColumnCountValue = 500 : HeaderRowCountValue = 1 : HeaderColCountValue = 1
            ActiveRowValue = 0 : ActiveColumnValue = 0
            RowHeader = New RowHeader(Me)
            ColumnHeader = New SheetColumnHeader(Me)
            ColumnFooter = New ColumnFooter(Me)
            FilterBar = New FilterBar
            AlternatingRows = New AlternatingRows
            SheetCornerStyle = New StyleInfo : ColumnFooterSheetCornerStyle = New StyleInfo : FilterBarHeaderStyle = New StyleInfo
            Models = New SheetViewModels
            Protect = True
            LockForeColor = Color.Empty
            GrayAreaBackColor = SystemColors.ControlDark
            PrintInfo = New PrintInfo
            Touch()
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            Touch()
        End Sub

        Friend Sub Touch()
            If Owner IsNot Nothing Then Owner.Invalidate()
        End Sub

#Region "Lines and cells"
        Friend Function RowLines(a As AreaKind) As List(Of LineInfo)
            Return If(a = AreaKind.ColumnHeader, HeaderRowList, RowList)
        End Function

        Friend Function ColLines(a As AreaKind) As List(Of LineInfo)
            Return If(a = AreaKind.RowHeader, HeaderColList, ColList)
        End Function

        Friend Function DefaultLine(a As AreaKind, isRow As Boolean) As LineInfo
            If isRow Then Return If(a = AreaKind.ColumnHeader, DefaultHeaderRow, DefaultRow)
            Return If(a = AreaKind.RowHeader, DefaultHeaderCol, DefaultCol)
        End Function

        Friend Shared Function Line(list As List(Of LineInfo), index As Integer) As LineInfo
            While list.Count <= index
                list.Add(New LineInfo)
            End While
            Return list(index)
        End Function

        Friend Shared Function PeekLine(list As List(Of LineInfo), index As Integer) As LineInfo
            Return If(index >= 0 AndAlso index < list.Count, list(index), Nothing)
        End Function

        Friend Function GetCell(a As AreaKind, row As Integer, col As Integer, create As Boolean) As CellData
            If row < 0 OrElse col < 0 Then Return Nothing
            Dim rl = If(create, Line(RowLines(a), row), PeekLine(RowLines(a), row))
            If rl Is Nothing Then Return Nothing
            Dim store = If(a = AreaKind.RowHeader, rl.HeaderCells, rl.Cells)
            Dim cd As CellData = Nothing
            If Not store.TryGetValue(col, cd) AndAlso create Then
                cd = New CellData
                store(col) = cd
            End If
            Return cd
        End Function

        Friend Function CountOf(a As AreaKind, isRow As Boolean) As Integer
            If isRow Then Return If(a = AreaKind.ColumnHeader, HeaderRowCountValue, RowCountValue)
            Return If(a = AreaKind.RowHeader, HeaderColCountValue, ColumnCountValue)
        End Function

        Friend Sub SetCount(a As AreaKind, isRow As Boolean, n As Integer)
            n = Math.Max(0, n)
            Dim list = If(isRow, RowLines(a), ColLines(a))
            If list.Count > n Then list.RemoveRange(n, list.Count - n)
            If isRow Then
                If a = AreaKind.ColumnHeader Then HeaderRowCountValue = n Else RowCountValue = n
            Else
                ' Cells beyond the new column count go with their columns.
                Dim drop = Sub(d As Dictionary(Of Integer, CellData))
                               For Each k In d.Keys.Where(Function(x) x >= n).ToList()
                                   d.Remove(k)
                               Next
                           End Sub
                If a = AreaKind.RowHeader Then
                    HeaderColCountValue = n
                    RowList.ForEach(Sub(r) drop(r.HeaderCells))
                Else
                    ColumnCountValue = n
                    RowList.ForEach(Sub(r) drop(r.Cells))
                    HeaderRowList.ForEach(Sub(r) drop(r.Cells))
                End If
            End If
            If a <> AreaKind.ColumnHeader AndAlso isRow AndAlso ActiveRowValue >= n Then ActiveRowValue = Math.Max(0, n - 1)
            If a = AreaKind.Data AndAlso Not isRow AndAlso ActiveColumnValue >= n Then ActiveColumnValue = Math.Max(0, n - 1)
            Touch()
        End Sub

        Friend Sub InsertRows(index As Integer, count As Integer)
            If index > 0 Then Line(RowList, index - 1)
            For i = 1 To count
                RowList.Insert(index, New LineInfo)
            Next
            RowCountValue += count
            Touch()
        End Sub

        ' A header shares its rows (row header) or columns (column header) with the data area; the
        ' data lines' cell type and lock do not reach the header cells.
        Private Function OwnRow(a As AreaKind, row As Integer) As LineInfo
            Return If(a = AreaKind.RowHeader, Nothing, PeekLine(RowLines(a), row))
        End Function

        Private Function OwnCol(a As AreaKind, col As Integer) As LineInfo
            Return If(a = AreaKind.ColumnHeader, Nothing, PeekLine(ColLines(a), col))
        End Function

        ' Cell type, lock and style settings, cell first, then row, then column.
        Friend Function EffectiveCellType(a As AreaKind, row As Integer, col As Integer) As ICellType
            Dim cd = GetCell(a, row, col, False)
            If cd IsNot Nothing AndAlso cd.CellType IsNot Nothing Then Return cd.CellType
            Dim rl = OwnRow(a, row)
            If rl IsNot Nothing AndAlso rl.CellType IsNot Nothing Then Return rl.CellType
            Dim cl = OwnCol(a, col)
            If cl IsNot Nothing AndAlso cl.CellType IsNot Nothing Then Return cl.CellType
            Return Nothing
        End Function

        Friend Function EffectiveLocked(a As AreaKind, row As Integer, col As Integer) As Boolean
            Dim cd = GetCell(a, row, col, False)
            If cd IsNot Nothing AndAlso cd.Locked.HasValue Then Return cd.Locked.Value
            Dim rl = OwnRow(a, row)
            If rl IsNot Nothing AndAlso rl.Locked.HasValue Then Return rl.Locked.Value
            Dim cl = OwnCol(a, col)
            If cl IsNot Nothing AndAlso cl.Locked.HasValue Then Return cl.Locked.Value
            Return False
        End Function

        Friend Function EffectiveFont(a As AreaKind, row As Integer, col As Integer) As Font
            Dim cd = GetCell(a, row, col, False)
            If cd IsNot Nothing AndAlso cd.Font IsNot Nothing Then Return cd.Font
            Dim rl = PeekLine(RowLines(a), row)
            If rl IsNot Nothing AndAlso rl.Font IsNot Nothing Then Return rl.Font
            Dim cl = PeekLine(ColLines(a), col)
            If cl IsNot Nothing AndAlso cl.Font IsNot Nothing Then Return cl.Font
            If Owner IsNot Nothing Then Return Owner.Font
            Return Control.DefaultFont
        End Function

        Friend Function EffectiveColor(a As AreaKind, row As Integer, col As Integer, back As Boolean) As Color
            Dim cd = GetCell(a, row, col, False)
            If cd IsNot Nothing AndAlso Not If(back, cd.BackColor, cd.ForeColor).IsEmpty Then Return If(back, cd.BackColor, cd.ForeColor)
            Dim rl = PeekLine(RowLines(a), row)
            If rl IsNot Nothing AndAlso Not If(back, rl.BackColor, rl.ForeColor).IsEmpty Then Return If(back, rl.BackColor, rl.ForeColor)
            Dim cl = PeekLine(ColLines(a), col)
            If cl IsNot Nothing AndAlso Not If(back, cl.BackColor, cl.ForeColor).IsEmpty Then Return If(back, cl.BackColor, cl.ForeColor)
            Return Color.Empty
        End Function

        Friend Function EffectiveHAlign(a As AreaKind, row As Integer, col As Integer) As CellHorizontalAlignment
            Dim cd = GetCell(a, row, col, False)
            If cd IsNot Nothing AndAlso cd.HAlign <> CellHorizontalAlignment.General Then Return cd.HAlign
            Dim rl = PeekLine(RowLines(a), row)
            If rl IsNot Nothing AndAlso rl.HAlign <> CellHorizontalAlignment.General Then Return rl.HAlign
            Dim cl = PeekLine(ColLines(a), col)
            If cl IsNot Nothing AndAlso cl.HAlign <> CellHorizontalAlignment.General Then Return cl.HAlign
            Dim ct = TryCast(EffectiveCellType(a, row, col), BaseCellType)
            Dim eb = TryCast(ct, EditBaseCellType)
            If eb IsNot Nothing AndAlso eb.HorizontalAlignment <> CellHorizontalAlignment.General Then Return eb.HorizontalAlignment
            If ct IsNot Nothing Then Return ct.DefaultAlignment
            If a <> AreaKind.Data Then Return CellHorizontalAlignment.Center
            Dim v = If(cd Is Nothing, Nothing, cd.Value)
            Return If(v IsNot Nothing AndAlso Not TypeOf v Is String AndAlso IsNumeric(v), CellHorizontalAlignment.Right, CellHorizontalAlignment.Left)
        End Function

        Friend Function EffectiveVAlign(a As AreaKind, row As Integer, col As Integer) As CellVerticalAlignment
            Dim cd = GetCell(a, row, col, False)
            If cd IsNot Nothing AndAlso cd.VAlign <> CellVerticalAlignment.General Then Return cd.VAlign
            Dim rl = PeekLine(RowLines(a), row)
            If rl IsNot Nothing AndAlso rl.VAlign <> CellVerticalAlignment.General Then Return rl.VAlign
            Dim cl = PeekLine(ColLines(a), col)
            If cl IsNot Nothing AndAlso cl.VAlign <> CellVerticalAlignment.General Then Return cl.VAlign
            Return CellVerticalAlignment.Center
        End Function

        Friend Function FormatCell(a As AreaKind, row As Integer, col As Integer) As String
            Dim cd = GetCell(a, row, col, False)
            Dim v = If(cd Is Nothing, Nothing, cd.Value)
            Dim ct = TryCast(EffectiveCellType(a, row, col), BaseCellType)
            If ct Is Nothing Then
                If v Is Nothing OrElse IsDBNull(v) Then Return ""
                If TypeOf v Is Date Then Return CDate(v).ToShortDateString()
                Return Convert.ToString(v, Globalization.CultureInfo.CurrentCulture)
            End If
            Return ct.Format(v)
        End Function

        ' Sets a cell from typed text through its cell type; False when the type rejects the text.
        Friend Function ParseInto(a As AreaKind, row As Integer, col As Integer, text As String, strict As Boolean) As Boolean
            Dim ct = TryCast(EffectiveCellType(a, row, col), BaseCellType)
            Dim v As Object = text
            If ct IsNot Nothing AndAlso Not ct.TryParse(text, v) Then
                If strict Then Return False
                v = text
            End If
            Dim cd = GetCell(a, row, col, True)
            If cd IsNot Nothing Then cd.Value = v
            Touch()
            Return True
        End Function

        Friend Function LineSize(a As AreaKind, isRow As Boolean, index As Integer) As Single
            Dim l = PeekLine(If(isRow, RowLines(a), ColLines(a)), index)
            If l IsNot Nothing AndAlso l.Size >= 0 Then Return l.Size
            Dim d = DefaultLine(a, isRow)
            If d.Size >= 0 Then Return d.Size
            If isRow Then Return 20
            Return If(a = AreaKind.RowHeader, 40, 60)
        End Function

        Friend Function LineVisible(a As AreaKind, isRow As Boolean, index As Integer) As Boolean
            Dim l = PeekLine(If(isRow, RowLines(a), ColLines(a)), index)
            Return l Is Nothing OrElse l.Visible
        End Function

        Friend Function PreferredWidth(a As AreaKind, col As Integer, withHeader As Boolean) As Single
            Dim w As Single = 0
            For r = 0 To Math.Min(RowLines(a).Count, CountOf(a, True)) - 1
                Dim cd = GetCell(a, r, col, False)
                If cd Is Nothing OrElse cd.ColumnSpan > 1 Then Continue For
                Dim t = FormatCell(a, r, col)
                If t <> "" Then w = Math.Max(w, TextRenderer.MeasureText(t, EffectiveFont(a, r, col)).Width + 6)
            Next
            If withHeader AndAlso a = AreaKind.Data Then w = Math.Max(w, PreferredWidth(AreaKind.ColumnHeader, col, False))
            Return w
        End Function
#End Region

#Region "Members the program uses"
        Public Property SheetName As String = "Sheet1"
        Public Property Tag As Object
        Public Property Protect As Boolean
        Public Property LockForeColor As Color
        Public Property GrayAreaBackColor As Color
        Public Property PrintInfo As PrintInfo
        Public Property ActiveSkin As SheetSkin
        Public Property ReferenceStyle As Model.ReferenceStyle
        Public Property SelectionPolicy As Model.SelectionPolicy
        Public Property FrozenColumnCount As Integer
        Public Property FrozenRowCount As Integer
        Public Property AlternatingRows As AlternatingRows
        Public Property SheetCornerStyle As StyleInfo
        Public Property ColumnFooterSheetCornerStyle As StyleInfo
        Public Property FilterBarHeaderStyle As StyleInfo
        Public Property ColumnFooter As ColumnFooter
        Public Property FilterBar As FilterBar
        Public Property Models As SheetViewModels
        Public Property RowHeader As RowHeader
        Public Property ColumnHeader As SheetColumnHeader

        Public Property RowHeaderVisible As Boolean
            Get
                Return RowHeader.Visible
            End Get
            Set(value As Boolean)
                RowHeader.Visible = value
            End Set
        End Property

        Public Property ColumnHeaderVisible As Boolean
            Get
                Return ColumnHeader.Visible
            End Get
            Set(value As Boolean)
                ColumnHeader.Visible = value
            End Set
        End Property

        Public Property RowHeaderAutoText As HeaderAutoText
            Get
                Return RowHeader.AutoText
            End Get
            Set(value As HeaderAutoText)
                RowHeader.AutoText = value
            End Set
        End Property

        Public Property ColumnHeaderAutoText As HeaderAutoText
            Get
                Return ColumnHeader.AutoText
            End Get
            Set(value As HeaderAutoText)
                ColumnHeader.AutoText = value
            End Set
        End Property

        Public Property RowCount As Integer
            Get
                Return RowCountValue
            End Get
            Set(value As Integer)
                SetCount(AreaKind.Data, True, value)
            End Set
        End Property

        Public Property ColumnCount As Integer
            Get
                Return ColumnCountValue
            End Get
            Set(value As Integer)
                SetCount(AreaKind.Data, False, value)
            End Set
        End Property

        Public ReadOnly Property Cells As SheetCells
            Get
                Return New SheetCells(Me, AreaKind.Data)
            End Get
        End Property

        Public ReadOnly Property Rows As SheetRows
            Get
                Return New SheetRows(Me, AreaKind.Data)
            End Get
        End Property

        Public ReadOnly Property Columns As SheetColumns
            Get
                Return New SheetColumns(Me, AreaKind.Data)
            End Get
        End Property

        Public ReadOnly Property ActiveRowIndex As Integer
            Get
                Return ActiveRowValue
            End Get
        End Property

        Public ReadOnly Property ActiveColumnIndex As Integer
            Get
                Return ActiveColumnValue
            End Get
        End Property

        Public ReadOnly Property ActiveCell As Cell
            Get
                Return New Cell(Me, AreaKind.Data, ActiveRowValue, ActiveColumnValue, ActiveRowValue, ActiveColumnValue)
            End Get
        End Property

        Public ReadOnly Property ActiveRow As Row
            Get
                Return New Row(Me, AreaKind.Data, ActiveRowValue, ActiveRowValue)
            End Get
        End Property

        Public ReadOnly Property ActiveColumn As Column
            Get
                Return New Column(Me, AreaKind.Data, ActiveColumnValue, ActiveColumnValue)
            End Get
        End Property

        Public Sub SetActiveCell(row As Integer, column As Integer)
            ActiveRowValue = Math.Max(0, row)
            ActiveColumnValue = Math.Max(0, column)
            SelAnchor = New Point(-1, -1)
            If Owner IsNot Nothing Then Owner.ActiveCellMoved(Me)
            Touch()
        End Sub

        ' The user's block selection, or the active cell when there is none.
        Public Function GetSelection(index As Integer) As Model.CellRange
            If index <> 0 OrElse RowCountValue = 0 OrElse ColumnCountValue = 0 Then Return Nothing
            If SelAnchor.X < 0 Then Return New Model.CellRange(ActiveRowValue, ActiveColumnValue, 1, 1)
            Dim r = Math.Min(SelAnchor.Y, SelEnd.Y), c = Math.Min(SelAnchor.X, SelEnd.X)
            Return New Model.CellRange(r, c, Math.Abs(SelAnchor.Y - SelEnd.Y) + 1, Math.Abs(SelAnchor.X - SelEnd.X) + 1)
        End Function

        ' Clears values and, unless dataOnly, the cell settings of a block given by counts.
        Public Sub ClearRange(row As Integer, column As Integer, rowCount As Integer, columnCount As Integer, Optional dataOnly As Boolean = False)
            For r = Math.Max(0, row) To Math.Min(row + rowCount, RowList.Count) - 1
                For c = Math.Max(0, column) To column + columnCount - 1
                    Dim cd = GetCell(AreaKind.Data, r, c, False)
                    If cd Is Nothing Then Continue For
                    If dataOnly Then cd.Value = Nothing Else RowList(r).Cells.Remove(c)
                Next
            Next
            Touch()
        End Sub

        Public Sub SetColumnWidth(column As Integer, width As Integer)
            Columns(column).Width = width
        End Sub

        Public Sub SetMultipleColumnWidths(column As Integer, count As Integer, width As Integer)
            If count > 0 Then Columns(column, column + count - 1).Width = width
        End Sub

        Public Sub SetColumnAllowAutoSort(column As Integer, value As Boolean)
            Columns(column).AllowAutoSort = value
        End Sub

        Public Function GetPreferredColumnWidth(column As Integer) As Single
            Return PreferredWidth(AreaKind.Data, column, True)
        End Function

        Public Function GetPreferredColumnWidth(column As Integer, ignoreHeaders As Boolean) As Single
            Return PreferredWidth(AreaKind.Data, column, Not ignoreHeaders)
        End Function

        Public Function GetPreferredColumnWidth(column As Integer, ignoreHeaders As Boolean, ignoreSpans As Boolean, ignoreHidden As Boolean) As Single
            ' This stub ignores the ignoreSpans and ignoreHidden arguments and always skips
            ' spanned cells, whereas FarPoint uses both flags to decide whether spanned cells and
            ' hidden rows are measured.
            Return PreferredWidth(AreaKind.Data, column, Not ignoreHeaders)
        End Function

        ' Reorders the rows (with everything they hold, tags included) by the values in one column.
        Public Sub AutoSortColumn(column As Integer, ascending As Boolean)
            Dim args As New AutoSortingColumnEventArgs(column, ascending)
            If Owner IsNot Nothing Then Owner.RaiseAutoSorting(args)
            If args.Cancel Then Return
            Dim n = Math.Min(RowCountValue, RowList.Count)
            Dim active = PeekLine(RowList, ActiveRowValue)
            Dim keyed = RowList.Take(n).Select(Function(l, i) New With {.Line = l, .Index = i, .Key = SortKey(l, column)}).ToList()
            keyed.Sort(Function(x, y)
                           Dim k = CompareKeys(x.Key, y.Key, ascending)
                           Return If(k <> 0, k, x.Index.CompareTo(y.Index))
                       End Function)
            For i = 0 To n - 1
                RowList(i) = keyed(i).Line
            Next
            If active IsNot Nothing Then ActiveRowValue = RowList.IndexOf(active)
            SortColumn = column : SortAscending = ascending
            Touch()
            If Owner IsNot Nothing Then Owner.RaiseAutoSorted(New AutoSortedColumnEventArgs(column, ascending))
        End Sub

        Private Shared Function SortKey(l As LineInfo, column As Integer) As Object
            Dim cd As CellData = Nothing
            If Not l.Cells.TryGetValue(column, cd) OrElse cd.Value Is Nothing OrElse IsDBNull(cd.Value) OrElse cd.Value.ToString() = "" Then Return Nothing
            If TypeOf cd.Value Is Date Then Return cd.Value
            If IsNumeric(cd.Value) Then Return CDbl(cd.Value)
            Return cd.Value.ToString()
        End Function

        ' Blanks always sort last; otherwise numbers, then dates, then text.
        Private Shared Function CompareKeys(a As Object, b As Object, ascending As Boolean) As Integer
            If a Is Nothing OrElse b Is Nothing Then Return If(a Is Nothing, 1, 0) - If(b Is Nothing, 1, 0)
            Dim kind = Function(o As Object) If(TypeOf o Is Double, 0, If(TypeOf o Is Date, 1, 2))
            Dim r = kind(a).CompareTo(kind(b))
            If r = 0 Then r = If(TypeOf a Is String, String.Compare(CStr(a), CStr(b), StringComparison.CurrentCultureIgnoreCase), Comparer.Default.Compare(a, b))
            Return If(ascending, r, -r)
        End Function
#End Region

    End Class

    Public Class SheetViewModels
        Public Property Data As Object
    End Class

    ' Never shown; its settings only keep their values.
    Public Class ColumnFooter
        Public ReadOnly Property Columns As SheetColumns
        Public ReadOnly Property Rows As SheetRows
        Public Property DefaultStyle As New StyleInfo
        Friend Sub New(sheet As SheetView)
            Columns = New SheetColumns(sheet, AreaKind.Data)
            Rows = New SheetRows(sheet, AreaKind.ColumnHeader)
        End Sub
    End Class

    Public Class FilterBar
        Public Property DefaultStyle As New StyleInfo
    End Class

    Public Class RowHeader
        Private ReadOnly sheet As SheetView
        Public Property Visible As Boolean = True
        Public Property AutoText As HeaderAutoText = HeaderAutoText.Numbers
        Public Property DefaultStyle As New StyleInfo

        Friend Sub New(sheet As SheetView)
            Me.sheet = sheet
        End Sub

        Public Property ColumnCount As Integer
            Get
                Return sheet.HeaderColCountValue
            End Get
            Set(value As Integer)
                sheet.SetCount(AreaKind.RowHeader, False, value)
            End Set
        End Property

        Public ReadOnly Property Cells As SheetCells
            Get
                Return New SheetCells(sheet, AreaKind.RowHeader)
            End Get
        End Property

        Public ReadOnly Property Rows As SheetRows
            Get
                Return New SheetRows(sheet, AreaKind.RowHeader)
            End Get
        End Property

        Public ReadOnly Property Columns As SheetColumns
            Get
                Return New SheetColumns(sheet, AreaKind.RowHeader)
            End Get
        End Property
    End Class

    Public Class SheetColumnHeader
        Private ReadOnly sheet As SheetView
        Public Property Visible As Boolean = True
        Public Property AutoText As HeaderAutoText = HeaderAutoText.Letters
        Public Property DefaultStyle As New StyleInfo

        Friend Sub New(sheet As SheetView)
            Me.sheet = sheet
        End Sub

        Public Property RowCount As Integer
            Get
                Return sheet.HeaderRowCountValue
            End Get
            Set(value As Integer)
                sheet.SetCount(AreaKind.ColumnHeader, True, value)
            End Set
        End Property

        Public ReadOnly Property Cells As SheetCells
            Get
                Return New SheetCells(sheet, AreaKind.ColumnHeader)
            End Get
        End Property

        Public ReadOnly Property Rows As SheetRows
            Get
                Return New SheetRows(sheet, AreaKind.ColumnHeader)
            End Get
        End Property

        Public ReadOnly Property Columns As SheetColumns
            Get
                Return New SheetColumns(sheet, AreaKind.ColumnHeader)
            End Get
        End Property
    End Class

    Public Class SheetViewCollection
        Implements IEnumerable(Of SheetView)

        Private ReadOnly owner As FpSpread
        Friend ReadOnly List As New List(Of SheetView)

        Friend Sub New(owner As FpSpread)
            Me.owner = owner
        End Sub

        Public ReadOnly Property Count As Integer
            Get
                Return List.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(index As Integer) As SheetView
            Get
                Return List(index)
            End Get
        End Property

        Default Public ReadOnly Property Item(name As String) As SheetView
            Get
                Return Find(name)
            End Get
        End Property

        Public Function Find(name As String) As SheetView
            Return List.FirstOrDefault(Function(s) String.Equals(s.SheetName, name, StringComparison.OrdinalIgnoreCase))
        End Function

        Public Sub Add(sheet As SheetView)
            sheet.Owner = owner
            List.Add(sheet)
            owner.SheetsChanged()
        End Sub

        Public Sub AddRange(sheets As SheetView())
            For Each s In sheets
                Add(s)
            Next
        End Sub

        Friend Sub Clear()
            List.ForEach(Sub(s) s.Owner = Nothing)
            List.Clear()
        End Sub

        Public Function GetEnumerator() As IEnumerator(Of SheetView) Implements IEnumerable(Of SheetView).GetEnumerator
            Return List.ToList().GetEnumerator()
        End Function

        Private Function GetEnumerator1() As IEnumerator Implements IEnumerable.GetEnumerator
            Return GetEnumerator()
        End Function
    End Class

End Namespace
