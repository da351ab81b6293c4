''' <summary>
''' The start window. It also serves the other forms: their texts (GetStr), the language and
''' the return from a report window.
''' </summary>
Public Class Form_main

    ' 0 English, 1 Korean.
    Public MyLangIdx As Integer = 0

    ' The form that Form_infor_Basic shows again when it closes.
    Public parentNameOfInformationForm As String

    ' The program's texts, kept apart from the bitmaps of My.Resources, some of which share a key.
    Private Shared ReadOnly pvr_Strings As New Global.System.Resources.ResourceManager("LinkDr20.Strings", GetType(Form_main).Assembly)

    ''' <summary>The text of the current language for a key of the program's string table.</summary>
    Public Function GetStr(ByVal key As String) As String
        Return pvr_Strings.GetString(key)
    End Function

    ''' <summary>Hides the report windows still open and shows this window again.</summary>
    Public Sub Hide_from()
        For Each f As Form In New List(Of Form)(Application.OpenForms.Cast(Of Form)())
            If f IsNot Me Then f.Hide()
        Next
        Me.Show()
    End Sub

    Private Sub Form_main_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        pbs_StartPath = Application.StartupPath
        IO.Directory.CreateDirectory(IO.Path.Combine(pbs_StartPath, "Data"))
        Btn_Report.Text = GetStr("report")
        Btn_Admin.Text = GetStr("admin")
        Btn_Exit.Text = GetStr("_exit")
        Me.Text = GetStr("diabetes_management_software")
    End Sub

    Private Sub Btn_Exit_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Btn_Exit.Click
        Me.Close()
    End Sub

    Private Sub Btn_Report_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Btn_Report.Click
        Dim f_Find_Member As New Form_Find_Member
        If f_Find_Member.ShowDialog() = DialogResult.OK Then
            Me.Hide()
            Form_report_Logbooks.Show()
            Timer_Return.Start()
        End If
    End Sub

    ' The report windows show no Exit, so once the user has closed the last window open, this
    ' window shows again. It stops once this window is back, by itself or by Hide_from.
    Private Sub Timer_Return_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Timer_Return.Tick
        If Not Visible AndAlso Application.OpenForms.Cast(Of Form)().Any(Function(f) f.Visible) Then Exit Sub
        Timer_Return.Stop()
        Me.Show()
    End Sub

    Private Sub Btn_Admin_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Btn_Admin.Click
        Form_Admin.Show()
    End Sub

End Class
