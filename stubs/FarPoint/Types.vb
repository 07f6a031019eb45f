' Stands in for FarPoint Spread, the grid of the analysis and time-lock windows, which no package
' registry serves. This file holds the small types the grid, its cells and its Excel export take:
' their enumerations, a cell border and the click event arguments. Only the members the program's
' forms set or pass are here. Where a form gives an enumeration value by its number, the member has
' that number.

Namespace FarPoint.Win

    ''' <summary>
    ''' How a bevel border shades its sides. Raised draws the left and top sides in the highlight
    ''' colour and the right and bottom sides in the shadow colour.
    ''' </summary>
    Public Enum BevelBorderType
        Raised
    End Enum

    ''' <summary>
    ''' The direction of the text in a cell. The time-lock grid turns the labels of its narrow force
    ''' and TTL header cells to read upwards.
    ''' </summary>
    Public Enum TextOrientation
        Horizontal = 0
        RotatedUp = 3
    End Enum

    ''' <summary>
    ''' A border drawn on the chosen sides of a cell, in a highlight and a shadow colour.
    ''' </summary>
    Public Class BevelBorder

        Friend ReadOnly BorderType As BevelBorderType
        Friend ReadOnly HighlightColor As Color
        Friend ReadOnly ShadowColor As Color
        Friend ReadOnly LineWidth As Integer
        Friend ReadOnly DrawLeft As Boolean
        Friend ReadOnly DrawTop As Boolean
        Friend ReadOnly DrawRight As Boolean
        Friend ReadOnly DrawBottom As Boolean

        Public Sub New(ByVal bbtType As BevelBorderType, ByVal colHighlight As Color, ByVal colShadow As Color, ByVal intWidth As Integer, _
                       ByVal booLeft As Boolean, ByVal booTop As Boolean, ByVal booRight As Boolean, ByVal booBottom As Boolean)
            BorderType = bbtType
            HighlightColor = colHighlight
            ShadowColor = colShadow
            LineWidth = intWidth
            DrawLeft = booLeft
            DrawTop = booTop
            DrawRight = booRight
            DrawBottom = booBottom
        End Sub

        ''' <summary>
        ''' Draws the chosen sides just inside the rectangle.
        ''' </summary>
        Friend Sub Paint(ByVal g As Graphics, ByVal rctCell As Rectangle)
            If LineWidth <= 0 Then Return
            Using penHighlight As New Pen(HighlightColor, LineWidth), penShadow As New Pen(ShadowColor, LineWidth)
                Dim intInset As Integer = LineWidth \ 2
                Dim intLeft As Integer = rctCell.Left + intInset
                Dim intTop As Integer = rctCell.Top + intInset
                Dim intRight As Integer = rctCell.Right - 1 - intInset
                Dim intBottom As Integer = rctCell.Bottom - 1 - intInset
                If DrawLeft Then g.DrawLine(penHighlight, intLeft, intTop, intLeft, intBottom)
                If DrawTop Then g.DrawLine(penHighlight, intLeft, intTop, intRight, intTop)
                If DrawRight Then g.DrawLine(penShadow, intRight, intTop, intRight, intBottom)
                If DrawBottom Then g.DrawLine(penShadow, intLeft, intBottom, intRight, intBottom)
            End Using
        End Sub

    End Class

End Namespace

Namespace FarPoint.Win.Spread

    ''' <summary>
    ''' Where a cell's text sits across the cell. General puts numbers to the right and text to
    ''' the left.
    ''' </summary>
    Public Enum CellHorizontalAlignment
        General
        Left
        Center
        Right
    End Enum

    ''' <summary>
    ''' Where a cell's text sits down the cell.
    ''' </summary>
    Public Enum CellVerticalAlignment
        Center
        Bottom
    End Enum

    ''' <summary>
    ''' What the user may do with a sheet. The grid never edits a cell, so every sheet is read-only.
    ''' </summary>
    Public Enum OperationMode
        [ReadOnly]
    End Enum

    ''' <summary>
    ''' When a scroll bar shows: only when the rows or the columns do not fit.
    ''' </summary>
    Public Enum ScrollBarPolicy
        AsNeeded
    End Enum

    ''' <summary>
    ''' What a clipboard copy takes besides the selected cells. All puts the column header labels on
    ''' a first line.
    ''' </summary>
    Public Enum ClipboardCopyOptions
        None = 0
        All = 1
    End Enum

    ''' <summary>
    ''' What the row header shows: the row numbers counted from 1, or nothing.
    ''' </summary>
    Public Enum HeaderAutoText
        Numbers
        Blank
    End Enum

    ''' <summary>
    ''' Where ShowActiveCell brings the active cell's row: just into view, or to the middle.
    ''' </summary>
    Public Enum VerticalPosition
        Nearest = 0
        Center = 1
    End Enum

    ''' <summary>
    ''' Where ShowActiveCell brings the active cell's column: just into view, or to the left edge.
    ''' </summary>
    Public Enum HorizontalPosition
        Nearest = 0
        Left = 1
    End Enum

    ''' <summary>
    ''' The row and column of the cell clicked, counted from 0.
    ''' </summary>
    Public Class CellClickEventArgs
        Inherits EventArgs

        Private ReadOnly intRow As Integer
        Private ReadOnly intColumn As Integer

        Public Sub New(ByVal intClickedRow As Integer, ByVal intClickedColumn As Integer)
            intRow = intClickedRow
            intColumn = intClickedColumn
        End Sub

        Public ReadOnly Property Row() As Integer
            Get
                Return intRow
            End Get
        End Property

        Public ReadOnly Property Column() As Integer
            Get
                Return intColumn
            End Get
        End Property

    End Class

End Namespace

Namespace FarPoint.Win.Spread.Model

    ''' <summary>
    ''' How cells are named. The column headers show letters (A, B, ... Z, AA) under A1 and
    ''' numbers under R1C1 when no label has been set.
    ''' </summary>
    Public Enum ReferenceStyle
        A1
        R1C1
    End Enum

End Namespace

Namespace FarPoint.Excel

    ''' <summary>
    ''' How SaveExcel writes. The grid writes one kind of file, an .xlsx of the values with no
    ''' formulas and no filter, so each flag asks for what it does anyway.
    ''' </summary>
    <Flags()> _
    Public Enum ExcelSaveFlags
        NoFormulas = 1
        SaveAsFiltered = 2
        SaveAsViewed = 4
        UseOOXMLFormat = 8
    End Enum

End Namespace
