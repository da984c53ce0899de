' Replaces the stock progress bar's drawing with a flat filled bar and a one-pixel border. Value,
' Minimum, Maximum and Style are shadowed by the class's own fields, so only code holding a
' Progressbar reference reaches them; through a base ProgressBar reference the base class's
' properties are seen. OnPaint scales (Value - Minimum) / (Maximum - Minimum) to the width or
' height, and the stepping methods stop at Maximum or Minimum while the Value setter does not.
' Only the continuous style is painted; any other style is reset on the next paint.
Imports System.Drawing
Imports System.Windows.Forms
Imports System.ComponentModel

<ToolboxBitmap(GetType(System.Windows.Forms.ProgressBar))>
Public Class Progressbar
    Inherits System.Windows.Forms.ProgressBar

    ''' <summary>
    ''' Long-backed fields kept apart from the base ProgressBar's own Value, Minimum and Maximum,
    ''' which this class never updates.
    ''' </summary>
    Private CurrValue As Long = 0
    Private MaxValue As Long = 100
    Private MinValue As Long = 0

    Private BarClr As Color = Color.FromArgb(18, 128, 35)

    Private BarOrient As BarOrientation = BarOrientation.Horizontal
    Private BarStyle As ProgressBarStyle = ProgressBarStyle.Continuous

    Sub New()
        InitializeComponent()

        SetStyle(ControlStyles.AllPaintingInWmPaint Or _
                 ControlStyles.OptimizedDoubleBuffer Or _
                 ControlStyles.ResizeRedraw Or _
                 ControlStyles.SupportsTransparentBackColor Or _
                 ControlStyles.UserPaint, True)
    End Sub

    ''' <summary>
    ''' Raised only by the Minimum and Maximum setters, even when they keep the old bound; setting
    ''' Value, stepping or incrementing never raises it.
    ''' </summary>
    Public Event ValueChanged(ByVal sender As Object, ByVal e As EventArgs)

    Protected Overrides Sub OnPaint(ByVal e As System.Windows.Forms.PaintEventArgs)
        MyBase.OnPaint(e)

        With e.Graphics()
            If Style = ProgressBarStyle.Continuous Then
                If Orientation = BarOrientation.Horizontal Then
                    ' Integer division truncates: width 200, range 0 to 100 and Value 45 give 200
                    ' * 45 \ 100 = 90. Minimum and Maximum must differ, because the Maximum setter
                    ' accepts a value equal to Minimum and the divisor would then be zero; Value -
                    ' Minimum must also fit in an Integer for CInt.
                    Dim BarLength As Long = CLng(ClientSize.Width) * CInt(CurrValue - MinValue) \ (MaxValue - MinValue)
                    Using BarBrush As New SolidBrush(BarColor)
                        .FillRectangle(BarBrush, 0, 0, BarLength - 1, ClientSize.Height - 1)
                    End Using
                    .DrawRectangle(SystemPens.ControlDark, 0, 0, ClientSize.Width - 1, ClientSize.Height - 1)
                ElseIf Orientation = BarOrientation.Vertical Then
                    Dim BarLength As Long = CLng(ClientSize.Height) * CInt(CurrValue - MinValue) \ (MaxValue - MinValue)
                    Using BarBrush As New SolidBrush(BarColor)
                        ' Grows upward from the bottom: height 100 at 30 percent gives a bar
                        ' starting at y 70; its height of ClientSize.Height reaches past the
                        ' bottom edge and is clipped there.
                        .FillRectangle(BarBrush, 0, ClientSize.Height - BarLength, ClientSize.Width, ClientSize.Height)
                    End Using
                    .DrawRectangle(SystemPens.ControlDark, 0, 0, ClientSize.Width - 1, ClientSize.Height - 1)
                End If
            ElseIf Style = ProgressBarStyle.Blocks Then
                .DrawRectangle(SystemPens.ControlDark, 0, 0, ClientSize.Width - 1, ClientSize.Height - 1)
                ' The Style setter has shown the message. Resetting Style invalidates, so the next
                ' paint draws the continuous bar.
                Style = ProgressBarStyle.Continuous
            ElseIf Style = ProgressBarStyle.Marquee Then
                .DrawRectangle(SystemPens.ControlDark, 0, 0, ClientSize.Width - 1, ClientSize.Height - 1)
                ' Marquee is handled like Blocks; assigning Continuous shows no message, because
                ' the setter only warns for other styles.
                Style = ProgressBarStyle.Continuous
            End If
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

    <Browsable(True), Category("Verhalten"), Description("Ruft den Prozentwert der Fortschrittsanzeige ab oder legt diesen fest.")> _
    Public Shadows Property Value() As Long
        Get
            Return CurrValue
        End Get
        Set(ByVal val As Long)
            ' Stored without clamping and without raising ValueChanged; a Value outside Minimum to
            ' Maximum draws past the control's edge, or draws nothing, until a stepping method
            ' sets it to a bound.
            CurrValue = val

            Invalidate()
        End Set
    End Property

    <Category("Darstellung"), Browsable(True), Description("Ruft die Farbe der Fortschrittsanzeige ab oder legt diese fest.")> _
    Public Property BarColor() As Color
        Get
            Return BarClr
        End Get
        Set(ByVal val As Color)
            BarClr = val
            Invalidate()
        End Set
    End Property

    <Browsable(True), Category("Verhalten"), Description("Ruft den minimalen Wert der Fortschrittsanzeige ab oder legt diesen fest.")> _
    Public Shadows Property Minimum() As Long
        Get
            Return MinValue
        End Get
        Set(ByVal value As Long)
            ' A value above Maximum only changes the parameter, so Minimum never passes it.
            ' Minimum set to 150 with Maximum 100 keeps the old Minimum.
            If value > MaxValue Then value = MaxValue Else MinValue = value
            RaiseEvent ValueChanged(Me, New EventArgs)
            Invalidate()
        End Set
    End Property

    <Browsable(True), Category("Verhalten"), Description("Ruft den maximalen Wert der Fortschrittsanzeige ab oder legt diesen fest.")> _
    Public Shadows Property Maximum() As Long
        Get
            Return MaxValue
        End Get
        Set(ByVal value As Long)
            ' Mirror of Minimum: Maximum cannot fall below Minimum. Maximum set to -5 with
            ' Minimum 0 keeps the old Maximum.
            If value < MinValue Then value = MinValue Else MaxValue = value
            RaiseEvent ValueChanged(Me, New EventArgs)
            Invalidate()
        End Set
    End Property

    <Browsable(True), Category("Verhalten"), Description("Ruft die Orientierung der Fortschrittsanzeige ab oder legt sie fest.")> _
    Public Property Orientation() As BarOrientation
        Get
            Return BarOrient
        End Get
        Set(ByVal value As BarOrientation)
            BarOrient = value
            Invalidate()
        End Set
    End Property

    <Browsable(True), Category("Verhalten"), Description("Ruft den Stil der Fortschrittsanzeige ab oder legt diesen fest.")> _
    Public Shadows Property Style() As ProgressBarStyle
        Get
            Return BarStyle
        End Get
        Set(ByVal value As ProgressBarStyle)
            ' Kept even when unsupported, so Style reads back the chosen value until the next
            ' paint resets it.
            BarStyle = value
            ' Only the continuous style is drawn; the next paint resets any other.
            If value <> ProgressBarStyle.Continuous Then MessageBox.Show("Dieser Stil wird zurzeit noch nicht unterstützt. Vielen Dank für ihr Verständnis.", "Nicht unterstützt", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Invalidate()
        End Set
    End Property

    Public Shadows Sub Increment(ByVal value As Long)
        ' The limit is checked after adding. With Maximum 100 and Value 95, Increment(10) gives
        ' 100.
        If CurrValue + value < Maximum Then CurrValue += value Else CurrValue = Maximum
        Invalidate()
    End Sub

    Public Shadows Sub Decrement(ByVal value As Long)
        ' Mirror of Increment: with Minimum 0 and Value 5, Decrement(10) gives 0.
        If CurrValue - value > Minimum Then CurrValue -= value Else CurrValue = Minimum
        Invalidate()
    End Sub

    Public Shadows Sub PerformStep()
        ' Same rule, using the base Step, which defaults to 10.
        If CurrValue + [Step] < Maximum Then CurrValue += [Step] Else CurrValue = Maximum
        Invalidate()
    End Sub

    Public Shadows Sub PerformBackStep()
        ' With Step 10, Value 25 becomes 15; Value 8 becomes Minimum.
        If CurrValue - [Step] > Minimum Then CurrValue -= [Step] Else CurrValue = Minimum
        Invalidate()
    End Sub
End Class
