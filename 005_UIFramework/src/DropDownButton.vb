' Draws and runs a split push button whose main area and 20-pixel drop-down area each keep their
' own visual state, and raises a separate click event for each. The mouse handlers work out which
' area holds the pointer from the renderer's bounds methods, then call SetButtonVisualState and
' SetDropDownButtonVisualState. Those methods store Normal, Hot, Pressed or Disabled in the cached
' state properties. Each change to a cached state repaints the control, and OnPaint hands both
' states to the renderer. A click is only recognised on mouse-up, by reading the Pressed state
' that mouse-down left behind, so the down, move and up handlers depend on one another's state.
Imports System.ComponentModel
Imports System.Windows.Forms.VisualStyles
Imports ContentAlignment = System.Drawing.ContentAlignment

<ToolboxBitmap(GetType(System.Windows.Forms.Button))> _
Public Class DropDownButton

    ''' <summary>
    ''' DropDownButtonClicked is raised before the attached menu is shown. A handler can therefore
    ''' still assign or replace DropDownMenu and have that menu appear.
    ''' </summary>
    Public Event DropDownButtonClicked As EventHandler
    Public Event ButtonClicked As EventHandler

    ''' <summary>
    ''' These two cached states are the only record of a press in progress; IsButtonClicked and
    ''' IsDropDownButtonClicked read them instead of keeping separate flags.
    ''' </summary>
    Private pbsButtonState As PushButtonState = PushButtonState.Normal
    Private pbsDropDownButtonState As PushButtonState = PushButtonState.Normal
    Private ddbrRenderer As DropDownButtonRenderer
    Private caTextAlign As ContentAlignment = ContentAlignment.MiddleCenter
    Private cmDropDownMenu As ContextMenuStrip
    Private bDropDownButtonEnabled As Boolean = True

    Protected Overrides Sub OnEnabledChanged(ByVal e As System.EventArgs)
        MyBase.OnEnabledChanged(e)
        'Update the cached button-states:
        If Not Enabled Then
            ButtonState = PushButtonState.Disabled
            DropDownButtonState = PushButtonState.Disabled
        Else
            SetButtonVisualState(False, False)
            SetDropDownButtonVisualState(False, False)
        End If
    End Sub

    Public Property DropDownButtonEnabled() As Boolean
        Get
            Return bDropDownButtonEnabled
        End Get

        Set(ByVal Value As Boolean)
            bDropDownButtonEnabled = Value
            ' Turning the drop-down area back on resets it to Normal even if the pointer is over
            ' it; Hot returns on the next mouse move.
            If Not Value Then
                DropDownButtonState = PushButtonState.Disabled
            Else
                SetDropDownButtonVisualState(False, False)
            End If
            Me.Refresh()
        End Set
    End Property

    Protected Overridable Property ButtonState() As PushButtonState
        Get
            Return pbsButtonState
        End Get
        Set(ByVal Value As PushButtonState)
            ' Repainting only on an actual change keeps a stream of mouse moves inside one area
            ' from redrawing the control on every event.
            If Value <> pbsButtonState Then
                pbsButtonState = Value
                Me.Refresh()
            End If
        End Set
    End Property

    Protected Overridable Property DropDownButtonState() As PushButtonState
        Get
            Return pbsDropDownButtonState
        End Get
        Set(ByVal Value As PushButtonState)
            If Value <> pbsDropDownButtonState Then
                pbsDropDownButtonState = Value
                Me.Refresh()
            End If
        End Set
    End Property

    ''' <summary>
    ''' Use this property to set the context-menu that should be shown when the dropdown-area of the control is clicked.
    ''' </summary>
    Public Overridable Property DropDownMenu() As ContextMenuStrip
        Get
            Return cmDropDownMenu
        End Get
        Set(ByVal Value As ContextMenuStrip)
            cmDropDownMenu = Value
        End Set
    End Property

    Public Overrides Property BackColor() As System.Drawing.Color
        Get
            Return MyBase.BackColor
        End Get
        Set(ByVal value As Color)
            MyBase.BackColor = value
        End Set
    End Property


    ''' <summary>
    ''' Use this function to declare your own renderer.
    ''' </summary>
    ''' <returns>An instance of the renderer to be used.</returns>
    Protected Overridable Function InitializeDefaultRenderer() As DropDownButtonRenderer
        ' Called from the constructor, so an override runs before the derived class's own
        ' constructor body and field initialisers have executed.
        Return New DropDownButtonRenderer
    End Function

    Public Overridable Property TextAlign() As ContentAlignment
        Get
            Return caTextAlign
        End Get
        Set(ByVal Value As ContentAlignment)
            ' The new alignment takes effect because OnPaint asks the renderer for text format
            ' flags on every paint.
            caTextAlign = Value
            Me.Refresh()
        End Set
    End Property

    ''' <summary>
    ''' Hidden from the property grid. Setting it to Nothing makes OnPaint draw only the base
    ''' control and makes every mouse handler ignore input.
    ''' </summary>
    <Browsable(False)> _
    Public Overridable Property Renderer() As DropDownButtonRenderer
        Get
            Return ddbrRenderer
        End Get
        Set(ByVal Value As DropDownButtonRenderer)
            ddbrRenderer = Value
            Me.Refresh()
        End Set
    End Property

    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        MyBase.OnPaint(e)
        ' The main area is drawn with the control's text, background image and alignment flags.
        ' The drop-down area is drawn with empty text, no image and default flags, so only the
        ' renderer's arrow marks it.
        If Renderer IsNot Nothing Then
            Dim rbButtonBounds As Rectangle = ddbrRenderer.GetButtonBounds(Me)
            Dim rbDropDownButtonBounds As Rectangle = ddbrRenderer.GetDropDownButtonBounds(Me)

            Renderer.DrawButton(e.Graphics, _
                New DropDownButtonRenderingArgs(Text, Font, rbButtonBounds, BackgroundImage, rbButtonBounds, ForeColor, BackColor, _
                    Renderer.GetTextFormatFlags(Me), Focused, True, ClientRectangle), _
            ButtonState)

            ' The drop-down area is painted after the main area; with the default bounds the two
            ' rectangles do not overlap.
            Renderer.DrawDropDownButton(e.Graphics, _
                New DropDownButtonRenderingArgs(String.Empty, Font, rbDropDownButtonBounds, Nothing, _
                rbButtonBounds, ForeColor, BackColor, TextFormatFlags.Default, Focused, False, ClientRectangle), _
            DropDownButtonState)
        End If
    End Sub

    Public Sub New()
        MyBase.New()
        InitializeComponent()
        ' These styles must be set before BackColor is made Transparent below, because WinForms
        ' rejects a transparent back colour unless SupportsTransparentBackColor is on.
        SetStyle(ControlStyles.AllPaintingInWmPaint Or _
            ControlStyles.ResizeRedraw Or _
            ControlStyles.SupportsTransparentBackColor Or _
            ControlStyles.OptimizedDoubleBuffer Or _
            ControlStyles.UserPaint, True)
        Renderer = InitializeDefaultRenderer()
        Me.BackColor = Color.Transparent
    End Sub

    Protected Overrides Sub OnMouseDown(ByVal e As System.Windows.Forms.MouseEventArgs)
        MyBase.OnMouseDown(e)
        ' A left press marks only the area under the pointer as Pressed. A press outside both
        ' rectangles leaves both states unchanged.
        If e.Button = MouseButtons.Left AndAlso Not Renderer Is Nothing Then
            If Renderer.GetButtonBounds(Me).Contains(e.Location) Then
                SetButtonVisualState(True, True)
                Me.Refresh()
            ElseIf Renderer.GetDropDownButtonBounds(Me).Contains(e.Location) Then
                SetDropDownButtonVisualState(True, True)
                Me.Refresh()
            End If
        End If
    End Sub

    Protected Overrides Sub OnMouseUp(ByVal e As System.Windows.Forms.MouseEventArgs)
        MyBase.OnMouseUp(e)
        If e.Button = MouseButtons.Left AndAlso Not Renderer Is Nothing Then
            ' Clicks are detected from the Pressed state that OnMouseDown cached, and count only
            ' when released on the same area. They must be raised before the states are
            ' recomputed below, which clears Pressed.
            If IsDropDownButtonClicked AndAlso Renderer.GetDropDownButtonBounds(Me).Contains(e.Location) Then
                Me.OnDropDownButtonClicked(New EventArgs)
            End If
            If IsButtonClicked AndAlso Renderer.GetButtonBounds(Me).Contains(e.Location) Then
                Me.OnButtonClicked(New EventArgs)
            End If

            ' After any click events, the states are rebuilt from the release position: the area
            ' under the pointer becomes Hot and every Pressed flag is cleared.
            If Renderer.GetButtonBounds(Me).Contains(e.Location) Then
                SetButtonVisualState(True, False)
                SetDropDownButtonVisualState(False, False)

            ElseIf Renderer.GetDropDownButtonBounds(Me).Contains(e.Location) Then
                SetButtonVisualState(False, False)
                SetDropDownButtonVisualState(True, False)
            Else
                SetButtonVisualState(False, False)
                SetDropDownButtonVisualState(False, False)
            End If
        End If
    End Sub

    Protected Overrides Sub OnMouseMove(ByVal e As System.Windows.Forms.MouseEventArgs)
        MyBase.OnMouseMove(e)
        If Not Renderer Is Nothing Then
            ' While the left button is held, the pressed area keeps Pressed wherever the pointer
            ' goes, except that entering the main area resets the drop-down area to not pressed.
            If Renderer.GetButtonBounds(Me).Contains(e.Location) Then
                SetButtonVisualState(True, IsButtonClicked)
                SetDropDownButtonVisualState(False, False)

            ElseIf Renderer.GetDropDownButtonBounds(Me).Contains(e.Location) Then
                ' Example: press the drop-down area, drag over the main area, then drag back. The
                ' drop-down state went to Normal over the main area, so IsDropDownButtonClicked is
                ' False on return and releasing there raises no event.
                SetButtonVisualState(False, IsButtonClicked)
                SetDropDownButtonVisualState(True, IsDropDownButtonClicked)

            Else
                SetButtonVisualState(False, IsButtonClicked)
                SetDropDownButtonVisualState(False, IsDropDownButtonClicked)
            End If
        End If
    End Sub

    Protected Overrides Sub OnMouseLeave(ByVal e As System.EventArgs)
        MyBase.OnMouseLeave(e)
        ' When this fires, both states are cleared including Pressed, so a press is not kept after
        ' the pointer leaves and returns.
        If Not Renderer Is Nothing Then
            SetButtonVisualState(False, False)
            SetDropDownButtonVisualState(False, False)
        End If
    End Sub

    Protected Overridable Sub OnDropDownButtonClicked(ByVal e As EventArgs)
        RaiseEvent DropDownButtonClicked(Me, e)
        OnDropDown(e)
    End Sub

    Protected Overridable Sub OnDropDown(ByVal e As EventArgs)
        If Not cmDropDownMenu Is Nothing Then
            ' Opens the menu at the control's left edge, directly below it, because the point is
            ' given in this control's client coordinates.
            cmDropDownMenu.Show(Me, New Point(0, Height))
        End If
    End Sub

    Protected Overridable Sub OnButtonClicked(ByVal e As EventArgs)
        RaiseEvent ButtonClicked(Me, e)
    End Sub

    Protected Overridable Sub SetButtonVisualState(ByVal hot As Boolean, ByVal clicked As Boolean)
        ' Precedence is Disabled, then Pressed, then Hot, then Normal; a pressed area stays
        ' Pressed even while the pointer is outside it.
        If Enabled = False Then
            ButtonState = PushButtonState.Disabled
        ElseIf clicked Then
            ButtonState = PushButtonState.Pressed
        ElseIf hot Then
            ButtonState = PushButtonState.Hot
        Else
            ButtonState = PushButtonState.Normal
        End If
    End Sub

    Protected Overridable Sub SetDropDownButtonVisualState(ByVal hot As Boolean, ByVal clicked As Boolean)
        If Enabled = False OrElse DropDownButtonEnabled = False Then
            DropDownButtonState = PushButtonState.Disabled
        ElseIf clicked Then
            DropDownButtonState = PushButtonState.Pressed
        ElseIf hot Then
            DropDownButtonState = PushButtonState.Hot
        Else
            DropDownButtonState = PushButtonState.Normal
        End If
    End Sub

    ''' <summary>
    ''' True only between a mouse-down on the main area and the next reset to a non-pressed state.
    ''' </summary>
    Protected ReadOnly Property IsButtonClicked() As Boolean
        Get
            Return ButtonState = PushButtonState.Pressed
        End Get
    End Property

    Protected ReadOnly Property IsDropDownButtonClicked() As Boolean
        Get
            Return DropDownButtonState = PushButtonState.Pressed
        End Get
    End Property

End Class
