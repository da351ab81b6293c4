' Computes blood glucose statistics for a chosen period from the loaded records and shows them in
' a spreadsheet of three label/value column pairs, and it also handles the form's localized
' captions and navigation buttons. stati_spread locks the sheet and writes the row captions, then
' calls Change_Report_View. Change_Report_View reads dbRecord, pbs_Last_data_cnt, userDataSet and
' the period bounds in pvdate_show_date, which must be set before the call. It writes results to
' value columns 1, 3 and 5, copies those texts into pvi_statc, and fills the over-target and
' low-reading lists. Cnv_Eng_Korea reloads every caption and the period list whenever the language
' or member changes.
Partial Public Class Form_meals
    Inherits System.Windows.Forms.Form

    Friend WithEvents Lab_table As System.Windows.Forms.Label
    Friend WithEvents Label_chart As System.Windows.Forms.Label
    Friend WithEvents Lab_Pinter As System.Windows.Forms.Label
    Friend WithEvents Lab_infor As System.Windows.Forms.Label
    Friend WithEvents Lab_manual As System.Windows.Forms.Label
    Friend WithEvents Lab_Summ As System.Windows.Forms.Label
    Friend WithEvents Lab_admin_bt As System.Windows.Forms.Label
    Friend WithEvents Lab_Report_bt As System.Windows.Forms.Label
    Friend WithEvents Lab_help_bt As System.Windows.Forms.Label
    Friend WithEvents Lab_exit_bt As System.Windows.Forms.Label
    Friend WithEvents Lab_Name As System.Windows.Forms.Label
    Friend WithEvents Label_bt1 As System.Windows.Forms.Label
    Friend WithEvents Label_bt2 As System.Windows.Forms.Label

    Friend WithEvents Cmb_Date_Inter As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label

    Friend WithEvents Label_Sub_Title As System.Windows.Forms.Label
    Friend WithEvents FpSpread2 As FarPoint.Win.Spread.FpSpread
    Friend WithEvents Label1 As System.Windows.Forms.Label

    ''' <summary>
    ''' Period bounds: index 0 is the earliest record date counted and index 1 the latest; records
    ''' outside them are skipped by Change_Report_View.
    ''' </summary>
    Dim pvdate_show_date() As Date
    ''' <summary>
    ''' Date of the previous counted record, used by Change_Report_View to count changes of day; it
    ''' is reset and reseeded on each call.
    ''' </summary>
    Dim pvdate_Last_Restore_date As Date
    ''' <summary>
    ''' Text copies of the sheet's value cells: 0-4 from column 1, 5-9 from column 3 and 10-14 from
    ''' column 5, so it must hold at least 15 elements.
    ''' </summary>
    Dim pvi_statc() As String
    ''' <summary>
    ''' Date, time and value of out-of-target readings that are not low. Change_Report_View writes
    ''' indices 0 through 10, so each array must hold at least 11 elements.
    ''' </summary>
    Dim pvs_Over_Date() As String
    Dim pvs_Over_Time() As String
    Dim pvs_Over_Value() As String
    ''' <summary>
    ''' Date, time and value of readings at or below the low threshold userDataSet(16); indices 0
    ''' through 10 are written, so at least 11 elements are needed.
    ''' </summary>
    Dim pvs_Low_Date() As String
    Dim pvs_Low_Time() As String
    Dim pvs_Low_Value() As String
    ''' <summary>
    ''' Per-call counts: slot 0 below the target range, slot 1 above it, slot 2 within it.
    ''' </summary>
    Dim pvi_Taget_R() As Integer

    ''' <summary>
    ''' Locks headers and rows and fills the translated labels in columns 0, 2 and 4.
    ''' Change_Report_View then fills the value columns 1, 3 and 5. When it throws, the value
    ''' cells are cleared, so that no earlier period's values show as this one's.
    ''' </summary>
    Private Sub stati_spread()

        Dim pvsheet As FarPoint.Win.Spread.SheetView
        pvsheet = Me.FpSpread2.ActiveSheet
        Dim i As Integer

        For i = 0 To pvsheet.ColumnCount - 1
            pvsheet.ColumnHeader.Columns(i).Resizable = False
            pvsheet.ColumnHeader.Columns(i).Locked = True
            pvsheet.Columns(i).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Next
        pvsheet.Cells(0, 0).Text = Form_main.GetStr("average")
        pvsheet.Cells(1, 0).Text = Form_main.GetStr("max")
        pvsheet.Cells(2, 0).Text = Form_main.GetStr("min")
        pvsheet.Cells(3, 0).Text = Form_main.GetStr("no_of_test_days")
        pvsheet.Cells(4, 0).Text = Form_main.GetStr("no_of_test")

        pvsheet.Cells(0, 2).Text = Form_main.GetStr("deviation")
        pvsheet.Cells(1, 2).Text = Form_main.GetStr("within_target_percent")
        pvsheet.Cells(2, 2).Text = Form_main.GetStr("within_target")
        pvsheet.Cells(3, 2).Text = Form_main.GetStr("out_of_target")
        pvsheet.Cells(4, 2).Text = Form_main.GetStr("no_of_low_blood_glucose")

        pvsheet.Cells(0, 4).Text = Form_main.GetStr("avg_no_of_tests_per_a_day")
        pvsheet.Cells(1, 4).Text = Form_main.GetStr("before_meals_target")
        pvsheet.Cells(2, 4).Text = Form_main.GetStr("two_hours_after_a_meal_target")
        pvsheet.Cells(3, 4).Text = Form_main.GetStr("low_blood_glucose")
        pvsheet.Cells(4, 4).Text = ""

        For i = 0 To pvsheet.RowCount - 1
            pvsheet.Rows(i).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
            pvsheet.Rows(i).Locked = True
        Next

        Try
            Change_Report_View()
        Catch ex As Exception
            For i = 0 To pvsheet.RowCount - 1
                pvsheet.Cells(i, 1).Text = ""
                pvsheet.Cells(i, 3).Text = ""
                pvsheet.Cells(i, 5).Text = ""
            Next
        End Try

        pvsheet = Nothing
    End Sub
    ''' <summary>
    ''' Returns True when the record at row i must be left out of the statistics: column 2 equals 3,
    ''' or the value in column 1 equals 601 or 19. VB's Or evaluates both sides, so a non-numeric
    ''' column 1 or 2 throws even when the other test alone would decide. Change_Report_View either
    ''' skips the record or lets the exception reach stati_spread, depending on the branch.
    ''' </summary>
    Function is_CS_HI_LO(ByRef dbRecord(,) As String, ByVal i As Integer) As Boolean
        '==> 금식 저혈당 고혈당 위험 변화..데이타 통계에서 제외 
        If (CInt(dbRecord(i, 2)) = 3) Or (CDbl(dbRecord(i, 1)) = 601 Or CDbl(dbRecord(i, 1)) = 19) Then
            '601 :위험 변화 데이터 코드
            '19:고혈당
            '18 저혈당
            '3 금식 
            Console.WriteLine("============is_CS_HI_LO true")
            Return True
        End If
        Console.WriteLine("============is_CS_HI_LO false")
        Return False
    End Function
    ''' <summary>
    ''' Makes two passes over the first pbs_Last_data_cnt records. The first pass only finds the
    ''' date of the first counted record. The second pass accumulates sum, count, max, min, day
    ''' changes, within-target hits and the over and low lists. It then writes the texts of columns
    ''' 1, 5 and 3, in that order, each followed by a copy into pvi_statc. Exceptions from bad
    ''' record text are not caught in the second pass.
    ''' </summary>
    Sub Change_Report_View()
        Dim i As Integer
        Dim dbl_Sum As Double
        Dim dbl_Max As Double
        Dim cnt_ok_i As Integer
        Dim cnt_under_i As Integer
        Dim cnt_over_i As Integer
        Dim cnt_diff_dates_i As Integer
        Dim Dates As Date
        Dim dbl_min As Double
        Dim s_YYYY, s_yyyy2 As String
        Dim Dates2 As Date
        Dim taget_s_is As Integer
        ' The combined target range is the lower of the two lower bounds (12, 14) and the higher
        ' of the two upper bounds (13, 15). For example, before-meal 80~130 and after-meal 90~180
        ' give 80~180.
        If userDataSet(12) >= userDataSet(14) Then
            pbs_Total_T(0) = userDataSet(14)
        Else
            pbs_Total_T(0) = userDataSet(12)
        End If
        If userDataSet(13) >= userDataSet(15) Then
            pbs_Total_T(1) = userDataSet(13)
        Else
            pbs_Total_T(1) = userDataSet(15)
        End If
        Console.WriteLine("<<<Change_Report_View>>> " & pbs_Total_T(0) & " " & pbs_Total_T(1))
        Console.WriteLine("<<<Change_Report_View>>> " & pvdate_show_date(0) & " " & pvdate_show_date(1))
        ' Start values for the running extremes. dbl_min starts above any expected reading and
        ' dbl_Max starts at 0, so the first counted reading replaces both.
        dbl_min = 1000
        ' Cleared so that a date left over from an earlier call cannot affect this call's day
        ' count.
        pvdate_Last_Restore_date = Nothing
        cnt_ok_i = 0
        ' The first pass stops at the first in-period record that is not excluded, so that its
        ' date is already the previous date when the second pass starts. If no record qualifies,
        ' the date stays Nothing and the second pass counts nothing either.
        For i = 0 To pbs_Last_data_cnt - 1
            If (pvdate_show_date(0) > dbRecord(i, 0)) Or (pvdate_show_date(1) < dbRecord(i, 0)) Then
                Console.WriteLine("xxxxxxxxxxxxxxxxxxxxxxxxxxxxxxxxxxxxxxxxx")

            Else
                ' In this branch an exception from is_CS_HI_LO leaves the method, and stati_spread
                ' clears the value columns. In the Else branch, the Try skips only that record.
                If userDataSet(19) = 4000 Then
                    If is_CS_HI_LO(dbRecord, i) Then
                        Continue For
                        ' 금식 저혈당 고혈당 위험 변화..데이타 통계에서 제외 
                    End If
                    pvdate_Last_Restore_date = dbRecord(i, 0)
                    Exit For
                Else
                    Try
                        If is_CS_HI_LO(dbRecord, i) Then
                            Continue For
                            ' 금식 저혈당 고혈당 위험 변화..데이타 통계에서 제외 
                        End If
                        pvdate_Last_Restore_date = dbRecord(i, 0)
                    Catch ex As Exception
                        Continue For
                    End Try
                    Exit For
                End If

            End If
        Next

        Console.WriteLine("\\\\\\\\\\\\\\\\\\\\Change_Report_View: " & pbs_Last_data_cnt & " " & pvdate_Last_Restore_date)

        ' ReDim gives four zeroed slots on every call, so counts never carry over between periods.
        ReDim pvi_Taget_R(0 To 3)
        For i = 0 To pbs_Last_data_cnt - 1
            Console.WriteLine("2Change_Report_View: " & pbs_Last_data_cnt & " " & dbl_Max & "<")
            ' Both branches count a record the same way. Settings 4000 and 513 reject records
            ' through nested Ifs with logging, and other settings reject them with Continue For.
            If userDataSet(19) = 4000 Or userDataSet(19) = 513 Then
                Console.WriteLine("3Change_Report_View: " & pbs_Last_data_cnt & " " _
                       & userDataSet(19))
                ' FIND TABLES //////////////////////////////////
                If is_CS_HI_LO(dbRecord, i) = True Then '금식 저혈당 고혈당 Code_HI_LOW..데이타 통계에서 제외 
                    Console.WriteLine("is_CS_HI_LO..." & i)
                Else
                    Console.WriteLine("is_not CS_HI_LO..." & i)
                    Console.WriteLine("???? pvdate_show_date XXX " & CDate(dbRecord(i, 0)) & " " & _
                                      pvdate_show_date(0) & " ... " & pvdate_show_date(1))
                    If pvdate_show_date(0) > dbRecord(i, 0) Or pvdate_show_date(1) < dbRecord(i, 0) Then
                        Console.WriteLine("XXXX pvdate_show_date XXX " & CDate(dbRecord(i, 0)) & " " & _
                                         pvdate_show_date(0) & " ... " & pvdate_show_date(1))
                    Else
                        dbl_Sum = dbl_Sum + dbRecord(i, 1)
                        cnt_ok_i = cnt_ok_i + 1
                        If dbl_Max <= dbRecord(i, 1) Then
                            dbl_Max = dbRecord(i, 1)
                        End If
                        If dbl_min >= dbRecord(i, 1) Then
                            dbl_min = dbRecord(i, 1)
                        End If
                        ' Counts each change of date between consecutive counted records, so
                        ' records must be grouped by date for this to equal the number of days.
                        ' For example, dates A, A, B give one change, because A was seeded by the
                        ' first pass.
                        If pvdate_Last_Restore_date = dbRecord(i, 0) Then

                        Else
                            cnt_diff_dates_i = cnt_diff_dates_i + 1
                            pvdate_Last_Restore_date = dbRecord(i, 0)
                        End If
                        ' Within-target test, inclusive at both ends: with a range of 80~180, the
                        ' readings 80 and 180 both count.
                        If CInt(pbs_Total_T(0)) <= dbRecord(i, 1) And CInt(pbs_Total_T(1)) >= dbRecord(i, 1) Then
                            taget_s_is = taget_s_is + 1
                        End If
                        s_YYYY = Format(CDate(dbRecord(i, 0)), "yyyy")
                        ' Rebuilds the reading's moment from the date in column 0 and the hour and
                        ' minute in column 3. Only ToShortDateString is used later, and both
                        ' columns must convert with CDate or the call throws.
                        Dates = New Date(CInt(s_YYYY), CDate(dbRecord(i, 0)).Month _
                                , CDate(dbRecord(i, 0)).Day, CInt(Format(CDate(dbRecord(i, 3)), "HH")), _
                                          CInt(Format(CDate(dbRecord(i, 3)), "mm")), 0)
                        ' Below the lower target bound. Such a reading enters the over list only
                        ' if it is above the low threshold, so a reading at or below the threshold
                        ' shows only in the low list. With a range of 80~180 and a threshold of
                        ' 70, 75 goes to the over list and 65 does not.
                        If CInt(pbs_Total_T(0)) > dbRecord(i, 1) Then
                            pvi_Taget_R(0) = pvi_Taget_R(0) + 1
                            If CInt(userDataSet(16)) >= dbRecord(i, 1) Then
                            Else
                                ' cnt_over_i advances only when an entry is stored, so the list
                                ' stops at 11 entries (indices 0-10).
                                If cnt_over_i <= 10 Then
                                    pvs_Over_Date(cnt_over_i) = Dates.ToShortDateString
                                    pvs_Over_Time(cnt_over_i) = dbRecord(i, 3)
                                    pvs_Over_Value(cnt_over_i) = dbRecord(i, 1)
                                    cnt_over_i = cnt_over_i + 1
                                End If
                            End If
                        ElseIf CInt(pbs_Total_T(1)) < dbRecord(i, 1) Then
                            ' Above the upper target bound: always a candidate for the over list,
                            ' for example 200 against 80~180.
                            pvi_Taget_R(1) = pvi_Taget_R(1) + 1
                            If cnt_over_i <= 10 Then
                                pvs_Over_Date(cnt_over_i) = Dates.ToShortDateString
                                pvs_Over_Time(cnt_over_i) = dbRecord(i, 3)
                                pvs_Over_Value(cnt_over_i) = dbRecord(i, 1)
                                cnt_over_i = cnt_over_i + 1
                            End If
                        Else
                            pvi_Taget_R(2) = pvi_Taget_R(2) + 1
                        End If
                        ' The low check runs apart from the target classification, so a low
                        ' reading is also counted in slot 0.
                        If CInt(userDataSet(16)) >= dbRecord(i, 1) Then
                            If cnt_under_i <= 10 Then
                                pvs_Low_Date(cnt_under_i) = Dates.ToShortDateString
                                pvs_Low_Time(cnt_under_i) = dbRecord(i, 3)
                                pvs_Low_Value(cnt_under_i) = dbRecord(i, 1)
                            End If
                            ' The total keeps growing past the 11 stored entries; column 3 row 4
                            ' shows this full total.
                            cnt_under_i = cnt_under_i + 1
                        End If
                    End If
                End If
            Else
                'FIND TABLES //////////////////////////////////
                If is_CS_HI_LO(dbRecord, i) = True Then
                    Continue For ' 금식 저혈당 고혈당 Code_HI_LOW
                End If
                ' Same period test as the first branch, placed after the exclusion test.
                If pvdate_show_date(0) > dbRecord(i, 0) Or pvdate_show_date(1) < dbRecord(i, 0) Then
                    Continue For
                End If

                ' Same accumulation as the first branch, using Dates2 for the stored dates.
                dbl_Sum = dbl_Sum + dbRecord(i, 1)
                cnt_ok_i = cnt_ok_i + 1
                If dbl_Max <= dbRecord(i, 1) Then
                    dbl_Max = dbRecord(i, 1)
                End If
                If dbl_min >= dbRecord(i, 1) Then
                    dbl_min = dbRecord(i, 1)
                End If
                If pvdate_Last_Restore_date = dbRecord(i, 0) Then

                Else
                    cnt_diff_dates_i = cnt_diff_dates_i + 1
                    pvdate_Last_Restore_date = dbRecord(i, 0)
                End If
                If CInt(pbs_Total_T(0)) <= dbRecord(i, 1) And CInt(pbs_Total_T(1)) >= dbRecord(i, 1) Then
                    taget_s_is = taget_s_is + 1
                End If
                s_yyyy2 = Format(CDate(dbRecord(i, 0)), "yyyy")
                Dates2 = New Date(CInt(s_yyyy2), CDate(dbRecord(i, 0)).Month _
                            , CDate(dbRecord(i, 0)).Day, CInt(Format(CDate(dbRecord(i, 3)), "HH")), _
                            CInt(Format(CDate(dbRecord(i, 3)), "mm")), 0)
                If CInt(pbs_Total_T(0)) > dbRecord(i, 1) Then
                    pvi_Taget_R(0) = pvi_Taget_R(0) + 1
                    If CInt(userDataSet(16)) >= dbRecord(i, 1) Then
                    Else
                        If cnt_over_i <= 10 Then
                            pvs_Over_Date(cnt_over_i) = Dates2.ToShortDateString
                            pvs_Over_Time(cnt_over_i) = dbRecord(i, 3)
                            pvs_Over_Value(cnt_over_i) = dbRecord(i, 1)
                            cnt_over_i = cnt_over_i + 1
                        End If
                    End If
                ElseIf CInt(pbs_Total_T(1)) < dbRecord(i, 1) Then
                    pvi_Taget_R(1) = pvi_Taget_R(1) + 1
                    If cnt_over_i <= 10 Then
                        pvs_Over_Date(cnt_over_i) = Dates2.ToShortDateString
                        pvs_Over_Time(cnt_over_i) = dbRecord(i, 3)
                        pvs_Over_Value(cnt_over_i) = dbRecord(i, 1)
                        cnt_over_i = cnt_over_i + 1
                    End If
                Else
                    pvi_Taget_R(2) = pvi_Taget_R(2) + 1
                End If
                If CInt(userDataSet(16)) >= dbRecord(i, 1) Then
                    If cnt_under_i <= 10 Then
                        pvs_Low_Date(cnt_under_i) = Dates2.ToShortDateString
                        pvs_Low_Time(cnt_under_i) = dbRecord(i, 3)
                        pvs_Low_Value(cnt_under_i) = dbRecord(i, 1)
                    End If
                    cnt_under_i = cnt_under_i + 1
                End If
            End If
        Next
        Dim pvsheet As FarPoint.Win.Spread.SheetView
        pvsheet = Me.FpSpread2.ActiveSheet

        ' userDataSet(4) = 0 selects mg/dL. Any other value divides by 18 for mmol/L, so 180 mg/dL
        ' shows as 10.00.
        ' With no counted reading, average, max, min and the ratios below stay blank.
        If CDbl(userDataSet(4)) = 0 Then                         '<--- mg/dl
            pvsheet.Cells(0, 1).Text = If(cnt_ok_i = 0, "", Format(dbl_Sum / cnt_ok_i, "0"))
            pvsheet.Cells(1, 1).Text = If(cnt_ok_i = 0, "", CStr(dbl_Max))
            pvsheet.Cells(2, 1).Text = If(cnt_ok_i = 0, "", CStr(dbl_min))
            ' Days equal date changes plus one, because the first counted day is seeded without an
            ' increment. For example, two changes mean three days.
            pvsheet.Cells(3, 1).Text = If(cnt_ok_i = 0, 0, cnt_diff_dates_i + 1)
            ' The reading count is shown unconverted in both unit modes.
            pvsheet.Cells(4, 1).Text = cnt_ok_i
        Else                                                     '<--- mmol/l
            pvsheet.Cells(0, 1).Text = If(cnt_ok_i = 0, "", Format(dbl_Sum / cnt_ok_i / 18, "0.00"))
            pvsheet.Cells(1, 1).Text = If(cnt_ok_i = 0, "", Format(dbl_Max / 18, "0.00"))
            pvsheet.Cells(2, 1).Text = If(cnt_ok_i = 0, "", Format(dbl_min / 18, "0.00"))
            pvsheet.Cells(3, 1).Text = If(cnt_ok_i = 0, 0, cnt_diff_dates_i + 1)
            pvsheet.Cells(4, 1).Text = cnt_ok_i
        End If

        ' Stores the column 1 texts as shown, including empty strings when nothing was counted.
        For i = 0 To 4
            pvi_statc(i) = pvsheet.Cells(i, 1).Text
        Next


        If CDbl(userDataSet(4)) = 0 Then                         '<--- mg/dl
            ' Average tests per day is the count divided by the days. With no readings, 0 / (0 +
            ' 1) shows 0.00, and 9 readings over 3 days show 3.00.
            pvsheet.Cells(0, 5).Text = Format(cnt_ok_i / (cnt_diff_dates_i + 1), "0.00")
            ' Column 5 echoes the configured ranges and the low threshold. In mmol/L mode each
            ' bound is divided by 18; for example, a bound of 126 shows as 7.00.
            pvsheet.Cells(1, 5).Text = userDataSet(12) & "~" & userDataSet(13)
            pvsheet.Cells(2, 5).Text = userDataSet(14) & "~" & userDataSet(15)
            pvsheet.Cells(3, 5).Text = userDataSet(16)
            pvsheet.Cells(4, 5).Text = ""
        Else
            pvsheet.Cells(0, 5).Text = Format(cnt_ok_i / (cnt_diff_dates_i + 1), "0.00")
            pvsheet.Cells(1, 5).Text = Format(userDataSet(12) / 18, "0.00") & "~" & _
                                       Format(userDataSet(13) / 18, "0.00")
            pvsheet.Cells(2, 5).Text = Format(userDataSet(14) / 18, "0.00") & "~" & _
                                       Format(userDataSet(15) / 18, "0.00")
            pvsheet.Cells(3, 5).Text = Format(userDataSet(16) / 18, "0.00")
            pvsheet.Cells(4, 5).Text = ""
        End If

        For i = 0 To 4
            pvi_statc(i + 10) = pvsheet.Cells(i, 5).Text

        Next


        ' Spread of readings as min/max in percent, the same in both unit modes. For example, min
        ' 70 and max 200 give 35.
        pvsheet.Cells(0, 3).Text = If(cnt_ok_i = 0, "", Format(dbl_min / dbl_Max * 100, "0"))
        ' Share of counted readings within the combined range. For example, 7 of 10 give 70.
        pvsheet.Cells(1, 3).Text = If(cnt_ok_i = 0, "", Format(taget_s_is / cnt_ok_i * 100, "0"))
        pvsheet.Cells(2, 3).Text = taget_s_is
        ' Out-of-target count is the counted readings less the within-target ones, so it covers
        ' readings both below and above the range.
        pvsheet.Cells(3, 3).Text = cnt_ok_i - taget_s_is
        pvsheet.Cells(4, 3).Text = cnt_under_i
        For i = 0 To 4
            pvi_statc(i + 5) = pvsheet.Cells(i, 3).Text
        Next

        pvsheet = Nothing
    End Sub

    ''' <summary>
    ''' Shared hover handler for ten button labels. It sets ImageIndex through late binding on
    ''' sender, so each sender must expose that property.
    ''' </summary>
    Private Sub Label_chart_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Lab_table.MouseEnter, Label_chart.MouseEnter, Lab_Pinter.MouseEnter, Lab_infor.MouseEnter, Lab_manual.MouseEnter, Lab_Summ.MouseEnter, Lab_admin_bt.MouseEnter, Lab_Report_bt.MouseEnter, Lab_help_bt.MouseEnter, Lab_exit_bt.MouseEnter
        sender.ImageIndex = 0
    End Sub

    ''' <summary>
    ''' Restores image 1 when the pointer leaves any of the same ten labels.
    ''' </summary>
    Private Sub Label_chart_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Lab_table.MouseLeave, Label_chart.MouseLeave, Lab_Pinter.MouseLeave, Lab_infor.MouseLeave, Lab_manual.MouseLeave, Lab_Summ.MouseLeave, Lab_admin_bt.MouseLeave, Lab_Report_bt.MouseLeave, Lab_help_bt.MouseLeave, Lab_exit_bt.MouseLeave
        sender.ImageIndex = 1
    End Sub
    ''' <summary>
    ''' Reloads every caption from Form_main.GetStr for the current language. It rebuilds the six
    ''' period choices and selects the stored period, so it can be rerun after a language or member
    ''' change.
    ''' </summary>
    Friend Sub Cnv_Eng_Korea()
        Dim i As Integer
        Label1.Text = Form_main.GetStr("statistics")

        Dim name_sex As String = "Male"
        ' userDataSet(1) equal to 0 means male and any other value means female. The initial
        ' "Male" is always overwritten.
        If userDataSet(1) = 0 Then
            name_sex = Form_main.GetStr("male")
        Else
            name_sex = Form_main.GetStr("female")
        End If
        Try
            ' Errors while building the member caption are swallowed, leaving the previous text.
            Lab_Name.Text = "(" & userDataSet(0) & "_" & name_sex & ") " & userDataSet(2)
        Catch ex As Exception

        End Try

        Lab_Report_bt.Text = Form_main.GetStr("report")
        Lab_admin_bt.Text = Form_main.GetStr("admin")
        Lab_help_bt.Text = Form_main.GetStr("help")
        Lab_exit_bt.Text = Form_main.GetStr("_exit")
        Label2.Text = Form_main.GetStr("period")

        ' Clearing before adding keeps the list at exactly six choices when this method runs
        ' again.
        Cmb_Date_Inter.Items.Clear()

        Cmb_Date_Inter.Items.Add(Form_main.GetStr("last_1_week"))
        Cmb_Date_Inter.Items.Add(Form_main.GetStr("last_2_weeks"))
        Cmb_Date_Inter.Items.Add(Form_main.GetStr("last_1_month"))
        Cmb_Date_Inter.Items.Add(Form_main.GetStr("last_2_months"))
        Cmb_Date_Inter.Items.Add(Form_main.GetStr("last_3_months"))
        Cmb_Date_Inter.Items.Add(Form_main.GetStr("all"))

        Lab_Pinter.Text = Form_main.GetStr("print")
        Lab_infor.Text = Form_main.GetStr("information")
        Lab_manual.Text = Form_main.GetStr("manual")
        Lab_Summ.Text = Form_main.GetStr("summary")
        Lab_table.Text = Form_main.GetStr("table")
        Label_chart.Text = Form_main.GetStr("chart")
        Label_bt1.Text = Form_main.GetStr("meal_block")
        Label_bt2.Text = Form_main.GetStr("log_book")
        With Label_Sub_Title
            .Font = New System.Drawing.Font("Microsoft Sans Serif", 13.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))

            ' A regular font is set first; language index 1 then swaps it for a bold font of
            ' another family.
            If Form_main.MyLangIdx = 1 Then
                .Font = New System.Drawing.Font("HY헤드라인M", 13.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            End If
            .Text = Form_main.GetStr("diabetes_management_software")

        End With

        ' Items.Clear removed the selection, so it is restored from userDataSet(5), which must be
        ' between 0 and 5 to match the six choices.
        Me.Cmb_Date_Inter.SelectedIndex = userDataSet(5)

    End Sub
    ''' <summary>
    ''' Closes this form first, then asks Form_main to hide.
    ''' </summary>
    Private Sub Lab_exit_bt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Lab_exit_bt.Click
        Me.Close()
        Form_main.Hide_from()
    End Sub
    ''' <summary>
    ''' Opens the admin form without blocking this one.
    ''' </summary>
    Private Sub Lab_admin_bt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Lab_admin_bt.Click
        Form_Admin.Show()
    End Sub
    ''' <summary>
    ''' Picks a member in a modal dialog. Only an OK result refreshes the captions and member name
    ''' through Cnv_Eng_Korea.
    ''' </summary>
    Private Sub Lab_Report_bt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Lab_Report_bt.Click
        Dim f_Find_Member As New Form_Find_Member
        If f_Find_Member.ShowDialog() = DialogResult.OK Then
            Cnv_Eng_Korea()
        End If
    End Sub
End Class
