' Stand-in for the outside CoolPrintPreviewDialog, written from what LinkDr20 calls: a print
' preview dialog with a Document (System.Windows.Forms.PrintPreviewDialog does that work).
Public Class CoolPrintPreviewDialog
    Inherits System.Windows.Forms.PrintPreviewDialog
End Class
