' Stands in for the Switch control of National Instruments Measurement Studio's Windows Forms
' controls, which no package registry serves. frmMain shows the five pad buttons on these, and
' frmSettings uses them as the channel buttons. It holds only what those forms and their designer
' files use: Value, OnColor, SwitchStyle, InteractionMode, CaptionPosition and StateChanged.

Namespace NationalInstruments.UI.WindowsForms

    ''' <summary>
    ''' A push button that holds a Boolean Value and lights in OnColor while the value is True.
    ''' Pressing it with the left mouse button flips the value, and releasing it flips the value
    ''' back. StateChanged is raised on every change of the value, by the mouse or by code.
    ''' </summary>
    Public Class Switch
        Inherits System.Windows.Forms.Control
        Implements ISupportInitialize

        Private booValue As Boolean
        Private booPressed As Boolean
        Private colOnColor As Color = Color.Lime
        Private intSwitchStyle As SwitchStyle = SwitchStyle.PushButton
        Private intInteractionMode As BooleanInteractionMode = BooleanInteractionMode.SwitchUntilReleased
        Private intCaptionPosition As CaptionPosition = CaptionPosition.Bottom

        Public Event StateChanged As EventHandler(Of ActionEventArgs)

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
                    RaiseEvent StateChanged(Me, New ActionEventArgs())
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

        Public Property SwitchStyle() As SwitchStyle
            Get
                Return intSwitchStyle
            End Get
            Set(ByVal intNewStyle As SwitchStyle)
                intSwitchStyle = intNewStyle
                Me.Invalidate()
            End Set
        End Property

        Public Property InteractionMode() As BooleanInteractionMode
            Get
                Return intInteractionMode
            End Get
            Set(ByVal intNewMode As BooleanInteractionMode)
                intInteractionMode = intNewMode
            End Set
        End Property

        ''' <summary>
        ''' Where the caption would go. The forms give these switches no caption text, so nothing is
        ''' drawn for it.
        ''' </summary>
        Public Property CaptionPosition() As CaptionPosition
            Get
                Return intCaptionPosition
            End Get
            Set(ByVal intNewPosition As CaptionPosition)
                intCaptionPosition = intNewPosition
            End Set
        End Property

        Protected Overrides Sub OnMouseDown(ByVal e As MouseEventArgs)
            ' The value flips before MouseDown is raised, so a handler already sees the new state.
            If e.Button = MouseButtons.Left Then
                booPressed = True
                Me.Value = Not booValue
            End If
            MyBase.OnMouseDown(e)
        End Sub

        Protected Overrides Sub OnMouseUp(ByVal e As MouseEventArgs)
            ' SwitchUntilReleased: the release puts the value back.
            If booPressed AndAlso e.Button = MouseButtons.Left Then
                booPressed = False
                Me.Value = Not booValue
            End If
            MyBase.OnMouseUp(e)
        End Sub

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            Dim rctButton As Rectangle
            Dim rctFace As Rectangle
            Dim intInset As Integer
            Dim colFace As Color

            MyBase.OnPaint(e)
            rctButton = Me.ClientRectangle
            If rctButton.Width < 4 OrElse rctButton.Height < 4 Then
                Exit Sub
            End If

            ' The bezel looks pressed in while the value is True.
            If booValue Then
                ControlPaint.DrawButton(e.Graphics, rctButton, ButtonState.Pushed)
                colFace = colOnColor
            Else
                ControlPaint.DrawButton(e.Graphics, rctButton, ButtonState.Normal)
                colFace = Color.FromArgb(colOnColor.R \ 3, colOnColor.G \ 3, colOnColor.B \ 3)
            End If

            intInset = Math.Max(3, Math.Min(rctButton.Width, rctButton.Height) \ 5)
            rctFace = Rectangle.Inflate(rctButton, -intInset, -intInset)
            Using brsFace As New SolidBrush(colFace)
                e.Graphics.FillRectangle(brsFace, rctFace)
            End Using
            ControlPaint.DrawBorder3D(e.Graphics, rctFace, Border3DStyle.SunkenOuter)
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            Me.Invalidate()
        End Sub

    End Class

End Namespace
