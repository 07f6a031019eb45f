' Stands in for the ScatterPlot of National Instruments Measurement Studio's Windows Forms graphs,
' which no package registry serves. It holds only what the graph forms and their designer files
' use: the plot's XY data with PlotXY, its line colour and its colour precedence, its axes, its
' visibility and its tool tips. A ScatterGraph draws it as a ZedGraph line.

Namespace NationalInstruments.UI

    ''' <summary>
    ''' A line through XY data points, drawn in the order given.
    ''' </summary>
    Public Class ScatterPlot

        Private colLineColor As Color = Color.Lime
        Private intLineColorPrecedence As ColorPrecedence
        Private booVisible As Boolean = True
        Private booToolTipsEnabled As Boolean
        Private objXAxis As XAxis
        Private objYAxis As YAxis
        Private dblXData() As Double = New Double() {}
        Private dblYData() As Double = New Double() {}

        ' The graph the plot is on, and the ZedGraph line it is drawn as there.
        Friend objGraph As WindowsForms.ScatterGraph
        Friend objCurve As ZedGraph.LineItem

        ''' <summary>
        ''' The colour the line is drawn in. On a graph that uses its colour generator, a plot
        ''' without a UserDefinedColor or UserColor precedence is drawn in the generator's colour,
        ''' and that is the colour read here.
        ''' </summary>
        Public Property LineColor() As Color
            Get
                If objGraph IsNot Nothing AndAlso objGraph.UseColorGenerator AndAlso intLineColorPrecedence <> ColorPrecedence.UserDefinedColor AndAlso intLineColorPrecedence <> ColorPrecedence.UserColor Then
                    Return objGraph.GeneratedColor(Me)
                End If
                Return colLineColor
            End Get
            Set(ByVal colNewColor As Color)
                colLineColor = colNewColor
                Me.Changed()
            End Set
        End Property

        Public Property LineColorPrecedence() As ColorPrecedence
            Get
                Return intLineColorPrecedence
            End Get
            Set(ByVal intNewPrecedence As ColorPrecedence)
                intLineColorPrecedence = intNewPrecedence
                Me.Changed()
            End Set
        End Property

        Public Property Visible() As Boolean
            Get
                Return booVisible
            End Get
            Set(ByVal booNewVisible As Boolean)
                booVisible = booNewVisible
                If objGraph IsNot Nothing Then
                    Me.Changed()
                    ' An axis fitted to the visible plots is fitted again.
                    objGraph.UpdateScales()
                End If
            End Set
        End Property

        ''' <summary>
        ''' Whether the X and Y of the data point under the mouse are shown in a tool tip.
        ''' </summary>
        Public Property ToolTipsEnabled() As Boolean
            Get
                Return booToolTipsEnabled
            End Get
            Set(ByVal booNewEnabled As Boolean)
                booToolTipsEnabled = booNewEnabled
                Me.Changed()
            End Set
        End Property

        Public Property XAxis() As XAxis
            Get
                Return objXAxis
            End Get
            Set(ByVal objNewAxis As XAxis)
                objXAxis = objNewAxis
            End Set
        End Property

        Public Property YAxis() As YAxis
            Get
                Return objYAxis
            End Get
            Set(ByVal objNewAxis As YAxis)
                objYAxis = objNewAxis
            End Set
        End Property

        ''' <summary>
        ''' Replaces the plot's data with the points (dblX(i), dblY(i)). Where the arrays differ in
        ''' length, the points run to the end of the shorter one.
        ''' </summary>
        Public Sub PlotXY(ByVal dblX() As Double, ByVal dblY() As Double)
            Me.SetData(dblX, dblY)
            If objGraph IsNot Nothing Then
                objGraph.OnPlotDataChanged(Me)
            End If
        End Sub

        ''' <summary>
        ''' The X values of the data, as plotted.
        ''' </summary>
        Friend ReadOnly Property XData() As Double()
            Get
                Return dblXData
            End Get
        End Property

        ''' <summary>
        ''' The Y values of the data, as plotted.
        ''' </summary>
        Friend ReadOnly Property YData() As Double()
            Get
                Return dblYData
            End Get
        End Property

        ''' <summary>
        ''' Replaces the data, without telling the graph.
        ''' </summary>
        Friend Sub SetData(ByVal dblX() As Double, ByVal dblY() As Double)
            Dim lngCount As Long

            lngCount = Math.Min(dblX.Length, dblY.Length)
            ReDim dblXData(lngCount - 1)
            ReDim dblYData(lngCount - 1)
            Array.Copy(dblX, dblXData, lngCount)
            Array.Copy(dblY, dblYData, lngCount)
            If objCurve IsNot Nothing Then
                objCurve.Points = New ZedGraph.PointPairList(dblXData, dblYData)
            End If
        End Sub

        ''' <summary>
        ''' Passes the colour and visibility on to the ZedGraph line.
        ''' </summary>
        Friend Sub Changed()
            If objCurve IsNot Nothing Then
                objCurve.Color = Me.LineColor
                objCurve.IsVisible = booVisible
                objGraph.UpdateToolTips()
                objGraph.Invalidate()
            End If
        End Sub

    End Class

End Namespace
