Imports FarPoint
Partial Public Class Form_meals
    Inherits System.Windows.Forms.Form
#Region " Form Functions "
    ''' <summary>
    ''' Builds the day-by-slot reading grid on FpSpread1 from dbRecord, then refreshes the averages
    ''' through Stats_Avg. Returns True when an exception reached the outer Catch and False when the
    ''' whole table was built, so callers must treat True as failure. It reads dbRecord rows 0 to
    ''' pbs_Last_data_cnt - 1, with the date in column 0, the value in column 1, the event code in
    ''' column 2, the time in column 3 and the input method in column 4. It also reads the shown
    ''' range from pvdate_show_date(0) and (1), the slot boundary times from pvdate_T_str_Time, the
    ''' boundary count from userDataSet(9), the model value from userDataSet(19), and the low and
    ''' high bounds from pbs_Total_T(0) and (1). The body relies on implicit conversions between
    ''' String, Date and numbers, such as storing a Date into a String array and using text as an
    ''' index, so the file depends on Option Strict Off.
    ''' </summary>
    Public Function Set_Table_Value() As Boolean
        ' i walks dbRecord rows and later day slots, j walks slots in the print pass, and c walks
        ' reading indexes within a day. k serves first as the slot index while row counts are
        ' found and then as the running sheet row, which works only because it is reset to 0
        ' between those two uses.
        Dim i, j, k, c As Integer
        ' Stays False unless the outer Catch runs. The inner Catch blocks drop single readings
        ' without touching it, so True means the build stopped partway, not that some readings
        ' went missing.
        Dim Have_error As Boolean = False
        ' ps_date(d) holds the date of day slot d as text. An empty entry marks the first unused
        ' day slot for the print loops.
        Dim ps_date(3000) As String, ps_index(3000) As String
        ' Per-day list of reading times from column 3, indexed by day slot and by the day's
        ' reading number from pa_Last_index, which starts at 1. These writes sit outside the inner
        ' Try, so the 1001st reading of one day indexes past 1000 and ends the whole build in the
        ' outer Catch.
        Dim ps_pat_input_0(3000, 1000) As String
        ' Per-day list of values from column 1, written at the same day slot and reading number as
        ' the time in ps_pat_input_0, so the two entries for one reading stay paired.
        Dim ps_pat_input_2(3000, 1000) As String
        Dim ps_pat_input_3(3000, 1000) As String
        ' Holds the number of sheet rows for each day slot, as text, filled by the first print
        ' pass.
        Dim ps_day_row_count(3000) As String
        ' Capacities of these four arrays are day slots 0 to 3000, meal slots 0 to 10 and 201
        ' readings (0 to 200) per slot per day. A reading beyond the slot or reading bound throws
        ' inside the inner Try of the cascade and is left out without any message.
        Dim ps_pat_pat_time(3000, 10, 200) As String
        ' Event label text taken from pvs_meal_event when the reading is placed. It is shown later
        ' in the cell note.
        Dim ps_pat_pat_event(3000, 10, 200) As String
        ' Input method label taken from pvs_Input_event when the reading is placed, so it carries
        ' whatever label the last A or M record set.
        Dim ps_pat_pat_input_id(3000, 10, 200) As String
        ' Reading values as text from column 1. The print pass reads them at the same [day, slot,
        ' c] index, compares them with 601 and 19, converts them with CInt and writes them into
        ' the cells.
        Dim ps_pat_pat_Value(3000, 10, 200) As String
        ' Raw event code from column 2, stored beside the translated label at the same [day, slot,
        ' counter] index.
        Dim ps_meal_event(3000, 10, 200) As String
        ' Per-day, per-slot reading counts, kept as numbers so that the print pass compares them
        ' as numbers. The slot index runs 0 to 10, which covers the eleven slots produced by five
        ' boundary times.
        Dim pa_meal_counter(3000, 10) As Integer
        ' Running reading number within the current day slot. As a local Integer it is 0 on every
        ' call, and the same-day branch relies on that to number the first reading of day slot 0
        ' as 1.
        Dim pa_Last_index As Integer
        ' Everything from the console trace to Stats_Avg runs inside this Try. Any conversion or
        ' index error not caught by an inner Try skips the remaining steps and lands in the Catch
        ' at the end.
        Try

            ' Only the day slot index is reset per call, and the local arrays start empty each
            ' time. pvdate_Last_Restore_date, pvs_Input_event and pvs_meal_event keep their values
            ' from earlier calls until overwritten.
            pvi_z = 0
            For i = 0 To 19 Step 1
                ' Console trace of the settings. It needs userDataSet to hold at least 20 entries,
                ' because index 19 is also the model value read below.
                Console.WriteLine("pbs_Datas(" & i & ") ******************** " & userDataSet(i))
            Next
            Console.WriteLine("pbs_Datas(17) ******************** " & userDataSet(19))
            ' Seeds pvdate_Last_Restore_date with the date of the first in-range record that the
            ' main loop places: event code not 5 for model 3000, not 3 otherwise. pvi_z starts at
            ' 0 and the new-day branch increments it before writing. Seeding makes the main loop's
            ' first matching reading take the same-day branch and land in day slot 0. When no
            ' record qualifies, the date from the previous call stays in place.
            For i = 0 To pbs_Last_data_cnt - 1 Step 1
                ' Update only repaints regions that are already invalidated and does not process
                ' input messages. The form stays unresponsive to clicks until this method returns.
                Me.Update()
                ' Written before the range test, so every record appears in the trace, including
                ' those the filter then drops.
                Console.WriteLine(pvdate_show_date(0) & ", " & pvdate_show_date(1) & ", " & dbRecord(i, 0))
                ' The shown range is inclusive at both ends, so a record dated exactly on
                ' pvdate_show_date(0) or (1) is kept. CDate throws on an unparsable date and ends
                ' the build through the outer Catch.
                If (pvdate_show_date(0) > CDate(dbRecord(i, 0))) Or (pvdate_show_date(1) < CDate(dbRecord(i, 0))) Then
                    'do nothing
                Else
                    ' Each arm skips the code that the main loop skips for its models.
                    If userDataSet(19) <> 3000 Then
                        ' Models other than 3000 qualify on any code except 3. A model outside
                        ' 4000, 513 and 3000 still seeds a date here, but the main loop places
                        ' none of its records.
                        If CInt(dbRecord(i, 2)) <> 3 Then
                            ' Example: with a shown range starting on the 2nd and records for the
                            ' 1st, for the 2nd with code 3, and for the 3rd with code 1, the first
                            ' is out of range and the second fails the code test. The seed date
                            ' becomes the 3rd.
                            pvdate_Last_Restore_date = CDate(dbRecord(i, 0))
                            ' Keeps the earliest qualifying record in dbRecord order. If the
                            ' records are not sorted by date, that need not be the earliest date
                            ' in the range.
                            Exit For
                        End If
                    Else
                        ' For model 3000 the excluded code is 5, matching the test its main-loop
                        ' branch applies before placing a reading.
                        If CInt(dbRecord(i, 2)) <> 5 Then
                            pvdate_Last_Restore_date = CDate(dbRecord(i, 0))
                            Exit For
                        End If
                    End If
                End If
            Next
            ' Second pass over the same rows. For each record the tests run in this order: input
            ' method, model and event code, boundary count, then the date range, which is checked
            ' again inside every boundary case.
            For i = 0 To pbs_Last_data_cnt - 1 Step 1
                ' The same repaint call as in the seed loop, made once per record, so its cost
                ' grows with pbs_Last_data_cnt.
                Me.Update()
                ' The input method comes from column 4, with "A" for automatic and "M" for manual.
                ' Any other value leaves pvs_Input_event as set for the previous record, or by the
                ' previous call for the first record.
                Select Case dbRecord(i, 4)
                    ' The input label is set before the model and event-code checks, so a skipped
                    ' or out-of-range record still changes it. Example: a code-3 record marked A,
                    ' followed by a placed record with an empty column 4, gives the placed record
                    ' the auto label.
                    Case "A"
                        pvs_Input_event = Form_main.GetStr("_auto")
                    Case "M"
                        pvs_Input_event = Form_main.GetStr("manual")
                End Select
                ' Models 4000 and 513 share this path and skip every record with event code 3.
                ' CInt throws on a non-numeric model value or event code, which aborts the whole
                ' build through the outer Catch.
                If CInt(userDataSet(19)) = 4000 Or CInt(userDataSet(19)) = 513 Then
                    ' Records with event code 3 are dropped here for both models. They get no day
                    ' slot and no row, and they do not move pvdate_Last_Restore_date, so the
                    ' records on either side of them can still share a day slot.
                    If CInt(dbRecord(i, 2)) <> 3 Then
                        ' Codes 0, 1 and 2 give the same labels for both models, and any unknown
                        ' code falls back to not_chosen. Labels are chosen before the date filter,
                        ' but only in-range readings are stored.
                        Select Case CInt(userDataSet(19))
                            Case 4000
                                Select Case dbRecord(i, 2)
                                    Case "0"
                                        pvs_meal_event = Form_main.GetStr("not_chosen")
                                    Case "1"
                                        pvs_meal_event = Form_main.GetStr("premeal")
                                    Case "2"
                                        pvs_meal_event = Form_main.GetStr("postmeal")
                                    Case "3"
                                        pvs_meal_event = Form_main.GetStr("attention")
                                    Case Else
                                        pvs_meal_event = Form_main.GetStr("not_chosen")
                                End Select
                                ' Trace of the row number and the label just chosen for model
                                ' 4000.
                                Console.WriteLine(i & " " & pvs_meal_event)
                            Case Else
                                ' Trace of the raw event code for model 513, written before its
                                ' label is chosen.
                                Console.WriteLine(i & " *********************>>>" & dbRecord(i, 2))
                                Select Case dbRecord(i, 2)
                                    Case "0"
                                        pvs_meal_event = Form_main.GetStr("not_chosen")
                                    Case "1"
                                        pvs_meal_event = Form_main.GetStr("premeal")
                                    Case "2"
                                        pvs_meal_event = Form_main.GetStr("postmeal")
                                    Case "3"
                                        pvs_meal_event = Form_main.GetStr("c_s")
                                    Case Else
                                        pvs_meal_event = Form_main.GetStr("not_chosen")
                                End Select
                        End Select

                        ' userDataSet(9) is the number of boundary times used: 3 gives slots 0 to
                        ' 6, 4 gives slots 0 to 8 and 5 gives slots 0 to 10. Any other value
                        ' places no readings.
                        Select Case CInt(userDataSet(9))
                            ' Three boundaries read pvdate_T_str_Time(0) to (2). A reading reaches
                            ' a later boundary only after failing every earlier test in the
                            ' cascade.
                            Case 3
                                ' A record outside the range changes nothing in this branch:
                                ' pvi_z, pa_Last_index, the day dates and the slot counters stay
                                ' as they were.
                                If (pvdate_show_date(0) > CDate(dbRecord(i, 0))) Or (pvdate_show_date(1) < CDate(dbRecord(i, 0))) Then
                                    'do nothing
                                Else
                                    ' Day grouping works on adjacency. A reading joins the current
                                    ' day slot only if its date equals pvdate_Last_Restore_date,
                                    ' and that value changes only when a new day opens. Records of
                                    ' one date must therefore be consecutive in dbRecord. A date
                                    ' that comes back after a different date opens a second day
                                    ' slot and a second block of rows. For the first in-range
                                    ' reading, the seed loop has already set this date, so the
                                    ' reading takes this branch and fills day slot 0 instead of
                                    ' opening slot 1.
                                    If pvdate_Last_Restore_date = CDate(dbRecord(i, 0)) Then
                                        ' Re-set on each same-day reading. For day slot 0 this is
                                        ' the only place its date is written, because the seeded
                                        ' first reading never passes through the new-day branch.
                                        ps_date(pvi_z) = CDate(dbRecord(i, 0))
                                        ' pa_Last_index counts readings within the current day and
                                        ' starts at 0. The pre-increment here therefore gives 1
                                        ' for the first reading of day slot 0. The new-day branch
                                        ' sets it straight to 1, so either way the first reading
                                        ' of a day is number 1. ps_index keeps that running count
                                        ' as text.
                                        ps_index(pvi_z) = CStr(pa_Last_index + 1)
                                        ' Both values move together, so after the third reading of
                                        ' a day pa_Last_index is 3 and ps_index holds "3".
                                        pa_Last_index = pa_Last_index + 1
                                        ' Time and value are written under the same new reading
                                        ' number, which keeps each pair aligned in the per-day
                                        ' lists.
                                        ps_pat_input_0(pvi_z, pa_Last_index) = dbRecord(i, 3)
                                        ps_pat_input_2(pvi_z, pa_Last_index) = dbRecord(i, 1)
                                        ' The inner Try covers only slot placement. If a reading's
                                        ' time or boundary fails to convert, the reading is left
                                        ' out of every slot. Its day slot, ps_index and the
                                        ' ps_pat_input entries written just above stay in place.
                                        Try
                                            ' Slot cascade. Each boundary time Tn gives two slots:
                                            ' slot 2n for readings before it and slot 2n + 1 for
                                            ' the 150 minutes starting at it. The slot after the
                                            ' last window takes the rest. With three boundaries at
                                            ' 07:00, 12:00 and 18:00, slot 0 is before 07:00, slot
                                            ' 1 runs from 07:00 up to 09:30, slot 2 from 09:30 up
                                            ' to 12:00, slot 3 from 12:00 up to 14:30, slot 4 from
                                            ' 14:30 up to 18:00, slot 5 from 18:00 up to 20:30,
                                            ' and slot 6 is 20:30 onward. Every test is a strict
                                            ' "less than", so a reading at exactly 07:00 lands in
                                            ' slot 1 and one at exactly 09:30 lands in slot 2.
                                            ' Both sides of each comparison must carry the same
                                            ' date part, meaning time-of-day values, for the test
                                            ' to act on the time alone.
                                            If dbRecord(i, 3) < CDate(pvdate_T_str_Time(0)) Then
                                                ' The first reading in a slot goes to index 0,
                                                ' because pa_meal_counter starts at 0 for every day
                                                ' and slot. In general the n-th reading of a slot
                                                ' lands at index n - 1 and later prints on the day's
                                                ' n-th row.
                                                ps_pat_pat_time(pvi_z, 0, pa_meal_counter(pvi_z, 0)) = dbRecord(i, 3)
                                                ps_pat_pat_event(pvi_z, 0, pa_meal_counter(pvi_z, 0)) = pvs_meal_event
                                                ps_pat_pat_input_id(pvi_z, 0, pa_meal_counter(pvi_z, 0)) = pvs_Input_event
                                                ps_pat_pat_Value(pvi_z, 0, pa_meal_counter(pvi_z, 0)) = dbRecord(i, 1)
                                                ps_meal_event(pvi_z, 0, pa_meal_counter(pvi_z, 0)) = dbRecord(i, 2)
                                                ' The counter goes up only after all five parallel
                                                ' arrays have been written at the same (day, slot,
                                                ' counter) index. The print step reads them all at
                                                ' one shared index c, so incrementing earlier would
                                                ' split one reading across two rows.
                                                pa_meal_counter(pvi_z, 0) += 1
                                            Else
                                                ' The window end is 150 minutes after the boundary
                                                ' and is exclusive. A 07:00 boundary gives an end of
                                                ' 09:30, and a reading at 09:29 still belongs here.
                                                If dbRecord(i, 3) < DateAdd(DateInterval.Minute, 150, CDate(pvdate_T_str_Time(0))) Then
                                                    ' Slot 1 example with T0 at 06:45: the window ends
                                                    ' at 09:15, so readings at 06:45 and 09:14 both land
                                                    ' here, while 09:15 goes on to the slot 2 test.
                                                    ps_pat_pat_time(pvi_z, 1, pa_meal_counter(pvi_z, 1)) = dbRecord(i, 3)
                                                    ps_pat_pat_event(pvi_z, 1, pa_meal_counter(pvi_z, 1)) = pvs_meal_event
                                                    ps_pat_pat_input_id(pvi_z, 1, pa_meal_counter(pvi_z, 1)) = pvs_Input_event
                                                    ps_pat_pat_Value(pvi_z, 1, pa_meal_counter(pvi_z, 1)) = dbRecord(i, 1)
                                                    ps_meal_event(pvi_z, 1, pa_meal_counter(pvi_z, 1)) = dbRecord(i, 2)
                                                    ' A slot holds 201 readings, at indexes 0 to 200.
                                                    ' When the counter already stands at 201, the first
                                                    ' write above throws, this increment never runs and
                                                    ' the counter stays at 201, so the 202nd reading and
                                                    ' every later one for that day and slot are dropped
                                                    ' in the same way.
                                                    pa_meal_counter(pvi_z, 1) += 1
                                                Else
                                                    ' Boundaries must ascend and lie more than 150
                                                    ' minutes apart. If T1 is at or before T0 + 150
                                                    ' minutes this test can never pass, so slot 2 stays
                                                    ' empty and the reading moves on to the slot 3 test.
                                                    ' The same holds for each later boundary.
                                                    If dbRecord(i, 3) < CDate(pvdate_T_str_Time(1)) Then
                                                        ' Slot 2 example with T0 at 07:00 and T1 at 12:00: a
                                                        ' reading at 11:59 lands here, while one at 12:00
                                                        ' goes to the slot 3 window.
                                                        ps_pat_pat_time(pvi_z, 2, pa_meal_counter(pvi_z, 2)) = dbRecord(i, 3)
                                                        ps_pat_pat_event(pvi_z, 2, pa_meal_counter(pvi_z, 2)) = pvs_meal_event
                                                        ps_pat_pat_input_id(pvi_z, 2, pa_meal_counter(pvi_z, 2)) = pvs_Input_event
                                                        ps_pat_pat_Value(pvi_z, 2, pa_meal_counter(pvi_z, 2)) = dbRecord(i, 1)
                                                        ps_meal_event(pvi_z, 2, pa_meal_counter(pvi_z, 2)) = dbRecord(i, 2)
                                                        pa_meal_counter(pvi_z, 2) += 1
                                                    Else
                                                        ' Slot 3 is the 150-minute window from T1. With T1
                                                        ' at 11:00 it ends at 13:30, so 13:29 lands in slot
                                                        ' 3 and 13:30 moves on to the T2 test.
                                                        If dbRecord(i, 3) < DateAdd(DateInterval.Minute, 150, CDate(pvdate_T_str_Time(1))) Then
                                                            ps_pat_pat_time(pvi_z, 3, pa_meal_counter(pvi_z, 3)) = dbRecord(i, 3)
                                                            ps_pat_pat_event(pvi_z, 3, pa_meal_counter(pvi_z, 3)) = pvs_meal_event
                                                            ps_pat_pat_input_id(pvi_z, 3, pa_meal_counter(pvi_z, 3)) = pvs_Input_event
                                                            ps_pat_pat_Value(pvi_z, 3, pa_meal_counter(pvi_z, 3)) = dbRecord(i, 1)
                                                            ps_meal_event(pvi_z, 3, pa_meal_counter(pvi_z, 3)) = dbRecord(i, 2)
                                                            pa_meal_counter(pvi_z, 3) += 1
                                                        Else
                                                            ' Example with T1 at 11:00 and T2 at 13:00: T1's
                                                            ' window already runs to 13:30, so no reading tested
                                                            ' here can be below 13:00 and slot 4 stays empty. A
                                                            ' 13:10 reading sits in slot 3 and a 13:40 reading
                                                            ' in slot 5.
                                                            If dbRecord(i, 3) < CDate(pvdate_T_str_Time(2)) Then
                                                                ps_pat_pat_time(pvi_z, 4, pa_meal_counter(pvi_z, 4)) = dbRecord(i, 3)
                                                                ps_pat_pat_event(pvi_z, 4, pa_meal_counter(pvi_z, 4)) = pvs_meal_event
                                                                ps_pat_pat_input_id(pvi_z, 4, pa_meal_counter(pvi_z, 4)) = pvs_Input_event
                                                                ps_pat_pat_Value(pvi_z, 4, pa_meal_counter(pvi_z, 4)) = dbRecord(i, 1)
                                                                ps_meal_event(pvi_z, 4, pa_meal_counter(pvi_z, 4)) = dbRecord(i, 2)
                                                                pa_meal_counter(pvi_z, 4) += 1
                                                            Else
                                                                ' If the boundary text holds only a time, a T2 at
                                                                ' 22:00 gives a window end of 00:30 on the following
                                                                ' day of the same date part. Any time-only reading
                                                                ' is then below it, so everything from 22:00 on
                                                                ' lands in slot 5 and slot 6 stays empty.
                                                                If dbRecord(i, 3) < DateAdd(DateInterval.Minute, 150, CDate(pvdate_T_str_Time(2))) Then
                                                                    ps_pat_pat_time(pvi_z, 5, pa_meal_counter(pvi_z, 5)) = dbRecord(i, 3)
                                                                    ps_pat_pat_event(pvi_z, 5, pa_meal_counter(pvi_z, 5)) = pvs_meal_event
                                                                    ps_pat_pat_input_id(pvi_z, 5, pa_meal_counter(pvi_z, 5)) = pvs_Input_event
                                                                    ps_pat_pat_Value(pvi_z, 5, pa_meal_counter(pvi_z, 5)) = dbRecord(i, 1)
                                                                    ps_meal_event(pvi_z, 5, pa_meal_counter(pvi_z, 5)) = dbRecord(i, 2)
                                                                    pa_meal_counter(pvi_z, 5) += 1
                                                                Else
                                                                    ' Catch-all for readings at or after T2 + 150
                                                                    ' minutes. With three boundaries, no in-range
                                                                    ' reading is discarded for being late in the day.
                                                                    ps_pat_pat_time(pvi_z, 6, pa_meal_counter(pvi_z, 6)) = dbRecord(i, 3)
                                                                    ps_pat_pat_event(pvi_z, 6, pa_meal_counter(pvi_z, 6)) = pvs_meal_event
                                                                    ps_pat_pat_input_id(pvi_z, 6, pa_meal_counter(pvi_z, 6)) = pvs_Input_event
                                                                    ps_pat_pat_Value(pvi_z, 6, pa_meal_counter(pvi_z, 6)) = dbRecord(i, 1)
                                                                    ps_meal_event(pvi_z, 6, pa_meal_counter(pvi_z, 6)) = dbRecord(i, 2)
                                                                    pa_meal_counter(pvi_z, 6) += 1
                                                                End If
                                                            End If
                                                        End If
                                                    End If
                                                End If
                                            End If
                                        Catch ex As Exception
                                        End Try
                                    Else
                                        ' New-day branch, where order matters. The reading counter
                                        ' goes back to 1 before pvi_z moves to the next day slot,
                                        ' and pvdate_Last_Restore_date is updated before the next
                                        ' record is examined. Without that update, every later
                                        ' reading of the same date would open yet another day
                                        ' slot.
                                        pa_Last_index = 1
                                        ' pvi_z moves first so that every write below targets the
                                        ' new day slot. The previous slot keeps its date, reading
                                        ' count and slot counters unchanged.
                                        pvi_z = pvi_z + 1
                                        ' After 3001 day slots (0 to 3000) are used, this index is
                                        ' out of range. The exception comes before the inner Try
                                        ' and reaches the outer Catch, so the whole build fails
                                        ' instead of dropping one day.
                                        ps_index(pvi_z) = CStr(pa_Last_index)
                                        ' This is the only place where a day slot above 0 gets its
                                        ' date. Later same-day readings rewrite it with the same
                                        ' date.
                                        ps_date(pvi_z) = CDate(dbRecord(i, 0))
                                        ps_pat_input_0(pvi_z, pa_Last_index) = dbRecord(i, 3)
                                        ps_pat_input_2(pvi_z, pa_Last_index) = dbRecord(i, 1)
                                        ' From here on, further readings with this date take the
                                        ' same-day branch and stay in this day slot.
                                        pvdate_Last_Restore_date = CDate(dbRecord(i, 0))

                                        ' If the cascade below throws, the new day slot keeps its
                                        ' date and ps_index, but all its slot counters stay 0.
                                        ' Unless a later reading of the same date fills a slot,
                                        ' the print pass gives that day zero rows.
                                        Try
                                            ' Same cascade as the same-day branch. The new day
                                            ' slot's counters are all unset, so its first reading
                                            ' in each slot goes to index 0.
                                            If dbRecord(i, 3) < CDate(pvdate_T_str_Time(0)) Then
                                                ps_pat_pat_time(pvi_z, 0, pa_meal_counter(pvi_z, 0)) = dbRecord(i, 3)
                                                ps_pat_pat_event(pvi_z, 0, pa_meal_counter(pvi_z, 0)) = pvs_meal_event
                                                ps_pat_pat_input_id(pvi_z, 0, pa_meal_counter(pvi_z, 0)) = pvs_Input_event
                                                ps_pat_pat_Value(pvi_z, 0, pa_meal_counter(pvi_z, 0)) = dbRecord(i, 1)
                                                ps_meal_event(pvi_z, 0, pa_meal_counter(pvi_z, 0)) = dbRecord(i, 2)
                                                pa_meal_counter(pvi_z, 0) += 1
                                            Else
                                                ' Trace: the day's first reading at 08:10 with T0 at
                                                ' 07:00 fails the slot 0 test and passes here, so it
                                                ' opens slot 1 of the new day at index 0.
                                                If dbRecord(i, 3) < DateAdd(DateInterval.Minute, 150, CDate(pvdate_T_str_Time(0))) Then
                                                    ps_pat_pat_time(pvi_z, 1, pa_meal_counter(pvi_z, 1)) = dbRecord(i, 3)
                                                    ps_pat_pat_event(pvi_z, 1, pa_meal_counter(pvi_z, 1)) = pvs_meal_event
                                                    ps_pat_pat_input_id(pvi_z, 1, pa_meal_counter(pvi_z, 1)) = pvs_Input_event
                                                    ps_pat_pat_Value(pvi_z, 1, pa_meal_counter(pvi_z, 1)) = dbRecord(i, 1)
                                                    ps_meal_event(pvi_z, 1, pa_meal_counter(pvi_z, 1)) = dbRecord(i, 2)
                                                    pa_meal_counter(pvi_z, 1) += 1
                                                Else
                                                    ' A first reading of the day at 10:00, with
                                                    ' boundaries at 07:00 and 12:00, is past the 09:30
                                                    ' window end and below 12:00, so it goes to slot 2.
                                                    If dbRecord(i, 3) < CDate(pvdate_T_str_Time(1)) Then
                                                        ps_pat_pat_time(pvi_z, 2, pa_meal_counter(pvi_z, 2)) = dbRecord(i, 3)
                                                        ps_pat_pat_event(pvi_z, 2, pa_meal_counter(pvi_z, 2)) = pvs_meal_event
                                                        ps_pat_pat_input_id(pvi_z, 2, pa_meal_counter(pvi_z, 2)) = pvs_Input_event
                                                        ps_pat_pat_Value(pvi_z, 2, pa_meal_counter(pvi_z, 2)) = dbRecord(i, 1)
                                                        ps_meal_event(pvi_z, 2, pa_meal_counter(pvi_z, 2)) = dbRecord(i, 2)
                                                        pa_meal_counter(pvi_z, 2) += 1
                                                    Else
                                                        If dbRecord(i, 3) < DateAdd(DateInterval.Minute, 150, CDate(pvdate_T_str_Time(1))) Then
                                                            ps_pat_pat_time(pvi_z, 3, pa_meal_counter(pvi_z, 3)) = dbRecord(i, 3)
                                                            ps_pat_pat_event(pvi_z, 3, pa_meal_counter(pvi_z, 3)) = pvs_meal_event
                                                            ps_pat_pat_input_id(pvi_z, 3, pa_meal_counter(pvi_z, 3)) = pvs_Input_event
                                                            ps_pat_pat_Value(pvi_z, 3, pa_meal_counter(pvi_z, 3)) = dbRecord(i, 1)
                                                            ps_meal_event(pvi_z, 3, pa_meal_counter(pvi_z, 3)) = dbRecord(i, 2)
                                                            pa_meal_counter(pvi_z, 3) += 1
                                                        Else
                                                            ' Each boundary is converted again by CDate for
                                                            ' every reading that reaches it. A boundary text
                                                            ' that fails to convert drops every reading that
                                                            ' gets this far, while readings placed in earlier
                                                            ' slots are unaffected.
                                                            If dbRecord(i, 3) < CDate(pvdate_T_str_Time(2)) Then
                                                                ps_pat_pat_time(pvi_z, 4, pa_meal_counter(pvi_z, 4)) = dbRecord(i, 3)
                                                                ps_pat_pat_event(pvi_z, 4, pa_meal_counter(pvi_z, 4)) = pvs_meal_event
                                                                ps_pat_pat_input_id(pvi_z, 4, pa_meal_counter(pvi_z, 4)) = pvs_Input_event
                                                                ps_pat_pat_Value(pvi_z, 4, pa_meal_counter(pvi_z, 4)) = dbRecord(i, 1)
                                                                ps_meal_event(pvi_z, 4, pa_meal_counter(pvi_z, 4)) = dbRecord(i, 2)
                                                                pa_meal_counter(pvi_z, 4) += 1
                                                            Else
                                                                If dbRecord(i, 3) < DateAdd(DateInterval.Minute, 150, CDate(pvdate_T_str_Time(2))) Then
                                                                    ps_pat_pat_time(pvi_z, 5, pa_meal_counter(pvi_z, 5)) = dbRecord(i, 3)
                                                                    ps_pat_pat_event(pvi_z, 5, pa_meal_counter(pvi_z, 5)) = pvs_meal_event
                                                                    ps_pat_pat_input_id(pvi_z, 5, pa_meal_counter(pvi_z, 5)) = pvs_Input_event
                                                                    ps_pat_pat_Value(pvi_z, 5, pa_meal_counter(pvi_z, 5)) = dbRecord(i, 1)
                                                                    ps_meal_event(pvi_z, 5, pa_meal_counter(pvi_z, 5)) = dbRecord(i, 2)
                                                                    pa_meal_counter(pvi_z, 5) += 1
                                                                Else
                                                                    ' A first reading at 21:00 with T2 at 18:00 is past
                                                                    ' the 20:30 window end and lands here in slot 6.
                                                                    ps_pat_pat_time(pvi_z, 6, pa_meal_counter(pvi_z, 6)) = dbRecord(i, 3)
                                                                    ps_pat_pat_event(pvi_z, 6, pa_meal_counter(pvi_z, 6)) = pvs_meal_event
                                                                    ps_pat_pat_input_id(pvi_z, 6, pa_meal_counter(pvi_z, 6)) = pvs_Input_event
                                                                    ps_pat_pat_Value(pvi_z, 6, pa_meal_counter(pvi_z, 6)) = dbRecord(i, 1)
                                                                    ps_meal_event(pvi_z, 6, pa_meal_counter(pvi_z, 6)) = dbRecord(i, 2)
                                                                    pa_meal_counter(pvi_z, 6) += 1
                                                                End If
                                                            End If
                                                        End If
                                                    End If
                                                End If
                                            End If
                                        Catch ex As Exception
                                        End Try

                                    End If
                                End If
                            ' Four boundary times use the same day grouping as the three-boundary
                            ' case. The fourth boundary adds slots 6 to 8.
                            Case 4
                                If (pvdate_show_date(0) > CDate(dbRecord(i, 0))) Or (pvdate_show_date(1) < CDate(dbRecord(i, 0))) Then
                                    'do nothing
                                Else
                                    ' Same-day test for four boundaries. Records of one date must
                                    ' be consecutive to share a day slot.
                                    If pvdate_Last_Restore_date = CDate(dbRecord(i, 0)) Then
                                        ' Worked grouping trace: with records dated A, A, B, A in
                                        ' dbRecord order and A as the seeded date, the first two
                                        ' join day slot 0, B opens slot 1, and the last A opens
                                        ' slot 2. The sheet then shows A as two separate blocks of
                                        ' rows with B between them.
                                        ps_date(pvi_z) = CDate(dbRecord(i, 0))
                                        ps_index(pvi_z) = CStr(pa_Last_index + 1)
                                        pa_Last_index = pa_Last_index + 1
                                        ps_pat_input_0(pvi_z, pa_Last_index) = dbRecord(i, 3)
                                        ps_pat_input_2(pvi_z, pa_Last_index) = dbRecord(i, 1)
                                        Try
                                            ' Four-boundary cascade traced with boundaries 06:30,
                                            ' 11:30, 17:00 and 21:00: slot 0 before 06:30, slot 1
                                            ' up to 09:00, slot 2 up to 11:30, slot 3 up to 14:00,
                                            ' slot 4 up to 17:00, slot 5 up to 19:30, slot 6 up to
                                            ' 21:00, slot 7 up to 23:30, and slot 8 from 23:30 on.
                                            If dbRecord(i, 3) < CDate(pvdate_T_str_Time(0)) Then
                                                ps_pat_pat_time(pvi_z, 0, pa_meal_counter(pvi_z, 0)) = dbRecord(i, 3)
                                                ps_pat_pat_event(pvi_z, 0, pa_meal_counter(pvi_z, 0)) = pvs_meal_event
                                                ps_pat_pat_input_id(pvi_z, 0, pa_meal_counter(pvi_z, 0)) = pvs_Input_event
                                                ps_pat_pat_Value(pvi_z, 0, pa_meal_counter(pvi_z, 0)) = dbRecord(i, 1)
                                                ps_meal_event(pvi_z, 0, pa_meal_counter(pvi_z, 0)) = dbRecord(i, 2)
                                                pa_meal_counter(pvi_z, 0) += 1
                                            Else
                                                If dbRecord(i, 3) < DateAdd(DateInterval.Minute, 150, CDate(pvdate_T_str_Time(0))) Then
                                                    ps_pat_pat_time(pvi_z, 1, pa_meal_counter(pvi_z, 1)) = dbRecord(i, 3)
                                                    ps_pat_pat_event(pvi_z, 1, pa_meal_counter(pvi_z, 1)) = pvs_meal_event
                                                    ps_pat_pat_input_id(pvi_z, 1, pa_meal_counter(pvi_z, 1)) = pvs_Input_event
                                                    ps_pat_pat_Value(pvi_z, 1, pa_meal_counter(pvi_z, 1)) = dbRecord(i, 1)
                                                    ps_meal_event(pvi_z, 1, pa_meal_counter(pvi_z, 1)) = dbRecord(i, 2)
                                                    pa_meal_counter(pvi_z, 1) += 1
                                                Else
                                                    ' With the example boundaries, a reading at 10:15
                                                    ' fails the 06:30 and 09:00 tests and lands here in
                                                    ' slot 2.
                                                    If dbRecord(i, 3) < CDate(pvdate_T_str_Time(1)) Then
                                                        ps_pat_pat_time(pvi_z, 2, pa_meal_counter(pvi_z, 2)) = dbRecord(i, 3)
                                                        ps_pat_pat_event(pvi_z, 2, pa_meal_counter(pvi_z, 2)) = pvs_meal_event
                                                        ps_pat_pat_input_id(pvi_z, 2, pa_meal_counter(pvi_z, 2)) = pvs_Input_event
                                                        ps_pat_pat_Value(pvi_z, 2, pa_meal_counter(pvi_z, 2)) = dbRecord(i, 1)
                                                        ps_meal_event(pvi_z, 2, pa_meal_counter(pvi_z, 2)) = dbRecord(i, 2)
                                                        pa_meal_counter(pvi_z, 2) += 1
                                                    Else
                                                        If dbRecord(i, 3) < DateAdd(DateInterval.Minute, 150, CDate(pvdate_T_str_Time(1))) Then
                                                            ps_pat_pat_time(pvi_z, 3, pa_meal_counter(pvi_z, 3)) = dbRecord(i, 3)
                                                            ps_pat_pat_event(pvi_z, 3, pa_meal_counter(pvi_z, 3)) = pvs_meal_event
                                                            ps_pat_pat_input_id(pvi_z, 3, pa_meal_counter(pvi_z, 3)) = pvs_Input_event
                                                            ps_pat_pat_Value(pvi_z, 3, pa_meal_counter(pvi_z, 3)) = dbRecord(i, 1)
                                                            ps_meal_event(pvi_z, 3, pa_meal_counter(pvi_z, 3)) = dbRecord(i, 2)
                                                            pa_meal_counter(pvi_z, 3) += 1
                                                        Else
                                                            If dbRecord(i, 3) < CDate(pvdate_T_str_Time(2)) Then
                                                                ps_pat_pat_time(pvi_z, 4, pa_meal_counter(pvi_z, 4)) = dbRecord(i, 3)
                                                                ps_pat_pat_event(pvi_z, 4, pa_meal_counter(pvi_z, 4)) = pvs_meal_event
                                                                ps_pat_pat_input_id(pvi_z, 4, pa_meal_counter(pvi_z, 4)) = pvs_Input_event
                                                                ps_pat_pat_Value(pvi_z, 4, pa_meal_counter(pvi_z, 4)) = dbRecord(i, 1)
                                                                ps_meal_event(pvi_z, 4, pa_meal_counter(pvi_z, 4)) = dbRecord(i, 2)
                                                                pa_meal_counter(pvi_z, 4) += 1
                                                            Else
                                                                ' With T2 at 17:00 the window ends at 19:30, so a
                                                                ' reading at 18:00 stays in slot 5 and never reaches
                                                                ' the T3 tests.
                                                                If dbRecord(i, 3) < DateAdd(DateInterval.Minute, 150, CDate(pvdate_T_str_Time(2))) Then
                                                                    ps_pat_pat_time(pvi_z, 5, pa_meal_counter(pvi_z, 5)) = dbRecord(i, 3)
                                                                    ps_pat_pat_event(pvi_z, 5, pa_meal_counter(pvi_z, 5)) = pvs_meal_event
                                                                    ps_pat_pat_input_id(pvi_z, 5, pa_meal_counter(pvi_z, 5)) = pvs_Input_event
                                                                    ps_pat_pat_Value(pvi_z, 5, pa_meal_counter(pvi_z, 5)) = dbRecord(i, 1)
                                                                    ps_meal_event(pvi_z, 5, pa_meal_counter(pvi_z, 5)) = dbRecord(i, 2)
                                                                    pa_meal_counter(pvi_z, 5) += 1
                                                                Else
                                                                    ' Four boundaries. The cascade matches the
                                                                    ' three-boundary case through slot 5. After that,
                                                                    ' slot 6 runs from T2 + 150 minutes up to T3, slot 7
                                                                    ' covers the 150 minutes from T3, and slot 8 takes
                                                                    ' everything later. pvdate_T_str_Time must hold at
                                                                    ' least four entries here.
                                                                    If dbRecord(i, 3) < CDate(pvdate_T_str_Time(3)) Then
                                                                        ' Slot 6 example: with T2's window ending at 19:30
                                                                        ' and T3 at 21:00, a reading at 20:00 lands here.
                                                                        ps_pat_pat_time(pvi_z, 6, pa_meal_counter(pvi_z, 6)) = dbRecord(i, 3)
                                                                        ps_pat_pat_event(pvi_z, 6, pa_meal_counter(pvi_z, 6)) = pvs_meal_event
                                                                        ps_pat_pat_input_id(pvi_z, 6, pa_meal_counter(pvi_z, 6)) = pvs_Input_event
                                                                        ps_pat_pat_Value(pvi_z, 6, pa_meal_counter(pvi_z, 6)) = dbRecord(i, 1)
                                                                        ps_meal_event(pvi_z, 6, pa_meal_counter(pvi_z, 6)) = dbRecord(i, 2)
                                                                        pa_meal_counter(pvi_z, 6) += 1
                                                                    Else
                                                                        ' With T3 at 21:00 this window ends at 23:30, so a
                                                                        ' 22:15 reading lands in slot 7.
                                                                        If dbRecord(i, 3) < DateAdd(DateInterval.Minute, 150, CDate(pvdate_T_str_Time(3))) Then
                                                                            ps_pat_pat_time(pvi_z, 7, pa_meal_counter(pvi_z, 7)) = dbRecord(i, 3)
                                                                            ps_pat_pat_event(pvi_z, 7, pa_meal_counter(pvi_z, 7)) = pvs_meal_event
                                                                            ps_pat_pat_input_id(pvi_z, 7, pa_meal_counter(pvi_z, 7)) = pvs_Input_event
                                                                            ps_pat_pat_Value(pvi_z, 7, pa_meal_counter(pvi_z, 7)) = dbRecord(i, 1)
                                                                            ps_meal_event(pvi_z, 7, pa_meal_counter(pvi_z, 7)) = dbRecord(i, 2)
                                                                            pa_meal_counter(pvi_z, 7) += 1
                                                                        Else
                                                                            ' Catch-all for four boundaries. With T3 at 21:00,
                                                                            ' any reading at 23:30 or later lands in slot 8.
                                                                            ps_pat_pat_time(pvi_z, 8, pa_meal_counter(pvi_z, 8)) = dbRecord(i, 3)
                                                                            ps_pat_pat_event(pvi_z, 8, pa_meal_counter(pvi_z, 8)) = pvs_meal_event
                                                                            ps_pat_pat_input_id(pvi_z, 8, pa_meal_counter(pvi_z, 8)) = pvs_Input_event
                                                                            ps_pat_pat_Value(pvi_z, 8, pa_meal_counter(pvi_z, 8)) = dbRecord(i, 1)
                                                                            ps_meal_event(pvi_z, 8, pa_meal_counter(pvi_z, 8)) = dbRecord(i, 2)
                                                                            pa_meal_counter(pvi_z, 8) += 1
                                                                        End If
                                                                    End If
                                                                End If
                                                            End If
                                                        End If
                                                    End If
                                                End If
                                            End If
                                        Catch ex As Exception
                                        End Try

                                    Else
                                        ' New-day branch for four boundaries. The order of reset,
                                        ' increment and date update is the same as in the
                                        ' three-boundary case and matters for the same reason.
                                        pa_Last_index = 1
                                        pvi_z = pvi_z + 1
                                        ps_index(pvi_z) = CStr(pa_Last_index)
                                        ps_date(pvi_z) = CDate(dbRecord(i, 0))
                                        ps_pat_input_0(pvi_z, pa_Last_index) = dbRecord(i, 3)
                                        ps_pat_input_2(pvi_z, pa_Last_index) = dbRecord(i, 1)
                                        ' Set before the cascade's Try, so even if placement below
                                        ' throws, the next record of this date joins this day slot
                                        ' instead of opening another one.
                                        pvdate_Last_Restore_date = CDate(dbRecord(i, 0))
                                        Try
                                            ' The new day's first reading is tested against all
                                            ' four boundaries in turn. Because every slot counter
                                            ' of the new day is 0, whichever slot it lands in
                                            ' receives it at index 0.
                                            If dbRecord(i, 3) < CDate(pvdate_T_str_Time(0)) Then
                                                ps_pat_pat_time(pvi_z, 0, pa_meal_counter(pvi_z, 0)) = dbRecord(i, 3)
                                                ps_pat_pat_event(pvi_z, 0, pa_meal_counter(pvi_z, 0)) = pvs_meal_event
                                                ps_pat_pat_input_id(pvi_z, 0, pa_meal_counter(pvi_z, 0)) = pvs_Input_event
                                                ps_pat_pat_Value(pvi_z, 0, pa_meal_counter(pvi_z, 0)) = dbRecord(i, 1)
                                                ps_meal_event(pvi_z, 0, pa_meal_counter(pvi_z, 0)) = dbRecord(i, 2)
                                                pa_meal_counter(pvi_z, 0) += 1
                                            Else
                                                If dbRecord(i, 3) < DateAdd(DateInterval.Minute, 150, CDate(pvdate_T_str_Time(0))) Then
                                                    ps_pat_pat_time(pvi_z, 1, pa_meal_counter(pvi_z, 1)) = dbRecord(i, 3)
                                                    ps_pat_pat_event(pvi_z, 1, pa_meal_counter(pvi_z, 1)) = pvs_meal_event
                                                    ps_pat_pat_input_id(pvi_z, 1, pa_meal_counter(pvi_z, 1)) = pvs_Input_event
                                                    ps_pat_pat_Value(pvi_z, 1, pa_meal_counter(pvi_z, 1)) = dbRecord(i, 1)
                                                    ps_meal_event(pvi_z, 1, pa_meal_counter(pvi_z, 1)) = dbRecord(i, 2)
                                                    pa_meal_counter(pvi_z, 1) += 1
                                                Else
                                                    If dbRecord(i, 3) < CDate(pvdate_T_str_Time(1)) Then
                                                        ps_pat_pat_time(pvi_z, 2, pa_meal_counter(pvi_z, 2)) = dbRecord(i, 3)
                                                        ps_pat_pat_event(pvi_z, 2, pa_meal_counter(pvi_z, 2)) = pvs_meal_event
                                                        ps_pat_pat_input_id(pvi_z, 2, pa_meal_counter(pvi_z, 2)) = pvs_Input_event
                                                        ps_pat_pat_Value(pvi_z, 2, pa_meal_counter(pvi_z, 2)) = dbRecord(i, 1)
                                                        ps_meal_event(pvi_z, 2, pa_meal_counter(pvi_z, 2)) = dbRecord(i, 2)
                                                        pa_meal_counter(pvi_z, 2) += 1
                                                    Else
                                                        If dbRecord(i, 3) < DateAdd(DateInterval.Minute, 150, CDate(pvdate_T_str_Time(1))) Then
                                                            ps_pat_pat_time(pvi_z, 3, pa_meal_counter(pvi_z, 3)) = dbRecord(i, 3)
                                                            ps_pat_pat_event(pvi_z, 3, pa_meal_counter(pvi_z, 3)) = pvs_meal_event
                                                            ps_pat_pat_input_id(pvi_z, 3, pa_meal_counter(pvi_z, 3)) = pvs_Input_event
                                                            ps_pat_pat_Value(pvi_z, 3, pa_meal_counter(pvi_z, 3)) = dbRecord(i, 1)
                                                            ps_meal_event(pvi_z, 3, pa_meal_counter(pvi_z, 3)) = dbRecord(i, 2)
                                                            pa_meal_counter(pvi_z, 3) += 1
                                                        Else
                                                            If dbRecord(i, 3) < CDate(pvdate_T_str_Time(2)) Then
                                                                ps_pat_pat_time(pvi_z, 4, pa_meal_counter(pvi_z, 4)) = dbRecord(i, 3)
                                                                ps_pat_pat_event(pvi_z, 4, pa_meal_counter(pvi_z, 4)) = pvs_meal_event
                                                                ps_pat_pat_input_id(pvi_z, 4, pa_meal_counter(pvi_z, 4)) = pvs_Input_event
                                                                ps_pat_pat_Value(pvi_z, 4, pa_meal_counter(pvi_z, 4)) = dbRecord(i, 1)
                                                                ps_meal_event(pvi_z, 4, pa_meal_counter(pvi_z, 4)) = dbRecord(i, 2)
                                                                pa_meal_counter(pvi_z, 4) += 1
                                                            Else
                                                                If dbRecord(i, 3) < DateAdd(DateInterval.Minute, 150, CDate(pvdate_T_str_Time(2))) Then
                                                                    ps_pat_pat_time(pvi_z, 5, pa_meal_counter(pvi_z, 5)) = dbRecord(i, 3)
                                                                    ps_pat_pat_event(pvi_z, 5, pa_meal_counter(pvi_z, 5)) = pvs_meal_event
                                                                    ps_pat_pat_input_id(pvi_z, 5, pa_meal_counter(pvi_z, 5)) = pvs_Input_event
                                                                    ps_pat_pat_Value(pvi_z, 5, pa_meal_counter(pvi_z, 5)) = dbRecord(i, 1)
                                                                    ps_meal_event(pvi_z, 5, pa_meal_counter(pvi_z, 5)) = dbRecord(i, 2)
                                                                    pa_meal_counter(pvi_z, 5) += 1
                                                                Else
                                                                    ' Readings get this far only after failing every
                                                                    ' test up to the end of T2's window. If reading or
                                                                    ' converting entry 3 throws, only those later
                                                                    ' readings are dropped and the earlier slots still
                                                                    ' fill.
                                                                    If dbRecord(i, 3) < CDate(pvdate_T_str_Time(3)) Then
                                                                        ps_pat_pat_time(pvi_z, 6, pa_meal_counter(pvi_z, 6)) = dbRecord(i, 3)
                                                                        ps_pat_pat_event(pvi_z, 6, pa_meal_counter(pvi_z, 6)) = pvs_meal_event
                                                                        ps_pat_pat_input_id(pvi_z, 6, pa_meal_counter(pvi_z, 6)) = pvs_Input_event
                                                                        ps_pat_pat_Value(pvi_z, 6, pa_meal_counter(pvi_z, 6)) = dbRecord(i, 1)
                                                                        ps_meal_event(pvi_z, 6, pa_meal_counter(pvi_z, 6)) = dbRecord(i, 2)
                                                                        pa_meal_counter(pvi_z, 6) += 1
                                                                    Else
                                                                        If dbRecord(i, 3) < DateAdd(DateInterval.Minute, 150, CDate(pvdate_T_str_Time(3))) Then
                                                                            ps_pat_pat_time(pvi_z, 7, pa_meal_counter(pvi_z, 7)) = dbRecord(i, 3)
                                                                            ps_pat_pat_event(pvi_z, 7, pa_meal_counter(pvi_z, 7)) = pvs_meal_event
                                                                            ps_pat_pat_input_id(pvi_z, 7, pa_meal_counter(pvi_z, 7)) = pvs_Input_event
                                                                            ps_pat_pat_Value(pvi_z, 7, pa_meal_counter(pvi_z, 7)) = dbRecord(i, 1)
                                                                            ps_meal_event(pvi_z, 7, pa_meal_counter(pvi_z, 7)) = dbRecord(i, 2)
                                                                            pa_meal_counter(pvi_z, 7) += 1
                                                                        Else
                                                                            ps_pat_pat_time(pvi_z, 8, pa_meal_counter(pvi_z, 8)) = dbRecord(i, 3)
                                                                            ps_pat_pat_event(pvi_z, 8, pa_meal_counter(pvi_z, 8)) = pvs_meal_event
                                                                            ps_pat_pat_input_id(pvi_z, 8, pa_meal_counter(pvi_z, 8)) = pvs_Input_event
                                                                            ps_pat_pat_Value(pvi_z, 8, pa_meal_counter(pvi_z, 8)) = dbRecord(i, 1)
                                                                            ps_meal_event(pvi_z, 8, pa_meal_counter(pvi_z, 8)) = dbRecord(i, 2)
                                                                            pa_meal_counter(pvi_z, 8) += 1
                                                                        End If

                                                                    End If
                                                                End If
                                                            End If
                                                        End If
                                                    End If
                                                End If
                                            End If
                                        Catch ex As Exception
                                        End Try

                                    End If
                                End If
                            ' Five boundary times use the same day grouping. The fourth and fifth
                            ' boundaries add slots 6 to 10.
                            Case 5
                                If (pvdate_show_date(0) > CDate(dbRecord(i, 0))) Or (pvdate_show_date(1) < CDate(dbRecord(i, 0))) Then
                                    'do nothing
                                Else
                                    ' Same-day test for five boundaries. Records of one date must
                                    ' be consecutive to share a day slot.
                                    If pvdate_Last_Restore_date = CDate(dbRecord(i, 0)) Then
                                        ps_date(pvi_z) = CDate(dbRecord(i, 0))
                                        ps_index(pvi_z) = CStr(pa_Last_index + 1)
                                        pa_Last_index = pa_Last_index + 1
                                        ps_pat_input_0(pvi_z, pa_Last_index) = dbRecord(i, 3)
                                        ps_pat_input_2(pvi_z, pa_Last_index) = dbRecord(i, 1)
                                        Try
                                            ' Five-boundary cascade traced with boundaries 06:00,
                                            ' 10:00, 13:00, 17:00 and 20:30: slot 0 before 06:00,
                                            ' slot 1 up to 08:30, slot 2 up to 10:00, slot 3 up to
                                            ' 12:30, slot 4 up to 13:00, slot 5 up to 15:30, slot
                                            ' 6 up to 17:00, slot 7 up to 19:30, slot 8 up to
                                            ' 20:30, slot 9 up to 23:00, and slot 10 after that.
                                            If dbRecord(i, 3) < CDate(pvdate_T_str_Time(0)) Then
                                                ps_pat_pat_time(pvi_z, 0, pa_meal_counter(pvi_z, 0)) = dbRecord(i, 3)
                                                ps_pat_pat_event(pvi_z, 0, pa_meal_counter(pvi_z, 0)) = pvs_meal_event
                                                ps_pat_pat_input_id(pvi_z, 0, pa_meal_counter(pvi_z, 0)) = pvs_Input_event
                                                ps_pat_pat_Value(pvi_z, 0, pa_meal_counter(pvi_z, 0)) = dbRecord(i, 1)
                                                ps_meal_event(pvi_z, 0, pa_meal_counter(pvi_z, 0)) = dbRecord(i, 2)
                                                pa_meal_counter(pvi_z, 0) += 1
                                            Else
                                                ' With the example boundaries, a 07:30 reading fails
                                                ' the 06:00 test and is below the 08:30 window end,
                                                ' so it lands in slot 1.
                                                If dbRecord(i, 3) < DateAdd(DateInterval.Minute, 150, CDate(pvdate_T_str_Time(0))) Then
                                                    ps_pat_pat_time(pvi_z, 1, pa_meal_counter(pvi_z, 1)) = dbRecord(i, 3)
                                                    ps_pat_pat_event(pvi_z, 1, pa_meal_counter(pvi_z, 1)) = pvs_meal_event
                                                    ps_pat_pat_input_id(pvi_z, 1, pa_meal_counter(pvi_z, 1)) = pvs_Input_event
                                                    ps_pat_pat_Value(pvi_z, 1, pa_meal_counter(pvi_z, 1)) = dbRecord(i, 1)
                                                    ps_meal_event(pvi_z, 1, pa_meal_counter(pvi_z, 1)) = dbRecord(i, 2)
                                                    pa_meal_counter(pvi_z, 1) += 1
                                                Else
                                                    If dbRecord(i, 3) < CDate(pvdate_T_str_Time(1)) Then
                                                        ps_pat_pat_time(pvi_z, 2, pa_meal_counter(pvi_z, 2)) = dbRecord(i, 3)
                                                        ps_pat_pat_event(pvi_z, 2, pa_meal_counter(pvi_z, 2)) = pvs_meal_event
                                                        ps_pat_pat_input_id(pvi_z, 2, pa_meal_counter(pvi_z, 2)) = pvs_Input_event
                                                        ps_pat_pat_Value(pvi_z, 2, pa_meal_counter(pvi_z, 2)) = dbRecord(i, 1)
                                                        ps_meal_event(pvi_z, 2, pa_meal_counter(pvi_z, 2)) = dbRecord(i, 2)
                                                        pa_meal_counter(pvi_z, 2) += 1
                                                    Else
                                                        If dbRecord(i, 3) < DateAdd(DateInterval.Minute, 150, CDate(pvdate_T_str_Time(1))) Then
                                                            ps_pat_pat_time(pvi_z, 3, pa_meal_counter(pvi_z, 3)) = dbRecord(i, 3)
                                                            ps_pat_pat_event(pvi_z, 3, pa_meal_counter(pvi_z, 3)) = pvs_meal_event
                                                            ps_pat_pat_input_id(pvi_z, 3, pa_meal_counter(pvi_z, 3)) = pvs_Input_event
                                                            ps_pat_pat_Value(pvi_z, 3, pa_meal_counter(pvi_z, 3)) = dbRecord(i, 1)
                                                            ps_meal_event(pvi_z, 3, pa_meal_counter(pvi_z, 3)) = dbRecord(i, 2)
                                                            pa_meal_counter(pvi_z, 3) += 1
                                                        Else
                                                            ' Slot 4 example: with T1 at 10:00 and T2 at 13:00,
                                                            ' a 12:45 reading is past the 12:30 window end and
                                                            ' below 13:00. In this setup slot 4 spans only 30
                                                            ' minutes.
                                                            If dbRecord(i, 3) < CDate(pvdate_T_str_Time(2)) Then
                                                                ps_pat_pat_time(pvi_z, 4, pa_meal_counter(pvi_z, 4)) = dbRecord(i, 3)
                                                                ps_pat_pat_event(pvi_z, 4, pa_meal_counter(pvi_z, 4)) = pvs_meal_event
                                                                ps_pat_pat_input_id(pvi_z, 4, pa_meal_counter(pvi_z, 4)) = pvs_Input_event
                                                                ps_pat_pat_Value(pvi_z, 4, pa_meal_counter(pvi_z, 4)) = dbRecord(i, 1)
                                                                ps_meal_event(pvi_z, 4, pa_meal_counter(pvi_z, 4)) = dbRecord(i, 2)
                                                                pa_meal_counter(pvi_z, 4) += 1
                                                            Else
                                                                If dbRecord(i, 3) < DateAdd(DateInterval.Minute, 150, CDate(pvdate_T_str_Time(2))) Then
                                                                    ps_pat_pat_time(pvi_z, 5, pa_meal_counter(pvi_z, 5)) = dbRecord(i, 3)
                                                                    ps_pat_pat_event(pvi_z, 5, pa_meal_counter(pvi_z, 5)) = pvs_meal_event
                                                                    ps_pat_pat_input_id(pvi_z, 5, pa_meal_counter(pvi_z, 5)) = pvs_Input_event
                                                                    ps_pat_pat_Value(pvi_z, 5, pa_meal_counter(pvi_z, 5)) = dbRecord(i, 1)
                                                                    ps_meal_event(pvi_z, 5, pa_meal_counter(pvi_z, 5)) = dbRecord(i, 2)
                                                                    pa_meal_counter(pvi_z, 5) += 1
                                                                Else
                                                                    ' A 16:00 reading is past the 15:30 end of T2's
                                                                    ' window and below T3 at 17:00, so it lands in slot
                                                                    ' 6.
                                                                    If dbRecord(i, 3) < CDate(pvdate_T_str_Time(3)) Then
                                                                        ps_pat_pat_time(pvi_z, 6, pa_meal_counter(pvi_z, 6)) = dbRecord(i, 3)
                                                                        ps_pat_pat_event(pvi_z, 6, pa_meal_counter(pvi_z, 6)) = pvs_meal_event
                                                                        ps_pat_pat_input_id(pvi_z, 6, pa_meal_counter(pvi_z, 6)) = pvs_Input_event
                                                                        ps_pat_pat_Value(pvi_z, 6, pa_meal_counter(pvi_z, 6)) = dbRecord(i, 1)
                                                                        ps_meal_event(pvi_z, 6, pa_meal_counter(pvi_z, 6)) = dbRecord(i, 2)
                                                                        pa_meal_counter(pvi_z, 6) += 1
                                                                    Else
                                                                        ' T3's window in the example runs from 17:00 up to
                                                                        ' 19:30. A reading at 19:29 lands in slot 7, and one
                                                                        ' at 19:30 goes on to the T4 test.
                                                                        If dbRecord(i, 3) < DateAdd(DateInterval.Minute, 150, CDate(pvdate_T_str_Time(3))) Then
                                                                            ps_pat_pat_time(pvi_z, 7, pa_meal_counter(pvi_z, 7)) = dbRecord(i, 3)
                                                                            ps_pat_pat_event(pvi_z, 7, pa_meal_counter(pvi_z, 7)) = pvs_meal_event
                                                                            ps_pat_pat_input_id(pvi_z, 7, pa_meal_counter(pvi_z, 7)) = pvs_Input_event
                                                                            ps_pat_pat_Value(pvi_z, 7, pa_meal_counter(pvi_z, 7)) = dbRecord(i, 1)
                                                                            ps_meal_event(pvi_z, 7, pa_meal_counter(pvi_z, 7)) = dbRecord(i, 2)
                                                                            pa_meal_counter(pvi_z, 7) += 1
                                                                        Else
                                                                            ' Five boundaries. After slot 7 come slot 8 (up to
                                                                            ' T4), slot 9 (T4 up to T4 + 150 minutes) and slot
                                                                            ' 10 for anything later. Slot 10 is the highest slot
                                                                            ' the arrays allow, so no further boundary fits
                                                                            ' without resizing them.
                                                                            If dbRecord(i, 3) < CDate(pvdate_T_str_Time(4)) Then
                                                                                ' Slot 8 example: a 19:45 reading is past 19:30 and
                                                                                ' below T4 at 20:30.
                                                                                ps_pat_pat_time(pvi_z, 8, pa_meal_counter(pvi_z, 8)) = dbRecord(i, 3)
                                                                                ps_pat_pat_event(pvi_z, 8, pa_meal_counter(pvi_z, 8)) = pvs_meal_event
                                                                                ps_pat_pat_input_id(pvi_z, 8, pa_meal_counter(pvi_z, 8)) = pvs_Input_event
                                                                                ps_pat_pat_Value(pvi_z, 8, pa_meal_counter(pvi_z, 8)) = dbRecord(i, 1)
                                                                                ps_meal_event(pvi_z, 8, pa_meal_counter(pvi_z, 8)) = dbRecord(i, 2)
                                                                                pa_meal_counter(pvi_z, 8) += 1
                                                                            Else
                                                                                ' If the boundary text holds only a time, a T4 at or
                                                                                ' after 21:30 pushes this window end to or past the
                                                                                ' following midnight. Every later time-only reading
                                                                                ' then lands in slot 9, and slot 10 stays empty.
                                                                                If dbRecord(i, 3) < DateAdd(DateInterval.Minute, 150, CDate(pvdate_T_str_Time(4))) Then
                                                                                    ps_pat_pat_time(pvi_z, 9, pa_meal_counter(pvi_z, 9)) = dbRecord(i, 3)
                                                                                    ps_pat_pat_event(pvi_z, 9, pa_meal_counter(pvi_z, 9)) = pvs_meal_event
                                                                                    ps_pat_pat_input_id(pvi_z, 9, pa_meal_counter(pvi_z, 9)) = pvs_Input_event
                                                                                    ps_pat_pat_Value(pvi_z, 9, pa_meal_counter(pvi_z, 9)) = dbRecord(i, 1)
                                                                                    ps_meal_event(pvi_z, 9, pa_meal_counter(pvi_z, 9)) = dbRecord(i, 2)
                                                                                    pa_meal_counter(pvi_z, 9) += 1
                                                                                Else
                                                                                    ' Slot 10 takes readings from the end of T4's window
                                                                                    ' on, which is 23:00 or later in the example.
                                                                                    ps_pat_pat_time(pvi_z, 10, pa_meal_counter(pvi_z, 10)) = dbRecord(i, 3)
                                                                                    ps_pat_pat_event(pvi_z, 10, pa_meal_counter(pvi_z, 10)) = pvs_meal_event
                                                                                    ps_pat_pat_input_id(pvi_z, 10, pa_meal_counter(pvi_z, 10)) = pvs_Input_event
                                                                                    ps_pat_pat_Value(pvi_z, 10, pa_meal_counter(pvi_z, 10)) = dbRecord(i, 1)
                                                                                    ps_meal_event(pvi_z, 10, pa_meal_counter(pvi_z, 10)) = dbRecord(i, 2)
                                                                                    pa_meal_counter(pvi_z, 10) += 1
                                                                                End If

                                                                            End If
                                                                        End If
                                                                    End If
                                                                End If
                                                            End If
                                                        End If
                                                    End If
                                                End If
                                            End If
                                        Catch ex As Exception
                                        End Try

                                    Else
                                        ' New-day branch for five boundaries, with the same order
                                        ' of reset, increment and date update.
                                        pa_Last_index = 1
                                        pvi_z = pvi_z + 1
                                        ps_index(pvi_z) = CStr(pa_Last_index)
                                        ps_date(pvi_z) = CDate(dbRecord(i, 0))
                                        ps_pat_input_0(pvi_z, pa_Last_index) = dbRecord(i, 3)
                                        ps_pat_input_2(pvi_z, pa_Last_index) = dbRecord(i, 1)
                                        pvdate_Last_Restore_date = CDate(dbRecord(i, 0))
                                        Try
                                            If dbRecord(i, 3) < CDate(pvdate_T_str_Time(0)) Then
                                                ps_pat_pat_time(pvi_z, 0, pa_meal_counter(pvi_z, 0)) = dbRecord(i, 3)
                                                ps_pat_pat_event(pvi_z, 0, pa_meal_counter(pvi_z, 0)) = pvs_meal_event
                                                ps_pat_pat_input_id(pvi_z, 0, pa_meal_counter(pvi_z, 0)) = pvs_Input_event
                                                ps_pat_pat_Value(pvi_z, 0, pa_meal_counter(pvi_z, 0)) = dbRecord(i, 1)
                                                ps_meal_event(pvi_z, 0, pa_meal_counter(pvi_z, 0)) = dbRecord(i, 2)
                                                pa_meal_counter(pvi_z, 0) += 1
                                            Else
                                                If dbRecord(i, 3) < DateAdd(DateInterval.Minute, 150, CDate(pvdate_T_str_Time(0))) Then
                                                    ps_pat_pat_time(pvi_z, 1, pa_meal_counter(pvi_z, 1)) = dbRecord(i, 3)
                                                    ps_pat_pat_event(pvi_z, 1, pa_meal_counter(pvi_z, 1)) = pvs_meal_event
                                                    ps_pat_pat_input_id(pvi_z, 1, pa_meal_counter(pvi_z, 1)) = pvs_Input_event
                                                    ps_pat_pat_Value(pvi_z, 1, pa_meal_counter(pvi_z, 1)) = dbRecord(i, 1)
                                                    ps_meal_event(pvi_z, 1, pa_meal_counter(pvi_z, 1)) = dbRecord(i, 2)
                                                    pa_meal_counter(pvi_z, 1) += 1
                                                Else
                                                    ' The first reading of a new day can land in any
                                                    ' slot. The earlier slots simply stay at count 0
                                                    ' until a later reading of the same date reaches
                                                    ' them.
                                                    If dbRecord(i, 3) < CDate(pvdate_T_str_Time(1)) Then
                                                        ps_pat_pat_time(pvi_z, 2, pa_meal_counter(pvi_z, 2)) = dbRecord(i, 3)
                                                        ps_pat_pat_event(pvi_z, 2, pa_meal_counter(pvi_z, 2)) = pvs_meal_event
                                                        ps_pat_pat_input_id(pvi_z, 2, pa_meal_counter(pvi_z, 2)) = pvs_Input_event
                                                        ps_pat_pat_Value(pvi_z, 2, pa_meal_counter(pvi_z, 2)) = dbRecord(i, 1)
                                                        ps_meal_event(pvi_z, 2, pa_meal_counter(pvi_z, 2)) = dbRecord(i, 2)
                                                        pa_meal_counter(pvi_z, 2) += 1
                                                    Else
                                                        If dbRecord(i, 3) < DateAdd(DateInterval.Minute, 150, CDate(pvdate_T_str_Time(1))) Then
                                                            ps_pat_pat_time(pvi_z, 3, pa_meal_counter(pvi_z, 3)) = dbRecord(i, 3)
                                                            ps_pat_pat_event(pvi_z, 3, pa_meal_counter(pvi_z, 3)) = pvs_meal_event
                                                            ps_pat_pat_input_id(pvi_z, 3, pa_meal_counter(pvi_z, 3)) = pvs_Input_event
                                                            ps_pat_pat_Value(pvi_z, 3, pa_meal_counter(pvi_z, 3)) = dbRecord(i, 1)
                                                            ps_meal_event(pvi_z, 3, pa_meal_counter(pvi_z, 3)) = dbRecord(i, 2)
                                                            pa_meal_counter(pvi_z, 3) += 1
                                                        Else
                                                            If dbRecord(i, 3) < CDate(pvdate_T_str_Time(2)) Then
                                                                ps_pat_pat_time(pvi_z, 4, pa_meal_counter(pvi_z, 4)) = dbRecord(i, 3)
                                                                ps_pat_pat_event(pvi_z, 4, pa_meal_counter(pvi_z, 4)) = pvs_meal_event
                                                                ps_pat_pat_input_id(pvi_z, 4, pa_meal_counter(pvi_z, 4)) = pvs_Input_event
                                                                ps_pat_pat_Value(pvi_z, 4, pa_meal_counter(pvi_z, 4)) = dbRecord(i, 1)
                                                                ps_meal_event(pvi_z, 4, pa_meal_counter(pvi_z, 4)) = dbRecord(i, 2)
                                                                pa_meal_counter(pvi_z, 4) += 1
                                                            Else
                                                                If dbRecord(i, 3) < DateAdd(DateInterval.Minute, 150, CDate(pvdate_T_str_Time(2))) Then
                                                                    ps_pat_pat_time(pvi_z, 5, pa_meal_counter(pvi_z, 5)) = dbRecord(i, 3)
                                                                    ps_pat_pat_event(pvi_z, 5, pa_meal_counter(pvi_z, 5)) = pvs_meal_event
                                                                    ps_pat_pat_input_id(pvi_z, 5, pa_meal_counter(pvi_z, 5)) = pvs_Input_event
                                                                    ps_pat_pat_Value(pvi_z, 5, pa_meal_counter(pvi_z, 5)) = dbRecord(i, 1)
                                                                    ps_meal_event(pvi_z, 5, pa_meal_counter(pvi_z, 5)) = dbRecord(i, 2)
                                                                    pa_meal_counter(pvi_z, 5) += 1
                                                                Else
                                                                    If dbRecord(i, 3) < CDate(pvdate_T_str_Time(3)) Then
                                                                        ps_pat_pat_time(pvi_z, 6, pa_meal_counter(pvi_z, 6)) = dbRecord(i, 3)
                                                                        ps_pat_pat_event(pvi_z, 6, pa_meal_counter(pvi_z, 6)) = pvs_meal_event
                                                                        ps_pat_pat_input_id(pvi_z, 6, pa_meal_counter(pvi_z, 6)) = pvs_Input_event
                                                                        ps_pat_pat_Value(pvi_z, 6, pa_meal_counter(pvi_z, 6)) = dbRecord(i, 1)
                                                                        ps_meal_event(pvi_z, 6, pa_meal_counter(pvi_z, 6)) = dbRecord(i, 2)
                                                                        pa_meal_counter(pvi_z, 6) += 1
                                                                    Else
                                                                        If dbRecord(i, 3) < DateAdd(DateInterval.Minute, 150, CDate(pvdate_T_str_Time(3))) Then
                                                                            ps_pat_pat_time(pvi_z, 7, pa_meal_counter(pvi_z, 7)) = dbRecord(i, 3)
                                                                            ps_pat_pat_event(pvi_z, 7, pa_meal_counter(pvi_z, 7)) = pvs_meal_event
                                                                            ps_pat_pat_input_id(pvi_z, 7, pa_meal_counter(pvi_z, 7)) = pvs_Input_event
                                                                            ps_pat_pat_Value(pvi_z, 7, pa_meal_counter(pvi_z, 7)) = dbRecord(i, 1)
                                                                            ps_meal_event(pvi_z, 7, pa_meal_counter(pvi_z, 7)) = dbRecord(i, 2)
                                                                            pa_meal_counter(pvi_z, 7) += 1
                                                                        Else
                                                                            ' T4 is read only by the five-boundary cases, so
                                                                            ' late readings are placed only if pvdate_T_str_Time
                                                                            ' holds a fifth entry that converts.
                                                                            If dbRecord(i, 3) < CDate(pvdate_T_str_Time(4)) Then
                                                                                ps_pat_pat_time(pvi_z, 8, pa_meal_counter(pvi_z, 8)) = dbRecord(i, 3)
                                                                                ps_pat_pat_event(pvi_z, 8, pa_meal_counter(pvi_z, 8)) = pvs_meal_event
                                                                                ps_pat_pat_input_id(pvi_z, 8, pa_meal_counter(pvi_z, 8)) = pvs_Input_event
                                                                                ps_pat_pat_Value(pvi_z, 8, pa_meal_counter(pvi_z, 8)) = dbRecord(i, 1)
                                                                                ps_meal_event(pvi_z, 8, pa_meal_counter(pvi_z, 8)) = dbRecord(i, 2)
                                                                                pa_meal_counter(pvi_z, 8) += 1
                                                                            Else
                                                                                If dbRecord(i, 3) < DateAdd(DateInterval.Minute, 150, CDate(pvdate_T_str_Time(4))) Then
                                                                                    ps_pat_pat_time(pvi_z, 9, pa_meal_counter(pvi_z, 9)) = dbRecord(i, 3)
                                                                                    ps_pat_pat_event(pvi_z, 9, pa_meal_counter(pvi_z, 9)) = pvs_meal_event
                                                                                    ps_pat_pat_input_id(pvi_z, 9, pa_meal_counter(pvi_z, 9)) = pvs_Input_event
                                                                                    ps_pat_pat_Value(pvi_z, 9, pa_meal_counter(pvi_z, 9)) = dbRecord(i, 1)
                                                                                    ps_meal_event(pvi_z, 9, pa_meal_counter(pvi_z, 9)) = dbRecord(i, 2)
                                                                                    pa_meal_counter(pvi_z, 9) += 1
                                                                                Else
                                                                                    ps_pat_pat_time(pvi_z, 10, pa_meal_counter(pvi_z, 10)) = dbRecord(i, 3)
                                                                                    ps_pat_pat_event(pvi_z, 10, pa_meal_counter(pvi_z, 10)) = pvs_meal_event
                                                                                    ps_pat_pat_input_id(pvi_z, 10, pa_meal_counter(pvi_z, 10)) = pvs_Input_event
                                                                                    ps_pat_pat_Value(pvi_z, 10, pa_meal_counter(pvi_z, 10)) = dbRecord(i, 1)
                                                                                    ps_meal_event(pvi_z, 10, pa_meal_counter(pvi_z, 10)) = dbRecord(i, 2)
                                                                                    pa_meal_counter(pvi_z, 10) += 1
                                                                                End If

                                                                            End If
                                                                        End If
                                                                    End If
                                                                End If
                                                            End If
                                                        End If
                                                    End If
                                                End If
                                            End If
                                        Catch ex As Exception
                                        End Try

                                    End If
                                End If
                        End Select
                    End If
                Else
                    ' Model 3000 uses its own label table and skips event code 5 instead of 3.
                    ' Code 2 has no case in its table and, like any unknown code, is labelled
                    ' not_chosen. Records of any model other than 4000, 513 and 3000 are never
                    ' placed, so they produce no rows.
                    If CInt(userDataSet(19)) = 3000 Then
                        ' A model 3000 record with code 5 is dropped entirely. Like code 3 for the
                        ' other models, it leaves day grouping untouched, so the records around it
                        ' can still share a day slot.
                        If CInt(dbRecord(i, 2)) <> 5 Then
                            ' Model 3000 maps code 1 to postmeal, while 4000 and 513 map code 1 to
                            ' premeal. Codes 3, 4 and 6 get the exercise, stress and plazma
                            ' labels.
                            Select Case dbRecord(i, 2)
                                Case "0"
                                    pvs_meal_event = Form_main.GetStr("not_chosen")
                                Case "1"
                                    pvs_meal_event = Form_main.GetStr("postmeal")
                                Case "3"
                                    pvs_meal_event = Form_main.GetStr("exercise")
                                Case "4"
                                    pvs_meal_event = Form_main.GetStr("stress")
                                Case "5"
                                    pvs_meal_event = Form_main.GetStr("attention")
                                Case "6"
                                    pvs_meal_event = Form_main.GetStr("plazma")
                                Case Else
                                    pvs_meal_event = Form_main.GetStr("not_chosen")
                            End Select
                            ' Model 3000 places readings exactly as the other models do. Only the
                            ' event labels and the skipped event code differ.
                            Select Case CInt(userDataSet(9))
                                Case 3
                                    If (pvdate_show_date(0) > CDate(dbRecord(i, 0))) Or (pvdate_show_date(1) < CDate(dbRecord(i, 0))) Then
                                        'do nothing
                                    Else
                                        ' Same-day test for model 3000. Records of one date must
                                        ' still be consecutive to share a day slot.
                                        If pvdate_Last_Restore_date = CDate(dbRecord(i, 0)) Then
                                            ps_date(pvi_z) = CDate(dbRecord(i, 0))
                                            ps_index(pvi_z) = CStr(pa_Last_index + 1)
                                            pa_Last_index = pa_Last_index + 1
                                            ps_pat_input_0(pvi_z, pa_Last_index) = dbRecord(i, 3)
                                            ps_pat_input_2(pvi_z, pa_Last_index) = dbRecord(i, 1)
                                            Try
                                                ' Model 3000 cascade traced with boundaries 08:00,
                                                ' 13:00 and 19:00: slot 0 before 08:00, slot 1 up to
                                                ' 10:30, slot 2 up to 13:00, slot 3 up to 15:30,
                                                ' slot 4 up to 19:00, slot 5 up to 21:30, and slot 6
                                                ' after that.
                                                If dbRecord(i, 3) < CDate(pvdate_T_str_Time(0)) Then
                                                    ps_pat_pat_time(pvi_z, 0, pa_meal_counter(pvi_z, 0)) = dbRecord(i, 3)
                                                    ps_pat_pat_event(pvi_z, 0, pa_meal_counter(pvi_z, 0)) = pvs_meal_event
                                                    ps_pat_pat_input_id(pvi_z, 0, pa_meal_counter(pvi_z, 0)) = pvs_Input_event
                                                    ps_pat_pat_Value(pvi_z, 0, pa_meal_counter(pvi_z, 0)) = dbRecord(i, 1)
                                                    ps_meal_event(pvi_z, 0, pa_meal_counter(pvi_z, 0)) = dbRecord(i, 2)
                                                    pa_meal_counter(pvi_z, 0) += 1
                                                Else
                                                    ' A reading at exactly 10:30 fails this test because
                                                    ' the window end is exclusive. With T1 at 13:00 it
                                                    ' then lands in slot 2.
                                                    If dbRecord(i, 3) < DateAdd(DateInterval.Minute, 150, CDate(pvdate_T_str_Time(0))) Then
                                                        ps_pat_pat_time(pvi_z, 1, pa_meal_counter(pvi_z, 1)) = dbRecord(i, 3)
                                                        ps_pat_pat_event(pvi_z, 1, pa_meal_counter(pvi_z, 1)) = pvs_meal_event
                                                        ps_pat_pat_input_id(pvi_z, 1, pa_meal_counter(pvi_z, 1)) = pvs_Input_event
                                                        ps_pat_pat_Value(pvi_z, 1, pa_meal_counter(pvi_z, 1)) = dbRecord(i, 1)
                                                        ps_meal_event(pvi_z, 1, pa_meal_counter(pvi_z, 1)) = dbRecord(i, 2)
                                                        pa_meal_counter(pvi_z, 1) += 1
                                                    Else
                                                        If dbRecord(i, 3) < CDate(pvdate_T_str_Time(1)) Then
                                                            ps_pat_pat_time(pvi_z, 2, pa_meal_counter(pvi_z, 2)) = dbRecord(i, 3)
                                                            ps_pat_pat_event(pvi_z, 2, pa_meal_counter(pvi_z, 2)) = pvs_meal_event
                                                            ps_pat_pat_input_id(pvi_z, 2, pa_meal_counter(pvi_z, 2)) = pvs_Input_event
                                                            ps_pat_pat_Value(pvi_z, 2, pa_meal_counter(pvi_z, 2)) = dbRecord(i, 1)
                                                            ps_meal_event(pvi_z, 2, pa_meal_counter(pvi_z, 2)) = dbRecord(i, 2)
                                                            pa_meal_counter(pvi_z, 2) += 1
                                                        Else
                                                            ' A 14:00 reading with T1 at 13:00 is inside the
                                                            ' window ending at 15:30, so it goes to slot 3.
                                                            If dbRecord(i, 3) < DateAdd(DateInterval.Minute, 150, CDate(pvdate_T_str_Time(1))) Then
                                                                ps_pat_pat_time(pvi_z, 3, pa_meal_counter(pvi_z, 3)) = dbRecord(i, 3)
                                                                ps_pat_pat_event(pvi_z, 3, pa_meal_counter(pvi_z, 3)) = pvs_meal_event
                                                                ps_pat_pat_input_id(pvi_z, 3, pa_meal_counter(pvi_z, 3)) = pvs_Input_event
                                                                ps_pat_pat_Value(pvi_z, 3, pa_meal_counter(pvi_z, 3)) = dbRecord(i, 1)
                                                                ps_meal_event(pvi_z, 3, pa_meal_counter(pvi_z, 3)) = dbRecord(i, 2)
                                                                pa_meal_counter(pvi_z, 3) += 1
                                                            Else
                                                                If dbRecord(i, 3) < CDate(pvdate_T_str_Time(2)) Then
                                                                    ps_pat_pat_time(pvi_z, 4, pa_meal_counter(pvi_z, 4)) = dbRecord(i, 3)
                                                                    ps_pat_pat_event(pvi_z, 4, pa_meal_counter(pvi_z, 4)) = pvs_meal_event
                                                                    ps_pat_pat_input_id(pvi_z, 4, pa_meal_counter(pvi_z, 4)) = pvs_Input_event
                                                                    ps_pat_pat_Value(pvi_z, 4, pa_meal_counter(pvi_z, 4)) = dbRecord(i, 1)
                                                                    ps_meal_event(pvi_z, 4, pa_meal_counter(pvi_z, 4)) = dbRecord(i, 2)
                                                                    pa_meal_counter(pvi_z, 4) += 1
                                                                Else
                                                                    ' A 21:00 reading with T2 at 19:00 is inside the
                                                                    ' window ending at 21:30 and goes to slot 5. A
                                                                    ' reading at exactly 21:30 moves on to slot 6.
                                                                    If dbRecord(i, 3) < DateAdd(DateInterval.Minute, 150, CDate(pvdate_T_str_Time(2))) Then
                                                                        ps_pat_pat_time(pvi_z, 5, pa_meal_counter(pvi_z, 5)) = dbRecord(i, 3)
                                                                        ps_pat_pat_event(pvi_z, 5, pa_meal_counter(pvi_z, 5)) = pvs_meal_event
                                                                        ps_pat_pat_input_id(pvi_z, 5, pa_meal_counter(pvi_z, 5)) = pvs_Input_event
                                                                        ps_pat_pat_Value(pvi_z, 5, pa_meal_counter(pvi_z, 5)) = dbRecord(i, 1)
                                                                        ps_meal_event(pvi_z, 5, pa_meal_counter(pvi_z, 5)) = dbRecord(i, 2)
                                                                        pa_meal_counter(pvi_z, 5) += 1
                                                                    Else
                                                                        ps_pat_pat_time(pvi_z, 6, pa_meal_counter(pvi_z, 6)) = dbRecord(i, 3)
                                                                        ps_pat_pat_event(pvi_z, 6, pa_meal_counter(pvi_z, 6)) = pvs_meal_event
                                                                        ps_pat_pat_input_id(pvi_z, 6, pa_meal_counter(pvi_z, 6)) = pvs_Input_event
                                                                        ps_pat_pat_Value(pvi_z, 6, pa_meal_counter(pvi_z, 6)) = dbRecord(i, 1)
                                                                        ps_meal_event(pvi_z, 6, pa_meal_counter(pvi_z, 6)) = dbRecord(i, 2)
                                                                        pa_meal_counter(pvi_z, 6) += 1
                                                                    End If
                                                                End If
                                                            End If
                                                        End If
                                                    End If
                                                End If
                                            Catch ex As Exception
                                            End Try
                                        Else
                                            ' New-day branch for model 3000, with the same order
                                            ' of reset, increment and date update as the other
                                            ' models.
                                            pa_Last_index = 1
                                            ' Example: with the seeded date on the 4th, the first
                                            ' model 3000 record dated the 5th raises pvi_z from 0
                                            ' to 1 and starts that day's reading count at 1.
                                            pvi_z = pvi_z + 1
                                            ps_index(pvi_z) = CStr(pa_Last_index)
                                            ps_date(pvi_z) = CDate(dbRecord(i, 0))
                                            ps_pat_input_0(pvi_z, pa_Last_index) = dbRecord(i, 3)
                                            ps_pat_input_2(pvi_z, pa_Last_index) = dbRecord(i, 1)
                                            pvdate_Last_Restore_date = CDate(dbRecord(i, 0))
                                            Try
                                                ' A new day's first reading at 07:15 with T0 at
                                                ' 08:00 opens slot 0 of that day at index 0.
                                                If dbRecord(i, 3) < CDate(pvdate_T_str_Time(0)) Then
                                                    ps_pat_pat_time(pvi_z, 0, pa_meal_counter(pvi_z, 0)) = dbRecord(i, 3)
                                                    ps_pat_pat_event(pvi_z, 0, pa_meal_counter(pvi_z, 0)) = pvs_meal_event
                                                    ps_pat_pat_input_id(pvi_z, 0, pa_meal_counter(pvi_z, 0)) = pvs_Input_event
                                                    ps_pat_pat_Value(pvi_z, 0, pa_meal_counter(pvi_z, 0)) = dbRecord(i, 1)
                                                    ps_meal_event(pvi_z, 0, pa_meal_counter(pvi_z, 0)) = dbRecord(i, 2)
                                                    pa_meal_counter(pvi_z, 0) += 1
                                                Else
                                                    If dbRecord(i, 3) < DateAdd(DateInterval.Minute, 150, CDate(pvdate_T_str_Time(0))) Then
                                                        ps_pat_pat_time(pvi_z, 1, pa_meal_counter(pvi_z, 1)) = dbRecord(i, 3)
                                                        ps_pat_pat_event(pvi_z, 1, pa_meal_counter(pvi_z, 1)) = pvs_meal_event
                                                        ps_pat_pat_input_id(pvi_z, 1, pa_meal_counter(pvi_z, 1)) = pvs_Input_event
                                                        ps_pat_pat_Value(pvi_z, 1, pa_meal_counter(pvi_z, 1)) = dbRecord(i, 1)
                                                        ps_meal_event(pvi_z, 1, pa_meal_counter(pvi_z, 1)) = dbRecord(i, 2)
                                                        pa_meal_counter(pvi_z, 1) += 1
                                                    Else
                                                        If dbRecord(i, 3) < CDate(pvdate_T_str_Time(1)) Then
                                                            ps_pat_pat_time(pvi_z, 2, pa_meal_counter(pvi_z, 2)) = dbRecord(i, 3)
                                                            ps_pat_pat_event(pvi_z, 2, pa_meal_counter(pvi_z, 2)) = pvs_meal_event
                                                            ps_pat_pat_input_id(pvi_z, 2, pa_meal_counter(pvi_z, 2)) = pvs_Input_event
                                                            ps_pat_pat_Value(pvi_z, 2, pa_meal_counter(pvi_z, 2)) = dbRecord(i, 1)
                                                            ps_meal_event(pvi_z, 2, pa_meal_counter(pvi_z, 2)) = dbRecord(i, 2)
                                                            pa_meal_counter(pvi_z, 2) += 1
                                                        Else
                                                            If dbRecord(i, 3) < DateAdd(DateInterval.Minute, 150, CDate(pvdate_T_str_Time(1))) Then
                                                                ps_pat_pat_time(pvi_z, 3, pa_meal_counter(pvi_z, 3)) = dbRecord(i, 3)
                                                                ps_pat_pat_event(pvi_z, 3, pa_meal_counter(pvi_z, 3)) = pvs_meal_event
                                                                ps_pat_pat_input_id(pvi_z, 3, pa_meal_counter(pvi_z, 3)) = pvs_Input_event
                                                                ps_pat_pat_Value(pvi_z, 3, pa_meal_counter(pvi_z, 3)) = dbRecord(i, 1)
                                                                ps_meal_event(pvi_z, 3, pa_meal_counter(pvi_z, 3)) = dbRecord(i, 2)
                                                                pa_meal_counter(pvi_z, 3) += 1
                                                            Else
                                                                If dbRecord(i, 3) < CDate(pvdate_T_str_Time(2)) Then
                                                                    ps_pat_pat_time(pvi_z, 4, pa_meal_counter(pvi_z, 4)) = dbRecord(i, 3)
                                                                    ps_pat_pat_event(pvi_z, 4, pa_meal_counter(pvi_z, 4)) = pvs_meal_event
                                                                    ps_pat_pat_input_id(pvi_z, 4, pa_meal_counter(pvi_z, 4)) = pvs_Input_event
                                                                    ps_pat_pat_Value(pvi_z, 4, pa_meal_counter(pvi_z, 4)) = dbRecord(i, 1)
                                                                    ps_meal_event(pvi_z, 4, pa_meal_counter(pvi_z, 4)) = dbRecord(i, 2)
                                                                    pa_meal_counter(pvi_z, 4) += 1
                                                                Else
                                                                    If dbRecord(i, 3) < DateAdd(DateInterval.Minute, 150, CDate(pvdate_T_str_Time(2))) Then
                                                                        ps_pat_pat_time(pvi_z, 5, pa_meal_counter(pvi_z, 5)) = dbRecord(i, 3)
                                                                        ps_pat_pat_event(pvi_z, 5, pa_meal_counter(pvi_z, 5)) = pvs_meal_event
                                                                        ps_pat_pat_input_id(pvi_z, 5, pa_meal_counter(pvi_z, 5)) = pvs_Input_event
                                                                        ps_pat_pat_Value(pvi_z, 5, pa_meal_counter(pvi_z, 5)) = dbRecord(i, 1)
                                                                        ps_meal_event(pvi_z, 5, pa_meal_counter(pvi_z, 5)) = dbRecord(i, 2)
                                                                        pa_meal_counter(pvi_z, 5) += 1
                                                                    Else
                                                                        ' A first reading of the day at 22:00 with T2 at
                                                                        ' 19:00 lands here. If the day has no other
                                                                        ' readings, its single row shows a value only in the
                                                                        ' last slot column.
                                                                        ps_pat_pat_time(pvi_z, 6, pa_meal_counter(pvi_z, 6)) = dbRecord(i, 3)
                                                                        ps_pat_pat_event(pvi_z, 6, pa_meal_counter(pvi_z, 6)) = pvs_meal_event
                                                                        ps_pat_pat_input_id(pvi_z, 6, pa_meal_counter(pvi_z, 6)) = pvs_Input_event
                                                                        ps_pat_pat_Value(pvi_z, 6, pa_meal_counter(pvi_z, 6)) = dbRecord(i, 1)
                                                                        ps_meal_event(pvi_z, 6, pa_meal_counter(pvi_z, 6)) = dbRecord(i, 2)
                                                                        pa_meal_counter(pvi_z, 6) += 1
                                                                    End If
                                                                End If
                                                            End If
                                                        End If
                                                    End If
                                                End If
                                            Catch ex As Exception
                                            End Try

                                        End If
                                    End If
                                ' Four boundaries for model 3000 fill slots 0 to 8, the same slots
                                ' as the four-boundary branch of models 4000 and 513.
                                Case 4
                                    If (pvdate_show_date(0) > CDate(dbRecord(i, 0))) Or (pvdate_show_date(1) < CDate(dbRecord(i, 0))) Then
                                        'do nothing
                                    Else
                                        If pvdate_Last_Restore_date = CDate(dbRecord(i, 0)) Then
                                            ps_date(pvi_z) = CDate(dbRecord(i, 0))
                                            ps_index(pvi_z) = CStr(pa_Last_index + 1)
                                            pa_Last_index = pa_Last_index + 1
                                            ps_pat_input_0(pvi_z, pa_Last_index) = dbRecord(i, 3)
                                            ps_pat_input_2(pvi_z, pa_Last_index) = dbRecord(i, 1)
                                            Try
                                                ' Traced with boundaries 07:30, 12:00, 16:00 and
                                                ' 20:00: slot 0 before 07:30, slot 1 up to 10:00,
                                                ' slot 2 up to 12:00, slot 3 up to 14:30, slot 4 up
                                                ' to 16:00, slot 5 up to 18:30, slot 6 up to 20:00,
                                                ' slot 7 up to 22:30, and slot 8 after that.
                                                If dbRecord(i, 3) < CDate(pvdate_T_str_Time(0)) Then
                                                    ps_pat_pat_time(pvi_z, 0, pa_meal_counter(pvi_z, 0)) = dbRecord(i, 3)
                                                    ps_pat_pat_event(pvi_z, 0, pa_meal_counter(pvi_z, 0)) = pvs_meal_event
                                                    ps_pat_pat_input_id(pvi_z, 0, pa_meal_counter(pvi_z, 0)) = pvs_Input_event
                                                    ps_pat_pat_Value(pvi_z, 0, pa_meal_counter(pvi_z, 0)) = dbRecord(i, 1)
                                                    ps_meal_event(pvi_z, 0, pa_meal_counter(pvi_z, 0)) = dbRecord(i, 2)
                                                    pa_meal_counter(pvi_z, 0) += 1
                                                Else
                                                    If dbRecord(i, 3) < DateAdd(DateInterval.Minute, 150, CDate(pvdate_T_str_Time(0))) Then
                                                        ps_pat_pat_time(pvi_z, 1, pa_meal_counter(pvi_z, 1)) = dbRecord(i, 3)
                                                        ps_pat_pat_event(pvi_z, 1, pa_meal_counter(pvi_z, 1)) = pvs_meal_event
                                                        ps_pat_pat_input_id(pvi_z, 1, pa_meal_counter(pvi_z, 1)) = pvs_Input_event
                                                        ps_pat_pat_Value(pvi_z, 1, pa_meal_counter(pvi_z, 1)) = dbRecord(i, 1)
                                                        ps_meal_event(pvi_z, 1, pa_meal_counter(pvi_z, 1)) = dbRecord(i, 2)
                                                        pa_meal_counter(pvi_z, 1) += 1
                                                    Else
                                                        ' An 11:00 reading is past the 10:00 window end and
                                                        ' below T1 at 12:00, so it lands in slot 2.
                                                        If dbRecord(i, 3) < CDate(pvdate_T_str_Time(1)) Then
                                                            ps_pat_pat_time(pvi_z, 2, pa_meal_counter(pvi_z, 2)) = dbRecord(i, 3)
                                                            ps_pat_pat_event(pvi_z, 2, pa_meal_counter(pvi_z, 2)) = pvs_meal_event
                                                            ps_pat_pat_input_id(pvi_z, 2, pa_meal_counter(pvi_z, 2)) = pvs_Input_event
                                                            ps_pat_pat_Value(pvi_z, 2, pa_meal_counter(pvi_z, 2)) = dbRecord(i, 1)
                                                            ps_meal_event(pvi_z, 2, pa_meal_counter(pvi_z, 2)) = dbRecord(i, 2)
                                                            pa_meal_counter(pvi_z, 2) += 1
                                                        Else
                                                            If dbRecord(i, 3) < DateAdd(DateInterval.Minute, 150, CDate(pvdate_T_str_Time(1))) Then
                                                                ps_pat_pat_time(pvi_z, 3, pa_meal_counter(pvi_z, 3)) = dbRecord(i, 3)
                                                                ps_pat_pat_event(pvi_z, 3, pa_meal_counter(pvi_z, 3)) = pvs_meal_event
                                                                ps_pat_pat_input_id(pvi_z, 3, pa_meal_counter(pvi_z, 3)) = pvs_Input_event
                                                                ps_pat_pat_Value(pvi_z, 3, pa_meal_counter(pvi_z, 3)) = dbRecord(i, 1)
                                                                ps_meal_event(pvi_z, 3, pa_meal_counter(pvi_z, 3)) = dbRecord(i, 2)
                                                                pa_meal_counter(pvi_z, 3) += 1
                                                            Else
                                                                ' A 15:00 reading is past T1's window end at 14:30
                                                                ' and below T2 at 16:00, so it lands in slot 4.
                                                                If dbRecord(i, 3) < CDate(pvdate_T_str_Time(2)) Then
                                                                    ps_pat_pat_time(pvi_z, 4, pa_meal_counter(pvi_z, 4)) = dbRecord(i, 3)
                                                                    ps_pat_pat_event(pvi_z, 4, pa_meal_counter(pvi_z, 4)) = pvs_meal_event
                                                                    ps_pat_pat_input_id(pvi_z, 4, pa_meal_counter(pvi_z, 4)) = pvs_Input_event
                                                                    ps_pat_pat_Value(pvi_z, 4, pa_meal_counter(pvi_z, 4)) = dbRecord(i, 1)
                                                                    ps_meal_event(pvi_z, 4, pa_meal_counter(pvi_z, 4)) = dbRecord(i, 2)
                                                                    pa_meal_counter(pvi_z, 4) += 1
                                                                Else
                                                                    If dbRecord(i, 3) < DateAdd(DateInterval.Minute, 150, CDate(pvdate_T_str_Time(2))) Then
                                                                        ps_pat_pat_time(pvi_z, 5, pa_meal_counter(pvi_z, 5)) = dbRecord(i, 3)
                                                                        ps_pat_pat_event(pvi_z, 5, pa_meal_counter(pvi_z, 5)) = pvs_meal_event
                                                                        ps_pat_pat_input_id(pvi_z, 5, pa_meal_counter(pvi_z, 5)) = pvs_Input_event
                                                                        ps_pat_pat_Value(pvi_z, 5, pa_meal_counter(pvi_z, 5)) = dbRecord(i, 1)
                                                                        ps_meal_event(pvi_z, 5, pa_meal_counter(pvi_z, 5)) = dbRecord(i, 2)
                                                                        pa_meal_counter(pvi_z, 5) += 1
                                                                    Else
                                                                        ' A 19:00 reading is past T2's window end at 18:30
                                                                        ' and below T3 at 20:00, giving slot 6.
                                                                        If dbRecord(i, 3) < CDate(pvdate_T_str_Time(3)) Then
                                                                            ps_pat_pat_time(pvi_z, 6, pa_meal_counter(pvi_z, 6)) = dbRecord(i, 3)
                                                                            ps_pat_pat_event(pvi_z, 6, pa_meal_counter(pvi_z, 6)) = pvs_meal_event
                                                                            ps_pat_pat_input_id(pvi_z, 6, pa_meal_counter(pvi_z, 6)) = pvs_Input_event
                                                                            ps_pat_pat_Value(pvi_z, 6, pa_meal_counter(pvi_z, 6)) = dbRecord(i, 1)
                                                                            ps_meal_event(pvi_z, 6, pa_meal_counter(pvi_z, 6)) = dbRecord(i, 2)
                                                                            pa_meal_counter(pvi_z, 6) += 1
                                                                        Else
                                                                            ' T3's window in this example runs from 20:00 up to
                                                                            ' 22:30. A reading at exactly 22:30 falls through to
                                                                            ' slot 8.
                                                                            If dbRecord(i, 3) < DateAdd(DateInterval.Minute, 150, CDate(pvdate_T_str_Time(3))) Then
                                                                                ps_pat_pat_time(pvi_z, 7, pa_meal_counter(pvi_z, 7)) = dbRecord(i, 3)
                                                                                ps_pat_pat_event(pvi_z, 7, pa_meal_counter(pvi_z, 7)) = pvs_meal_event
                                                                                ps_pat_pat_input_id(pvi_z, 7, pa_meal_counter(pvi_z, 7)) = pvs_Input_event
                                                                                ps_pat_pat_Value(pvi_z, 7, pa_meal_counter(pvi_z, 7)) = dbRecord(i, 1)
                                                                                ps_meal_event(pvi_z, 7, pa_meal_counter(pvi_z, 7)) = dbRecord(i, 2)
                                                                                pa_meal_counter(pvi_z, 7) += 1
                                                                            Else
                                                                                ps_pat_pat_time(pvi_z, 8, pa_meal_counter(pvi_z, 8)) = dbRecord(i, 3)
                                                                                ps_pat_pat_event(pvi_z, 8, pa_meal_counter(pvi_z, 8)) = pvs_meal_event
                                                                                ps_pat_pat_input_id(pvi_z, 8, pa_meal_counter(pvi_z, 8)) = pvs_Input_event
                                                                                ps_pat_pat_Value(pvi_z, 8, pa_meal_counter(pvi_z, 8)) = dbRecord(i, 1)
                                                                                ps_meal_event(pvi_z, 8, pa_meal_counter(pvi_z, 8)) = dbRecord(i, 2)
                                                                                pa_meal_counter(pvi_z, 8) += 1
                                                                            End If

                                                                        End If
                                                                    End If
                                                                End If
                                                            End If
                                                        End If
                                                    End If
                                                End If
                                            Catch ex As Exception
                                            End Try

                                        Else
                                            ' New-day branch for model 3000 with four boundaries,
                                            ' with the same order of steps.
                                            pa_Last_index = 1
                                            pvi_z = pvi_z + 1
                                            ps_index(pvi_z) = CStr(pa_Last_index)
                                            ps_date(pvi_z) = CDate(dbRecord(i, 0))
                                            ps_pat_input_0(pvi_z, pa_Last_index) = dbRecord(i, 3)
                                            ps_pat_input_2(pvi_z, pa_Last_index) = dbRecord(i, 1)
                                            pvdate_Last_Restore_date = CDate(dbRecord(i, 0))
                                            Try
                                                ' The new day's first reading may land in any of the
                                                ' nine slots. Earlier slots keep count 0 until a
                                                ' later reading of this date fills them.
                                                If dbRecord(i, 3) < CDate(pvdate_T_str_Time(0)) Then
                                                    ps_pat_pat_time(pvi_z, 0, pa_meal_counter(pvi_z, 0)) = dbRecord(i, 3)
                                                    ps_pat_pat_event(pvi_z, 0, pa_meal_counter(pvi_z, 0)) = pvs_meal_event
                                                    ps_pat_pat_input_id(pvi_z, 0, pa_meal_counter(pvi_z, 0)) = pvs_Input_event
                                                    ps_pat_pat_Value(pvi_z, 0, pa_meal_counter(pvi_z, 0)) = dbRecord(i, 1)
                                                    ps_meal_event(pvi_z, 0, pa_meal_counter(pvi_z, 0)) = dbRecord(i, 2)
                                                    pa_meal_counter(pvi_z, 0) += 1
                                                Else
                                                    If dbRecord(i, 3) < DateAdd(DateInterval.Minute, 150, CDate(pvdate_T_str_Time(0))) Then
                                                        ps_pat_pat_time(pvi_z, 1, pa_meal_counter(pvi_z, 1)) = dbRecord(i, 3)
                                                        ps_pat_pat_event(pvi_z, 1, pa_meal_counter(pvi_z, 1)) = pvs_meal_event
                                                        ps_pat_pat_input_id(pvi_z, 1, pa_meal_counter(pvi_z, 1)) = pvs_Input_event
                                                        ps_pat_pat_Value(pvi_z, 1, pa_meal_counter(pvi_z, 1)) = dbRecord(i, 1)
                                                        ps_meal_event(pvi_z, 1, pa_meal_counter(pvi_z, 1)) = dbRecord(i, 2)
                                                        pa_meal_counter(pvi_z, 1) += 1
                                                    Else
                                                        If dbRecord(i, 3) < CDate(pvdate_T_str_Time(1)) Then
                                                            ps_pat_pat_time(pvi_z, 2, pa_meal_counter(pvi_z, 2)) = dbRecord(i, 3)
                                                            ps_pat_pat_event(pvi_z, 2, pa_meal_counter(pvi_z, 2)) = pvs_meal_event
                                                            ps_pat_pat_input_id(pvi_z, 2, pa_meal_counter(pvi_z, 2)) = pvs_Input_event
                                                            ps_pat_pat_Value(pvi_z, 2, pa_meal_counter(pvi_z, 2)) = dbRecord(i, 1)
                                                            ps_meal_event(pvi_z, 2, pa_meal_counter(pvi_z, 2)) = dbRecord(i, 2)
                                                            pa_meal_counter(pvi_z, 2) += 1
                                                        Else
                                                            If dbRecord(i, 3) < DateAdd(DateInterval.Minute, 150, CDate(pvdate_T_str_Time(1))) Then
                                                                ps_pat_pat_time(pvi_z, 3, pa_meal_counter(pvi_z, 3)) = dbRecord(i, 3)
                                                                ps_pat_pat_event(pvi_z, 3, pa_meal_counter(pvi_z, 3)) = pvs_meal_event
                                                                ps_pat_pat_input_id(pvi_z, 3, pa_meal_counter(pvi_z, 3)) = pvs_Input_event
                                                                ps_pat_pat_Value(pvi_z, 3, pa_meal_counter(pvi_z, 3)) = dbRecord(i, 1)
                                                                ps_meal_event(pvi_z, 3, pa_meal_counter(pvi_z, 3)) = dbRecord(i, 2)
                                                                pa_meal_counter(pvi_z, 3) += 1
                                                            Else
                                                                If dbRecord(i, 3) < CDate(pvdate_T_str_Time(2)) Then
                                                                    ps_pat_pat_time(pvi_z, 4, pa_meal_counter(pvi_z, 4)) = dbRecord(i, 3)
                                                                    ps_pat_pat_event(pvi_z, 4, pa_meal_counter(pvi_z, 4)) = pvs_meal_event
                                                                    ps_pat_pat_input_id(pvi_z, 4, pa_meal_counter(pvi_z, 4)) = pvs_Input_event
                                                                    ps_pat_pat_Value(pvi_z, 4, pa_meal_counter(pvi_z, 4)) = dbRecord(i, 1)
                                                                    ps_meal_event(pvi_z, 4, pa_meal_counter(pvi_z, 4)) = dbRecord(i, 2)
                                                                    pa_meal_counter(pvi_z, 4) += 1
                                                                Else
                                                                    If dbRecord(i, 3) < DateAdd(DateInterval.Minute, 150, CDate(pvdate_T_str_Time(2))) Then
                                                                        ps_pat_pat_time(pvi_z, 5, pa_meal_counter(pvi_z, 5)) = dbRecord(i, 3)
                                                                        ps_pat_pat_event(pvi_z, 5, pa_meal_counter(pvi_z, 5)) = pvs_meal_event
                                                                        ps_pat_pat_input_id(pvi_z, 5, pa_meal_counter(pvi_z, 5)) = pvs_Input_event
                                                                        ps_pat_pat_Value(pvi_z, 5, pa_meal_counter(pvi_z, 5)) = dbRecord(i, 1)
                                                                        ps_meal_event(pvi_z, 5, pa_meal_counter(pvi_z, 5)) = dbRecord(i, 2)
                                                                        pa_meal_counter(pvi_z, 5) += 1
                                                                    Else
                                                                        If dbRecord(i, 3) < CDate(pvdate_T_str_Time(3)) Then
                                                                            ps_pat_pat_time(pvi_z, 6, pa_meal_counter(pvi_z, 6)) = dbRecord(i, 3)
                                                                            ps_pat_pat_event(pvi_z, 6, pa_meal_counter(pvi_z, 6)) = pvs_meal_event
                                                                            ps_pat_pat_input_id(pvi_z, 6, pa_meal_counter(pvi_z, 6)) = pvs_Input_event
                                                                            ps_pat_pat_Value(pvi_z, 6, pa_meal_counter(pvi_z, 6)) = dbRecord(i, 1)
                                                                            ps_meal_event(pvi_z, 6, pa_meal_counter(pvi_z, 6)) = dbRecord(i, 2)
                                                                            pa_meal_counter(pvi_z, 6) += 1
                                                                        Else
                                                                            If dbRecord(i, 3) < DateAdd(DateInterval.Minute, 150, CDate(pvdate_T_str_Time(3))) Then
                                                                                ps_pat_pat_time(pvi_z, 7, pa_meal_counter(pvi_z, 7)) = dbRecord(i, 3)
                                                                                ps_pat_pat_event(pvi_z, 7, pa_meal_counter(pvi_z, 7)) = pvs_meal_event
                                                                                ps_pat_pat_input_id(pvi_z, 7, pa_meal_counter(pvi_z, 7)) = pvs_Input_event
                                                                                ps_pat_pat_Value(pvi_z, 7, pa_meal_counter(pvi_z, 7)) = dbRecord(i, 1)
                                                                                ps_meal_event(pvi_z, 7, pa_meal_counter(pvi_z, 7)) = dbRecord(i, 2)
                                                                                pa_meal_counter(pvi_z, 7) += 1
                                                                            Else
                                                                                ' Catch-all slot 8 for model 3000 with four
                                                                                ' boundaries. In the example, a reading at 23:00
                                                                                ' lands here.
                                                                                ps_pat_pat_time(pvi_z, 8, pa_meal_counter(pvi_z, 8)) = dbRecord(i, 3)
                                                                                ps_pat_pat_event(pvi_z, 8, pa_meal_counter(pvi_z, 8)) = pvs_meal_event
                                                                                ps_pat_pat_input_id(pvi_z, 8, pa_meal_counter(pvi_z, 8)) = pvs_Input_event
                                                                                ps_pat_pat_Value(pvi_z, 8, pa_meal_counter(pvi_z, 8)) = dbRecord(i, 1)
                                                                                ps_meal_event(pvi_z, 8, pa_meal_counter(pvi_z, 8)) = dbRecord(i, 2)
                                                                                pa_meal_counter(pvi_z, 8) += 1
                                                                            End If

                                                                        End If
                                                                    End If
                                                                End If
                                                            End If
                                                        End If
                                                    End If
                                                End If
                                            Catch ex As Exception
                                            End Try

                                        End If
                                    End If
                                Case 5
                                    If (pvdate_show_date(0) > CDate(dbRecord(i, 0))) Or (pvdate_show_date(1) < CDate(dbRecord(i, 0))) Then
                                        'do nothing
                                    Else
                                        If pvdate_Last_Restore_date = CDate(dbRecord(i, 0)) Then
                                            ps_date(pvi_z) = CDate(dbRecord(i, 0))
                                            ps_index(pvi_z) = CStr(pa_Last_index + 1)
                                            pa_Last_index = pa_Last_index + 1
                                            ps_pat_input_0(pvi_z, pa_Last_index) = dbRecord(i, 3)
                                            ps_pat_input_2(pvi_z, pa_Last_index) = dbRecord(i, 1)
                                            Try
                                                ' Traced with boundaries 05:30, 09:00, 12:30, 16:30
                                                ' and 20:00: slot 0 before 05:30, slot 1 up to
                                                ' 08:00, slot 2 up to 09:00, slot 3 up to 11:30,
                                                ' slot 4 up to 12:30, slot 5 up to 15:00, slot 6 up
                                                ' to 16:30, slot 7 up to 19:00, slot 8 up to 20:00,
                                                ' slot 9 up to 22:30, and slot 10 after that.
                                                If dbRecord(i, 3) < CDate(pvdate_T_str_Time(0)) Then
                                                    ps_pat_pat_time(pvi_z, 0, pa_meal_counter(pvi_z, 0)) = dbRecord(i, 3)
                                                    ps_pat_pat_event(pvi_z, 0, pa_meal_counter(pvi_z, 0)) = pvs_meal_event
                                                    ps_pat_pat_input_id(pvi_z, 0, pa_meal_counter(pvi_z, 0)) = pvs_Input_event
                                                    ps_pat_pat_Value(pvi_z, 0, pa_meal_counter(pvi_z, 0)) = dbRecord(i, 1)
                                                    ps_meal_event(pvi_z, 0, pa_meal_counter(pvi_z, 0)) = dbRecord(i, 2)
                                                    pa_meal_counter(pvi_z, 0) += 1
                                                Else
                                                    If dbRecord(i, 3) < DateAdd(DateInterval.Minute, 150, CDate(pvdate_T_str_Time(0))) Then
                                                        ps_pat_pat_time(pvi_z, 1, pa_meal_counter(pvi_z, 1)) = dbRecord(i, 3)
                                                        ps_pat_pat_event(pvi_z, 1, pa_meal_counter(pvi_z, 1)) = pvs_meal_event
                                                        ps_pat_pat_input_id(pvi_z, 1, pa_meal_counter(pvi_z, 1)) = pvs_Input_event
                                                        ps_pat_pat_Value(pvi_z, 1, pa_meal_counter(pvi_z, 1)) = dbRecord(i, 1)
                                                        ps_meal_event(pvi_z, 1, pa_meal_counter(pvi_z, 1)) = dbRecord(i, 2)
                                                        pa_meal_counter(pvi_z, 1) += 1
                                                    Else
                                                        ' An 08:30 reading is past the 08:00 window end and
                                                        ' below T1 at 09:00, so it lands in slot 2, which
                                                        ' spans only one hour here.
                                                        If dbRecord(i, 3) < CDate(pvdate_T_str_Time(1)) Then
                                                            ps_pat_pat_time(pvi_z, 2, pa_meal_counter(pvi_z, 2)) = dbRecord(i, 3)
                                                            ps_pat_pat_event(pvi_z, 2, pa_meal_counter(pvi_z, 2)) = pvs_meal_event
                                                            ps_pat_pat_input_id(pvi_z, 2, pa_meal_counter(pvi_z, 2)) = pvs_Input_event
                                                            ps_pat_pat_Value(pvi_z, 2, pa_meal_counter(pvi_z, 2)) = dbRecord(i, 1)
                                                            ps_meal_event(pvi_z, 2, pa_meal_counter(pvi_z, 2)) = dbRecord(i, 2)
                                                            pa_meal_counter(pvi_z, 2) += 1
                                                        Else
                                                            If dbRecord(i, 3) < DateAdd(DateInterval.Minute, 150, CDate(pvdate_T_str_Time(1))) Then
                                                                ps_pat_pat_time(pvi_z, 3, pa_meal_counter(pvi_z, 3)) = dbRecord(i, 3)
                                                                ps_pat_pat_event(pvi_z, 3, pa_meal_counter(pvi_z, 3)) = pvs_meal_event
                                                                ps_pat_pat_input_id(pvi_z, 3, pa_meal_counter(pvi_z, 3)) = pvs_Input_event
                                                                ps_pat_pat_Value(pvi_z, 3, pa_meal_counter(pvi_z, 3)) = dbRecord(i, 1)
                                                                ps_meal_event(pvi_z, 3, pa_meal_counter(pvi_z, 3)) = dbRecord(i, 2)
                                                                pa_meal_counter(pvi_z, 3) += 1
                                                            Else
                                                                ' A 12:00 reading is past the 11:30 window end and
                                                                ' below T2 at 12:30, so it lands in slot 4.
                                                                If dbRecord(i, 3) < CDate(pvdate_T_str_Time(2)) Then
                                                                    ps_pat_pat_time(pvi_z, 4, pa_meal_counter(pvi_z, 4)) = dbRecord(i, 3)
                                                                    ps_pat_pat_event(pvi_z, 4, pa_meal_counter(pvi_z, 4)) = pvs_meal_event
                                                                    ps_pat_pat_input_id(pvi_z, 4, pa_meal_counter(pvi_z, 4)) = pvs_Input_event
                                                                    ps_pat_pat_Value(pvi_z, 4, pa_meal_counter(pvi_z, 4)) = dbRecord(i, 1)
                                                                    ps_meal_event(pvi_z, 4, pa_meal_counter(pvi_z, 4)) = dbRecord(i, 2)
                                                                    pa_meal_counter(pvi_z, 4) += 1
                                                                Else
                                                                    If dbRecord(i, 3) < DateAdd(DateInterval.Minute, 150, CDate(pvdate_T_str_Time(2))) Then
                                                                        ps_pat_pat_time(pvi_z, 5, pa_meal_counter(pvi_z, 5)) = dbRecord(i, 3)
                                                                        ps_pat_pat_event(pvi_z, 5, pa_meal_counter(pvi_z, 5)) = pvs_meal_event
                                                                        ps_pat_pat_input_id(pvi_z, 5, pa_meal_counter(pvi_z, 5)) = pvs_Input_event
                                                                        ps_pat_pat_Value(pvi_z, 5, pa_meal_counter(pvi_z, 5)) = dbRecord(i, 1)
                                                                        ps_meal_event(pvi_z, 5, pa_meal_counter(pvi_z, 5)) = dbRecord(i, 2)
                                                                        pa_meal_counter(pvi_z, 5) += 1
                                                                    Else
                                                                        ' A 16:00 reading is past the 15:00 window end and
                                                                        ' below T3 at 16:30, so it lands in slot 6.
                                                                        If dbRecord(i, 3) < CDate(pvdate_T_str_Time(3)) Then
                                                                            ps_pat_pat_time(pvi_z, 6, pa_meal_counter(pvi_z, 6)) = dbRecord(i, 3)
                                                                            ps_pat_pat_event(pvi_z, 6, pa_meal_counter(pvi_z, 6)) = pvs_meal_event
                                                                            ps_pat_pat_input_id(pvi_z, 6, pa_meal_counter(pvi_z, 6)) = pvs_Input_event
                                                                            ps_pat_pat_Value(pvi_z, 6, pa_meal_counter(pvi_z, 6)) = dbRecord(i, 1)
                                                                            ps_meal_event(pvi_z, 6, pa_meal_counter(pvi_z, 6)) = dbRecord(i, 2)
                                                                            pa_meal_counter(pvi_z, 6) += 1
                                                                        Else
                                                                            If dbRecord(i, 3) < DateAdd(DateInterval.Minute, 150, CDate(pvdate_T_str_Time(3))) Then
                                                                                ps_pat_pat_time(pvi_z, 7, pa_meal_counter(pvi_z, 7)) = dbRecord(i, 3)
                                                                                ps_pat_pat_event(pvi_z, 7, pa_meal_counter(pvi_z, 7)) = pvs_meal_event
                                                                                ps_pat_pat_input_id(pvi_z, 7, pa_meal_counter(pvi_z, 7)) = pvs_Input_event
                                                                                ps_pat_pat_Value(pvi_z, 7, pa_meal_counter(pvi_z, 7)) = dbRecord(i, 1)
                                                                                ps_meal_event(pvi_z, 7, pa_meal_counter(pvi_z, 7)) = dbRecord(i, 2)
                                                                                pa_meal_counter(pvi_z, 7) += 1
                                                                            Else
                                                                                ' A 19:30 reading is past the 19:00 window end and
                                                                                ' below T4 at 20:00, so it lands in slot 8.
                                                                                If dbRecord(i, 3) < CDate(pvdate_T_str_Time(4)) Then
                                                                                    ps_pat_pat_time(pvi_z, 8, pa_meal_counter(pvi_z, 8)) = dbRecord(i, 3)
                                                                                    ps_pat_pat_event(pvi_z, 8, pa_meal_counter(pvi_z, 8)) = pvs_meal_event
                                                                                    ps_pat_pat_input_id(pvi_z, 8, pa_meal_counter(pvi_z, 8)) = pvs_Input_event
                                                                                    ps_pat_pat_Value(pvi_z, 8, pa_meal_counter(pvi_z, 8)) = dbRecord(i, 1)
                                                                                    ps_meal_event(pvi_z, 8, pa_meal_counter(pvi_z, 8)) = dbRecord(i, 2)
                                                                                    pa_meal_counter(pvi_z, 8) += 1
                                                                                Else
                                                                                    ' T4's window ends at 22:30 here, so a reading at
                                                                                    ' 22:29 goes to slot 9 and one at 22:30 goes to slot
                                                                                    ' 10.
                                                                                    If dbRecord(i, 3) < DateAdd(DateInterval.Minute, 150, CDate(pvdate_T_str_Time(4))) Then
                                                                                        ps_pat_pat_time(pvi_z, 9, pa_meal_counter(pvi_z, 9)) = dbRecord(i, 3)
                                                                                        ps_pat_pat_event(pvi_z, 9, pa_meal_counter(pvi_z, 9)) = pvs_meal_event
                                                                                        ps_pat_pat_input_id(pvi_z, 9, pa_meal_counter(pvi_z, 9)) = pvs_Input_event
                                                                                        ps_pat_pat_Value(pvi_z, 9, pa_meal_counter(pvi_z, 9)) = dbRecord(i, 1)
                                                                                        ps_meal_event(pvi_z, 9, pa_meal_counter(pvi_z, 9)) = dbRecord(i, 2)
                                                                                        pa_meal_counter(pvi_z, 9) += 1
                                                                                    Else
                                                                                        ps_pat_pat_time(pvi_z, 10, pa_meal_counter(pvi_z, 10)) = dbRecord(i, 3)
                                                                                        ps_pat_pat_event(pvi_z, 10, pa_meal_counter(pvi_z, 10)) = pvs_meal_event
                                                                                        ps_pat_pat_input_id(pvi_z, 10, pa_meal_counter(pvi_z, 10)) = pvs_Input_event
                                                                                        ps_pat_pat_Value(pvi_z, 10, pa_meal_counter(pvi_z, 10)) = dbRecord(i, 1)
                                                                                        ps_meal_event(pvi_z, 10, pa_meal_counter(pvi_z, 10)) = dbRecord(i, 2)
                                                                                        pa_meal_counter(pvi_z, 10) += 1
                                                                                    End If

                                                                                End If
                                                                            End If
                                                                        End If
                                                                    End If
                                                                End If
                                                            End If
                                                        End If
                                                    End If
                                                End If
                                            Catch ex As Exception
                                            End Try

                                        Else
                                            ' New-day branch for model 3000 with five boundaries,
                                            ' with the same order of steps.
                                            pa_Last_index = 1
                                            pvi_z = pvi_z + 1
                                            ps_index(pvi_z) = CStr(pa_Last_index)
                                            ps_date(pvi_z) = CDate(dbRecord(i, 0))
                                            ps_pat_input_0(pvi_z, pa_Last_index) = dbRecord(i, 3)
                                            ps_pat_input_2(pvi_z, pa_Last_index) = dbRecord(i, 1)
                                            pvdate_Last_Restore_date = CDate(dbRecord(i, 0))
                                            Try
                                                ' A new date's first reading for model 3000 with
                                                ' five boundaries runs through the same eleven-way
                                                ' cascade and is written at index 0 of whichever
                                                ' slot it reaches.
                                                If dbRecord(i, 3) < CDate(pvdate_T_str_Time(0)) Then
                                                    ps_pat_pat_time(pvi_z, 0, pa_meal_counter(pvi_z, 0)) = dbRecord(i, 3)
                                                    ps_pat_pat_event(pvi_z, 0, pa_meal_counter(pvi_z, 0)) = pvs_meal_event
                                                    ps_pat_pat_input_id(pvi_z, 0, pa_meal_counter(pvi_z, 0)) = pvs_Input_event
                                                    ps_pat_pat_Value(pvi_z, 0, pa_meal_counter(pvi_z, 0)) = dbRecord(i, 1)
                                                    ps_meal_event(pvi_z, 0, pa_meal_counter(pvi_z, 0)) = dbRecord(i, 2)
                                                    pa_meal_counter(pvi_z, 0) += 1
                                                Else
                                                    If dbRecord(i, 3) < DateAdd(DateInterval.Minute, 150, CDate(pvdate_T_str_Time(0))) Then
                                                        ps_pat_pat_time(pvi_z, 1, pa_meal_counter(pvi_z, 1)) = dbRecord(i, 3)
                                                        ps_pat_pat_event(pvi_z, 1, pa_meal_counter(pvi_z, 1)) = pvs_meal_event
                                                        ps_pat_pat_input_id(pvi_z, 1, pa_meal_counter(pvi_z, 1)) = pvs_Input_event
                                                        ps_pat_pat_Value(pvi_z, 1, pa_meal_counter(pvi_z, 1)) = dbRecord(i, 1)
                                                        ps_meal_event(pvi_z, 1, pa_meal_counter(pvi_z, 1)) = dbRecord(i, 2)
                                                        pa_meal_counter(pvi_z, 1) += 1
                                                    Else
                                                        If dbRecord(i, 3) < CDate(pvdate_T_str_Time(1)) Then
                                                            ps_pat_pat_time(pvi_z, 2, pa_meal_counter(pvi_z, 2)) = dbRecord(i, 3)
                                                            ps_pat_pat_event(pvi_z, 2, pa_meal_counter(pvi_z, 2)) = pvs_meal_event
                                                            ps_pat_pat_input_id(pvi_z, 2, pa_meal_counter(pvi_z, 2)) = pvs_Input_event
                                                            ps_pat_pat_Value(pvi_z, 2, pa_meal_counter(pvi_z, 2)) = dbRecord(i, 1)
                                                            ps_meal_event(pvi_z, 2, pa_meal_counter(pvi_z, 2)) = dbRecord(i, 2)
                                                            pa_meal_counter(pvi_z, 2) += 1
                                                        Else
                                                            If dbRecord(i, 3) < DateAdd(DateInterval.Minute, 150, CDate(pvdate_T_str_Time(1))) Then
                                                                ps_pat_pat_time(pvi_z, 3, pa_meal_counter(pvi_z, 3)) = dbRecord(i, 3)
                                                                ps_pat_pat_event(pvi_z, 3, pa_meal_counter(pvi_z, 3)) = pvs_meal_event
                                                                ps_pat_pat_input_id(pvi_z, 3, pa_meal_counter(pvi_z, 3)) = pvs_Input_event
                                                                ps_pat_pat_Value(pvi_z, 3, pa_meal_counter(pvi_z, 3)) = dbRecord(i, 1)
                                                                ps_meal_event(pvi_z, 3, pa_meal_counter(pvi_z, 3)) = dbRecord(i, 2)
                                                                pa_meal_counter(pvi_z, 3) += 1
                                                            Else
                                                                If dbRecord(i, 3) < CDate(pvdate_T_str_Time(2)) Then
                                                                    ps_pat_pat_time(pvi_z, 4, pa_meal_counter(pvi_z, 4)) = dbRecord(i, 3)
                                                                    ps_pat_pat_event(pvi_z, 4, pa_meal_counter(pvi_z, 4)) = pvs_meal_event
                                                                    ps_pat_pat_input_id(pvi_z, 4, pa_meal_counter(pvi_z, 4)) = pvs_Input_event
                                                                    ps_pat_pat_Value(pvi_z, 4, pa_meal_counter(pvi_z, 4)) = dbRecord(i, 1)
                                                                    ps_meal_event(pvi_z, 4, pa_meal_counter(pvi_z, 4)) = dbRecord(i, 2)
                                                                    pa_meal_counter(pvi_z, 4) += 1
                                                                Else
                                                                    If dbRecord(i, 3) < DateAdd(DateInterval.Minute, 150, CDate(pvdate_T_str_Time(2))) Then
                                                                        ps_pat_pat_time(pvi_z, 5, pa_meal_counter(pvi_z, 5)) = dbRecord(i, 3)
                                                                        ps_pat_pat_event(pvi_z, 5, pa_meal_counter(pvi_z, 5)) = pvs_meal_event
                                                                        ps_pat_pat_input_id(pvi_z, 5, pa_meal_counter(pvi_z, 5)) = pvs_Input_event
                                                                        ps_pat_pat_Value(pvi_z, 5, pa_meal_counter(pvi_z, 5)) = dbRecord(i, 1)
                                                                        ps_meal_event(pvi_z, 5, pa_meal_counter(pvi_z, 5)) = dbRecord(i, 2)
                                                                        pa_meal_counter(pvi_z, 5) += 1
                                                                    Else
                                                                        If dbRecord(i, 3) < CDate(pvdate_T_str_Time(3)) Then
                                                                            ps_pat_pat_time(pvi_z, 6, pa_meal_counter(pvi_z, 6)) = dbRecord(i, 3)
                                                                            ps_pat_pat_event(pvi_z, 6, pa_meal_counter(pvi_z, 6)) = pvs_meal_event
                                                                            ps_pat_pat_input_id(pvi_z, 6, pa_meal_counter(pvi_z, 6)) = pvs_Input_event
                                                                            ps_pat_pat_Value(pvi_z, 6, pa_meal_counter(pvi_z, 6)) = dbRecord(i, 1)
                                                                            ps_meal_event(pvi_z, 6, pa_meal_counter(pvi_z, 6)) = dbRecord(i, 2)
                                                                            pa_meal_counter(pvi_z, 6) += 1
                                                                        Else
                                                                            If dbRecord(i, 3) < DateAdd(DateInterval.Minute, 150, CDate(pvdate_T_str_Time(3))) Then
                                                                                ps_pat_pat_time(pvi_z, 7, pa_meal_counter(pvi_z, 7)) = dbRecord(i, 3)
                                                                                ps_pat_pat_event(pvi_z, 7, pa_meal_counter(pvi_z, 7)) = pvs_meal_event
                                                                                ps_pat_pat_input_id(pvi_z, 7, pa_meal_counter(pvi_z, 7)) = pvs_Input_event
                                                                                ps_pat_pat_Value(pvi_z, 7, pa_meal_counter(pvi_z, 7)) = dbRecord(i, 1)
                                                                                ps_meal_event(pvi_z, 7, pa_meal_counter(pvi_z, 7)) = dbRecord(i, 2)
                                                                                pa_meal_counter(pvi_z, 7) += 1
                                                                            Else
                                                                                If dbRecord(i, 3) < CDate(pvdate_T_str_Time(4)) Then
                                                                                    ps_pat_pat_time(pvi_z, 8, pa_meal_counter(pvi_z, 8)) = dbRecord(i, 3)
                                                                                    ps_pat_pat_event(pvi_z, 8, pa_meal_counter(pvi_z, 8)) = pvs_meal_event
                                                                                    ps_pat_pat_input_id(pvi_z, 8, pa_meal_counter(pvi_z, 8)) = pvs_Input_event
                                                                                    ps_pat_pat_Value(pvi_z, 8, pa_meal_counter(pvi_z, 8)) = dbRecord(i, 1)
                                                                                    ps_meal_event(pvi_z, 8, pa_meal_counter(pvi_z, 8)) = dbRecord(i, 2)
                                                                                    pa_meal_counter(pvi_z, 8) += 1
                                                                                Else
                                                                                    If dbRecord(i, 3) < DateAdd(DateInterval.Minute, 150, CDate(pvdate_T_str_Time(4))) Then
                                                                                        ps_pat_pat_time(pvi_z, 9, pa_meal_counter(pvi_z, 9)) = dbRecord(i, 3)
                                                                                        ps_pat_pat_event(pvi_z, 9, pa_meal_counter(pvi_z, 9)) = pvs_meal_event
                                                                                        ps_pat_pat_input_id(pvi_z, 9, pa_meal_counter(pvi_z, 9)) = pvs_Input_event
                                                                                        ps_pat_pat_Value(pvi_z, 9, pa_meal_counter(pvi_z, 9)) = dbRecord(i, 1)
                                                                                        ps_meal_event(pvi_z, 9, pa_meal_counter(pvi_z, 9)) = dbRecord(i, 2)
                                                                                        pa_meal_counter(pvi_z, 9) += 1
                                                                                    Else
                                                                                        ps_pat_pat_time(pvi_z, 10, pa_meal_counter(pvi_z, 10)) = dbRecord(i, 3)
                                                                                        ps_pat_pat_event(pvi_z, 10, pa_meal_counter(pvi_z, 10)) = pvs_meal_event
                                                                                        ps_pat_pat_input_id(pvi_z, 10, pa_meal_counter(pvi_z, 10)) = pvs_Input_event
                                                                                        ps_pat_pat_Value(pvi_z, 10, pa_meal_counter(pvi_z, 10)) = dbRecord(i, 1)
                                                                                        ps_meal_event(pvi_z, 10, pa_meal_counter(pvi_z, 10)) = dbRecord(i, 2)
                                                                                        pa_meal_counter(pvi_z, 10) += 1
                                                                                    End If

                                                                                End If
                                                                            End If
                                                                        End If
                                                                    End If
                                                                End If
                                                            End If
                                                        End If
                                                    End If
                                                End If
                                            Catch ex As Exception
                                            End Try

                                        End If
                                    End If
                            End Select
                        End If
                    End If
                End If
            Next
            'PRINT DATA
            Select Case CInt(userDataSet(9))
                ' If the boundary count is not 3, 4 or 5, none of these cases runs. The sheet is
                ' then left as it was, including rows from an earlier call.
                Case 3
                    ' Only the row count is set in this method. The column count is never set
                    ' here, so the sheet must already have enough columns for the slots this case
                    ' writes.
                    With FpSpread1.ActiveSheet
                        ' Clearing the rows first makes each call rebuild the table from scratch
                        ' instead of appending to the previous result.
                        .RowCount = 0
                        ' First pass: it sizes the sheet by walking the day slots in order and
                        ' adding each day's row count before any cell is written, so the second
                        ' pass can address every row it needs.
                        For i = 0 To pbs_Last_data_cnt - 1 Step 1
                            Me.Update()
                            ' Day slots are filled from 0 without gaps, so the first empty date
                            ' marks the end. The day count can never exceed the record count,
                            ' which is why pbs_Last_data_cnt bounds this loop. If slot 0 holds no
                            ' date, no rows are added at all.
                            If ps_date(i) = "" Then
                                Exit For
                            End If
                            ' The running value starts from slot 0's counter.
                            ps_day_row_count(i) = pa_meal_counter(i, 0)
                            ' Running comparison over this day's slot counters; the kept value
                            ' becomes the day's row count. A comparison that throws is skipped and
                            ' leaves the running value unchanged.
                            For k = 0 To 8 Step 1
                                Try
                                    If pa_meal_counter(i, k) >= ps_day_row_count(i) Then
                                        ps_day_row_count(i) = pa_meal_counter(i, k)
                                    End If
                                Catch ex As Exception
                                End Try
                            Next
                            ' Each day takes as many sheet rows as the count found for it in
                            ' ps_day_row_count, one row per reading index c. Several readings in
                            ' one slot therefore stack downward, while readings of different slots
                            ' with the same index share a row.
                            .RowCount += ps_day_row_count(i)
                        Next
                        ' k was the slot loop counter in the pass above. It is reset here and
                        ' becomes the running sheet row, increasing across all days so that each
                        ' day's rows follow the previous day's.
                        k = 0
                        ' Second pass: it walks the day slots in the same order as the first, so k
                        ' lines up with the rows just added. Example: a first day with 3 rows
                        ' fills sheet rows 0 to 2, and a next day with 2 rows fills rows 3 and 4.
                        For i = 0 To pbs_Last_data_cnt - 1 Step 1
                            Me.Update()
                            If ps_date(i) = "" Then
                                Exit For
                            End If
                            ' c is the reading index within each slot. Row k shows the c-th
                            ' reading of every slot of day i side by side.
                            For c = 0 To ps_day_row_count(i) - 1 Step 1
                                ' ps_date holds the date as text in the current culture's format,
                                ' and CDate parses it back with that same culture to get the
                                ' abbreviated day name. The day name and date repeat on every row
                                ' of the day.
                                .Cells(k, 0).Text = Format(CDate(ps_date(i)), "ddd")
                                ' The date column shows the text exactly as stored in ps_date,
                                ' while column 0 shows only the weekday taken from it.
                                .Cells(k, 1).Text = ps_date(i)

                                ' Slot j goes to column j + 2, after the day name and date
                                ' columns. With three boundaries, slots 0 to 6 fill columns 2 to
                                ' 8, so the sheet needs at least 9 columns.
                                For j = 0 To 6 Step 1
                                    ' A stored value of 601 is shown as HI and 19 as LO instead of
                                    ' the number. The text is compared as a number here, so a
                                    ' non-numeric value throws and ends the build through the
                                    ' outer Catch.
                                    If ps_pat_pat_Value(i, j, c) = 601 Then
                                        ' Example: a stored "601" shows HI and "600" shows 600.
                                        ' The test is numeric, so any text that converts to 601
                                        ' also shows HI.
                                        .Cells(k, j + 2).Text = "HI"
                                        ' A text cell type lets the cell hold the letters even
                                        ' when its column's own cell type is numeric.
                                        .Cells(k, j + 2).CellType = New FarPoint.Win.Spread.CellType.TextCellType
                                    ElseIf ps_pat_pat_Value(i, j, c) = 19 Then
                                        ' Example: a stored "19" shows LO and "20" shows 20. LO is
                                        ' tested only after HI, but the two values cannot both
                                        ' match.
                                        .Cells(k, j + 2).Text = "LO"
                                        .Cells(k, j + 2).CellType = New FarPoint.Win.Spread.CellType.TextCellType
                                    Else
                                        ' Any other value is written as it stands, including an
                                        ' unset slot, which leaves the cell blank.
                                        .Cells(k, j + 2).Text = ps_pat_pat_Value(i, j, c)
                                    End If
                                    ' This is a text comparison, unlike the numeric HI and LO
                                    ' tests, so a stored value of "0" still gets a note.
                                    If ps_pat_pat_Value(i, j, c) <> "" Then
                                        ' The note shows the reading time as HH:mm, the event
                                        ' label and the input method. An unset slot compares equal
                                        ' to an empty string in VB, so empty cells get no note.
                                        ' CDate on the stored time throws for unparsable text and
                                        ' ends the build through the outer Catch.
                                        .Cells(k, j + 2).Note = Form_main.GetStr("time") & " : " & Format(CDate(ps_pat_pat_time(i, j, c)), "HH:mm") & vbNewLine & _
                                            Form_main.GetStr("_event") & " : " & ps_pat_pat_event(i, j, c) & vbNewLine & _
                                            Form_main.GetStr("input") & " : " & ps_pat_pat_input_id(i, j, c)
                                    End If
                                    ' The indicator size and color are set on every slot cell,
                                    ' including cells without a note.
                                    .Cells(k, j + 2).NoteIndicatorSize = New Size(9, 9)
                                    .Cells(k, j + 2).NoteIndicatorColor = Color.Gray
                                    ' Per-cell trace of the value and both bounds, written for
                                    ' every slot cell, including empty ones.
                                    Console.WriteLine("=======>>> " & ps_pat_pat_Value(i, j, c) & " " & pbs_Total_T(0) & " " & pbs_Total_T(1))
                                    ' HI and LO readings are drawn in gray and never tested
                                    ' against the bounds, so 601 is never marked red.
                                    If (CInt(ps_pat_pat_Value(i, j, c)) = 601) Or (CInt(ps_pat_pat_Value(i, j, c)) = 19) Then
                                        .Cells(k, j + 2).ForeColor = Color.Gray
                                    Else
                                        ' Values strictly outside the range from pbs_Total_T(0) to
                                        ' pbs_Total_T(1) turn red, and the bounds themselves stay
                                        ' black. With bounds 70 and 180, values of 70 and 180 are
                                        ' black while 69 and 181 are red. CInt rounds half to
                                        ' even, so a text value of 180.5 becomes 180 and stays
                                        ' black. The bounds go through CDbl and may hold decimals.
                                        If (CInt(ps_pat_pat_Value(i, j, c)) > CDbl(pbs_Total_T(1))) Or (CInt(ps_pat_pat_Value(i, j, c)) < CDbl(pbs_Total_T(0))) Then
                                            .Cells(k, j + 2).ForeColor = Color.Red
                                        Else
                                            .Cells(k, j + 2).ForeColor = Color.Black
                                        End If
                                    End If

                                Next
                                ' k must advance exactly once per c to stay in step with the rows
                                ' counted in the first pass. Otherwise later days would overwrite
                                ' or skip rows.
                                k += 1
                            Next
                        Next
                    End With
                ' Four boundaries: same two-pass print as the three-boundary case, over slots 0 to
                ' 8.
                Case 4
                    ' Same two-pass layout as the three-boundary print. Only the slot range and
                    ' the columns it reaches differ.
                    With FpSpread1.ActiveSheet
                        .RowCount = 0
                        For i = 0 To pbs_Last_data_cnt - 1 Step 1
                            Me.Update()
                            If ps_date(i) = "" Then
                                Exit For
                            End If
                            ' Row counting for four boundaries covers slots 0 to 8, the slots this
                            ' case fills.
                            ps_day_row_count(i) = pa_meal_counter(i, 0)
                            For k = 0 To 8 Step 1
                                Try
                                    If pa_meal_counter(i, k) >= ps_day_row_count(i) Then
                                        ps_day_row_count(i) = pa_meal_counter(i, k)
                                    End If
                                Catch ex As Exception
                                End Try
                            Next
                            ' Example: counters 0, 1, 1, 0, 2, 0, 0, 4, 0 for slots 0 to 8 give
                            ' four rows for that day, and the four readings in slot 7 stack down
                            ' those rows in column 9.
                            .RowCount += ps_day_row_count(i)
                        Next
                        ' k changes from slot counter to sheet row counter, as in the
                        ' three-boundary case.
                        k = 0
                        For i = 0 To pbs_Last_data_cnt - 1 Step 1
                            Me.Update()
                            If ps_date(i) = "" Then
                                Exit For
                            End If
                            For c = 0 To ps_day_row_count(i) - 1 Step 1
                                .Cells(k, 0).Text = Format(CDate(ps_date(i)), "ddd")
                                .Cells(k, 1).Text = ps_date(i)

                                ' Four boundaries: slots 0 to 8 fill columns 2 to 10, so the sheet
                                ' needs at least 11 columns.
                                For j = 0 To 8 Step 1
                                    If ps_pat_pat_Value(i, j, c) = 601 Then
                                        .Cells(k, j + 2).Text = "HI"
                                        .Cells(k, j + 2).CellType = New FarPoint.Win.Spread.CellType.TextCellType
                                    ElseIf ps_pat_pat_Value(i, j, c) = 19 Then
                                        .Cells(k, j + 2).Text = "LO"
                                        .Cells(k, j + 2).CellType = New FarPoint.Win.Spread.CellType.TextCellType
                                    Else
                                        .Cells(k, j + 2).Text = ps_pat_pat_Value(i, j, c)
                                    End If
                                    If ps_pat_pat_Value(i, j, c) <> "" Then
                                        .Cells(k, j + 2).Note = Form_main.GetStr("time") & " : " & Format(CDate(ps_pat_pat_time(i, j, c)), "HH:mm") & vbNewLine & _
                                            Form_main.GetStr("_event") & " : " & ps_pat_pat_event(i, j, c) & vbNewLine & _
                                            Form_main.GetStr("input") & " : " & ps_pat_pat_input_id(i, j, c)
                                    End If

                                    .Cells(k, j + 2).NoteIndicatorSize = New Size(9, 9)
                                    .Cells(k, j + 2).NoteIndicatorColor = Color.Gray

                                    If (CInt(ps_pat_pat_Value(i, j, c)) = 601) Or (CInt(ps_pat_pat_Value(i, j, c)) = 19) Then
                                        .Cells(k, j + 2).ForeColor = Color.Gray
                                    Else
                                        ' Same red rule as the three-boundary case; values equal
                                        ' to either bound stay black.
                                        If (CInt(ps_pat_pat_Value(i, j, c)) > CDbl(pbs_Total_T(1))) Or (CInt(ps_pat_pat_Value(i, j, c)) < CDbl(pbs_Total_T(0))) Then
                                            .Cells(k, j + 2).ForeColor = Color.Red
                                        Else
                                            .Cells(k, j + 2).ForeColor = Color.Black
                                        End If
                                    End If

                                Next
                                k += 1
                            Next
                        Next
                    End With
                ' Five boundaries: same two-pass print, over slots 0 to 10.
                Case 5
                    With FpSpread1.ActiveSheet
                        .RowCount = 0
                        For i = 0 To pbs_Last_data_cnt - 1 Step 1
                            Me.Update()
                            If ps_date(i) = "" Then
                                Exit For
                            End If
                            ' Row counting for five boundaries covers all eleven slots, 0 to 10.
                            ps_day_row_count(i) = pa_meal_counter(i, 0)
                            ' Example: a day whose only readings are two in slot 10 gets two rows,
                            ' each with a value in column 12 and no value in the other slot
                            ' columns.
                            For k = 0 To 10 Step 1
                                Try
                                    If pa_meal_counter(i, k) >= ps_day_row_count(i) Then
                                        ps_day_row_count(i) = pa_meal_counter(i, k)
                                    End If
                                Catch ex As Exception
                                End Try
                            Next
                            .RowCount += ps_day_row_count(i)
                        Next
                        ' k changes from slot counter to sheet row counter, as in the
                        ' three-boundary case.
                        k = 0
                        For i = 0 To pbs_Last_data_cnt - 1 Step 1
                            Me.Update()
                            If ps_date(i) = "" Then
                                Exit For
                            End If
                            ' c runs from 0 to the day's count minus one. A day slot whose
                            ' counters are all 0 adds no rows, so this loop is skipped for it and
                            ' k does not move.
                            For c = 0 To ps_day_row_count(i) - 1 Step 1
                                .Cells(k, 0).Text = Format(CDate(ps_date(i)), "ddd")
                                .Cells(k, 1).Text = ps_date(i)

                                ' Five boundaries: slots 0 to 10 fill columns 2 to 12, so the
                                ' sheet needs at least 13 columns.
                                For j = 0 To 10 Step 1
                                    If ps_pat_pat_Value(i, j, c) = 601 Then
                                        .Cells(k, j + 2).Text = "HI"
                                        .Cells(k, j + 2).CellType = New FarPoint.Win.Spread.CellType.TextCellType
                                    ElseIf ps_pat_pat_Value(i, j, c) = 19 Then
                                        .Cells(k, j + 2).Text = "LO"
                                        .Cells(k, j + 2).CellType = New FarPoint.Win.Spread.CellType.TextCellType
                                    Else
                                        .Cells(k, j + 2).Text = ps_pat_pat_Value(i, j, c)
                                    End If
                                    If ps_pat_pat_Value(i, j, c) <> "" Then
                                        .Cells(k, j + 2).Note = Form_main.GetStr("time") & " : " & Format(CDate(ps_pat_pat_time(i, j, c)), "HH:mm") & vbNewLine & _
                                            Form_main.GetStr("_event") & " : " & ps_pat_pat_event(i, j, c) & vbNewLine & _
                                            Form_main.GetStr("input") & " : " & ps_pat_pat_input_id(i, j, c)
                                    End If
                                    .Cells(k, j + 2).NoteIndicatorSize = New Size(9, 9)
                                    .Cells(k, j + 2).NoteIndicatorColor = Color.Gray
                                    If (CInt(ps_pat_pat_Value(i, j, c)) = 601) Or (CInt(ps_pat_pat_Value(i, j, c)) = 19) Then
                                        .Cells(k, j + 2).ForeColor = Color.Gray
                                    Else
                                        ' Same red rule as the three-boundary case; values equal
                                        ' to either bound stay black.
                                        If (CInt(ps_pat_pat_Value(i, j, c)) > CDbl(pbs_Total_T(1))) Or (CInt(ps_pat_pat_Value(i, j, c)) < CDbl(pbs_Total_T(0))) Then
                                            .Cells(k, j + 2).ForeColor = Color.Red
                                        Else
                                            .Cells(k, j + 2).ForeColor = Color.Black
                                        End If
                                    End If
                                Next
                                k += 1
                            Next
                        Next
                    End With
            End Select
            ' Runs only when both the grouping and the print steps finished, because any exception
            ' jumps past this call to the Catch.
            Stats_Avg()
        Catch ex As Exception
            ' Every exception from the grouping or print steps ends up here. The sheet keeps
            ' whatever rows were already filled, Stats_Avg is not run, and True is returned.
            Have_error = True
        End Try
        ' True means the build stopped at an exception. The exception itself is not passed back to
        ' the caller.
        Return Have_error
    End Function
#End Region
End Class
