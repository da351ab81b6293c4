Public Class Form_infor_Basic
    Inherits System.Windows.Forms.Form
End Class
