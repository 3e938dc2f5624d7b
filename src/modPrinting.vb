' Prints the active sheet of a Spread control, limited to a multi-cell selection when there is one
' and otherwise covering the whole sheet, with fixed margins, a localized header and footer, and
' smart-print scaling chosen by orientation. All settings are built into a new PrintInfo that
' replaces the sheet's own before PrintSheet runs. Any exception is shown as a localized message
' box rather than rethrown.
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.Model
Imports FarPoint.Win.Spread.CellType
Imports System.Drawing.Printing

Module modPrinting

    Sub PrintFPSpread(ByVal fpsSpread As FarPoint.Win.Spread.FpSpread, Optional ByVal WantsPreview As Boolean = True, Optional ByVal Orientation As FarPoint.Win.Spread.PrintOrientation = PrintOrientation.Auto)
        Dim pi As New FarPoint.Win.Spread.PrintInfo
        Dim pm As FarPoint.Win.Spread.PrintMargin
        pm = New PrintMargin
        Try
            Dim objsheet As FarPoint.Win.Spread.SheetView
            objsheet = fpsSpread.ActiveSheet

            Dim selection As FarPoint.Win.Spread.Model.CellRange
            ' Only the first selection range is used, and a single selected cell is treated the
            ' same as no selection.
            selection = objsheet.GetSelection(0)
            If Not IsNothing(selection) Then
                If selection.ColumnCount > 1 Or selection.RowCount > 1 Then
                    ' A value of -1 marks a whole-row or whole-column selection and is widened to
                    ' the full sheet. For example, Row 2 with RowCount 3 prints rows 2 through
                    ' 2+(3-1)=4.
                    pi.ColStart = If(selection.Column = -1, 0, selection.Column)
                    pi.ColEnd = If(selection.ColumnCount = -1, objsheet.ColumnCount - 1, selection.Column + (selection.ColumnCount - 1))
                    pi.RowStart = If(selection.Row = -1, 0, selection.Row)
                    pi.RowEnd = If(selection.RowCount = -1, objsheet.RowCount - 1, selection.Row + (selection.RowCount - 1))
                Else
                    pi.ColStart = 0 'Default the starting column
                    pi.ColEnd = objsheet.ColumnCount - 1
                    pi.RowStart = 0 'Default the starting row
                    pi.RowEnd = objsheet.RowCount - 1
                End If
            Else
                pi.ColStart = 0 'Default the starting column
                pi.ColEnd = objsheet.ColumnCount - 1
                pi.RowStart = 0 'Default the starting row
                pi.RowEnd = objsheet.RowCount - 1
            End If

            pi.ShowGrid = False
            pi.ShowRowHeader = PrintHeader.Inherit
            pi.ShowColumnHeader = PrintHeader.Inherit
            pi.UseMax = True
            pi.ShowPrintDialog = True
            pi.PrintType = PrintType.CellRange

            pm.Left = 50
            pm.Right = 50
            pm.Top = 40
            pm.Bottom = 40
            pm.Header = 25
            pm.Footer = 25

            ' The Spread codes /l, /c and /r start the left, centre and right sections, and /fn,
            ' /fz, /fb and /fu set font name, size, bold and underline.
            pi.Header = "/l /fn""Arial"" /fz""12"" /fb1 " & ProgramNameMedium & "/c /fn""Arial"" /fz""14"" /fb1 /fu1" & RM.GetString(objsheet.SheetName) & " " & RM.GetString("Report") & "/r /fn""Arial"" /fz""12"" /fb1 /fu0" & RM.GetString(My.Settings.ProgramMode) & " " & RM.GetString("Mode")
            ' /ds inserts the print date, /p the page number and /pc the page count.
            pi.Footer = "/l " & RM.GetString("Printed") & " /ds /c " & RM.GetString("Page") & " /p " & RM.GetString("of") & " /pc"
            pi.Margin = pm

            ' Auto leaves the pages-wide limit unset, while a fixed orientation scales the width
            ' to fit one page.
            Select Case (Orientation)
                Case PrintOrientation.Auto
                    pi.Orientation = PrintOrientation.Auto
                    pi.UseSmartPrint = True
                Case PrintOrientation.Portrait
                    pi.Orientation = PrintOrientation.Portrait
                    pi.UseSmartPrint = True
                    pi.SmartPrintPagesWide = 1
                Case PrintOrientation.Landscape
                    pi.Orientation = PrintOrientation.Landscape
                    pi.UseSmartPrint = True
                    pi.SmartPrintPagesWide = 1
            End Select

            pi.Preview = WantsPreview
            ' This must be assigned before PrintSheet, which prints from the sheet's PrintInfo.
            objsheet.PrintInfo = pi

            fpsSpread.PrintSheet(objsheet)
        Catch ex As Exception
            MsgBox(RM.GetString("An error occured while attempting to print a screen.") & vbNewLine & vbNewLine & RM.GetString("Please try again."), MsgBoxStyle.OkOnly, RM.GetString("Printing Error"))
        End Try
    End Sub

End Module
