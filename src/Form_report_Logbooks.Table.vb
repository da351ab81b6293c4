' Builds the report window's logbook table from the dbRecord readings, with five summary rows,
' unit conversion and memo text read from per-reading files, and prints a one-page summary.
' show_Table2 keeps only records inside the period in pvdate_show_date, and both of its callers,
' Timer1_Tick and show_log_table, run Change_Show_Date just before it. show_DatePickup and
' show_All_DatePickup set the two date pickers from the first and last dbRecord entries.
' show_log_table sets the period, renders the Form_Line_chart images, builds the table and opens a
' print preview whose single page PrintDocument1_PrintPage draws from the statistics that
' Change_Report_View fills.
Imports System.IO
Imports System.Threading
Imports System.Text
Imports System.Drawing.Printing

Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType

Partial Public Class Form_report_Logbooks
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Event label for the record being listed. Every record of the three handled userDataSet(19)
    ''' kinds sets it before it is written to column 3.
    ''' </summary>
    Dim pvs_meal_event As String

    ''' <summary>
    ''' Rebuilds FpSpread1 from nothing: one row per listed record in the period, then five summary
    ''' rows, then unit conversion, memo loading and date reformatting, in that order. The later
    ''' passes find the summary rows by counting back from RowCount, so they must stay the last five
    ''' rows.
    ''' </summary>
    Public Sub show_Table2()
        Dim i As Integer
        Dim pvi_Total As Double
        Dim pvd_max As Double = 0
        Dim pvd_min As Double = 1000
        Dim pvi_In_Target_range As Double = 0
        Dim pvi_reading_cnt As Double = 0
        Dim pvi_value As Integer
        Dim s_memo_path As String
        pvi_change_Spread = 1
        With FpSpread1.ActiveSheet
            .ColumnCount = 6
            .ColumnHeader.RowCount = 1
            .AddColumnHeaderSpanCell(0, 0, 1, 1)
            .AddColumnHeaderSpanCell(0, 1, 1, 1)
            .AddColumnHeaderSpanCell(0, 2, 1, 1)
            .AddColumnHeaderSpanCell(0, 3, 1, 1)
            .AddColumnHeaderSpanCell(0, 4, 1, 1)
            .ColumnHeader.Rows(0).Height = 30
            .ColumnHeader.Cells(0, 0).Text = Form_main.GetStr("_date")
            .ColumnHeader.Cells(0, 1).Text = Form_main.GetStr("time")
            .ColumnHeader.Cells(0, 2).Text = Form_main.GetStr("result")
            .ColumnHeader.Cells(0, 3).Text = Form_main.GetStr("_event")
            .ColumnHeader.Cells(0, 4).Text = Form_main.GetStr("input")
            .ColumnHeader.Cells(0, 5).Text = Form_main.GetStr("memo")
            .RowCount = 0
            Table_Change_Size()

            For i = 0 To .ColumnCount - 1
                ' Me.Update repaints the form during these loops so the window stays drawn while a
                ' long table fills.
                Me.Update()
                .Columns(i).HorizontalAlignment = CellHorizontalAlignment.Center
            Next

            For i = 0 To pbs_Last_data_cnt - 1
                Me.Update()
                ' Records are contiguous, so the first empty date ends the scan even if
                ' pbs_Last_data_cnt is larger.
                If dbRecord(i, 0) = "" Then Exit For
                ' Both ends of the period are inclusive; records outside it jump to next_step
                ' without adding a row.
                If pvdate_show_date(0) > dbRecord(i, 0) Or pvdate_show_date(1) < dbRecord(i, 0) Then GoTo next_step
                ' userDataSet(19) selects which event-code table applies. Only 4000, 513 and 3000
                ' are handled, and no row is added for any other value.
                If CInt(userDataSet(19)) = 4000 Or CInt(userDataSet(19)) = 513 Then
                    If CInt(userDataSet(19)) = 4000 Then
                        Select Case dbRecord(i, 2)
                            Case 0
                                pvs_meal_event = Form_main.GetStr("not_chosen")
                            Case 1
                                pvs_meal_event = Form_main.GetStr("premeal")
                            Case 2
                                pvs_meal_event = Form_main.GetStr("postmeal")
                            Case 3
                                pvs_meal_event = Form_main.GetStr("attention")
                            Case Else
                                pvs_meal_event = Form_main.GetStr("not_chosen")
                        End Select
                    Else
                        Select Case dbRecord(i, 2)
                            Case 0
                                pvs_meal_event = Form_main.GetStr("not_chosen")
                            Case 1
                                pvs_meal_event = Form_main.GetStr("premeal")
                            Case 2
                                pvs_meal_event = Form_main.GetStr("postmeal")
                            Case 3
                                pvs_meal_event = Form_main.GetStr("c_s")
                            Case Else
                                pvs_meal_event = Form_main.GetStr("not_chosen")
                        End Select

                    End If
                ElseIf CInt(userDataSet(19)) = 3000 Then
                    Select Case dbRecord(i, 2)
                        Case 0
                            pvs_meal_event = Form_main.GetStr("not_chosen")
                        Case 1
                            pvs_meal_event = Form_main.GetStr("postmeal")
                        Case 3
                            pvs_meal_event = Form_main.GetStr("exercise")
                        Case 4
                            pvs_meal_event = Form_main.GetStr("stress")
                        Case 5
                            pvs_meal_event = Form_main.GetStr("attn")
                        Case 6
                            pvs_meal_event = Form_main.GetStr("plazma")
                        Case Else
                            pvs_meal_event = Form_main.GetStr("not_chosen")
                    End Select

                End If

                If CInt(userDataSet(19)) = 4000 Or CInt(userDataSet(19)) = 513 Then
                    ' Records with event code 3 are not listed for these two kinds.
                    If dbRecord(i, 2) = 3 Then GoTo next_step

                    .RowCount += 1
                    Me.Update()
                    .Cells(.RowCount - 1, 0).Text = dbRecord(i, 0)
                    .Cells(.RowCount - 1, 1).Text = Format(CDate(dbRecord(i, 3)), "HH:mm")
                    ' A result of 601 is shown as "HI" and 19 as "LO". The text cell type keeps
                    ' these strings as entered, and they are later left out of every statistic.
                    If dbRecord(i, 1) = 601 Then
                        .Cells(.RowCount - 1, 2).Text = "HI"
                        .Cells(.RowCount - 1, 2).CellType = New TextCellType
                    ElseIf dbRecord(i, 1) = 19 Then
                        .Cells(.RowCount - 1, 2).Text = "LO"
                        .Cells(.RowCount - 1, 2).CellType = New TextCellType
                    Else
                        .Cells(.RowCount - 1, 2).Text = dbRecord(i, 1)
                    End If

                    If dbRecord(i, 1) = 601 Or dbRecord(i, 1) = 19 Then
                        .Cells(.RowCount - 1, 2).ForeColor = Color.Gray
                    Else
                        ' The target range pbs_Total_T(0) to pbs_Total_T(1) is inclusive. With
                        ' bounds 70 and 180, a reading of 180 is black and 181 is red.
                        If CDbl(dbRecord(i, 1)) > CDbl(pbs_Total_T(1)) Or CDbl(dbRecord(i, 1)) < CDbl(pbs_Total_T(0)) Then
                            .Cells(.RowCount - 1, 2).ForeColor = Color.Red
                        Else
                            .Cells(.RowCount - 1, 2).ForeColor = Color.Black
                        End If
                    End If
                    .Cells(.RowCount - 1, 3).Text = pvs_meal_event
                    ' Only the code "A" counts as automatic; any other value, including empty, is
                    ' shown as manual.
                    If dbRecord(i, 4) = "A" Then
                        .Cells(.RowCount - 1, 4).Text = Form_main.GetStr("_auto")
                    Else
                        .Cells(.RowCount - 1, 4).Text = Form_main.GetStr("manual")
                    End If
                ElseIf CInt(userDataSet(19)) = 3000 Then
                    ' For the 3000 kind, records with event code 5 are not listed, and there is no
                    ' HI or LO handling, so every result is taken as a number.
                    If dbRecord(i, 2) = 5 Then GoTo next_step
                    .RowCount += 1
                    Me.Update()
                    .Cells(.RowCount - 1, 0).Text = dbRecord(i, 0)
                    .Cells(.RowCount - 1, 1).Text = Format(CDate(dbRecord(i, 3)), "HH:mm")
                    .Cells(.RowCount - 1, 2).Text = dbRecord(i, 1)

                    If CDbl(dbRecord(i, 1)) > CDbl(pbs_Total_T(1)) Or CDbl(dbRecord(i, 1)) < CDbl(pbs_Total_T(0)) Then
                        .Cells(.RowCount - 1, 2).ForeColor = Color.Red
                    Else
                        .Cells(.RowCount - 1, 2).ForeColor = Color.Black
                    End If

                    .Cells(.RowCount - 1, 3).Text = pvs_meal_event
                    If dbRecord(i, 4) = "A" Then
                        .Cells(.RowCount - 1, 4).Text = Form_main.GetStr("_auto")
                    Else
                        .Cells(.RowCount - 1, 4).Text = Form_main.GetStr("manual")
                    End If
                End If

next_step:
            Next
            'Last row
            For i = 0 To .RowCount - 1
                Me.Update()
                ' HI and LO rows add nothing to the total, the count, the extremes or the
                ' in-target tally.
                If .Cells(i, 2).Text = "HI" Or .Cells(i, 2).Text = "LO" Then Continue For

                pvi_value = .Cells(i, 2).Text
                pvi_Total = pvi_Total + pvi_value
                pvi_reading_cnt = pvi_reading_cnt + 1
                If pvi_value >= pvd_max Then pvd_max = pvi_value
                ' pvd_min starts at 1000 and pvd_max at 0. With no numeric readings in range they
                ' stay that way, so the average, max and min are then left blank.
                If pvi_value <= pvd_min Then pvd_min = pvi_value
                ' Uses the same inclusive bounds as the red colouring, so a reading counts as in
                ' range exactly when it was drawn black.
                If CInt(pbs_Total_T(0)) <= pvi_value And CInt(pbs_Total_T(1)) >= pvi_value Then
                    pvi_In_Target_range = pvi_In_Target_range + 1
                End If
            Next
            ' Five rows go after the data: average, max, min, in-target count and number of
            ' readings. Each label spans the date and time columns, and its value goes in column
            ' 2.
            .RowCount += 5
            .AddSpanCell(.RowCount - 1, 0, 1, 2)
            .AddSpanCell(.RowCount - 2, 0, 1, 2)
            .AddSpanCell(.RowCount - 3, 0, 1, 2)
            .AddSpanCell(.RowCount - 4, 0, 1, 2)
            .AddSpanCell(.RowCount - 5, 0, 1, 2)
            .Cells(.RowCount - 5, 0).Text = Form_main.GetStr("average")
            .Cells(.RowCount - 4, 0).Text = Form_main.GetStr("max")
            .Cells(.RowCount - 3, 0).Text = Form_main.GetStr("min")
            .Cells(.RowCount - 2, 0).Text = Form_main.GetStr("in_target_range")
            .Cells(.RowCount - 1, 0).Text = Form_main.GetStr("no_of_readings")
            ' The average is rounded to a whole number. For readings 100, 150 and 181, 431 / 3 =
            ' 143.67 is shown as 144.
            .Cells(.RowCount - 5, 2).Value = If(pvi_reading_cnt = 0, "", Format(pvi_Total / pvi_reading_cnt, "0"))
            .Cells(.RowCount - 4, 2).Value = If(pvi_reading_cnt = 0, "", CStr(pvd_max))
            .Cells(.RowCount - 3, 2).Value = If(pvi_reading_cnt = 0, "", CStr(pvd_min))
            ' The two counts are written even when zero, unlike the three value rows above, which
            ' stay blank.
            .Cells(.RowCount - 2, 2).Value = pvi_In_Target_range
            .Cells(.RowCount - 1, 2).Value = pvi_reading_cnt

            .Rows(.RowCount - 5).BackColor = Color.Bisque
            .Rows(.RowCount - 4).BackColor = Color.Bisque
            .Rows(.RowCount - 3).BackColor = Color.Bisque
            .Rows(.RowCount - 2).BackColor = Color.Bisque
            .Rows(.RowCount - 1).BackColor = Color.Bisque

            For i = 0 To .ColumnCount - 1
                Me.Update()
                .Columns(i).HorizontalAlignment = CellHorizontalAlignment.Center
                .Columns(i).Locked = True
            Next

            ' When userDataSet(4) is 1, values are shown divided by 18 with two decimals, so 126
            ' becomes 7.00. The loop stops at RowCount - 3, so it also converts the average, max
            ' and min rows but not the two counts. HI and LO cannot be divided, and the caught
            ' error leaves their text as it is.
            If userDataSet(4) = 1 Then
                For i = 0 To .RowCount - 3
                    If .Cells(i, 2).Text = "" Then Continue For
                    Try
                        .Cells(i, 2).Value = Format((.Cells(i, 2).Value / 18), "0.00")
                    Catch ex As Exception

                    End Try
                Next
            Else
                ' Otherwise values are shown as whole numbers. HI and LO fail CDbl, and the caught
                ' error leaves them unchanged.
                For i = 0 To .RowCount - 3
                    If .Cells(i, 2).Text = "" Then Continue For
                    Try
                        .Cells(i, 2).Value = Format(CDbl(.Cells(i, 2).Value), "0")
                    Catch ex As Exception

                    End Try
                Next
            End If

            ' RowCount - 6 stops before the five summary rows, so only reading rows get a memo and
            ' a reformatted date.
            For i = 0 To .RowCount - 6
                Me.Update()
                If userDataSet(4) = 0 Then
                    ' The memo file is named from the member key, the reading's date and time, and
                    ' its value. A reading of 126 taken at 08:05 gives a name ending in the
                    ' yyyyMMdd date, then 0805_126.dba. A missing file leaves the memo empty, and
                    ' a read error is ignored.
                    s_memo_path = pbs_StartPath & "\Data\" & userDataSet(3) & "_" & Format(CDate(.Cells(i, 0).Value), "yyyyMMdd") & Format(CDate(.Cells(i, 1).Value), "HHmm") & "_" & .Cells(i, 2).Text & ".dba"
                    If File.Exists(s_memo_path) Then
                        Try
                            .Cells(i, 5).Text = My.Computer.FileSystem.ReadAllText(s_memo_path, System.Text.Encoding.UTF8)
                        Catch ex As Exception

                        End Try
                    End If
                Else
                    ' Memo files are keyed by the mg/dL value, so a shown mmol/L value is
                    ' multiplied back by 18 and rounded. For example, 7.00 becomes 126. HI and LO
                    ' keep their text, as in mg/dL.
                    s_memo_path = pbs_StartPath & "\Data\" & userDataSet(3) & "_" & Format(CDate(.Cells(i, 0).Value), "yyyyMMdd") & Format(CDate(.Cells(i, 1).Value), "HHmm") & "_" & If(IsNumeric(.Cells(i, 2).Text), Format(.Cells(i, 2).Text * 18, "0"), .Cells(i, 2).Text) & ".dba"
                    If File.Exists(s_memo_path) Then
                        Try
                            .Cells(i, 5).Text = My.Computer.FileSystem.ReadAllText(s_memo_path, System.Text.Encoding.UTF8)
                        Catch ex As Exception

                        End Try
                    End If
                End If

                ' Runs after the memo lookup because the lookup parses column 0's text. The
                ' rebuilt DateTime at 12:14 of the same day is written back as the current
                ' culture's short date only.
                Dim s_s_date As String = Format(CDate(.Cells(i, 0).Text), "yyyy")
                Dim temp_date As DateTime = New DateTime(s_s_date, CDate(.Cells(i, 0).Text).Month, CDate(.Cells(i, 0).Text).Day, 12, 14, 0)
                .Cells(i, 0).Text = temp_date.ToShortDateString
            Next
        End With
    End Sub

    ''' <summary>
    ''' Sets the pickers to a period that ends on the date of the first record, which is taken as
    ''' the newest. Combo indexes 0 to 4 give 7 days, 14 days, or 1, 2 or 3 months. Any other index
    ''' leaves the offset at 0 days, so both pickers get the same date.
    ''' </summary>
    Private Sub show_DatePickup()
        Dim date_inter_1 As Integer
        Dim date_inter_2 As Microsoft.VisualBasic.DateInterval = DateInterval.Day
        Select Case Cmb_Date_Inter.SelectedIndex
            Case 0
                date_inter_1 = -7
            Case 1
                date_inter_1 = -14
            Case 2
                date_inter_2 = DateInterval.Month
                date_inter_1 = -1
            Case 3
                date_inter_2 = DateInterval.Month
                date_inter_1 = -2
            Case 4
                date_inter_2 = DateInterval.Month
                date_inter_1 = -3
        End Select

        Try
            ' The year comes from the first four characters of the stored date text, so the text
            ' must begin with a four-digit year. If there are no records or the text does not
            ' parse, the pickers are left unchanged.
            Dim temp_date As DateTime = New DateTime(dbRecord(0, 0).Substring(0, 4), CDate(dbRecord(0, 0)).Month, CDate(dbRecord(0, 0)).Day, 12, 14, 0)
            DTP_Upper.Value = temp_date
            DTP_Lower.Value = DateAdd(date_inter_2, date_inter_1, DTP_Upper.Value)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub show_All_DatePickup()
        Try
            Dim i As Integer
            ' After the loop, i is the index of the first empty date, so i - 1 is the last record.
            ' An empty first record makes that index -1, and the caught error then leaves the
            ' lower picker unchanged.
            For i = 0 To 5000
                If dbRecord(i, 0) = "" Then
                    Exit For
                End If
            Next
            ' The upper picker is set before the lower one, so if only the second assignment
            ' fails, the upper picker keeps its new value.
            DTP_Upper.Value = dbRecord(0, 0)
            DTP_Lower.Value = dbRecord(i - 1, 0)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub Label_bt1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label_bt1.Click
        Me.Close()
        Form_meals.Show()
    End Sub

    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' Stopping first makes each Start of the timer run one rebuild. Spread2_View must size
        ' FpSpread2 before stati_spread writes labels into its rows and columns.
        Timer1.Stop()
        Change_Show_Date()
        Spread2_View()
        stati_spread()
        show_Table2()
    End Sub

    Public Sub show_log_table(ByVal d1 As Date, ByVal d2 As Date)
        ' The summary is of this window's table, so it shows (and loads) first.
        Me.Show()
        ' The pickers are set before the charts are drawn, so both charts and the table use the d1
        ' to d2 period.
        Cnv_Eng_Korea()

        DTP_Lower.Value = d1
        DTP_Upper.Value = d2

        Form_Line_chart.Main_Load()
        Form_Line_chart.show_chart_1(DTP_Lower.Value, DTP_Upper.Value)
        Form_Line_chart.show_chart_2(DTP_Lower.Value, DTP_Upper.Value)

        Change_Show_Date()
        show_Table2()
        ' Any error while previewing or printing is swallowed and leaves the window open.
        Try
            Dim printDoc As New Printing.PrintDocument
            Using PrintPreview1 As New CoolPrintPreviewDialog
                ' PrintDocument1_PrintPage draws the only page each time the preview renders the
                ' document.
                AddHandler printDoc.PrintPage, AddressOf PrintDocument1_PrintPage
                PrintPreview1.Document = printDoc
                PrintPreview1.ShowDialog()
            End Using
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Five rows by six columns, without headers, for the three label and value column pairs that
    ''' stati_spread fills.
    ''' </summary>
    Private Sub Spread2_View()
        With FpSpread2.ActiveSheet
            .RowCount = 5
            .ColumnCount = 6
            .RowHeaderColumnCount = 0
            .ColumnHeaderRowCount = 0
        End With
    End Sub

    ''' <summary>
    ''' Writes the labels into columns 0, 2 and 4 and leaves columns 1, 3 and 5 empty here. Row 4 of
    ''' column 4 has no label. Change_Report_View is then run on the finished grid.
    ''' </summary>
    Private Sub stati_spread()
        Dim i As Integer
        With FpSpread2.ActiveSheet
            For i = 0 To .ColumnCount - 1
                .ColumnHeader.Columns(i).Resizable = False
                .ColumnHeader.Columns(i).Locked = True
                .Columns(i).HorizontalAlignment = CellHorizontalAlignment.Right
            Next
            .Cells(0, 0).Text = Form_main.GetStr("average")
            .Cells(1, 0).Text = Form_main.GetStr("max")
            .Cells(2, 0).Text = Form_main.GetStr("min")
            .Cells(3, 0).Text = Form_main.GetStr("no_of_test_days")
            .Cells(4, 0).Text = Form_main.GetStr("no_of_test")

            .Cells(0, 2).Text = Form_main.GetStr("deviation")
            .Cells(1, 2).Text = Form_main.GetStr("within_target_percent")
            .Cells(2, 2).Text = Form_main.GetStr("within_target")
            .Cells(3, 2).Text = Form_main.GetStr("out_of_target")
            .Cells(4, 2).Text = Form_main.GetStr("no_of_low_blood_glucose")

            .Cells(0, 4).Text = Form_main.GetStr("avg_no_of_tests_per_a_day")
            .Cells(1, 4).Text = Form_main.GetStr("before_meals_target")
            .Cells(2, 4).Text = Form_main.GetStr("two_hours_after_a_meal_target")
            .Cells(3, 4).Text = Form_main.GetStr("low_blood_glucose")
            .Cells(4, 4).Text = ""

            For i = 0 To .RowCount - 1
                .Rows(i).VerticalAlignment = CellVerticalAlignment.Center
                .Rows(i).Locked = True
            Next

            Change_Report_View()
        End With
    End Sub

    ''' <summary>
    ''' The summary page of show_log_table: the member and the period, the statistics that
    ''' Change_Report_View keeps in pvi_statc with their labels, the readings out of target and the
    ''' low ones it lists, and the two charts of Form_Line_chart.
    ''' </summary>
    Private Sub PrintDocument1_PrintPage(ByVal sender As Object, ByVal e As PrintPageEventArgs)
        ' ReDim without Preserve empties the eleven slots (0 to 10) of each list, so entries from
        ' an earlier page cannot reappear after Change_Report_View refills them.
        ReDim pvs_Over_Date(10), pvs_Over_Time(10), pvs_Over_Value(10)
        ReDim pvs_Low_Date(10), pvs_Low_Time(10), pvs_Low_Value(10)
        Change_Report_View()
        Dim g As Graphics = e.Graphics
        Dim area As Rectangle = e.MarginBounds
        Dim y As Single = area.Top
        ' Values in the lists are in mg/dL and are converted only for display when userDataSet(4)
        ' is not 0. For example, 180 is shown as 10.00.
        Dim shown = Function(v As String) If(userDataSet(4) = 0, v, Format(CDbl(v) / 18, "0.00"))
        Using big As New Font("Arial", 14, FontStyle.Bold), bold As New Font("Arial", 9, FontStyle.Bold), f As New Font("Arial", 9)
            g.DrawString(Form_main.GetStr("summary") & "  " & Lab_Name.Text, big, Brushes.Black, area.Left, y)
            y += 30
            g.DrawString(Form_main.GetStr("period") & " : " & pvdate_show_date(0).ToShortDateString & " ~ " & pvdate_show_date(1).ToShortDateString, f, Brushes.Black, area.Left, y)
            y += 30
            ' pvi_statc must hold these fourteen values in this order, because entry k is printed
            ' after label k.
            Dim keys() As String = {"average", "max", "min", "no_of_test_days", "no_of_test", "deviation", "within_target_percent", "within_target", "out_of_target", "no_of_low_blood_glucose", "avg_no_of_tests_per_a_day", "before_meals_target", "two_hours_after_a_meal_target", "low_blood_glucose"}
            For k As Integer = 0 To keys.Length - 1
                ' Labels are laid out in columns of five, one third of the width apart. For
                ' example, k = 7 (within_target) goes in column 1, row 2.
                Dim x As Single = area.Left + (k \ 5) * area.Width / 3
                g.DrawString(Form_main.GetStr(keys(k)) & " : " & pvi_statc(k), f, Brushes.Black, x, y + (k Mod 5) * 16)
            Next
            y += 5 * 16 + 14
            g.DrawString(Form_main.GetStr("out_of_target"), bold, Brushes.Black, area.Left, y)
            g.DrawString(Form_main.GetStr("low_blood_glucose"), bold, Brushes.Black, area.Left + area.Width \ 2, y)
            For k As Integer = 0 To 10
                ' Slots that were never filled are Nothing, which VB's string comparison treats as
                ' equal to "", so they are skipped. The two lists share rows, and the low list
                ' starts at half the width.
                If pvs_Over_Date(k) <> "" Then g.DrawString(pvs_Over_Date(k) & "  " & pvs_Over_Time(k) & "  " & shown(pvs_Over_Value(k)), f, Brushes.Black, area.Left, y + 16 + k * 15)
                If pvs_Low_Date(k) <> "" Then g.DrawString(pvs_Low_Date(k) & "  " & pvs_Low_Time(k) & "  " & shown(pvs_Low_Value(k)), f, Brushes.Black, area.Left + area.Width \ 2, y + 16 + k * 15)
            Next
            ' Reserves space for all eleven list rows, whether or not they are filled, so the
            ' charts always start at the same height.
            y += 16 + 11 * 15 + 10
        End Using
        For Each chart As Image In {Form_Line_chart.PictureBox1.Image, Form_Line_chart.PictureBox2.Image}
            If chart Is Nothing Then Continue For
            ' Each chart is scaled to fit the page width, with its height capped at half of the
            ' space left so both charts fit. A 600×300 image on a 650-wide area gets a height of
            ' 325, unless half the remaining space is smaller.
            Dim h As Single = Math.Min(chart.Height * area.Width / chart.Width, (area.Bottom - y) / 2)
            g.DrawImage(chart, area.Left, y, h * chart.Width / chart.Height, h)
            y += h + 10
        Next
        ' Everything is drawn on one page, so no further pages are requested.
        e.HasMorePages = False
    End Sub

    ' The period's readings as a small line graph: print_viewer prints it as the page header's
    ' image 0.
    Private Sub Graph_Point_New()
        ' The image is rebuilt at the picture box's size for the current pvdate_show_date bounds,
        ' so it must be called after the period is set.
        PictureBox1.Image = Glucose_Graph(PictureBox1.Size, pvdate_show_date(0), pvdate_show_date(1))
    End Sub

End Class
