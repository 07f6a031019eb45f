' Stands in for the axes of National Instruments Measurement Studio's Windows Forms graphs, which
' no package registry serves. It holds only what the graph forms and their designer files use: an
' axis's caption, mode, range, major division label format and interaction mode. The first X axis
' and the first Y axis of a ScatterGraph are drawn by the X and Y axes of its ZedGraph pane.

Namespace NationalInstruments.UI

    ''' <summary>
    ''' What an X axis and a Y axis have in common.
    ''' </summary>
    Public MustInherit Class Scale

        Private strCaption As String = ""
        Private intMode As AxisMode
        Private objFixedRange As New Range(0, 10)
        Private intInteractionMode As ScaleInteractionMode
        Private ReadOnly objMajorDivisions As MajorDivisions

        ' The graph that draws this axis, and the ZedGraph axis it draws it with.
        Friend objGraph As WindowsForms.ScatterGraph
        Friend objZedAxis As ZedGraph.Axis

        Protected Sub New()
            objMajorDivisions = New MajorDivisions(Me)
        End Sub

        ''' <summary>
        ''' The axis title.
        ''' </summary>
        Public Property Caption() As String
            Get
                Return strCaption
            End Get
            Set(ByVal strNewCaption As String)
                strCaption = strNewCaption
                Me.Changed()
            End Set
        End Property

        Public Property Mode() As AxisMode
            Get
                Return intMode
            End Get
            Set(ByVal intNewMode As AxisMode)
                intMode = intNewMode
                Me.Changed()
            End Set
        End Property

        ''' <summary>
        ''' The range the axis shows now, after any autoscale, zoom or pan. Setting it fixes the
        ''' axis to that range.
        ''' </summary>
        Public Property Range() As Range
            Get
                If objZedAxis IsNot Nothing Then
                    Return New Range(objZedAxis.Scale.Min, objZedAxis.Scale.Max)
                End If
                Return objFixedRange
            End Get
            Set(ByVal objNewRange As Range)
                objFixedRange = objNewRange
                intMode = AxisMode.Fixed
                Me.Changed()
            End Set
        End Property

        Public ReadOnly Property MajorDivisions() As MajorDivisions
            Get
                Return objMajorDivisions
            End Get
        End Property

        ''' <summary>
        ''' How the scale itself answers the mouse. Only None is known, so the scale takes no mouse
        ''' input of its own.
        ''' </summary>
        Public Property InteractionMode() As ScaleInteractionMode
            Get
                Return intInteractionMode
            End Get
            Set(ByVal intNewMode As ScaleInteractionMode)
                intInteractionMode = intNewMode
            End Set
        End Property

        ''' <summary>
        ''' The range set for a Fixed axis.
        ''' </summary>
        Friend ReadOnly Property FixedRange() As Range
            Get
                Return objFixedRange
            End Get
        End Property

        ''' <summary>
        ''' Has the graph that draws the axis fit it again.
        ''' </summary>
        Friend Sub Changed()
            If objGraph IsNot Nothing Then
                objGraph.UpdateScales()
            End If
        End Sub

    End Class

    Public Class XAxis
        Inherits Scale
    End Class

    Public Class YAxis
        Inherits Scale
    End Class

    ''' <summary>
    ''' The major divisions of an axis, which carry its labels and grid lines.
    ''' </summary>
    Public Class MajorDivisions

        Private ReadOnly objScale As Scale
        Private objLabelFormat As FormatString

        Friend Sub New(ByVal objOwnerScale As Scale)
            objScale = objOwnerScale
        End Sub

        Public Property LabelFormat() As FormatString
            Get
                Return objLabelFormat
            End Get
            Set(ByVal objNewFormat As FormatString)
                objLabelFormat = objNewFormat
                objScale.Changed()
            End Set
        End Property

    End Class

End Namespace
