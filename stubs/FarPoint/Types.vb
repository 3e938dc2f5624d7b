' Stand-in for FarPoint Spread for WinForms: enums, small helper types and event arguments,
' written from this program's calls (not from the maker's product).

Namespace FarPoint.Win

    Public Enum VisualStyles
        Auto
        [On]
        Off
    End Enum

    Public Enum AutoSearch
        None
        SingleCharacter
        MultipleCharacter
    End Enum

    Namespace SuperEdit
        Public Class RegionalSettings
            Public Shared ReadOnly Property DefaultSettings As New RegionalSettings
            Public Property DecimalSeparator As String = Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator
        End Class
    End Namespace

End Namespace

Namespace FarPoint.Win.Spread

    Public Enum CellHorizontalAlignment
        General
        Left
        Center
        Right
    End Enum

    Public Enum CellVerticalAlignment
        General
        Top
        Center
        Bottom
    End Enum

    Public Enum ScrollBarPolicy
        AsNeeded
        Never
        Always
    End Enum

    Public Enum TabStripPolicy
        AsNeeded
        Never
        Always
    End Enum

    Public Enum GridLines
        None
        Horizontal
        Vertical
        Both
    End Enum

    Public Enum HeaderAutoText
        None
        Blank
        Numbers
        Letters
    End Enum

    Public Enum TextTipPolicy
        Off
        Floating
        FloatingFocus
        FloatingFocusOnly
        FixedFocusOnly
    End Enum

    Public Enum ButtonDrawModes
        Always
        CurrentCell
    End Enum

    Public Enum InputMapMode
        WhenFocused
        WhenAncestorOfFocused
    End Enum

    Public Enum VerticalPosition
        Top
        Center
        Bottom
        Nearest
    End Enum

    Public Enum HorizontalPosition
        Left
        Center
        Right
        Nearest
    End Enum

    Public Enum PrintOrientation
        Auto
        Portrait
        Landscape
    End Enum

    Public Enum PrintHeader
        Inherit
        Show
        Hide
    End Enum

    Public Enum PrintType
        All
        CellRange
    End Enum

    Public Class Keystroke
        Public ReadOnly Property KeyCode As Keys
        Public ReadOnly Property Modifiers As Keys
        Public Sub New(keyCode As Keys, modifiers As Keys)
            Me.KeyCode = keyCode
            Me.Modifiers = modifiers
        End Sub
    End Class

    ' Actions the control knows how to run when a mapped key is pressed.
    Public Class SpreadActions
        Public Shared ReadOnly MoveToNextRow As New SpreadActions
        Public Shared ReadOnly MoveToNextColumn As New SpreadActions
    End Class

    Public Class InputMap
        Friend ReadOnly Map As New Dictionary(Of Keys, Object)
        Public Sub Put(key As Keystroke, action As Object)
            Map(key.KeyCode Or key.Modifiers) = action
        End Sub
    End Class

    Public Class CellPadding
        Public Property Left As Integer
        Public Property Right As Integer
        Public Property Top As Integer
        Public Property Bottom As Integer
    End Class

    Public Class TipAppearance
        Public Property BackColor As Color
        Public Property ForeColor As Color
        Public Property Font As Font
    End Class

    Public Class SheetSkin
        Public ReadOnly Property Name As String
        Public Sub New(name As String, backColor As Color, cellBackColor As Color, cellForeColor As Color, gridLineColor As Color, gridLines As GridLines,
                       headerBackColor As Color, headerForeColor As Color, lockBackColor As Color, lockForeColor As Color, selectionBackColor As Color,
                       selectionForeColor As Color, scrollBarBackColor As Color, scrollBarTrackColor As Color,
                       b1 As Boolean, b2 As Boolean, b3 As Boolean, b4 As Boolean, b5 As Boolean, b6 As Boolean, b7 As Boolean, b8 As Boolean,
                       s1 As String, s2 As String, s3 As String, s4 As String, s5 As String)
            ' Only the name is kept here, and every color, grid-line, Boolean and String argument
            ' is dropped; FarPoint's own SheetSkin keeps these settings so that it can apply them
            ' to a sheet.
            Me.Name = name
        End Sub
    End Class

    Public Class StyleInfo
        Public Property BackColor As Color = Color.Empty
        Public Property HorizontalAlignment As CellHorizontalAlignment
        Public Property VerticalAlignment As CellVerticalAlignment
        Public Property Locked As Boolean
        Public Property NoteIndicatorColor As Color
        Public Property Parent As String
        Public Property Renderer As Object
        Public Property VisualStyles As VisualStyles
    End Class

    Public Class AlternatingRow
        Public Property BackColor As Color = Color.Empty
    End Class

    Public Class AlternatingRows
        Private ReadOnly list As New List(Of AlternatingRow)
        Default Public ReadOnly Property Item(index As Integer) As AlternatingRow
            Get
                Return [Get](index)
            End Get
        End Property
        Public Function [Get](index As Integer) As AlternatingRow
            While list.Count <= index
                list.Add(New AlternatingRow)
            End While
            Return list(index)
        End Function
        Friend Function ColorFor(row As Integer) As Color
            If list.Count = 0 Then Return Color.Empty
            Return list(row Mod list.Count).BackColor
        End Function
    End Class

    Public Class SolidFocusIndicatorRenderer
        Public Property Color As Color
        Public Property Thickness As Integer
        Public Sub New(color As Color, thickness As Integer)
            Me.Color = color
            Me.Thickness = thickness
        End Sub
    End Class

    Public Class EnhancedInterfaceRenderer
        Public Property GrayAreaColor As Color
    End Class

    Public Class FpVerticalScrollBar
        Inherits VScrollBar
    End Class

    Public Class FpHorizontalScrollBar
        Inherits HScrollBar
    End Class

    Public Class PrintMargin
        Public Property Left As Integer
        Public Property Right As Integer
        Public Property Top As Integer
        Public Property Bottom As Integer
        Public Property Header As Integer
        Public Property Footer As Integer
    End Class

    Public Class PrintInfo
        Public Property Header As String = ""
        Public Property Footer As String = ""
        Public Property Orientation As PrintOrientation
        Public Property Preview As Boolean
        Public Property ShowPrintDialog As Boolean
        Public Property PrintType As PrintType
        Public Property ColStart As Integer
        Public Property ColEnd As Integer
        Public Property RowStart As Integer
        Public Property RowEnd As Integer
        Public Property Margin As New PrintMargin
        Public Property ShowColumnHeader As PrintHeader
        Public Property ShowRowHeader As PrintHeader
        Public Property ShowGrid As Boolean = True
        Public Property UseMax As Boolean = True
        Public Property UseSmartPrint As Boolean
        Public Property SmartPrintPagesWide As Integer = 1
    End Class

    Public Class CellClickEventArgs
        Inherits EventArgs
        Public ReadOnly Property Row As Integer
        Public ReadOnly Property Column As Integer
        Public ReadOnly Property RowHeader As Boolean
        Public ReadOnly Property ColumnHeader As Boolean
        Public ReadOnly Property Button As MouseButtons
        Public Property Cancel As Boolean
        Public Sub New(row As Integer, column As Integer, rowHeader As Boolean, columnHeader As Boolean, button As MouseButtons)
            Me.Row = row : Me.Column = column : Me.RowHeader = rowHeader : Me.ColumnHeader = columnHeader : Me.Button = button
        End Sub
    End Class

    Public Class EditorNotifyEventArgs
        Inherits EventArgs
        Public ReadOnly Property Row As Integer
        Public ReadOnly Property Column As Integer
        Public Sub New(row As Integer, column As Integer)
            Me.Row = row : Me.Column = column
        End Sub
    End Class

    Public Class ChangeEventArgs
        Inherits EventArgs
        Public ReadOnly Property Row As Integer
        Public ReadOnly Property Column As Integer
        Public Sub New(row As Integer, column As Integer)
            Me.Row = row : Me.Column = column
        End Sub
    End Class

    Public Class EnterCellEventArgs
        Inherits EventArgs
        Public ReadOnly Property Row As Integer
        Public ReadOnly Property Column As Integer
        Public Sub New(row As Integer, column As Integer)
            Me.Row = row : Me.Column = column
        End Sub
    End Class

    Public Class SheetTabClickEventArgs
        Inherits EventArgs
        Public ReadOnly Property SheetTabIndex As Integer
        Public Sub New(index As Integer)
            SheetTabIndex = index
        End Sub
    End Class

    Public Class AutoSortingColumnEventArgs
        Inherits EventArgs
        Public ReadOnly Property Column As Integer
        Public ReadOnly Property Ascending As Boolean
        Public Property Cancel As Boolean
        Public Sub New(column As Integer, ascending As Boolean)
            Me.Column = column : Me.Ascending = ascending
        End Sub
    End Class

    Public Class AutoSortedColumnEventArgs
        Inherits EventArgs
        Public ReadOnly Property Column As Integer
        Public ReadOnly Property Ascending As Boolean
        Public Sub New(column As Integer, ascending As Boolean)
            Me.Column = column : Me.Ascending = ascending
        End Sub
    End Class

End Namespace

Namespace FarPoint.Win.Spread.Model

    Public Enum ReferenceStyle
        A1
        R1C1
    End Enum

    Public Enum SelectionPolicy
        [Single]
        Range
        MultiRange
    End Enum

    Public Class CellRange
        Public ReadOnly Property Row As Integer
        Public ReadOnly Property Column As Integer
        Public ReadOnly Property RowCount As Integer
        Public ReadOnly Property ColumnCount As Integer
        Public Sub New(row As Integer, column As Integer, rowCount As Integer, columnCount As Integer)
            Me.Row = row : Me.Column = column : Me.RowCount = rowCount : Me.ColumnCount = columnCount
        End Sub
    End Class

    ' Only reached from dead code (frmDaySteps.EraseDayStepsbyRange); holds a plain value grid.
    Public Class DefaultSheetDataModel
        Private ReadOnly values(,) As Object
        Public Sub New(rowCount As Integer, columnCount As Integer)
            ReDim values(rowCount - 1, columnCount - 1)
        End Sub
        Public Sub ClearData(row As Integer, column As Integer, rowCount As Integer, columnCount As Integer)
            For r = row To Math.Min(row + rowCount, values.GetLength(0)) - 1
                For c = column To Math.Min(column + columnCount, values.GetLength(1)) - 1
                    values(r, c) = Nothing
                Next
            Next
        End Sub
    End Class

End Namespace
