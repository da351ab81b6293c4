''' <summary>
''' Chooses a member from the member store. OK with a member chosen loads its values into
''' userDataSet and its readings into dbRecord; New registers a member.
''' </summary>
Public Class Form_Find_Member

    Private pvl_Members As List(Of String())

    Private Sub Fill_List()
        pvl_Members = Read_Members()
        ListBox1.Items.Clear()
        For Each m As String() In pvl_Members
            ListBox1.Items.Add(m(0) & "  " & If(m.Length > 2, m(2), ""))
        Next
    End Sub

    Private Sub Form_Find_Member_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Fill_List()
    End Sub

    Private Sub Btn_OK_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Btn_OK.Click
        If ListBox1.SelectedIndex < 0 Then Exit Sub
        Set_Member(pvl_Members(ListBox1.SelectedIndex))
        show_Glucose_Data(Readings_File())
        DialogResult = DialogResult.OK
    End Sub

    Private Sub Btn_New_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Btn_New.Click
        pbb_Member_page_flag = False
        Form_main.parentNameOfInformationForm = ""
        Using f As New Form_infor_Basic
            f.ShowDialog()
        End Using
        Fill_List()
    End Sub

End Class
