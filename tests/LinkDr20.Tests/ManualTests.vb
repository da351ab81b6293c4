Imports FarPoint.Win.Spread
Imports LinkDr20

Public Class ManualTests

    Private Shared Function Times(ByVal sheet As SheetView) As String
        Return String.Join(" ", Enumerable.Range(0, sheet.RowCount).Select(Function(r) sheet.Cells(r, 3).Text))
    End Function

    Private Shared Sub Add(ByVal f As Form_manual, ByVal day As Date, ByVal time As String)
        f.DateTimePicker1.Value = day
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
            CallPrivate(f, "Btn_Delete_Click", f.Btn_Delete, EventArgs.Empty)
            Assert.Equal(2, sheet.RowCount)
            sheet.AddSelection(0, 0, 1, 1)
            CallPrivate(f, "Btn_Delete_Click", f.Btn_Delete, EventArgs.Empty)
            Assert.Equal("08:00", Times(sheet))
        End Using
    End Sub

End Class
