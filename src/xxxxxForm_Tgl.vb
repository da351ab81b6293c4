''' <summary>
''' Subscribes to the base class's Load event with a handler that takes no action.
''' </summary>
Public Class xxxxxForm_Tgl

    Private Sub xxxxxForm_Tgl_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub
End Class
