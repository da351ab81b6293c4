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

    Public Sub show_Glucose_Data(ByVal path As String)
    End Sub

End Module
