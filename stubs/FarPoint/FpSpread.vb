' Stand-in for FarPoint Spread, written from what LinkDr20 calls.
' FpSpread: the grid control. Paints its active sheet (SheetPainter), scrolls it vertically with a
' VScrollBar, hit-tests mouse clicks into CellClick, and prints through SheetPrinter.
Option Strict On

Imports System.ComponentModel
Imports System.Drawing
Imports System.Windows.Forms

Namespace FarPoint.Win.Spread

    Public Delegate Sub CellClickEventHandler(sender As Object, e As CellClickEventArgs)

    Public Class CellClickEventArgs
        Inherits EventArgs

        Public Sub New(row As Integer, column As Integer, button As MouseButtons, columnHeader As Boolean, rowHeader As Boolean)
            Me.Row = row
            Me.Column = column
            Me.Button = button
            Me.ColumnHeader = columnHeader
            Me.RowHeader = rowHeader
        End Sub

        ''' <summary>Data row, or header row when ColumnHeader is True; -1 for the corner.</summary>
        Public ReadOnly Property Row As Integer
        ''' <summary>Column, or -1 when RowHeader is True.</summary>
        Public ReadOnly Property Column As Integer
        Public ReadOnly Property Button As MouseButtons
        Public ReadOnly Property ColumnHeader As Boolean
        Public ReadOnly Property RowHeader As Boolean
    End Class

    Public Class SheetViewCollection
        Private ReadOnly owner As FpSpread
        Private ReadOnly items As New List(Of SheetView)

        Friend Sub New(owner As FpSpread)
            Me.owner = owner
        End Sub

        Friend Sub Add(sheet As SheetView)
            items.Add(sheet)
            owner.Attach(sheet)
        End Sub

        Public Sub AddRange(sheets As SheetView())
            If sheets Is Nothing Then Return
            For Each s In sheets
                If s IsNot Nothing Then Add(s)
            Next
        End Sub

        Public ReadOnly Property Count As Integer
            Get
                Return items.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(index As Integer) As SheetView
            Get
                Return items(index)
            End Get
        End Property
    End Class

    Public Class FpSpread
        Inherits Control
        Implements ISupportInitialize

        Private ReadOnly vbar As New VScrollBar()
        Private scrollY As Integer
        Private repaintPending As Boolean
        Private updatingBar As Boolean
        Private _borderStyle As BorderStyle = BorderStyle.FixedSingle
        Private _verticalPolicy As ScrollBarPolicy

        Public Event CellClick As CellClickEventHandler

        Public Sub New()
            SetStyle(ControlStyles.UserPaint Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or
                     ControlStyles.ResizeRedraw Or ControlStyles.SupportsTransparentBackColor Or ControlStyles.Selectable, True)
            Sheets = New SheetViewCollection(Me)
            NamedStyles = New NamedStyleCollection()
            HorizontalScrollBar = New SpreadScrollBar()
            VerticalScrollBar = New SpreadScrollBar()
            BackColor = SystemColors.Window
            vbar.Dock = DockStyle.Right
            vbar.Visible = False
            AddHandler vbar.ValueChanged, AddressOf OnScrollBarValueChanged
            Controls.Add(vbar)
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            Invalidate()
        End Sub

        Public ReadOnly Property Sheets As SheetViewCollection
        Public ReadOnly Property NamedStyles As NamedStyleCollection
        Public ReadOnly Property HorizontalScrollBar As SpreadScrollBar
        Public ReadOnly Property VerticalScrollBar As SpreadScrollBar
        Public Property Skin As SpreadSkin
        ''' <summary>
        ''' This policy is only stored: this stub has no horizontal scroll bar at all, while Spread
        ''' shows or hides one according to the policy.
        ''' </summary>
        Public Property HorizontalScrollBarPolicy As ScrollBarPolicy

        Public Property VerticalScrollBarPolicy As ScrollBarPolicy
            Get
                Return _verticalPolicy
            End Get
            Set(value As ScrollBarPolicy)
                _verticalPolicy = value
                Invalidate()
            End Set
        End Property

        Public Property BorderStyle As BorderStyle
            Get
                Return _borderStyle
            End Get
            Set(value As BorderStyle)
                _borderStyle = value
                Invalidate()
            End Set
        End Property

        ''' <summary>The first sheet; one is created if none was added.</summary>
        Public ReadOnly Property ActiveSheet As SheetView
            Get
                If Sheets.Count = 0 Then Sheets.Add(New SheetView())
                ' This stub always returns the first sheet, whereas Spread's ActiveSheet follows
                ' ActiveSheetIndex.
                Return Sheets(0)
            End Get
        End Property

        ''' <summary>
        ''' The body is empty, so no viewport is made active, unlike Spread.
        ''' </summary>
        Public Sub SetActiveViewport(viewport As Integer, row As Integer, column As Integer)
        End Sub

        Friend Sub Attach(sheet As SheetView)
            AddHandler sheet.Changed, AddressOf OnSheetChanged
            Invalidate()
        End Sub

        Private Sub OnSheetChanged(sender As Object, e As EventArgs)
            If Not repaintPending Then
                repaintPending = True
                Invalidate()
            End If
        End Sub

        ''' <summary>The named style that the sheet's column header refers to, else the skin's.</summary>
        Private Function HeaderStyle(sheet As SheetView) As NamedStyle
            Dim s = NamedStyles.Find(sheet.ColumnHeader.DefaultStyle.Parent)
            If s Is Nothing AndAlso Skin IsNot Nothing Then s = Skin.ColumnHeaderDefaultStyle
            Return s
        End Function

        Friend Function CreatePainter(sheet As SheetView) As SheetPainter
            Return New SheetPainter(sheet, Font, HeaderStyle(sheet))
        End Function

        ' ---- painting and scrolling ----

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            repaintPending = False
            Dim sheet = ActiveSheet
            Dim p = CreatePainter(sheet)
            p.HighlightSelection = True
            UpdateScrollBar(p)
            p.Draw(e.Graphics, 0, 0, 0, sheet.RowCount, scrollY, ClientSize.Height)
            If BorderStyle <> BorderStyle.None Then
                ControlPaint.DrawBorder(e.Graphics, ClientRectangle, Color.Gray, ButtonBorderStyle.Solid)
            End If
        End Sub

        Private Function ViewHeight(p As SheetPainter) As Integer
            Return Math.Max(0, ClientSize.Height - CInt(p.HeaderHeight))
        End Function

        Private Sub UpdateScrollBar(p As SheetPainter)
            Dim content = CInt(Math.Ceiling(p.RowTops(p.RowTops.Length - 1)))
            Dim view = ViewHeight(p)
            Dim needed = VerticalScrollBarPolicy <> ScrollBarPolicy.Never AndAlso content > view
            updatingBar = True
            Try
                If Not needed Then
                    scrollY = 0
                    If vbar.Visible Then vbar.Visible = False
                Else
                    scrollY = Math.Max(0, Math.Min(scrollY, content - view))
                    vbar.Minimum = 0
                    vbar.Maximum = content - 1
                    vbar.LargeChange = Math.Max(1, view)
                    vbar.SmallChange = 20
                    vbar.Value = scrollY
                    If Not vbar.Visible Then vbar.Visible = True
                End If
            Finally
                updatingBar = False
            End Try
        End Sub

        Private Sub OnScrollBarValueChanged(sender As Object, e As EventArgs)
            If updatingBar Then Return
            scrollY = vbar.Value
            Invalidate()
        End Sub

        Protected Overrides Sub OnMouseWheel(e As MouseEventArgs)
            MyBase.OnMouseWheel(e)
            scrollY = Math.Max(0, scrollY - e.Delta \ 120 * 60)
            Invalidate()     ' UpdateScrollBar clamps it at paint time
        End Sub

        ''' <summary>Scrolls so that the row is in view (nearest edge).</summary>
        Public Sub ShowCell(rowViewportIndex As Integer, columnViewportIndex As Integer, row As Integer, column As Integer,
                            verticalPosition As VerticalPosition, horizontalPosition As HorizontalPosition)
            ' The viewport indexes, the column and both position arguments are ignored, so this
            ' stub always scrolls vertically to the nearest edge; Spread places the cell at the
            ' requested vertical and horizontal position.
            Dim sheet = ActiveSheet
            If row < 0 OrElse row >= sheet.RowCount Then Return
            Dim p = CreatePainter(sheet)
            Dim top = CInt(p.RowTops(row))
            Dim bottom = CInt(Math.Ceiling(p.RowTops(row + 1)))
            Dim view = ViewHeight(p)
            If top < scrollY Then
                scrollY = top
            ElseIf bottom > scrollY + view Then
                scrollY = Math.Max(0, bottom - view)
            End If
            Invalidate()
        End Sub

        ' ---- mouse ----

        Protected Overrides Sub OnMouseDown(e As MouseEventArgs)
            MyBase.OnMouseDown(e)
            If CanFocus Then Focus()
            Dim sheet = ActiveSheet
            Dim p = CreatePainter(sheet)
            Dim column = -1
            Dim x = e.X - p.RowHeaderWidth
            If x >= 0 Then
                column = FindIndex(p.ColumnLefts, x)
                If column < 0 Then Return
            End If
            Dim inRowHeader = column < 0
            If e.Y < p.HeaderHeight Then
                Dim hr = FindIndex(p.HeaderRowTops, e.Y)
                RaiseEvent CellClick(Me, New CellClickEventArgs(If(inRowHeader, -1, hr), column, e.Button, True, inRowHeader))
                Return
            End If
            Dim row = FindIndex(p.RowTops, e.Y - p.HeaderHeight + scrollY)
            If row < 0 Then Return
            If Not inRowHeader Then sheet.SelectCell(row, column)
            RaiseEvent CellClick(Me, New CellClickEventArgs(row, column, e.Button, False, inRowHeader))
        End Sub

        ''' <summary>The index i with edges(i) &lt;= v &lt; edges(i + 1), or -1.</summary>
        Private Shared Function FindIndex(edges As Single(), v As Single) As Integer
            For i = 0 To edges.Length - 2
                If v >= edges(i) AndAlso v < edges(i + 1) Then Return i
            Next
            Return -1
        End Function

        ' ---- printing ----

        ''' <summary>Prints the sheet with its PrintInfo: a preview dialog when Preview is set.</summary>
        Public Sub PrintSheet(sheetIndex As Integer)
            Dim sheet = If(sheetIndex >= 0 AndAlso sheetIndex < Sheets.Count, Sheets(sheetIndex), ActiveSheet)
            Call New SheetPrinter(Me, sheet).Run()
        End Sub
    End Class

End Namespace
