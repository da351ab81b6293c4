' Drives the meal-period window. A preset in Cmb_Date_Inter or an edit of either date picker sets
' a period, and Timer1 then rebuilds the view after the event: it orders the dates into
' pvdate_show_date, refills the meal table through show_Table1 and lays out the statistics panel.
' State is shared through module-level values such as dbRecord, userDataSet and
' pbb_Conn_Device_flag. The flag, set by conn_Device_Show, makes the next tick also open the chart
' summary or the log book table, once. The menu labels move to other windows, print the sheet with
' a glucose graph or start manual entry, and Stats_Avg appends average, maximum, minimum,
' in-target and count rows beneath the meal table.
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win
Imports FarPoint.Win.Spread
Imports Microsoft.VisualBasic.DateAndTime
Imports Microsoft.VisualBasic.Strings
Imports System.Math
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing
Imports System.Windows.Forms
Imports System.Data.SqlClient

Partial Public Class Form_meals
    Inherits System.Windows.Forms.Form

    Friend WithEvents DTP_Upper As System.Windows.Forms.DateTimePicker
    Friend WithEvents DTP_Lower As System.Windows.Forms.DateTimePicker
    Friend WithEvents Timer1 As System.Windows.Forms.Timer

    Private Sub Cmb_Date_Inter_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmb_Date_Inter.SelectedIndexChanged

        ' Index 5 takes the whole stored record range; the other indexes are fixed spans back from
        ' the first record.
        If Cmb_Date_Inter.SelectedIndex = 5 Then
            Call show_All_DatePickup()

        Else
            Call show_DatePickup()

        End If

        Console.WriteLine("Cmb_Date_Inter_SelectedIndexChanged >> Change_Show_Date")
        ' The pickers were just set, so the ordered period is taken now, before the table is
        ' resized; Timer1 takes it again when it rebuilds.
        Call Change_Show_Date()

        Console.WriteLine("Cmb_Date_Inter_SelectedIndexChanged.DTP_Lower_ValueChanged")

        Timer1.Start()

        Call Table_Change_Size()

    End Sub

    'Cmb_Date_Inter.SelectedIndex  >>見出し>> DTP_Lower & DTP_Uper
    Private Sub show_DatePickup()
        Dim ival As Integer
        Dim dival As DateInterval = DateInterval.Day

        ' Indexes 0 and 1 give 7 and 14 days, and 2 to 4 give 1 to 3 months; any other index
        ' leaves ival at 0, so both pickers get the same date.
        Select Case Cmb_Date_Inter.SelectedIndex

            Case 0
                ival = -7

            Case 1
                ival = -14

            Case 2
                dival = DateInterval.Month
                ival = -1

            Case 3
                dival = DateInterval.Month
                ival = -2

            Case 4
                dival = DateInterval.Month
                ival = -3

        End Select

        Try

            ' The year comes from the first four characters of the first record and the month and
            ' day from its date conversion, with a fixed 12:14 time; an empty or non-date record
            ' throws, and the catch leaves both pickers unchanged.
            Dim upper_date As New Date(CInt(dbRecord(0, 0).Substring(0, 4)), CDate(dbRecord(0, 0)).Month, CDate(dbRecord(0, 0)).Day, 12, 14, 0)

            DTP_Upper.Value = upper_date
            ' Example: index 3 subtracts two months, so an upper date on the 20th gives a lower
            ' date on the 20th two months earlier.
            DTP_Lower.Value = DateAdd(dival, ival, DTP_Upper.Value)

        Catch ex As Exception

        End Try

    End Sub

    Private Sub show_All_DatePickup()

        Try
            Dim i As Integer

            ' Finds the first row whose first column is empty; if no row up to 5000 is empty, the
            ' loop ends with i at 5001 and row 5000 becomes the lower date.
            For i = 0 To 5000
                If dbRecord(i, 0) = "" Then
                    Exit For
                End If
            Next

            DTP_Upper.Value = CDate(dbRecord(0, 0))
            ' If the very first row is empty, i stays 0, the index -1 throws, and the pickers keep
            ' their values.
            DTP_Lower.Value = CDate(dbRecord(i - 1, 0))

        Catch ex As Exception

        End Try

    End Sub

    Private Sub Label_bt2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label_bt2.Click

        Me.Close()

        Form_report_Logbooks.Show()

    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Console.WriteLine("Form_meals.Timer1_Tick")

        ' Stopping first makes each start a single rebuild, so a later picker change or Start
        ' schedules exactly one more tick.
        Timer1.Stop()

        Console.WriteLine("Timer1_Tick >> Change_Show_Date")

        Call Change_Show_Date()

        ' show_Table1 is called again until it returns False, with a repaint after each pass so
        ' the form shows progress between passes.
        While show_Table1()

            Call Me.Update()
        End While

        Call Spread2_View()
        Call stati_spread()


        'New logbooks
        If pbb_Conn_Device_flag = True Then

            'Download end fix >> Logbooks Table change
            If CInt(userDataSet(17)) = 0 Then
                ' A zero in userDataSet(17) picks the chart summary; any other value shows the log
                ' book table, passing the picker values as they stand rather than the ordered
                ' period.
                Call chart_1_summary()
            Else
                Call Form_report_Logbooks.show_log_table(DTP_Lower.Value, DTP_Upper.Value)
            End If


            ' Clearing the flag keeps the summary from reopening on later ticks caused by picker
            ' edits.
            pbb_Conn_Device_flag = False

        End If

    End Sub

    Private Sub DTP_Lower_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Console.WriteLine("DTP_Lower_ValueChanged. DTP_Lower_ValueChanged")
        ' Both pickers share this handler, and it only starts Timer1, so the table is rebuilt on
        ' the tick rather than during the change.
        Timer1.Start()
    End Sub

    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick

        ' The window closes itself once pvi_cnt_Step reaches 1.
        If pvi_cnt_Step = 1 Then
            Me.Close()
        End If

    End Sub

    Private Sub Form_meals_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        ' Upper bounds are zero-based: seven meal-period names and times, the two ends of the
        ' shown period, fifteen statistics slots and eleven high and low entries each.
        ReDim pvdate_T_str(6), pvdate_T_str_Time(6)
        ReDim pvdate_show_date(1)
        ReDim pvi_statc(14)
        ReDim pvs_Over_Date(10), pvs_Over_Time(10), pvs_Over_Value(10)
        ReDim pvs_Low_Date(10), pvs_Low_Time(10), pvs_Low_Value(10)
        Cnv_Eng_Korea()
        ' Wired here, not with Handles: the designer sets the pickers while the form is made,
        ' before it loads, and a build then would run without the arrays above.
        AddHandler DTP_Lower.ValueChanged, AddressOf DTP_Lower_ValueChanged
        AddHandler DTP_Upper.ValueChanged, AddressOf DTP_Lower_ValueChanged
    End Sub

    ' Closing this window closes the chart window that its summary showed, as Windows does with
    ' the forms a form owns; under Mono they would stay open and unseen.
    Private Sub Form_meals_FormClosed(ByVal sender As Object, ByVal e As FormClosedEventArgs) Handles Me.FormClosed
        For Each f As Form In OwnedForms
            f.Close()
        Next
    End Sub

    ' The six menu labels, as the log book's Label_chart_Click does for them, for this window.
    Private Sub Label_chart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label_chart.Click, Lab_table.Click, Lab_Pinter.Click, Lab_infor.Click, Lab_manual.Click, Lab_Summ.Click
        If sender Is Label_chart Then
            Me.Close()
            Form_Line_chart.Show()
        ElseIf sender Is Lab_Pinter Then
            ' The graph is drawn at the picture box's size for the ordered period and handed, with
            ' an image from ImageList2, to the print setup of sheet 0; the window is hidden while
            ' that sheet prints and shown again afterwards.
            PictureBox1.Image = Glucose_Graph(PictureBox1.Size, pvdate_show_date(0), pvdate_show_date(1))
            Me.Hide()
            FpSpread1.ActiveSheet.PrintInfo = Report_PrintInfo(New Image() {PictureBox1.Image, ImageList2.Images(1)})
            FpSpread1.PrintSheet(0)
            Me.Show()
        ElseIf sender Is Lab_infor Then
            Me.Hide()
            ' Tells the information form which window opened it, set before that form is shown.
            Form_main.parentNameOfInformationForm = "Form_meals"
            pbb_Member_page_flag = True
            Form_infor_Basic.Show()
        ElseIf sender Is Lab_manual Then
            Manual_Entry(Cmb_Date_Inter)
        ElseIf sender Is Lab_Summ Then
            ' Makes the same choice as Timer1_Tick; the zero case goes through conn_Device_Show,
            ' which shows the chart summary after the next rebuild.
            If CInt(userDataSet(17)) = 0 Then
                conn_Device_Show(DTP_Lower.Value, DTP_Upper.Value)
            Else
                Form_report_Logbooks.show_log_table(DTP_Lower.Value, DTP_Upper.Value)
            End If
        End If
    End Sub

    Dim pvi_z As Integer
    Dim pvs_Input_event As String
    Dim pvs_meal_event As String

    ' The first three period headers take the meal names that show_Table1 split from
    ' userDataSet(10).
    Private Sub init_Time_Period_Location()
        TBox_Period1_Text = pvdate_T_str(0)
        TBox_Period2_Text = pvdate_T_str(1)
        TBox_Period3_Text = pvdate_T_str(2)
    End Sub

    ' The shown period from this form's pickers, without the time of day and in order.
    Public Sub Change_Show_Date()
        ' Example: if the lower picker is later than the upper one, the two dates are swapped, so
        ' index 0 always holds the earlier day.
        If DTP_Lower.Value <= DTP_Upper.Value Then
            pvdate_show_date(0) = DTP_Lower.Value.Date
            pvdate_show_date(1) = DTP_Upper.Value.Date
        Else
            pvdate_show_date(0) = DTP_Upper.Value.Date
            pvdate_show_date(1) = DTP_Lower.Value.Date
        End If
    End Sub

    ' Equal columns for the meal table, and six for the statistics panel.
    Private Sub Table_Change_Size()
        Dim i As Integer
        With FpSpread1.ActiveSheet
            ' The meal table has three fixed columns plus two for each unit of userDataSet(9);
            ' with 3 that is 9 columns, and a 920-pixel grid gives each (920 - 20) / 9 = 100
            ' pixels.
            For i = 0 To 3 + CInt(userDataSet(9)) * 2 - 1
                .Columns(i).Width = CInt((FpSpread1.Width - 20) / (3 + CInt(userDataSet(9)) * 2))
                .Columns(i).Resizable = False
            Next
        End With
        With FpSpread2.ActiveSheet
            For i = 0 To 5
                .Columns(i).Width = FpSpread2.Width / 6
                ' Columns 0, 2 and 4 are shaded silver, so shading alternates across the six
                ' columns.
                If i Mod 2 = 0 Then .Columns(i).BackColor = Color.Silver
            Next
        End With
    End Sub

    Private Sub Spread2_View()
        With FpSpread2.ActiveSheet
            ' A fixed 5-by-6 grid with no headers, matching the six widths set in
            ' Table_Change_Size.
            .RowCount = 5
            .ColumnCount = 6
            .RowHeaderColumnCount = 0
            .ColumnHeaderRowCount = 0
        End With
    End Sub

    ''' <summary>
    ''' The meal block's summary, the counterpart of the log book's show_log_table: shows the meal
    ''' block for d1 to d2; once Timer1_Tick has built it, the flag has it run chart_1_summary.
    ''' </summary>
    Public Sub conn_Device_Show(ByVal d1 As Date, ByVal d2 As Date)
        pbb_Conn_Device_flag = True
        Me.Show()
        ' Setting the pickers also fires their ValueChanged handler; the explicit Start below
        ' covers the case where neither value changes and no event fires.
        DTP_Lower.Value = d1
        DTP_Upper.Value = d2
        Timer1.Start()
    End Sub

    ' The charts of the pickers' period, in front of this window.
    Private Sub chart_1_summary()
        ' Making this form the owner lets Form_meals_FormClosed close the charts as well;
        ' Main_Load runs after Show and before both charts are drawn for the ordered period.
        Form_Line_chart.Owner = Me
        Form_Line_chart.Show()
        Form_Line_chart.Main_Load()
        Form_Line_chart.show_chart_1(pvdate_show_date(0), pvdate_show_date(1))
        Form_Line_chart.show_chart_2(pvdate_show_date(0), pvdate_show_date(1))
    End Sub

#Region "Stats_Avg"
    Private Sub Stats_Avg()
        Dim MySheet As SheetView
        Dim rowData As Integer, colData As Integer
        ' Each array has eleven slots, one per data column from sheet column 2 on, so the sheet
        ' may hold at most eleven data columns.
        Dim valSum As Double() = New Double(10) {}
        Dim valCnt As Integer()
        Dim valMax As Double() = New Double(10) {}
        Dim valMin As Double() = New Double(10) {}
        Dim tIn_R As Integer()
        valCnt = New Integer(10) {}
        tIn_R = New Integer(10) {}

        MySheet = FpSpread1.ActiveSheet()
        For colData = 0 To 10
            ' Minimums start at 1000 and maximums at 0, so the first reading in that range
            ' replaces both.
            valMin(colData) = 1000
        Next

        For rowData = 0 To MySheet.RowCount - 1
            ' Columns
            For colData = 0 To MySheet.ColumnCount - 3
                ' Blank, HI and LO cells are skipped, so they count toward neither the sum, the
                ' in-target count nor the number of readings.
                If IsNumeric(MySheet.Cells(rowData, colData + 2).Text) Then
                    valSum(colData) += MySheet.Cells(rowData, colData + 2).Value
                    valCnt(colData) += 1
                    If valMax(colData) <= MySheet.Cells(rowData, colData + 2).Value Then
                        valMax(colData) = MySheet.Cells(rowData, colData + 2).Value
                    End If
                    If valMin(colData) >= MySheet.Cells(rowData, colData + 2).Value Then
                        valMin(colData) = MySheet.Cells(rowData, colData + 2).Value
                    End If
                    ' Both target bounds are included. Example: readings 100, 150 and HI with a
                    ' target of 70 to 140 give sum 250, count 2, average 125, maximum 150, minimum
                    ' 100 and one reading in target.
                    If (CInt(pbs_Total_T(0)) <= MySheet.Cells(rowData, colData + 2).Value) And _
                          (CInt(pbs_Total_T(1)) >= MySheet.Cells(rowData, colData + 2).Value) Then
                        tIn_R(colData) = tIn_R(colData) + 1
                    End If
                End If
            Next
            ' 날자 "/"형변환
            Dim transString As String
            ' 변환한 날자를 임시보관.
            Dim tmpDate As Date
            transString = Format(CDate(MySheet.Cells(rowData, 1).Text), "yyyy")
            ' The date in column 1 is rebuilt with a fixed 12:14 time and written back as a short
            ' date string, only for the reading rows before the summary rows exist.
            tmpDate = New Date(transString, CDate(MySheet.Cells(rowData, 1).Text).Month, CDate(MySheet.Cells(rowData, 1).Text).Day, 12, 14, 0)
            MySheet.Cells(rowData, 1).Text = tmpDate.ToShortDateString()
        Next

        With MySheet
            ' Five summary rows go below the readings, and columns 0 and 1 of each are merged to
            ' hold its label.
            .RowCount += 5
            ' Span cell 제목 넣기
            .AddSpanCell(.RowCount - 1, 0, 1, 2)
            .AddSpanCell(.RowCount - 2, 0, 1, 2)
            .AddSpanCell(.RowCount - 3, 0, 1, 2)
            .AddSpanCell(.RowCount - 4, 0, 1, 2)
            .AddSpanCell(.RowCount - 5, 0, 1, 2)

            ' 색깔 바꾸기
            .Rows(.RowCount - 5).BackColor = Color.Gray
            .Rows(.RowCount - 4).BackColor = Color.Gray
            .Rows(.RowCount - 3).BackColor = Color.Gray
            .Rows(.RowCount - 2).BackColor = Color.Gray
            .Rows(.RowCount - 1).BackColor = Color.Gray

            .Rows(.RowCount - 5).ForeColor = Color.White
            .Rows(.RowCount - 4).ForeColor = Color.White
            .Rows(.RowCount - 3).ForeColor = Color.White
            .Rows(.RowCount - 2).ForeColor = Color.White
            .Rows(.RowCount - 1).ForeColor = Color.White

            ' 제목을 넣는다.
            .Cells(.RowCount - 5, 0).Text = Form_main.GetStr("average")
            .Cells(.RowCount - 4, 0).Text = Form_main.GetStr("max")
            .Cells(.RowCount - 3, 0).Text = Form_main.GetStr("min")
            .Cells(.RowCount - 2, 0).Text = Form_main.GetStr("within_target")
            .Cells(.RowCount - 1, 0).Text = Form_main.GetStr("number_of_measures")
            Try
                For colData = 0 To .ColumnCount - 3
                    ' Average, maximum and minimum are written only for columns that had a
                    ' reading, so an empty column shows neither the starting values nor a division
                    ' by zero; in-target and count are always written, as zeros when empty, and
                    ' the "0" format rounds the average to a whole number.
                    If valCnt(colData) <> 0 Then
                        .Cells(.RowCount - 5, colData + 2).Text = Format(valSum(colData) / valCnt(colData), "0")
                        .Cells(.RowCount - 4, colData + 2).Text = CStr(valMax(colData))
                        .Cells(.RowCount - 3, colData + 2).Text = CStr(valMin(colData))
                    End If
                    .Cells(.RowCount - 2, colData + 2).Text = CStr(tIn_R(colData))
                    .Cells(.RowCount - 1, colData + 2).Text = CStr(valCnt(colData))
                Next
            Catch ex As Exception
            End Try
            MySheet = Nothing
        End With
    End Sub
    '/=========== Stats_Avg / End Sub =====================
#End Region
End Class
