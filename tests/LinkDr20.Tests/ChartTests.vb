Imports System.Drawing.Printing
Imports LinkDr20

Public Class ChartTests

    ''' <summary>
    ''' The default instances are shared, so each test reaches the same form objects that the
    ''' program's own code opens and closes.
    ''' </summary>
    Private Shared ReadOnly Forms As LinkDr20.My.MyProject.MyForms = LinkDr20.My.MyProject.Forms

    <Fact>
    Public Sub Chart_charts_the_readings_from_the_oldest_to_the_newest_and_returns_to_the_log_book()
        NewMember()
        Dim log = Forms.Form_report_Logbooks
        log.Show()
        ' The log book fills its table on a timer tick, so the test calls the tick itself before
        ' it asks for a chart.
        CallPrivate(log, "Timer1_Tick", log.Timer1, EventArgs.Empty)
        CallPrivate(log, "Label_chart_Click", log.Label_chart, EventArgs.Empty)
        Dim chart = Forms.Form_Line_chart
        Assert.True(chart.Visible)
        ' These are the log book's ten newest-first rows "120 250 HI 65 LO 100 180 140 95 150"
        ' with HI and LO dropped and the order reversed, which gives oldest to newest.
        Assert.Equal({150.0, 95, 140, 180, 100, 65, 250, 120}, chart.pvl_Readings.Select(Function(r) r.Value))
        Assert.Equal(New Date(2026, 12, 5, 7, 10, 0), chart.pvl_Readings.Last().Key)
        ' The three counts add up to the eight charted values.
        Assert.Equal({1, 6, 1}, chart.pvi_Counts)
        chart.Close()
        Assert.True(Forms.Form_report_Logbooks.Visible)
        Forms.Form_report_Logbooks.Close()
    End Sub

    <Fact>
    Public Sub Log_book_summary_leaves_for_the_meal_block_and_charts_its_period_in_front()
        NewMember()
        Dim log = Forms.Form_report_Logbooks
        log.Show()
        log.DTP_Lower.Value = New Date(2026, 12, 1)
        ' The same click handler serves several labels, and the sender chooses the action:
        ' Lab_Summ leaves for the meals window instead of opening the chart.
        CallPrivate(log, "Label_chart_Click", log.Lab_Summ, EventArgs.Empty)
        Assert.False(log.Visible)
        Dim meals = Forms.Form_meals
        CallPrivate(meals, "Timer1_Tick", meals.Timer1, EventArgs.Empty)
        Assert.False(pbb_Conn_Device_flag)
        ' Seven readings from December 1 onward, plus five further rows.
        Assert.Equal(7 + 5, meals.FpSpread1.ActiveSheet.RowCount)
        Dim chart = Forms.Form_Line_chart
        Assert.True(chart.Visible)
        ' The chart is owned by the meals window, so closing meals also hides the chart, and the
        ' log book shows again.
        Assert.Same(meals, chart.Owner)
        Assert.Equal(7, chart.pvl_Readings.Count)
        Assert.Equal({1, 5, 1}, chart.pvi_Counts)
        meals.Close()
        Assert.False(chart.Visible)
        Assert.True(Forms.Form_report_Logbooks.Visible)
        Forms.Form_report_Logbooks.Close()
    End Sub

    <Fact>
    Public Sub A_period_without_readings_gives_empty_charts()
        NewMember({})
        Dim chart = Forms.Form_Line_chart
        ' The form is never shown, so Main_Load is called by hand before either chart is drawn.
        chart.Main_Load()
        chart.show_chart_1(New Date(2026, 12, 1), New Date(2026, 12, 5))
        chart.show_chart_2(New Date(2026, 12, 1), New Date(2026, 12, 5))
        Assert.Empty(chart.pvl_Readings)
        Assert.Equal({0, 0, 0}, chart.pvi_Counts)
        chart.Dispose()
    End Sub

    <Fact>
    Public Sub The_summary_page_prints_the_statistics_of_the_period()
        NewMember()
        Using log As New Form_report_Logbooks, page As New Bitmap(850, 1100), g = Graphics.FromImage(page)
            log.Show()
            CallPrivate(log, "Timer1_Tick", log.Timer1, EventArgs.Empty)
            ' The page is 850 by 1100 and has 50-pixel margins on every side.
            Dim e As New PrintPageEventArgs(g, New Rectangle(50, 50, 750, 1000), New Rectangle(0, 0, 850, 1100), Nothing)
            log.DTP_Lower.Value = New Date(2026, 12, 3)
            ' Change_Show_Date makes the period start at the new lower date before printing.
            CallPrivate(log, "Change_Show_Date")
            CallPrivate(log, "PrintDocument1_PrintPage", log, e)
            ' pvi_statc is private, so it is read through reflection.
            Dim statc = CType(GetType(Form_report_Logbooks).GetField("pvi_statc", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(log), String())
            Assert.Equal("4", statc(4))
            ' The summary fits on one page, so printing ends here.
            Assert.False(e.HasMorePages)
        End Using
    End Sub

End Class
