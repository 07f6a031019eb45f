' Stand-in for the Chart control of System.Windows.Forms.DataVisualization.Charting.
' Under Mono that framework assembly is an empty shell (adding a Series or a ChartArea throws
' NotImplementedException) and no package registry serves a working copy, so frmMain's button
' pressure charts use this small replacement instead. It holds only what frmMain and its layout
' use: the chart with its Series and ChartAreas, a series' points bound with DataBindXY and
' cleared, and the Line chart type. The drawing of the line and its axes is handed to ZedGraph.

Imports System.Collections.ObjectModel
Imports System.ComponentModel
Imports ZedGraph

Namespace System.Windows.Forms.DataVisualization.Charting

    ''' <summary>
    ''' How a series is drawn. Only the line is drawn here.
    ''' </summary>
    Public Enum SeriesChartType
        Line
    End Enum

    ''' <summary>
    ''' A control that draws each of its series, as a line with its axes, inside the chart area
    ''' the series names. The chart areas share the control's height in equal bands.
    ''' </summary>
    Public Class Chart
        Inherits System.Windows.Forms.Control
        Implements ISupportInitialize

        Private ReadOnly colSeries As SeriesCollection
        Private ReadOnly colChartAreas As ChartAreaCollection
        Private booInitializing As Boolean

        Public Sub New()

            colSeries = New SeriesCollection(Me)
            colChartAreas = New ChartAreaCollection(Me)

            Me.SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw Or ControlStyles.UserPaint, True)
            Me.BackColor = Color.White

        End Sub

        ''' <summary>
        ''' The series drawn on the chart.
        ''' </summary>
        Public ReadOnly Property Series() As SeriesCollection
            Get
                Return colSeries
            End Get
        End Property

        ''' <summary>
        ''' The areas the series are drawn in.
        ''' </summary>
        Public ReadOnly Property ChartAreas() As ChartAreaCollection
            Get
                Return colChartAreas
            End Get
        End Property

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit

            booInitializing = True

        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit

            booInitializing = False
            Me.Invalidate()

        End Sub

        ''' <summary>
        ''' Redraws the chart once its series, areas or points have changed.
        ''' </summary>
        Friend Sub Redraw()

            If booInitializing Then Exit Sub

            If Me.InvokeRequired Then
                If Me.IsHandleCreated Then Me.BeginInvoke(New MethodInvoker(AddressOf Me.Invalidate))
            Else
                Me.Invalidate()
            End If

        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)

            MyBase.OnPaint(e)

            Dim intAreaCount As Integer = colChartAreas.Count
            If intAreaCount = 0 OrElse Me.ClientSize.Width < 2 OrElse Me.ClientSize.Height < 2 Then Exit Sub

            Dim sngBandHeight As Single = CSng(Me.ClientSize.Height) / intAreaCount

            For intArea As Integer = 0 To intAreaCount - 1

                Dim objArea As ChartArea = colChartAreas(intArea)
                Dim objPane As New GraphPane(New RectangleF(0, intArea * sngBandHeight, Me.ClientSize.Width, sngBandHeight), "", "", "")

                objPane.IsFontsScaled = False
                objPane.Title.IsVisible = False
                objPane.Legend.IsVisible = False
                objPane.Border.IsVisible = False
                objPane.Fill = New Fill(Me.BackColor)
                objPane.Chart.Fill = New Fill(Me.BackColor)
                objPane.XAxis.Title.IsVisible = False
                objPane.YAxis.Title.IsVisible = False
                objPane.XAxis.MajorGrid.IsVisible = True
                objPane.YAxis.MajorGrid.IsVisible = True
                objPane.XAxis.MajorGrid.Color = Color.LightGray
                objPane.YAxis.MajorGrid.Color = Color.LightGray

                For Each objSeries As Series In colSeries

                    ' A series that names no area is drawn in the first one.
                    Dim booInArea As Boolean
                    If String.IsNullOrEmpty(objSeries.ChartArea) Then
                        booInArea = (intArea = 0)
                    Else
                        booInArea = (objSeries.ChartArea = objArea.Name)
                    End If

                    If booInArea AndAlso objSeries.ChartType = SeriesChartType.Line Then
                        Dim objCurve As LineItem = objPane.AddCurve(objSeries.Name, objSeries.Points.PointList, Color.SteelBlue, SymbolType.None)
                        objCurve.Line.Width = 2
                    End If

                Next

                objPane.AxisChange(e.Graphics)
                objPane.Draw(e.Graphics)

            Next

        End Sub

    End Class

    ''' <summary>
    ''' An area of a chart, found by its name.
    ''' </summary>
    Public Class ChartArea

        Private strName As String = ""

        Public Property Name() As String
            Get
                Return strName
            End Get
            Set(value As String)
                strName = value
            End Set
        End Property

    End Class

    ''' <summary>
    ''' One line of a chart: its points, its type and the chart area it is drawn in.
    ''' </summary>
    Public Class Series

        Private strName As String = ""
        Private strChartArea As String = ""
        Private enuChartType As SeriesChartType = SeriesChartType.Line
        Private ReadOnly colPoints As DataPointCollection
        Friend objChart As Chart

        Public Sub New()

            colPoints = New DataPointCollection(Me)

        End Sub

        Public Property Name() As String
            Get
                Return strName
            End Get
            Set(value As String)
                strName = value
            End Set
        End Property

        ''' <summary>
        ''' The name of the chart area the series is drawn in.
        ''' </summary>
        Public Property ChartArea() As String
            Get
                Return strChartArea
            End Get
            Set(value As String)
                strChartArea = value
                Redraw()
            End Set
        End Property

        Public Property ChartType() As SeriesChartType
            Get
                Return enuChartType
            End Get
            Set(value As SeriesChartType)
                enuChartType = value
                Redraw()
            End Set
        End Property

        Public ReadOnly Property Points() As DataPointCollection
            Get
                Return colPoints
            End Get
        End Property

        Friend Sub Redraw()

            If objChart IsNot Nothing Then objChart.Redraw()

        End Sub

    End Class

    ''' <summary>
    ''' The points of a series.
    ''' </summary>
    Public Class DataPointCollection

        Private ReadOnly objSeries As Series
        Private ReadOnly lstPoints As New PointPairList()

        Friend Sub New(series As Series)

            objSeries = series

        End Sub

        Friend ReadOnly Property PointList() As PointPairList
            Get
                Return lstPoints
            End Get
        End Property

        Public Sub Clear()

            lstPoints.Clear()
            objSeries.Redraw()

        End Sub

        ''' <summary>
        ''' Replaces the points with one point per item: X read from the field xField of the
        ''' items of xValue, Y from the field yFields of the items of yValue, taken in step.
        ''' A missing or empty Y value leaves a gap in the line.
        ''' </summary>
        Public Sub DataBindXY(xValue As IEnumerable, xField As String, yValue As IEnumerable, yFields As String)

            lstPoints.Clear()

            Dim objXEnum As IEnumerator = xValue.GetEnumerator()
            Dim objYEnum As IEnumerator = yValue.GetEnumerator()

            Do While objXEnum.MoveNext() AndAlso objYEnum.MoveNext()

                Dim dblX As Double = ReadValue(objXEnum.Current, xField)
                Dim dblY As Double = ReadValue(objYEnum.Current, yFields)

                If Double.IsNaN(dblX) Then
                    dblX = lstPoints.Count + 1
                End If
                If Double.IsNaN(dblY) Then
                    dblY = PointPair.Missing
                End If

                lstPoints.Add(dblX, dblY)

            Loop

            objSeries.Redraw()

        End Sub

        ''' <summary>
        ''' Reads the named field of a bound item (a DataRowView or any object with that
        ''' property) as a number; NaN when it is missing or empty.
        ''' </summary>
        Private Shared Function ReadValue(objItem As Object, strField As String) As Double

            Dim objValue As Object = objItem

            If Not String.IsNullOrEmpty(strField) Then
                Dim objProperty As PropertyDescriptor = TypeDescriptor.GetProperties(objItem).Find(strField, True)
                If objProperty Is Nothing Then
                    Throw New ArgumentException("The bound data has no field named """ & strField & """.")
                End If
                objValue = objProperty.GetValue(objItem)
            End If

            If objValue Is Nothing OrElse IsDBNull(objValue) Then Return Double.NaN

            Return Convert.ToDouble(objValue)

        End Function

    End Class

    ''' <summary>
    ''' The series of a chart, by position.
    ''' </summary>
    Public Class SeriesCollection
        Inherits Collection(Of Series)

        Private ReadOnly objChart As Chart

        Friend Sub New(chart As Chart)

            objChart = chart

        End Sub

        Protected Overrides Sub InsertItem(index As Integer, item As Series)

            MyBase.InsertItem(index, item)
            item.objChart = objChart
            objChart.Redraw()

        End Sub

        Protected Overrides Sub SetItem(index As Integer, item As Series)

            Me(index).objChart = Nothing
            MyBase.SetItem(index, item)
            item.objChart = objChart
            objChart.Redraw()

        End Sub

        Protected Overrides Sub RemoveItem(index As Integer)

            Me(index).objChart = Nothing
            MyBase.RemoveItem(index)
            objChart.Redraw()

        End Sub

        Protected Overrides Sub ClearItems()

            For Each objSeries As Series In Me
                objSeries.objChart = Nothing
            Next
            MyBase.ClearItems()
            objChart.Redraw()

        End Sub

    End Class

    ''' <summary>
    ''' The chart areas of a chart, by position.
    ''' </summary>
    Public Class ChartAreaCollection
        Inherits Collection(Of ChartArea)

        Private ReadOnly objChart As Chart

        Friend Sub New(chart As Chart)

            objChart = chart

        End Sub

        Protected Overrides Sub InsertItem(index As Integer, item As ChartArea)

            MyBase.InsertItem(index, item)
            objChart.Redraw()

        End Sub

        Protected Overrides Sub SetItem(index As Integer, item As ChartArea)

            MyBase.SetItem(index, item)
            objChart.Redraw()

        End Sub

        Protected Overrides Sub RemoveItem(index As Integer)

            MyBase.RemoveItem(index)
            objChart.Redraw()

        End Sub

        Protected Overrides Sub ClearItems()

            MyBase.ClearItems()
            objChart.Redraw()

        End Sub

    End Class

End Namespace
