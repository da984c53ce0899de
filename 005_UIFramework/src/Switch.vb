' A two-state toggle control that draws itself entirely in OnPaint. A mouse press flips
' SwitchState between Left and Right, and the SwitchState setter repaints and raises StateChanged.
' OnPaint reads the state to pick the color and place the knob at the left or right edge. If
' ShowText is set, it draws the matching label on the side opposite the knob. Hover state lives in
' _Hover, which mouse enter and move set and mouse leave clears, and it adds a translucent overlay
' to the frame and knob. Every property setter except Text's calls Invalidate, so changes show on
' the next paint.
Imports System.Drawing.Drawing2D
Imports System.ComponentModel


''' <summary>
''' DefaultEvent makes StateChanged the event the designer wires up when the control is
''' double-clicked.
''' </summary>
<DefaultEvent("StateChanged")> Public Class Switch
    Inherits Control

    ''' <summary>
    ''' The control starts in the Left state, so the knob sits at the left edge in LeftColor until
    ''' the first press.
    ''' </summary>
    Private _SwitchState As SwitchState = SwitchState.Left
    Private _LeftText As String = "Off"
    Private _RightText As String = "On"
    Private _LeftColor As Color = Color.SteelBlue
    Private _RightColor As Color = SystemColors.ControlDarkDark
    ''' <summary>
    ''' Width of the knob in pixels at either edge.
    ''' </summary>
    Private _SwitchWidth As Integer = 15
    Private _ShowText As Boolean = False
    ''' <summary>
    ''' True while the pointer is over the control; OnPaint uses it to add the light overlays.
    ''' </summary>
    Private _Hover As Boolean = False
    ''' <summary>
    ''' Half-transparent white (alpha 80 of 255) painted over the frame and knob color while
    ''' hovered, lightening them rather than replacing them.
    ''' </summary>
    Private _LeftLightColor As Color = Color.FromArgb(80, Color.White)
    Private _RightLightColor As Color = Color.FromArgb(80, Color.White)

    Public Sub New()
        InitializeComponent()
        ' OnPaint draws everything itself, so these styles route all painting through it into a
        ' buffer. ResizeRedraw repaints on each resize because the knob and text positions depend
        ' on Width and Height.
        SetStyle(ControlStyles.AllPaintingInWmPaint, True)
        SetStyle(ControlStyles.OptimizedDoubleBuffer, True)
        SetStyle(ControlStyles.ResizeRedraw, True)
        SetStyle(ControlStyles.UserPaint, True)
        SetStyle(ControlStyles.SupportsTransparentBackColor, True)
    End Sub


    ''' <summary>
    ''' Raised by the SwitchState setter on every assignment, including one that keeps the same
    ''' value.
    ''' </summary>
    Event StateChanged(ByVal sender As Object, ByVal e As EventArgs)

    Protected Overrides Sub OnPaint(pe As PaintEventArgs)
        MyBase.OnPaint(pe)
        Dim grfx As Graphics = pe.Graphics
        grfx.SmoothingMode = SmoothingMode.HighQuality
        ' AeroMode chooses antialiased text instead of ClearType grid fitting.
        If AeroMode Then
            grfx.TextRenderingHint = Drawing.Text.TextRenderingHint.AntiAlias
        Else
            grfx.TextRenderingHint = Drawing.Text.TextRenderingHint.ClearTypeGridFit
        End If
        ' The whole client area is cleared to BackColor first, so the knob from the previous state
        ' does not remain.
        grfx.FillRectangle(New SolidBrush(BackColor), ClientRectangle)

        ' Left state: frame and knob in LeftColor, knob at x 0, label ending at the right edge.
        If SwitchState = SwitchState.Left Then
            If _Hover = True Then
                ' The frame is inset 3 pixels top and bottom (y 3, height Height - 6), while the
                ' knob spans from y 1 to the bottom, so the knob stands out above and below the
                ' frame.
                grfx.DrawRectangle(New Pen(LeftColor), 0, 3, Width - 1, Height - 6)
                grfx.DrawRectangle(New Pen(_LeftLightColor), 0, 3, Width - 1, Height - 6)
            ElseIf _Hover = False Then
                grfx.DrawRectangle(New Pen(LeftColor), 0, 3, Width - 1, Height - 6)
            End If
            If ShowText = True Then
                Dim st = grfx.MeasureString(LeftText, Font)
                ' The label ends one pixel from the right edge, opposite the knob. Vertically it
                ' centers the measured height and shifts 3 pixels down; for example, Height 24 and
                ' text height 14 give y 8.
                Dim stPoint As New Point(Width - (st.Width + 1), (Height - st.Height) / 2 + 3)
                Dim sf As New StringFormat(StringFormat.GenericDefault)
                grfx.DrawString(LeftText, New Font(Font.Name, 8), New SolidBrush(ForeColor), stPoint, sf)
            End If
            If _Hover = True Then
                ' The overlay is drawn after the solid knob, so the hovered knob shows as a
                ' lighter LeftColor.
                grfx.FillRectangle(New SolidBrush(LeftColor), 0, 1, SwitchWidth, Height)
                grfx.DrawRectangle(New Pen(LeftColor), 0, 1, SwitchWidth, Height)
                grfx.FillRectangle(New SolidBrush(_LeftLightColor), 0, 1, SwitchWidth, Height)
                grfx.DrawRectangle(New Pen(_LeftLightColor), 0, 1, SwitchWidth, Height)
            ElseIf _Hover = False Then
                grfx.FillRectangle(New SolidBrush(LeftColor), 0, 1, SwitchWidth, Height)
                grfx.DrawRectangle(New Pen(LeftColor), 0, 1, SwitchWidth, Height)
            End If
        ElseIf SwitchState = SwitchState.Right Then
            If _Hover = True Then
                grfx.DrawRectangle(New Pen(RightColor), 0, 3, Width - 1, Height - 6)
                grfx.DrawRectangle(New Pen(_RightLightColor), 0, 3, Width - 1, Height - 6)
            ElseIf _Hover = False Then
                grfx.DrawRectangle(New Pen(RightColor), 0, 3, Width - 1, Height - 6)
            End If
            If ShowText = True Then
                Dim st = grfx.MeasureString(RightText, Font)
                Dim stPoint As New Point(2, (Height - st.Height) / 2 + 3)
                Dim sf As New StringFormat(StringFormat.GenericDefault)
                grfx.DrawString(RightText, New Font(Font.Name, 8), New SolidBrush(ForeColor), stPoint, sf)
            End If
            If _Hover = True Then
                ' The knob's x is Width - (SwitchWidth + 1). For example, Width 60 and SwitchWidth
                ' 15 give x 44, and the 15-wide outline reaches pixel 59, the last column.
                grfx.FillRectangle(New SolidBrush(RightColor), (Width - (SwitchWidth + 1)), 1, SwitchWidth, Height)
                grfx.DrawRectangle(New Pen(RightColor), (Width - (SwitchWidth + 1)), 1, SwitchWidth, Height)
                grfx.FillRectangle(New SolidBrush(_RightLightColor), Width - (SwitchWidth + 1), 1, SwitchWidth, Height)
                grfx.DrawRectangle(New Pen(_RightLightColor), Width - (SwitchWidth + 1), 1, SwitchWidth, Height)
            ElseIf _Hover = False Then
                grfx.FillRectangle(New SolidBrush(RightColor), (Width - (SwitchWidth + 1)), 1, SwitchWidth, Height)
                grfx.DrawRectangle(New Pen(RightColor), (Width - (SwitchWidth + 1)), 1, SwitchWidth, Height)
            End If
        End If
        grfx = Nothing
    End Sub

    Protected Overrides Sub OnPaintBackground(pevent As PaintEventArgs)
        MyBase.OnPaintBackground(pevent)
    End Sub

    Protected Overrides ReadOnly Property CreateParams() As CreateParams
        Get
            Dim cp As CreateParams = MyBase.CreateParams
            cp.ExStyle = cp.ExStyle Or &H20 'WS_EX_TRANSPARENT
            ' Text reads Nothing, and Mono cannot create a window with a Nothing caption.
            cp.Caption = String.Empty
            Return cp
        End Get
    End Property

    Private _AeroMode As Boolean = False
    Public Property AeroMode As Boolean
        Get
            Return _AeroMode
        End Get
        Set(value As Boolean)
            _AeroMode = value
            Invalidate()
        End Set
    End Property

    <Category("Verhalten")>
    <Browsable(True)>
    Public Property SwitchState As SwitchState
        Get
            Return _SwitchState
        End Get
        Set(ByVal value As SwitchState)
            ' The value is stored, repainted and announced with no comparison to the old state, so
            ' assigning the current state still notifies listeners.
            _SwitchState = value
            Invalidate()
            RaiseEvent StateChanged(Me, New EventArgs())
        End Set
    End Property

    <Category("Darstellung")>
    <Browsable(True)>
    Public Property LeftText As String
        Get
            Return _LeftText
        End Get
        Set(ByVal value As String)
            _LeftText = value
            Invalidate()
        End Set
    End Property

    <Category("Darstellung")>
    <Browsable(True)>
    Public Property RightText As String
        Get
            Return _RightText
        End Get
        Set(ByVal value As String)
            _RightText = value
            Invalidate()
        End Set
    End Property

    <Category("Darstellung")>
    <Browsable(True)>
    Public Property LeftColor As Color
        Get
            Return _LeftColor
        End Get
        Set(ByVal value As Color)
            _LeftColor = value
            Invalidate()
        End Set
    End Property

    <Category("Darstellung")>
    <Browsable(True)>
    Public Property RightColor As Color
        Get
            Return _RightColor
        End Get
        Set(ByVal value As Color)
            _RightColor = value
            Invalidate()
        End Set
    End Property

    <Category("Darstellung")>
    <Browsable(True)>
    Public Property SwitchWidth As Integer
        Get
            Return _SwitchWidth
        End Get
        Set(ByVal value As Integer)
            _SwitchWidth = value
            Invalidate()
        End Set
    End Property

    <Category("Darstellung")>
    <Browsable(True)>
    Public Property ShowText As Boolean
        Get
            Return _ShowText
        End Get
        Set(ByVal value As Boolean)
            _ShowText = value
            Invalidate()
        End Set
    End Property

    ''' <summary>
    ''' A press of any mouse button flips the state. The assignment goes through the SwitchState
    ''' setter, which repaints and raises StateChanged.
    ''' </summary>
    Protected Overrides Sub OnMouseDown(e As MouseEventArgs)
        MyBase.OnMouseDown(e)
        If SwitchState = SwitchState.Left Then
            SwitchState = SwitchState.Right
        ElseIf SwitchState = SwitchState.Right Then
            SwitchState = SwitchState.Left
        End If
    End Sub

    ''' <summary>
    ''' Every move sets hover and repaints, not only the first entry; OnMouseLeave is the only place
    ''' it is cleared.
    ''' </summary>
    Protected Overrides Sub OnMouseMove(e As MouseEventArgs)
        MyBase.OnMouseMove(e)
        _Hover = True
        Invalidate()
    End Sub

    Protected Overrides Sub OnMouseEnter(e As EventArgs)
        MyBase.OnMouseEnter(e)
        _Hover = True
        Invalidate()
    End Sub

    Protected Overrides Sub OnMouseLeave(e As EventArgs)
        MyBase.OnMouseLeave(e)
        _Hover = False
        Invalidate()
    End Sub

    ''' <summary>
    ''' Hidden from the designer and editor, Text always reads Nothing and ignores writes, so the
    ''' displayed words come only from LeftText and RightText.
    ''' </summary>
    <Browsable(False)>
    <EditorBrowsable(EditorBrowsableState.Never)>
    Overrides Property Text As String
        Get
            Return Nothing
        End Get
        Set(ByVal value As String)
        End Set
    End Property

End Class
