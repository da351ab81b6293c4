Imports LinkDr20

''' <summary>
''' Checks the meal table that Form_meals builds from member m1's readings. Each test makes a fresh
''' member folder, optionally edits userDataSet before the window opens, opens the form through
''' Open, then reads cells of the day-by-meal sheet FpSpread1 and the statistics sheet FpSpread2.
''' Columns 0 and 1 hold a label and the date. Each meal then takes two columns, with a last one for
''' night, and five summary rows follow the day rows.
''' </summary>
Public Class MealsTests

    ''' <summary>
    ''' The shared default Form_main, used for its GetStr texts and for parentNameOfInformationForm.
    ''' </summary>
    Private Shared ReadOnly Main As Form_main = LinkDr20.My.MyProject.Forms.Form_main

    ''' <summary>
    ''' Joins the texts of columns 2 to the end, skipping the label and date columns, so 9 columns
    ''' give 7 fields: "|120|||||" means column 3 holds 120.
    ''' </summary>
    Private Shared Function Row(ByVal sheet As FarPoint.Win.Spread.SheetView, ByVal r As Integer) As String
        Return String.Join("|", Enumerable.Range(2, sheet.ColumnCount - 2).Select(Function(c) sheet.Cells(r, c).Text))
    End Function

    <Fact>
    Public Sub Each_reading_sits_in_its_day_row_and_meal_slot()
        NewMember()
        Using f = Open(Of Form_meals)()
            Dim sheet = f.FpSpread1.ActiveSheet
            ' 2 fixed columns plus 2 for each of 3 meals plus 1 night column gives 9.
            Assert.Equal(9, sheet.ColumnCount)
            Assert.Equal("Breakfast (07:00)", sheet.ColumnHeader.Cells(0, 2).Text)
            Assert.Equal("Dinner (18:00)", sheet.ColumnHeader.Cells(0, 6).Text)
            Assert.Equal(Main.GetStr("night"), sheet.ColumnHeader.Cells(0, 8).Text)
            ' The fixture's readings fill 8 day rows: two readings share the newest day's
            ' after-breakfast slot and two share a lunch slot. The 5 summary rows follow.
            Assert.Equal(8 + 5, sheet.RowCount)
            Assert.Equal(New Date(2026, 12, 5).ToShortDateString(), sheet.Cells(0, 1).Text)
            ' Within a day, rows keep file order, which is newest first. 601 shows as HI and 19 as
            ' LO.
            Assert.Equal({"|120|||||", "|250|||||", "|||HI||65|", "|100|||||LO", "||180||||", "|||140|||", "|||95|||", "|150|||||"},
                         Enumerable.Range(0, 8).Select(Function(r) Row(sheet, r)))
        End Using
    End Sub

    <Fact>
    Public Sub A_reading_at_a_meal_time_is_after_the_meal_and_150_minutes_later_before_the_next()
        NewMember({"2026-12-05,101,1,20:30,A", "2026-12-05,102,1,20:29,A", "2026-12-05,103,1,09:30,A",
                   "2026-12-05,104,1,09:29,A", "2026-12-05,105,1,07:00,A", "2026-12-05,106,1,06:59,A"})
        Using f = Open(Of Form_meals)()
            Dim sheet = f.FpSpread1.ActiveSheet
            Assert.Equal({"106|104|103|||102|101", "|105|||||"}, {Row(sheet, 0), Row(sheet, 1)})
        End Using
    End Sub

    <Fact>
    Public Sub A_day_takes_as_many_rows_as_its_fullest_slot()
        NewMember({"2026-12-05,150,1,07:50,A", "2026-12-05,145,1,07:45,A", "2026-12-05,140,1,07:40,A", "2026-12-05,135,1,07:35,A",
                   "2026-12-05,130,1,07:30,A", "2026-12-05,125,1,07:25,A", "2026-12-05,120,1,07:20,A", "2026-12-05,115,1,07:15,A",
                   "2026-12-05,110,1,07:10,A", "2026-12-05,105,1,07:05,A", "2026-12-05,99,1,06:30,A", "2026-12-05,98,1,06:00,A"})
        Using f = Open(Of Form_meals)()
            Dim sheet = f.FpSpread1.ActiveSheet
            Assert.Equal(10 + 5, sheet.RowCount)
            Assert.Equal("|105|||||", Row(sheet, 9))
        End Using
    End Sub

    <Fact>
    Public Sub Model_3000_starts_its_first_day_at_the_first_reading_it_places()
        NewMember({"2026-12-05,122,3,08:00,A", "2026-12-04,140,1,08:00,A"})
        userDataSet(19) = "3000"
        Using f = Open(Of Form_meals)()
            Assert.Equal({"|122|||||", "|140|||||"}, {Row(f.FpSpread1.ActiveSheet, 0), Row(f.FpSpread1.ActiveSheet, 1)})
        End Using
        NewMember({"2026-12-05,124,5,08:00,A", "2026-12-04,140,1,08:00,A"})
        userDataSet(19) = "3000"
        Using f = Open(Of Form_meals)()
            Assert.Equal(1 + 5, f.FpSpread1.ActiveSheet.RowCount)
            Assert.Equal("|140|||||", Row(f.FpSpread1.ActiveSheet, 0))
        End Using
    End Sub

    <Fact>
    Public Sub Four_and_five_meal_times_give_their_own_columns()
        NewMember({"2026-12-05,101,1,21:00,A", "2026-12-05,102,1,17:30,A", "2026-12-05,103,1,15:00,A"})
        userDataSet(9) = "4"
        userDataSet(10) = "Breakfast/Lunch/Snack/Dinner"
        userDataSet(11) = "07:00_12:00_15:00_18:00"
        Using f = Open(Of Form_meals)()
            Dim sheet = f.FpSpread1.ActiveSheet
            Assert.Equal(11, sheet.ColumnCount)
            Assert.Equal("Snack (15:00)", sheet.ColumnHeader.Cells(0, 6).Text)
            Assert.Equal("Dinner (18:00)", sheet.ColumnHeader.Cells(0, 8).Text)
            ' 15:00 lands after Snack (column 7), 17:30 before Dinner (column 8), and 21:00, past
            ' 18:00 plus 150, lands at night (column 10).
            Assert.Equal("|||||103|102||101", Row(sheet, 0))
        End Using
        NewMember({"2026-12-05,101,1,21:30,A", "2026-12-05,102,1,19:00,A", "2026-12-05,103,1,18:29,A"})
        userDataSet(9) = "5"
        userDataSet(10) = "Breakfast/Brunch/Lunch/Snack/Dinner"
        userDataSet(11) = "07:00_10:00_13:00_16:00_19:00"
        Using f = Open(Of Form_meals)()
            Dim sheet = f.FpSpread1.ActiveSheet
            Assert.Equal(13, sheet.ColumnCount)
            Assert.Equal("Dinner (19:00)", sheet.ColumnHeader.Cells(0, 10).Text)
            ' 18:29 is still within 150 minutes of the 16:00 snack, so it stays after Snack. 19:00
            ' is after Dinner, and 21:30 is night.
            Assert.Equal("|||||||103||102|101", Row(sheet, 0))
        End Using
    End Sub

    <Fact>
    Public Sub HI_LO_and_out_of_target_colours_and_the_summary_rows()
        NewMember()
        Using f = Open(Of Form_meals)()
            Dim sheet = f.FpSpread1.ActiveSheet
            Assert.Equal(Color.Gray, sheet.Cells(2, 5).ForeColor)
            Assert.Equal(Color.Gray, sheet.Cells(3, 8).ForeColor)
            Assert.Equal(Color.Red, sheet.Cells(1, 3).ForeColor)
            Assert.Equal(Color.Red, sheet.Cells(2, 7).ForeColor)
            Assert.Equal(Color.Black, sheet.Cells(4, 4).ForeColor)
            Assert.Equal(Color.Black, sheet.Cells(0, 3).ForeColor)
            ' Rows 8–12 start with the average, maximum and minimum. For example, after breakfast
            ' (120+250+100+150)/4 = 155, and after lunch (140+95)/2 rounds to 118 because the HI
            ' reading is left out. Row 11 counts in-range readings, 3 after breakfast since 250
            ' drops. Row 12 counts all counted readings, leaving out HI and LO.
            Assert.Equal({"|155|180|118||65|", "|250|180|140||65|", "|100|180|95||65|", "0|3|1|2|0|0|0", "0|4|1|2|0|1|0"},
                         Enumerable.Range(8, 5).Select(Function(r) Row(sheet, r)))
            Assert.Equal(Main.GetStr("average"), sheet.Cells(8, 0).Text)
        End Using
    End Sub

    <Fact>
    Public Sub In_mmol_per_litre_the_values_are_divided_by_18()
        NewMember()
        userDataSet(4) = "1"
        Using f = Open(Of Form_meals)()
            Dim sheet = f.FpSpread1.ActiveSheet
            Assert.Equal("|6.67|||||", Row(sheet, 0))
            Assert.Equal("|||HI||3.61|", Row(sheet, 2))
            Assert.Equal("|8.61|10.00|6.56||3.61|", Row(sheet, 8))
            Assert.Equal("0|4|1|2|0|1|0", Row(sheet, 12))
            Assert.Equal("7.64", f.FpSpread2.ActiveSheet.Cells(0, 1).Text)
        End Using
    End Sub

    <Fact>
    Public Sub The_statistics_panel_and_the_period_follow_the_pickers()
        NewMember()
        Using f = Open(Of Form_meals)()
            Dim stat = f.FpSpread2.ActiveSheet
            Assert.Equal("138 250 65 6 8", Texts(stat, 1))
            f.Cmb_Date_Inter.SelectedIndex = 0
            ' Picking the first period entry and rerunning the build leaves out the oldest day, so
            ' there are 7 day rows and 7 counted readings.
            CallPrivate(f, "Timer1_Tick", f.Timer1, EventArgs.Empty)
            Assert.Equal(7 + 5, f.FpSpread1.ActiveSheet.RowCount)
            Assert.Equal("7", stat.Cells(4, 1).Text)
        End Using
    End Sub

    <Fact>
    Public Sub Statistics_without_counted_readings_or_with_an_unreadable_one_are_blank()
        NewMember({"2026-12-05,601,1,08:00,A", "2026-12-04,19,1,08:00,A"})
        Using f = Open(Of Form_meals)()
            Dim stat = f.FpSpread2.ActiveSheet
            Assert.Equal("   0 0", Texts(stat, 1))
            Assert.Equal("|", stat.Cells(0, 3).Text & "|" & stat.Cells(1, 3).Text)
        End Using
        NewMember()
        Using f = Open(Of Form_meals)()
            ' The rewritten file holds a time "7h10", and reloading it with show_Glucose_Data
            ' before rebuilding blanks all five panel cells.
            IO.File.WriteAllLines(pbs_StartPath & "\Data\m1.dba", {"2026-12-05,120,1,07:10,A", "2026-12-04,130,1,7h10,A"})
            show_Glucose_Data(pbs_StartPath & "\Data\m1.dba")
            CallPrivate(f, "Timer1_Tick", f.Timer1, EventArgs.Empty)
            Assert.Equal("    ", Texts(f.FpSpread2.ActiveSheet, 1))
        End Using
    End Sub

    <Fact>
    Public Sub Log_book_and_information_labels_leave_for_their_windows()
        NewMember()
        Dim f = LinkDr20.My.MyProject.Forms.Form_meals
        f.Show()
        CallPrivate(f, "Label_chart_Click", f.Lab_infor, EventArgs.Empty)
        Assert.False(f.Visible)
        Assert.Equal("Form_meals", Main.parentNameOfInformationForm)
        Dim info = LinkDr20.My.MyProject.Forms.Form_infor_Basic
        Assert.True(info.Visible)
        info.Txt_Name.Text = "Ann Kim"
        CallPrivate(info, "Btn_Save_Click", info.Btn_Save, EventArgs.Empty)
        Assert.True(f.Visible)
        ' Member sex "0" shows as the "male" text beside the id, ahead of the newly saved name.
        Assert.Equal("(m1_" & Main.GetStr("male") & ") Ann Kim", f.Lab_Name.Text)
        CallPrivate(f, "Label_bt2_Click", f.Label_bt2, EventArgs.Empty)
        Assert.True(f.IsDisposed)
        Assert.True(LinkDr20.My.MyProject.Forms.Form_report_Logbooks.Visible)
        LinkDr20.My.MyProject.Forms.Form_report_Logbooks.Close()
    End Sub

End Class
