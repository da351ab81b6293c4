Imports System.IO
Imports System.Text.RegularExpressions
Imports LinkDr20

Public Class FormMainTests

    ''' <summary>The repository's src folder, found upwards from the test assembly.</summary>
    Friend Shared Function SourceFolder() As String
        Dim d As New DirectoryInfo(AppDomain.CurrentDomain.BaseDirectory)
        While Not File.Exists(Path.Combine(d.FullName, "src", "LinkDr20.vbproj"))
            d = d.Parent
        End While
        Return Path.Combine(d.FullName, "src")
    End Function

    <Fact>
    Public Sub GetStr_gives_a_text_for_every_key_the_program_asks_for()
        Dim keys As New SortedSet(Of String)
        For Each f In Directory.GetFiles(SourceFolder(), "*.vb", SearchOption.AllDirectories)
            For Each m As Match In Regex.Matches(File.ReadAllText(f), "GetStr\(""([^""]+)""\)")
                keys.Add(m.Groups(1).Value)
            Next
        Next
        Assert.True(keys.Count >= 62)
        Dim missing = keys.Where(Function(k) String.IsNullOrEmpty(LinkDr20.My.MyProject.Forms.Form_main.GetStr(k))).ToList()
        Assert.Empty(missing)
    End Sub

    <Fact>
    Public Sub Hide_from_hides_the_report_windows_and_shows_the_start_window()
        Dim main = LinkDr20.My.MyProject.Forms.Form_main
        Dim report As New Form()
        report.Show()
        main.Hide()
        main.Hide_from()
        Assert.True(main.Visible)
        Assert.False(report.Visible)
        report.Dispose()
    End Sub

End Class
