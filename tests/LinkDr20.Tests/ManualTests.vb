Imports FarPoint.Win.Spread
Imports LinkDr20

Public Class ManualTests

    Private Shared Function Times(ByVal sheet As SheetView) As String
        ' Column 3 holds each row's time.
        Return String.Join(" ", Enumerable.Range(0, sheet.RowCount).Select(Function(r) sheet.Cells(r, 3).Text))
    End Function

    Private Shared Sub Add(ByVal f As Form_manual, ByVal day As Date, ByVal time As String)
        f.DateTimePicker1.Value = day
        ' The time picker gets the chosen day joined with the time text, parsed through the
        ' current culture's short date format.
        f.DateTimePicker2.Value = CDate(day.ToShortDateString & " " & time)
        f.NumericUpDown1.Value = 100
        CallPrivate(f, "Btn_Add_Click", f.Btn_Add, EventArgs.Empty)
    End Sub

    <Fact>
    Public Sub Add_keeps_the_readings_newest_first()
        Using f As New Form_manual
            Dim sheet = f.FpSpread1.ActiveSheet
            Dim day As New Date(2026, 12, 1)
            Add(f, day, "10:00")
            Add(f, day, "08:00")
            Add(f, day, "09:00")
            Add(f, day, "11:00")
            Add(f, day, "07:00")
            ' The readings were entered out of order but end up newest first. Row 4, the 07:00
            ' reading added last, is marked manual.
            Assert.Equal("11:00 10:00 09:00 08:00 07:00", Times(sheet))
            Assert.Equal(LinkDr20.My.MyProject.Forms.Form_main.GetStr("manual"), sheet.Cells(4, 4).Text)
        End Using
    End Sub

    <Fact>
    Public Sub Delete_removes_the_selected_reading_and_nothing_without_a_selection()
        Using f As New Form_manual
            Dim sheet = f.FpSpread1.ActiveSheet
            sheet.RowCount = 2
            sheet.Cells(0, 3).Text = "10:00"
            sheet.Cells(1, 3).Text = "08:00"
            ' Nothing is selected, so this first delete must leave both rows.
            CallPrivate(f, "Btn_Delete_Click", f.Btn_Delete, EventArgs.Empty)
            Assert.Equal(2, sheet.RowCount)
            sheet.AddSelection(0, 0, 1, 1)
            CallPrivate(f, "Btn_Delete_Click", f.Btn_Delete, EventArgs.Empty)
            Assert.Equal("08:00", Times(sheet))
        End Using
    End Sub

    ''' <summary>Opens Form_manual on the member's readings file, as its timer does.</summary>
    Private Shared Function Opened() As Form_manual
        Dim f As New Form_manual
        CallPrivate(f, "Timer1_Tick", f.Timer1, EventArgs.Empty)
        Return f
    End Function

    ''' <summary>
    ''' This presses OK, which writes the file, and returns the member's file line by line.
    ''' </summary>
    Private Shared Function Saved(ByVal f As Form_manual) As String()
        CallPrivate(f, "Btn_OK_Click", f.Btn_OK, EventArgs.Empty)
        Assert.Equal(DialogResult.OK, f.DialogResult)
        Return IO.File.ReadAllLines(pbs_StartPath & "\Data\m1.dba")
    End Function

    <Fact>
    Public Sub Add_and_save_give_the_file_back_with_the_new_reading_in_its_place()
        Dim readings = Fixture.Readings.ToList()
        ' At index 7 an event code 3 reading is put in. The default meter model hides its row, as
        ' the next assert checks.
        readings.Insert(7, "2026-12-02,77,3,08:00,A")
        NewMember(readings.ToArray())
        Using f = Opened()
            Assert.False(f.FpSpread1.ActiveSheet.Rows(7).Visible)
            Assert.Equal("120", f.FpSpread1.ActiveSheet.Cells(0, 1).Text)
            f.ComboBox1.SelectedIndex = 1
            ' ComboBox index 1 gives event code 1. The new reading is stored as "M" and lands at
            ' index 5, sorted into place by its date and time.
            Add(f, New Date(2026, 12, 3), "12:00")
            readings.Insert(5, "2026-12-03,100,1,12:00,M")
            Assert.Equal(readings, Saved(f))
        End Using
        ' The file is read back the way the program loads readings, so the saved lines also parse.
        show_Glucose_Data(pbs_StartPath & "\Data\m1.dba")
        Assert.Equal(12, pbs_Last_data_cnt)
    End Sub

    <Fact>
    Public Sub Saving_a_manual_reading_rebuilds_the_log_book_when_the_period_is_All()
        NewMember()
        ' Form_manual opens modally from the log book, so a UI timer does the entry. It waits
        ' until the timer tick has loaded the rows before adding.
        Using log = Open(Of Form_report_Logbooks)(), entry As New Windows.Forms.Timer With {.Interval = 50}
            ' Adds a reading in Manual's modal window once it shows the readings, and saves.
            AddHandler entry.Tick, Sub()
                                       Dim f = LinkDr20.My.MyProject.Forms.Form_manual
                                       If Not f.Visible OrElse f.FpSpread1.ActiveSheet.RowCount = 0 Then Return
                                       entry.Stop()
                                       Add(f, New Date(2026, 12, 15), "14:05")
                                       CallPrivate(f, "Btn_OK_Click", f.Btn_OK, EventArgs.Empty)
                                   End Sub
            entry.Start()
            ' The shared click handler with Lab_manual as sender opens the manual window. It
            ' returns after OK.
            CallPrivate(log, "Label_chart_Click", log.Lab_manual, EventArgs.Empty)
            ' The next tick rebuilds the table, so the December 15 reading is now the newest row.
            CallPrivate(log, "Timer1_Tick", log.Timer1, EventArgs.Empty)
            Assert.Equal("14:05", log.FpSpread1.ActiveSheet.Cells(0, 1).Text)
        End Using
    End Sub

    <Fact>
    Public Sub In_mmol_per_litre_a_value_shown_and_entered_is_stored_in_mg_per_dL()
        NewMember()
        userDataSet(4) = "1"
        Using f = Opened()
            ' The stored 120 is shown as 120 / 18 = 6.67.
            Assert.Equal("6.67", f.FpSpread1.ActiveSheet.Cells(0, 1).Text)
            Add(f, New Date(2026, 12, 6), "08:00")
            ' An entered 7.00 is stored as 7 × 18 = 126 mg/dL with code 0 and "M".
            f.FpSpread1.ActiveSheet.Cells(0, 1).Text = "7.00"
            Dim lines = Saved(f)
            Assert.Equal("2026-12-06,126,0,08:00,M", lines(0))
            ' The other lines come back unchanged. The rounded values shown are not written back.
            Assert.Equal(Fixture.Readings, lines.Skip(1))
        End Using
    End Sub

    <Fact>
    Public Sub Event_codes_round_trip_for_meter_3000()
        Dim readings = {"2026-12-05,120,0,07:10,A", "2026-12-05,121,1,07:00,A", "2026-12-05,122,3,06:50,A",
                        "2026-12-05,123,4,06:40,A", "2026-12-05,124,5,06:30,A", "2026-12-05,125,6,06:20,A"}
        NewMember(readings)
        userDataSet(19) = "3000"
        Using f = Opened()
            Dim main = LinkDr20.My.MyProject.Forms.Form_main
            ' For meter model 3000 the event choice offers these four texts.
            Assert.Equal({"not_chosen", "postmeal", "exercise", "stress"}.Select(Function(k) main.GetStr(k)), f.ComboBox1.Items.Cast(Of String)())
            ' Code 6 is not offered in the list but still shows as "plazma".
            Assert.Equal(main.GetStr("plazma"), f.FpSpread1.ActiveSheet.Cells(5, 2).Text)
            Assert.True(f.FpSpread1.ActiveSheet.Rows(2).Visible)
            Assert.Equal(main.GetStr("exercise"), f.FpSpread1.ActiveSheet.Cells(2, 2).Text)
            ' All six event codes come back as they were read.
            Assert.Equal(readings, Saved(f))
        End Using
    End Sub

    <Fact>
    Public Sub Only_a_manual_reading_can_be_edited()
        NewMember()
        Using f = Opened()
            Dim sheet = f.FpSpread1.ActiveSheet
            ' Row 0 is an automatic reading ("A"), so Edit and Delete stay off. Row 1 is manual,
            ' and clicking it loads its 250 into the value box.
            CallPrivate(f, "FpSpread1_CellClick", f.FpSpread1, New CellClickEventArgs(0, 0, MouseButtons.Left, False, False))
            Assert.False(f.Btn_Edit.Enabled)
            Assert.False(f.Btn_Delete.Enabled)
            CallPrivate(f, "FpSpread1_CellClick", f.FpSpread1, New CellClickEventArgs(1, 0, MouseButtons.Left, False, False))
            Assert.True(f.Btn_Edit.Enabled)
            Assert.Equal(250D, f.NumericUpDown1.Value)
            sheet.AddSelection(1, 0, 1, 1)
            f.NumericUpDown1.Value = 240
            CallPrivate(f, "Btn_Edit_Click", f.Btn_Edit, EventArgs.Empty)
            ' The second file line keeps its date, time and code and takes the new value 240.
            Assert.Equal("2026-12-05,240,2,09:00,M", Saved(f)(1))
        End Using
    End Sub

    <Fact>
    Public Sub Edit_writes_to_the_clicked_reading_after_an_add_and_waits_for_a_click_after_a_delete()
        NewMember()
        Using f = Opened()
            Dim sheet = f.FpSpread1.ActiveSheet
            ' The clicked reading is row 1 (250). The new December 6 reading then takes row 0 and
            ' pushes it down to row 2.
            CallPrivate(f, "FpSpread1_CellClick", f.FpSpread1, New CellClickEventArgs(1, 0, MouseButtons.Left, False, False))
            Add(f, New Date(2026, 12, 6), "08:00")
            f.NumericUpDown1.Value = 240
            CallPrivate(f, "Btn_Edit_Click", f.Btn_Edit, EventArgs.Empty)
            ' Edit follows the clicked reading to its new row. 100 and 120 are untouched, and 250
            ' became 240.
            Assert.Equal("100 120 240", String.Join(" ", Enumerable.Range(0, 3).Select(Function(r) sheet.Cells(r, 1).Text)))
            sheet.AddSelection(2, 0, 1, 1)
            CallPrivate(f, "Btn_Delete_Click", f.Btn_Delete, EventArgs.Empty)
            ' After the delete, Edit stays off until a row is clicked again.
            Assert.False(f.Btn_Edit.Enabled)
        End Using
    End Sub

End Class
