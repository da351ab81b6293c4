''' <summary>
''' The member's information. With pbb_Member_page_flag True it edits the chosen member
''' (userDataSet), otherwise it registers a new one; Save writes the member store. On closing it
''' shows again the report window named in Form_main.parentNameOfInformationForm.
''' </summary>
Public Class Form_infor_Basic

    Private Sub Form_infor_Basic_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Cmb_Sex.Items.AddRange(New Object() {Form_main.GetStr("male"), Form_main.GetStr("female")})
        Cmb_Unit.Items.AddRange(New Object() {"mg/dL", "mmol/L"})
        Cmb_Period.Items.AddRange(New Object() {Form_main.GetStr("last_1_week"), Form_main.GetStr("last_2_weeks"), Form_main.GetStr("last_1_month"), Form_main.GetStr("last_2_months"), Form_main.GetStr("last_3_months"), Form_main.GetStr("all")})
        Cmb_Summary.Items.AddRange(New Object() {Form_main.GetStr("meal_block"), Form_main.GetStr("log_book")})
        Cmb_Meter.Items.AddRange(New Object() {"4000", "3000", "513"})

        ' A new member starts with values the reports can use, for the user to change.
        Dim v() As String = Member_Texts()
        If Not pbb_Member_page_flag Then
            v = New String() {"", "0", "", "", "0", "0", "", "", "", "3", "Breakfast/Lunch/Dinner", "07:00_12:00_18:00", "80", "120", "80", "180", "70", "0", "", "4000"}
        End If
        Txt_ID.ReadOnly = pbb_Member_page_flag
        Txt_ID.Text = v(0)
        Cmb_Sex.SelectedIndex = CInt(Val(v(1)))
        Txt_Name.Text = v(2)
        Txt_File.Text = v(3)
        Cmb_Unit.SelectedIndex = CInt(Val(v(4)))
        Cmb_Period.SelectedIndex = CInt(Val(v(5)))
        Num_Meals.Value = Math.Max(3, Math.Min(5, CInt(Val(v(9)))))
        Txt_Meal_Names.Text = v(10)
        Txt_Meal_Times.Text = v(11)
        Num_Before_Low.Value = CInt(Val(v(12)))
        Num_Before_High.Value = CInt(Val(v(13)))
        Num_After_Low.Value = CInt(Val(v(14)))
        Num_After_High.Value = CInt(Val(v(15)))
        Num_Low.Value = CInt(Val(v(16)))
        Cmb_Summary.SelectedIndex = If(Val(v(17)) = 0, 0, 1)
        Cmb_Meter.SelectedItem = v(19)
    End Sub

    Private Sub Btn_Save_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Btn_Save.Click
        If Txt_ID.Text.Trim() = "" Then Exit Sub
        Dim v(19) As String
        If pbb_Member_page_flag Then v = Member_Texts()
        v(0) = Txt_ID.Text.Trim()
        v(1) = CStr(Cmb_Sex.SelectedIndex)
        v(2) = Txt_Name.Text
        ' The readings file is Data\<v(3)>.dba; it takes the id unless another name is given.
        v(3) = If(Txt_File.Text.Trim() = "", v(0), Txt_File.Text.Trim())
        v(4) = CStr(Cmb_Unit.SelectedIndex)
        v(5) = CStr(Cmb_Period.SelectedIndex)
        v(9) = CStr(Num_Meals.Value)
        v(10) = Txt_Meal_Names.Text
        v(11) = Txt_Meal_Times.Text
        v(12) = CStr(Num_Before_Low.Value)
        v(13) = CStr(Num_Before_High.Value)
        v(14) = CStr(Num_After_Low.Value)
        v(15) = CStr(Num_After_High.Value)
        v(16) = CStr(Num_Low.Value)
        v(17) = CStr(Cmb_Summary.SelectedIndex)
        v(19) = CStr(Cmb_Meter.SelectedItem)
        Save_Member(v)
        If pbb_Member_page_flag Then Set_Member(v)
        DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Form_infor_Basic_FormClosed(ByVal sender As Object, ByVal e As FormClosedEventArgs) Handles Me.FormClosed
        ' The report hid itself; it comes back, and its Cnv_Eng_Korea shows the member's name and
        ' rebuilds its period with the member's values, as after Report.
        Select Case Form_main.parentNameOfInformationForm
            Case "Form_report_Logbooks"
                Form_report_Logbooks.Show()
                Form_report_Logbooks.Cnv_Eng_Korea()
            Case "Form_meals"
                Form_meals.Show()
                Form_meals.Cnv_Eng_Korea()
        End Select
    End Sub

    Private Sub Btn_Cancel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Btn_Cancel.Click
        Me.Close()
    End Sub

End Class
