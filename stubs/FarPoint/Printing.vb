' Stand-in for FarPoint Spread for WinForms: printing a sheet through System.Drawing.Printing,
' written from this program's calls. The grid is drawn as on screen, scaled to the page width.
Imports System.Drawing.Printing

Namespace FarPoint.Win.Spread

    Partial Public Class FpSpread

        Public Sub PrintSheet(sheetIndex As Integer)
            PrintSheet(Sheets(sheetIndex))
        End Sub

        Public Sub PrintSheet(sheet As SheetView)
            CommitEdit(False)
            Dim info = If(sheet.PrintInfo, New PrintInfo)
            Using doc As New PrintDocument With {.DocumentName = sheet.SheetName}
                Dim job As New SheetPrintJob(sheet, info)
                Dim m = info.Margin
                If m IsNot Nothing AndAlso (m.Left Or m.Right Or m.Top Or m.Bottom) <> 0 Then
                    doc.DefaultPageSettings.Margins = New Margins(m.Left, m.Right, m.Top, m.Bottom)
                End If
                If info.Orientation = PrintOrientation.Auto Then
                    Dim portraitWidth = 850 - doc.DefaultPageSettings.Margins.Left - doc.DefaultPageSettings.Margins.Right
                    Try
                        portraitWidth = Math.Min(doc.DefaultPageSettings.PaperSize.Width, doc.DefaultPageSettings.PaperSize.Height) - doc.DefaultPageSettings.Margins.Left - doc.DefaultPageSettings.Margins.Right
                    Catch ex As InvalidPrinterException
                    End Try
                    doc.DefaultPageSettings.Landscape = job.GridWidth > portraitWidth
                Else
                    doc.DefaultPageSettings.Landscape = info.Orientation = PrintOrientation.Landscape
                End If
                AddHandler doc.BeginPrint, Sub(s, e) job.Restart()
                AddHandler doc.PrintPage, AddressOf job.PrintPage
                If info.Preview Then
                    Using dlg As New PrintPreviewDialog With {.Document = doc, .Width = 900, .Height = 700, .UseAntiAlias = True}
                        dlg.ShowDialog(FindForm())
                    End Using
                Else
                    If info.ShowPrintDialog Then
                        Using pd As New PrintDialog With {.Document = doc, .UseEXDialog = True}
                            If pd.ShowDialog(FindForm()) <> DialogResult.OK Then Return
                        End Using
                    End If
                    doc.Print()
                End If
            End Using
        End Sub

    End Class

    ' Lays out one sheet over pages: rows run down the pages, columns are scaled to fit the width.
    Friend Class SheetPrintJob
        Private ReadOnly sv As SheetView
        Private ReadOnly info As PrintInfo
        Private ReadOnly rows, cols, headRows, headCols As List(Of Integer)
        Private nextRow, page, pageCount As Integer

        Public Sub New(sheet As SheetView, info As PrintInfo)
            sv = sheet : Me.info = info
            Dim r1 = 0, r2 = sv.RowCount - 1, c1 = 0, c2 = sv.ColumnCount - 1
            If info.PrintType = PrintType.CellRange Then
                r1 = Math.Max(0, info.RowStart) : r2 = Math.Min(r2, info.RowEnd)
                c1 = Math.Max(0, info.ColStart) : c2 = Math.Min(c2, info.ColEnd)
            End If
            If info.UseMax Then
                ' Only as far as the last row and column that hold something.
                Dim lastR = -1, lastC = -1
                For r = r1 To Math.Min(r2, sv.RowList.Count - 1)
                    For Each kv In sv.RowList(r).Cells
                        If kv.Key >= c1 AndAlso kv.Key <= c2 AndAlso kv.Value.Value IsNot Nothing AndAlso kv.Value.Value.ToString() <> "" Then
                            lastR = r : lastC = Math.Max(lastC, kv.Key + kv.Value.ColumnSpan - 1)
                        End If
                    Next
                    If sv.RowList(r).HeaderCells.Values.Any(Function(d) d.Value IsNot Nothing AndAlso d.Value.ToString() <> "") Then lastR = r
                Next
                r2 = Math.Min(r2, lastR) : c2 = Math.Min(c2, Math.Max(lastC, c1))
            End If
            rows = Visible(AreaKind.Data, True, r1, r2)
            cols = Visible(AreaKind.Data, False, c1, c2)
            Dim showCH = If(info.ShowColumnHeader = PrintHeader.Inherit, sv.ColumnHeader.Visible, info.ShowColumnHeader = PrintHeader.Show)
            Dim showRH = If(info.ShowRowHeader = PrintHeader.Inherit, sv.RowHeader.Visible, info.ShowRowHeader = PrintHeader.Show)
            headRows = If(showCH, Visible(AreaKind.ColumnHeader, True, 0, sv.HeaderRowCountValue - 1), New List(Of Integer))
            headCols = If(showRH, Visible(AreaKind.RowHeader, False, 0, sv.HeaderColCountValue - 1), New List(Of Integer))
        End Sub

        Private Function Visible(area As AreaKind, isRow As Boolean, first As Integer, last As Integer) As List(Of Integer)
            Return Enumerable.Range(first, Math.Max(0, last - first + 1)).Where(Function(i) sv.LineVisible(area, isRow, i) AndAlso sv.LineSize(area, isRow, i) > 0).ToList()
        End Function

        Private Function Size(area As AreaKind, isRow As Boolean, list As List(Of Integer)) As Integer
            Return list.Sum(Function(i) CInt(sv.LineSize(area, isRow, i)))
        End Function

        Public ReadOnly Property GridWidth As Integer
            Get
                Return Size(AreaKind.RowHeader, False, headCols) + Size(AreaKind.Data, False, cols)
            End Get
        End Property

        Public Sub Restart()
            nextRow = 0 : page = 0 : pageCount = 0
        End Sub

        Private Function Slots(area As AreaKind, isRow As Boolean, list As IEnumerable(Of Integer), origin As Integer) As List(Of FpSpread.Slot)
            Dim result As New List(Of FpSpread.Slot)
            For Each i In list
                Dim s = CInt(sv.LineSize(area, isRow, i))
                result.Add(New FpSpread.Slot With {.Index = i, .Pos = origin, .Size = s})
                origin += s
            Next
            Return result
        End Function

        ' How many rows fit from a starting row in a given height (at least one).
        Private Function RowsThatFit(start As Integer, height As Single, scale As Single) As Integer
            Dim used As Single = 0, n = 0
            For k = start To rows.Count - 1
                used += sv.LineSize(AreaKind.Data, True, rows(k)) * scale
                If used > height AndAlso n > 0 Then Exit For
                n += 1
            Next
            Return n
        End Function

        Public Sub PrintPage(sender As Object, e As PrintPageEventArgs)
            Dim g = e.Graphics
            ' On a printer (not a preview) Mono draws text 100/72 too large and out of place in
            ' Display units; points scaled by 0.72 keep the hundredths of an inch and bring the
            ' text back to size. Mono's preview page stays upright for Landscape, so the
            ' landscape page is turned onto it.
            If Type.GetType("Mono.Runtime") IsNot Nothing AndAlso Not DirectCast(sender, PrintDocument).PrintController.IsPreview Then
                g.PageUnit = GraphicsUnit.Point : g.ScaleTransform(0.72F, 0.72F)
            ElseIf e.PageSettings.Landscape AndAlso e.PageBounds.Width < e.PageBounds.Height Then
                g.TranslateTransform(e.PageBounds.Width, 0) : g.RotateTransform(90)
            End If
            Dim area = e.MarginBounds
            Dim headH = DrawHeaderFooter(g, info.Header, area, True, True)
            Dim footH = DrawHeaderFooter(g, info.Footer, area, False, True)
            Dim top = area.Top + headH
            Dim height = area.Height - headH - footH
            Dim scale = CSng(Math.Min(1.0, area.Width / Math.Max(1, GridWidth)))
            Dim headerHeight = Size(AreaKind.ColumnHeader, True, headRows) * scale
            If pageCount = 0 Then
                Dim k = 0
                Do
                    pageCount += 1
                    k += RowsThatFit(k, height - headerHeight, scale)
                Loop While k < rows.Count
            End If
            page += 1
            Dim n = RowsThatFit(nextRow, height - headerHeight, scale)
            DrawHeaderFooter(g, info.Header, area, True, False)
            DrawHeaderFooter(g, info.Footer, area, False, False)

            Dim state = g.Save()
            g.TranslateTransform(area.Left, top)
            g.ScaleTransform(scale, scale)
            Dim hw = Size(AreaKind.RowHeader, False, headCols), hh = Size(AreaKind.ColumnHeader, True, headRows)
            Dim rSlots = Slots(AreaKind.Data, True, rows.Skip(nextRow).Take(n), hh)
            Dim cSlots = Slots(AreaKind.Data, False, cols, hw)
            FpSpread.PaintArea(g, sv, AreaKind.Data, rSlots, cSlots, True)
            If info.ShowGrid AndAlso rSlots.Count > 0 AndAlso cSlots.Count > 0 Then
                For Each r In rSlots
                    For Each c In cSlots
                        g.DrawRectangle(Pens.LightGray, c.Pos, r.Pos, c.Size, r.Size)
                    Next
                Next
            End If
            FpSpread.PaintArea(g, sv, AreaKind.ColumnHeader, Slots(AreaKind.ColumnHeader, True, headRows, 0), cSlots, True)
            FpSpread.PaintArea(g, sv, AreaKind.RowHeader, rSlots, Slots(AreaKind.RowHeader, False, headCols, 0), True)
            g.Restore(state)

            nextRow += n
            e.HasMorePages = nextRow < rows.Count
        End Sub

        Private Shared Function Quoted(spec As String, ByRef i As Integer) As String
            Dim q1 = spec.IndexOf(""""c, i)
            Dim q2 = If(q1 < 0, -1, spec.IndexOf(""""c, q1 + 1))
            If q1 <> i OrElse q2 < 0 Then Return Nothing
            i = q2 + 1
            Return spec.Substring(q1 + 1, q2 - q1 - 1)
        End Function

        ' Header and footer text use codes: /l /c /r start the left, centre and right parts;
        ' /fn"name" /fz"size" /fb1 /fi1 /fu1 set the font; /p page, /pc page count, /ds /dl date,
        ' /ts time, /n new line. Returns the height used; draws unless measureOnly.
        Private Function DrawHeaderFooter(g As Graphics, spec As String, bounds As Rectangle, isHeader As Boolean, measureOnly As Boolean) As Integer
            If String.IsNullOrEmpty(spec) Then Return 0
            Dim parts As New List(Of Tuple(Of Char, String, Font))
            Dim fontName = "Arial", fontSize = 10.0F, bold = False, italic = False, under = False
            Dim align = "l"c
            Dim sb As New Text.StringBuilder
            Dim flush = Sub()
                            Dim t = sb.ToString().Trim()
                            If t <> "" Then
                                Dim st = If(bold, FontStyle.Bold, FontStyle.Regular) Or If(italic, FontStyle.Italic, FontStyle.Regular) Or If(under, FontStyle.Underline, FontStyle.Regular)
                                parts.Add(Tuple.Create(align, t, New Font(fontName, fontSize, st)))
                            End If
                            sb.Clear()
                        End Sub
            Dim pos = 0
            While pos < spec.Length
                Dim rest = spec.Substring(pos)
                If rest.StartsWith("/fn") Then
                    pos += 3 : Dim v = Quoted(spec, pos) : If v IsNot Nothing Then fontName = v
                ElseIf rest.StartsWith("/fz") Then
                    pos += 3 : Dim v = Quoted(spec, pos) : Dim sz As Single : If Single.TryParse(v, sz) Then fontSize = sz
                ElseIf rest.StartsWith("/fb") OrElse rest.StartsWith("/fi") OrElse rest.StartsWith("/fu") Then
                    Dim onOff = rest.Length < 4 OrElse rest(3) <> "0"c
                    Select Case rest(2)
                        Case "b"c : bold = onOff
                        Case "i"c : italic = onOff
                        Case Else : under = onOff
                    End Select
                    pos += If(rest.Length > 3 AndAlso (rest(3) = "0"c OrElse rest(3) = "1"c), 4, 3)
                ElseIf rest.StartsWith("/pc") Then
                    sb.Append(pageCount) : pos += 3
                ElseIf rest.StartsWith("/p") Then
                    sb.Append(page) : pos += 2
                ElseIf rest.StartsWith("/ds") Then
                    sb.Append(Date.Now.ToShortDateString()) : pos += 3
                ElseIf rest.StartsWith("/dl") Then
                    sb.Append(Date.Now.ToLongDateString()) : pos += 3
                ElseIf rest.StartsWith("/ts") OrElse rest.StartsWith("/tl") Then
                    ' "/tl" gives the same short time as "/ts" in this stub, whereas FarPoint
                    ' prints the long time for "/tl".
                    sb.Append(Date.Now.ToShortTimeString()) : pos += 3
                ElseIf rest.StartsWith("/n") Then
                    sb.Append(vbLf) : pos += 2
                ElseIf rest.StartsWith("/l") OrElse rest.StartsWith("/c") OrElse rest.StartsWith("/r") Then
                    flush() : align = rest(1) : pos += 2
                Else
                    sb.Append(spec(pos)) : pos += 1
                End If
            End While
            flush()
            Dim h = 0
            For Each p In parts
                h = Math.Max(h, CInt(Math.Ceiling(g.MeasureString(p.Item2, p.Item3).Height)))
            Next
            If Not measureOnly Then
                Dim rect = New Rectangle(bounds.Left, If(isHeader, bounds.Top, bounds.Bottom - h), bounds.Width, h)
                For Each p In parts
                    Using sf As New StringFormat With {.Alignment = If(p.Item1 = "c"c, StringAlignment.Center, If(p.Item1 = "r"c, StringAlignment.Far, StringAlignment.Near))}
                        g.DrawString(p.Item2, p.Item3, Brushes.Black, rect, sf)
                    End Using
                Next
            End If
            For Each p In parts
                p.Item3.Dispose()
            Next
            Return If(h = 0, 0, h + 8)
        End Function
    End Class

End Namespace
