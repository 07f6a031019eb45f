' Stands in for the Legend control of National Instruments Measurement Studio's Windows Forms
' controls, which no package registry serves. frmTimeLockGraphMDI names its five button plots with
' it. It holds only what that form's designer file uses: a caption with its back colour, and items
' that each name a plot.

Namespace NationalInstruments.UI.WindowsForms

    ''' <summary>
    ''' A caption over a list of items, each shown as a swatch in its plot's colour beside its text.
    ''' </summary>
    Public Class Legend
        Inherits System.Windows.Forms.Control
        Implements ISupportInitialize

        Private strCaption As String = ""
        Private colCaptionBackColor As Color = SystemColors.Control
        Private ReadOnly lstItems As ItemCollection(Of LegendItem)

        Public Sub New()
            lstItems = New ItemCollection(Of LegendItem)(AddressOf ItemAdded)
            Me.SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw Or ControlStyles.UserPaint, True)
        End Sub

        Public Property Caption() As String
            Get
                Return strCaption
            End Get
            Set(ByVal strNewCaption As String)
                strCaption = strNewCaption
                Me.Invalidate()
            End Set
        End Property

        Public Property CaptionBackColor() As Color
            Get
                Return colCaptionBackColor
            End Get
            Set(ByVal colNewColor As Color)
                colCaptionBackColor = colNewColor
                Me.Invalidate()
            End Set
        End Property

        Public ReadOnly Property Items() As ItemCollection(Of LegendItem)
            Get
                Return lstItems
            End Get
        End Property

        Private Sub ItemAdded(ByVal objItem As LegendItem)
            objItem.objLegend = Me
            Me.Invalidate()
        End Sub

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            Dim intRowHeight As Integer
            Dim intTop As Integer
            Dim rctCaption As Rectangle
            Dim rctSwatch As Rectangle
            Dim objItem As LegendItem

            MyBase.OnPaint(e)
            intRowHeight = Me.Font.Height + 6
            intTop = 0

            If strCaption <> "" Then
                rctCaption = New Rectangle(0, 0, Me.ClientSize.Width, intRowHeight)
                Using brsCaption As New SolidBrush(colCaptionBackColor)
                    e.Graphics.FillRectangle(brsCaption, rctCaption)
                End Using
                TextRenderer.DrawText(e.Graphics, strCaption, Me.Font, rctCaption, Me.ForeColor, TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter)
                intTop = intRowHeight
            End If

            For Each objItem In lstItems
                rctSwatch = New Rectangle(4, intTop + 4, 18, intRowHeight - 8)
                If objItem.Source IsNot Nothing Then
                    Using brsSwatch As New SolidBrush(objItem.Source.LineColor)
                        e.Graphics.FillRectangle(brsSwatch, rctSwatch)
                    End Using
                    e.Graphics.DrawRectangle(Pens.DimGray, rctSwatch)
                End If
                TextRenderer.DrawText(e.Graphics, objItem.Text, Me.Font, New Point(rctSwatch.Right + 6, intTop + 3), Me.ForeColor)
                intTop = intTop + intRowHeight
            Next

            ControlPaint.DrawBorder3D(e.Graphics, Me.ClientRectangle, Border3DStyle.SunkenOuter)
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            Me.Invalidate()
        End Sub

    End Class

End Namespace

Namespace NationalInstruments.UI

    ''' <summary>
    ''' One line of a legend: the text that names a plot, its Source.
    ''' </summary>
    Public Class LegendItem

        Private objSource As ScatterPlot
        Private strText As String = ""

        ' The legend that shows the item.
        Friend objLegend As WindowsForms.Legend

        Public Property Source() As ScatterPlot
            Get
                Return objSource
            End Get
            Set(ByVal objNewSource As ScatterPlot)
                objSource = objNewSource
                Me.Changed()
            End Set
        End Property

        Public Property Text() As String
            Get
                Return strText
            End Get
            Set(ByVal strNewText As String)
                strText = strNewText
                Me.Changed()
            End Set
        End Property

        Private Sub Changed()
            If objLegend IsNot Nothing Then
                objLegend.Invalidate()
            End If
        End Sub

    End Class

End Namespace
