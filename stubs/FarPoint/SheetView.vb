' Stand-in for FarPoint Spread, written from what LinkDr20 calls.
' SheetView: the sheet model (cells, rows, columns, headers, spans, selection, text file loading).
' Every change raises Changed, which the owning FpSpread turns into a repaint.
Option Strict On

Imports System.ComponentModel

Namespace FarPoint.Win.Spread

    Public Class SheetView
        Implements ISupportInitialize

        Private data As CellArea
        Private _columnCount As Integer
        Private _rowHeaderColumnCount As Integer
        Private selections As New List(Of CellRange)
        Private _cells As CellCollection
        Private _rows As RowCollection
        Private _columns As ColumnCollection
        Private _columnHeader As SheetColumnHeader
        Private _rowHeader As SheetRowHeader
        Private _columnFooter As SheetColumnFooter
        Private _defaultStyle As StyleInfo
        Private _sheetCornerStyle As StyleInfo
        Private _columnFooterSheetCornerStyle As StyleInfo

        Friend Event Changed As EventHandler

        Public Sub New()
            Init()
        End Sub

        Private Sub Init()
            data = New CellArea(Me)
            _columnCount = 0
            _rowHeaderColumnCount = 1
            selections = New List(Of CellRange)
            _cells = New CellCollection(data)
            _rows = New RowCollection(Me, data)
            _columns = New ColumnCollection(Me, True)
            _columnHeader = New SheetColumnHeader(Me)
            _rowHeader = New SheetRowHeader(Me)
            _columnFooter = New SheetColumnFooter(Me)
            PrintInfo = New PrintInfo()
            _defaultStyle = New StyleInfo()
            _sheetCornerStyle = New StyleInfo()
            _columnFooterSheetCornerStyle = New StyleInfo()
            SheetName = "Sheet1"
            ActiveRowIndex = 0
            ActiveColumnIndex = 0
            NotifyChanged()
        End Sub

        Friend Sub NotifyChanged()
            RaiseEvent Changed(Me, EventArgs.Empty)
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            NotifyChanged()
        End Sub

        ''' <summary>Back to an empty sheet with default settings.</summary>
        Public Sub Reset()
            Init()
        End Sub

        Friend ReadOnly Property DataArea As CellArea
            Get
                Return data
            End Get
        End Property

        Public Property RowCount As Integer
            Get
                Return data.Count
            End Get
            Set(value As Integer)
                data.Count = value
            End Set
        End Property

        Public Property ColumnCount As Integer
            Get
                Return _columnCount
            End Get
            Set(value As Integer)
                _columnCount = Math.Max(0, value)
                data.TrimColumns(_columnCount)
                ColumnHeader.Area.TrimColumns(_columnCount)
                Columns.Trim(_columnCount)
                ColumnHeader.Columns.Trim(_columnCount)
                NotifyChanged()
            End Set
        End Property

        Public ReadOnly Property Cells As CellCollection
            Get
                Return _cells
            End Get
        End Property
        Public ReadOnly Property Rows As RowCollection
            Get
                Return _rows
            End Get
        End Property
        Public ReadOnly Property Columns As ColumnCollection
            Get
                Return _columns
            End Get
        End Property
        Public ReadOnly Property ColumnHeader As SheetColumnHeader
            Get
                Return _columnHeader
            End Get
        End Property
        Public ReadOnly Property RowHeader As SheetRowHeader
            Get
                Return _rowHeader
            End Get
        End Property
        Public ReadOnly Property ColumnFooter As SheetColumnFooter
            Get
                Return _columnFooter
            End Get
        End Property
        Public Property PrintInfo As PrintInfo
        Public ReadOnly Property DefaultStyle As StyleInfo
            Get
                Return _defaultStyle
            End Get
        End Property
        Public ReadOnly Property SheetCornerStyle As StyleInfo
            Get
                Return _sheetCornerStyle
            End Get
        End Property
        Public ReadOnly Property ColumnFooterSheetCornerStyle As StyleInfo
            Get
                Return _columnFooterSheetCornerStyle
            End Get
        End Property
        Public Property SheetName As String
        Public Property ReferenceStyle As Model.ReferenceStyle
        Public Property ActiveRowIndex As Integer
        Public Property ActiveColumnIndex As Integer

        Public Property RowHeaderColumnCount As Integer
            Get
                Return _rowHeaderColumnCount
            End Get
            Set(value As Integer)
                _rowHeaderColumnCount = Math.Max(0, value)
                NotifyChanged()
            End Set
        End Property

        Public Property ColumnHeaderRowCount As Integer
            Get
                Return ColumnHeader.RowCount
            End Get
            Set(value As Integer)
                ColumnHeader.RowCount = value
            End Set
        End Property

        Public Sub AddColumnHeaderSpanCell(row As Integer, column As Integer, rowCount As Integer, columnCount As Integer)
            Dim c = ColumnHeader.Cells.Get(row, column)
            c.RowSpan = rowCount
            c.ColumnSpan = columnCount
        End Sub

        Public Sub AddSpanCell(row As Integer, column As Integer, rowCount As Integer, columnCount As Integer)
            Dim c = Cells.Get(row, column)
            c.RowSpan = rowCount
            c.ColumnSpan = columnCount
        End Sub

        Public Sub RemoveRows(row As Integer, count As Integer)
            data.RemoveRows(row, count)
            selections.Clear()
            NotifyChanged()
        End Sub

        ' ---- selection ----

        Public Sub AddSelection(row As Integer, column As Integer, rowCount As Integer, columnCount As Integer)
            selections.Add(New CellRange(row, column, rowCount, columnCount))
            NotifyChanged()
        End Sub

        Public Function GetSelection(index As Integer) As CellRange
            If index < 0 OrElse index >= selections.Count Then Throw New ArgumentOutOfRangeException("index", "No such selection.")
            Return selections(index)
        End Function

        Public ReadOnly Property IsBlockSelected As Boolean
            Get
                Return selections.Count > 0
            End Get
        End Property

        ''' <summary>A click: the selection becomes that one cell, which becomes the active cell.</summary>
        Friend Sub SelectCell(row As Integer, column As Integer)
            selections.Clear()
            selections.Add(New CellRange(row, column, 1, 1))
            ActiveRowIndex = row
            ActiveColumnIndex = column
            NotifyChanged()
        End Sub

        Friend Function IsSelected(row As Integer, column As Integer) As Boolean
            For Each s In selections
                If s.Contains(row, column) Then Return True
            Next
            Return False
        End Function

        ' ---- text file ----

        ''' <summary>
        ''' Replaces the sheet's rows with the lines of the file (split by rowDelimiter, fields by
        ''' columnDelimiter). Returns False, leaving the sheet as it was, when the file can't be read.
        ''' </summary>
        Public Function LoadTextFile(fileName As String, flags As TextFileFlags, headers As Model.IncludeHeaders,
                                     rowDelimiter As String, columnDelimiter As String, cellDelimiter As String,
                                     encoding As System.Text.Encoding) As Boolean
            Dim content As String
            Try
                ' The flags, headers and cellDelimiter arguments are ignored in this stub, so
                ' header rows are never read from the file and quoted fields are not unwrapped.
                ' FarPoint Spread uses these arguments for both.
                content = If(encoding Is Nothing, IO.File.ReadAllText(fileName), IO.File.ReadAllText(fileName, encoding))
            Catch ex As Exception
                Return False
            End Try

            If String.IsNullOrEmpty(rowDelimiter) Then rowDelimiter = vbLf
            Dim lines As New List(Of String)(content.Split(New String() {rowDelimiter}, StringSplitOptions.None))
            For i = 0 To lines.Count - 1
                lines(i) = lines(i).TrimEnd(ChrW(13))
            Next
            If lines.Count > 0 AndAlso lines(lines.Count - 1) = "" Then lines.RemoveAt(lines.Count - 1)

            Dim fields As New List(Of String())
            Dim widest As Integer = 0
            For Each line In lines
                Dim parts = If(String.IsNullOrEmpty(columnDelimiter), New String() {line},
                               line.Split(New String() {columnDelimiter}, StringSplitOptions.None))
                fields.Add(parts)
                widest = Math.Max(widest, parts.Length)
            Next

            selections.Clear()
            data.Count = 0
            data.Count = fields.Count
            If widest > ColumnCount Then ColumnCount = widest
            For r = 0 To fields.Count - 1
                For c = 0 To fields(r).Length - 1
                    data.GetCell(r, c).Text = fields(r)(c)
                Next
            Next
            NotifyChanged()
            Return True
        End Function
    End Class

End Namespace
