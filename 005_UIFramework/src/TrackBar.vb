' A slider that inherits the Forms TrackBar but keeps its own Value, Minimum and Maximum and draws
' itself: a green track up to a 10-pixel gray thumb, then a dark remainder. Mouse down starts a
' drag, OnMouseMove maps the pointer X to Value, repaints and raises Scroll, and OnMouseUp ends
' the drag. While dragging, the thumb is drawn at the pointer; otherwise OnPaint derives its
' position from Value. Arrow keys step Value by SmallChange, clamped to the range.
Imports System.Drawing.Drawing2D
Imports System.ComponentModel
<ToolboxBitmap(GetType(System.Windows.Forms.TrackBar))>
Public Class TrackBar
    Inherits System.Windows.Forms.TrackBar

    Public Sub New()
        InitializeComponent()
        SetStyle(ControlStyles.AllPaintingInWmPaint, True)
        SetStyle(ControlStyles.OptimizedDoubleBuffer, True)
        SetStyle(ControlStyles.SupportsTransparentBackColor, True)
        SetStyle(ControlStyles.UserPaint, True)
    End Sub

    ''' <summary>
    ''' These fields stand behind the shadowed Value, Maximum and Minimum, with a default range of
    ''' 0..100.
    ''' </summary>
    Dim CurrValue As Integer = 0
    Dim MaxValue As Integer = 100
    Dim MinValue As Integer = 0
    ''' <summary>
    ''' True from mouse down until mouse up or a key press; while set, OnPaint places the thumb from
    ''' MousePos instead of Value.
    ''' </summary>
    Dim ValueMouseChange As Boolean = False
    Dim MousePos As Point
    ''' <summary>
    ''' Gates OnMouseMove, so moving without a pressed button changes nothing.
    ''' </summary>
    Dim MouseDwn As Boolean = False

    Protected Overrides Sub OnPaint(pe As PaintEventArgs)
        MyBase.OnPaint(pe)
        Dim grfx = pe.Graphics
        grfx.SmoothingMode = SmoothingMode.HighQuality
        grfx.TextRenderingHint = System.Drawing.Text.TextRenderingHint.AntiAlias
        grfx.DrawRectangle(New Pen(BackColor), 0, 0, Width - 1, Height - 1)

        ' The filled part runs from 0 to the thumb. The grey remainder starts after the 10-pixel
        ' thumb. Unless dragged, the thumb is where Value puts it.
        If ValueMouseChange = False Then MousePos.X = CLng(ClientSize.Width - 10) * (Value - Minimum) / (Maximum - Minimum)
        ' The fill is MousePos.X wide, so it ends where the thumb begins.
        grfx.FillRectangle(New SolidBrush(Color.FromArgb(18, 128, 35)), 0, 5, MousePos.X, 10)
        grfx.DrawRectangle(New Pen(Color.FromArgb(18, 128, 35)), 0, 5, MousePos.X, 10)

        ' The dark remainder starts at the thumb's right edge and runs to Width.
        grfx.FillRectangle(SystemBrushes.ControlDark, MousePos.X + 10, 5, Width - (MousePos.X + 10), 10)
        grfx.DrawRectangle(SystemPens.ControlDark, MousePos.X + 10, 5, Width - (MousePos.X + 10), 10)

        If ValueMouseChange = True Then
            ' While dragging, the thumb follows the mouse; OnMouseMove has set Value from it.
            grfx.FillRectangle(Brushes.Gray, MousePos.X, 0, 10, 20)
            grfx.DrawRectangle(Pens.Gray, MousePos.X, 0, 10, 20)
        ElseIf ValueMouseChange = False Then
            ' For example, range 0..100, ClientSize.Width 210 and Value 100 give X 200, so the
            ' thumb's 10 pixels end at the right edge.
            Dim X As Integer = CLng(ClientSize.Width - 10) * (Value - Minimum) / (Maximum - Minimum)
            grfx.FillRectangle(Brushes.Gray, X, 0, 10, 20)
            grfx.DrawRectangle(Pens.Gray, X, 0, 10, 20)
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
            Return cp
        End Get
    End Property

    Protected Overrides Sub OnMouseDown(e As MouseEventArgs)
        MyBase.OnMouseDown(e)
        MouseDwn = True
        ValueMouseChange = True
        ' The press counts as a move to the pressed spot.
        OnMouseMove(e)
        Me.Invalidate()
    End Sub

    Protected Overrides Sub OnMouseMove(e As MouseEventArgs)
        MyBase.OnMouseMove(e)
        If MouseDwn = True Then
            ' Pointer X is accepted only from -1 to ClientSize.Width - 9. Outside that span the
            ' drag keeps its last accepted position and Value.
            Dim UpperLimit As Integer = ClientSize.Width - 9
            Dim LowerLimit As Integer = -1
            If e.X >= LowerLimit And e.X <= UpperLimit Then
                MousePos = e.Location
                ' Value comes from the mouse. Example: range 0..100 and ClientSize.Width 210
                ' give 0.5 per pixel, so X 80 gives Value 40.
                Value = Minimum + ((Maximum - Minimum) / (ClientSize.Width - 10)) * MousePos.X
                ' Scroll is raised once for each accepted move.
                Me.Invalidate()
                OnScroll(New EventArgs)
            End If
        End If
    End Sub

    Protected Overrides Sub OnMouseUp(e As MouseEventArgs)
        MyBase.OnMouseUp(e)
        MouseDwn = False
        ' After the drag ends, the next paint places the thumb from Value again.
        ValueMouseChange = False
    End Sub

    Protected Overrides Sub OnKeyDown(e As KeyEventArgs)
        MyBase.OnKeyDown(e)
        ' A key press drops pointer placement so the thumb follows Value.
        ValueMouseChange = False
        Select Case e.KeyCode
            Case Keys.Up, Keys.Right
                ' For example, Value 98, SmallChange 5 and Maximum 100 give 103, which is not
                ' below 100, so Value becomes 100.
                If Value + SmallChange < Maximum Then
                    Value = Value + SmallChange
                Else
                    Value = Maximum
                End If
            Case Keys.Left, Keys.Down
                If Value - SmallChange > Minimum Then
                    Value = Value - SmallChange
                Else
                    Value = Minimum
                End If
        End Select
        ' Scroll is raised after every key, arrow or not.
        OnScroll(New EventArgs)
    End Sub

    <Browsable(True), Category("Verhalten")>
    Public Shadows Property Value As Integer
        Get
            Return CurrValue
        End Get
        Set(ByVal value As Integer)
            ' Stored as given, with no check against Minimum or Maximum. Because of Shadows, code
            ' holding the control as the base TrackBar type reaches the base property instead.
            CurrValue = value

            Me.Invalidate()
        End Set
    End Property

    <Browsable(True), Category("Verhalten")>
    Public Shadows Property Maximum As Integer
        Get
            Return MaxValue
        End Get
        Set(ByVal value As Integer)
            ' Changing the range only repaints; Value is not moved into the new range.
            MaxValue = value
            Me.Invalidate()
        End Set
    End Property

    <Browsable(True), Category("Verhalten")>
    Public Shadows Property Minimum As Integer
        Get
            Return MinValue
        End Get
        Set(ByVal value As Integer)
            MinValue = value
            Me.Invalidate()
        End Set
    End Property
End Class
