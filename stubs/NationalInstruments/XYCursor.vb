' Stands in for the XYCursor of National Instruments Measurement Studio's Windows Forms graphs,
' which no package registry serves. The graph forms mark a data sample with it and read back the
' sample it sits on. It holds only what those forms and their designer files use: its plot, its
' X and Y position, its snap mode, colour, label and visibility. It is drawn by ZedGraph as two
' lines across the plot area and a label, and the user can drag it along its plot.

Namespace NationalInstruments.UI

    ''' <summary>
    ''' A cross hair at (XPosition, YPosition) on a graph. With SnapMode NearestPoint it sits on
    ''' the point of its plot whose X is nearest the X it is given, by code or by dragging.
    ''' </summary>
    Public Class XYCursor
        Implements ISupportInitialize

        Private colColor As Color = System.Drawing.Color.Empty
        Private booLabelVisible As Boolean
        Private objLabelYFormat As FormatString
        Private objPlot As ScatterPlot
        Private intSnapMode As CursorSnapMode
        Private booVisible As Boolean = True
        Private dblXPosition As Double
        Private dblYPosition As Double

        ' The graph the cursor is on, and the ZedGraph objects that draw it there.
        Private objGraph As WindowsForms.ScatterGraph
        Private objVerticalLine As ZedGraph.LineObj
        Private objHorizontalLine As ZedGraph.LineObj
        Private objLabel As ZedGraph.TextObj

        ''' <summary>
        ''' The colour of the lines and the label. Until it is set, the colour of the cursor's
        ''' plot.
        ''' </summary>
        Public Property Color() As Color
            Get
                If colColor.IsEmpty Then
                    If objPlot IsNot Nothing Then
                        Return objPlot.LineColor
                    End If
                    Return System.Drawing.Color.White
                End If
                Return colColor
            End Get
            Set(ByVal colNewColor As Color)
                colColor = colNewColor
                Me.Changed()
            End Set
        End Property

        ''' <summary>
        ''' Whether the label with the cursor's X and Y is shown beside it.
        ''' </summary>
        Public Property LabelVisible() As Boolean
            Get
                Return booLabelVisible
            End Get
            Set(ByVal booNewVisible As Boolean)
                booLabelVisible = booNewVisible
                Me.Changed()
            End Set
        End Property

        ''' <summary>
        ''' The format of the Y value in the label.
        ''' </summary>
        Public Property LabelYFormat() As FormatString
            Get
                Return objLabelYFormat
            End Get
            Set(ByVal objNewFormat As FormatString)
                objLabelYFormat = objNewFormat
                Me.Changed()
            End Set
        End Property

        Public Property Plot() As ScatterPlot
            Get
                Return objPlot
            End Get
            Set(ByVal objNewPlot As ScatterPlot)
                objPlot = objNewPlot
                Me.Snap()
                Me.Changed()
            End Set
        End Property

        Public Property SnapMode() As CursorSnapMode
            Get
                Return intSnapMode
            End Get
            Set(ByVal intNewMode As CursorSnapMode)
                intSnapMode = intNewMode
                Me.Snap()
                Me.Changed()
            End Set
        End Property

        Public Property Visible() As Boolean
            Get
                Return booVisible
            End Get
            Set(ByVal booNewVisible As Boolean)
                booVisible = booNewVisible
                Me.Changed()
            End Set
        End Property

        ''' <summary>
        ''' The X of the cursor. With SnapMode NearestPoint, setting it moves the cursor to the
        ''' nearest data point of its plot, X and Y.
        ''' </summary>
        Public Property XPosition() As Double
            Get
                Return dblXPosition
            End Get
            Set(ByVal dblNewPosition As Double)
                dblXPosition = dblNewPosition
                Me.Snap()
                Me.Changed()
            End Set
        End Property

        Public Property YPosition() As Double
            Get
                Return dblYPosition
            End Get
            Set(ByVal dblNewPosition As Double)
                dblYPosition = dblNewPosition
                Me.Changed()
            End Set
        End Property

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            Me.Changed()
        End Sub

        ''' <summary>
        ''' Puts the cursor on a graph: its lines and label join the graph's ZedGraph pane.
        ''' </summary>
        Friend Sub Attach(ByVal objOwnerGraph As WindowsForms.ScatterGraph)
            objGraph = objOwnerGraph

            ' The vertical line runs at the cursor's X across the whole height of the plot area,
            ' and the horizontal one at its Y across the whole width, whatever the zoom.
            objVerticalLine = New ZedGraph.LineObj(Me.Color, 0, 0, 0, 1)
            objVerticalLine.Location.CoordinateFrame = ZedGraph.CoordType.XScaleYChartFraction
            objHorizontalLine = New ZedGraph.LineObj(Me.Color, 0, 0, 1, 0)
            objHorizontalLine.Location.CoordinateFrame = ZedGraph.CoordType.XChartFractionYScale
            objLabel = New ZedGraph.TextObj("", 0, 0, ZedGraph.CoordType.AxisXYScale, ZedGraph.AlignH.Left, ZedGraph.AlignV.Bottom)
            objLabel.FontSpec.Border.IsVisible = False
            objLabel.FontSpec.Fill.IsVisible = False
            objLabel.FontSpec.Size = 9
            objVerticalLine.IsClippedToChartRect = True
            objHorizontalLine.IsClippedToChartRect = True
            objLabel.IsClippedToChartRect = True

            objGraph.GraphPane.GraphObjList.Add(objVerticalLine)
            objGraph.GraphPane.GraphObjList.Add(objHorizontalLine)
            objGraph.GraphPane.GraphObjList.Add(objLabel)
            Me.Changed()
        End Sub

        ''' <summary>
        ''' Moves the cursor to where the user drags it: with NearestPoint to the plot's nearest
        ''' point in X, otherwise to the spot itself.
        ''' </summary>
        Friend Sub MoveTo(ByVal dblX As Double, ByVal dblY As Double)
            dblYPosition = dblY
            Me.XPosition = dblX
        End Sub

        ''' <summary>
        ''' With NearestPoint, moves the cursor onto the data point of its plot whose X is nearest
        ''' its X. A plot without data leaves the cursor where it is.
        ''' </summary>
        Friend Sub Snap()
            Dim dblX() As Double
            Dim lngPoint As Long
            Dim lngNearest As Long
            Dim dblDistance As Double
            Dim dblNearestDistance As Double

            If intSnapMode <> CursorSnapMode.NearestPoint OrElse objPlot Is Nothing Then
                Exit Sub
            End If
            dblX = objPlot.XData
            If dblX.Length = 0 Then
                Exit Sub
            End If

            lngNearest = 0
            dblNearestDistance = Double.MaxValue
            For lngPoint = 0 To dblX.Length - 1
                dblDistance = Math.Abs(dblX(lngPoint) - dblXPosition)
                If dblDistance < dblNearestDistance Then
                    dblNearestDistance = dblDistance
                    lngNearest = lngPoint
                End If
            Next
            dblXPosition = dblX(lngNearest)
            dblYPosition = objPlot.YData(lngNearest)
        End Sub

        ''' <summary>
        ''' Whether the cursor is shown and the point lies within lngTolerance pixels of one of its
        ''' lines.
        ''' </summary>
        Friend Function IsNear(ByVal ptMouse As Point, ByVal lngTolerance As Long) As Boolean
            Dim ptCursor As PointF

            If Not booVisible OrElse objGraph Is Nothing Then
                Return False
            End If
            ptCursor = objGraph.GraphPane.GeneralTransform(dblXPosition, dblYPosition, ZedGraph.CoordType.AxisXYScale)
            Return Math.Abs(ptCursor.X - ptMouse.X) <= lngTolerance OrElse Math.Abs(ptCursor.Y - ptMouse.Y) <= lngTolerance
        End Function

        ''' <summary>
        ''' Passes position, colour, label and visibility on to the ZedGraph objects.
        ''' </summary>
        Friend Sub Changed()
            Dim colCursor As Color
            Dim strY As String

            If objGraph Is Nothing Then
                Exit Sub
            End If

            colCursor = Me.Color
            objVerticalLine.Location.X = dblXPosition
            objVerticalLine.Line.Color = colCursor
            objVerticalLine.IsVisible = booVisible
            objHorizontalLine.Location.Y = dblYPosition
            objHorizontalLine.Line.Color = colCursor
            objHorizontalLine.IsVisible = booVisible

            If objLabelYFormat IsNot Nothing Then
                strY = objLabelYFormat.FormatValue(dblYPosition)
            Else
                strY = dblYPosition.ToString()
            End If
            objLabel.Text = dblXPosition.ToString() & ", " & strY
            objLabel.Location.X = dblXPosition
            objLabel.Location.Y = dblYPosition
            objLabel.FontSpec.FontColor = colCursor
            objLabel.IsVisible = booVisible AndAlso booLabelVisible

            objGraph.Invalidate()
        End Sub

    End Class

End Namespace
