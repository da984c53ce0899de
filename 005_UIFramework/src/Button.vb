Imports System.ComponentModel

''' <summary>
''' Push button with the AeroMode that Groupbox and Switch have: on glass the caption is drawn with
''' greyscale antialiasing instead of ClearType.
''' </summary>
<ToolboxBitmap(GetType(System.Windows.Forms.Button))> _
Public Class Button
    Inherits System.Windows.Forms.Button

    Private _AeroMode As Boolean = False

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

    Protected Overrides Sub OnPaint(ByVal pevent As System.Windows.Forms.PaintEventArgs)
        If AeroMode Then
            pevent.Graphics.TextRenderingHint = System.Drawing.Text.TextRenderingHint.AntiAlias
        Else
            pevent.Graphics.TextRenderingHint = System.Drawing.Text.TextRenderingHint.ClearTypeGridFit
        End If
        MyBase.OnPaint(pevent)
    End Sub
End Class
