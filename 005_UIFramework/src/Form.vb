' Turns the form's client area partly or fully into DWM glass. The constructor asks DWM once
' whether composition is on and keeps the answer in _AeroSupported. Every paint then either
' re-applies the glass frame from GlassMargin or, when GlassEnabled is off, sets the plain
' NormalBackColor. The property setters and the Resize handler only store values and call
' Invalidate, so OnPaint is the only place that extends the frame, and a change takes effect on
' the next paint.
Imports System.Windows.Forms
Imports System.Drawing
Imports System.ComponentModel
Imports System.Runtime.InteropServices

Public Class Form

    <DllImport("dwmapi.dll")>
    Private Shared Function DwmExtendFrameIntoClientArea(ByVal hwnd As IntPtr, ByRef margins As MARGINS) As Integer
    End Function
    <DllImport("dwmapi.dll")>
    Private Shared Function DwmIsCompositionEnabled(ByRef enabled As Boolean) As Integer
    End Function

    ''' <summary>
    ''' Field order is left, right, top, bottom to match the native DWM MARGINS layout, unlike
    ''' Padding, whose constructor takes left, top, right, bottom; OnPaint therefore maps each side
    ''' by name.
    ''' </summary>
    Public Structure MARGINS
        Public leftWidth As Integer
        Public rightWidth As Integer
        Public topHeight As Integer
        Public bottomHeight As Integer

        Public Sub New(ByVal left As Integer, ByVal right As Integer, ByVal top As Integer, ByVal bottom As Integer)
            leftWidth = left
            rightWidth = right
            topHeight = top
            bottomHeight = bottom
        End Sub
    End Structure

    Private _GlassMargin As Padding
    Private _AeroSupported As Boolean
    Private _GlassEnabled As Boolean = True
    Private _NormalBackColor As Color = SystemColors.Control

    Public Sub New()
        MyBase.New()
        InitializeComponent()
        SetStyle(ControlStyles.OptimizedDoubleBuffer, True)
        SetStyle(ControlStyles.ResizeRedraw, True)
        SetStyle(ControlStyles.SupportsTransparentBackColor, True)
        ' Read only here, so AeroSupported reflects composition at construction time and is not
        ' refreshed later; while it is False, OnPaint leaves BackColor untouched and ignores
        ' GlassEnabled and NormalBackColor.
        DwmIsCompositionEnabled(_AeroSupported)
    End Sub

    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        MyBase.OnPaint(e)

        e.Graphics.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
        e.Graphics.TextRenderingHint = System.Drawing.Text.TextRenderingHint.AntiAlias

        If _AeroSupported Then
            If GlassEnabled Then
                If FullGlass = True Then
                    Using GlassBrush As New SolidBrush(Color.Empty)
                        e.Graphics.FillRectangles(GlassBrush, GetGlassRectangles())
                    End Using
                    Dim FrameMargins As New MARGINS(_GlassMargin.Left, _GlassMargin.Right, _GlassMargin.Top, _GlassMargin.Bottom)
                    ' DWM renders black client pixels as glass inside the extended frame; margins
                    ' of -1 on every side, as FullGlass sets them, extend the glass over the whole
                    ' client area.
                    FromHandle(Me.Handle).BackColor = Color.Black
                    DwmExtendFrameIntoClientArea(Me.Handle, FrameMargins)
                Else
                    Dim FrameMargins As New MARGINS(_GlassMargin.Left, _GlassMargin.Right, _GlassMargin.Top, _GlassMargin.Bottom)
                    FromHandle(Me.Handle).BackColor = Color.Black
                    DwmExtendFrameIntoClientArea(Me.Handle, FrameMargins)
                End If
            Else
                FromHandle(Me.Handle).BackColor = NormalBackColor
            End If
        End If
    End Sub
    Private Function GetGlassRectangles() As Rectangle()
        Dim rectangles(0 To 3) As System.Drawing.Rectangle
        ' Strips along each edge, each as thick as the matching margin; offsets use
        ' ClientRectangle but lengths use the outer Width and Height. With a 300x200 client area
        ' and all margins 10, the right strip starts at x 290 and the bottom strip at y 190.
        rectangles(0) = New Rectangle(0, 0, Me.Width, GlassMargin.Top)
        rectangles(1) = New Rectangle(Me.ClientRectangle.Width - GlassMargin.Right, 0, GlassMargin.Right, Me.Height)
        rectangles(2) = New Rectangle(0, Me.ClientRectangle.Height - GlassMargin.Bottom, Me.Width, GlassMargin.Bottom)
        rectangles(3) = New Rectangle(0, 0, GlassMargin.Left, Me.Height)
        Return rectangles
    End Function
    Protected Overrides Sub WndProc(ByRef m As Message)
        If AllowDrag Then
            If _GlassEnabled Then
                If m.Msg = &H84 Then
                    If m.Result.ToInt32 = 1 Then
                        Dim lParam As Integer = m.LParam.ToInt32
                        Dim p As Point = PointToClient(New Point(lParam << 16 >> 16, lParam >> 16))
                        Dim Rec() As Rectangle = GetGlassRectangles()
                        If FullGlass = True _
                        OrElse Rec(0).Contains(p) _
                        OrElse Rec(1).Contains(p) _
                        OrElse Rec(2).Contains(p) _
                        OrElse Rec(3).Contains(p) Then
                            m.Result = New System.IntPtr(2)
                        End If
                    End If
                End If
            End If
        End If
        MyBase.WndProc(m)
    End Sub

    <Category("Aero Glass"), BrowsableAttribute(True)> _
    Public Property FullGlass() As Boolean
        Get
            ' True only when all four margins are -1; a mix such as (-1, 0, 0, 0) reports False.
            Return GlassMargin.Top = -1 _
                     AndAlso GlassMargin.Left = -1 _
                     AndAlso GlassMargin.Right = -1 _
                     AndAlso GlassMargin.Bottom = -1
        End Get
        Set(ByVal value As Boolean)
            ' Setting False resets every margin to 0, discarding any custom GlassMargin.
            If value Then GlassMargin = New Padding(-1) Else GlassMargin = New Padding(0)
        End Set
    End Property


    <BrowsableAttribute(False), CategoryAttribute("Aero Glass")> _
    Public Property AllowDrag() As Boolean
        Get
            Return False
        End Get
        Set(ByVal value As Boolean)
        End Set
    End Property

    <Category("Aero Glass"), BrowsableAttribute(True)> _
    Public Property GlassEnabled() As Boolean
        Get
            Return _GlassEnabled
        End Get
        Set(ByVal value As Boolean)
            _GlassEnabled = value
            ' The repaint lets OnPaint switch between the glass frame and NormalBackColor.
            Invalidate()
        End Set
    End Property
    <BrowsableAttribute(True), CategoryAttribute("Aero Glass")> _
    Public Property GlassMargin() As Padding
        Get
            Return _GlassMargin
        End Get
        Set(ByVal value As Padding)
            _GlassMargin = value
            Invalidate()
        End Set
    End Property

    <Category("Aero Glass"), BrowsableAttribute(True)> _
    Public ReadOnly Property AeroSupported() As Boolean
        Get
            Return _AeroSupported
        End Get
    End Property

    <BrowsableAttribute(True), Category("Darstellung")> _
    Public Property NormalBackColor As Color
        Get
            Return _NormalBackColor
        End Get
        Set(value As Color)
            _NormalBackColor = value
            Me.Invalidate()
        End Set
    End Property

    ''' <summary>
    ''' Repaints after a resize so the glass frame and margin strips are recomputed for the new
    ''' size.
    ''' </summary>
    Private Sub AeroForm_Resize(sender As Object, e As EventArgs) Handles MyBase.Resize
        Me.Invalidate()
    End Sub
End Class
