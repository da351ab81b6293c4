''' <summary>The program settings that the reports read: whether the statistics panel shows.</summary>
Public Class Form_Admin

    Private Sub Form_Admin_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Chk_View_Stat.Text = Form_main.GetStr("statistics")
        ' Starts from the saved value, so reopening shows the last saved choice.
        Chk_View_Stat.Checked = My.Settings.Set_View_Stat
    End Sub

    Private Sub Btn_OK_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Btn_OK.Click
        ' Only OK copies the checkbox into the setting; Cancel closes without it.
        My.Settings.Set_View_Stat = Chk_View_Stat.Checked
        ' Save keeps the change beyond this run of the program.
        My.Settings.Save()
        Me.Close()
    End Sub

    Private Sub Btn_Cancel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Btn_Cancel.Click
        Me.Close()
    End Sub

End Class
