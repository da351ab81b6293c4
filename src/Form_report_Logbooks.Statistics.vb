' Computes the logbook report's summary statistics from the measurement records, shows them in the
' second spread, and copies each shown text into pvi_statc. Change_Report_View sets a target band
' from userDataSet(12) to (15). It then makes one pass to find the first date to count from, and a
' second pass that adds up the in-window, non-HI/LO readings. It also fills the over and low lists
' and counts distinct days, then writes the results in mg/dL or mmol/L. It reads the shared
' dbRecord, pbs_Last_data_cnt, pvdate_show_date, userDataSet and pbs_Total_T. A memo click in the
' first spread passes a file key out through pbs_spread_Memo and reads the memo text back from
' pbs_spread_M_Str.
Imports LinkDr20.mod_Protocol
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports System.Drawing.Printing

Partial Public Class Form_report_Logbooks
    Inherits System.Windows.Forms.Form

    '측정일과
    '최종 회복 측정일
    Private pvdate_Last_Restore_date As Date
    '요약정보
    Private pvi_statc() As String
    ''' <summary>
    ''' These parallel arrays are filled index by index with the date, time and value of
    ''' out-of-target readings. That covers every reading above the upper bound, and readings below
    ''' the lower bound that are still above the userDataSet(16) low threshold.
    ''' </summary>
    Private pvs_Over_Date() As String
    Private pvs_Over_Time() As String
    Private pvs_Over_Value() As String
    ''' <summary>
    ''' These parallel arrays hold the date, time and value of readings at or below userDataSet(16).
    ''' Only the first entries are stored, but i_Low_cnt counts every such reading.
    ''' </summary>
    Private pvs_Low_Date() As String
    Private pvs_Low_Time() As String
    Private pvs_Low_Value() As String
    'target오차
    Private pvi_Taget_R() As Integer

    ''' <summary>
    ''' Rebuilds the summary cells and the over and low lists for the readings dated between
    ''' pvdate_show_date(0) and (1) inclusive, skipping records that Form_meals.is_CS_HI_LO flags.
    ''' </summary>
    Public Sub Change_Report_View()
        Dim i_A, i_Over_cnt, i_Target_cnt, i_Low_cnt, i_cnt, i_date_change_cnt As Integer
        Dim dbl_Sum, dbl_Max, dbl_min As Double
        Dim pvdateTimer As Date
        Dim str_year As String

        'Target 설정
        If userDataSet(12) >= userDataSet(14) Then
            ' The lower target bound is the smaller of userDataSet(12) and (14), and the upper
            ' bound is the larger of (13) and (15). For example, ranges 80~180 and 70~160 give a
            ' band of 70~180.
            pbs_Total_T(0) = userDataSet(14)
        Else
            pbs_Total_T(0) = userDataSet(12)
        End If

        If userDataSet(13) >= userDataSet(15) Then
            pbs_Total_T(1) = userDataSet(13)
        Else
            pbs_Total_T(1) = userDataSet(15)
        End If



        ' The minimum starts at 1000 so that the first reading below it replaces it. The maximum
        ' starts at the Double default of 0.
        dbl_min = 1000
        ' If no record qualifies in the first pass, this stays at the Date default.
        pvdate_Last_Restore_date = Nothing
        '////////////////////////////////////////////////////////////
        '기 측정 계산/////////////////////////////////////////Loop Start
        '////////////////////////////////////////////////////////////
        i_cnt = 0
        ' Finds the first record in the date window that is not HI/LO and keeps its date. The
        ' second pass then does not count its own first reading as a new day. Both branches of the
        ' userDataSet(19) test do the same thing here.
        For i_A = 0 To pbs_Last_data_cnt - 1
            '날짜 확인
            If pvdate_show_date(0) <= dbRecord(i_A, 0) And pvdate_show_date(1) >= dbRecord(i_A, 0) Then
                '1. /////////////////////////////마크 사용안할경우 그냥 측정데이타값만 있을경우 //////////////////
                If userDataSet(19) = 4000 Then
                    '2. 결과출력및 요약출력
                    '결과 출력
                    If Form_meals.is_CS_HI_LO(dbRecord, i_A) = True Then
                        Continue For
                    End If

                    pvdate_Last_Restore_date = dbRecord(i_A, 0)

                    ' Only the first qualifying index matters, so the search stops here.
                    Exit For
                Else
                    '2. 마크 사용여부에 따른 결과출력및 요약출력///////////////////////////////////////
                    '결과 출력
                    Try
                        '마크가 있는것만을 대상으로 하여야 한다.
                        ' The readings that the loop below leaves out are not the first day either.
                        If Form_meals.is_CS_HI_LO(dbRecord, i_A) = True Then Continue For

                        pvdate_Last_Restore_date = dbRecord(i_A, 0)
                        '3. 첫번째 for 에서 임계정의 첫번째 값을 찾아야 한다.
                        Exit For
                    Catch ex As Exception
                        ' A record whose check throws is skipped like a HI/LO record.
                        Continue For
                    End Try

                End If



            End If
        Next

        '4. 임시정보 출력용
        ReDim pvi_Taget_R(3)

        i_Target_cnt = 0
        i_Low_cnt = 0
        i_cnt = 0
        '최대값 찾기
        For i_A = 0 To pbs_Last_data_cnt - 1
            '1. /////////////////////////////마크 사용안할경우 그냥 측정데이타값만 있을경우 //////////////////
            If userDataSet(19) = 4000 Then
                '2. 결과출력및 요약출력
                '결과 출력
                If Form_meals.is_CS_HI_LO(dbRecord, i_A) = True Then
                    Continue For
                End If

                '대상기간확인
                If pvdate_show_date(0) > dbRecord(i_A, 0) Or pvdate_show_date(1) < dbRecord(i_A, 0) Then
                    Continue For
                End If

                '최대값 찾기
                dbl_Sum = dbl_Sum + dbRecord(i_A, 1)
                ' i_cnt is the divisor for the average, readings per day and percent in target.
                i_cnt = i_cnt + 1

                If dbl_Max <= dbRecord(i_A, 1) Then dbl_Max = dbRecord(i_A, 1)
                If dbl_min >= dbRecord(i_A, 1) Then dbl_min = dbRecord(i_A, 1)

                '마지막 측정의 회복측정을 찾자 ///////////////////////////////////
                If pvdate_Last_Restore_date = dbRecord(i_A, 0) Then
                Else
                    ' Counts each change of date between consecutive counted readings. Because the
                    ' date was seeded with the first one, the number of days is the changes plus
                    ' one. For example, dates A, A, B, C give 2 changes and 3 days. A date that
                    ' comes back after another one counts again.
                    i_date_change_cnt = i_date_change_cnt + 1
                    pvdate_Last_Restore_date = dbRecord(i_A, 0)
                End If


                'Target 차이 계산
                ' /////////////////////////////////////////////////////////////////////////////////////////////////////////////
                If CInt(pbs_Total_T(0)) <= dbRecord(i_A, 1) And CInt(pbs_Total_T(1)) >= dbRecord(i_A, 1) Then
                    ' A reading is in target when it lies between the bounds, inclusive. CInt
                    ' rounds the bounds to whole numbers first.
                    i_Target_cnt = i_Target_cnt + 1
                Else

                End If
                str_year = Format(CDate(dbRecord(i_A, 0)), "yyyy")
                ' Combines the date from column 0 with the hour and minute of column 3, with
                ' seconds at 0. Only the short date string of the result is stored.
                pvdateTimer = New Date(str_year, CDate(dbRecord(i_A, 0)).Month, CDate(dbRecord(i_A, 0)).Day, Format(CDate(dbRecord(i_A, 3)), "HH"), Format(CDate(dbRecord(i_A, 3)), "mm"), 0)

                '4. 출력정보 취합
                If CInt(pbs_Total_T(0)) > dbRecord(i_A, 1) Then '상
                    ' The reading is below the lower bound. It goes to the over list only when it
                    ' is still above the low threshold, because readings at or below that
                    ' threshold are listed by the separate check further down.
                    pvi_Taget_R(0) = pvi_Taget_R(0) + 1
                    If CInt(userDataSet(16)) >= dbRecord(i_A, 1) Then
                        '임계정보
                        '날짜, 시간, 값
                    Else
                        ' The index test allows entries 0 through 10. Once the count passes 10,
                        ' further readings are neither stored nor counted in i_Over_cnt.
                        If i_Over_cnt <= 10 Then
                            pvs_Over_Date(i_Over_cnt) = pvdateTimer.ToShortDateString
                            pvs_Over_Time(i_Over_cnt) = dbRecord(i_A, 3)
                            pvs_Over_Value(i_Over_cnt) = dbRecord(i_A, 1)
                            i_Over_cnt = i_Over_cnt + 1
                        End If
                    End If
                ElseIf CInt(pbs_Total_T(1)) < dbRecord(i_A, 1) Then '하
                    ' The reading is above the upper bound and is always listed, subject to the
                    ' same cap.
                    pvi_Taget_R(1) = pvi_Taget_R(1) + 1
                    If i_Over_cnt <= 10 Then
                        pvs_Over_Date(i_Over_cnt) = pvdateTimer.ToShortDateString
                        pvs_Over_Time(i_Over_cnt) = dbRecord(i_A, 3)
                        pvs_Over_Value(i_Over_cnt) = dbRecord(i_A, 1)
                        i_Over_cnt = i_Over_cnt + 1
                    End If
                Else
                    ' pvi_Taget_R(2) counts in-target readings, so slots 0 to 2 together add up to
                    ' i_cnt.
                    pvi_Taget_R(2) = pvi_Taget_R(2) + 1
                End If

                ' This check is independent of the band test above, so a low reading is counted in
                ' pvi_Taget_R(0) and also listed here.
                If CInt(userDataSet(16)) >= dbRecord(i_A, 1) Then
                    '저혈당
                    If i_Low_cnt <= 10 Then
                        pvs_Low_Date(i_Low_cnt) = pvdateTimer.ToShortDateString
                        pvs_Low_Time(i_Low_cnt) = dbRecord(i_A, 3)
                        pvs_Low_Value(i_Low_cnt) = dbRecord(i_A, 1)
                    Else
                    End If

                    i_Low_cnt = i_Low_cnt + 1
                End If

            Else
                '2. 마크 사용여부에 따른 결과출력및 요약출력'//////////////////////////////////////////
                '결과 출력
                If Form_meals.is_CS_HI_LO(dbRecord, i_A) = True Then
                    ' This branch, used when userDataSet(19) is not 4000, carries out the same
                    ' computation step by step as the branch above.
                    Continue For
                End If

                '대상기간확인
                If pvdate_show_date(0) > dbRecord(i_A, 0) Or pvdate_show_date(1) < dbRecord(i_A, 0) Then
                    Continue For
                End If

                '최대값 찾기
                dbl_Sum = dbl_Sum + dbRecord(i_A, 1)
                i_cnt = i_cnt + 1

                If dbl_Max <= dbRecord(i_A, 1) Then dbl_Max = dbRecord(i_A, 1)
                If dbl_min >= dbRecord(i_A, 1) Then dbl_min = dbRecord(i_A, 1)

                '마지막 측정의 회복측정을 찾자 ///////////////////////////////////
                If pvdate_Last_Restore_date = dbRecord(i_A, 0) Then
                Else
                    i_date_change_cnt = i_date_change_cnt + 1
                    pvdate_Last_Restore_date = dbRecord(i_A, 0)
                End If


                'Target 차이 계산
                ' /////////////////////////////////////////////////////////////////////////////////////////////////////////////
                If CInt(pbs_Total_T(0)) <= dbRecord(i_A, 1) And CInt(pbs_Total_T(1)) >= dbRecord(i_A, 1) Then
                    i_Target_cnt = i_Target_cnt + 1
                Else

                End If
                str_year = Format(CDate(dbRecord(i_A, 0)), "yyyy")
                pvdateTimer = New Date(str_year, CDate(dbRecord(i_A, 0)).Month, CDate(dbRecord(i_A, 0)).Day, Format(CDate(dbRecord(i_A, 3)), "HH"), Format(CDate(dbRecord(i_A, 3)), "mm"), 0)

                '4. 출력정보 취합
                If CInt(pbs_Total_T(0)) > dbRecord(i_A, 1) Then '상
                    pvi_Taget_R(0) = pvi_Taget_R(0) + 1
                    If CInt(userDataSet(16)) >= dbRecord(i_A, 1) Then
                        '임계정보
                        '날짜, 시간, 값
                    Else
                        If i_Over_cnt <= 10 Then
                            pvs_Over_Date(i_Over_cnt) = pvdateTimer.ToShortDateString
                            pvs_Over_Time(i_Over_cnt) = dbRecord(i_A, 3)
                            pvs_Over_Value(i_Over_cnt) = dbRecord(i_A, 1)
                            i_Over_cnt = i_Over_cnt + 1
                        End If
                    End If
                ElseIf CInt(pbs_Total_T(1)) < dbRecord(i_A, 1) Then '하
                    pvi_Taget_R(1) = pvi_Taget_R(1) + 1
                    If i_Over_cnt <= 10 Then
                        pvs_Over_Date(i_Over_cnt) = pvdateTimer.ToShortDateString
                        pvs_Over_Time(i_Over_cnt) = dbRecord(i_A, 3)
                        pvs_Over_Value(i_Over_cnt) = dbRecord(i_A, 1)
                        i_Over_cnt = i_Over_cnt + 1
                    End If
                Else
                    pvi_Taget_R(2) = pvi_Taget_R(2) + 1
                End If

                If CInt(userDataSet(16)) >= dbRecord(i_A, 1) Then
                    '저혈당
                    If i_Low_cnt <= 10 Then
                        pvs_Low_Date(i_Low_cnt) = pvdateTimer.ToShortDateString
                        pvs_Low_Time(i_Low_cnt) = dbRecord(i_A, 3)
                        pvs_Low_Value(i_Low_cnt) = dbRecord(i_A, 1)
                    Else
                    End If

                    i_Low_cnt = i_Low_cnt + 1
                End If

            End If


        Next
        '////////////////////////////////////////////////////////////
        '기 측정 계산/////////////////////////////////////////Loop End
        '////////////////////////////////////////////////////////////


        'FpSpread2
        '기 측정 계산/////////////////////////////////////////Loop End
        '____________________________________________________________
        '2. 마크 사용여부에 따른 결과출력및 요약출력'//////////////////////////////////////////
        With FpSpread2.ActiveSheet
            If userDataSet(4) = 0 Then
                ' userDataSet(4) = 0 shows mg/dL; any other value divides by 18 for mmol/L (180
                ' mg/dL → 10.00). With no readings in range, i_cnt is 0, and the average, max,
                ' min and the ratios below stay blank.
                .Cells(0, 1).Text = If(i_cnt = 0, "", Format(dbl_Sum / i_cnt, "0"))
                .Cells(1, 1).Text = If(i_cnt = 0, "", CStr(dbl_Max))
                .Cells(2, 1).Text = If(i_cnt = 0, "", CStr(dbl_min))
                ' Shows the number of distinct days, or 0 when there were no readings.
                .Cells(3, 1).Text = If(i_cnt = 0, 0, i_date_change_cnt + 1)
                .Cells(4, 1).Text = i_cnt
            Else
                .Cells(0, 1).Text = If(i_cnt = 0, "", Format(dbl_Sum / i_cnt / 18, "0.00"))
                .Cells(1, 1).Text = If(i_cnt = 0, "", Format(dbl_Max / 18, "0.00"))
                .Cells(2, 1).Text = If(i_cnt = 0, "", Format(dbl_min / 18, "0.00"))
                .Cells(3, 1).Text = If(i_cnt = 0, 0, i_date_change_cnt + 1)
                .Cells(4, 1).Text = i_cnt
            End If

            ' Column 1 goes to pvi_statc slots 0 to 4, column 3 to slots 5 to 9, and column 5 to
            ' slots 10 to 14. The array must already hold at least 15 entries when this runs.
            For i_A = 0 To 4
                pvi_statc(i_A) = .Cells(i_A, 1).Text
            Next

            Console.WriteLine("pvi_statc 설정 " & dbl_Max & (pvi_statc(0)) & (pvi_statc(1)) & (pvi_statc(2)))
            'FpSpread2
            '기 측정 계산/////////////////////////////////////////Loop End
            '____________________________________________________________
            '2. 마크 사용여부에 따른 결과출력및 요약출력'//////////////////////////////////////////

            If userDataSet(4) = 0 Then
                ' Readings per day, for example 12 readings over 4 days gives 3.00. With no
                ' readings this is 0 divided by 1, which gives 0.00.
                .Cells(0, 5).Text = Format(i_cnt / (i_date_change_cnt + 1), "0.00")
                ' In mg/dL the configured ranges and the low threshold are shown as stored.
                .Cells(1, 5).Text = userDataSet(12) & "~" & userDataSet(13)
                .Cells(2, 5).Text = userDataSet(14) & "~" & userDataSet(15)
                .Cells(3, 5).Text = userDataSet(16)
                .Cells(4, 5).Text = ""
            Else
                .Cells(0, 5).Text = Format(i_cnt / (i_date_change_cnt + 1), "0.00")
                ' In mmol/L each limit is divided by 18. For example, 90~180 shows as 5.00~10.00.
                .Cells(1, 5).Text = Format(userDataSet(12) / 18, "0.00") & "~" & Format(userDataSet(13) / 18, "0.00")
                .Cells(2, 5).Text = Format(userDataSet(14) / 18, "0.00") & "~" & Format(userDataSet(15) / 18, "0.00")
                .Cells(3, 5).Text = Format(userDataSet(16) / 18, "0.00")
                .Cells(4, 5).Text = ""
            End If
            For i_A = 0 To 4
                pvi_statc(i_A + 10) = .Cells(i_A, 5).Text
            Next

            ' The minimum as a percent of the maximum, for example min 70 and max 140 gives 50.
            .Cells(0, 3).Text = If(i_cnt = 0, "", Format(dbl_min / dbl_Max * 100, "0"))
            ' The percent of readings in target, for example 9 of 12 gives 75. The next two cells
            ' split i_cnt into in-target and out-of-target counts.
            .Cells(1, 3).Text = If(i_cnt = 0, "", Format(i_Target_cnt / i_cnt * 100, "0"))
            .Cells(2, 3).Text = i_Target_cnt
            .Cells(3, 3).Text = i_cnt - i_Target_cnt
            .Cells(4, 3).Text = i_Low_cnt
            For i_A = 0 To 4
                pvi_statc(i_A + 5) = .Cells(i_A, 3).Text
            Next

        End With

    End Sub

    ''' <summary>
    ''' A left click on the memo column opens frm_Memo for that reading. Header cells and the last
    ''' five rows are ignored.
    ''' </summary>
    Private Sub FpSpread1_CellClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles FpSpread1.CellClick
        Dim memo_Dialog As frm_Memo
        Dim s_spread_memo As String

        If e.Button = Windows.Forms.MouseButtons.Left And e.Column = 5 Then
            ' Cleared first so that a click rejected below leaves no key from an earlier row.
            pbs_spread_Memo = ""

            If (e.ColumnHeader Or e.RowHeader) Then Exit Sub

            With FpSpread1.ActiveSheet
                If e.Row < FpSpread1.ActiveSheet.RowCount - 5 Then
                    If userDataSet(4) = 0 Then
                        ' The key is userDataSet(3), an underscore, the date as yyyyMMdd and the
                        ' time as HHmm from columns 0 and 1, another underscore, the value text,
                        ' and ".dba".
                        s_spread_memo = userDataSet(3) & "_" & Format(CDate(.Cells(e.Row, 0).Value), "yyyyMMdd") & Format(CDate(.Cells(e.Row, 1).Value), "HHmm") & "_" & .Cells(e.Row, 2).Text() & ".dba"
                    Else
                        ' In mmol/L the cell value is converted back to mg/dL and rounded so the
                        ' name matches the mg/dL one. For example, 5.50 gives 99. HI and LO keep their
                        ' text, as in mg/dL.
                        s_spread_memo = userDataSet(3) & "_" & Format(CDate(.Cells(e.Row, 0).Value), "yyyyMMdd") & Format(CDate(.Cells(e.Row, 1).Value), "HHmm") & "_" & If(IsNumeric(.Cells(e.Row, 2).Text), Format((CDbl(.Cells(e.Row, 2).Text) * 18), "0"), .Cells(e.Row, 2).Text) & ".dba"
                    End If

                    ' The key is placed in the shared pbs_spread_Memo before the dialog opens. On
                    ' OK, the text in pbs_spread_M_Str is written back into the cell.
                    pbs_spread_Memo = s_spread_memo
                    ' The row's memo cell is highlighted while the dialog is open and set back to
                    ' white afterwards, whatever the dialog result.
                    .Cells(e.Row, 5).BackColor = Color.GreenYellow
                    memo_Dialog = New frm_Memo()
                    If memo_Dialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
                        .Cells(e.Row, 5).Value = pbs_spread_M_Str
                    End If
                    .Cells(e.Row, 5).BackColor = Color.White
                End If
            End With
        End If
    End Sub

    ''' <summary>
    ''' A date change only starts Timer1. Calling Start on a timer that is already running leaves it
    ''' running.
    ''' </summary>
    Private Sub DTP_Lower_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) '## 2009.01.13 수정 #.

        Timer1.Start()

    End Sub

    ''' <summary>
    ''' The form closes on the first tick that finds pvi_cnt_Step equal to 1. On any other value the
    ''' tick does nothing.
    ''' </summary>
    Private Sub Timer2_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer2.Tick

        If pvi_cnt_Step = 1 Then Me.Close()

    End Sub
End Class
