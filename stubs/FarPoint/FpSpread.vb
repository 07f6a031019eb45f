' Stands in for FarPoint Spread, the grid of the analysis and time-lock windows, which no package
' registry serves. This file holds the grid control: it draws its first sheet with the column and
' row headers, scrolls, shows the active cell and the selection, raises CellClick and
' CellDoubleClick with the row and column clicked, and saves the sheet as an .xlsx. Only the
' members the program's forms and their designer code use are here.
' The grid draws only the rows in view, straight from the sheet, so a sheet of hundreds of
' thousands of rows shows at once and filling it costs no drawing; a change asks for one repaint,
' which comes when the window next handles its messages. The writing of the .xlsx is handed to
' ClosedXML.

Imports System.ComponentModel
Imports System.Globalization
Imports ClosedXML.Excel

Namespace FarPoint.Win.Spread

    ''' <summary>
    ''' A grid that shows the first of its sheets.
    ''' </summary>
    Public Class FpSpread
        Inherits System.Windows.Forms.Control
        Implements ISupportInitialize

        ''' <summary>
        ''' Raised on a click in a cell, after the cell has become the active one.
        ''' </summary>
        Public Event CellClick(ByVal sender As Object, ByVal e As CellClickEventArgs)

        ''' <summary>
        ''' Raised on a double-click in a cell, after the cell has become the active one.
        ''' </summary>
        Public Event CellDoubleClick(ByVal sender As Object, ByVal e As CellClickEventArgs)

        Private Shared ReadOnly colGridLine As Color = Color.FromArgb(208, 215, 229)
        Private Shared ReadOnly colSelection As Color = Color.FromArgb(190, 210, 240)

        Private ReadOnly colSheets As SheetViewCollection
        Private ReadOnly vsbRows As VScrollBar
        Private ReadOnly hsbColumns As HScrollBar
        Private sbpHorizontal As ScrollBarPolicy = ScrollBarPolicy.AsNeeded
        Private sbpVertical As ScrollBarPolicy = ScrollBarPolicy.AsNeeded
        Private intTopRow As Integer
        Private intLeftColumn As Integer
        Private intRowHeight As Integer
        Private booRepaintAsked As Boolean
        Private booLayoutAsked As Boolean = True
        Private booDragging As Boolean
        Private booCellPressed As Boolean
        Private booLayingOut As Boolean
        Private intAnchorRow As Integer
        Private intAnchorColumn As Integer

        Public Sub New()
            colSheets = New SheetViewCollection(Me)
            vsbRows = New VScrollBar()
            hsbColumns = New HScrollBar()
            vsbRows.Visible = False
            hsbColumns.Visible = False
            intRowHeight = Me.Font.Height + 6
            AddHandler vsbRows.ValueChanged, AddressOf ScrollBar_ValueChanged
            AddHandler hsbColumns.ValueChanged, AddressOf ScrollBar_ValueChanged
            Me.Controls.Add(vsbRows)
            Me.Controls.Add(hsbColumns)
            Me.SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.UserPaint _
                        Or ControlStyles.ResizeRedraw Or ControlStyles.Selectable, True)
            Me.BackColor = SystemColors.Window
            Me.TabStop = True
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            SheetChanged(True)
        End Sub

        Public ReadOnly Property Sheets() As SheetViewCollection
            Get
                Return colSheets
            End Get
        End Property

        Public Property HorizontalScrollBarPolicy() As ScrollBarPolicy
            Get
                Return sbpHorizontal
            End Get
            Set(ByVal value As ScrollBarPolicy)
                sbpHorizontal = value
            End Set
        End Property

        Public Property VerticalScrollBarPolicy() As ScrollBarPolicy
            Get
                Return sbpVertical
            End Get
            Set(ByVal value As ScrollBarPolicy)
                sbpVertical = value
            End Set
        End Property

        ''' <summary>
        ''' Scrolls the first sheet's active cell into view: its row just into view (Nearest) or to
        ''' the middle (Center), its column just into view (Nearest) or to the left edge (Left). Any
        ''' other number counts as Nearest.
        ''' </summary>
        Public Sub ShowActiveCell(ByVal vtpVertical As VerticalPosition, ByVal hzpHorizontal As HorizontalPosition)
            Dim shtSheet As SheetView = ShownSheet()
            If shtSheet Is Nothing OrElse shtSheet.RowCount = 0 OrElse shtSheet.ColumnCount = 0 Then Return
            LayOutGrid()
            Dim intRow As Integer = Math.Min(Math.Max(shtSheet.ActiveRowIndex, 0), shtSheet.RowCount - 1)
            Dim intColumn As Integer = Math.Min(Math.Max(shtSheet.ActiveColumnIndex, 0), shtSheet.ColumnCount - 1)
            Dim intVisibleRows As Integer = VisibleRowCount()
            If vtpVertical = VerticalPosition.Center Then
                intTopRow = intRow - intVisibleRows \ 2
            ElseIf intRow < intTopRow Then
                intTopRow = intRow
            ElseIf intRow >= intTopRow + intVisibleRows Then
                intTopRow = intRow - intVisibleRows + 1
            End If
            If hzpHorizontal = HorizontalPosition.Left OrElse intColumn < intLeftColumn Then
                intLeftColumn = intColumn
            Else
                Do While intLeftColumn < intColumn AndAlso ColumnLeft(shtSheet, intColumn + 1) > ViewArea().Right
                    intLeftColumn += 1
                Loop
            End If
            LayOutGrid()
            Invalidate()
        End Sub

        ''' <summary>
        ''' Writes the first sheet to the stream as an .xlsx workbook: the column header labels in
        ''' row 1 and the cells below, numbers as numbers, a number column in its places of
        ''' decimals, and the columns about as wide as on screen. The stream stays open: the caller
        ''' closes it.
        ''' </summary>
        Public Sub SaveExcel(ByVal stmTarget As System.IO.Stream, ByVal esfFlags As FarPoint.Excel.ExcelSaveFlags)
            Dim shtSheet As SheetView = ShownSheet()
            Using wbkBook As New XLWorkbook()
                Dim strName As String = "Sheet1"
                If shtSheet IsNot Nothing AndAlso Not String.IsNullOrEmpty(shtSheet.SheetName) Then strName = shtSheet.SheetName
                Dim wksSheet As IXLWorksheet = wbkBook.Worksheets.Add(strName)
                If shtSheet IsNot Nothing Then WriteSheet(shtSheet, wksSheet)
                wbkBook.SaveAs(stmTarget)
            End Using
        End Sub

        Private Sub WriteSheet(ByVal shtSheet As SheetView, ByVal wksSheet As IXLWorksheet)
            For intColumn As Integer = 0 To shtSheet.ColumnCount - 1
                Dim colColumn As Column = shtSheet.Columns(intColumn)
                Dim xlcHeader As IXLCell = wksSheet.Cell(1, intColumn + 1)
                xlcHeader.SetValue(Of String)(colColumn.HeaderCell.Text.Replace(vbCrLf, vbLf))
                xlcHeader.Style.Font.Bold = True
                xlcHeader.Style.Alignment.WrapText = True
                wksSheet.Column(intColumn + 1).Width = Math.Max(1.0, colColumn.Width / 7.0)
                Dim nctNumber As Global.FarPoint.Win.Spread.CellType.NumberCellType = TryCast(colColumn.CellType, Global.FarPoint.Win.Spread.CellType.NumberCellType)
                If nctNumber IsNot Nothing AndAlso shtSheet.RowCount > 0 Then
                    Dim strFormat As String = "0"
                    If nctNumber.DecimalPlaces > 0 Then strFormat = "0." & New String("0"c, nctNumber.DecimalPlaces)
                    wksSheet.Range(2, intColumn + 1, shtSheet.RowCount + 1, intColumn + 1).Style.NumberFormat.Format = strFormat
                End If
                For intRow As Integer = 0 To shtSheet.RowCount - 1
                    Dim objValue As Object = shtSheet.GetValue(intRow, intColumn)
                    If objValue Is Nothing Then Continue For
                    Dim xlcCell As IXLCell = wksSheet.Cell(intRow + 2, intColumn + 1)
                    Dim dblNumber As Double
                    If TypeOf objValue Is Boolean Then
                        xlcCell.SetValue(Of Boolean)(CBool(objValue))
                    ElseIf TypeOf objValue Is Date Then
                        xlcCell.SetValue(Of Date)(CDate(objValue))
                    ElseIf (nctNumber IsNot Nothing OrElse Not TypeOf objValue Is String) _
                        AndAlso Global.FarPoint.Win.Spread.CellType.NumberCellType.TryGetNumber(objValue, dblNumber) Then
                        xlcCell.SetValue(Of Double)(dblNumber)
                    Else
                        xlcCell.SetValue(Of String)(Convert.ToString(objValue, CultureInfo.CurrentCulture))
                    End If
                Next
            Next
        End Sub

        ' ---- Keeping the drawing up to date ----

        ''' <summary>
        ''' A sheet tells its grid of each change. However many come before the window next handles
        ''' its messages, they ask for one repaint; a change of size also lays out the scroll bars.
        ''' </summary>
        Friend Sub SheetChanged(ByVal booLayout As Boolean)
            If booLayout Then booLayoutAsked = True
            If Not booRepaintAsked Then
                booRepaintAsked = True
                Invalidate()
            End If
        End Sub

        Private Function ShownSheet() As SheetView
            If colSheets.Count = 0 Then Return Nothing
            Return colSheets(0)
        End Function

        Private Function HeaderHeight(ByVal shtSheet As SheetView) As Integer
            Return CInt(shtSheet.ColumnHeader.Rows(0).Height)
        End Function

        Private Function RowHeaderWidth(ByVal shtSheet As SheetView) As Integer
            Return CInt(shtSheet.RowHeader.Columns.Get(0).Width)
        End Function

        ''' <summary>
        ''' The part of the control left for the sheet beside the scroll bars shown.
        ''' </summary>
        Private Function ViewArea() As Rectangle
            Dim intWidth As Integer = Me.ClientSize.Width
            Dim intHeight As Integer = Me.ClientSize.Height
            If vsbRows.Visible Then intWidth -= vsbRows.Width
            If hsbColumns.Visible Then intHeight -= hsbColumns.Height
            Return New Rectangle(0, 0, Math.Max(intWidth, 0), Math.Max(intHeight, 0))
        End Function

        ''' <summary>
        ''' The rows that fit whole below the column header, at least 1.
        ''' </summary>
        Private Function VisibleRowCount() As Integer
            Dim shtSheet As SheetView = ShownSheet()
            If shtSheet Is Nothing Then Return 1
            Return Math.Max(1, (ViewArea().Height - HeaderHeight(shtSheet)) \ intRowHeight)
        End Function

        ''' <summary>
        ''' The x of a column's left edge as drawn now, from the first column in view.
        ''' </summary>
        Private Function ColumnLeft(ByVal shtSheet As SheetView, ByVal intColumn As Integer) As Integer
            Dim intX As Integer = RowHeaderWidth(shtSheet)
            For intCounter As Integer = intLeftColumn To intColumn - 1
                intX += CInt(shtSheet.Columns(intCounter).Width)
            Next
            Return intX
        End Function

        ''' <summary>
        ''' Shows each scroll bar the rows or columns need and sets its range, keeping the first row
        ''' and column in view inside them.
        ''' </summary>
        Private Sub LayOutGrid()
            booLayoutAsked = False
            intRowHeight = Me.Font.Height + 6
            Dim shtSheet As SheetView = ShownSheet()
            Dim intRows As Integer = 0
            Dim intColumns As Integer = 0
            Dim intContentHeight As Integer = 0
            Dim intContentWidth As Integer = 0
            If shtSheet IsNot Nothing Then
                intRows = shtSheet.RowCount
                intColumns = shtSheet.ColumnCount
                intContentHeight = HeaderHeight(shtSheet) + intRows * intRowHeight
                intContentWidth = RowHeaderWidth(shtSheet)
                For intColumn As Integer = 0 To intColumns - 1
                    intContentWidth += CInt(shtSheet.Columns(intColumn).Width)
                Next
            End If
            Dim booVertical As Boolean = False
            Dim booHorizontal As Boolean = False
            For intPass As Integer = 1 To 2
                booVertical = intContentHeight > Me.ClientSize.Height - If(booHorizontal, hsbColumns.Height, 0)
                booHorizontal = intContentWidth > Me.ClientSize.Width - If(booVertical, vsbRows.Width, 0)
            Next
            vsbRows.SetBounds(Me.ClientSize.Width - vsbRows.Width, 0, vsbRows.Width, Math.Max(0, Me.ClientSize.Height - If(booHorizontal, hsbColumns.Height, 0)))
            hsbColumns.SetBounds(0, Me.ClientSize.Height - hsbColumns.Height, Math.Max(0, Me.ClientSize.Width - If(booVertical, vsbRows.Width, 0)), hsbColumns.Height)
            vsbRows.Visible = booVertical
            hsbColumns.Visible = booHorizontal

            ' The scroll bars report each value they are given; those reports are ignored here.
            Dim intVisibleRows As Integer = VisibleRowCount()
            Dim intTop As Integer = Math.Max(0, Math.Min(intTopRow, intRows - intVisibleRows))
            Dim intLeft As Integer = Math.Max(0, Math.Min(intLeftColumn, intColumns - 1))
            If Not booHorizontal Then intLeft = 0
            booLayingOut = True
            vsbRows.Minimum = 0
            vsbRows.Maximum = Math.Max(0, intRows - 1)
            vsbRows.LargeChange = intVisibleRows
            vsbRows.SmallChange = 1
            vsbRows.Value = intTop
            hsbColumns.Minimum = 0
            hsbColumns.Maximum = Math.Max(0, intColumns - 1)
            hsbColumns.LargeChange = 1
            hsbColumns.SmallChange = 1
            hsbColumns.Value = intLeft
            booLayingOut = False
            intTopRow = intTop
            intLeftColumn = intLeft
        End Sub

        Private Sub ScrollBar_ValueChanged(ByVal sender As Object, ByVal e As EventArgs)
            If booLayingOut Then Return
            If vsbRows.Visible Then intTopRow = vsbRows.Value
            If hsbColumns.Visible Then intLeftColumn = hsbColumns.Value
            Invalidate()
        End Sub

        Protected Overrides Sub OnResize(ByVal e As EventArgs)
            booLayoutAsked = True
            MyBase.OnResize(e)
            Invalidate()
        End Sub

        Protected Overrides Sub OnFontChanged(ByVal e As EventArgs)
            booLayoutAsked = True
            MyBase.OnFontChanged(e)
            Invalidate()
        End Sub

        ' ---- Drawing ----

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            booRepaintAsked = False
            If booLayoutAsked Then LayOutGrid()
            Dim g As Graphics = e.Graphics
            g.Clear(Me.BackColor)
            Dim shtSheet As SheetView = ShownSheet()
            If shtSheet Is Nothing Then Return

            Dim rctView As Rectangle = ViewArea()
            g.SetClip(rctView)
            Dim intHeaderHeight As Integer = HeaderHeight(shtSheet)
            Dim intRowHeaderWidth As Integer = RowHeaderWidth(shtSheet)
            Dim rctActive As Rectangle = Rectangle.Empty

            Using penGrid As New Pen(colGridLine), penHeader As New Pen(SystemColors.ControlDark), _
                  brsHeader As New SolidBrush(SystemColors.Control), brsText As New SolidBrush(SystemColors.WindowText)

                ' The cells and, at the left, their row numbers.
                Dim intY As Integer = intHeaderHeight
                Dim intRow As Integer = intTopRow
                Do While intRow < shtSheet.RowCount AndAlso intY < rctView.Bottom
                    Dim intX As Integer = intRowHeaderWidth
                    Dim intColumn As Integer = intLeftColumn
                    Do While intColumn < shtSheet.ColumnCount AndAlso intX < rctView.Right
                        Dim intWidth As Integer = CInt(shtSheet.Columns(intColumn).Width)
                        Dim rctCell As New Rectangle(intX, intY, intWidth, intRowHeight)
                        PaintCell(g, shtSheet, intRow, intColumn, rctCell, brsText)
                        g.DrawRectangle(penGrid, intX - 1, intY - 1, intWidth, intRowHeight)
                        If intRow = shtSheet.ActiveRowIndex AndAlso intColumn = shtSheet.ActiveColumnIndex Then rctActive = rctCell
                        intX += intWidth
                        intColumn += 1
                    Loop
                    Dim rctNumber As New Rectangle(0, intY, intRowHeaderWidth, intRowHeight)
                    g.FillRectangle(brsHeader, rctNumber)
                    g.DrawRectangle(penHeader, 0, intY - 1, intRowHeaderWidth - 1, intRowHeight)
                    If shtSheet.RowHeader.AutoText = HeaderAutoText.Numbers Then
                        DrawText(g, CStr(intRow + 1), Me.Font, brsText, rctNumber, StringAlignment.Center, StringAlignment.Center, False)
                    End If
                    intY += intRowHeight
                    intRow += 1
                Loop

                ' The active cell's frame.
                If Not rctActive.IsEmpty Then
                    Using penActive As New Pen(SystemColors.Highlight, 2)
                        g.DrawRectangle(penActive, rctActive.X, rctActive.Y, rctActive.Width - 2, rctActive.Height - 2)
                    End Using
                End If

                ' The column labels, and the corner above the row numbers.
                Dim intLabelX As Integer = intRowHeaderWidth
                Dim intLabelColumn As Integer = intLeftColumn
                Do While intLabelColumn < shtSheet.ColumnCount AndAlso intLabelX < rctView.Right
                    Dim colColumn As Column = shtSheet.Columns(intLabelColumn)
                    Dim intWidth As Integer = CInt(colColumn.Width)
                    Dim rctLabel As New Rectangle(intLabelX, 0, intWidth, intHeaderHeight)
                    g.FillRectangle(brsHeader, rctLabel)
                    g.DrawRectangle(penHeader, intLabelX - 1, 0, intWidth, intHeaderHeight - 1)
                    PaintHeaderCell(g, colColumn.HeaderCell, rctLabel)
                    intLabelX += intWidth
                    intLabelColumn += 1
                Loop
                g.FillRectangle(brsHeader, 0, 0, intRowHeaderWidth, intHeaderHeight)
                g.DrawRectangle(penHeader, 0, 0, intRowHeaderWidth - 1, intHeaderHeight - 1)
            End Using
        End Sub

        Private Sub PaintCell(ByVal g As Graphics, ByVal shtSheet As SheetView, ByVal intRow As Integer, ByVal intColumn As Integer, _
                              ByVal rctCell As Rectangle, ByVal brsText As Brush)
            Dim colBack As Color = shtSheet.GetBackColor(intRow, intColumn)
            Dim booSelected As Boolean = shtSheet.IsSelected(intRow, intColumn)
            If booSelected Then
                If colBack.IsEmpty Then
                    colBack = colSelection
                Else
                    colBack = Color.FromArgb((CInt(colBack.R) + colSelection.R) \ 2, (CInt(colBack.G) + colSelection.G) \ 2, (CInt(colBack.B) + colSelection.B) \ 2)
                End If
            End If
            If Not colBack.IsEmpty Then
                Using brsBack As New SolidBrush(colBack)
                    g.FillRectangle(brsBack, rctCell)
                End Using
            End If
            Dim objValue As Object = shtSheet.GetValue(intRow, intColumn)
            If objValue Is Nothing Then Return
            Dim strText As String = shtSheet.GetText(intRow, intColumn)
            Dim stnAcross As StringAlignment
            Select Case shtSheet.GetHorizontalAlignment(intRow, intColumn)
                Case CellHorizontalAlignment.Left
                    stnAcross = StringAlignment.Near
                Case CellHorizontalAlignment.Center
                    stnAcross = StringAlignment.Center
                Case CellHorizontalAlignment.Right
                    stnAcross = StringAlignment.Far
                Case Else
                    Dim dblNumber As Double
                    If Not TypeOf objValue Is String AndAlso Global.FarPoint.Win.Spread.CellType.NumberCellType.TryGetNumber(objValue, dblNumber) Then
                        stnAcross = StringAlignment.Far
                    Else
                        stnAcross = StringAlignment.Near
                    End If
            End Select
            DrawText(g, strText, Me.Font, brsText, rctCell, stnAcross, DownAlignment(shtSheet.GetVerticalAlignment(intRow, intColumn)), False)
        End Sub

        Private Sub PaintHeaderCell(ByVal g As Graphics, ByVal hdcCell As HeaderCell, ByVal rctLabel As Rectangle)
            If hdcCell.Border IsNot Nothing Then hdcCell.Border.Paint(g, rctLabel)
            Dim tctType As Global.FarPoint.Win.Spread.CellType.TextCellType = TryCast(hdcCell.CellType, Global.FarPoint.Win.Spread.CellType.TextCellType)
            Using brsLabel As New SolidBrush(hdcCell.ForeColor)
                If tctType IsNot Nothing AndAlso tctType.TextOrientation = FarPoint.Win.TextOrientation.RotatedUp Then
                    ' Turned a quarter to the left about the bottom left corner, the cell is as wide
                    ' as it was high; the label starts at the bottom and sits in the middle across.
                    Dim gstState As Drawing2D.GraphicsState = g.Save()
                    g.TranslateTransform(rctLabel.Left, rctLabel.Bottom)
                    g.RotateTransform(-90.0!)
                    DrawText(g, hdcCell.Text, Me.Font, brsLabel, New Rectangle(0, 0, rctLabel.Height, rctLabel.Width), _
                             StringAlignment.Near, StringAlignment.Center, True)
                    g.Restore(gstState)
                Else
                    DrawText(g, hdcCell.Text, Me.Font, brsLabel, rctLabel, StringAlignment.Center, DownAlignment(hdcCell.VerticalAlignment), True)
                End If
            End Using
        End Sub

        Private Shared Function DownAlignment(ByVal cvaAlignment As CellVerticalAlignment) As StringAlignment
            If cvaAlignment = CellVerticalAlignment.Bottom Then Return StringAlignment.Far
            Return StringAlignment.Center
        End Function

        Private Shared Sub DrawText(ByVal g As Graphics, ByVal strText As String, ByVal fntText As Font, ByVal brsText As Brush, ByVal rctArea As Rectangle, _
                                    ByVal stnAcross As StringAlignment, ByVal stnDown As StringAlignment, ByVal booWrap As Boolean)
            If String.IsNullOrEmpty(strText) Then Return
            Using sfmFormat As New StringFormat()
                sfmFormat.Alignment = stnAcross
                sfmFormat.LineAlignment = stnDown
                sfmFormat.Trimming = StringTrimming.Character
                If Not booWrap Then sfmFormat.FormatFlags = StringFormatFlags.NoWrap
                Dim rctText As New RectangleF(rctArea.X + 2, rctArea.Y + 1, Math.Max(0, rctArea.Width - 4), Math.Max(0, rctArea.Height - 2))
                g.DrawString(strText, fntText, brsText, rctText, sfmFormat)
            End Using
        End Sub

        ' ---- Mouse and keys ----

        ''' <summary>
        ''' The cell under a point, as row and column; False over the headers or past the cells.
        ''' </summary>
        Private Function HitCell(ByVal ptPoint As Point, ByRef intRow As Integer, ByRef intColumn As Integer) As Boolean
            Dim shtSheet As SheetView = ShownSheet()
            If shtSheet Is Nothing OrElse Not ViewArea().Contains(ptPoint) Then Return False
            Dim intHeaderHeight As Integer = HeaderHeight(shtSheet)
            If ptPoint.Y < intHeaderHeight OrElse ptPoint.X < RowHeaderWidth(shtSheet) Then Return False
            intRow = intTopRow + (ptPoint.Y - intHeaderHeight) \ intRowHeight
            If intRow >= shtSheet.RowCount Then Return False
            Dim intX As Integer = RowHeaderWidth(shtSheet)
            For intCounter As Integer = intLeftColumn To shtSheet.ColumnCount - 1
                intX += CInt(shtSheet.Columns(intCounter).Width)
                If ptPoint.X < intX Then
                    intColumn = intCounter
                    Return True
                End If
            Next
            Return False
        End Function

        Protected Overrides Sub OnMouseDown(ByVal e As MouseEventArgs)
            Me.Focus()
            Dim intRow, intColumn As Integer
            booCellPressed = e.Button = MouseButtons.Left AndAlso HitCell(e.Location, intRow, intColumn)
            If booCellPressed Then
                Dim shtSheet As SheetView = ShownSheet()
                shtSheet.ClearSelection()
                shtSheet.SetActiveCell(intRow, intColumn)
                intAnchorRow = intRow
                intAnchorColumn = intColumn
                booDragging = True
            End If
            MyBase.OnMouseDown(e)
        End Sub

        ''' <summary>
        ''' A drag from one cell to another selects the block between them.
        ''' </summary>
        Protected Overrides Sub OnMouseMove(ByVal e As MouseEventArgs)
            Dim intRow, intColumn As Integer
            If booDragging AndAlso HitCell(e.Location, intRow, intColumn) AndAlso (intRow <> intAnchorRow OrElse intColumn <> intAnchorColumn) Then
                ShownSheet().SelectBlock(Rectangle.FromLTRB(Math.Min(intColumn, intAnchorColumn), Math.Min(intRow, intAnchorRow), _
                                                             Math.Max(intColumn, intAnchorColumn) + 1, Math.Max(intRow, intAnchorRow) + 1))
            End If
            MyBase.OnMouseMove(e)
        End Sub

        Protected Overrides Sub OnMouseUp(ByVal e As MouseEventArgs)
            booDragging = False
            MyBase.OnMouseUp(e)
        End Sub

        ''' <summary>
        ''' A click or double-click is reported for the cell the button went down on.
        ''' </summary>
        Protected Overrides Sub OnMouseClick(ByVal e As MouseEventArgs)
            If booCellPressed Then RaiseEvent CellClick(Me, New CellClickEventArgs(intAnchorRow, intAnchorColumn))
            MyBase.OnMouseClick(e)
        End Sub

        Protected Overrides Sub OnMouseDoubleClick(ByVal e As MouseEventArgs)
            If booCellPressed Then RaiseEvent CellDoubleClick(Me, New CellClickEventArgs(intAnchorRow, intAnchorColumn))
            MyBase.OnMouseDoubleClick(e)
        End Sub

        Protected Overrides Sub OnMouseWheel(ByVal e As MouseEventArgs)
            If vsbRows.Visible Then
                Dim intTop As Integer = intTopRow - (e.Delta \ 120) * 3
                vsbRows.Value = Math.Max(0, Math.Min(intTop, vsbRows.Maximum - vsbRows.LargeChange + 1))
            End If
            MyBase.OnMouseWheel(e)
        End Sub

        Protected Overrides Function IsInputKey(ByVal keyData As Keys) As Boolean
            Select Case keyData And Keys.KeyCode
                Case Keys.Up, Keys.Down, Keys.Left, Keys.Right, Keys.PageUp, Keys.PageDown, Keys.Home, Keys.End
                    Return True
            End Select
            Return MyBase.IsInputKey(keyData)
        End Function

        ''' <summary>
        ''' The form's KeyDown handler runs first; a key it leaves unhandled moves the active cell:
        ''' the arrows by one, Page Up and Page Down by a screen, Home and End to the first and last
        ''' column, or with Ctrl to the first and last row.
        ''' </summary>
        Protected Overrides Sub OnKeyDown(ByVal e As KeyEventArgs)
            MyBase.OnKeyDown(e)
            Dim shtSheet As SheetView = ShownSheet()
            If e.Handled OrElse shtSheet Is Nothing OrElse shtSheet.RowCount = 0 OrElse shtSheet.ColumnCount = 0 Then Return
            Dim intRow As Integer = shtSheet.ActiveRowIndex
            Dim intColumn As Integer = shtSheet.ActiveColumnIndex
            Select Case e.KeyCode
                Case Keys.Up : intRow -= 1
                Case Keys.Down : intRow += 1
                Case Keys.Left : intColumn -= 1
                Case Keys.Right : intColumn += 1
                Case Keys.PageUp : intRow -= VisibleRowCount()
                Case Keys.PageDown : intRow += VisibleRowCount()
                Case Keys.Home : If e.Control Then intRow = 0 Else intColumn = 0
                Case Keys.End : If e.Control Then intRow = shtSheet.RowCount - 1 Else intColumn = shtSheet.ColumnCount - 1
                Case Else : Return
            End Select
            shtSheet.ClearSelection()
            shtSheet.SetActiveCell(Math.Max(0, Math.Min(intRow, shtSheet.RowCount - 1)), Math.Max(0, Math.Min(intColumn, shtSheet.ColumnCount - 1)))
            ShowActiveCell(VerticalPosition.Nearest, HorizontalPosition.Nearest)
            e.Handled = True
        End Sub

    End Class

    ''' <summary>
    ''' The sheets of a grid; the grid shows the first.
    ''' </summary>
    Public Class SheetViewCollection

        Private ReadOnly fpsOwner As FpSpread
        Private ReadOnly lstSheets As New List(Of SheetView)

        Friend Sub New(ByVal fpsGrid As FpSpread)
            fpsOwner = fpsGrid
        End Sub

        Default Public ReadOnly Property Item(ByVal intIndex As Integer) As SheetView
            Get
                Return lstSheets(intIndex)
            End Get
        End Property

        Public ReadOnly Property Count() As Integer
            Get
                Return lstSheets.Count
            End Get
        End Property

        Public Sub AddRange(ByVal arrSheets() As SheetView)
            For Each shtSheet As SheetView In arrSheets
                shtSheet.Owner = fpsOwner
                lstSheets.Add(shtSheet)
            Next
            fpsOwner.SheetChanged(True)
        End Sub

    End Class

End Namespace
