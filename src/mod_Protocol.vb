''' <summary>
''' Program-wide state shared by the forms: the chosen member's settings, its readings and the
''' flags that pass between the report windows.
''' </summary>
Public Module mod_Protocol

    ' The program's folder; the member store, the readings files and the memos live in its Data
    ' folder.
    Public pbs_StartPath As String

    ' The chosen member: 0 id, 1 sex, 2 name, 3 readings file base name, 4 unit, 5 default period,
    ' 9 meal times, 10 meal names, 11 meal times as HH:mm, 12-15 targets, 16 low threshold,
    ' 17 summary kind, 19 meter model.
    Public userDataSet(19) As String

    ' The member's readings, newest first: date, value in mg/dL, event code, time, A or M.
    Public dbRecord(5000, 4) As String
    Public pbs_Last_data_cnt As Integer

    ' The target range that the reports use: the lower and the upper bound.
    Public pbs_Total_T(1) As String

    Public pbb_Conn_Device_flag As Boolean
    Public pbb_Member_page_flag As Boolean

    ' The memo file that frm_Memo edits, and the text it returns.
    Public pbs_spread_Memo As String
    Public pbs_spread_M_Str As String

    Public pvi_cnt_Step As Integer

    Public Declare Function SetProcessWorkingSetSize Lib "kernel32" (ByVal hProcess As Integer, ByVal dwMinimumWorkingSetSize As Integer, ByVal dwMaximumWorkingSetSize As Integer) As Integer

    ''' <summary>
    ''' Loads a member's readings file into dbRecord and pbs_Last_data_cnt: one reading a line,
    ''' "date,value,event code,time,A or M", newest first. A missing file gives no readings.
    ''' </summary>
    Public Sub show_Glucose_Data(ByVal path As String)
        ReDim dbRecord(5000, 4)
        pbs_Last_data_cnt = 0
        If Not IO.File.Exists(path) Then Exit Sub
        For Each line As String In IO.File.ReadAllLines(path, System.Text.Encoding.UTF8)
            If line.Trim() = "" Then Continue For
            ' The last row stays empty: it marks the end for show_All_DatePickup.
            If pbs_Last_data_cnt = 5000 Then Exit For
            Dim fields() As String = line.Trim().Split(","c)
            For j As Integer = 0 To Math.Min(fields.Length, 5) - 1
                dbRecord(pbs_Last_data_cnt, j) = fields(j).Trim()
            Next
            pbs_Last_data_cnt += 1
        Next
    End Sub

    ' The member store: one member a line, its userDataSet values separated by tabs.
    Public Function Member_File() As String
        Return pbs_StartPath & "\Data\members.dat"
    End Function

    Public Function Read_Members() As List(Of String())
        Dim members As New List(Of String())
        If IO.File.Exists(Member_File()) Then
            For Each line As String In IO.File.ReadAllLines(Member_File(), System.Text.Encoding.UTF8)
                If line <> "" Then members.Add(line.Split(ControlChars.Tab))
            Next
        End If
        Return members
    End Function

    ''' <summary>Writes a member's values over the line with its id, or adds them as a new line.</summary>
    Public Sub Save_Member(ByVal values() As String)
        Dim members As List(Of String()) = Read_Members()
        Dim i As Integer = members.FindIndex(Function(m) m(0) = values(0))
        If i < 0 Then members.Add(values) Else members(i) = values
        IO.File.WriteAllLines(Member_File(), members.Select(Function(m) String.Join(ControlChars.Tab, m)), System.Text.Encoding.UTF8)
    End Sub

End Module
