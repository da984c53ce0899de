' Draws a group box by hand: a one-pixel border, square or with rounded corners, lowered 7 pixels
' from the top, and the caption at (6,0) over a filled patch that hides the border line behind the
' text. The patch takes the parent's BackColor, or TextRectColor when the parent is transparent,
' so the caption blends into what lies behind the box. AeroMode only changes how text is
' antialiased, and every property setter invalidates so the next paint uses the new value.
Imports System.Drawing
Imports System.Windows.Forms

Imports System.Drawing.Drawing2D
Imports System.ComponentModel

<ToolboxBitmap(GetType(System.Windows.Forms.GroupBox))> _
Public Class Groupbox

    Private _AeroMode As Boolean = False

    Private _TextRectColor As Color = SystemColors.Control

    Private _Round As Boolean = False
    Private _RoundRadius As Integer = 0

    Sub New()
        InitializeComponent()

        SetStyle(ControlStyles.AllPaintingInWmPaint Or _
                 ControlStyles.OptimizedDoubleBuffer Or _
                 ControlStyles.ResizeRedraw Or _
                 ControlStyles.UserPaint Or _
                 ControlStyles.SupportsTransparentBackColor, True)
    End Sub
    Protected Overrides Sub OnPaint(ByVal e As System.Windows.Forms.PaintEventArgs)
        MyBase.OnPaint(e)

        With e.Graphics()
            .SmoothingMode = SmoothingMode.AntiAlias

            If AeroMode Then
                .TextRenderingHint = System.Drawing.Text.TextRenderingHint.AntiAlias
            Else
                .TextRenderingHint = System.Drawing.Text.TextRenderingHint.ClearTypeGridFit
            End If


            ' DrawRectangle covers one pixel more than the given size, hence Width - 1 and Height
            ' - 8; a 200x100 box gets a border from (0,7) to (199,99), with the top line running
            ' through the caption.
            Dim groupBoxRectangle As New Rectangle(0, 7, Width - 1, Height - 8)
            ' Round alone is not enough: a RoundRadius of 0 or less falls back to the square
            ' border.
            If Round AndAlso RoundRadius > 0 Then
                .DrawPath(SystemPens.ControlDark, RoundedRectangle(groupBoxRectangle, RoundRadius))
            Else
                .DrawRectangle(SystemPens.ControlDark, groupBoxRectangle)
            End If


            Dim strSize As SizeF = e.Graphics.MeasureString(Me.Text,
Me.Font)


            Dim clr As Color

            ' Parent must be set when the box paints, since its handle is read here and on the
            ' next line.
            If FromHandle(Parent.Handle).BackColor = Color.Transparent Then
                clr = TextRectColor
            Else
                clr = FromHandle(Parent.Handle).BackColor
            End If

            Using captionBrush As New SolidBrush(clr)
                ' Covers the caption's measured size plus a small margin, starting at the same x
                ' as the text, so the border's top line at y 7 is hidden only under the caption.
                e.Graphics.FillRectangle(captionBrush,
6, 0, strSize.Width + 2, strSize.Height + 1)
            End Using


            Using drawFormat As New StringFormat(StringFormat.GenericDefault), textBrush As New SolidBrush(Me.ForeColor)
                e.Graphics.DrawString(Me.Text, Me.Font, textBrush, 6, 0, drawFormat)
            End Using
        End With
    End Sub

    Protected Overrides Sub OnPaintBackground(ByVal pevent As System.Windows.Forms.PaintEventArgs)
        MyBase.OnPaintBackground(pevent)
    End Sub

    Protected Overrides ReadOnly Property CreateParams() As System.Windows.Forms.CreateParams
        Get
            Dim cp As CreateParams = MyBase.CreateParams

            cp.ExStyle = cp.ExStyle Or &H20 'WS_EX_TRANSPARENT
            Return cp
        End Get
    End Property

    <Browsable(True), Category("Verhalten")> _
Public Property AeroMode() As Boolean
        Get
            Return _AeroMode
        End Get
        Set(ByVal value As Boolean)
            _AeroMode = value
            Invalidate()
        End Set
    End Property

    ''' <summary>
    ''' With Round on, the border is drawn with corners of RoundRadius pixels.
    ''' </summary>
    <Browsable(True), Category("Darstellung")>
    Public Property Round() As Boolean
        Get
            Return _Round
        End Get
        Set(ByVal value As Boolean)
            _Round = value
            Invalidate()
        End Set
    End Property

    <Browsable(True), Category("Darstellung")>
    Public Property RoundRadius() As Integer
        Get
            Return _RoundRadius
        End Get
        Set(ByVal value As Integer)
            _RoundRadius = value
            Invalidate()
        End Set
    End Property

    Private Shared Function RoundedRectangle(ByVal r As Rectangle, ByVal radius As Integer) As GraphicsPath
        ' The arc diameter is capped by the shorter side so the corners cannot overlap. Radius 10
        ' on a 199x92 rectangle gives d = 20; radius 80 gives d = 92.
        Dim d As Integer = Math.Min(radius * 2, Math.Min(r.Width, r.Height))
        Dim path As New GraphicsPath()
        ' Arcs run clockwise from the top-left corner; GraphicsPath joins consecutive arcs with
        ' straight lines, and CloseFigure adds the last edge up the left side.
        path.AddArc(r.X, r.Y, d, d, 180, 90)
        path.AddArc(r.Right - d, r.Y, d, d, 270, 90)
        path.AddArc(r.Right - d, r.Bottom - d, d, d, 0, 90)
        path.AddArc(r.X, r.Bottom - d, d, d, 90, 90)
        path.CloseFigure()
        Return path
    End Function

    <Category("Darstellung"),
Browsable(True)>
    Public Property TextRectColor() As Color
        Get
            Return _TextRectColor
        End Get
        Set(ByVal val As Color)
            _TextRectColor = val
            Invalidate()
        End Set
    End Property


End Class
