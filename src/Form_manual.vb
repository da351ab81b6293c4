' Lets the user view and edit one member's glucose readings, loaded from the readings file into a
' FarPoint grid and written back to it. Opening the form clears the grid and starts Timer1, whose
' tick calls Show_Data once to load the file and turn codes and units into display text. A cell
' click copies that row into the pickers and remembers it in pvi_spread_row. Add, Edit and Delete
' then change the grid, and OK converts every row back to file form with Event_Code and rewrites
' the file.
Imports LinkDr20.mod_Protocol
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Partial Public Class Form_manual
    Inherits System.Windows.Forms.Form

    Friend WithEvents FpSpread1 As FarPoint.Win.Spread.FpSpread
    Friend WithEvents DateTimePicker1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents DateTimePicker2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents NumericUpDown1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' Labels used as buttons; FpSpread1_CellClick enables them only for manually entered rows.
    ''' </summary>
    Friend WithEvents Btn_Edit As System.Windows.Forms.Label
    Friend WithEvents Btn_Delete As System.Windows.Forms.Label
    Friend WithEvents Timer1 As System.Windows.Forms.Timer

    ''' <summary>
    ''' Grid row that Btn_Edit overwrites: set by a cell click and shifted down by Btn_Add when a
    ''' row is inserted at or above it.
    ''' </summary>
    Private pvi_spread_row As Integer

    Private Sub Show_Data()
        Dim IsEmpty As Boolean
        Dim j As Integer
        ' выводим все записи из файла
        Dim spread As SheetView = FpSpread1.ActiveSheet
        ' Replaces the whole sheet with the file's lines, split on LF and commas, with no header
        ' row, so row and column counts come from the file.
        spread.LoadTextFile(Readings_File(), TextFileFlags.ForceCellDelimiter, Model.IncludeHeaders.None, vbLf, ",", "", System.Text.Encoding.UTF8)

        Try
            ' An empty first cell means there are no readings; headers and the combo are still set
            ' up, and the rows are dropped further down.
            If spread.Cells(0, 0).Text = "" Then
                MsgBox(Form_main.GetStr("no_data"))
                IsEmpty = True
            End If
        Catch ex As Exception
            ' If the first cell cannot be read at all, the form closes with Cancel before anything
            ' else is set up.
            MsgBox(Form_main.GetStr("no_data"))
            DialogResult = Windows.Forms.DialogResult.Cancel
            Me.Close()
            Exit Sub
        End Try
        Try
            spread.ColumnHeader.Columns(0).Resizable = False
            spread.ColumnHeader.Columns(1).Resizable = False
            spread.ColumnHeader.Columns(2).Resizable = False
            spread.ColumnHeader.Columns(3).Resizable = False
            spread.ColumnHeader.Columns(4).Resizable = False

        Catch ex As Exception

        End Try
        spread.ColumnHeader.Cells(0, 0).Text = Form_main.GetStr("_date") 'дата
        spread.ColumnHeader.Cells(0, 1).Text = Form_main.GetStr("value") 'значение
        spread.ColumnHeader.Cells(0, 2).Text = Form_main.GetStr("_event") 'событие
        spread.ColumnHeader.Cells(0, 3).Text = Form_main.GetStr("time") 'время
        spread.ColumnHeader.Cells(0, 4).Text = Form_main.GetStr("input") ' ввод

        ' userDataSet(19) selects the meter model, which decides the event list. Items are later
        ' matched by text, not by index, so for model 3000 an item's index differs from its event
        ' code (exercise sits at index 2 but is code 3).
        If CInt(userDataSet(19)) = 4000 Then
            ComboBox1.Items.Add(Form_main.GetStr("not_chosen")) 'не выбрана
            ComboBox1.Items.Add(Form_main.GetStr("premeal")) 'до еды
            ComboBox1.Items.Add(Form_main.GetStr("postmeal")) 'после еды
        ElseIf CInt(userDataSet(19)) = 3000 Then
            ComboBox1.Items.Add(Form_main.GetStr("not_chosen")) 'не выбрана
            ComboBox1.Items.Add(Form_main.GetStr("postmeal")) 'после еды
            ComboBox1.Items.Add(Form_main.GetStr("exercise")) 'физ. нагрузка
            ComboBox1.Items.Add(Form_main.GetStr("stress")) 'стресс
        ElseIf CInt(userDataSet(19)) = 513 Then
            ComboBox1.Items.Add(Form_main.GetStr("not_chosen")) 'не выбрана
            ComboBox1.Items.Add(Form_main.GetStr("premeal")) 'до еды
            ComboBox1.Items.Add(Form_main.GetStr("postmeal")) 'после еды
        End If
        ComboBox1.SelectedIndex = 0
        spread.ColumnHeader.Rows(0).Height = 30

        For j = 0 To spread.ColumnCount - 1
            spread.Columns(j).HorizontalAlignment = CellHorizontalAlignment.Center
            spread.Columns(j).Locked = True
        Next

        ' Rows are removed only after the headers and combo are ready, so an empty form can still
        ' add readings.
        If IsEmpty = True Then
            spread.RowCount = 0
            Exit Sub
        End If
        For j = 0 To spread.RowCount - 1

            Try
                ' This tests the raw event code before it is replaced by text below. Rows with
                ' code 3 stay in the grid and in the selection indices, but they are never shown,
                ' except for model 3000, where code 3 is exercise, an event the user can pick.
                If spread.Cells(j, 2).Text = 3 And CInt(userDataSet(19)) <> 3000 Then
                    spread.Rows(j).Visible = False
                    Continue For
                End If
                ' Time and date are reformatted after the hidden-row test; hidden rows keep their
                ' raw file text, which Btn_OK_Click writes back as is.
                spread.Cells(j, 3).Text = Format(CDate(spread.Cells(j, 3).Text), "HH:mm")
                spread.Cells(j, 0).Text = Format(CDate(spread.Cells(j, 0).Text), "yyyy/MM/dd")
                ' Any "A" in the raw input flag marks a meter reading; anything else counts as
                ' manual.
                If spread.Cells(j, 4).Text.IndexOf("A") = -1 Then
                    spread.Cells(j, 4).Text = Form_main.GetStr("manual")
                Else
                    spread.Cells(j, 4).Text = Form_main.GetStr("_auto")
                End If

                ' With userDataSet(4) = 1 the file's mg/dL value is shown in mmol/L, divided by
                ' 18: 100 becomes 5.56. Otherwise it is shown as a whole number.
                If userDataSet(4) = 1 Then
                    spread.Cells(j, 1).Text = Format((CDbl(spread.Cells(j, 1).Text) / 18.0), "0.00")
                Else
                    spread.Cells(j, 1).Text = Format(CDbl(spread.Cells(j, 1).Text), "0")
                End If
                If CInt(userDataSet(19)) = 4000 Then
                    ' Cases compare the text with numbers, so non-numeric text throws and the
                    ' row's catch leaves it partly converted.
                    Select Case spread.Cells(j, 2).Text 'событие
                        Case 0
                            spread.Cells(j, 2).Text = Form_main.GetStr("not_chosen") 'не выбрана
                        Case 1
                            spread.Cells(j, 2).Text = Form_main.GetStr("premeal") 'до еды
                        Case 2
                            spread.Cells(j, 2).Text = Form_main.GetStr("postmeal") 'после еды
                        Case 3
                            spread.Cells(j, 2).Text = Form_main.GetStr("attention") 'приступ
                        Case Else
                            spread.Cells(j, 2).Text = Form_main.GetStr("not_chosen") 'не выбрана
                    End Select
                ElseIf CInt(userDataSet(19)) = 513 Then
                    Select Case spread.Cells(j, 2).Text 'событие
                        Case 0
                            spread.Cells(j, 2).Text = Form_main.GetStr("not_chosen") 'не выбрана
                        Case 1
                            spread.Cells(j, 2).Text = Form_main.GetStr("premeal") 'до еды
                        Case 2
                            spread.Cells(j, 2).Text = Form_main.GetStr("postmeal") 'после еды
                        Case 3
                            spread.Cells(j, 2).Text = Form_main.GetStr("c_s") 'приступ
                        Case Else
                            spread.Cells(j, 2).Text = Form_main.GetStr("not_chosen") 'не выбрана
                    End Select
                ElseIf CInt(userDataSet(19)) = 3000 Then
                    ' For model 3000 there is no code 2, so a 2 falls to Case Else and shows as
                    ' not chosen.
                    Select Case spread.Cells(j, 2).Text 'событие
                        Case 0
                            spread.Cells(j, 2).Text = Form_main.GetStr("not_chosen") 'не выбрана
                        Case 1
                            spread.Cells(j, 2).Text = Form_main.GetStr("postmeal") 'после еды
                        Case 3
                            spread.Cells(j, 2).Text = Form_main.GetStr("exercise") 'физ. нагрузка
                        Case 4
                            spread.Cells(j, 2).Text = Form_main.GetStr("stress") 'стресс
                        Case 5
                            spread.Cells(j, 2).Text = Form_main.GetStr("attention") 'приступ
                        Case 6
                            spread.Cells(j, 2).Text = Form_main.GetStr("plazma") 'плазма
                        Case Else
                            spread.Cells(j, 2).Text = Form_main.GetStr("not_chosen") 'не выбрана
                    End Select
                End If

                Dim str_year As String = Format(CDate(spread.Cells(j, 0).Text), "yyyy")
                ' The row's date is rebuilt from year, month and day; the 12:14 time is dropped
                ' again by ToShortDateString, which leaves the current culture's short date that
                ' CDate reads back later.
                Dim row_date As New DateTime(CInt(str_year), CDate(spread.Cells(j, 0).Text).Month, CDate(spread.Cells(j, 0).Text).Day, 12, 14, 0)
                spread.Cells(j, 0).Text = row_date.ToShortDateString
            Catch ex As Exception

            End Try
            ' Repaints after each row so the grid fills visibly while the loop runs.
            Me.Update()
        Next
        spread = Nothing
    End Sub

    Private Sub Timer1_Tick(sender As System.Object, e As System.EventArgs) Handles Timer1.Tick
        Console.WriteLine("------------------ Timer1_Tick")
        ' Show_Data adds combo items on every call, so the timer is stopped first to make it run
        ' only once, even while its message box pumps messages.
        Timer1.Stop()
        Show_Data()
    End Sub

    Private Sub FpSpread1_CellClick(sender As Object, e As FarPoint.Win.Spread.CellClickEventArgs) Handles FpSpread1.CellClick
        Try
            Dim spread As SheetView = FpSpread1.ActiveSheet
            DateTimePicker1.Value = CDate(spread.Cells(e.Row, 0).Text)
            ' The time picker gets the row's date and time together, so its value carries the
            ' row's time.
            DateTimePicker2.Value = CDate(spread.Cells(e.Row, 0).Text & " " & spread.Cells(e.Row, 3).Text)
            NumericUpDown1.Value = CDec(spread.Cells(e.Row, 1).Text)
            ComboBox1.SelectedItem = spread.Cells(e.Row, 2).Text
            ' Any conversion that throws skips the rest, so pvi_spread_row and the button states
            ' keep their earlier values.
            pvi_spread_row = e.Row
            Dim str_auto As String = Form_main.GetStr("_auto")
            'автоматически полученные измерения запрещаем удалять и менять
            If spread.Cells(e.Row, 4).Text = str_auto Then
                Btn_Edit.Enabled = False
                Btn_Delete.Enabled = False
            Else
                Btn_Edit.Enabled = True
                Btn_Delete.Enabled = True
            End If
            spread = Nothing
        Catch ex As Exception
        End Try
    End Sub

    Private Sub Btn_Add_Click(sender As System.Object, e As System.EventArgs) Handles Btn_Add.Click
        Dim i As Integer = 0
        Dim spread As SheetView = FpSpread1.ActiveSheet
        If spread.RowCount = 0 Then
            spread.RowCount = 1
            spread.Cells(0, 0).Text = DateTimePicker1.Value.ToShortDateString
            spread.Cells(0, 1).Text = NumericUpDown1.Value
            spread.Cells(0, 2).Text = ComboBox1.SelectedItem
            spread.Cells(0, 3).Text = Format(DateTimePicker2.Value, "HH:mm")
            spread.Cells(0, 4).Text = Form_main.GetStr("manual") 'ручной
            Exit Sub
        End If

        ' Rows are kept newest first: the new reading goes before the first row that is older.
        ' With rows 05-03, 05-02 08:00 and 05-01, a reading at 05-02 12:00 stops at i = 1. If no
        ' row is older, the loop ends with i equal to RowCount.
        For i = 0 To spread.RowCount - 1
            If CDate(spread.Cells(i, 0).Text & " " & spread.Cells(i, 3).Text) < CDate(Format(DateTimePicker1.Value, "yyyy-MM-dd") & " " & Format(DateTimePicker2.Value, "HH:mm")) Then Exit For
        Next

        Try
            ' When i is past the last row, the insert throws and the row is appended instead.
            spread.Rows(i).Add()
        Catch ex As Exception
            spread.RowCount += 1
        End Try
        ' The clicked reading that Btn_Edit writes to moves down with the rows below the new one.
        If i <= pvi_spread_row Then pvi_spread_row += 1
        spread.Cells(i, 0).Text = DateTimePicker1.Value.ToShortDateString
        spread.Cells(i, 1).Text = NumericUpDown1.Value
        spread.Cells(i, 2).Text = ComboBox1.SelectedItem
        spread.Cells(i, 3).Text = Format(DateTimePicker2.Value, "HH:mm")

        If i <= spread.RowCount - 1 Then FpSpread1.ShowCell(0, 0, i, spread.ActiveColumnIndex, VerticalPosition.Nearest, HorizontalPosition.Left)
        ' Selects the new row's first cell, which Btn_Edit's IsBlockSelected test looks for.
        spread.AddSelection(i, 0, 1, 1)
        spread.Cells(i, 4).Text = Form_main.GetStr("manual") 'ручной
        spread = Nothing
    End Sub

    Private Sub Btn_Edit_Click(sender As System.Object, e As System.EventArgs) Handles Btn_Edit.Click
        Dim spread As SheetView = FpSpread1.ActiveSheet
        ' Edits only the remembered row; its position is not re-sorted by the new date or time.
        If spread.IsBlockSelected Then
            spread.Cells(pvi_spread_row, 0).Text = DateTimePicker1.Value.ToShortDateString
            spread.Cells(pvi_spread_row, 1).Text = NumericUpDown1.Value
            spread.Cells(pvi_spread_row, 2).Text = ComboBox1.SelectedItem
            spread.Cells(pvi_spread_row, 3).Text = Format(DateTimePicker2.Value, "HH:mm")
            spread.Cells(pvi_spread_row, 4).Text = Form_main.GetStr("manual") 'ручной
        End If
        spread = Nothing
    End Sub

    Private Sub Btn_Delete_Click(sender As System.Object, e As System.EventArgs) Handles Btn_Delete.Click
        Dim spread As SheetView = FpSpread1.ActiveSheet
        Try
            ' Only the first selection range is removed; any further ranges in a multi-selection
            ' stay.
            spread.RemoveRows(spread.GetSelection(0).Row, spread.GetSelection(0).RowCount)
            ' The rows below move up, so Btn_Edit waits for the next click to know its row.
            Btn_Edit.Enabled = False
        Catch ex As Exception
        End Try
        spread = Nothing
    End Sub

    ' Each opening shows the member's readings file afresh.
    Private Sub Form_manual_VisibleChanged(sender As Object, e As System.EventArgs) Handles Me.VisibleChanged
        If Not Me.Visible Then Exit Sub
        ' Clears the old rows and combo items so Show_Data, run from the timer after this handler
        ' returns, starts from an empty grid and list.
        FpSpread1.ActiveSheet.RowCount = 0
        ComboBox1.Items.Clear()
        Timer1.Start()
    End Sub

    ' The event code of an event text, for the meter model: the reverse of Show_Data.
    Private Function Event_Code(text As String) As String
        Dim keys() As String
        ' Codes are the key indexes; Case Else covers model 4000 and any other model. Example: for
        ' model 513 the postmeal text returns "2".
        Select Case CInt(userDataSet(19))
            Case 3000
                ' The empty key at index 2 means code 2 is never produced for model 3000, matching
                ' Show_Data, which has no text for it.
                keys = New String() {"not_chosen", "postmeal", "", "exercise", "stress", "attention", "plazma"}
            Case 513
                keys = New String() {"not_chosen", "premeal", "postmeal", "c_s"}
            Case Else
                keys = New String() {"not_chosen", "premeal", "postmeal", "attention"}
        End Select
        For code As Integer = 0 To keys.Length - 1
            ' When two keys give the same text, the lower code wins.
            If keys(code) <> "" AndAlso Form_main.GetStr(keys(code)) = text Then Return CStr(code)
        Next
        ' Text that matches no key, such as an empty selection, is saved as code 0.
        Return "0"
    End Function

    ''' <summary>
    ''' Writes the grid back to the member's readings file in the file's own form, newest first:
    ''' "date,value in mg/dL,event code,time,A or M". Hidden rows are written as they were read.
    ''' </summary>
    Private Sub Btn_OK_Click(sender As System.Object, e As System.EventArgs) Handles Btn_OK.Click
        Dim spread As SheetView = FpSpread1.ActiveSheet
        Dim lines As New List(Of String)
        For j As Integer = 0 To spread.RowCount - 1
            If Not spread.Rows(j).Visible Then
                ' The five cells are joined unchanged, so these rows keep their original date,
                ' code and A/M flag.
                lines.Add(String.Join(",", Enumerable.Range(0, 5).Select(Function(c) spread.Cells(j, c).Text)))
                Continue For
            End If
            Dim value As Double = CDbl(spread.Cells(j, 1).Text)
            ' Reverses the mmol/L display: 5.56 × 18 = 100.08, written as 100, so a shown value
            ' round-trips to the whole number it came from.
            If userDataSet(4) = 1 Then value = value * 18.0
            lines.Add(Format(CDate(spread.Cells(j, 0).Text), "yyyy-MM-dd") & "," & Format(value, "0") & "," &
                      Event_Code(spread.Cells(j, 2).Text) & "," & spread.Cells(j, 3).Text & "," &
                      If(spread.Cells(j, 4).Text = Form_main.GetStr("_auto"), "A", "M"))
        Next
        ' Lines are joined with LF and end with one LF; an empty grid writes an empty file, which
        ' Show_Data then reports as having no data.
        IO.File.WriteAllText(Readings_File(), String.Join(vbLf, lines) & If(lines.Count > 0, vbLf, ""))
        DialogResult = Windows.Forms.DialogResult.OK
    End Sub
End Class
