' Stands in for the ScatterGraph control of National Instruments Measurement Studio's Windows
' Forms controls, which no package registry serves. frmButton1MDI to frmButton5MDI and
' frmTimeLockGraphMDI draw the button forces on it. It holds only what those forms, their designer
' files and the forms that fill them use: plots, axes and cursors, PlotXY and ClearData, the colour
' generator, the zoom and pan modes with UndoZoomPan and ResetZoomPan, ToClipboard and the
' PlotDataChanged and MouseUp events. The drawing, zoom and pan are handed to ZedGraph: the graph
' is a ZedGraphControl, each plot one of its lines, and its first X and Y axes those of its pane.
' The collection the graph and the legend keep their items in is here too.

Namespace NationalInstruments.UI

    ''' <summary>
    ''' The plots, axes, cursors or legend items of a control. Each item added is handed to the
    ''' control, which puts it in place.
    ''' </summary>
    Public Class ItemCollection(Of T)
        Inherits System.Collections.ObjectModel.Collection(Of T)

        Private ReadOnly delItemAdded As Action(Of T)

        Friend Sub New(ByVal delAdded As Action(Of T))
            delItemAdded = delAdded
        End Sub

        Public Sub AddRange(ByVal objItems() As T)
            Dim objItem As T

            For Each objItem In objItems
                Me.Add(objItem)
            Next
        End Sub

        Protected Overrides Sub InsertItem(ByVal intIndex As Integer, ByVal objItem As T)
            MyBase.InsertItem(intIndex, objItem)
            delItemAdded(objItem)
        End Sub

    End Class

End Namespace

Namespace NationalInstruments.UI.WindowsForms

    ''' <summary>
    ''' A graph of XY plots over an X axis and a Y axis, with cursors. A left drag zooms or pans as
    ''' InteractionModeDefault says; each zoom or pan step can be undone with UndoZoomPan, and
    ''' ResetZoomPan fits the axes again as their modes say. A cursor is dragged with the left
    ''' button in any mode.
    ''' </summary>
    Public Class ScatterGraph
        Inherits ZedGraph.ZedGraphControl
        Implements ISupportInitialize

        ' The colours the forms give their button plots and cursors, button 1 to button 5. The
        ' colour generator hands them out in plot order.
        Private Shared ReadOnly colGeneratorColors() As Color = {Color.Lime, Color.Red, Color.Blue, Color.Cyan, Color.Yellow}

        ' How near, in pixels, the mouse must be to a cursor line to drag it.
        Private Const intCursorGrabPixels As Integer = 4

        Private ReadOnly lstPlots As ItemCollection(Of ScatterPlot)
        Private ReadOnly lstXAxes As ItemCollection(Of XAxis)
        Private ReadOnly lstYAxes As ItemCollection(Of YAxis)
        Private ReadOnly lstCursors As ItemCollection(Of XYCursor)
        Private booUseColorGenerator As Boolean
        Private intInteractionModeDefault As GraphDefaultInteractionMode
        Private booInitializing As Boolean
        Private objDraggedCursor As XYCursor
        Private booZoomDragging As Boolean
        Private ptZoomStart As Point
        Private ptZoomEnd As Point

        Public Event PlotDataChanged As EventHandler(Of XYPlotDataChangedEventArgs)

        ' ZedGraphControl hides the control's MouseUp behind an event of its own that it never
        ' raises, so the graph raises this one after each mouse release.
        Public Shadows Event MouseUp As MouseEventHandler

        Public Sub New()
            Dim objAxis As ZedGraph.Axis

            lstPlots = New ItemCollection(Of ScatterPlot)(AddressOf PlotAdded)
            lstXAxes = New ItemCollection(Of XAxis)(AddressOf XAxisAdded)
            lstYAxes = New ItemCollection(Of YAxis)(AddressOf YAxisAdded)
            lstCursors = New ItemCollection(Of XYCursor)(AddressOf CursorAdded)

            ' Light lines and text on black, as the plot and cursor colours are chosen for.
            With Me.GraphPane
                .Title.IsVisible = False
                .Legend.IsVisible = False
                .IsFontsScaled = False
                .Border.IsVisible = False
                .Fill = New ZedGraph.Fill(Color.Black)
                .Chart.Fill = New ZedGraph.Fill(Color.Black)
                .Chart.Border.Color = Color.Gray
            End With
            For Each objAxis In New ZedGraph.Axis() {Me.GraphPane.XAxis, Me.GraphPane.YAxis}
                objAxis.Color = Color.Gray
                objAxis.Title.Text = ""
                objAxis.Title.IsVisible = False
                objAxis.Title.FontSpec.Size = 10
                objAxis.Title.FontSpec.IsBold = False
                objAxis.Title.FontSpec.FontColor = Color.White
                objAxis.Scale.FontSpec.Size = 9
                objAxis.Scale.FontSpec.FontColor = Color.Silver
                objAxis.Scale.MagAuto = False
                objAxis.Scale.Mag = 0
                objAxis.MajorGrid.IsVisible = True
                objAxis.MajorGrid.Color = Color.DimGray
                objAxis.MajorTic.Color = Color.Gray
                objAxis.MinorTic.Color = Color.Gray
            Next

            ' The forms bring their own context menu, and only the left button zooms or pans.
            Me.IsShowContextMenu = False
            Me.IsShowCopyMessage = False
            Me.IsEnableWheelZoom = False
            Me.ZoomModifierKeys = Keys.None
            Me.ZoomButtons2 = MouseButtons.None
            Me.PanModifierKeys = Keys.None
            Me.PanButtons2 = MouseButtons.None
            Me.InteractionModeDefault = GraphDefaultInteractionMode.ZoomX
            AddHandler Me.PointValueEvent, AddressOf PointValueText
        End Sub

        Public ReadOnly Property Plots() As ItemCollection(Of ScatterPlot)
            Get
                Return lstPlots
            End Get
        End Property

        ''' <summary>
        ''' The X axes. The first is the one drawn.
        ''' </summary>
        Public ReadOnly Property XAxes() As ItemCollection(Of XAxis)
            Get
                Return lstXAxes
            End Get
        End Property

        ''' <summary>
        ''' The Y axes. The first is the one drawn.
        ''' </summary>
        Public ReadOnly Property YAxes() As ItemCollection(Of YAxis)
            Get
                Return lstYAxes
            End Get
        End Property

        Public ReadOnly Property Cursors() As ItemCollection(Of XYCursor)
            Get
                Return lstCursors
            End Get
        End Property

        ''' <summary>
        ''' Whether plots without a colour precedence of their own take their colour from the
        ''' graph's generator.
        ''' </summary>
        Public Property UseColorGenerator() As Boolean
            Get
                Return booUseColorGenerator
            End Get
            Set(ByVal booNewUse As Boolean)
                Dim objPlot As ScatterPlot

                booUseColorGenerator = booNewUse
                For Each objPlot In lstPlots
                    objPlot.Changed()
                Next
            End Set
        End Property

        ''' <summary>
        ''' What a left drag in the plot area does. ZedGraph zooms to the dragged rectangle or pans
        ''' by the drag, in the directions the mode allows.
        ''' </summary>
        Public Property InteractionModeDefault() As GraphDefaultInteractionMode
            Get
                Return intInteractionModeDefault
            End Get
            Set(ByVal intNewMode As GraphDefaultInteractionMode)
                Dim booZoomX As Boolean
                Dim booZoomY As Boolean
                Dim booPanX As Boolean
                Dim booPanY As Boolean

                intInteractionModeDefault = intNewMode
                Select Case intNewMode
                    Case GraphDefaultInteractionMode.ZoomX
                        booZoomX = True
                    Case GraphDefaultInteractionMode.ZoomY
                        booZoomY = True
                    Case GraphDefaultInteractionMode.ZoomXY, GraphDefaultInteractionMode.ZoomAroundPoint
                        booZoomX = True
                        booZoomY = True
                    Case GraphDefaultInteractionMode.PanX
                        booPanX = True
                    Case GraphDefaultInteractionMode.PanY
                        booPanY = True
                    Case GraphDefaultInteractionMode.PanXY
                        booPanX = True
                        booPanY = True
                End Select

                Me.IsEnableHZoom = booZoomX
                Me.IsEnableVZoom = booZoomY
                Me.IsEnableHPan = booPanX
                Me.IsEnableVPan = booPanY
                ' ZoomAroundPoint zooms on a click, in OnMouseDown, not on a drag.
                If (booZoomX OrElse booZoomY) AndAlso intNewMode <> GraphDefaultInteractionMode.ZoomAroundPoint Then
                    Me.ZoomButtons = MouseButtons.Left
                Else
                    Me.ZoomButtons = MouseButtons.None
                End If
                If booPanX OrElse booPanY Then
                    Me.PanButtons = MouseButtons.Left
                Else
                    Me.PanButtons = MouseButtons.None
                End If
            End Set
        End Property

        ''' <summary>
        ''' Plots the points (dblX(i), dblY(i)) on the first plot, in place of its data.
        ''' </summary>
        Public Sub PlotXY(ByVal dblX() As Double, ByVal dblY() As Double)
            lstPlots(0).PlotXY(dblX, dblY)
        End Sub

        ''' <summary>
        ''' Empties every plot.
        ''' </summary>
        Public Sub ClearData()
            Dim objPlot As ScatterPlot

            For Each objPlot In lstPlots
                objPlot.SetData(New Double() {}, New Double() {})
            Next
            Me.UpdateScales()
            RaiseEvent PlotDataChanged(Me, New XYPlotDataChangedEventArgs())
        End Sub

        ''' <summary>
        ''' Goes back one zoom or pan step.
        ''' </summary>
        Public Sub UndoZoomPan()
            Me.ZoomOut(Me.GraphPane)
            Me.Invalidate()
        End Sub

        ''' <summary>
        ''' Drops every zoom and pan step and fits the axes again as their modes say.
        ''' </summary>
        Public Sub ResetZoomPan()
            Me.UpdateScales()
        End Sub

        ''' <summary>
        ''' Puts a picture of the graph on the clipboard.
        ''' </summary>
        Public Sub ToClipboard()
            Clipboard.SetImage(Me.MasterPane.GetImage())
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
            booInitializing = True
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            booInitializing = False
            Me.UpdateScales()
        End Sub

        ''' <summary>
        ''' The generator's colour for a plot of this graph.
        ''' </summary>
        Friend Function GeneratedColor(ByVal objPlot As ScatterPlot) As Color
            Return colGeneratorColors(lstPlots.IndexOf(objPlot) Mod colGeneratorColors.Length)
        End Function

        ''' <summary>
        ''' Called by a plot whose data was replaced: its cursors move onto the new data, the axes
        ''' are fitted again and PlotDataChanged is raised.
        ''' </summary>
        Friend Sub OnPlotDataChanged(ByVal objPlot As ScatterPlot)
            Dim objCursor As XYCursor

            For Each objCursor In lstCursors
                If objCursor.Plot Is objPlot Then
                    objCursor.Snap()
                    objCursor.Changed()
                End If
            Next
            Me.UpdateScales()
            RaiseEvent PlotDataChanged(Me, New XYPlotDataChangedEventArgs())
        End Sub

        ''' <summary>
        ''' Drops the zoom and pan steps and fits the first X axis and the first Y axis as their
        ''' modes say: a Fixed axis to its range, an AutoScaleVisibleExact axis exactly round the
        ''' data of the visible plots, any other axis loosely round all the data.
        ''' </summary>
        Friend Sub UpdateScales()
            If booInitializing Then
                Exit Sub
            End If

            Me.GraphPane.ZoomStack.Clear()
            If lstXAxes.Count > 0 Then
                Me.FitAxis(Me.GraphPane.XAxis, lstXAxes(0), True)
            End If
            If lstYAxes.Count > 0 Then
                Me.FitAxis(Me.GraphPane.YAxis, lstYAxes(0), False)
            End If
            Me.GraphPane.AxisChange()
            Me.Invalidate()
        End Sub

        ''' <summary>
        ''' Shows the point value tool tip while any plot asks for it.
        ''' </summary>
        Friend Sub UpdateToolTips()
            Dim objPlot As ScatterPlot
            Dim booShow As Boolean

            For Each objPlot In lstPlots
                booShow = booShow OrElse objPlot.ToolTipsEnabled
            Next
            Me.IsShowPointValues = booShow
        End Sub

        Protected Overrides Sub OnMouseDown(ByVal e As MouseEventArgs)
            ' The graph takes the keyboard, for the forms' KeyPress handlers.
            Me.Focus()
            If e.Button = MouseButtons.Left AndAlso Me.GraphPane.Chart.Rect.Contains(e.Location) Then
                objDraggedCursor = Me.CursorAt(e.Location)
                If objDraggedCursor IsNot Nothing Then
                    ' ZedGraph is not told, so it starts no zoom or pan.
                    Exit Sub
                End If
                If intInteractionModeDefault = GraphDefaultInteractionMode.ZoomAroundPoint Then
                    Me.GraphPane.ZoomStack.Push(Me.GraphPane, ZedGraph.ZoomState.StateType.Zoom)
                    Me.ZoomPane(Me.GraphPane, 0.5, New PointF(e.X, e.Y), True)
                    Exit Sub
                End If
                If Me.ZoomButtons = MouseButtons.Left Then
                    ' ZedGraph starts a zoom here; its frame is drawn by OnPaint below.
                    booZoomDragging = True
                    ptZoomStart = e.Location
                    ptZoomEnd = e.Location
                End If
            End If
            MyBase.OnMouseDown(e)
        End Sub

        Protected Overrides Sub OnMouseMove(ByVal e As MouseEventArgs)
            Dim dblX As Double
            Dim dblY As Double

            If objDraggedCursor IsNot Nothing Then
                Me.GraphPane.ReverseTransform(New PointF(e.X, e.Y), dblX, dblY)
                objDraggedCursor.MoveTo(dblX, dblY)
                Exit Sub
            End If
            If booZoomDragging Then
                ' ZedGraph draws its zoom frame through gdi32, which Mono lacks, so it is not told
                ' of the drag. It zooms at the release, from the point the mouse is released at.
                ptZoomEnd = e.Location
                Me.Invalidate()
                Exit Sub
            End If
            MyBase.OnMouseMove(e)
        End Sub

        Protected Overrides Sub OnMouseUp(ByVal e As MouseEventArgs)
            ' ZedGraph finishes its zoom or pan first, so a handler sees the new ranges.
            objDraggedCursor = Nothing
            booZoomDragging = False
            MyBase.OnMouseUp(e)
            Me.Invalidate()
            RaiseEvent MouseUp(Me, e)
        End Sub

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            Dim rctChart As Rectangle
            Dim rctFrame As Rectangle

            MyBase.OnPaint(e)
            If booZoomDragging Then
                ' The frame spans the plot area in a direction the zoom leaves alone.
                rctChart = Rectangle.Round(Me.GraphPane.Chart.Rect)
                rctFrame = Rectangle.FromLTRB(Math.Min(ptZoomStart.X, ptZoomEnd.X), Math.Min(ptZoomStart.Y, ptZoomEnd.Y), Math.Max(ptZoomStart.X, ptZoomEnd.X), Math.Max(ptZoomStart.Y, ptZoomEnd.Y))
                If Not Me.IsEnableHZoom Then
                    rctFrame = Rectangle.FromLTRB(rctChart.Left, rctFrame.Top, rctChart.Right, rctFrame.Bottom)
                End If
                If Not Me.IsEnableVZoom Then
                    rctFrame = Rectangle.FromLTRB(rctFrame.Left, rctChart.Top, rctFrame.Right, rctChart.Bottom)
                End If
                rctFrame.Intersect(rctChart)
                Using penFrame As New Pen(Color.White)
                    penFrame.DashStyle = Drawing2D.DashStyle.Dash
                    e.Graphics.DrawRectangle(penFrame, rctFrame)
                End Using
            End If
        End Sub

        ''' <summary>
        ''' The first shown cursor with a line near the point, or Nothing.
        ''' </summary>
        Private Function CursorAt(ByVal ptMouse As Point) As XYCursor
            Dim objCursor As XYCursor

            For Each objCursor In lstCursors
                If objCursor.IsNear(ptMouse, intCursorGrabPixels) Then
                    Return objCursor
                End If
            Next
            Return Nothing
        End Function

        Private Sub FitAxis(ByVal objZedAxis As ZedGraph.Axis, ByVal objScale As Scale, ByVal booX As Boolean)
            Dim dblMinimum As Double
            Dim dblMaximum As Double

            objZedAxis.Title.Text = objScale.Caption
            objZedAxis.Title.IsVisible = (objScale.Caption <> "")
            If objScale.MajorDivisions.LabelFormat IsNot Nothing Then
                objZedAxis.Scale.FormatAuto = False
                objZedAxis.Scale.Format = objScale.MajorDivisions.LabelFormat.Format
            Else
                objZedAxis.Scale.FormatAuto = True
            End If

            Select Case objScale.Mode
                Case AxisMode.Fixed
                    Me.SetAxisRange(objZedAxis, objScale.FixedRange.Minimum, objScale.FixedRange.Maximum)
                Case AxisMode.AutoScaleVisibleExact
                    If Me.VisibleDataRange(booX, dblMinimum, dblMaximum) Then
                        ' A single value gets a range of one either side of it.
                        If dblMinimum = dblMaximum Then
                            dblMinimum = dblMinimum - 1
                            dblMaximum = dblMaximum + 1
                        End If
                        Me.SetAxisRange(objZedAxis, dblMinimum, dblMaximum)
                    Else
                        objZedAxis.Scale.MinAuto = True
                        objZedAxis.Scale.MaxAuto = True
                    End If
                Case Else
                    objZedAxis.Scale.MinAuto = True
                    objZedAxis.Scale.MaxAuto = True
            End Select
        End Sub

        Private Sub SetAxisRange(ByVal objZedAxis As ZedGraph.Axis, ByVal dblMinimum As Double, ByVal dblMaximum As Double)
            objZedAxis.Scale.MinAuto = False
            objZedAxis.Scale.MaxAuto = False
            objZedAxis.Scale.Min = dblMinimum
            objZedAxis.Scale.Max = dblMaximum
        End Sub

        ''' <summary>
        ''' The least and greatest X (or Y) of the visible plots' data. False when they have none.
        ''' </summary>
        Private Function VisibleDataRange(ByVal booX As Boolean, ByRef dblMinimum As Double, ByRef dblMaximum As Double) As Boolean
            Dim objPlot As ScatterPlot
            Dim dblValues() As Double
            Dim dblValue As Double
            Dim booFound As Boolean

            For Each objPlot In lstPlots
                If objPlot.Visible Then
                    If booX Then
                        dblValues = objPlot.XData
                    Else
                        dblValues = objPlot.YData
                    End If
                    For Each dblValue In dblValues
                        If Not Double.IsNaN(dblValue) Then
                            If Not booFound OrElse dblValue < dblMinimum Then
                                dblMinimum = dblValue
                            End If
                            If Not booFound OrElse dblValue > dblMaximum Then
                                dblMaximum = dblValue
                            End If
                            booFound = True
                        End If
                    Next
                End If
            Next
            Return booFound
        End Function

        Private Sub PlotAdded(ByVal objPlot As ScatterPlot)
            objPlot.objGraph = Me
            objPlot.objCurve = New ZedGraph.LineItem("", New ZedGraph.PointPairList(objPlot.XData, objPlot.YData), objPlot.LineColor, ZedGraph.SymbolType.None)
            Me.GraphPane.CurveList.Add(objPlot.objCurve)
            objPlot.Changed()
            Me.UpdateScales()
        End Sub

        Private Sub XAxisAdded(ByVal objAxis As XAxis)
            objAxis.objGraph = Me
            If lstXAxes.IndexOf(objAxis) = 0 Then
                objAxis.objZedAxis = Me.GraphPane.XAxis
            End If
            Me.UpdateScales()
        End Sub

        Private Sub YAxisAdded(ByVal objAxis As YAxis)
            objAxis.objGraph = Me
            If lstYAxes.IndexOf(objAxis) = 0 Then
                objAxis.objZedAxis = Me.GraphPane.YAxis
            End If
            Me.UpdateScales()
        End Sub

        Private Sub CursorAdded(ByVal objCursor As XYCursor)
            objCursor.Attach(Me)
        End Sub

        ''' <summary>
        ''' The text of the point value tool tip: the point's X and Y for a plot with tool tips
        ''' enabled, and none, so no tip, for any other.
        ''' </summary>
        Private Function PointValueText(ByVal objSender As ZedGraph.ZedGraphControl, ByVal objPane As ZedGraph.GraphPane, ByVal objCurve As ZedGraph.CurveItem, ByVal intPoint As Integer) As String
            Dim objPlot As ScatterPlot

            For Each objPlot In lstPlots
                If objPlot.objCurve Is objCurve AndAlso objPlot.ToolTipsEnabled Then
                    Return objCurve.Points(intPoint).X.ToString() & ", " & objCurve.Points(intPoint).Y.ToString()
                End If
            Next
            Return ""
        End Function

    End Class

End Namespace
