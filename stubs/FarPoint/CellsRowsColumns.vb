' Stand-in for FarPoint Spread for WinForms: Cell, Row and Column views and their collections,
' written from this program's calls. A view names a block of a sheet; setting a property sets it on
' every cell or line of the block, reading it reads the first.
Imports FarPoint.Win.Spread.CellType

Namespace FarPoint.Win.Spread

    Public Class Cell
        Private ReadOnly sheet As SheetView
        Private ReadOnly area As AreaKind
        Private ReadOnly r1, c1, r2, c2 As Integer

        Friend Sub New(sheet As SheetView, area As AreaKind, r1 As Integer, c1 As Integer, r2 As Integer, c2 As Integer)
            Me.sheet = sheet : Me.area = area
            Me.r1 = r1 : Me.r2 = r2 : Me.c1 = c1 : Me.c2 = c2
        End Sub

        Private Sub Apply(action As Action(Of CellData))
            For r = r1 To r2
                For c = c1 To c2
                    Dim d = sheet.GetCell(area, r, c, True)
                    If d IsNot Nothing Then action(d)
                Next
            Next
            sheet.Touch()
        End Sub

        Private ReadOnly Property First As CellData
            Get
                Return sheet.GetCell(area, r1, c1, False)
            End Get
        End Property

        Public Property Value As Object
            Get
                Return First?.Value
            End Get
            Set(value As Object)
                Apply(Sub(d) d.Value = value)
            End Set
        End Property

        Public Property Text As String
            Get
                Return sheet.FormatCell(area, r1, c1)
            End Get
            Set(value As String)
                For r = r1 To r2
                    For c = c1 To c2
                        sheet.ParseInto(area, r, c, value, False)
                    Next
                Next
            End Set
        End Property

        Public Property CellType As ICellType
            Get
                Return sheet.EffectiveCellType(area, r1, c1)
            End Get
            Set(value As ICellType)
                Apply(Sub(d) d.CellType = value)
            End Set
        End Property

        Public Property Locked As Boolean
            Get
                Return sheet.EffectiveLocked(area, r1, c1)
            End Get
            Set(value As Boolean)
                Apply(Sub(d) d.Locked = value)
            End Set
        End Property

        Public Property Tag As Object
            Get
                Return First?.Tag
            End Get
            Set(value As Object)
                Apply(Sub(d) d.Tag = value)
            End Set
        End Property

        Public Property Font As Font
            Get
                Return sheet.EffectiveFont(area, r1, c1)
            End Get
            Set(value As Font)
                Apply(Sub(d) d.Font = value)
            End Set
        End Property

        Public Property BackColor As Color
            Get
                Return sheet.EffectiveColor(area, r1, c1, True)
            End Get
            Set(value As Color)
                Apply(Sub(d) d.BackColor = value)
            End Set
        End Property

        Public Property ForeColor As Color
            Get
                Return sheet.EffectiveColor(area, r1, c1, False)
            End Get
            Set(value As Color)
                Apply(Sub(d) d.ForeColor = value)
            End Set
        End Property

        Public Sub ResetBackColor()
            Apply(Sub(d) d.BackColor = Color.Empty)
        End Sub

        Public Property HorizontalAlignment As CellHorizontalAlignment
            Get
                Return sheet.EffectiveHAlign(area, r1, c1)
            End Get
            Set(value As CellHorizontalAlignment)
                Apply(Sub(d) d.HAlign = value)
            End Set
        End Property

        Public Property VerticalAlignment As CellVerticalAlignment
            Get
                Return sheet.EffectiveVAlign(area, r1, c1)
            End Get
            Set(value As CellVerticalAlignment)
                Apply(Sub(d) d.VAlign = value)
            End Set
        End Property

        Public Property ColumnSpan As Integer
            Get
                Return If(First Is Nothing, 1, First.ColumnSpan)
            End Get
            Set(value As Integer)
                Apply(Sub(d) d.ColumnSpan = Math.Max(1, value))
            End Set
        End Property

        Public Property RowSpan As Integer
            Get
                Return If(First Is Nothing, 1, First.RowSpan)
            End Get
            Set(value As Integer)
                Apply(Sub(d) d.RowSpan = Math.Max(1, value))
            End Set
        End Property

        Public Property CellPadding As CellPadding
            Get
                Dim d = sheet.GetCell(area, r1, c1, True)
                If d Is Nothing Then Return New CellPadding
                If d.Padding Is Nothing Then d.Padding = New CellPadding
                Return d.Padding
            End Get
            Set(value As CellPadding)
                Apply(Sub(d) d.Padding = value)
            End Set
        End Property

        Public Property TextIndent As Integer
            Get
                Return If(First Is Nothing, 0, First.TextIndent)
            End Get
            Set(value As Integer)
                Apply(Sub(d) d.TextIndent = value)
            End Set
        End Property

        Public Property CanFocus As Boolean
            Get
                Return First Is Nothing OrElse First.CanFocus
            End Get
            Set(value As Boolean)
                Apply(Sub(d) d.CanFocus = value)
            End Set
        End Property

        Public ReadOnly Property Row As Row
            Get
                Return New Row(sheet, area, r1, r1)
            End Get
        End Property

        Public ReadOnly Property Column As Column
            Get
                Return New Column(sheet, area, c1, c1)
            End Get
        End Property
    End Class

    ' Shared part of Row and Column: a run of lines (or the default line when first = -1).
    Public MustInherit Class LineView
        Friend ReadOnly Sheet As SheetView
        Friend ReadOnly Area As AreaKind
        Friend ReadOnly First, Last As Integer
        Friend ReadOnly IsRow As Boolean

        Friend Sub New(sheet As SheetView, area As AreaKind, first As Integer, last As Integer, isRow As Boolean)
            Me.Sheet = sheet : Me.Area = area : Me.First = first : Me.Last = last : Me.IsRow = isRow
        End Sub

        Friend ReadOnly Property List As List(Of LineInfo)
            Get
                Return If(IsRow, Sheet.RowLines(Area), Sheet.ColLines(Area))
            End Get
        End Property

        Friend Function Lead() As LineInfo
            If First < 0 Then Return Sheet.DefaultLine(Area, IsRow)
            Return SheetView.Line(List, First)
        End Function

        Friend Sub Apply(action As Action(Of LineInfo))
            If First < 0 Then
                action(Sheet.DefaultLine(Area, IsRow))
            Else
                For i = First To Last
                    action(SheetView.Line(List, i))
                Next
            End If
            Sheet.Touch()
        End Sub

        Public ReadOnly Property Index As Integer
            Get
                Return First
            End Get
        End Property

        Public Property Tag As Object
            Get
                Return Lead().Tag
            End Get
            Set(value As Object)
                Apply(Sub(l) l.Tag = value)
            End Set
        End Property

        Public Property Visible As Boolean
            Get
                Return Lead().Visible
            End Get
            Set(value As Boolean)
                Apply(Sub(l) l.Visible = value)
            End Set
        End Property

        Public Property Locked As Boolean
            Get
                Return Lead().Locked.GetValueOrDefault()
            End Get
            Set(value As Boolean)
                Apply(Sub(l) l.Locked = value)
            End Set
        End Property

        Public Property CellType As ICellType
            Get
                Return Lead().CellType
            End Get
            Set(value As ICellType)
                Apply(Sub(l) l.CellType = value)
            End Set
        End Property

        Public Property Font As Font
            Get
                Return If(Lead().Font, If(Sheet.Owner Is Nothing, Control.DefaultFont, Sheet.Owner.Font))
            End Get
            Set(value As Font)
                Apply(Sub(l) l.Font = value)
            End Set
        End Property

        Public Property BackColor As Color
            Get
                Return Lead().BackColor
            End Get
            Set(value As Color)
                Apply(Sub(l) l.BackColor = value)
            End Set
        End Property

        Public Property ForeColor As Color
            Get
                Return Lead().ForeColor
            End Get
            Set(value As Color)
                Apply(Sub(l) l.ForeColor = value)
            End Set
        End Property

        Public Sub ResetForeColor()
            Apply(Sub(l) l.ForeColor = Color.Empty)
        End Sub

        Public Property HorizontalAlignment As CellHorizontalAlignment
            Get
                Return Lead().HAlign
            End Get
            Set(value As CellHorizontalAlignment)
                Apply(Sub(l) l.HAlign = value)
            End Set
        End Property

        Public Property VerticalAlignment As CellVerticalAlignment
            Get
                Return Lead().VAlign
            End Get
            Set(value As CellVerticalAlignment)
                Apply(Sub(l) l.VAlign = value)
            End Set
        End Property

        Public Property Resizable As Boolean
            Get
                Return Lead().Resizable
            End Get
            Set(value As Boolean)
                Apply(Sub(l) l.Resizable = value)
            End Set
        End Property

        Public Property VisualStyles As VisualStyles
            Get
                Return Lead().VisualStyles
            End Get
            Set(value As VisualStyles)
                Apply(Sub(l) l.VisualStyles = value)
            End Set
        End Property

        ' The caption in the header next to this line (last header column/row).
        Public Property Label As String
            Get
                Return LabelCell(Math.Max(0, First)).Text
            End Get
            Set(value As String)
                For i = Math.Max(0, First) To Last
                    LabelCell(i).Value = value
                Next
            End Set
        End Property

        Private Function LabelCell(i As Integer) As Cell
            If IsRow Then
                Dim c = Math.Max(0, Sheet.HeaderColCountValue - 1)
                Return New Cell(Sheet, AreaKind.RowHeader, i, c, i, c)
            End If
            Dim r = Math.Max(0, Sheet.HeaderRowCountValue - 1)
            Return New Cell(Sheet, AreaKind.ColumnHeader, r, i, r, i)
        End Function
    End Class

    Public Class Row
        Inherits LineView

        Friend Sub New(sheet As SheetView, area As AreaKind, first As Integer, last As Integer)
            MyBase.New(sheet, area, first, last, True)
        End Sub

        Public Property Height As Single
            Get
                Return Sheet.LineSize(Area, True, First)
            End Get
            Set(value As Single)
                Apply(Sub(l) l.Size = value)
            End Set
        End Property

        ''' <summary>
        ''' Estimates the height from font heights alone: it takes the tallest font among this row's
        ''' stored cells or the row font and adds 6, so a 13-pixel font gives 19. Text, wrapping and
        ''' padding are not measured, unlike Spread, which sizes the row to its content.
        ''' </summary>
        Public Function GetPreferredHeight() As Single
            Dim h As Single = 0
            Dim cols = Sheet.CountOf(Area, False)
            For c = 0 To cols - 1
                If Sheet.GetCell(Area, Math.Max(0, First), c, False) Is Nothing Then Continue For
                h = Math.Max(h, Sheet.EffectiveFont(Area, Math.Max(0, First), c).Height)
            Next
            Return Math.Max(h, Font.Height) + 6
        End Function
    End Class

    Public Class Column
        Inherits LineView

        Friend Sub New(sheet As SheetView, area As AreaKind, first As Integer, last As Integer)
            MyBase.New(sheet, area, first, last, False)
        End Sub

        Public Property Width As Single
            Get
                Return Sheet.LineSize(Area, False, First)
            End Get
            Set(value As Single)
                Apply(Sub(l) l.Size = value)
            End Set
        End Property

        Public Property AllowAutoSort As Boolean
            Get
                Return Lead().AllowAutoSort
            End Get
            Set(value As Boolean)
                Apply(Sub(l) l.AllowAutoSort = value)
            End Set
        End Property

        Public Property ShowSortIndicator As Boolean
            Get
                Return Lead().ShowSortIndicator
            End Get
            Set(value As Boolean)
                Apply(Sub(l) l.ShowSortIndicator = value)
            End Set
        End Property

        Public Function GetPreferredWidth() As Single
            Dim w = Sheet.PreferredWidth(Area, Math.Max(0, First), Area = AreaKind.Data)
            If Area = AreaKind.ColumnHeader Then w = Math.Max(w, Sheet.PreferredWidth(AreaKind.Data, Math.Max(0, First), False))
            Return Math.Max(w, 20)
        End Function
    End Class

    Public Class SheetCells
        Private ReadOnly sheet As SheetView
        Private ReadOnly area As AreaKind

        Friend Sub New(sheet As SheetView, area As AreaKind)
            Me.sheet = sheet : Me.area = area
        End Sub

        Default Public ReadOnly Property Item(row As Integer, column As Integer) As Cell
            Get
                Return New Cell(sheet, area, row, column, row, column)
            End Get
        End Property

        Default Public ReadOnly Property Item(row As Integer, column As Integer, row2 As Integer, column2 As Integer) As Cell
            Get
                Return New Cell(sheet, area, row, column, row2, column2)
            End Get
        End Property
    End Class

    Public Class SheetRows
        Implements IEnumerable(Of Row)

        Private ReadOnly sheet As SheetView
        Private ReadOnly area As AreaKind

        Friend Sub New(sheet As SheetView, area As AreaKind)
            Me.sheet = sheet : Me.area = area
        End Sub

        Public Property Count As Integer
            Get
                Return sheet.CountOf(area, True)
            End Get
            Set(value As Integer)
                sheet.SetCount(area, True, value)
            End Set
        End Property

        Public ReadOnly Property [Default] As Row
            Get
                Return New Row(sheet, area, -1, -1)
            End Get
        End Property

        Default Public ReadOnly Property Item(index As Integer) As Row
            Get
                Return New Row(sheet, area, index, index)
            End Get
        End Property

        Default Public ReadOnly Property Item(first As Integer, last As Integer) As Row
            Get
                Return New Row(sheet, area, first, last)
            End Get
        End Property

        ' The row whose Tag equals the text, or Nothing.
        Default Public ReadOnly Property Item(tag As String) As Row
            Get
                Dim list = sheet.RowLines(area)
                For i = 0 To Math.Min(list.Count, Count) - 1
                    If list(i).Tag IsNot Nothing AndAlso String.Equals(list(i).Tag.ToString(), tag) Then Return New Row(sheet, area, i, i)
                Next
                Return Nothing
            End Get
        End Property

        Public Function [Get](index As Integer) As Row
            Return Item(index)
        End Function

        ''' <summary>
        ''' For column-header rows the index is ignored and the new rows are appended at the bottom
        ''' of the header, whereas Spread inserts them at the given index.
        ''' </summary>
        Public Sub Add(index As Integer, count As Integer)
            If area = AreaKind.ColumnHeader Then
                sheet.SetCount(area, True, sheet.HeaderRowCountValue + count)
            Else
                sheet.InsertRows(index, count)
            End If
        End Sub

        Public Function GetEnumerator() As IEnumerator(Of Row) Implements IEnumerable(Of Row).GetEnumerator
            Return Enumerable.Range(0, Count).Select(Function(i) New Row(sheet, area, i, i)).GetEnumerator()
        End Function

        Private Function GetEnumerator1() As IEnumerator Implements IEnumerable.GetEnumerator
            Return GetEnumerator()
        End Function
    End Class

    Public Class SheetColumns
        Implements IEnumerable(Of Column)

        Private ReadOnly sheet As SheetView
        Private ReadOnly area As AreaKind

        Friend Sub New(sheet As SheetView, area As AreaKind)
            Me.sheet = sheet : Me.area = area
        End Sub

        Public Property Count As Integer
            Get
                Return sheet.CountOf(area, False)
            End Get
            Set(value As Integer)
                sheet.SetCount(area, False, value)
            End Set
        End Property

        Public ReadOnly Property [Default] As Column
            Get
                Return New Column(sheet, area, -1, -1)
            End Get
        End Property

        Default Public ReadOnly Property Item(index As Integer) As Column
            Get
                Return New Column(sheet, area, index, index)
            End Get
        End Property

        Default Public ReadOnly Property Item(first As Integer, last As Integer) As Column
            Get
                Return New Column(sheet, area, first, last)
            End Get
        End Property

        Public Function [Get](index As Integer) As Column
            Return Item(index)
        End Function

        Public Function GetEnumerator() As IEnumerator(Of Column) Implements IEnumerable(Of Column).GetEnumerator
            Return Enumerable.Range(0, Count).Select(Function(i) New Column(sheet, area, i, i)).GetEnumerator()
        End Function

        Private Function GetEnumerator1() As IEnumerator Implements IEnumerable.GetEnumerator
            Return GetEnumerator()
        End Function
    End Class

End Namespace
