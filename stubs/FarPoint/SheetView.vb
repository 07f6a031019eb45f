' Stands in for FarPoint Spread, the grid of the analysis and time-lock windows, which no package
' registry serves. This file holds the sheet a grid shows: its cells, columns, column and row
' headers, active cell and selection, and the clipboard copy. Only the members the program's forms
' and their designer code use are here. Rows and columns are counted from 0.
' The sheet keeps its values itself, one entry a row that stays empty until a cell of that row is
' written, so a log of hundreds of thousands of rows is held and filled quickly; the FpSpread
' that shows the sheet draws only the rows in view.

Imports System.ComponentModel
Imports System.Text

Namespace FarPoint.Win.Spread

    ''' <summary>
    ''' One sheet of cells with a one-row column header and a one-column row header.
    ''' </summary>
    Public Class SheetView
        Implements ISupportInitialize

        Private ReadOnly lstRows As New List(Of SheetRow)
        Private ReadOnly lstColumns As New List(Of Column)
        Private ReadOnly lstColors As New List(Of Color)
        Private ReadOnly dicColorIndex As New Dictionary(Of Color, Short)
        Private ReadOnly lstSelections As New List(Of Rectangle)
        Private ReadOnly colCells As CellCollection
        Private ReadOnly colColumns As ColumnCollection
        Private ReadOnly colRows As RowCollection
        Private ReadOnly hdrColumnHeader As SheetColumnHeader
        Private ReadOnly hdrRowHeader As SheetRowHeader
        Private strSheetName As String
        Private rfsReferenceStyle As Model.ReferenceStyle
        Private opmOperationMode As OperationMode
        Private intActiveRow As Integer
        Private intActiveColumn As Integer

        ''' <summary>
        ''' The grid that shows this sheet, told of each change so it can draw again.
        ''' </summary>
        Friend Owner As FpSpread

        Public Sub New()
            colCells = New CellCollection(Me)
            colColumns = New ColumnCollection(Me)
            colRows = New RowCollection(Me)
            hdrColumnHeader = New SheetColumnHeader(Me)
            hdrRowHeader = New SheetRowHeader(Me)
            Reset()
        End Sub

        ''' <summary>
        ''' Empties the sheet: no rows, no columns, no colours or selection, headers as new, and the
        ''' active cell at row 0, column 0.
        ''' </summary>
        Public Sub Reset()
            lstRows.Clear()
            lstColumns.Clear()
            lstColors.Clear()
            lstColors.Add(Color.Empty)
            dicColorIndex.Clear()
            lstSelections.Clear()
            hdrColumnHeader.Reset()
            hdrRowHeader.Reset()
            strSheetName = "Sheet1"
            rfsReferenceStyle = Model.ReferenceStyle.A1
            opmOperationMode = OperationMode.ReadOnly
            intActiveRow = 0
            intActiveColumn = 0
            NotifyChanged(True)
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            NotifyChanged(True)
        End Sub

        Public Property SheetName() As String
            Get
                Return strSheetName
            End Get
            Set(ByVal value As String)
                strSheetName = value
            End Set
        End Property

        Public Property ReferenceStyle() As Model.ReferenceStyle
            Get
                Return rfsReferenceStyle
            End Get
            Set(ByVal value As Model.ReferenceStyle)
                rfsReferenceStyle = value
                NotifyChanged(False)
            End Set
        End Property

        Public Property OperationMode() As OperationMode
            Get
                Return opmOperationMode
            End Get
            Set(ByVal value As OperationMode)
                opmOperationMode = value
            End Set
        End Property

        Public ReadOnly Property Cells() As CellCollection
            Get
                Return colCells
            End Get
        End Property

        Public ReadOnly Property Columns() As ColumnCollection
            Get
                Return colColumns
            End Get
        End Property

        Public ReadOnly Property Rows() As RowCollection
            Get
                Return colRows
            End Get
        End Property

        Public ReadOnly Property ColumnHeader() As SheetColumnHeader
            Get
                Return hdrColumnHeader
            End Get
        End Property

        Public ReadOnly Property RowHeader() As SheetRowHeader
            Get
                Return hdrRowHeader
            End Get
        End Property

        ''' <summary>
        ''' The number of rows. A larger count adds empty rows at the end, a smaller one drops the
        ''' last rows with their values.
        ''' </summary>
        Public Property RowCount() As Integer
            Get
                Return lstRows.Count
            End Get
            Set(ByVal value As Integer)
                If value < 0 Then Throw New ArgumentOutOfRangeException("RowCount")
                If value > lstRows.Count Then
                    lstRows.AddRange(New SheetRow(value - lstRows.Count - 1) {})
                ElseIf value < lstRows.Count Then
                    lstRows.RemoveRange(value, lstRows.Count - value)
                End If
                NotifyChanged(True)
            End Set
        End Property

        ''' <summary>
        ''' The number of columns. A larger count adds columns at the end, a smaller one drops the
        ''' last columns with their values.
        ''' </summary>
        Public Property ColumnCount() As Integer
            Get
                Return lstColumns.Count
            End Get
            Set(ByVal value As Integer)
                If value < 0 Then Throw New ArgumentOutOfRangeException("ColumnCount")
                If value > lstColumns.Count Then
                    AddColumns(lstColumns.Count, value - lstColumns.Count)
                ElseIf value < lstColumns.Count Then
                    lstColumns.RemoveRange(value, lstColumns.Count - value)
                    For Each rowData As SheetRow In lstRows
                        If rowData IsNot Nothing Then rowData.Truncate(value)
                    Next
                    NotifyChanged(True)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Inserts intCount empty rows before row intIndex; an index equal to RowCount adds them at
        ''' the end. The rows below move down with their values and colours.
        ''' </summary>
        Public Sub AddRows(ByVal intIndex As Integer, ByVal intCount As Integer)
            If intIndex < 0 OrElse intIndex > lstRows.Count Then Throw New ArgumentOutOfRangeException("intIndex")
            If intCount <= 0 Then Return
            lstRows.InsertRange(intIndex, New SheetRow(intCount - 1) {})
            NotifyChanged(True)
        End Sub

        ''' <summary>
        ''' Removes intCount rows from row intIndex on; rows past the end and a count below 1 are
        ''' left alone. For example, 2000 rows less RemoveRows(990, 1010) leaves 990.
        ''' </summary>
        Public Sub RemoveRows(ByVal intIndex As Integer, ByVal intCount As Integer)
            If intIndex < 0 Then Throw New ArgumentOutOfRangeException("intIndex")
            If intIndex >= lstRows.Count OrElse intCount <= 0 Then Return
            lstRows.RemoveRange(intIndex, Math.Min(intCount, lstRows.Count - intIndex))
            NotifyChanged(True)
        End Sub

        ''' <summary>
        ''' Inserts intCount empty columns before column intIndex; an index equal to ColumnCount adds
        ''' them at the end. The columns to the right move over with their values and settings.
        ''' </summary>
        Public Sub AddColumns(ByVal intIndex As Integer, ByVal intCount As Integer)
            If intIndex < 0 OrElse intIndex > lstColumns.Count Then Throw New ArgumentOutOfRangeException("intIndex")
            If intCount <= 0 Then Return
            For intCounter As Integer = 0 To intCount - 1
                lstColumns.Insert(intIndex, New Column(Me))
            Next
            For Each rowData As SheetRow In lstRows
                If rowData IsNot Nothing Then rowData.InsertColumns(intIndex, intCount)
            Next
            NotifyChanged(True)
        End Sub

        ''' <summary>
        ''' The active cell's row; -1 when there is none.
        ''' </summary>
        Public Property ActiveRowIndex() As Integer
            Get
                Return intActiveRow
            End Get
            Set(ByVal value As Integer)
                intActiveRow = value
                NotifyChanged(False)
            End Set
        End Property

        ''' <summary>
        ''' The active cell's column; -1 when there is none.
        ''' </summary>
        Public Property ActiveColumnIndex() As Integer
            Get
                Return intActiveColumn
            End Get
            Set(ByVal value As Integer)
                intActiveColumn = value
                NotifyChanged(False)
            End Set
        End Property

        ''' <summary>
        ''' Makes the cell the active one. FpSpread.ShowActiveCell then scrolls it into view.
        ''' </summary>
        Public Sub SetActiveCell(ByVal intRow As Integer, ByVal intColumn As Integer)
            intActiveRow = intRow
            intActiveColumn = intColumn
            NotifyChanged(False)
        End Sub

        ''' <summary>
        ''' Adds a block of intRowCount rows by intColumnCount columns from (intRow, intColumn) to the
        ''' selection. A row of -1 takes whole columns, every row of the sheet, and a column of -1
        ''' takes whole rows, so AddSelection(-1, 0, RowCount, ColumnCount) selects the sheet.
        ''' </summary>
        Public Sub AddSelection(ByVal intRow As Integer, ByVal intColumn As Integer, ByVal intRowCount As Integer, ByVal intColumnCount As Integer)
            lstSelections.Add(New Rectangle(intColumn, intRow, intColumnCount, intRowCount))
            NotifyChanged(False)
        End Sub

        Public Sub ClearSelection()
            lstSelections.Clear()
            NotifyChanged(False)
        End Sub

        ''' <summary>
        ''' Puts the selected cells on the clipboard as text, the cells of a row split by tabs and the
        ''' rows by line breaks, each cell as the grid shows it. Several blocks are copied as the
        ''' one block that holds them all; with nothing selected the active cell is copied. With All
        ''' the column header labels come first, on a line of their own, a line break in a label
        ''' turned into a space.
        ''' </summary>
        Public Sub ClipboardCopy(Optional ByVal ccoOptions As ClipboardCopyOptions = ClipboardCopyOptions.None)
            Dim rctBlock As Rectangle = SelectionBounds()
            Dim sbText As New StringBuilder()
            If rctBlock.Width > 0 AndAlso rctBlock.Height > 0 Then
                If ccoOptions = ClipboardCopyOptions.All Then
                    For intColumn As Integer = rctBlock.Left To rctBlock.Right - 1
                        If intColumn > rctBlock.Left Then sbText.Append(vbTab)
                        sbText.Append(hdrColumnHeader.Cells(0, intColumn).Text.Replace(vbCrLf, " ").Replace(vbLf, " "))
                    Next
                    sbText.Append(vbCrLf)
                End If
                For intRow As Integer = rctBlock.Top To rctBlock.Bottom - 1
                    For intColumn As Integer = rctBlock.Left To rctBlock.Right - 1
                        If intColumn > rctBlock.Left Then sbText.Append(vbTab)
                        sbText.Append(GetText(intRow, intColumn))
                    Next
                    sbText.Append(vbCrLf)
                Next
            End If
            If sbText.Length = 0 Then
                Clipboard.Clear()
            Else
                Clipboard.SetText(sbText.ToString())
            End If
        End Sub

        ' ---- Used by the cells, columns and headers of this sheet and by the grid ----

        Friend Sub NotifyChanged(ByVal booLayout As Boolean)
            If Owner IsNot Nothing Then Owner.SheetChanged(booLayout)
        End Sub

        Friend Function GetColumn(ByVal intColumn As Integer) As Column
            If intColumn < 0 OrElse intColumn >= lstColumns.Count Then Throw New ArgumentOutOfRangeException("intColumn")
            Return lstColumns(intColumn)
        End Function

        Friend Function IndexOfColumn(ByVal colColumn As Column) As Integer
            Return lstColumns.IndexOf(colColumn)
        End Function

        ''' <summary>
        ''' The row's entry, made when asked for and missing. Nothing for a row past the end.
        ''' </summary>
        Private Function GetRowData(ByVal intRow As Integer, ByVal intColumn As Integer, ByVal booCreate As Boolean) As SheetRow
            If intRow < 0 OrElse intColumn < 0 OrElse intRow >= lstRows.Count OrElse intColumn >= lstColumns.Count Then Return Nothing
            Dim rowData As SheetRow = lstRows(intRow)
            If rowData Is Nothing AndAlso booCreate Then
                rowData = New SheetRow()
                lstRows(intRow) = rowData
            End If
            Return rowData
        End Function

        Friend Function GetValue(ByVal intRow As Integer, ByVal intColumn As Integer) As Object
            Dim rowData As SheetRow = GetRowData(intRow, intColumn, False)
            If rowData Is Nothing OrElse rowData.Values Is Nothing OrElse intColumn >= rowData.Values.Length Then Return Nothing
            Return rowData.Values(intColumn)
        End Function

        ''' <summary>
        ''' A value written past the last row or column makes the sheet that much larger, so a load
        ''' whose row estimate falls short keeps every row.
        ''' </summary>
        Friend Sub SetValue(ByVal intRow As Integer, ByVal intColumn As Integer, ByVal objValue As Object)
            If intRow < 0 Then Throw New ArgumentOutOfRangeException("intRow")
            If intColumn < 0 Then Throw New ArgumentOutOfRangeException("intColumn")
            If intColumn >= lstColumns.Count Then ColumnCount = intColumn + 1
            If intRow >= lstRows.Count Then RowCount = intRow + 1
            Dim rowData As SheetRow = GetRowData(intRow, intColumn, True)
            rowData.Values = SheetRow.Fit(rowData.Values, intColumn, lstColumns.Count)
            rowData.Values(intColumn) = objValue
            NotifyChanged(False)
        End Sub

        Friend Function GetBackColor(ByVal intRow As Integer, ByVal intColumn As Integer) As Color
            Dim rowData As SheetRow = GetRowData(intRow, intColumn, False)
            If rowData Is Nothing OrElse rowData.BackColors Is Nothing OrElse intColumn >= rowData.BackColors.Length Then Return Color.Empty
            Return lstColors(rowData.BackColors(intColumn))
        End Function

        ''' <summary>
        ''' Each cell keeps the number of its colour in the sheet's list of colours, so colouring every
        ''' row of a long log stays small. A cell outside the sheet has nothing to colour.
        ''' </summary>
        Friend Sub SetBackColor(ByVal intRow As Integer, ByVal intColumn As Integer, ByVal colBack As Color)
            Dim rowData As SheetRow = GetRowData(intRow, intColumn, True)
            If rowData Is Nothing Then Return
            Dim shtIndex As Short
            If Not dicColorIndex.TryGetValue(colBack, shtIndex) Then
                shtIndex = CShort(lstColors.Count)
                lstColors.Add(colBack)
                dicColorIndex.Add(colBack, shtIndex)
            End If
            rowData.BackColors = SheetRow.Fit(rowData.BackColors, intColumn, lstColumns.Count)
            rowData.BackColors(intColumn) = shtIndex
            NotifyChanged(False)
        End Sub

        ''' <summary>
        ''' The cell's own alignment, else its column's.
        ''' </summary>
        Friend Function GetHorizontalAlignment(ByVal intRow As Integer, ByVal intColumn As Integer) As CellHorizontalAlignment
            Dim rowData As SheetRow = GetRowData(intRow, intColumn, False)
            If rowData IsNot Nothing AndAlso rowData.HorizontalAlignments IsNot Nothing AndAlso intColumn < rowData.HorizontalAlignments.Length _
                AndAlso rowData.HorizontalAlignments(intColumn).HasValue Then Return rowData.HorizontalAlignments(intColumn).Value
            If intColumn < 0 OrElse intColumn >= lstColumns.Count Then Return CellHorizontalAlignment.General
            Return lstColumns(intColumn).HorizontalAlignment
        End Function

        Friend Sub SetHorizontalAlignment(ByVal intRow As Integer, ByVal intColumn As Integer, ByVal chaAlignment As CellHorizontalAlignment)
            Dim rowData As SheetRow = GetRowData(intRow, intColumn, True)
            If rowData Is Nothing Then Return
            rowData.HorizontalAlignments = SheetRow.Fit(rowData.HorizontalAlignments, intColumn, lstColumns.Count)
            rowData.HorizontalAlignments(intColumn) = chaAlignment
            NotifyChanged(False)
        End Sub

        Friend Function GetVerticalAlignment(ByVal intRow As Integer, ByVal intColumn As Integer) As CellVerticalAlignment
            Dim rowData As SheetRow = GetRowData(intRow, intColumn, False)
            If rowData IsNot Nothing AndAlso rowData.VerticalAlignments IsNot Nothing AndAlso intColumn < rowData.VerticalAlignments.Length _
                AndAlso rowData.VerticalAlignments(intColumn).HasValue Then Return rowData.VerticalAlignments(intColumn).Value
            If intColumn < 0 OrElse intColumn >= lstColumns.Count Then Return CellVerticalAlignment.Center
            Return lstColumns(intColumn).VerticalAlignment
        End Function

        Friend Sub SetVerticalAlignment(ByVal intRow As Integer, ByVal intColumn As Integer, ByVal cvaAlignment As CellVerticalAlignment)
            Dim rowData As SheetRow = GetRowData(intRow, intColumn, True)
            If rowData Is Nothing Then Return
            rowData.VerticalAlignments = SheetRow.Fit(rowData.VerticalAlignments, intColumn, lstColumns.Count)
            rowData.VerticalAlignments(intColumn) = cvaAlignment
            NotifyChanged(False)
        End Sub

        ''' <summary>
        ''' The cell as the grid shows it, through its column's cell type.
        ''' </summary>
        Friend Function GetText(ByVal intRow As Integer, ByVal intColumn As Integer) As String
            Dim objValue As Object = GetValue(intRow, intColumn)
            If objValue Is Nothing Then Return ""
            Dim cltType As Global.FarPoint.Win.Spread.CellType.CellTypeBase = lstColumns(intColumn).CellType
            If cltType Is Nothing Then cltType = New Global.FarPoint.Win.Spread.CellType.GeneralCellType()
            Return cltType.Format(objValue)
        End Function

        ''' <summary>
        ''' The label a column shows when none has been set: A, B, ... Z, AA under A1, and 1, 2, ...
        ''' under R1C1.
        ''' </summary>
        Friend Function AutomaticColumnLabel(ByVal intColumn As Integer) As String
            If rfsReferenceStyle = Model.ReferenceStyle.R1C1 Then Return CStr(intColumn + 1)
            Dim strLabel As String = ""
            Dim intNumber As Integer = intColumn + 1
            Do While intNumber > 0
                strLabel = Chr(65 + (intNumber - 1) Mod 26) & strLabel
                intNumber = (intNumber - 1) \ 26
            Loop
            Return strLabel
        End Function

        ''' <summary>
        ''' Replaces the selection with one block, as a drag with the mouse does.
        ''' </summary>
        Friend Sub SelectBlock(ByVal rctBlock As Rectangle)
            lstSelections.Clear()
            lstSelections.Add(rctBlock)
            NotifyChanged(False)
        End Sub

        ''' <summary>
        ''' A selection block in cells of this sheet, -1 turned into whole rows or columns and the
        ''' parts outside the sheet cut off.
        ''' </summary>
        Private Function ResolveBlock(ByVal rctBlock As Rectangle) As Rectangle
            Dim intTop As Integer = rctBlock.Top
            Dim intLeft As Integer = rctBlock.Left
            Dim intBottom As Integer = rctBlock.Bottom
            Dim intRight As Integer = rctBlock.Right
            If intTop = -1 Then intTop = 0 : intBottom = lstRows.Count
            If intLeft = -1 Then intLeft = 0 : intRight = lstColumns.Count
            intTop = Math.Max(intTop, 0)
            intLeft = Math.Max(intLeft, 0)
            intBottom = Math.Min(intBottom, lstRows.Count)
            intRight = Math.Min(intRight, lstColumns.Count)
            If intBottom <= intTop OrElse intRight <= intLeft Then Return Rectangle.Empty
            Return Rectangle.FromLTRB(intLeft, intTop, intRight, intBottom)
        End Function

        Friend Function IsSelected(ByVal intRow As Integer, ByVal intColumn As Integer) As Boolean
            For Each rctBlock As Rectangle In lstSelections
                If ResolveBlock(rctBlock).Contains(intColumn, intRow) Then Return True
            Next
            Return False
        End Function

        ''' <summary>
        ''' The one block that holds every selected cell, else the active cell, else nothing.
        ''' </summary>
        Private Function SelectionBounds() As Rectangle
            Dim rctBounds As Rectangle = Rectangle.Empty
            For Each rctBlock As Rectangle In lstSelections
                Dim rctCells As Rectangle = ResolveBlock(rctBlock)
                If rctCells.IsEmpty Then Continue For
                If rctBounds.IsEmpty Then rctBounds = rctCells Else rctBounds = Rectangle.Union(rctBounds, rctCells)
            Next
            If rctBounds.IsEmpty Then rctBounds = ResolveBlock(New Rectangle(intActiveColumn, intActiveRow, 1, 1))
            Return rctBounds
        End Function

    End Class

    ''' <summary>
    ''' What a row holds, each array made when the first cell of its kind is written. The colours are
    ''' numbers into the sheet's list of colours, 0 for none; an alignment of Nothing takes the
    ''' column's.
    ''' </summary>
    Friend Class SheetRow

        Friend Values() As Object
        Friend BackColors() As Short
        Friend HorizontalAlignments() As Nullable(Of CellHorizontalAlignment)
        Friend VerticalAlignments() As Nullable(Of CellVerticalAlignment)

        ''' <summary>
        ''' The array, made or grown so that it holds intIndex, at least intLength long.
        ''' </summary>
        Friend Shared Function Fit(Of T)(ByVal arrItems() As T, ByVal intIndex As Integer, ByVal intLength As Integer) As T()
            If arrItems IsNot Nothing AndAlso intIndex < arrItems.Length Then Return arrItems
            Dim arrNew(Math.Max(intIndex + 1, intLength) - 1) As T
            If arrItems IsNot Nothing Then Array.Copy(arrItems, arrNew, arrItems.Length)
            Return arrNew
        End Function

        Private Shared Function Insert(Of T)(ByVal arrItems() As T, ByVal intIndex As Integer, ByVal intCount As Integer) As T()
            If arrItems Is Nothing OrElse intIndex >= arrItems.Length Then Return arrItems
            Dim arrNew(arrItems.Length + intCount - 1) As T
            Array.Copy(arrItems, 0, arrNew, 0, intIndex)
            Array.Copy(arrItems, intIndex, arrNew, intIndex + intCount, arrItems.Length - intIndex)
            Return arrNew
        End Function

        Private Shared Function Cut(Of T)(ByVal arrItems() As T, ByVal intLength As Integer) As T()
            If arrItems Is Nothing OrElse arrItems.Length <= intLength Then Return arrItems
            Dim arrNew(intLength - 1) As T
            Array.Copy(arrItems, arrNew, intLength)
            Return arrNew
        End Function

        Friend Sub InsertColumns(ByVal intIndex As Integer, ByVal intCount As Integer)
            Values = Insert(Values, intIndex, intCount)
            BackColors = Insert(BackColors, intIndex, intCount)
            HorizontalAlignments = Insert(HorizontalAlignments, intIndex, intCount)
            VerticalAlignments = Insert(VerticalAlignments, intIndex, intCount)
        End Sub

        Friend Sub Truncate(ByVal intLength As Integer)
            Values = Cut(Values, intLength)
            BackColors = Cut(BackColors, intLength)
            HorizontalAlignments = Cut(HorizontalAlignments, intLength)
            VerticalAlignments = Cut(VerticalAlignments, intLength)
        End Sub

    End Class

    ''' <summary>
    ''' One cell of a sheet. It holds nothing itself: it reads and writes its sheet.
    ''' </summary>
    Public Class Cell

        Private ReadOnly shtSheet As SheetView
        Private ReadOnly intRow As Integer
        Private ReadOnly intColumn As Integer

        Friend Sub New(ByVal shtOwner As SheetView, ByVal intCellRow As Integer, ByVal intCellColumn As Integer)
            shtSheet = shtOwner
            intRow = intCellRow
            intColumn = intCellColumn
        End Sub

        ''' <summary>
        ''' The value as written, Nothing for an empty cell or one outside the sheet.
        ''' </summary>
        Public Property Value() As Object
            Get
                Return shtSheet.GetValue(intRow, intColumn)
            End Get
            Set(ByVal value As Object)
                shtSheet.SetValue(intRow, intColumn, value)
            End Set
        End Property

        ''' <summary>
        ''' The colour behind the cell, Color.Empty until one is set; the grid draws Empty as white.
        ''' </summary>
        Public Property BackColor() As Color
            Get
                Return shtSheet.GetBackColor(intRow, intColumn)
            End Get
            Set(ByVal value As Color)
                shtSheet.SetBackColor(intRow, intColumn, value)
            End Set
        End Property

        Public Property HorizontalAlignment() As CellHorizontalAlignment
            Get
                Return shtSheet.GetHorizontalAlignment(intRow, intColumn)
            End Get
            Set(ByVal value As CellHorizontalAlignment)
                shtSheet.SetHorizontalAlignment(intRow, intColumn, value)
            End Set
        End Property

        Public Property VerticalAlignment() As CellVerticalAlignment
            Get
                Return shtSheet.GetVerticalAlignment(intRow, intColumn)
            End Get
            Set(ByVal value As CellVerticalAlignment)
                shtSheet.SetVerticalAlignment(intRow, intColumn, value)
            End Set
        End Property

    End Class

    ''' <summary>
    ''' The cells of a sheet by row and column: Cells(r, c) or Cells.Get(r, c).
    ''' </summary>
    Public Class CellCollection

        Private ReadOnly shtSheet As SheetView

        Friend Sub New(ByVal shtOwner As SheetView)
            shtSheet = shtOwner
        End Sub

        Default Public ReadOnly Property Item(ByVal intRow As Integer, ByVal intColumn As Integer) As Cell
            Get
                Return New Cell(shtSheet, intRow, intColumn)
            End Get
        End Property

        Public Function [Get](ByVal intRow As Integer, ByVal intColumn As Integer) As Cell
            Return New Cell(shtSheet, intRow, intColumn)
        End Function

    End Class

    ''' <summary>
    ''' A column of a sheet, or the row header's column: its width in pixels, how its cells show
    ''' their values, and the column header cell above it.
    ''' </summary>
    Public Class Column

        Private ReadOnly shtSheet As SheetView
        Private ReadOnly hdcHeaderCell As HeaderCell
        Private sngWidth As Single = 64.0!
        Private booResizable As Boolean = True
        Private cltType As Global.FarPoint.Win.Spread.CellType.CellTypeBase
        Private chaHorizontal As CellHorizontalAlignment = CellHorizontalAlignment.General
        Private cvaVertical As CellVerticalAlignment = CellVerticalAlignment.Center

        Friend Sub New(ByVal shtOwner As SheetView)
            shtSheet = shtOwner
            hdcHeaderCell = New HeaderCell(shtOwner, Me)
        End Sub

        Public Property Width() As Single
            Get
                Return sngWidth
            End Get
            Set(ByVal value As Single)
                sngWidth = Math.Max(0.0!, value)
                shtSheet.NotifyChanged(True)
            End Set
        End Property

        ''' <summary>
        ''' Whether the user may drag the column wider; the grid sets widths from code only.
        ''' </summary>
        Public Property Resizable() As Boolean
            Get
                Return booResizable
            End Get
            Set(ByVal value As Boolean)
                booResizable = value
            End Set
        End Property

        Public Property CellType() As Global.FarPoint.Win.Spread.CellType.CellTypeBase
            Get
                Return cltType
            End Get
            Set(ByVal value As Global.FarPoint.Win.Spread.CellType.CellTypeBase)
                cltType = value
                shtSheet.NotifyChanged(False)
            End Set
        End Property

        Public Property HorizontalAlignment() As CellHorizontalAlignment
            Get
                Return chaHorizontal
            End Get
            Set(ByVal value As CellHorizontalAlignment)
                chaHorizontal = value
                shtSheet.NotifyChanged(False)
            End Set
        End Property

        Public Property VerticalAlignment() As CellVerticalAlignment
            Get
                Return cvaVertical
            End Get
            Set(ByVal value As CellVerticalAlignment)
                cvaVertical = value
                shtSheet.NotifyChanged(False)
            End Set
        End Property

        Friend ReadOnly Property HeaderCell() As HeaderCell
            Get
                Return hdcHeaderCell
            End Get
        End Property

    End Class

    ''' <summary>
    ''' The columns of a sheet: Columns(c) or Columns.Get(c).
    ''' </summary>
    Public Class ColumnCollection

        Private ReadOnly shtSheet As SheetView

        Friend Sub New(ByVal shtOwner As SheetView)
            shtSheet = shtOwner
        End Sub

        Default Public ReadOnly Property Item(ByVal intColumn As Integer) As Column
            Get
                Return shtSheet.GetColumn(intColumn)
            End Get
        End Property

        Public Function [Get](ByVal intColumn As Integer) As Column
            Return shtSheet.GetColumn(intColumn)
        End Function

    End Class

    ''' <summary>
    ''' The rows of a sheet as a whole: their count, emptying and inserting.
    ''' </summary>
    Public Class RowCollection

        Private ReadOnly shtSheet As SheetView

        Friend Sub New(ByVal shtOwner As SheetView)
            shtSheet = shtOwner
        End Sub

        Public Property Count() As Integer
            Get
                Return shtSheet.RowCount
            End Get
            Set(ByVal value As Integer)
                shtSheet.RowCount = value
            End Set
        End Property

        ''' <summary>
        ''' Removes every row, leaving the sheet with none.
        ''' </summary>
        Public Sub Clear()
            shtSheet.RowCount = 0
        End Sub

        Public Sub Add(ByVal intIndex As Integer, ByVal intCount As Integer)
            shtSheet.AddRows(intIndex, intCount)
        End Sub

    End Class

    ''' <summary>
    ''' The column header's one row, with its height in pixels.
    ''' </summary>
    Public Class Row

        Private ReadOnly shtSheet As SheetView
        Private sngHeight As Single

        Friend Sub New(ByVal shtOwner As SheetView, ByVal sngStartHeight As Single)
            shtSheet = shtOwner
            sngHeight = sngStartHeight
        End Sub

        Public Property Height() As Single
            Get
                Return sngHeight
            End Get
            Set(ByVal value As Single)
                sngHeight = Math.Max(0.0!, value)
                shtSheet.NotifyChanged(True)
            End Set
        End Property

    End Class

    ''' <summary>
    ''' The column header's rows: Rows(0) or Rows.Get(0).
    ''' </summary>
    Public Class HeaderRowCollection

        Private ReadOnly rowHeaderRow As Row

        Friend Sub New(ByVal rowOnly As Row)
            rowHeaderRow = rowOnly
        End Sub

        Default Public ReadOnly Property Item(ByVal intRow As Integer) As Row
            Get
                Return [Get](intRow)
            End Get
        End Property

        Public Function [Get](ByVal intRow As Integer) As Row
            If intRow <> 0 Then Throw New ArgumentOutOfRangeException("intRow")
            Return rowHeaderRow
        End Function

    End Class

    ''' <summary>
    ''' The label cell at the top of a column. A label never set shows the column's letter or
    ''' number, and Text returns what is shown.
    ''' </summary>
    Public Class HeaderCell

        Private ReadOnly shtSheet As SheetView
        Private ReadOnly colColumn As Column
        Private strText As String
        Private colFore As Color = SystemColors.ControlText
        Private cvaVertical As CellVerticalAlignment = CellVerticalAlignment.Center
        Private bvbBorder As FarPoint.Win.BevelBorder
        Private cltType As Global.FarPoint.Win.Spread.CellType.CellTypeBase

        Friend Sub New(ByVal shtOwner As SheetView, ByVal colOwner As Column)
            shtSheet = shtOwner
            colColumn = colOwner
        End Sub

        ''' <summary>
        ''' The label; a line break in it starts a second line.
        ''' </summary>
        Public Property Text() As String
            Get
                If strText Is Nothing Then Return shtSheet.AutomaticColumnLabel(shtSheet.IndexOfColumn(colColumn))
                Return strText
            End Get
            Set(ByVal value As String)
                strText = value
                shtSheet.NotifyChanged(False)
            End Set
        End Property

        Public Property ForeColor() As Color
            Get
                Return colFore
            End Get
            Set(ByVal value As Color)
                colFore = value
                shtSheet.NotifyChanged(False)
            End Set
        End Property

        Public Property VerticalAlignment() As CellVerticalAlignment
            Get
                Return cvaVertical
            End Get
            Set(ByVal value As CellVerticalAlignment)
                cvaVertical = value
                shtSheet.NotifyChanged(False)
            End Set
        End Property

        Public Property Border() As FarPoint.Win.BevelBorder
            Get
                Return bvbBorder
            End Get
            Set(ByVal value As FarPoint.Win.BevelBorder)
                bvbBorder = value
                shtSheet.NotifyChanged(False)
            End Set
        End Property

        ''' <summary>
        ''' A TextCellType turned to RotatedUp draws the label reading upwards.
        ''' </summary>
        Public Property CellType() As Global.FarPoint.Win.Spread.CellType.CellTypeBase
            Get
                Return cltType
            End Get
            Set(ByVal value As Global.FarPoint.Win.Spread.CellType.CellTypeBase)
                cltType = value
                shtSheet.NotifyChanged(False)
            End Set
        End Property

    End Class

    ''' <summary>
    ''' The column header's cells: Cells(0, c), row 0 being its only row.
    ''' </summary>
    Public Class HeaderCellCollection

        Private ReadOnly shtSheet As SheetView

        Friend Sub New(ByVal shtOwner As SheetView)
            shtSheet = shtOwner
        End Sub

        Default Public ReadOnly Property Item(ByVal intRow As Integer, ByVal intColumn As Integer) As HeaderCell
            Get
                If intRow <> 0 Then Throw New ArgumentOutOfRangeException("intRow")
                Return shtSheet.GetColumn(intColumn).HeaderCell
            End Get
        End Property

    End Class

    ''' <summary>
    ''' The labels above the columns, in one row.
    ''' </summary>
    Public Class SheetColumnHeader

        Private ReadOnly colCells As HeaderCellCollection
        Private ReadOnly rowHeaderRow As Row
        Private ReadOnly colRows As HeaderRowCollection

        Friend Sub New(ByVal shtOwner As SheetView)
            colCells = New HeaderCellCollection(shtOwner)
            rowHeaderRow = New Row(shtOwner, 20.0!)
            colRows = New HeaderRowCollection(rowHeaderRow)
        End Sub

        Friend Sub Reset()
            rowHeaderRow.Height = 20.0!
        End Sub

        Public ReadOnly Property Cells() As HeaderCellCollection
            Get
                Return colCells
            End Get
        End Property

        Public ReadOnly Property Rows() As HeaderRowCollection
            Get
                Return colRows
            End Get
        End Property

    End Class

    ''' <summary>
    ''' The row header's columns: its one column by Get(0), and Default, which stands for them all.
    ''' </summary>
    Public Class HeaderColumnCollection

        Private ReadOnly colHeaderColumn As Column

        Friend Sub New(ByVal colOnly As Column)
            colHeaderColumn = colOnly
        End Sub

        Public Function [Get](ByVal intColumn As Integer) As Column
            If intColumn <> 0 Then Throw New ArgumentOutOfRangeException("intColumn")
            Return colHeaderColumn
        End Function

        Public ReadOnly Property [Default]() As Column
            Get
                Return colHeaderColumn
            End Get
        End Property

    End Class

    ''' <summary>
    ''' The column at the left of the rows, showing their numbers counted from 1 unless AutoText is
    ''' Blank.
    ''' </summary>
    Public Class SheetRowHeader

        Private ReadOnly shtSheet As SheetView
        Private ReadOnly colHeaderColumn As Column
        Private ReadOnly colColumns As HeaderColumnCollection
        Private hatAutoText As HeaderAutoText

        Friend Sub New(ByVal shtOwner As SheetView)
            shtSheet = shtOwner
            colHeaderColumn = New Column(shtOwner)
            colColumns = New HeaderColumnCollection(colHeaderColumn)
        End Sub

        Friend Sub Reset()
            colHeaderColumn.Width = 40.0!
            colHeaderColumn.Resizable = True
            hatAutoText = HeaderAutoText.Numbers
        End Sub

        Public ReadOnly Property Columns() As HeaderColumnCollection
            Get
                Return colColumns
            End Get
        End Property

        Public Property AutoText() As HeaderAutoText
            Get
                Return hatAutoText
            End Get
            Set(ByVal value As HeaderAutoText)
                hatAutoText = value
                shtSheet.NotifyChanged(False)
            End Set
        End Property

    End Class

End Namespace
