' Shows the current user's logbook as a spreadsheet for a chosen date period, with side labels
' that act as buttons for the chart, print, information, manual entry and summary views. On load
' the helper arrays are sized and Cnv_Eng_Korea fills every caption from Form_main.GetStr, then
' sets the period combo from userDataSet(5). A change to that combo picks the date-picker mode,
' rebuilds the ordered range in pvdate_show_date through Change_Show_Date and starts Timer1.
' Table_Change_Size sets the screen column widths for the layout chosen by pvi_change_Spread.
' print_viewer widens the columns for paper and then calls Table_Change_Size to put the screen
' widths back.
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType

Partial Public Class Form_report_Logbooks
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Chooses the column layout in Table_Change_Size: 0 gives 3 + 2 * userDataSet(9) equal
    ''' columns, and 1 gives five equal columns plus a wider sixth one.
    ''' </summary>
    Private pvi_change_Spread As Integer            '/ FpSpread를 변경 하여야 하는가?
    ''' <summary>
    ''' Change_Show_Date keeps these in order, so (0) is never later than (1), and both hold whole
    ''' days with the time of day dropped.
    ''' </summary>
    Private pvdate_show_date() As Date              '/ Data Show date   ->array(0) lower, array(1) upper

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
    Friend WithEvents DTP_Upper As System.Windows.Forms.DateTimePicker
    Friend WithEvents DTP_Lower As System.Windows.Forms.DateTimePicker
    Friend WithEvents Cmb_Date_Inter As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label_Sub_Title As System.Windows.Forms.Label
    Friend WithEvents FpSpread1 As FarPoint.Win.Spread.FpSpread
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents FpSpread2 As FarPoint.Win.Spread.FpSpread
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents ImageList2 As System.Windows.Forms.ImageList
    Friend WithEvents Label1 As System.Windows.Forms.Label

    Private Sub Form_report_Logbooks_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        ReDim pvdate_show_date(1)
        ' ReDim without Preserve also clears these arrays, so each load starts them empty, with 15
        ' elements and then 11 elements each.
        ReDim pvi_statc(14)
        ReDim pvs_Over_Date(10), pvs_Over_Time(10), pvs_Over_Value(10)
        ReDim pvs_Low_Date(10), pvs_Low_Time(10), pvs_Low_Value(10)
        Cnv_Eng_Korea()
        ' Wired here, not with Handles: the designer sets the pickers while the form is made,
        ' before it loads, and a build then would run without the arrays above.
        AddHandler DTP_Lower.ValueChanged, AddressOf DTP_Lower_ValueChanged
        ' Both pickers share one handler, so a change at either end of the range is handled the
        ' same way.
        AddHandler DTP_Upper.ValueChanged, AddressOf DTP_Lower_ValueChanged
    End Sub

#Region "Table_Change_Size"
    '/============ Table_Change_SIze / Start Sub ==========
    Private Sub Table_Change_Size()
        Dim i_spr As Integer
        Dim i_start As Integer
        Dim MySheet As SheetView

        ' Any exception in the FpSpread1 sizing, such as the sheet having fewer columns than the
        ' loop expects, is ignored, and FpSpread2 is still sized below.
        Try
            MySheet = FpSpread1.ActiveSheet
            Select Case pvi_change_Spread
                Case 0
                    ' Example: with userDataSet(9) = 2 this loop covers columns 0 to 6. On a
                    ' 720-wide spread each column gets CInt(700 / 7) = 100.
                    For i_start = 0 To 3 + CInt(userDataSet(9)) * 2 - 1
                        ' This falls back to a fixed 80 only when the spread is so narrow that
                        ' CInt((Width - 60) / 9) is 1 or less, which means a width of about 73 or
                        ' less.
                        If CInt((FpSpread1.Width - 60) / 9) <= 1 Then
                            MySheet.Columns(i_start).Width = 80
                            MySheet.Columns(i_start).Resizable = False
                        Else
                            MySheet.Columns(i_start).Width = CInt((FpSpread1.Width - 20) / (3 + CInt(userDataSet(9)) * 2))
                            MySheet.Columns(i_start).Resizable = False
                        End If
                    Next

                Case 1
                    ' Columns 0 to 4 each get one eighth of the width left after a 25 margin.
                    For i_start = 0 To 4
                        If CInt((FpSpread1.Width - 25) / 8) <= 1 Then
                            MySheet.Columns(i_start).Width = 80
                            MySheet.Columns(i_start).Resizable = False
                        Else
                            MySheet.Columns(i_start).Width = CInt((FpSpread1.Width - 25) / 8)
                            MySheet.Columns(i_start).Resizable = False
                        End If
                    Next

                    ' i_start is 5 after the loop, so the Resizable lines below act on the same
                    ' column 5. Example: at width 825 the first five columns take 5 * 100, and
                    ' column 5 takes 825 - 25 - 500 = 300.
                    If CInt((FpSpread1.Width - 25) / 8) * 5 <= 1 Then
                        MySheet.Columns(5).Width = 1
                        MySheet.Columns(i_start).Resizable = False
                    Else
                        MySheet.Columns(5).Width = FpSpread1.Width - 25 - (CInt((FpSpread1.Width - 25) / 8) * 5)
                        MySheet.Columns(i_start).Resizable = False
                    End If
            End Select


            MySheet = Nothing

        Catch ex As Exception

        End Try

        Dim dat_Shee As SheetView
        dat_Shee = FpSpread2.ActiveSheet
        ' FpSpread2 gets six equal columns, and the even ones (0, 2 and 4) are shaded silver to
        ' make alternating bands.
        For i_spr = 0 To 5
            dat_Shee.Columns(i_spr).Width = FpSpread2.Width / 6

            If i_spr Mod 2 = 0 Then
                dat_Shee.Columns(i_spr).BackColor = Color.Silver
            End If
        Next
        dat_Shee = Nothing
    End Sub
    '=================Table_Change_Size/End Sub==============================
#End Region

#Region "Change_Show_Date"
    '/============== Change_Show_Date / Start Sub ============
    Public Sub Change_Show_Date()
        ' The range comes from this form's own pickers when they are visible, and from Form_meals'
        ' pickers when they are not.
        If DTP_Lower.Visible() = True Then
            If DTP_Lower.Value <= DTP_Upper.Value Then
                ' Building a "year/month/day" string and parsing it with CDate drops the time of
                ' day. If the lower picker is later than the upper one, the two values are
                ' swapped.
                pvdate_show_date(0) = CDate(CStr(DTP_Lower.Value.Year) + "/" + CStr(DTP_Lower.Value.Month) + "/" + CStr(DTP_Lower.Value.Day))
                pvdate_show_date(1) = CDate(CStr(DTP_Upper.Value.Year) + "/" + CStr(DTP_Upper.Value.Month) + "/" + CStr(DTP_Upper.Value.Day))
            Else
                pvdate_show_date(1) = CDate(CStr(DTP_Lower.Value.Year) + "/" + CStr(DTP_Lower.Value.Month) + "/" + CStr(DTP_Lower.Value.Day))
                pvdate_show_date(0) = CDate(CStr(DTP_Upper.Value.Year) + "/" + CStr(DTP_Upper.Value.Month) + "/" + CStr(DTP_Upper.Value.Day))
            End If
        Else
            If Form_meals.DTP_Lower.Value <= Form_meals.DTP_Upper.Value Then
                pvdate_show_date(0) = CDate(CStr(Form_meals.DTP_Lower.Value.Year) + "/" + CStr(Form_meals.DTP_Lower.Value.Month) + "/" + CStr(Form_meals.DTP_Lower.Value.Day))
                pvdate_show_date(1) = CDate(CStr(Form_meals.DTP_Upper.Value.Year) + "/" + CStr(Form_meals.DTP_Upper.Value.Month) + "/" + CStr(Form_meals.DTP_Upper.Value.Day))
            Else
                pvdate_show_date(1) = CDate(CStr(Form_meals.DTP_Lower.Value.Year) + "/" + CStr(Form_meals.DTP_Lower.Value.Month) + "/" + CStr(Form_meals.DTP_Lower.Value.Day))
                pvdate_show_date(0) = CDate(CStr(Form_meals.DTP_Upper.Value.Year) + "/" + CStr(Form_meals.DTP_Upper.Value.Month) + "/" + CStr(Form_meals.DTP_Upper.Value.Day))
            End If
        End If
    End Sub
    '/========== Change_Show_Date / End Sub =================
#End Region

#Region "Label_chart_Click"
    ''' <summary>
    ''' A single handler serves six labels and decides what to do by comparing sender against each
    ''' label.
    ''' </summary>
    Private Sub Label_chart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label_chart.Click, Lab_table.Click, Lab_Pinter.Click, Lab_infor.Click, Lab_manual.Click, Lab_Summ.Click
        ' The form closes before the line chart form is shown.
        If sender Is Label_chart Then
            Me.Close()
            Form_Line_chart.Show()

        ElseIf sender Is Lab_table Then
            ' Clicking the table label does nothing.
            Return

        ElseIf sender Is Lab_Pinter Then
            ' Graph_Point_New runs first, and print_viewer then prints and restores the sheet.
            Graph_Point_New()
            print_viewer()

        ElseIf sender Is Lab_infor Then
            ' The form is hidden rather than closed. It records its own name in
            ' Form_main.parentNameOfInformationForm and sets pbb_Member_page_flag before the
            ' information form is shown.
            Me.Hide()
            Form_main.parentNameOfInformationForm = "Form_report_Logbooks"

            pbb_Member_page_flag = True
            Form_infor_Basic.Show()

        ElseIf sender Is Lab_manual Then
            Manual_Entry(Cmb_Date_Inter)
        ElseIf sender Is Lab_Summ Then
            ' When userDataSet(17) is 0, this form closes and Form_meals shows the device data.
            ' Otherwise the log table is shown here. Both branches pass the raw picker values, not
            ' the ordered pvdate_show_date.
            If CInt(userDataSet(17)) = 0 Then
                Me.Close()
                Form_meals.conn_Device_Show(DTP_Lower.Value, DTP_Upper.Value)
            Else
                show_log_table(DTP_Lower.Value, DTP_Upper.Value)
            End If
        End If
    End Sub
#End Region

#Region "print_viewer"
    Private Sub print_viewer()
        Dim i As Integer
        Dim MySheet As SheetView
        MySheet = FpSpread1.ActiveSheet()

        ' 프린터를 위하여 조절한다.
        For i = 0 To MySheet.ColumnCount - 2
            MySheet.Columns(i).Width = 80
        Next
        MySheet.Columns(MySheet.ColumnCount - 1).Width = 300
        If MySheet.Cells(0, MySheet.ColumnCount - 1).Text = "" Then
            MySheet.Cells(0, MySheet.ColumnCount - 1).Text = " "
        End If

        MySheet = Nothing

        ' The print header uses PictureBox1's image and the second image of ImageList2. The form
        ' stays hidden while the sheet prints.
        Dim myPrintInfo As PrintInfo = Report_PrintInfo(New Image() {PictureBox1.Image(), ImageList2.Images(1)})
        Me.Hide()

        FpSpread1.ActiveSheet().PrintInfo = myPrintInfo
        FpSpread1.PrintSheet(0)
        ' Setting the row header count to 1 and calling Table_Change_Size undo the print widths
        ' before the form is shown again.
        FpSpread1.ActiveSheet().RowHeaderColumnCount = 1
        Table_Change_Size()
        Me.Show()
    End Sub
#End Region


#Region "Change_Color__picture"
    Private Sub Label_chart_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Lab_table.MouseEnter, Label_chart.MouseEnter, Lab_Pinter.MouseEnter, Lab_infor.MouseEnter, Lab_manual.MouseEnter, Lab_Summ.MouseEnter, Lab_admin_bt.MouseEnter, Lab_Report_bt.MouseEnter, Lab_help_bt.MouseEnter, Lab_exit_bt.MouseEnter
        sender.ImageIndex = 0
    End Sub

    Private Sub Label_chart_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Lab_table.MouseLeave, Label_chart.MouseLeave, Lab_Pinter.MouseLeave, Lab_infor.MouseLeave, Lab_manual.MouseLeave, Lab_Summ.MouseLeave, Lab_admin_bt.MouseLeave, Lab_Report_bt.MouseLeave, Lab_help_bt.MouseLeave, Lab_exit_bt.MouseLeave
        sender.ImageIndex = 1
    End Sub
#End Region

#Region "Cnv_Eng_Korea"
    Friend Sub Cnv_Eng_Korea()
        Dim name_sex As String

        ' Every caption is looked up by key through Form_main.GetStr, so rerunning this method
        ' refreshes the form for the current language and user.
        Label1.Text = Form_main.GetStr("statistics")

        ' The untranslated "Male" stays when userDataSet(1) is neither 0 nor 1.
        name_sex = "Male"
        If userDataSet(1) = 0 Then
            name_sex = Form_main.GetStr("male")
        ElseIf userDataSet(1) = 1 Then
            name_sex = Form_main.GetStr("female")
        End If

        ' Any error while building the name label is ignored, so the other captions are still set.
        Try
            Lab_Name.Text = "(" & userDataSet(0) & "_" & name_sex & ") " & userDataSet(2)
        Catch ex As Exception

        End Try

        Lab_Report_bt.Text = Form_main.GetStr("report")
        Lab_admin_bt.Text = Form_main.GetStr("admin")
        Lab_help_bt.Text = Form_main.GetStr("help")
        Lab_exit_bt.Text = Form_main.GetStr("_exit")

        Label2.Text = Form_main.GetStr("period")
        ' The six items are cleared and added in a fixed order. Index 5 must stay "all", because
        ' Cmb_Date_Inter_SelectedIndexChanged treats index 5 as the whole period.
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
            ' The regular font is set first and is replaced by the bold Korean font only when
            ' MyLangIdx is 1.
            .Font = New Font("Microsoft Sans Serif", 13.25, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
            If Form_main.MyLangIdx = 1 Then                 '- Korea 사용자 선택언어가 Korea 인 경우 Font 변경
                .Font = New Font("HY헤드라인M", 13.25, FontStyle.Bold, GraphicsUnit.Point, CType(0, Byte))
            End If
            .Text = Form_main.GetStr("diabetes_management_software")  '    Korea 사용자 선택언어의 Text 가져오기
        End With

        ' This raises SelectedIndexChanged only when the index actually changes, and that event
        ' refreshes the date range and starts Timer1.
        Cmb_Date_Inter.SelectedIndex = userDataSet(5)
    End Sub
    '/==================Cnv_Eng_Korea/End Sub==================
#End Region

    Private Sub Lab_exit_bt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Lab_exit_bt.Click
        Me.Close()
        ' The form closes before Form_main.Hide_from is called.
        Form_main.Hide_from()
    End Sub

    Private Sub Lab_admin_bt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Lab_admin_bt.Click
        Form_Admin.Show()
    End Sub

    Private Sub Lab_Report_bt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Lab_Report_bt.Click        'Report 버튼
        Dim f_Find_Member As Form_Find_Member

        f_Find_Member = New Form_Find_Member
        ' The dialog is modal. The captions, including the user name label, are rebuilt only when
        ' it returns OK.
        If f_Find_Member.ShowDialog() = DialogResult.OK Then
            Cnv_Eng_Korea()
        End If
    End Sub

    '/============ Cmb_Date_Inter_SelectedIndexChanged /Start Sub=
    Private Sub Cmb_Date_Inter_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmb_Date_Inter.SelectedIndexChanged
        ' Index 5 is the "all" item and uses the whole-period picker mode. Every other period uses
        ' the normal pickers.
        If Cmb_Date_Inter.SelectedIndex = 5 Then         '전체 이면 
            show_All_DatePickup()

        Else
            show_DatePickup()

        End If
        ' Panel7's visibility follows My.Settings.Set_View_Stat each time the period changes.
        Panel7.Visible = My.Settings.Set_View_Stat
        ' The range is recomputed after the picker mode is set, because Change_Show_Date reads the
        ' pickers of whichever form is active at that moment.
        Change_Show_Date()
        Timer1.Start()
    End Sub
    '=============Cmb_Date_Inter_SelectedIndexChanged/End Subn
End Class
