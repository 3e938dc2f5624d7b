Imports FarPoint.Win
Imports FarPoint.Win.Spread

''' <summary>
''' Sizing helpers for FpSpread grids and the main window. They change column widths in place and
''' return measured sizes.
''' </summary>
Module AppearanceFunctions
#Region "Spread and other controls resizing"
    'This sub adjusts some column width based on sizespread and amount of space left
    'the column is adjusted based on NumColToFill putting the remaining pixels !AFTER! the designated column
    Sub ExtendColumn(ByRef Sprd As FpSpread, Optional ColNum As Integer = 999, Optional ByVal SheetNum As Integer = 0)
        'ColNum is the column number to adjust. If not designated, will get the last visible column. 
        Dim NumSpreadCols As Integer = Sprd.Sheets(SheetNum).Columns.Count
        Dim AdjustColn As Integer
        Dim NumRemainingPix, i As Integer
        Dim o As Object
        Dim Vsb As FpVerticalScrollBar
        ' A negative ColNum sizes row header column 0 instead of a sheet column. The row header
        ' widths are then not subtracted from the space.
        If ColNum < 0 Then
            AdjustColn = ColNum
        ElseIf ColNum > (NumSpreadCols - 1) Then
            ' With the default 999 the target is the last visible column. If no column is visible,
            ' AdjustColn stays 0.
            For ind = NumSpreadCols - 1 To 0 Step -1
                If Sprd.Sheets(SheetNum).Columns(ind).Visible = True Then
                    AdjustColn = ind
                    Exit For
                End If
            Next
        Else
            AdjustColn = ColNum
        End If

        'set the absolute total space to use
        NumRemainingPix = Sprd.Width
        ' Both 3D borders are removed. For example, a 2 pixel border takes 4 pixels off the width.
        NumRemainingPix -= 2 * SystemInformation.Border3DSize.Width   '-4 to account for borders

        'now remove pixels used by the visible rowheaders
        If AdjustColn >= 0 Then
            If Sprd.Sheets(SheetNum).RowHeader.ColumnCount > 0 Then
                For i = 0 To Sprd.Sheets(SheetNum).RowHeader.ColumnCount - 1
                    If Sprd.Sheets(SheetNum).RowHeader.Visible = True Then
                        NumRemainingPix -= CInt(Sprd.Sheets(SheetNum).RowHeader.Columns(i).Width)
                    End If
                Next
            End If
        End If
        If NumSpreadCols >= 1 Then
            For i = 0 To NumSpreadCols - 1
                ' Every visible column except the target is subtracted, so the target receives
                ' exactly what is left.
                If (Sprd.Sheets(SheetNum).Columns(i).Visible = True And Not i = AdjustColn) Then
                    NumRemainingPix -= CInt(Sprd.Sheets(SheetNum).Columns(i).Width)
                End If    'or column we are manipulating
            Next
        End If

        '   allow for vertical scroll bar
        For Each o In Sprd.Controls
            ' Only the first vertical scroll bar found is counted. A width of 0 means it is
            ' hidden, so nothing is taken.
            If TypeOf o Is FpVerticalScrollBar Then
                Vsb = New FpVerticalScrollBar
                Vsb = o
                If Vsb.Width > 0 Then
                    NumRemainingPix -= Vsb.Width
                End If
                Exit For
            End If
        Next
        ' Clamped to 0 so the comparison below falls back to the preferred width instead of a
        ' negative size.
        If NumRemainingPix < 0 Then NumRemainingPix = 0
        'what width should we have?
        If AdjustColn >= 0 Then            '&& used for worksheet columns
            If Sprd.Sheets(SheetNum).Columns.Count > 0 Then
                ' The target never drops below its preferred width. If the remainder is smaller,
                ' the spread will scroll sideways.
                If NumRemainingPix >= Sprd.Sheets(SheetNum).Columns(AdjustColn).GetPreferredWidth Then
                    'we have enough to allow for autofit
                    Sprd.Sheets(SheetNum).Columns(AdjustColn).Width = NumRemainingPix
                Else
                    'not enough room, set it to autofit
                    Sprd.Sheets(SheetNum).Columns(AdjustColn).Width = Sprd.Sheets(SheetNum).Columns(AdjustColn).GetPreferredWidth()
                End If
                If Sprd.Sheets(SheetNum).Columns.Count > 2 Then
                    ' 4 pixels are taken off after sizing, so the column ends short of the
                    ' remaining space.
                    Sprd.Sheets(SheetNum).Columns(AdjustColn).Width -= 4
                Else
                    Sprd.Sheets(SheetNum).Columns(AdjustColn).Width -= 4
                End If
            End If
        Else
            If NumRemainingPix >= Sprd.Sheets(SheetNum).RowHeader.Columns(0).GetPreferredWidth Then
                'we have enough to allow for autofit
                Sprd.Sheets(SheetNum).RowHeader.Columns(0).Width = NumRemainingPix
            Else
                'not enough room, set it to autofit
                Sprd.Sheets(SheetNum).RowHeader.Columns(0).Width = Sprd.Sheets(SheetNum).RowHeader.Columns(0).GetPreferredWidth()
            End If
            If Sprd.Sheets(SheetNum).Columns.Count > 2 Then
                Sprd.Sheets(SheetNum).RowHeader.Columns(0).Width -= 4
            Else
                Sprd.Sheets(SheetNum).RowHeader.Columns(0).Width -= 4
            End If
        End If
    End Sub
    ''' <summary>
    ''' Same as the index overload but looks the sheet up by name and always takes 4 pixels off
    ''' after sizing.
    ''' </summary>
    Sub ExtendColumn(ByRef Sprd As FpSpread, SheetName As String, Optional ColNum As Integer = 999)
        'ColNum is the column number to adjust. If not designated, will get the last visible column. 
        Dim NumSpreadCols As Integer = Sprd.Sheets(SheetName).Columns.Count
        Dim AdjustColn As Integer
        Dim NumRemainingPix, i As Integer
        Dim o As Object
        Dim Vsb As FpVerticalScrollBar
        If ColNum < 0 Then
            AdjustColn = ColNum
        ElseIf ColNum > (NumSpreadCols - 1) Then
            For ind = NumSpreadCols - 1 To 0 Step -1
                If Sprd.Sheets(SheetName).Columns(ind).Visible = True Then
                    AdjustColn = ind
                    Exit For
                End If
            Next
        Else
            AdjustColn = ColNum
        End If

        'set the absolute total space to use
        NumRemainingPix = Sprd.Width
        NumRemainingPix -= 2 * SystemInformation.Border3DSize.Width   '-4 to account for borders

        'now remove pixels used by the visible rowheaders
        If AdjustColn >= 0 Then
            If Sprd.Sheets(SheetName).RowHeader.ColumnCount > 0 Then
                For i = 0 To Sprd.Sheets(SheetName).RowHeader.ColumnCount - 1
                    If Sprd.Sheets(SheetName).RowHeader.Visible = True Then
                        NumRemainingPix -= CInt(Sprd.Sheets(SheetName).RowHeader.Columns(i).Width)
                    End If
                Next
            End If
        End If
        If NumSpreadCols >= 1 Then
            For i = 0 To NumSpreadCols - 1
                If (Sprd.Sheets(SheetName).Columns(i).Visible = True And Not i = AdjustColn) Then
                    NumRemainingPix -= CInt(Sprd.Sheets(SheetName).Columns(i).Width)
                End If    'or column we are manipulating
            Next
        End If

        '   allow for vertical scroll bar
        For Each o In Sprd.Controls
            If TypeOf o Is FpVerticalScrollBar Then
                Vsb = New FpVerticalScrollBar
                Vsb = o
                If Vsb.Width > 0 Then
                    NumRemainingPix -= Vsb.Width
                End If
                Exit For
            End If
        Next
        If NumRemainingPix < 0 Then NumRemainingPix = 0
        'what width should we have?
        If AdjustColn >= 0 Then            '&& used for worksheet columns
            If Sprd.Sheets(SheetName).Columns.Count > 0 Then
                If NumRemainingPix >= Sprd.Sheets(SheetName).Columns(AdjustColn).GetPreferredWidth Then
                    'we have enough to allow for autofit
                    Sprd.Sheets(SheetName).Columns(AdjustColn).Width = NumRemainingPix
                Else
                    'not enough room, set it to autofit
                    Sprd.Sheets(SheetName).Columns(AdjustColn).Width = Sprd.Sheets(SheetName).Columns(AdjustColn).GetPreferredWidth()
                End If
                Sprd.Sheets(SheetName).Columns(AdjustColn).Width -= 4
            End If
        Else
            If NumRemainingPix >= Sprd.Sheets(SheetName).RowHeader.Columns(0).GetPreferredWidth Then
                'we have enough to allow for autofit
                Sprd.Sheets(SheetName).RowHeader.Columns(0).Width = NumRemainingPix
            Else
                'not enough room, set it to autofit
                Sprd.Sheets(SheetName).RowHeader.Columns(0).Width = Sprd.Sheets(SheetName).RowHeader.Columns(0).GetPreferredWidth()
            End If
            Sprd.Sheets(SheetName).RowHeader.Columns(0).Width -= 4
        End If
    End Sub
    'this sub attempts to optimally fill the spread with column widths
    Sub ExtendAllColumns(ByRef Sprd As FpSpread, Optional ByVal SheetNum As Integer = 0, Optional ColsToIgnore As List(Of Integer) = Nothing, Optional ByVal ResizeRowHeaders As Boolean = True, Optional ByVal CanReduceColWidth As Boolean = True)
        'gets used real estate by rowheaders and fixed width columns
        'subtract vertical scrollbar if needed.
        Dim NumSpreadCols As Integer = Sprd.Sheets(SheetNum).Columns.Count
        Dim PixToFill, i, NumColsModded As Integer
        Dim ColWidthToAdd As Integer
        Dim o As Object

        NumColsModded = 0
        PixToFill = Sprd.Width
        PixToFill = PixToFill - (2 * SystemInformation.Border3DSize.Width)
        ' have to check if rowheader is visible, as the rowheaders.count will still be 1 even if not visible.
        If Sprd.Sheets(SheetNum).RowHeader.Visible Then
            If Sprd.Sheets(SheetNum).RowHeader.ColumnCount > 0 Then
                For i = 0 To Sprd.Sheets(SheetNum).RowHeader.ColumnCount - 1
                    If Sprd.Sheets(SheetNum).RowHeader.Columns(i).Visible Then
                        PixToFill = PixToFill - CInt(Sprd.Sheets(SheetNum).RowHeader.Columns(i).Width)
                        ' Row header columns join the divisor only when they will receive a share
                        ' later.
                        If ResizeRowHeaders Then NumColsModded += 1
                    End If
                Next
            End If
        End If
        If NumSpreadCols >= 1 Then
            'set every col that is visible and not in the ignorelist to its preferred size
            '    and then take it off the list of pixels to fill
            '    and add it to the number of columns we are counting.
            For i = 0 To NumSpreadCols - 1
                If Sprd.Sheets(SheetNum).Columns(i).Visible Then
                    ' Visible columns listed in ColsToIgnore keep their width and are not
                    ' subtracted from PixToFill.
                    If IsNothing(ColsToIgnore) Then
                        If CanReduceColWidth Then
                            Sprd.Sheets(SheetNum).Columns(i).Width = Sprd.Sheets(SheetNum).Columns(i).GetPreferredWidth()
                        Else
                            ' With CanReduceColWidth False a column can only grow to its preferred
                            ' width, never shrink.
                            Sprd.Sheets(SheetNum).Columns(i).Width = Math.Max(Sprd.Sheets(SheetNum).Columns(i).Width, Sprd.Sheets(SheetNum).Columns(i).GetPreferredWidth())
                        End If
                        PixToFill -= CInt(Sprd.Sheets(SheetNum).Columns(i).Width)
                        NumColsModded += 1
                    Else
                        If Not ColsToIgnore.Contains(i) Then
                            If CanReduceColWidth Then
                                Sprd.Sheets(SheetNum).Columns(i).Width = Sprd.Sheets(SheetNum).Columns(i).GetPreferredWidth()
                            Else
                                Sprd.Sheets(SheetNum).Columns(i).Width = Math.Max(Sprd.Sheets(SheetNum).Columns(i).Width, Sprd.Sheets(SheetNum).Columns(i).GetPreferredWidth())
                            End If
                            PixToFill -= CInt(Sprd.Sheets(SheetNum).Columns(i).Width)
                            NumColsModded += 1
                        Else
                        End If
                    End If
                End If
            Next
        End If
        '   allow for vertical scroll bar
        For Each o In Sprd.Controls
            If TypeOf o Is FpVerticalScrollBar Then
                Dim Vsb As New FpVerticalScrollBar
                Vsb = o
                If Vsb.Width > 0 Then
                    PixToFill -= Vsb.Width
                End If
                Exit For
            End If
        Next
        If PixToFill > 0 AndAlso NumColsModded > 0 Then
            ' Floor keeps the shares within PixToFill. For example, 250 pixels over 3 columns
            ' gives 83 each, and 1 pixel is left for the correction pass. If NumColsModded is 0,
            ' nothing is resized.
            ColWidthToAdd = Math.Floor(PixToFill / CDbl(NumColsModded))
            'assign the pixelsleft/number of columns pixels to every column modified
            '   then, do any width to the rowheaders

            If ResizeRowHeaders Then
                If Sprd.Sheets(SheetNum).RowHeader.Visible Then
                    If Sprd.Sheets(SheetNum).RowHeader.ColumnCount > 0 Then
                        For i = 0 To Sprd.Sheets(SheetNum).RowHeader.ColumnCount - 1
                            Sprd.Sheets(SheetNum).RowHeader.Columns(i).Width += ColWidthToAdd
                            PixToFill -= ColWidthToAdd
                        Next
                    End If
                End If
            End If
            If NumSpreadCols >= 1 Then
                For i = 0 To NumSpreadCols - 1
                    If Not IsNothing(ColsToIgnore) Then
                        If Sprd.Sheets(SheetNum).Columns(i).Visible And Not ColsToIgnore.Contains(i) Then
                            ' Once the remainder is below one share, the remaining columns get
                            ' nothing in this pass.
                            If PixToFill >= ColWidthToAdd Then
                                Sprd.Sheets(SheetNum).Columns(i).Width += ColWidthToAdd
                                PixToFill -= ColWidthToAdd
                            End If
                        End If
                    Else
                        If Sprd.Sheets(SheetNum).Columns(i).Visible Then
                            If PixToFill >= ColWidthToAdd Then
                                Sprd.Sheets(SheetNum).Columns(i).Width += ColWidthToAdd
                                PixToFill -= ColWidthToAdd
                            End If
                        End If
                    End If
                Next
            End If
            ' Second pass: measure the real total, counting 2 * BorderSize per visible column and
            ' row header column plus a visible scroll bar, then correct the difference against
            ' Sprd.Width a pixel at a time.
            Dim TotalSpreadWidth As Integer = 0
            Dim ColsToAdjust As Integer = 0
            With Sprd.Sheets(SheetNum)
                If .RowHeader.Visible Then
                    For RowHeaderCol As Integer = 0 To .RowHeader.Columns.Count - 1
                        If .RowHeader.Columns(RowHeaderCol).Visible Then TotalSpreadWidth += .RowHeader.Columns(RowHeaderCol).Width + 2 * SystemInformation.BorderSize.Width
                    Next
                End If
                For ColIdx As Integer = 0 To .Columns.Count - 1
                    If .Columns(ColIdx).Visible Then TotalSpreadWidth += .Columns(ColIdx).Width + 2 * SystemInformation.BorderSize.Width
                    If .Columns(ColIdx).Visible AndAlso (IsNothing(ColsToIgnore) OrElse Not ColsToIgnore.Contains(ColIdx)) Then ColsToAdjust += 1
                Next
                If Sprd.VerticalScrollBar.Visible Then TotalSpreadWidth += Sprd.VerticalScrollBar.Width

                If ColsToAdjust > 0 AndAlso TotalSpreadWidth > Sprd.Width Then
                    'equalize columns
                    Dim PixelsOff As Integer = TotalSpreadWidth - Sprd.Width
                    Dim CurCol As Integer
                    Dim ReachedEnd As Boolean
                    ReachedEnd = False
                    CurCol = 0
                    ' Only visible columns outside ColsToIgnore change PixelsOff, so at least one
                    ' such column must exist for this loop to end. Columns are trimmed one pixel
                    ' at a time in turn, wrapping to column 0.
                    Do While Not PixelsOff = 0
                        If .Columns(CurCol).Visible Then
                            If Not IsNothing(ColsToIgnore) Then
                                If Not ColsToIgnore.Contains(CurCol) Then
                                    .Columns(CurCol).Width -= 1
                                    PixelsOff -= 1
                                End If
                            Else
                                .Columns(CurCol).Width -= 1
                                PixelsOff -= 1
                            End If
                        End If
                        CurCol += 1
                        If CurCol > .Columns.Count - 1 Then CurCol = 0
                    Loop
                ElseIf ColsToAdjust > 0 AndAlso Sprd.Width > TotalSpreadWidth Then
                    Dim PixelsOff As Integer = Sprd.Width - TotalSpreadWidth
                    Dim CurCol As Integer = 0
                    ' Same rule as the shrink loop: pixels go one at a time in turn to visible
                    ' columns outside ColsToIgnore, and at least one such column must exist.
                    Do While Not PixelsOff = 0
                        If .Columns(CurCol).Visible Then
                            If Not IsNothing(ColsToIgnore) Then
                                If Not ColsToIgnore.Contains(CurCol) Then
                                    .Columns(CurCol).Width += 1
                                    PixelsOff -= 1
                                End If
                            Else
                                .Columns(CurCol).Width += 1
                                PixelsOff -= 1
                            End If
                        End If
                        CurCol += 1
                        If CurCol > .Columns.Count - 1 Then CurCol = 0
                    Loop
                End If
            End With

        End If
    End Sub
    Sub ExtendAllColumns(ByRef Sprd As FpSpread, ByVal SheetName As String, Optional ByVal ResizeRowHeaders As Boolean = True)
        'gets used real estate by rowheaders and fixed width columns
        'subtract vertical scrollbar if needed.
        Dim NumSpreadCols As Integer = Sprd.Sheets(SheetName).Columns.Count
        Dim PixToFill, i, NumColsModded As Integer
        Dim ColWidthToAdd As Integer
        Dim o As Object
        NumColsModded = 0
        PixToFill = Sprd.Width
        PixToFill = PixToFill - (2 * SystemInformation.Border3DSize.Width)
        If Sprd.Sheets(SheetName).RowHeader.Visible = True Then
            If Sprd.Sheets(SheetName).RowHeader.ColumnCount > 0 Then
                For i = 0 To Sprd.Sheets(SheetName).RowHeader.ColumnCount - 1
                    ' Unlike the index overload, row header columns are first reset to their
                    ' preferred width before being subtracted.
                    Sprd.Sheets(SheetName).RowHeader.Columns(i).Width = Sprd.Sheets(SheetName).RowHeader.Columns(i).GetPreferredWidth()
                    PixToFill -= CInt(Sprd.Sheets(SheetName).RowHeader.Columns(i).Width)
                    If ResizeRowHeaders = True Then NumColsModded += 1
                Next
            End If
        End If
        If NumSpreadCols >= 1 Then
            'set every col that is visible and not in the ignorelist to its preferred size
            '    and then take it off the list of pixels to fill
            '    and add it to the number of columns we are counting.
            For i = 0 To NumSpreadCols - 1
                If Sprd.Sheets(SheetName).Columns(i).Visible = True Then
                    Sprd.Sheets(SheetName).Columns(i).Width = Sprd.Sheets(SheetName).Columns(i).GetPreferredWidth()
                    PixToFill -= CInt(Sprd.Sheets(SheetName).Columns(i).Width)
                    NumColsModded += 1
                End If
            Next
        End If
        '   allow for vertical scroll bar
        For Each o In Sprd.Controls
            If TypeOf o Is FpVerticalScrollBar Then
                Dim Vsb As New FpVerticalScrollBar
                Vsb = o
                If Vsb.Width > 0 Then
                    PixToFill -= Vsb.Width
                End If
                Exit For
            End If
        Next
        If PixToFill > 0 Then
            ' Floor keeps the shares within PixToFill. For example, 11 pixels over 4 gives 2
            ' each. A NumColsModded of 0 throws OverflowException.
            ColWidthToAdd = Math.Floor(PixToFill / CDbl(NumColsModded))
            'assign the pixelsleft/number of columns pixels to every column modified
            '   then, do any width to the rowheaders

            If Not NumSpreadCols < 1 Then
                For i = 0 To NumSpreadCols - 1
                    If Sprd.Sheets(SheetName).Columns(i).Visible = True Then
                        If PixToFill >= ColWidthToAdd Then
                            Sprd.Sheets(SheetName).Columns(i).Width += ColWidthToAdd
                            PixToFill -= ColWidthToAdd
                        End If
                    End If
                Next
            End If
            If ResizeRowHeaders = True Then
                If Sprd.Sheets(SheetName).RowHeader.Visible Then
                    If Sprd.Sheets(SheetName).RowHeader.ColumnCount > 0 Then
                        For i = 0 To Sprd.Sheets(SheetName).RowHeader.ColumnCount - 1
                            If i = Sprd.Sheets(SheetName).RowHeader.ColumnCount - 1 Then
                                ' The last row header column takes whatever is left, so any
                                ' rounding remainder ends up there when row headers are resized.
                                Sprd.Sheets(SheetName).RowHeader.Columns(i).Width += PixToFill
                            Else
                                If PixToFill >= ColWidthToAdd Then
                                    Sprd.Sheets(SheetName).RowHeader.Columns(i).Width += ColWidthToAdd
                                    PixToFill -= ColWidthToAdd
                                End If
                            End If
                        Next
                    End If
                End If
            End If
        End If
    End Sub
    Function NumRowsToFit(Sprd As FpSpread) As Integer
        'returns the number of rows that fit in the spread without a vertical scroll bar.
        Dim RowHeight, RowsToAdd As Integer
        Dim o As Object
        RowsToAdd = Sprd.Height
        RowsToAdd = RowsToAdd - (2 * System.Windows.Forms.SystemInformation.Border3DSize.Height)
        ' This uses ActiveSheet, not a sheet index, unlike the other helpers.
        If Sprd.ActiveSheet.ColumnHeader.Visible = True Then
            If Sprd.ActiveSheet.ColumnHeader.RowCount > 0 Then
                For i As Integer = 0 To Sprd.ActiveSheet.ColumnHeader.RowCount - 1
                    ' Each header row counts 2 * Border3DSize.Height less than its height. For
                    ' example, a 24 pixel row with 2 pixel borders removes 20.
                    RowsToAdd -= CInt(Sprd.ActiveSheet.ColumnHeader.Rows(i).Height - (2 * System.Windows.Forms.SystemInformation.Border3DSize.Height))
                Next
            End If
        End If
        For Each o In Sprd.Controls
            If TypeOf o Is FpHorizontalScrollBar Then
                Dim Hsb As New FpHorizontalScrollBar
                Hsb = o
                If Hsb.Height > 0 Then
                    RowsToAdd -= Hsb.Height
                End If
                Exit For
            End If
        Next
        If Sprd.ActiveSheet.Rows.Count > 0 Then
            ' Every row is assumed to be as tall as row 0, less the borders. Row 0 must be taller
            ' than twice the 3D border height, or the division fails. Partial rows are dropped,
            ' so 10.6 rows reports 10.
            RowHeight = CInt(Sprd.ActiveSheet.Rows(0).Height - (2 * System.Windows.Forms.SystemInformation.Border3DSize.Height))
            NumRowsToFit = CInt(Math.Floor(RowsToAdd / CDbl(RowHeight)))
        Else
            ' An empty sheet assumes 25 pixel rows. The count is set to 1 and back to 0, so the
            ' sheet is still empty on return.
            RowHeight = 25
            Sprd.ActiveSheet.Rows.Count = 1
            Sprd.ActiveSheet.Rows.Count = 0
            NumRowsToFit = CInt(Math.Floor(RowsToAdd / CDbl(RowHeight)))
        End If
    End Function
    Function GetVerticalScrollWidth(sprd As FpSpread) As Integer
        Dim Width As Integer = SystemInformation.VerticalScrollBarWidth
        ' The policy decides first. Never gives 0 and Always gives the system width without
        ' looking at the control.
        If sprd.VerticalScrollBarPolicy = ScrollBarPolicy.Never Then
            Return 0
        ElseIf sprd.VerticalScrollBarPolicy = ScrollBarPolicy.Always Then
            Return Width
        End If
        Dim o As Object
        For Each o In sprd.Controls
            If TypeOf o Is FpVerticalScrollBar Then
                Dim Vsb As New FpVerticalScrollBar
                Vsb = o
                ' Only an embedded bar with no width gives 0. If no bar control is found, the
                ' system width is returned.
                If Vsb.Width <= 0 Then
                    Width = 0
                End If
                Exit For
            End If
        Next
        Return Width
    End Function
    ''' <summary>
    ''' Height is measured on sheet 0 only, using the first column header row, all rows and both 3D
    ''' borders, then capped at MaxHeight. For example, a 20 header plus 5 rows of 20 plus 4 of
    ''' border gives 124.
    ''' </summary>
    Function SizeSpreadToRows(Sprd As FpSpread, MaxHeight As Integer, Optional CheckHScroll As Boolean = False) As Integer
        'PURPOSE: fit the whole spread within a given height. Take any
        'autosized rows.
        '   NOTES: we could allow for a vertical scrollbar, but assume if the current
        '   height of the spread will show 2 scrollbars,
        '   then the entire spread would need 2 scroll bars
        '   so we don't worry about the height of the
        '   vertical scroll bar. do Allow for a horizontal scrollbar.
        'first, figure out how tall the headers are
        Dim Height, i As Integer
        Height = 0
        If Sprd.Sheets(0).ColumnHeader.Visible = True Then
            Height += Sprd.Sheets(0).ColumnHeader.Rows(0).Height
        End If
        For i = 0 To Sprd.Sheets(0).Rows.Count - 1
            Height += Sprd.Sheets(0).Rows(i).Height
        Next i
        Height += (2 * System.Windows.Forms.SystemInformation.Border3DSize.Height)
        ' When CheckHScroll is True, the embedded bar's height is added here; otherwise
        ' HorizontalScrollBarHeight is added below.
        If CheckHScroll = True Then
            Dim o As Object
            For Each o In Sprd.Controls
                If TypeOf o Is FpHorizontalScrollBar Then
                    Dim Hsb As New FpHorizontalScrollBar
                    Hsb = o
                    If Hsb.Height > 0 Then
                        Height += Hsb.Height
                    End If
                    Exit For
                End If
            Next
        ElseIf Sprd.HorizontalScrollBarHeight > 0 Then
            Height += Sprd.HorizontalScrollBarHeight
        End If
        Return Math.Min(Height, MaxHeight)
    End Function
    ''' <summary>
    ''' Returns 0 both when there is no vertical bar and when it is hidden.
    ''' </summary>
    Function GetSpreadVerticalScrollWidth(ByRef Sprd As FpSpread) As Single
        Dim o As Object
        For Each o In Sprd.Controls
            If TypeOf o Is FpVerticalScrollBar Then
                Dim Vsb As New FpVerticalScrollBar
                Vsb = o
                Return Vsb.Width
            End If
        Next
        Return 0
    End Function
    Function GetSpreadHorizontalScrollWidth(ByRef Sprd As FpSpread) As Single
        Dim o As Object
        For Each o In Sprd.Controls
            If TypeOf o Is FpHorizontalScrollBar Then
                Dim Hsb As New FpHorizontalScrollBar
                Hsb = o
                ' For a horizontal bar, Width is its length across the spread; its thickness would
                ' be Height.
                Return Hsb.Width
            End If
        Next
        Return 0
    End Function
    'this sub is called to get the allowable .maximized dimensions for the host form
    Function MaxSize() As Size
        ' The child may use 92% of the main window height and 97% of its width, before frame and
        ' strip deductions.
        Dim h As Integer = CInt(0.92 * FormMain.Height)
        Dim w As Integer = CInt(0.97 * FormMain.Width)
        ' Half the horizontal frame is one side border. For example, 1000 - 984 gives 8.
        Dim OneBorder As Integer = (FormMain.Width - FormMain.ClientSize.Width) / 2
        ' The vertical frame minus both side borders leaves the caption part. For example, 800 -
        ' 761 - 16 gives 23, so h becomes 736 - 23 = 713.
        Dim TotalBorderHeight As Integer = FormMain.Height - FormMain.ClientSize.Height - (2 * OneBorder)
        h -= TotalBorderHeight
        ' Each visible strip costs its height less 2 pixels.
        If FormMain.MenuStripScreens.Visible Then h -= FormMain.MenuStripScreens.Height - 2
        If FormMain.StatusStrip.Visible Then h -= FormMain.StatusStrip.Height - 2
        If FormMain.HorizontalScroll.Visible Then h -= SystemInformation.HorizontalScrollBarHeight
        If FormMain.VerticalScroll.Visible Then w -= SystemInformation.VerticalScrollBarWidth
        MaxSize = New Size(w, h)
    End Function

    Sub Define_Gradient_Brush()
    End Sub
    Function GetColWidth(ByRef Sprd As FpSpread, ColNum As Integer, Optional ByVal SheetNum As Integer = 0) As Integer
        Dim NumChars As Integer = 0
        With Sprd.Sheets(SheetNum)
            ' A ColNum past the last column gives 0 instead of throwing.
            If .Columns.Count <= ColNum Then Return 0
            For i As Integer = 0 To .ColumnHeader.Rows.Count - 1
                NumChars = Math.Max(.ColumnHeader.Cells(i, ColNum).Text.Length, NumChars)
            Next
            For i As Integer = 0 To .Rows.Count - 1
                NumChars = Math.Max(.Cells(i, ColNum).Text.Length, NumChars)
            Next
            ' the font size is a measure of the number of pixels that a single char could span.
            GetColWidth = CInt(Sprd.Font.Size * NumChars)
        End With
    End Function
#End Region
End Module
