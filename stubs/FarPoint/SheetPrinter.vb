' Stand-in for FarPoint Spread, written from what LinkDr20 calls.
' SheetPrinter: prints a sheet through a PrintDocument with its PrintInfo. Pages are laid out in
' hundredths of an inch (the printer Graphics' default unit): header block at Margin.Top, the table
' below it (scaled down to fit the width, centred when Centering.Horizontal), rows split over
' pages, footer block Margin.Footer above the page bottom. The table is drawn by SheetPainter.
Option Strict On

Imports System.Drawing
Imports System.Drawing.Printing
Imports System.Text
Imports System.Windows.Forms

Namespace FarPoint.Win.Spread

    Friend Class SheetPrinter
        Private ReadOnly spread As FpSpread
        Private ReadOnly sheet As SheetView
        Private ReadOnly info As PrintInfo
        Private pages As List(Of Integer)      ' first row of each page, then RowCount
        Private pageIndex As Integer

        Friend Sub New(spread As FpSpread, sheet As SheetView)
            Me.spread = spread
            Me.sheet = sheet
            info = If(sheet.PrintInfo, New PrintInfo())
        End Sub

        Friend Sub Run()
            Using doc As New PrintDocument()
                doc.DocumentName = If(sheet.SheetName, "Sheet")
                AddHandler doc.BeginPrint, AddressOf OnBeginPrint
                AddHandler doc.PrintPage, AddressOf OnPrintPage
                If info.Preview Then
                    Using dlg As New PrintPreviewDialog()
                        dlg.Document = doc
                        dlg.ShowDialog()
                    End Using
                ElseIf info.ShowPrintDialog Then
                    Using dlg As New PrintDialog()
                        dlg.Document = doc
                        If dlg.ShowDialog() = DialogResult.OK Then doc.Print()
                    End Using
                Else
                    doc.Print()
                End If
            End Using
        End Sub

        Private Sub OnBeginPrint(sender As Object, e As PrintEventArgs)
            pages = Nothing
            pageIndex = 0
        End Sub

        Private Sub OnPrintPage(sender As Object, e As PrintPageEventArgs)
            Dim g = e.Graphics
            Dim m = If(info.Margin, New PrintMargin())
            Dim page = e.PageBounds
            Dim left As Single = m.Left
            Dim width As Single = Math.Max(1, page.Width - m.Left - m.Right)
            Dim font = spread.Font
            ' The painter is built from the sheet alone, so PrintInfo's ShowColumnHeader,
            ' ShowRowHeader, SmartPrintRules and AbortMessage have no effect in this stub.
            ' FarPoint Spread uses them to decide which headers are printed, how the sheet is
            ' fitted to pages and what the abort dialog says.
            Dim p = spread.CreatePainter(sheet)

            Dim headerH = BlockHeight(g, info.Header, font, width)
            Dim footerH = BlockHeight(g, info.Footer, font, width)
            Dim tableTop As Single = m.Top + If(headerH > 0, headerH + 10, 0)
            Dim footerTop As Single = page.Height - m.Footer - footerH
            Dim tableBottom As Single = page.Height - m.Bottom
            If footerH > 0 Then tableBottom = Math.Min(tableBottom, footerTop - 5)
            Dim scale = Math.Min(1.0F, width / Math.Max(1.0F, p.TableWidth))

            If pages Is Nothing Then pages = Paginate(p, (tableBottom - tableTop) / scale - p.HeaderHeight)
            Dim first = pages(pageIndex)
            Dim last = pages(pageIndex + 1)
            Dim pageCount = pages.Count - 1

            DrawBlock(g, info.Header, font, left, m.Top, width, pageIndex + 1, pageCount)
            If footerH > 0 Then DrawBlock(g, info.Footer, font, left, footerTop, width, pageIndex + 1, pageCount)

            Dim tableX = left
            If info.Centering = Centering.Horizontal Then tableX = left + (width - p.TableWidth * scale) / 2
            Dim state = g.Save()
            g.TranslateTransform(tableX, tableTop)
            g.ScaleTransform(scale, scale)
            p.Draw(g, 0, 0, first, last, 0, p.HeaderHeight + p.RowTops(last) - p.RowTops(first) + 1)
            g.Restore(state)

            pageIndex += 1
            e.HasMorePages = pageIndex < pageCount
        End Sub

        ''' <summary>First row of each page for the given table height per page, ending with RowCount.</summary>
        Private Function Paginate(p As SheetPainter, available As Single) As List(Of Integer)
            Dim result As New List(Of Integer) From {0}
            Dim used As Single = 0
            For r = 0 To sheet.RowCount - 1
                Dim h = p.RowTops(r + 1) - p.RowTops(r)
                If used > 0 AndAlso used + h > available Then
                    result.Add(r)
                    used = 0
                End If
                used += h
            Next
            result.Add(sheet.RowCount)
            Return result
        End Function

        ' ---- header / footer blocks ----

        ''' <summary>Splits a header/footer string into a left and a right zone of Strings and Images.</summary>
        Private Function Parse(spec As String, pageNo As Integer, pageCount As Integer) As List(Of Object)()
            ' This stub reads only the /g"n", /p, /pc and /r codes. Any other slash code, such as
            ' /c for centring or /n for a new line in FarPoint Spread, is printed as its literal
            ' characters.
            Dim zones = {New List(Of Object), New List(Of Object)}
            If String.IsNullOrEmpty(spec) Then Return zones
            Dim z = 0
            Dim sb As New StringBuilder()
            Dim i = 0
            While i < spec.Length
                If spec(i) = "/"c AndAlso i + 1 < spec.Length Then
                    Dim rest = spec.Substring(i + 1)
                    If rest.StartsWith("g""") Then
                        Dim close = spec.IndexOf(""""c, i + 3)
                        If close > 0 Then
                            Flush(sb, zones(z))
                            Dim n As Integer
                            If Integer.TryParse(spec.Substring(i + 3, close - i - 3), n) AndAlso info.Images IsNot Nothing AndAlso
                               n >= 0 AndAlso n < info.Images.Length AndAlso info.Images(n) IsNot Nothing Then zones(z).Add(info.Images(n))
                            i = close + 1
                            Continue While
                        End If
                    ElseIf rest.StartsWith("pc") Then
                        sb.Append(pageCount)
                        i += 3
                        Continue While
                    ElseIf rest.StartsWith("p") Then
                        sb.Append(pageNo)
                        i += 2
                        Continue While
                    ElseIf rest.StartsWith("r") Then
                        Flush(sb, zones(z))
                        z = 1
                        i += 2
                        Continue While
                    End If
                End If
                sb.Append(spec(i))
                i += 1
            End While
            Flush(sb, zones(z))
            Return zones
        End Function

        Private Shared Sub Flush(sb As StringBuilder, zone As List(Of Object))
            If sb.Length > 0 Then zone.Add(sb.ToString())
            sb.Clear()
        End Sub

        ''' <summary>Size of one item in page units: images at screen size (96 per inch), shrunk to the width.</summary>
        Private Shared Function ItemSize(g As Graphics, item As Object, font As Font, width As Single) As SizeF
            Dim img = TryCast(item, Image)
            If img IsNot Nothing Then
                Dim w = img.Width * 100.0F / 96.0F
                Dim h = img.Height * 100.0F / 96.0F
                If w > width Then
                    h = h * width / w
                    w = width
                End If
                Return New SizeF(w, h)
            End If
            Using sf As New StringFormat(StringFormat.GenericDefault)
                sf.FormatFlags = sf.FormatFlags Or StringFormatFlags.MeasureTrailingSpaces
                Return g.MeasureString(CStr(item), font, PointF.Empty, sf)
            End Using
        End Function

        Private Function BlockHeight(g As Graphics, spec As String, font As Font, width As Single) As Single
            Dim h As Single = 0
            For Each zone In Parse(spec, 1, 1)
                For Each item In zone
                    h = Math.Max(h, ItemSize(g, item, font, width).Height)
                Next
            Next
            Return h
        End Function

        Private Sub DrawBlock(g As Graphics, spec As String, font As Font, left As Single, top As Single, width As Single, pageNo As Integer, pageCount As Integer)
            Dim zones = Parse(spec, pageNo, pageCount)
            For z = 0 To 1
                Dim total As Single = 0
                For Each item In zones(z)
                    total += ItemSize(g, item, font, width).Width
                Next
                Dim x = If(z = 0, left, left + width - total)
                For Each item In zones(z)
                    Dim size = ItemSize(g, item, font, width)
                    Dim img = TryCast(item, Image)
                    If img IsNot Nothing Then
                        g.DrawImage(img, x, top, size.Width, size.Height)
                    Else
                        Using sf As New StringFormat(StringFormat.GenericDefault)
                            sf.FormatFlags = sf.FormatFlags Or StringFormatFlags.MeasureTrailingSpaces
                            g.DrawString(CStr(item), font, Brushes.Black, x, top, sf)
                        End Using
                    End If
                    x += size.Width
                Next
            Next
        End Sub
    End Class

End Namespace
