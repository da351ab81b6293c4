Imports System.Reflection
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Friend Module Support

    ''' <summary>Runs a form's own method or event handler, as its events would.</summary>
    Friend Function CallPrivate(ByVal target As Object, ByVal name As String, ParamArray args() As Object) As Object
        Dim m = target.GetType().GetMethod(name, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public)
        Try
            Return m.Invoke(target, args)
        Catch ex As TargetInvocationException
            Throw ex.InnerException
        End Try
    End Function

    ''' <summary>Opens a report window for the member as the program does, and builds its period.</summary>
    Friend Function Open(Of T As {Form, New})() As T
        Dim f As New T
        f.Show()
        CallPrivate(f, "Timer1_Tick", f, EventArgs.Empty)
        Return f
    End Function

End Module

''' <summary>A fresh program folder with a Data folder, a member and its readings.</summary>
Friend Module Fixture

    ' Newest first: a HI (601) and a LO (19), one above (250) and one below (65) the 80~180 range.
    Friend ReadOnly Readings As String() = {
        "2026-12-05,120,1,07:10,A",
        "2026-12-05,250,2,09:00,M",
        "2026-12-04,601,0,12:30,A",
        "2026-12-04,65,1,18:00,A",
        "2026-12-03,19,0,21:00,A",
        "2026-12-03,100,1,07:00,A",
        "2026-12-02,180,2,09:30,A",
        "2026-12-01,140,2,14:00,M",
        "2026-12-01,95,1,12:00,A",
        "2026-11-20,150,1,08:00,A"}

    ' id, sex, name, file, unit, period (5 all), -, -, -, meals, names, times, targets, low,
    ' summary, -, meter.
    Friend Function Member(ByVal id As String) As String()
        Return New String() {id, "0", "Kim " & id, id, "0", "5", "", "", "", "3", "Breakfast/Lunch/Dinner",
                             "07:00_12:00_18:00", "80", "120", "80", "180", "70", "0", "", "4000"}
    End Function

    ''' <summary>Points the program at a new folder and makes member "m1" with the readings chosen.</summary>
    Friend Function NewMember(Optional ByVal readings As String() = Nothing) As String
        Dim folder = IO.Path.Combine(IO.Path.GetTempPath(), "linkdr20-" & Guid.NewGuid().ToString("N"))
        IO.Directory.CreateDirectory(IO.Path.Combine(folder, "Data"))
        LinkDr20.pbs_StartPath = folder
        IO.File.WriteAllLines(IO.Path.Combine(folder, "Data", "m1.dba"), If(readings, Fixture.Readings))
        Dim m = Member("m1")
        Set_Member(m)
        LinkDr20.show_Glucose_Data(folder & "\Data\m1.dba")
        Return folder
    End Function

    Friend Function Texts(ByVal sheet As FarPoint.Win.Spread.SheetView, ByVal column As Integer) As String
        Return String.Join(" ", Enumerable.Range(0, sheet.RowCount).Select(Function(r) sheet.Cells(r, column).Text))
    End Function

End Module
