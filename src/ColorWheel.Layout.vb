Partial Friend NotInheritable Class ColorWheel

	''' <summary>
	''' What the pointer is doing: the first call after ResetDragMode picks a Click mode, later
	''' calls keep the matching Drag mode.
	''' </summary>
	Private Enum DragMode
		None
		ClickOnColor
		DragInColor
		ClickOnBrightness
		DragInBrightness
		ClickOutside
		DragOutside
	End Enum

	''' <summary>
	''' Takes the rectangles of the wheel, of the brightness bar and of the selected-colour sample.
	''' </summary>
	Public Sub New(ByVal colorRectangle As Rectangle, ByVal brightnessRectangle As Rectangle, ByVal selectedColorRectangle As Rectangle)
		Me.colorRectangle = colorRectangle
		Me.brightnessRectangle = brightnessRectangle
		Me.selectedColorRectangle = selectedColorRectangle

		Using wheelPath As New Drawing2D.GraphicsPath()
			wheelPath.AddEllipse(colorRectangle)
			colorRegion = New Region(wheelPath)
		End Using
		brightnessRegion = New Region(brightnessRectangle)

		radius = Math.Min(colorRectangle.Width, colorRectangle.Height) \ 2
		centerPoint = New Point(colorRectangle.Left + radius, colorRectangle.Top + radius)

		' The pointer sits on the bar's right edge; the top of the bar is full brightness.
		brightnessX = brightnessRectangle.Right
		brightnessMin = brightnessRectangle.Top
		brightnessMax = brightnessRectangle.Bottom
		brightnessScaling = 255 / (brightnessMax - brightnessMin)

		CreateImage()
	End Sub

	Private Sub DrawBrightnessPointer(ByVal pt As Point)
		Dim arrow() As Point = {pt, New Point(pt.X + 6, pt.Y - 4), New Point(pt.X + 6, pt.Y + 4)}
		wheelGraphics.FillPolygon(Brushes.Black, arrow)
	End Sub

End Class
