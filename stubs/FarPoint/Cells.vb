' Stand-in for FarPoint Spread, written from what LinkDr20 calls.
' Cells, rows and columns of a sheet. Cells.Get, Rows.Get, Columns.Get and .Default return lasting
' objects; an index out of range gives a detached object (its changes go nowhere).
Option Strict On

Imports System.Drawing

Namespace FarPoint.Win.Spread

    Public Class Cell
        Friend ReadOnly Sheet As SheetView
        Private _value As Object
        Private _text As String
        Private _foreColor As Color = Color.Empty
        Private _backColor As Color = Color.Empty
        Private _note As String
        Private _noteSize As Size = New Size(5, 5)
        Private _noteColor As Color = Color.Red
        Private _font As Font
        Private _hAlign As CellHorizontalAlignment
        Private _vAlign As CellVerticalAlignment
        Private _rowSpan As Integer = 1
        Private _columnSpan As Integer = 1

        Friend Sub New(sheet As SheetView)
            Me.Sheet = sheet
        End Sub

        Private Sub Changed()
            If Sheet IsNot Nothing Then Sheet.NotifyChanged()
        End Sub

        Public Property Value As Object
            Get
                Return _value
            End Get
            Set(v As Object)
                _value = v
                _text = Nothing
                Changed()
            End Set
        End Property

        ''' <summary>
        ''' The cell's text. Text that reads as a number gives a numeric Value (a Double), as a
        ''' general cell does, unless the cell is a text cell; the text itself stays as typed.
        ''' </summary>
        Public Property Text As String
            Get
                If _text IsNot Nothing Then Return _text
                If _value Is Nothing OrElse TypeOf _value Is DBNull Then Return ""
                Return Convert.ToString(_value, Globalization.CultureInfo.CurrentCulture)
            End Get
            Set(v As String)
                Dim number As Double
                ' Text is parsed with the current culture, and ParseFormatInfo and
                ' ParseFormatString are never consulted here, whereas Spread uses them when it
                ' turns text into a cell value.
                If Not TypeOf CellType Is CellType.TextCellType AndAlso
                   Double.TryParse(v, Globalization.NumberStyles.Float, Globalization.CultureInfo.CurrentCulture, number) Then
                    _value = number
                Else
                    _value = v
                End If
                _text = v
                Changed()
            End Set
        End Property

        Public Property ForeColor As Color
            Get
                Return _foreColor
            End Get
            Set(v As Color)
                _foreColor = v
                Changed()
            End Set
        End Property

        Public Property BackColor As Color
            Get
                Return _backColor
            End Get
            Set(v As Color)
                _backColor = v
                Changed()
            End Set
        End Property

        Public Property Note As String
            Get
                Return _note
            End Get
            Set(v As String)
                _note = v
                Changed()
            End Set
        End Property

        Public Property NoteIndicatorSize As Size
            Get
                Return _noteSize
            End Get
            Set(v As Size)
                _noteSize = v
                Changed()
            End Set
        End Property

        Public Property NoteIndicatorColor As Color
            Get
                Return _noteColor
            End Get
            Set(v As Color)
                _noteColor = v
                Changed()
            End Set
        End Property

        Public Property Font As Font
            Get
                Return _font
            End Get
            Set(v As Font)
                _font = v
                Changed()
            End Set
        End Property

        Public Property HorizontalAlignment As CellHorizontalAlignment
            Get
                Return _hAlign
            End Get
            Set(v As CellHorizontalAlignment)
                _hAlign = v
                Changed()
            End Set
        End Property

        Public Property VerticalAlignment As CellVerticalAlignment
            Get
                Return _vAlign
            End Get
            Set(v As CellVerticalAlignment)
                _vAlign = v
                Changed()
            End Set
        End Property

        Public Property RowSpan As Integer
            Get
                Return _rowSpan
            End Get
            Set(v As Integer)
                _rowSpan = Math.Max(1, v)
                Changed()
            End Set
        End Property

        Public Property ColumnSpan As Integer
            Get
                Return _columnSpan
            End Get
            Set(v As Integer)
                _columnSpan = Math.Max(1, v)
                Changed()
            End Set
        End Property

        Public Property CellType As Object
        Public Property ParseFormatInfo As IFormatProvider
        Public Property ParseFormatString As String
        Public Property Locked As Boolean
    End Class

    Public Class Row
        Friend ReadOnly Sheet As SheetView
        Friend ReadOnly Area As CellArea          ' Nothing for a detached row or a Default row
        Friend ReadOnly DefaultRow As Row         ' where an unset Height comes from
        Friend ReadOnly Cells As New List(Of Cell)
        Private _height As Single = -1
        Private _visible As Boolean = True
        Private _backColor As Color = Color.Empty
        Private _foreColor As Color = Color.Empty
        Private _vAlign As CellVerticalAlignment

        Friend Sub New(sheet As SheetView, area As CellArea, defaultRow As Row)
            Me.Sheet = sheet
            Me.Area = area
            Me.DefaultRow = defaultRow
        End Sub

        Private Sub Changed()
            If Sheet IsNot Nothing Then Sheet.NotifyChanged()
        End Sub

        Public Property Height As Single
            Get
                If _height >= 0 Then Return _height
                If DefaultRow IsNot Nothing Then Return DefaultRow.Height
                Return 20
            End Get
            Set(v As Single)
                _height = Math.Max(0, v)
                Changed()
            End Set
        End Property

        Public Property Visible As Boolean
            Get
                Return _visible
            End Get
            Set(v As Boolean)
                _visible = v
                Changed()
            End Set
        End Property

        Public Property BackColor As Color
            Get
                Return _backColor
            End Get
            Set(v As Color)
                _backColor = v
                Changed()
            End Set
        End Property

        Public Property ForeColor As Color
            Get
                Return _foreColor
            End Get
            Set(v As Color)
                _foreColor = v
                Changed()
            End Set
        End Property

        Public Property VerticalAlignment As CellVerticalAlignment
            Get
                Return _vAlign
            End Get
            Set(v As CellVerticalAlignment)
                _vAlign = v
                Changed()
            End Set
        End Property

        Public Property Locked As Boolean
        Public Property VisualStyles As FarPoint.Win.VisualStyles

        ''' <summary>Inserts a new empty row before this one. Throws when this row is not in the sheet.</summary>
        Public Sub Add()
            Dim index As Integer = If(Area Is Nothing, -1, Area.RowList.IndexOf(Me))
            If index < 0 Then Throw New ArgumentOutOfRangeException("index", "The row is not in the sheet.")
            Area.InsertRows(index, 1)
        End Sub
    End Class

    Public Class Column
        Friend ReadOnly Sheet As SheetView
        Friend ReadOnly DefaultColumn As Column
        Private _width As Single = -1
        Private _hAlign As CellHorizontalAlignment
        Private _backColor As Color = Color.Empty
        Private _label As String

        Friend Sub New(sheet As SheetView, defaultColumn As Column)
            Me.Sheet = sheet
            Me.DefaultColumn = defaultColumn
        End Sub

        Private Sub Changed()
            If Sheet IsNot Nothing Then Sheet.NotifyChanged()
        End Sub

        Public Property Width As Single
            Get
                If _width >= 0 Then Return _width
                If DefaultColumn IsNot Nothing Then Return DefaultColumn.Width
                Return 60
            End Get
            Set(v As Single)
                _width = Math.Max(0, v)
                Changed()
            End Set
        End Property

        Public Property HorizontalAlignment As CellHorizontalAlignment
            Get
                Return _hAlign
            End Get
            Set(v As CellHorizontalAlignment)
                _hAlign = v
                Changed()
            End Set
        End Property

        Public Property BackColor As Color
            Get
                Return _backColor
            End Get
            Set(v As Color)
                _backColor = v
                Changed()
            End Set
        End Property

        Public Property Label As String
            Get
                Return _label
            End Get
            Set(v As String)
                _label = v
                Changed()
            End Set
        End Property

        Public Property Locked As Boolean
        Public Property Resizable As Boolean = True
        Public Property VisualStyles As FarPoint.Win.VisualStyles
    End Class

    ' A block of rows holding cells: the data area and the column header area of a sheet.
    Friend Class CellArea
        Friend ReadOnly Sheet As SheetView
        Friend ReadOnly RowList As New List(Of Row)
        Friend ReadOnly DefaultRow As Row

        Friend Sub New(sheet As SheetView)
            Me.Sheet = sheet
            DefaultRow = New Row(sheet, Nothing, Nothing)
        End Sub

        Friend Property Count As Integer
            Get
                Return RowList.Count
            End Get
            Set(value As Integer)
                value = Math.Max(0, value)
                If value < RowList.Count Then
                    RowList.RemoveRange(value, RowList.Count - value)
                Else
                    While RowList.Count < value
                        RowList.Add(NewRow())
                    End While
                End If
                Sheet.NotifyChanged()
            End Set
        End Property

        Private Function NewRow() As Row
            Return New Row(Sheet, Me, DefaultRow)
        End Function

        Friend Sub InsertRows(index As Integer, count As Integer)
            If index < 0 OrElse index > RowList.Count Then Throw New ArgumentOutOfRangeException("index")
            For i = 1 To count
                RowList.Insert(index, NewRow())
            Next
            Sheet.NotifyChanged()
        End Sub

        Friend Sub RemoveRows(index As Integer, count As Integer)
            If index < 0 OrElse count < 0 OrElse index + count > RowList.Count Then Throw New ArgumentOutOfRangeException("index")
            RowList.RemoveRange(index, count)
            Sheet.NotifyChanged()
        End Sub

        Friend Sub TrimColumns(columnCount As Integer)
            For Each r In RowList
                If r.Cells.Count > columnCount Then r.Cells.RemoveRange(columnCount, r.Cells.Count - columnCount)
            Next
        End Sub

        ''' <summary>The lasting cell at (row, column), created on first use; a detached cell when out of range.</summary>
        Friend Function GetCell(row As Integer, column As Integer) As Cell
            If row < 0 OrElse row >= RowList.Count OrElse column < 0 OrElse column >= Sheet.ColumnCount Then Return New Cell(Nothing)
            Dim cells = RowList(row).Cells
            While cells.Count <= column
                cells.Add(Nothing)
            End While
            If cells(column) Is Nothing Then cells(column) = New Cell(Sheet)
            Return cells(column)
        End Function

        ''' <summary>The cell at (row, column) if it was ever created, else Nothing. Does not create one.</summary>
        Friend Function PeekCell(row As Integer, column As Integer) As Cell
            If row < 0 OrElse row >= RowList.Count OrElse column < 0 Then Return Nothing
            Dim cells = RowList(row).Cells
            If column >= cells.Count Then Return Nothing
            Return cells(column)
        End Function
    End Class

    Public Class CellCollection
        Private ReadOnly area As CellArea

        Friend Sub New(area As CellArea)
            Me.area = area
        End Sub

        Default Public ReadOnly Property Item(row As Integer, column As Integer) As Cell
            Get
                Return area.GetCell(row, column)
            End Get
        End Property

        Public Function [Get](row As Integer, column As Integer) As Cell
            Return area.GetCell(row, column)
        End Function
    End Class

    Public Class RowCollection
        Private ReadOnly area As CellArea      ' Nothing: only Default is lasting
        Private ReadOnly _default As Row

        Friend Sub New(sheet As SheetView, area As CellArea)
            Me.area = area
            _default = If(area IsNot Nothing, area.DefaultRow, New Row(sheet, Nothing, Nothing))
        End Sub

        Default Public ReadOnly Property Item(index As Integer) As Row
            Get
                Return [Get](index)
            End Get
        End Property

        Public Function [Get](index As Integer) As Row
            ' Row header and column footer collections have no row area here, so any index gives a
            ' detached row whose changes are lost and only Default is kept; in Spread the header
            ' rows follow the sheet's rows.
            If area Is Nothing OrElse index < 0 OrElse index >= area.RowList.Count Then Return New Row(Nothing, Nothing, _default)
            Return area.RowList(index)
        End Function

        Public ReadOnly Property [Default] As Row
            Get
                Return _default
            End Get
        End Property
    End Class

    Public Class ColumnCollection
        Private ReadOnly sheet As SheetView
        Private ReadOnly bounded As Boolean     ' True: index limited to the sheet's ColumnCount
        Private ReadOnly _default As Column
        Friend ReadOnly List As New List(Of Column)

        Friend Sub New(sheet As SheetView, bounded As Boolean)
            Me.sheet = sheet
            Me.bounded = bounded
            _default = New Column(sheet, Nothing)
        End Sub

        Default Public ReadOnly Property Item(index As Integer) As Column
            Get
                Return [Get](index)
            End Get
        End Property

        Public Function [Get](index As Integer) As Column
            If index < 0 OrElse (bounded AndAlso index >= sheet.ColumnCount) Then Return New Column(Nothing, _default)
            While List.Count <= index
                List.Add(New Column(sheet, _default))
            End While
            Return List(index)
        End Function

        Public ReadOnly Property [Default] As Column
            Get
                Return _default
            End Get
        End Property

        Friend Sub Trim(count As Integer)
            If List.Count > count Then List.RemoveRange(count, List.Count - count)
        End Sub
    End Class

    Public Class SheetColumnHeader
        Friend ReadOnly Area As CellArea
        Private ReadOnly sheet As SheetView
        Private _visible As Boolean = True

        Friend Sub New(sheet As SheetView)
            Me.sheet = sheet
            Area = New CellArea(sheet)
            Area.Count = 1
            Cells = New CellCollection(Area)
            Rows = New RowCollection(sheet, Area)
            Columns = New ColumnCollection(sheet, True)
        End Sub

        Public ReadOnly Property Cells As CellCollection
        Public ReadOnly Property Rows As RowCollection
        Public ReadOnly Property Columns As ColumnCollection
        Public ReadOnly Property DefaultStyle As New StyleInfo

        Public Property RowCount As Integer
            Get
                Return Area.Count
            End Get
            Set(value As Integer)
                Area.Count = value
            End Set
        End Property

        Public Property Visible As Boolean
            Get
                Return _visible
            End Get
            Set(value As Boolean)
                _visible = value
                sheet.NotifyChanged()
            End Set
        End Property
    End Class

    Public Class SheetRowHeader
        Private ReadOnly sheet As SheetView
        Private _visible As Boolean = True

        Friend Sub New(sheet As SheetView)
            Me.sheet = sheet
            Columns = New ColumnCollection(sheet, False)
            Rows = New RowCollection(sheet, Nothing)
        End Sub

        Public ReadOnly Property Columns As ColumnCollection
        Public ReadOnly Property Rows As RowCollection
        Public ReadOnly Property DefaultStyle As New StyleInfo

        Public Property Visible As Boolean
            Get
                Return _visible
            End Get
            Set(value As Boolean)
                _visible = value
                sheet.NotifyChanged()
            End Set
        End Property
    End Class

    Public Class SheetColumnFooter
        Friend Sub New(sheet As SheetView)
            Columns = New ColumnCollection(sheet, False)
            Rows = New RowCollection(sheet, Nothing)
        End Sub

        Public ReadOnly Property Columns As ColumnCollection
        Public ReadOnly Property Rows As RowCollection
        Public ReadOnly Property DefaultStyle As New StyleInfo
    End Class

    ''' <summary>A selected block, as GetSelection returns it.</summary>
    Public Class CellRange
        Friend Sub New(row As Integer, column As Integer, rowCount As Integer, columnCount As Integer)
            Me.Row = row
            Me.Column = column
            Me.RowCount = rowCount
            Me.ColumnCount = columnCount
        End Sub
        Public ReadOnly Property Row As Integer
        Public ReadOnly Property Column As Integer
        Public ReadOnly Property RowCount As Integer
        Public ReadOnly Property ColumnCount As Integer

        Friend Function Contains(r As Integer, c As Integer) As Boolean
            Return r >= Row AndAlso r < Row + RowCount AndAlso (c >= Column AndAlso c < Column + ColumnCount OrElse Column < 0)
        End Function
    End Class

End Namespace
