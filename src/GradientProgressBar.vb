' Paints the bar itself: the themed empty bar when supported, then the filled part as a vertical
' ForeColor-to-BackColor gradient inset two pixels.
Imports System.Drawing.Drawing2D

''' <summary>
''' A Color Gradient ProgressBar
''' </summary>
Friend NotInheritable Class GradientProgressBar
    Inherits ProgressBar

    Protected Overrides Sub OnPaint(e As PaintEventArgs)

        Dim br As LinearGradientBrush = Nothing
        Dim area As New Rectangle(0, 0, Me.Width, Me.Height)

        If ProgressBarRenderer.IsSupported Then
            ProgressBarRenderer.DrawHorizontalBar(e.Graphics, area)
        End If

        ' Fill width is the Value/Maximum share minus the inset; width 200 at 50 of 100 gives 96
        ' pixels.
        area.Width = CInt(Math.Truncate(area.Width * (Value / Maximum))) - 4
        area.Height -= 4

        If area.Width > 0 AndAlso area.Height > 0 Then
            br = New LinearGradientBrush(area, ForeColor, BackColor, LinearGradientMode.Vertical)
            e.Graphics.FillRectangle(br, 2, 2, area.Width, area.Height)
            br.Dispose()
        End If

    End Sub

End Class
