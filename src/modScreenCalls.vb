Option Explicit On
Option Strict On

Imports FarPoint.Win.Spread

Module modScreenCalls

    Public Sub SetRowHeights(ByVal Sheet As SheetView, ByVal StartRowNum As Integer, ByVal EndRowNum As Integer, ByVal RowHeightMultiplier As Single)
        '=========================================================================================================
        ' Purpose - To adjust the height of rows. Causes that are being used in JALNENEX are:
        '
        '           Setting row heights based on the font size in Spread
        '           Setting row heights dependent on the resolution of the screen
        '           Setting row heights based on paper size for printing
        '
        ' Inputs  - Sheet - the Spread sheet containing the rows. Sheet could be from any Spread Control on
        '                   on any tab on any form.
        '         - StartRowNum - the row index number (0-n) of the first row to change.
        '         - EndRowNum - the row index number (0-n) of the last row to change.
        '                       End - Start + 1 = number of rows to adjust. 
        '         - RowHeightMultiplier - the multiplier to use to set the height of the row. This number is the 
        '                       multiplier of the row's preferred height.
        '                       Ex. if RowHeightMultiplier = 1.2, the row height is set to 120% of the
        '                       preferred height of the row.
        '=========================================================================================================
        Dim rw As Integer

        ' A multiplier outside 0.5 to 5 returns without changing any row, and so does NaN, because
        ' both comparisons are then false.
        If Not (RowHeightMultiplier >= 0.5 And RowHeightMultiplier <= 5) Then Exit Sub

        With Sheet
            ' If StartRowNum is greater than EndRowNum, the loop runs zero times. The bounds are
            ' not checked against the sheet's row count.
            For rw = StartRowNum To EndRowNum
                ' Each row is sized from its own preferred height. For example, a preferred height
                ' of 20 with a multiplier of 1.2 gives 24.
                .Rows(rw).Height = .Rows(rw).GetPreferredHeight() * RowHeightMultiplier
            Next
        End With

    End Sub

    Private Sub SetAllFormsRefreshStatus(ByVal RefrshWhat As modEnums.RefreshWhat)
        '=========================================================================================================
        ' Purpose - To set the RefreshWht property to the new status for all forms. The RefreshWht is only 
        '           changed if the new status is a higher number than the current one.
        ' Inputs  - RefrshWhat - the new status to set the RefreshWht to
        '=========================================================================================================

        If IsNothing(FormFeeds) = False Then
            ' The status only ever rises, never falls. The comparison relies on the numeric order
            ' of the RefreshWhat values. A form reference that is Nothing is skipped.
            If RefrshWhat > CType(FormFeeds.RefreshWht, modEnums.RefreshWhat) Then FormFeeds.RefreshWht = CType(RefrshWhat, Integer)
        End If

        If IsNothing(FormFeeds) = False Then
            ' This check runs after FormFeeds has already been raised, so it finds the status
            ' equal and makes no change.
            If RefrshWhat > CType(FormFeeds.RefreshWht, modEnums.RefreshWhat) Then FormFeeds.RefreshWht = CType(RefrshWhat, Integer)
        End If

        If IsNothing(FormCattleGroups) = False Then
            If RefrshWhat > CType(FormCattleGroups.RefreshWht, modEnums.RefreshWhat) Then FormCattleGroups.RefreshWht = CType(RefrshWhat, Integer)
        End If

        If IsNothing(FormSimulation) = False Then
            If RefrshWhat > CType(FormSimulation.RefreshWht, modEnums.RefreshWhat) Then FormSimulation.RefreshWht = CType(RefrshWhat, Integer)
        End If

        If IsNothing(FormDaySteps) = False Then
            If RefrshWhat > CType(FormDaySteps.RefreshWht, modEnums.RefreshWhat) Then FormDaySteps.RefreshWht = CType(RefrshWhat, Integer)
        End If

    End Sub

    Public Sub AutoSizeAllColsInFPSheet(ByRef FarPointSheet As SheetView,
                                        Optional ByVal FirstCol As Integer = -1, Optional ByVal LastCol As Integer = -1)
        '=========================================================================================================
        '  Purpose - To have the Spread control adjust the column widths so all of the info in the cells is visible
        '            You always must lock spread sheets when calling this procedure. Unless the sheet is locked, all
        '            cell entries will show "". When called, the routine will look thru all the cells down the column
        '            and determine what column width to set the column to. If any data used for the size calc is in 
        '            columns 0 or 1, don't call this routine unless you use the FirstCol parameter to start at 2 or higher.
        '
        ' Inputs    FarPointSheet - FarPoint Sheet that contains the columns to change; FirstCol - first Col number to
        '           check. It is the users responsibility to make sure the first Col is >= 0. LastCol is the last Col
        '           to check. 
        '=========================================================================================================
        Dim ColIndx As Single
        Dim FirstIndex As Integer
        Dim LastIndex As Integer
        ' Only -1 means "use the default". Any other negative FirstCol or LastCol is used as
        ' given.
        If FirstCol = -1 Then
            FirstIndex = 0
        Else
            FirstIndex = FirstCol
        End If
        If LastCol = -1 Then
            LastIndex = FarPointSheet.ColumnCount - 1
        Else
            LastIndex = LastCol
        End If
        'Always check at least through Col 2.
        If LastIndex < 2 Then LastIndex = 2
        ' Any exception ends the loop without a message. Columns already resized keep their new
        ' widths, and the rest stay as they were. When LastIndex has been raised to 2, it can
        ' point past the last column.
        Try
            For h As Integer = FirstIndex To LastIndex
                ' The preferred width is kept as a Single and assigned without rounding.
                ColIndx = FarPointSheet.GetPreferredColumnWidth(h, True, False, True)
                FarPointSheet.Columns(h).Width = ColIndx
            Next h
        Catch ex As Exception
        End Try
    End Sub

    Public Function SetRowHeaderIndentStr(ByVal RowHeaderIndentSpaces As Integer) As String
        '=========================================================================================================
        '  Purpose - Generate a string of spaces that is added to the Row Headers to help format the look of the
        '            Report Row Header Lbls. The Row Header Indent value is input using the Tools - Options Menu 
        '            selection. It can be set to any number 0 to 8, with 3 being default.
        '  Inputs  - RowHeaderIndentSpaces - the number of spaces that should be added to the left of the Row Hdr 
        '                                    Labels in the Row Headers.
        '=========================================================================================================
        Dim IndentStr As String = ""

        ' A count outside 0 to 8 returns the empty string, the same result as 0. For example, 3
        ' gives three spaces.
        If (RowHeaderIndentSpaces >= 0 And RowHeaderIndentSpaces <= 8) Then
            For h As Integer = 1 To RowHeaderIndentSpaces
                IndentStr += " "
            Next h
        End If
        SetRowHeaderIndentStr = IndentStr
    End Function
End Module
