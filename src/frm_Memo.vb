Public Class frm_Memo
    Inherits System.Windows.Forms.Form
End Class
