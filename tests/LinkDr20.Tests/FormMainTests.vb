Imports System.IO
Imports System.Text.RegularExpressions
Imports LinkDr20

Public Class FormMainTests

    ''' <summary>The repository's src folder, found upwards from the test assembly.</summary>
    Friend Shared Function SourceFolder() As String
        Dim d As New DirectoryInfo(AppDomain.CurrentDomain.BaseDirectory)
        ' This climbs one parent directory at a time. At the drive root d.Parent is Nothing, so a
        ' tree without src\LinkDr20.vbproj ends in a NullReferenceException.
        While Not File.Exists(Path.Combine(d.FullName, "src", "LinkDr20.vbproj"))
            d = d.Parent
        End While
        Return Path.Combine(d.FullName, "src")
    End Function

    <Fact>
    Public Sub GetStr_gives_a_text_for_every_key_the_program_asks_for()
        Dim keys As New SortedSet(Of String)
        For Each f In Directory.GetFiles(SourceFolder(), "*.vb", SearchOption.AllDirectories)
            ' The pattern catches only literal keys, as in GetStr("manual"). A key passed in a
            ' variable is not collected.
            For Each m As Match In Regex.Matches(File.ReadAllText(f), "GetStr\(""([^""]+)""\)")
                keys.Add(m.Groups(1).Value)
            Next
        Next
        ' This lower bound fails the test if the scan found no source files, which would otherwise
        ' leave "missing" trivially empty.
        Assert.True(keys.Count >= 62)
        ' Every key with a null or empty text is gathered first, so one failure names all of them.
        Dim missing = keys.Where(Function(k) String.IsNullOrEmpty(LinkDr20.My.MyProject.Forms.Form_main.GetStr(k))).ToList()
        Assert.Empty(missing)
    End Sub

    <Fact>
    Public Sub Hide_from_hides_the_report_windows_and_shows_the_start_window()
        Dim main = LinkDr20.My.MyProject.Forms.Form_main
        ' A plain Form stands in for a report window. Hide_from must hide it even though it is not
        ' one of the program's forms.
        Dim report As New Form()
        report.Show()
        main.Hide()
        main.Hide_from()
        Assert.True(main.Visible)
        Assert.False(report.Visible)
        report.Dispose()
    End Sub

    <Fact>
    Public Sub Closing_the_log_book_that_Report_opened_shows_the_start_window_again()
        Dim main = LinkDr20.My.MyProject.Forms.Form_main
        main.Show()
        NewMember()
        Save_Member(Member("m1"))
        ' Chooses the member in Report's modal chooser once it shows.
        Using chooser As New Windows.Forms.Timer With {.Interval = 50}
            AddHandler chooser.Tick, Sub()
                                         Dim f = Application.OpenForms.OfType(Of Form_Find_Member)().FirstOrDefault()
                                         If f Is Nothing Then Return
                                         chooser.Stop()
                                         f.ListBox1.SelectedIndex = 0
                                         CallPrivate(f, "Btn_OK_Click", f.Btn_OK, EventArgs.Empty)
                                     End Sub
            chooser.Start()
            ' This returns only after the chooser has closed and the log book is open.
            CallPrivate(main, "Btn_Report_Click", main.Btn_Report, EventArgs.Empty)
        End Using
        Dim report = LinkDr20.My.MyProject.Forms.Form_report_Logbooks
        Assert.True(report.Visible)
        Assert.False(main.Visible)
        report.Close()
        ' Main reappears only once the messages posted by the close are processed, so the loop
        ' pumps them for up to three seconds.
        Dim until = Date.Now.AddSeconds(3)
        While Not main.Visible AndAlso Date.Now < until
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        End While
        Assert.True(main.Visible)
    End Sub

End Class
