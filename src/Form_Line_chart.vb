''' <summary>
''' The chart window: the trend of the readings with the target range (chart 1) and the target
''' achievement, how many readings lie below, within and above the target range (chart 2). It
''' counts the readings the statistics count: those is_CS_HI_LO leaves in.
''' </summary>
Public Class Form_Line_chart

    ' Chart 1's readings, oldest first, and chart 2's counts: below, within and above the range.
    Friend pvl_Readings As New List(Of KeyValuePair(Of Date, Double))
    Friend pvi_Counts(2) As Integer

    Private Sub Form_Line_chart_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        ' From the Chart button: the member's readings from the oldest to the newest.
        Main_Load()
        If pbs_Last_data_cnt = 0 Then Exit Sub
        show_chart_1(CDate(dbRecord(pbs_Last_data_cnt - 1, 0)), CDate(dbRecord(0, 0)))
        show_chart_2(CDate(dbRecord(pbs_Last_data_cnt - 1, 0)), CDate(dbRecord(0, 0)))
    End Sub

    Private Sub Form_Line_chart_FormClosed(ByVal sender As Object, ByVal e As FormClosedEventArgs) Handles Me.FormClosed
        Form_report_Logbooks.Show()
    End Sub

    Private Sub Btn_Close_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Btn_Close.Click
        Me.Close()
    End Sub

    ''' <summary>The texts and two empty chart areas.</summary>
    Public Sub Main_Load()
        Me.Text = Form_main.GetStr("chart")
        Label1.Text = Form_main.GetStr("chart") & " (" & Unit_Text() & ")"
        Label2.Text = Form_main.GetStr("in_target_range")
        Btn_Close.Text = Form_main.GetStr("log_book")
        PictureBox1.Image = New Bitmap(PictureBox1.Width, PictureBox1.Height)
        PictureBox2.Image = New Bitmap(PictureBox2.Width, PictureBox2.Height)
        pvl_Readings.Clear()
        pvi_Counts = New Integer(2) {}
    End Sub

    Private Function Unit_Text() As String
        Return If(Val(userDataSet(4)) = 0, "mg/dL", "mmol/L")
    End Function

    ' A value in mg/dL as the member's unit shows it.
    Private Function Shown(ByVal value As Double) As String
        Return If(Val(userDataSet(4)) = 0, Format(value, "0"), Format(value / 18, "0.0"))
    End Function

    ''' <summary>Chart 1: the readings dated d1 to d2 as a line over time, over the target range.</summary>
    Public Sub show_chart_1(ByVal d1 As Date, ByVal d2 As Date)
        pvl_Readings = Counted_Readings(d1, d2)
        Dim bmp As New Bitmap(PictureBox1.Width, PictureBox1.Height)
        Dim area As New Rectangle(50, 10, bmp.Width - 60, bmp.Height - 40)
        Dim top As Double = Math.Max(300, If(pvl_Readings.Count > 0, pvl_Readings.Max(Function(r) r.Value), 0))
        Dim span As Double = Math.Max(1, (d2.Date.AddDays(1) - d1.Date).TotalMinutes)
        Dim y = Function(v As Double) CSng(area.Bottom - v / top * area.Height)
        Dim x = Function(t As Date) CSng(area.Left + (t - d1.Date).TotalMinutes / span * area.Width)
        Using g As Graphics = Graphics.FromImage(bmp), f As New Font("Arial", 8)
            g.Clear(Color.White)
            g.FillRectangle(Brushes.Honeydew, area.Left, y(CDbl(pbs_Total_T(1))), area.Width, y(CDbl(pbs_Total_T(0))) - y(CDbl(pbs_Total_T(1))))
            For Each v As Double In {0, CDbl(pbs_Total_T(0)), CDbl(pbs_Total_T(1)), top}
                g.DrawLine(Pens.Gainsboro, area.Left, y(v), area.Right, y(v))
                g.DrawString(Shown(v), f, Brushes.Gray, 2, y(v) - 6)
            Next
            g.DrawString(Format(d1, "yyyy/MM/dd"), f, Brushes.Gray, area.Left, area.Bottom + 4)
            g.DrawString(Format(d2, "yyyy/MM/dd"), f, Brushes.Gray, area.Right - 60, area.Bottom + 4)
            g.DrawRectangle(Pens.Gray, area)
            For k As Integer = 0 To pvl_Readings.Count - 1
                Dim p As New PointF(x(pvl_Readings(k).Key), y(pvl_Readings(k).Value))
                If k > 0 Then g.DrawLine(Pens.SteelBlue, x(pvl_Readings(k - 1).Key), y(pvl_Readings(k - 1).Value), p.X, p.Y)
                g.FillEllipse(Brushes.SteelBlue, p.X - 3, p.Y - 3, 6, 6)
            Next
        End Using
        PictureBox1.Image = bmp
    End Sub

    ''' <summary>Chart 2: how many readings dated d1 to d2 lie below, within and above the target range.</summary>
    Public Sub show_chart_2(ByVal d1 As Date, ByVal d2 As Date)
        pvi_Counts = New Integer(2) {}
        For Each r As KeyValuePair(Of Date, Double) In Counted_Readings(d1, d2)
            If r.Value < CInt(pbs_Total_T(0)) Then
                pvi_Counts(0) += 1
            ElseIf r.Value > CInt(pbs_Total_T(1)) Then
                pvi_Counts(2) += 1
            Else
                pvi_Counts(1) += 1
            End If
        Next
        Dim names() As String = {"< " & Shown(CDbl(pbs_Total_T(0))), Shown(CDbl(pbs_Total_T(0))) & "~" & Shown(CDbl(pbs_Total_T(1))), "> " & Shown(CDbl(pbs_Total_T(1)))}
        Dim colors() As Brush = {Brushes.Orange, Brushes.SeaGreen, Brushes.IndianRed}
        Dim bmp As New Bitmap(PictureBox2.Width, PictureBox2.Height)
        Dim most As Integer = Math.Max(1, pvi_Counts.Max())
        Dim barWidth As Integer = (bmp.Width - 40) \ 3
        Using g As Graphics = Graphics.FromImage(bmp), f As New Font("Arial", 9)
            g.Clear(Color.White)
            For k As Integer = 0 To 2
                Dim h As Integer = CInt(pvi_Counts(k) / most * (bmp.Height - 60))
                Dim left As Integer = 20 + k * barWidth + 10
                g.FillRectangle(colors(k), left, bmp.Height - 30 - h, barWidth - 20, h)
                g.DrawString(CStr(pvi_Counts(k)), f, Brushes.Black, left, bmp.Height - 46 - h)
                g.DrawString(names(k), f, Brushes.Black, left, bmp.Height - 24)
            Next
        End Using
        PictureBox2.Image = bmp
    End Sub

End Class
