Public Class Form_Find_Member
    Inherits System.Windows.Forms.Form
End Class
