Imports FarPoint.Win.Spread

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
    ' 17 summary kind, 19 meter model. Set_Member fills it: 12-16 as numbers, the rest as texts.
    Public userDataSet(19) As Object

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

    ' The chosen member's readings file.
    Public Function Readings_File() As String
        Return pbs_StartPath & "\Data\" & userDataSet(3) & ".dba"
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

    ''' <summary>
    ''' Makes a member's stored values the chosen member's. The targets and the low threshold
    ''' (12-16) become numbers, so the reports compare them as numbers.
    ''' </summary>
    Public Sub Set_Member(ByVal values() As String)
        For i As Integer = 0 To 19
            userDataSet(i) = If(i < values.Length, values(i), "")
            If i >= 12 AndAlso i <= 16 Then userDataSet(i) = Val(userDataSet(i))
        Next
    End Sub

    ''' <summary>The chosen member's values as the member store holds them.</summary>
    Public Function Member_Texts() As String()
        Return Array.ConvertAll(userDataSet, Function(o) CStr(o))
    End Function

    ''' <summary>
    ''' The print settings of both report windows: images(0), the report's graph, heads the page,
    ''' the page number and count foot it, and a preview shows first.
    ''' </summary>
    Public Function Report_PrintInfo(ByVal images() As Image) As PrintInfo
        Dim myPrintInfo As New PrintInfo
        Dim mySmartRules As New SmartPrintRulesCollection


        Dim pm As New PrintMargin
        pm.Top = 50
        pm.Bottom = 10
        pm.Footer = 20
        myPrintInfo.Margin = pm
        With myPrintInfo
            .Centering = FarPoint.Win.Spread.Centering.Horizontal
            ' The order matters: the header's graphic code refers to image index 0, the
            ' report's graph.
            .Images = images
            .Colors = New Color() {Color.Green, Color.Yellow, Color.Gold, Color.Indigo, Color.Brown, Color.White}
            .Header = "/g""0""/r"
            ' /p prints the page number and /pc the page count.
            .Footer = "                                                                                                          /p / /pc"
            .AbortMessage = "Abort Printing?"
            .ShowPrintDialog = True
            .SmartPrintRules = mySmartRules
            .Preview = True
        End With
        Return myPrintInfo
    End Function

    ''' <summary>
    ''' The Manual button of both report windows: on OK from Form_manual, reloads the member's
    ''' readings and rebuilds the period of the window's period list.
    ''' </summary>
    Public Sub Manual_Entry(ByVal Cmb_Date_Inter As ComboBox)
        If Form_manual.ShowDialog() = DialogResult.OK Then
            '혈당.
            show_Glucose_Data(Readings_File())
            ' 초기화 하기. 
            If Cmb_Date_Inter.SelectedIndex = userDataSet(5) Then
                ' Setting SelectedIndex to the value it already has raises no
                ' SelectedIndexChanged, so it is moved to 5 (0 when the member's period is 5) and
                ' back to force the period to reload after a manual entry.
                Cmb_Date_Inter.SelectedIndex = If(CInt(userDataSet(5)) = 5, 0, 5)
                Cmb_Date_Inter.SelectedIndex = userDataSet(5)
            Else
                Cmb_Date_Inter.SelectedIndex = userDataSet(5)
            End If
        End If
    End Sub

    ' The readings dated d1 to d2 that the statistics count, oldest first.
    Public Function Counted_Readings(ByVal d1 As Date, ByVal d2 As Date) As List(Of KeyValuePair(Of Date, Double))
        Dim list As New List(Of KeyValuePair(Of Date, Double))
        For i As Integer = pbs_Last_data_cnt - 1 To 0 Step -1
            If CDate(dbRecord(i, 0)) < d1.Date Or CDate(dbRecord(i, 0)) > d2.Date Then Continue For
            If Form_meals.is_CS_HI_LO(dbRecord, i) Then Continue For
            list.Add(New KeyValuePair(Of Date, Double)(CDate(dbRecord(i, 0)).Add(CDate(dbRecord(i, 3)).TimeOfDay), CDbl(dbRecord(i, 1))))
        Next
        Return list
    End Function

    ''' <summary>
    ''' The readings dated d1 to d2 that the statistics count, as a small line graph, oldest on the
    ''' left, with the target range (pbs_Total_T) as two green lines: a report's print header.
    ''' </summary>
    Public Function Glucose_Graph(ByVal size As Size, ByVal d1 As Date, ByVal d2 As Date) As Bitmap
        Dim values As List(Of Double) = Counted_Readings(d1, d2).Select(Function(r) r.Value).ToList()
        Dim bmp As New Bitmap(size.Width * 2, size.Height * 2)
        Dim top As Double = Math.Max(300, If(values.Count > 0, values.Max(), 0))
        Dim y = Function(v As Double) CSng(bmp.Height - 4 - v / top * (bmp.Height - 8))
        Dim x = Function(k As Integer) CSng(4 + k * (bmp.Width - 8) / Math.Max(1, values.Count - 1))
        Using g As Graphics = Graphics.FromImage(bmp)
            g.Clear(Color.White)
            g.DrawRectangle(Pens.Gray, 0, 0, bmp.Width - 1, bmp.Height - 1)
            g.DrawLine(Pens.Green, 0, y(CDbl(pbs_Total_T(0))), bmp.Width, y(CDbl(pbs_Total_T(0))))
            g.DrawLine(Pens.Green, 0, y(CDbl(pbs_Total_T(1))), bmp.Width, y(CDbl(pbs_Total_T(1))))
            For k As Integer = 0 To values.Count - 1
                If k > 0 Then g.DrawLine(Pens.Blue, x(k - 1), y(values(k - 1)), x(k), y(values(k)))
                g.FillEllipse(Brushes.Blue, x(k) - 2, y(values(k)) - 2, 4, 4)
            Next
        End Using
        Return bmp
    End Function

End Module
