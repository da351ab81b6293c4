' Stand-in for FarPoint Spread, written from what LinkDr20 calls.
' The enumerations, with only the values the program uses (plus a zero default where one is needed).

Namespace FarPoint.Win
    Public Enum VisualStyles
        Off = 0
    End Enum
End Namespace

Namespace FarPoint.Win.Spread.Model
    Public Enum ReferenceStyle
        A1 = 0
        R1C1 = 1
    End Enum

    Public Enum IncludeHeaders
        None = 0
    End Enum
End Namespace

Namespace FarPoint.Win.Spread
    Public Enum CellHorizontalAlignment
        General = 0
        Left = 1
        Center = 2
        Right = 3
    End Enum

    Public Enum CellVerticalAlignment
        General = 0
        Top = 1
        Center = 2
        Bottom = 3
    End Enum

    Public Enum ScrollBarPolicy
        AsNeeded = 0
        Never = 1
    End Enum

    Public Enum PrintHeader
        Show = 0
    End Enum

    Public Enum Centering
        None = 0
        Horizontal = 1
    End Enum

    Public Enum TextFileFlags
        None = 0
        ForceCellDelimiter = 1
    End Enum

    Public Enum VerticalPosition
        Nearest = 0
    End Enum

    Public Enum HorizontalPosition
        Left = 0
    End Enum
End Namespace
