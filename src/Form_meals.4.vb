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

    Private Sub Cmb_Date_Inter_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

        ' Index 5 is "all data"; indexes 0 to 4 are ranges counted back from the first record.
        If Cmb_Date_Inter.SelectedIndex = 5 Then
            Call show_All_DatePickup()

        Else
            Call show_DatePickup()

        End If

        Console.WriteLine("Cmb_Date_Inter_SelectedIndexChanged >> Change_Show_Date")
        Call Change_Show_Date()

        Console.WriteLine("Cmb_Date_Inter_SelectedIndexChanged.DTP_Lower_ValueChanged")

        Timer1.Start()

        Call Table_Change_Size()

    End Sub

    'Cmb_Date_Inter.SelectedIndex  >>見出し>> DTP_Lower & DTP_Uper
    Private Sub show_DatePickup()
        Dim ival As Integer
        Dim dival As DateInterval = DateInterval.Day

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

            ' The upper date comes from the first stored record, with the time fixed at 12:14; the
            ' year is read from the first four characters of the string.
            Dim level As New Date(CInt(dbRecord(0, 0).Substring(0, 4)), CDate(dbRecord(0, 0)).Month, CDate(dbRecord(0, 0)).Day, 12, 14, 0)

            DTP_Upper.Value = level
            ' The lower date is the upper date minus the chosen step, so index 1 goes back 14 days
            ' and index 4 goes back three months.
            DTP_Lower.Value = DateAdd(dival, ival, DTP_Upper.Value)

        Catch ex As Exception

        End Try

    End Sub

    Private Sub show_All_DatePickup()

        Try
            Dim i As Integer

            ' Stops at the first empty row. If row 0 is empty, i is 0 and row -1 throws, so the
            ' pickers stay as they were.
            For i = 0 To 5000
                If dbRecord(i, 0) = "" Then
                    Exit For
                End If
            Next

            DTP_Upper.Value = CDate(dbRecord(0, 0))
            DTP_Lower.Value = CDate(dbRecord(i - 1, 0))

        Catch ex As Exception

        End Try

    End Sub

    Private Sub Label_bt2_Click(ByVal sender As Object, ByVal e As System.EventArgs)

        Me.Close()

        Form_report_Logbooks.Show()

    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Console.WriteLine("Form_meals.Timer1_Tick")

        ' Stopped first so each Start gives exactly one refresh.
        Timer1.Stop()

        Console.WriteLine("Timer1_Tick >> Change_Show_Date")

        Call Change_Show_Date()

        ' Repaints between passes until show_Table1 returns False.
        While show_Table1()

            Call Me.Update()
        End While

        Call Spread2_View()
        Call stati_spread()


        'New logbooks
        If pbb_Conn_Device_flag = True Then

            'Download end fix >> Logbooks Table change
            If CInt(userDataSet(17)) = 0 Then
                Call chart_1_summary()
            Else
                Call Form_report_Logbooks.show_log_table(DTP_Lower.Value, DTP_Upper.Value)
            End If


            ' Cleared so the new logbook data is handled once per download.
            pbb_Conn_Device_flag = False

        End If

    End Sub

    Private Sub DTP_Lower_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Console.WriteLine("DTP_Lower_ValueChanged. DTP_Lower_ValueChanged")
        Timer1.Start()
    End Sub

    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs)

        If pvi_cnt_Step = 1 Then
            Me.Close()
        End If

    End Sub

End Class
