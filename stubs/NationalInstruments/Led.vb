' Stands in for the Led control of National Instruments Measurement Studio's Windows Forms
' controls, which no package registry serves. frmMain shows its connection, stream, mode and TTL
' input states on these lamps. It holds only what frmMain and its layout use: Value, OnColor and
' OffColor.

Namespace NationalInstruments.UI.WindowsForms

    ''' <summary>
    ''' A round lamp, lit in OnColor while Value is True and in its off colour while it is False.
    ''' </summary>
    Public Class Led
        Inherits System.Windows.Forms.Control
        Implements ISupportInitialize

        Private booValue As Boolean
        Private colOnColor As Color = Color.Lime
        Private colOffColor As Color = Color.Empty

        Public Sub New()
            Me.SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw Or ControlStyles.UserPaint, True)
        End Sub

        Public Property Value() As Boolean
            Get
                Return booValue
            End Get
            Set(ByVal booNewValue As Boolean)
                If booNewValue <> booValue Then
                    booValue = booNewValue
                    Me.Invalidate()
                End If
            End Set
        End Property

        Public Property OnColor() As Color
            Get
                Return colOnColor
            End Get
            Set(ByVal colNewColor As Color)
                colOnColor = colNewColor
                Me.Invalidate()
            End Set
        End Property

        ''' <summary>
        ''' The colour of the unlit lamp. Until it is set, it is the on colour at a third of its
        ''' brightness.
        ''' </summary>
        Public Property OffColor() As Color
            Get
                If colOffColor.IsEmpty Then
                    Return Color.FromArgb(colOnColor.R \ 3, colOnColor.G \ 3, colOnColor.B \ 3)
                End If
                Return colOffColor
            End Get
            Set(ByVal colNewColor As Color)
                colOffColor = colNewColor
                Me.Invalidate()
            End Set
        End Property

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            Dim intDiameter As Integer
            Dim rctLamp As Rectangle
            Dim colLamp As Color

            MyBase.OnPaint(e)
            intDiameter = Math.Min(Me.ClientSize.Width, Me.ClientSize.Height) - 2
            If intDiameter < 2 Then
                Exit Sub
            End If

            rctLamp = New Rectangle((Me.ClientSize.Width - intDiameter) \ 2, (Me.ClientSize.Height - intDiameter) \ 2, intDiameter, intDiameter)
            If booValue Then
                colLamp = colOnColor
            Else
                colLamp = Me.OffColor
            End If

            e.Graphics.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
            Using brsLamp As New SolidBrush(colLamp)
                e.Graphics.FillEllipse(brsLamp, rctLamp)
            End Using
            ' A small glint at the upper left shows the lamp as lit.
            If booValue Then
                Using brsGlint As New SolidBrush(Color.FromArgb(150, Color.White))
                    e.Graphics.FillEllipse(brsGlint, rctLamp.X + intDiameter \ 5, rctLamp.Y + intDiameter \ 5, intDiameter \ 4, intDiameter \ 4)
                End Using
            End If
            Using penRim As New Pen(Color.DimGray, 2)
                e.Graphics.DrawEllipse(penRim, rctLamp)
            End Using
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            Me.Invalidate()
        End Sub

    End Class

End Namespace
