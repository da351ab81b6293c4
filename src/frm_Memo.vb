''' <summary>
''' The memo of one reading: the file named pbs_spread_Memo in the Data folder. OK saves the text
''' there and hands it back in pbs_spread_M_Str.
''' </summary>
Public Class frm_Memo

    Private Function Memo_Path() As String
        Return pbs_StartPath & "\Data\" & pbs_spread_Memo
    End Function

    Private Sub frm_Memo_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Me.Text = Form_main.GetStr("memo")
        If IO.File.Exists(Memo_Path()) Then TextBox1.Text = IO.File.ReadAllText(Memo_Path(), System.Text.Encoding.UTF8)
    End Sub

    Private Sub Btn_OK_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Btn_OK.Click
        IO.File.WriteAllText(Memo_Path(), TextBox1.Text, System.Text.Encoding.UTF8)
        pbs_spread_M_Str = TextBox1.Text
        DialogResult = DialogResult.OK
    End Sub

End Class
