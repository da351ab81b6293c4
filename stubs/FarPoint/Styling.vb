' Stand-in for FarPoint Spread, written from what LinkDr20 calls.
' Designer-only styling types: they just hold what the designer sets on them.
' The painter reads BackColor, ForeColor and Font of the header named styles.
Option Strict On

Imports System.Drawing
Imports System.Windows.Forms

Namespace FarPoint.Win.Spread

    Public Class NamedStyle
        Friend ReadOnly Name As String

        Public Sub New(name As String)
            Me.Name = name
        End Sub

        Public Property BackColor As Color
        Public Property ForeColor As Color
        Public Property Font As Font
        Public Property HorizontalAlignment As CellHorizontalAlignment
        Public Property VerticalAlignment As CellVerticalAlignment
        Public Property NoteIndicatorColor As Color
        Public Property Locked As Boolean
        Public Property Renderer As Object
        Public Property CellType As Object
    End Class

    Public Class NamedStyleCollection
        Private ReadOnly items As New List(Of NamedStyle)

        Public Sub AddRange(styles As NamedStyle())
            If styles IsNot Nothing Then items.AddRange(styles)
        End Sub

        Friend Function Find(name As String) As NamedStyle
            For Each s In items
                If s IsNot Nothing AndAlso String.Equals(s.Name, name, StringComparison.OrdinalIgnoreCase) Then Return s
            Next
            Return Nothing
        End Function
    End Class

    ' The style objects of a sheet (DefaultStyle, SheetCornerStyle, header DefaultStyle ...).
    Public Class StyleInfo
        Public Property NoteIndicatorColor As Color
        Public Property Parent As String
        Public Property HorizontalAlignment As CellHorizontalAlignment
    End Class

    Public Class SpreadSkin
        Public Property Name As String
        Public Property ColumnFooterDefaultStyle As NamedStyle
        Public Property ColumnHeaderDefaultStyle As NamedStyle
        Public Property CornerDefaultStyle As NamedStyle
        Public Property DefaultStyle As NamedStyle
        Public Property RowHeaderDefaultStyle As NamedStyle
        Public Property FocusRenderer As Object
        Public Property InterfaceRenderer As EnhancedInterfaceRenderer
        Public Property ScrollBarRenderer As EnhancedScrollBarRenderer
        Public Property SelectionRenderer As Object
    End Class

    Public Class EnhancedInterfaceRenderer
        Public Property ArrowColorEnabled As Color
        Public Property GrayAreaColor As Color
        Public Property RangeGroupBackgroundColor As Color
        Public Property RangeGroupButtonBorderColor As Color
        Public Property ScrollBoxBackgroundColor As Color
        Public Property SheetTabBorderColor As Color
        Public Property SheetTabLowerActiveColor As Color
        Public Property SheetTabLowerNormalColor As Color
        Public Property SheetTabUpperActiveColor As Color
        Public Property SheetTabUpperNormalColor As Color
        Public Property SplitBarBackgroundColor As Color
        Public Property SplitBarDarkColor As Color
        Public Property SplitBarLightColor As Color
        Public Property SplitBoxBackgroundColor As Color
        Public Property SplitBoxBorderColor As Color
        Public Property TabStripBackgroundColor As Color
        Public Property TabStripButtonBorderColor As Color
        Public Property TabStripButtonLowerActiveColor As Color
        Public Property TabStripButtonLowerNormalColor As Color
        Public Property TabStripButtonLowerPressedColor As Color
        Public Property TabStripButtonUpperActiveColor As Color
        Public Property TabStripButtonUpperNormalColor As Color
        Public Property TabStripButtonUpperPressedColor As Color
        Public Property TabStripButtonFlatStyle As FlatStyle
    End Class

    Public Class EnhancedScrollBarRenderer
        Public Property ArrowColor As Color
        Public Property ArrowHoveredColor As Color
        Public Property ArrowSelectedColor As Color
        Public Property ButtonBackgroundColor As Color
        Public Property ButtonBorderColor As Color
        Public Property ButtonHoveredBackgroundColor As Color
        Public Property ButtonHoveredBorderColor As Color
        Public Property ButtonSelectedBackgroundColor As Color
        Public Property ButtonSelectedBorderColor As Color
        Public Property TrackBarBackgroundColor As Color
        Public Property TrackBarSelectedBackgroundColor As Color
    End Class

    ''' <summary>
    ''' Empty in this stub, so it paints nothing, whereas Spread's EnhancedFocusIndicatorRenderer
    ''' draws the focus indicator around the active cell.
    ''' </summary>
    Public Class EnhancedFocusIndicatorRenderer
    End Class

    ''' <summary>
    ''' Empty in this stub, so it paints nothing, whereas Spread's DefaultSelectionRenderer shades
    ''' the selected cells.
    ''' </summary>
    Public Class DefaultSelectionRenderer
    End Class

    Public Class GradientSelectionRenderer
        Friend ReadOnly Color1 As Color
        Friend ReadOnly Color2 As Color
        Friend ReadOnly Mode As Drawing2D.LinearGradientMode
        Friend ReadOnly Alpha As Integer

        Public Sub New(color1 As Color, color2 As Color, mode As Drawing2D.LinearGradientMode, alpha As Integer)
            Me.Color1 = color1
            Me.Color2 = color2
            Me.Mode = mode
            Me.Alpha = alpha
        End Sub
    End Class

    Public Class FpScrollBarButtonCollection
        Friend ReadOnly Buttons As String

        Public Sub New(buttons As String)
            Me.Buttons = buttons
        End Sub
    End Class

    ' FpSpread.HorizontalScrollBar / VerticalScrollBar: settings only.
    Public Class SpreadScrollBar
        Public Property Buttons As FpScrollBarButtonCollection
        Public Property Name As String
        Public Property Renderer As Object
        Public Property TabIndex As Integer
    End Class

End Namespace

Namespace FarPoint.Win.Spread.CellType

    ''' <summary>
    ''' GeneralCellType and TextCellType are empty here, so they neither format nor edit cell text
    ''' as Spread's cell types do.
    ''' </summary>
    Public Class GeneralCellType
    End Class

    Public Class TextCellType
    End Class

    Public Class EnhancedRowHeaderRenderer
        Public Property Name As String
        Public Property ActiveBackgroundColor As Color
        Public Property NormalGridLineColor As Color
        Public Property SelectedActiveBackgroundColor As Color
        Public Property SelectedBackgroundColor As Color
        Public Property SelectedGridLineColor As Color
        Public Property BackColor As Color
        Public Property ForeColor As Color
        Public Property TextRotationAngle As Double
        Public Property Font As Font
        Public Property RightToLeft As RightToLeft
    End Class

    Public Class EnhancedColumnHeaderRenderer
        Public Property Name As String
        Public Property TextRotationAngle As Double
    End Class

    Public Class EnhancedCornerRenderer
        Public Property ActiveBackgroundColor As Color
        Public Property GridLineColor As Color
        Public Property NormalBackgroundColor As Color
    End Class

End Namespace
