' Paints the split button for DropDownButton and defines where its two areas lie. The main area is
' drawn with the system ButtonRenderer and TextRenderer. The drop-down area reuses the same
' drawing and then adds a small triangle on top. GetButtonBounds and GetDropDownButtonBounds are
' also used by the control for hit testing, so overriding them changes both painting and click
' detection.
Imports System.Windows.Forms.VisualStyles
Imports ContentAlignment = System.Drawing.ContentAlignment

Public Class DropDownButtonRenderer

    Public Overridable Sub DrawButton(ByVal surface As Graphics, ByVal args As DropDownButtonRenderingArgs, ByVal state As System.Windows.Forms.VisualStyles.PushButtonState)
        ' These settings stay on the shared Graphics object, so they also apply to the arrow
        ' polygons drawn afterwards.
        surface.SmoothingMode = Drawing2D.SmoothingMode.HighQuality
        surface.TextRenderingHint = Drawing.Text.TextRenderingHint.ClearTypeGridFit

        If args.Image Is Nothing Then
            ButtonRenderer.DrawButton(surface, args.Bounds, args.Focused, state)
        Else
            ButtonRenderer.DrawButton(surface, args.Bounds, args.Image, args.ImageBounds, args.Focused, state)
        End If

        ' A disabled state draws the text in the system GrayText colour and ignores ForeColor.
        If state = PushButtonState.Disabled Then
            TextRenderer.DrawText(surface, args.Text, args.Font, args.Bounds, SystemColors.GrayText, args.BackColor, args.TextFormatFlags)
        Else
            TextRenderer.DrawText(surface, args.Text, args.Font, args.Bounds, args.ForeColor, args.BackColor, args.TextFormatFlags)
        End If
    End Sub

    Public Overridable Sub DrawDropDownButton(ByVal surface As Graphics, ByVal args As DropDownButtonRenderingArgs, ByVal state As System.Windows.Forms.VisualStyles.PushButtonState)
        ' The button face is drawn first so that the arrow lands on top of it.
        DrawButton(surface, args, state)
        DrawArrow(surface, args, state)
    End Sub

    Public Overridable Sub DrawArrow(ByVal surface As Graphics, ByVal args As DropDownButtonRenderingArgs, ByVal state As PushButtonState)
        ' VB's "/" is floating division. Example: bounds X=80, Width=20, Height=30 give a centre
        ' of (90,15) and points (87,15), (92,15) and (90,18), a downward triangle 5 pixels wide
        ' and 3 high.
        Dim pfArrowCenter As PointF = New PointF(args.Bounds.Width / 2 + args.Bounds.X, args.Bounds.Height / 2 + args.Bounds.Y)
        Dim pfArrowPoints(2) As PointF
        pfArrowPoints(0) = New PointF(pfArrowCenter.X - 3, pfArrowCenter.Y)
        pfArrowPoints(1) = New PointF(pfArrowCenter.X + 2, pfArrowCenter.Y)
        pfArrowPoints(2) = New PointF(pfArrowCenter.X, pfArrowCenter.Y + 3)

        If state = PushButtonState.Disabled Then
            surface.FillPolygon(Brushes.DarkGray, pfArrowPoints)
            surface.DrawPolygon(Pens.LightGray, pfArrowPoints)
        Else
            surface.FillPolygon(Brushes.Black, pfArrowPoints)
            surface.DrawPolygon(Pens.DimGray, pfArrowPoints)
        End If
    End Sub

    Public Overridable Function GetButtonBounds(ByVal button As DropDownButton) As Rectangle
        ' Example: a client width of 100 gives the main area x 0 to 80 and the drop-down area x 80
        ' to 100, both at full height.
        Return New Rectangle(0, 0, button.ClientSize.Width - 20, button.ClientSize.Height)
    End Function

    Public Overridable Function GetDropDownButtonBounds(ByVal button As DropDownButton) As Rectangle
        Return New Rectangle(button.ClientSize.Width - 20, 0, 20, button.ClientSize.Height)
    End Function

    Public Overridable Function GetTextFormatFlags(ByVal button As DropDownButton) As TextFormatFlags
        Dim tff As TextFormatFlags

        ' Left and Top are the zero-valued defaults of TextFormatFlags, so left or top alignments
        ' only add the other axis. TopLeft has no case and returns 0, which draws the text
        ' top-left.
        Select Case button.TextAlign
            Case ContentAlignment.TopCenter
                tff = TextFormatFlags.HorizontalCenter
            Case ContentAlignment.TopRight
                tff = TextFormatFlags.Right
            Case ContentAlignment.MiddleLeft
                tff = TextFormatFlags.VerticalCenter
            Case ContentAlignment.MiddleCenter
                tff = TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter
            Case ContentAlignment.MiddleRight
                tff = TextFormatFlags.Right Or TextFormatFlags.VerticalCenter
            Case ContentAlignment.BottomLeft
                tff = TextFormatFlags.Bottom
            Case ContentAlignment.BottomCenter
                tff = TextFormatFlags.Bottom Or TextFormatFlags.HorizontalCenter
            Case ContentAlignment.BottomRight
                tff = TextFormatFlags.Bottom Or TextFormatFlags.Right
        End Select

        Return tff
    End Function

End Class
