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

End Module
