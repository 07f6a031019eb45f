' Stands in for National Instruments Measurement Studio's Windows Forms controls, which no package
' registry serves. This file holds the small types the graphs, cursors and switches share: their
' enumerations, their event arguments, a range of values and a number format. Only the members the
' program's forms use are here.

Namespace NationalInstruments.UI

    ''' <summary>
    ''' What a drag with the left mouse button does in the plot area of a graph.
    ''' </summary>
    Public Enum GraphDefaultInteractionMode
        ' Drag a rectangle; only the X range is zoomed to it.
        ZoomX = 0
        ' Drag a rectangle; only the Y range is zoomed to it.
        ZoomY = 1
        ' Drag a rectangle; both ranges are zoomed to it.
        ZoomXY = 2
        ' A click halves both ranges about the point clicked.
        ZoomAroundPoint = 3
        ' Dragging moves the X range.
        PanX = 4
        ' Dragging moves the Y range.
        PanY = 5
        ' Dragging moves both ranges.
        PanXY = 6
        ' The mouse neither zooms nor pans; cursors can still be dragged.
        None = 7
    End Enum

    ''' <summary>
    ''' How a cursor follows its plot. A cursor that is not NearestPoint moves freely.
    ''' </summary>
    Public Enum CursorSnapMode
        ' The cursor sits on the data point of its plot whose X is nearest the X it is given.
        NearestPoint = 1
    End Enum

    ''' <summary>
    ''' How an axis finds its range. An axis that is neither of these, as a new axis is, fits its
    ''' range loosely round all the data, on whole divisions.
    ''' </summary>
    Public Enum AxisMode
        ' The range stays as set.
        Fixed = 1
        ' The range runs exactly from the least to the greatest value of the visible plots.
        AutoScaleVisibleExact = 6
    End Enum

    ''' <summary>
    ''' How a switch is drawn.
    ''' </summary>
    Public Enum SwitchStyle
        ' A square button whose face lights in the on colour.
        PushButton = 0
    End Enum

    ''' <summary>
    ''' How a switch answers the mouse.
    ''' </summary>
    Public Enum BooleanInteractionMode
        ' Pressing the switch flips its value and releasing it flips the value back.
        SwitchUntilReleased = 0
    End Enum

    ''' <summary>
    ''' How the scale of an axis itself answers the mouse. Zoom and pan in the plot area are set on
    ''' the graph, not here.
    ''' </summary>
    Public Enum ScaleInteractionMode
        ' The scale takes no mouse input of its own.
        None = 0
    End Enum

    ''' <summary>
    ''' Whose colour a plot is drawn in. A plot that is neither of these, as a new plot is, takes
    ''' the colour the graph's colour generator gives it when the graph uses one.
    ''' </summary>
    Public Enum ColorPrecedence
        ' The plot's own LineColor.
        UserDefinedColor = 1
        ' The plot's own LineColor.
        UserColor = 2
    End Enum

    ''' <summary>
    ''' How the format text of a FormatString is read.
    ''' </summary>
    Public Enum FormatStringMode
        ' As a .NET numeric format, for example "########" for a whole number.
        Numeric = 0
    End Enum

    ''' <summary>
    ''' Where a control's caption goes.
    ''' </summary>
    Public Enum CaptionPosition
        Bottom = 0
    End Enum

    ''' <summary>
    ''' Sent with a graph's PlotDataChanged event when data is plotted on one of its plots, or its
    ''' data is cleared.
    ''' </summary>
    Public Class XYPlotDataChangedEventArgs
        Inherits EventArgs
    End Class

    ''' <summary>
    ''' Sent with a switch's StateChanged event when its value changes.
    ''' </summary>
    Public Class ActionEventArgs
        Inherits EventArgs
    End Class

    ''' <summary>
    ''' A range of values from Minimum to Maximum.
    ''' </summary>
    Public Class Range

        Private ReadOnly dblMinimum As Double
        Private ReadOnly dblMaximum As Double

        Public Sub New(ByVal dblMinimumValue As Double, ByVal dblMaximumValue As Double)
            dblMinimum = dblMinimumValue
            dblMaximum = dblMaximumValue
        End Sub

        Public ReadOnly Property Minimum() As Double
            Get
                Return dblMinimum
            End Get
        End Property

        Public ReadOnly Property Maximum() As Double
            Get
                Return dblMaximum
            End Get
        End Property

    End Class

    ''' <summary>
    ''' The format in which a value is shown, as an axis label or in a cursor's label.
    ''' </summary>
    Public Class FormatString

        Private ReadOnly strFormat As String

        ''' <summary>
        ''' Numeric, the only mode, reads the text as a .NET numeric format.
        ''' </summary>
        Public Sub New(ByVal intFormatMode As FormatStringMode, ByVal strFormatText As String)
            strFormat = strFormatText
        End Sub

        ''' <summary>
        ''' The .NET format text, as ZedGraph takes it for a scale's labels.
        ''' </summary>
        Friend ReadOnly Property Format() As String
            Get
                Return strFormat
            End Get
        End Property

        ''' <summary>
        ''' The value as text. A "#" format leaves no digit for a zero, as .NET formats it.
        ''' </summary>
        Friend Function FormatValue(ByVal dblValue As Double) As String
            Return dblValue.ToString(strFormat)
        End Function

    End Class

End Namespace
