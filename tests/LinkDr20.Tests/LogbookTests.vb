Imports LinkDr20

Public Class LogbookTests

    ''' <summary>
    ''' Main supplies the localized texts through GetStr, so the asserts hold in any language.
    ''' </summary>
    Private Shared ReadOnly Main As Form_main = LinkDr20.My.MyProject.Forms.Form_main

    <Fact>
    Public Sub The_table_lists_the_period_newest_first_with_its_summary_rows()
        NewMember()
        Using f = Open(Of Form_report_Logbooks)()
            Dim sheet = f.FpSpread1.ActiveSheet
            ' Ten readings plus five summary rows. An empty period shows just those five rows.
            Assert.Equal(15, sheet.RowCount)
            ' The summary starts with the average of the eight numbers (HI and LO skipped): 1100 /
            ' 8 = 137.5, shown as 138. Then come the maximum 250 and the minimum 65.
            Assert.Equal("120 250 HI 65 LO 100 180 140 95 150 138 250 65 6 8", Texts(sheet, 2))
            Assert.Equal(New Date(2026, 12, 5).ToShortDateString(), sheet.Cells(0, 0).Text)
            Assert.Equal("07:10", sheet.Cells(0, 1).Text)
            Assert.Equal({Main.GetStr("premeal"), Main.GetStr("postmeal"), Main.GetStr("not_chosen")}, {sheet.Cells(0, 3).Text, sheet.Cells(1, 3).Text, sheet.Cells(2, 3).Text})
            Assert.Equal({Main.GetStr("_auto"), Main.GetStr("manual")}, {sheet.Cells(0, 4).Text, sheet.Cells(1, 4).Text})
            ' Row 10 is the first row after the ten readings, which makes it the first summary
            ' row.
            Assert.Equal(Main.GetStr("average"), sheet.Cells(10, 0).Text)
        End Using
    End Sub

    <Fact>
    Public Sub HI_and_LO_are_grey_and_values_outside_the_target_red_its_bounds_not()
        NewMember()
        Using f = Open(Of Form_report_Logbooks)()
            Dim sheet = f.FpSpread1.ActiveSheet
            ' Rows 2 and 4 hold the HI and LO texts.
            Assert.Equal(Color.Gray, sheet.Cells(2, 2).ForeColor)
            Assert.Equal(Color.Gray, sheet.Cells(4, 2).ForeColor)
            ' 250 in row 1 and 65 in row 3 are red. 120 in row 0 and 180 in row 6 stay black.
            Assert.Equal(Color.Red, sheet.Cells(1, 2).ForeColor)
            Assert.Equal(Color.Red, sheet.Cells(3, 2).ForeColor)
            Assert.Equal(Color.Black, sheet.Cells(0, 2).ForeColor)
            Assert.Equal(Color.Black, sheet.Cells(6, 2).ForeColor)
        End Using
    End Sub

    <Fact>
    Public Sub The_statistics_panel_counts_the_readings_of_the_period()
        NewMember()
        Using f = Open(Of Form_report_Logbooks)()
            Dim stat = f.FpSpread2.ActiveSheet
            ' Row 1 of the statistics panel repeats the table's summary values.
            Assert.Equal("138 250 65 6 8", Texts(stat, 1))
            Assert.Equal("26 75 6 2 1", Texts(stat, 3))
            Assert.Equal("80~120", stat.Cells(1, 5).Text)
            Assert.Equal(Main.GetStr("average"), stat.Cells(0, 0).Text)
        End Using
    End Sub

    <Fact>
    Public Sub Choosing_a_period_rebuilds_the_table_for_it()
        NewMember()
        Using f = Open(Of Form_report_Logbooks)()
            ' Changing the period alone does not rebuild the table. The timer tick does, and it
            ' then lists nine readings plus five summary rows.
            f.Cmb_Date_Inter.SelectedIndex = 0
            CallPrivate(f, "Timer1_Tick", f.Timer1, EventArgs.Empty)
            Assert.Equal(14, f.FpSpread1.ActiveSheet.RowCount)
            Assert.Equal("7", f.FpSpread2.ActiveSheet.Cells(4, 1).Text)
        End Using
    End Sub

    <Fact>
    Public Sub In_mmol_per_litre_the_values_are_divided_by_18()
        NewMember()
        ' Setting userDataSet(4) to "1" makes the log book show values in mmol/L.
        userDataSet(4) = "1"
        Using f = Open(Of Form_report_Logbooks)()
            Dim sheet = f.FpSpread1.ActiveSheet
            ' 120 / 18 = 6.67, 250 / 18 = 13.89 and 65 / 18 = 3.61. HI and LO stay text.
            Assert.Equal("6.67 13.89 HI 3.61 LO", String.Join(" ", Enumerable.Range(0, 5).Select(Function(r) sheet.Cells(r, 2).Text)))
            ' 137.5 / 18 = 7.64, whereas the rounded 138 would give 7.67. The average is therefore
            ' converted before it is rounded.
            Assert.Equal("7.64", f.FpSpread2.ActiveSheet.Cells(0, 1).Text)
            ' The target 80~120 becomes 80 / 18 = 4.44 and 120 / 18 = 6.67.
            Assert.Equal("4.44~6.67", f.FpSpread2.ActiveSheet.Cells(1, 5).Text)
        End Using
    End Sub

    <Fact>
    Public Sub Event_labels_follow_the_meter_model()
        ' userDataSet(19) holds the meter model. Four readings leave three rows, plus the five
        ' summary rows.
        NewMember({"2026-12-05,120,1,07:10,A", "2026-12-05,130,2,08:10,A", "2026-12-04,140,5,09:00,A", "2026-12-04,150,3,10:00,A"})
        userDataSet(19) = "3000"
        Using f = Open(Of Form_report_Logbooks)()
            Dim sheet = f.FpSpread1.ActiveSheet
            Assert.Equal(3 + 5, sheet.RowCount)
            Assert.Equal({Main.GetStr("postmeal"), Main.GetStr("not_chosen"), Main.GetStr("exercise")}, {sheet.Cells(0, 3).Text, sheet.Cells(1, 3).Text, sheet.Cells(2, 3).Text})
        End Using
        ' With model 513 the first three file lines fill the rows in file order, and the fourth
        ' line is not listed.
        userDataSet(19) = "513"
        Using f = Open(Of Form_report_Logbooks)()
            Assert.Equal("120 130 140", String.Join(" ", Enumerable.Range(0, 3).Select(Function(r) f.FpSpread1.ActiveSheet.Cells(r, 2).Text)))
            Assert.Equal(3 + 5, f.FpSpread1.ActiveSheet.RowCount)
        End Using
    End Sub

    <Fact>
    Public Sub A_period_without_readings_gives_an_empty_table()
        NewMember({})
        Using f = Open(Of Form_report_Logbooks)()
            Assert.Equal(5, f.FpSpread1.ActiveSheet.RowCount)
            Dim stat = f.FpSpread2.ActiveSheet
            ' In an empty period the first three statistics cells are blank and the last two read
            ' 0.
            Assert.Equal("   0 0", Texts(stat, 1))
            Assert.Equal("|", stat.Cells(0, 3).Text & "|" & stat.Cells(1, 3).Text)
        End Using
    End Sub

    <Fact>
    Public Sub The_day_count_starts_at_the_first_counted_reading()
        ' The manual reading of December 3 is not counted. The span runs from December 4 to
        ' December 5, which is two days.
        NewMember({"2026-12-05,122,3,08:00,A", "2026-12-04,140,1,08:00,A", "2026-12-03,130,0,09:00,M"})
        userDataSet(19) = "3000"
        Using f = Open(Of Form_report_Logbooks)()
            Assert.Equal("2", f.FpSpread2.ActiveSheet.Cells(3, 1).Text)
        End Using
    End Sub

    <Fact>
    Public Sub A_memo_saved_for_a_reading_shows_in_its_cell_when_the_period_is_built()
        NewMember()
        ' The memo file name joins the member, the reading's date and time digits, and its value.
        ' Here that is the first row: 2026-12-05 07:10, value 120.
        pbs_spread_Memo = "m1_202612050710_120.dba"
        Using memo As New frm_Memo
            CallPrivate(memo, "frm_Memo_Load", memo, EventArgs.Empty)
            memo.TextBox1.Text = "after a walk"
            CallPrivate(memo, "Btn_OK_Click", memo.Btn_OK, EventArgs.Empty)
            Assert.Equal(DialogResult.OK, memo.DialogResult)
        End Using
        Assert.Equal("after a walk", pbs_spread_M_Str)
        Using f = Open(Of Form_report_Logbooks)()
            Assert.Equal("after a walk", f.FpSpread1.ActiveSheet.Cells(0, 5).Text)
            ' Row 1 has no memo, so its cell stays empty.
            Assert.Equal("", f.FpSpread1.ActiveSheet.Cells(1, 5).Text)
        End Using
    End Sub

    <Fact>
    Public Sub Exit_closes_the_log_book_and_shows_the_start_window()
        NewMember()
        ' No Using block here, because the exit handler disposes the form itself.
        Dim f = Open(Of Form_report_Logbooks)()
        Main.Hide()
        CallPrivate(f, "Lab_exit_bt_Click", f.Lab_exit_bt, EventArgs.Empty)
        Assert.True(f.IsDisposed)
        Assert.True(Main.Visible)
    End Sub

    <Fact>
    Public Sub Targets_of_a_member_chosen_with_OK_are_compared_as_numbers()
        NewMember()
        Dim m = Member("m1")
        ' The targets become 70 and 100. As text "95" sorts after "100", so only a numeric
        ' comparison keeps 95 inside the target and black.
        m(12) = "70"
        m(14) = "100"
        Save_Member(m)
        Using chooser As New Form_Find_Member
            CallPrivate(chooser, "Form_Find_Member_Load", chooser, EventArgs.Empty)
            chooser.ListBox1.SelectedIndex = 0
            CallPrivate(chooser, "Btn_OK_Click", chooser.Btn_OK, EventArgs.Empty)
        End Using
        Using f = Open(Of Form_report_Logbooks)()
            Assert.Equal("95", f.FpSpread1.ActiveSheet.Cells(8, 2).Text)
            Assert.Equal(Color.Black, f.FpSpread1.ActiveSheet.Cells(8, 2).ForeColor)
            Assert.Equal("6", f.FpSpread2.ActiveSheet.Cells(2, 3).Text)
        End Using
    End Sub

End Class
