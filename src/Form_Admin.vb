Public Class Form_Admin
    Inherits System.Windows.Forms.Form
End Class
