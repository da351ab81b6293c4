' Stand-in for FarPoint Spread, written from what LinkDr20 calls.
' Print settings of a sheet, read by SheetPrinter.
Option Strict On

Imports System.Drawing

Namespace FarPoint.Win.Spread

    Public Class PrintInfo
        Public Property Margin As New PrintMargin()
        Public Property Centering As Centering
        ''' <summary>Images that Header/Footer refer to with /g"n".</summary>
        Public Property Images As Image()
        Public Property Colors As Color()
        ''' <summary>Codes: /g"n" image n, /r right-aligned from here on, /p page number, /pc page count.</summary>
        Public Property Header As String
        Public Property Footer As String
        Public Property AbortMessage As String
        Public Property ShowPrintDialog As Boolean
        Public Property Preview As Boolean
        Public Property SmartPrintRules As SmartPrintRulesCollection
        Public Property ShowColumnHeader As PrintHeader
        Public Property ShowRowHeader As PrintHeader
    End Class

    ''' <summary>Page margins in hundredths of an inch. Footer is the footer's distance from the page bottom.</summary>
    Public Class PrintMargin
        Public Property Top As Integer = 50
        Public Property Bottom As Integer = 50
        Public Property Left As Integer = 50
        Public Property Right As Integer = 50
        Public Property Footer As Integer = 20
    End Class

    Public Class SmartPrintRulesCollection
    End Class

End Namespace
