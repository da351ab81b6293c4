' Stand-in for FarPoint Spread, written from what LinkDr20 calls.
' SheetPainter: lays out a sheet (column lefts, row tops, header size) and draws it with GDI+.
' Shared by FpSpread.OnPaint (screen) and SheetPrinter (pages).
Option Strict On

Imports System.Drawing
Imports System.Drawing.Drawing2D

Namespace FarPoint.Win.Spread

    Friend NotInheritable Class SheetPainter
        Private Const RowHeaderColumnWidth As Single = 40
        Private Shared ReadOnly GridColor As Color = Color.LightGray
        Private Shared ReadOnly HeaderGridColor As Color = Color.Gray
        Private Shared ReadOnly HighlightColor As Color = Color.FromArgb(70, 51, 153, 255)

        Private ReadOnly sheet As SheetView
        Private ReadOnly font As Font
        Private ReadOnly headerBack As Color = SystemColors.Control
        Private ReadOnly headerFore As Color = SystemColors.ControlText
        Private ReadOnly headerFont As Font
        Friend ReadOnly ShowColumnHeader As Boolean
        Friend ReadOnly ShowRowHeader As Boolean
        Friend HighlightSelection As Boolean

        ''' <summary>Left edge of each column from the data area's left; ColumnCount + 1 entries.</summary>
        Friend ReadOnly ColumnLefts As Single()
        ''' <summary>Top of each data row from the data area's top (hidden rows take no height); RowCount + 1 entries.</summary>
        Friend ReadOnly RowTops As Single()
        ''' <summary>Top of each column header row; ColumnHeader.RowCount + 1 entries.</summary>
        Friend ReadOnly HeaderRowTops As Single()

        ''' <param name="headerStyle">Named style for header colours and font, or Nothing for the defaults.</param>
        Friend Sub New(sheet As SheetView, font As Font, headerStyle As NamedStyle)
            Me.sheet = sheet
            Me.font = font
            headerFont = font
            If headerStyle IsNot Nothing Then
                If Not headerStyle.BackColor.IsEmpty Then headerBack = headerStyle.BackColor
                If Not headerStyle.ForeColor.IsEmpty Then headerFore = headerStyle.ForeColor
                If headerStyle.Font IsNot Nothing Then headerFont = headerStyle.Font
            End If
            ShowColumnHeader = sheet.ColumnHeader.Visible AndAlso sheet.ColumnHeaderRowCount > 0
            ShowRowHeader = sheet.RowHeader.Visible AndAlso sheet.RowHeaderColumnCount > 0

            Dim cols = sheet.ColumnCount
            ColumnLefts = New Single(cols) {}
            For c = 0 To cols - 1
                ColumnLefts(c + 1) = ColumnLefts(c) + sheet.Columns.Get(c).Width
            Next
            RowTops = Tops(sheet.DataArea)
            HeaderRowTops = Tops(sheet.ColumnHeader.Area)
        End Sub

        Private Shared Function Tops(area As CellArea) As Single()
            Dim result = New Single(area.Count) {}
            For r = 0 To area.Count - 1
                Dim row = area.RowList(r)
                result(r + 1) = result(r) + If(row.Visible, row.Height, 0)
            Next
            Return result
        End Function

        Friend ReadOnly Property RowHeaderWidth As Single
            Get
                Return If(ShowRowHeader, RowHeaderColumnWidth * sheet.RowHeaderColumnCount, 0)
            End Get
        End Property

        Friend ReadOnly Property HeaderHeight As Single
            Get
                Return If(ShowColumnHeader, HeaderRowTops(HeaderRowTops.Length - 1), 0)
            End Get
        End Property

        Friend ReadOnly Property TableWidth As Single
            Get
                Return RowHeaderWidth + ColumnLefts(ColumnLefts.Length - 1)
            End Get
        End Property

        ''' <summary>
        ''' Draws the column header at (x, y) and below it the data rows firstRow to endRow - 1,
        ''' moved up by scroll and clipped at clipBottom.
        ''' </summary>
        Friend Sub Draw(g As Graphics, x As Single, y As Single, firstRow As Integer, endRow As Integer, scroll As Single, clipBottom As Single)
            Dim dataTop = y + HeaderHeight
            Dim dataLeft = x + RowHeaderWidth
            Dim cols = sheet.ColumnCount
            Dim area = sheet.DataArea
            endRow = Math.Min(endRow, area.Count)

            Dim state = g.Save()
            g.SetClip(New RectangleF(x, dataTop, TableWidth + 1, Math.Max(0, clipBottom - dataTop)), CombineMode.Intersect)
            Dim covered = CoveredCells(area, cols)
            Dim baseTop = If(firstRow < RowTops.Length, RowTops(firstRow), 0)
            For r = firstRow To endRow - 1
                Dim row = area.RowList(r)
                If Not row.Visible Then Continue For
                Dim top = dataTop + RowTops(r) - baseTop - scroll
                If top > clipBottom Then Exit For
                Dim h = RowTops(r + 1) - RowTops(r)
                If ShowRowHeader AndAlso top + h >= dataTop Then
                    DrawCell(g, New RectangleF(x, top, RowHeaderWidth, h), (r + 1).ToString(), headerFont, headerFore, headerBack,
                             CellHorizontalAlignment.Center, CellVerticalAlignment.Center, False, HeaderGridColor, False)
                End If
                For c = 0 To cols - 1
                    If covered.Contains(Key(r, c)) Then Continue For
                    Dim cell = area.PeekCell(r, c)
                    Dim rs = 1, cs = 1
                    If cell IsNot Nothing Then
                        rs = Math.Min(cell.RowSpan, endRow - r)
                        cs = Math.Min(cell.ColumnSpan, cols - c)
                    End If
                    Dim rect As New RectangleF(dataLeft + ColumnLefts(c), top, ColumnLefts(c + cs) - ColumnLefts(c), RowTops(r + rs) - RowTops(r))
                    If rect.Bottom < dataTop OrElse rect.Width <= 0 OrElse rect.Height <= 0 Then Continue For
                    DrawDataCell(g, rect, r, c, row, cell)
                Next
            Next
            g.Restore(state)

            If ShowColumnHeader Then DrawColumnHeader(g, x, y)
        End Sub

        Private Sub DrawDataCell(g As Graphics, rect As RectangleF, r As Integer, c As Integer, row As Row, cell As Cell)
            Dim column = sheet.Columns.Get(c)
            Dim back = Color.White
            Dim fore = Color.Black
            Dim f = font
            Dim h = column.HorizontalAlignment
            If h = CellHorizontalAlignment.General Then h = sheet.DefaultStyle.HorizontalAlignment
            Dim v = row.VerticalAlignment
            Dim text = ""
            Dim isNumber = False
            If Not column.BackColor.IsEmpty Then back = column.BackColor
            If Not row.BackColor.IsEmpty Then back = row.BackColor
            If Not row.ForeColor.IsEmpty Then fore = row.ForeColor
            If cell IsNot Nothing Then
                If Not cell.BackColor.IsEmpty Then back = cell.BackColor
                If Not cell.ForeColor.IsEmpty Then fore = cell.ForeColor
                If cell.Font IsNot Nothing Then f = cell.Font
                If cell.HorizontalAlignment <> CellHorizontalAlignment.General Then h = cell.HorizontalAlignment
                If cell.VerticalAlignment <> CellVerticalAlignment.General Then v = cell.VerticalAlignment
                text = cell.Text
                isNumber = TypeOf cell.Value Is Double OrElse TypeOf cell.Value Is Integer OrElse TypeOf cell.Value Is Decimal OrElse
                           TypeOf cell.Value Is Single OrElse TypeOf cell.Value Is Long OrElse TypeOf cell.Value Is Short
            End If
            DrawCell(g, rect, text, f, fore, back, h, v, isNumber, GridColor, HighlightSelection AndAlso sheet.IsSelected(r, c))
            If cell IsNot Nothing AndAlso Not String.IsNullOrEmpty(cell.Note) Then
                Dim s = cell.NoteIndicatorSize
                Dim pts = {New PointF(rect.Right - s.Width, rect.Top), New PointF(rect.Right, rect.Top), New PointF(rect.Right, rect.Top + s.Height)}
                Using b As New SolidBrush(cell.NoteIndicatorColor)
                    g.FillPolygon(b, pts)
                End Using
            End If
        End Sub

        Private Sub DrawColumnHeader(g As Graphics, x As Single, y As Single)
            Dim area = sheet.ColumnHeader.Area
            Dim cols = sheet.ColumnCount
            Dim rows = area.Count
            Dim dataLeft = x + RowHeaderWidth
            If ShowRowHeader Then
                DrawCell(g, New RectangleF(x, y, RowHeaderWidth, HeaderHeight), "", headerFont, headerFore, headerBack,
                         CellHorizontalAlignment.Center, CellVerticalAlignment.Center, False, HeaderGridColor, False)
            End If
            Dim covered = CoveredCells(area, cols)
            For r = 0 To rows - 1
                If Not area.RowList(r).Visible Then Continue For
                For c = 0 To cols - 1
                    If covered.Contains(Key(r, c)) Then Continue For
                    Dim cell = area.PeekCell(r, c)
                    Dim rs = 1, cs = 1
                    Dim text = ""
                    Dim h = CellHorizontalAlignment.Center
                    Dim v = CellVerticalAlignment.Center
                    Dim back = headerBack
                    Dim fore = headerFore
                    Dim f = headerFont
                    If cell IsNot Nothing Then
                        rs = Math.Min(cell.RowSpan, rows - r)
                        cs = Math.Min(cell.ColumnSpan, cols - c)
                        text = cell.Text
                        If cell.HorizontalAlignment <> CellHorizontalAlignment.General Then h = cell.HorizontalAlignment
                        If cell.VerticalAlignment <> CellVerticalAlignment.General Then v = cell.VerticalAlignment
                        If Not cell.BackColor.IsEmpty Then back = cell.BackColor
                        If Not cell.ForeColor.IsEmpty Then fore = cell.ForeColor
                        If cell.Font IsNot Nothing Then f = cell.Font
                    End If
                    ' A header cell with no text of its own and no column Label stays blank in
                    ' this stub, while FarPoint Spread shows its default column letters (A, B, C
                    ' and so on) there.
                    If text = "" AndAlso r + rs = rows Then text = If(sheet.Columns.Get(c).Label, "")
                    Dim rect As New RectangleF(dataLeft + ColumnLefts(c), y + HeaderRowTops(r), ColumnLefts(c + cs) - ColumnLefts(c), HeaderRowTops(r + rs) - HeaderRowTops(r))
                    If rect.Width <= 0 OrElse rect.Height <= 0 Then Continue For
                    DrawCell(g, rect, text, f, fore, back, h, v, False, HeaderGridColor, False)
                Next
            Next
        End Sub

        ''' <summary>Fills the cell, draws its text aligned in it and its grid lines.</summary>
        Private Shared Sub DrawCell(g As Graphics, rect As RectangleF, text As String, f As Font, fore As Color, back As Color,
                                    h As CellHorizontalAlignment, v As CellVerticalAlignment, isNumber As Boolean,
                                    grid As Color, highlight As Boolean)
            Using b As New SolidBrush(back)
                g.FillRectangle(b, rect)
            End Using
            If highlight Then
                Using b As New SolidBrush(HighlightColor)
                    g.FillRectangle(b, rect)
                End Using
            End If
            If text <> "" Then
                Using sf As New StringFormat(), b As New SolidBrush(fore)
                    Select Case h
                        Case CellHorizontalAlignment.Center : sf.Alignment = StringAlignment.Center
                        Case CellHorizontalAlignment.Right : sf.Alignment = StringAlignment.Far
                        Case CellHorizontalAlignment.Left : sf.Alignment = StringAlignment.Near
                        Case Else : sf.Alignment = If(isNumber, StringAlignment.Far, StringAlignment.Near)
                    End Select
                    Select Case v
                        Case CellVerticalAlignment.Top : sf.LineAlignment = StringAlignment.Near
                        Case CellVerticalAlignment.Bottom : sf.LineAlignment = StringAlignment.Far
                        Case Else : sf.LineAlignment = StringAlignment.Center
                    End Select
                    sf.Trimming = StringTrimming.Character
                    Dim inner = RectangleF.Inflate(rect, -2, 0)
                    g.DrawString(text, f, b, inner, sf)
                End Using
            End If
            Using p As New Pen(grid)
                g.DrawRectangle(p, rect.X, rect.Y, rect.Width, rect.Height)
            End Using
        End Sub

        ''' <summary>Cells hidden under a span (not the span's own anchor cell). Earlier anchors win.</summary>
        Private Shared Function CoveredCells(area As CellArea, cols As Integer) As HashSet(Of Long)
            Dim covered As New HashSet(Of Long)
            For r = 0 To area.Count - 1
                Dim cells = area.RowList(r).Cells
                For c = 0 To Math.Min(cells.Count, cols) - 1
                    Dim cell = cells(c)
                    If cell Is Nothing OrElse (cell.RowSpan = 1 AndAlso cell.ColumnSpan = 1) Then Continue For
                    If covered.Contains(Key(r, c)) Then Continue For
                    For rr = r To Math.Min(r + cell.RowSpan, area.Count) - 1
                        For cc = c To Math.Min(c + cell.ColumnSpan, cols) - 1
                            If rr <> r OrElse cc <> c Then covered.Add(Key(rr, cc))
                        Next
                    Next
                Next
            Next
            Return covered
        End Function

        Private Shared Function Key(r As Integer, c As Integer) As Long
            Return (CLng(r) << 20) Or CLng(c)
        End Function
    End Class

End Namespace
