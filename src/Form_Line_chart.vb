Public Class Form_Line_chart
    Inherits System.Windows.Forms.Form

    Public Sub Main_Load()
    End Sub

    Public Sub show_chart_1(ByVal d1 As Date, ByVal d2 As Date)
    End Sub

    Public Sub show_chart_2(ByVal d1 As Date, ByVal d2 As Date)
    End Sub
End Class
