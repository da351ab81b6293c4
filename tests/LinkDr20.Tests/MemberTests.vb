Imports LinkDr20

''' <summary>
''' Checks member handling: Form_Find_Member loads a chosen member and its readings into the
''' program-wide userDataSet, dbRecord and pbs_Last_data_cnt. Form_infor_Basic registers or edits a
''' member, depending on pbb_Member_page_flag, and stores the result in the member list. Form_Admin
''' saves a user setting. Each test calls handlers directly through CallPrivate instead of raising
''' events.
''' </summary>
Public Class MemberTests

    ''' <summary>
    ''' Saves members m1 and m2, of which only m1 has a readings file. It then empties dbRecord and
    ''' the count so only a member load can refill them, and runs Load to fill ListBox1.
    ''' </summary>
    Private Shared Function Chooser() As Form_Find_Member
        NewMember()
        Save_Member(Member("m1"))
        Save_Member(Member("m2"))
        ReDim dbRecord(5000, 4)
        pbs_Last_data_cnt = 0
        Dim f As New Form_Find_Member
        CallPrivate(f, "Form_Find_Member_Load", f, EventArgs.Empty)
        Return f
    End Function

    <Fact>
    Public Sub OK_loads_the_chosen_member_and_its_readings()
        Using f = Chooser()
            Assert.Equal(2, f.ListBox1.Items.Count)
            userDataSet(2) = ""
            f.ListBox1.SelectedIndex = 0
            CallPrivate(f, "Btn_OK_Click", f.Btn_OK, EventArgs.Empty)
            Assert.Equal(DialogResult.OK, f.DialogResult)
            Assert.Equal("Kim m1", userDataSet(2))
            Assert.Equal(10, pbs_Last_data_cnt)
            ' Each file line is split on commas into the five columns of its dbRecord row. Row 10,
            ' past the 10 lines, stays empty.
            Assert.Equal({"2026-12-05", "120", "1", "07:10", "A"}, Enumerable.Range(0, 5).Select(Function(j) dbRecord(0, j)))
            Assert.Equal("", dbRecord(10, 0) & "")
        End Using
    End Sub

    <Fact>
    Public Sub OK_with_no_member_chosen_does_nothing()
        Using f = Chooser()
            userDataSet(2) = "before"
            CallPrivate(f, "Btn_OK_Click", f.Btn_OK, EventArgs.Empty)
            ' With no selection the dialog result stays None and userDataSet is left untouched.
            Assert.Equal(DialogResult.None, f.DialogResult)
            Assert.Equal("before", userDataSet(2))
        End Using
    End Sub

    <Fact>
    Public Sub A_member_without_a_readings_file_has_no_readings()
        Using f = Chooser()
            ' Loads m1's readings first, so the checks below prove that choosing m2, which has no
            ' file, clears them.
            show_Glucose_Data(pbs_StartPath & "\Data\m1.dba")
            f.ListBox1.SelectedIndex = 1
            CallPrivate(f, "Btn_OK_Click", f.Btn_OK, EventArgs.Empty)
            Assert.Equal("Kim m2", userDataSet(2))
            Assert.Equal(0, pbs_Last_data_cnt)
            Assert.Equal("", dbRecord(0, 0) & "")
        End Using
    End Sub

    <Fact>
    Public Sub Register_saves_a_new_member_with_values_the_reports_need()
        NewMember()
        ' A False flag selects registering a new member instead of editing.
        pbb_Member_page_flag = False
        LinkDr20.My.MyProject.Forms.Form_main.parentNameOfInformationForm = ""
        Using f As New Form_infor_Basic
            CallPrivate(f, "Form_infor_Basic_Load", f, EventArgs.Empty)
            f.Txt_ID.Text = "new1"
            f.Txt_Name.Text = "Lee"
            CallPrivate(f, "Btn_Save_Click", f.Btn_Save, EventArgs.Empty)
        End Using
        Dim saved = Read_Members().Single()
        ' Id, sex, name and file name follow, then unit "0" and a period of "0". The meal settings
        ' and targets at 9–17 and meter "4000" at 19 are defaults.
        Assert.Equal({"new1", "0", "Lee", "new1", "0", "0"}, saved.Take(6))
        Assert.Equal({"3", "Breakfast/Lunch/Dinner", "07:00_12:00_18:00", "80", "120", "80", "180", "70", "0"}, saved.Skip(9).Take(9))
        Assert.Equal("4000", saved(19))
    End Sub

    <Fact>
    Public Sub Edit_changes_the_chosen_member_and_its_stored_line()
        NewMember()
        Save_Member(Member("m1"))
        ' A True flag loads the current member for editing and makes the id read-only.
        pbb_Member_page_flag = True
        LinkDr20.My.MyProject.Forms.Form_main.parentNameOfInformationForm = ""
        Using f As New Form_infor_Basic
            CallPrivate(f, "Form_infor_Basic_Load", f, EventArgs.Empty)
            Assert.True(f.Txt_ID.ReadOnly)
            Assert.Equal("Kim m1", f.Txt_Name.Text)
            f.Cmb_Unit.SelectedIndex = 1
            f.Num_After_High.Value = 200
            CallPrivate(f, "Btn_Save_Click", f.Btn_Save, EventArgs.Empty)
        End Using
        Assert.Equal("1", userDataSet(4))
        Assert.Equal("200", userDataSet(15))
        Dim saved = Read_Members().Single()
        ' Unit index 1 is stored as "1", and the after-meal high goes to index 15, both in memory
        ' and in the saved line.
        Assert.Equal({"1", "200"}, {saved(4), saved(15)})
    End Sub

    <Fact>
    Public Sub Admin_saves_whether_the_statistics_panel_shows()
        Dim settings = LinkDr20.My.MySettings.Default
        Try
            Using f As New Form_Admin
                CallPrivate(f, "Form_Admin_Load", f, EventArgs.Empty)
                f.Chk_View_Stat.Checked = False
                CallPrivate(f, "Btn_OK_Click", f.Btn_OK, EventArgs.Empty)
            End Using
            ' Reload rereads the stored settings, proving OK saved them. Finally restores True so
            ' later tests see the panel.
            settings.Reload()
            Assert.False(settings.Set_View_Stat)
        Finally
            settings.Set_View_Stat = True
            settings.Save()
        End Try
    End Sub

End Class
