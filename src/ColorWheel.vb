' Draws an HSV color picker: a hue/saturation wheel bitmap, a vertical brightness gradient bar, a
' swatch of the selected color, and pointers marking the current choice. Callers set a color
' through SetHsvValue or SetRgbValue, or pass mouse positions to UpdateSelection. Each path
' recomputes the pointer positions and colors, then redraws onto the Graphics it was given, which
' is kept in wheelGraphics. UpdateSelection runs a drag-mode state machine: the first non-empty
' point picks the wheel, the bar or outside, and that choice holds until ResetDragMode. Registered
' handlers receive the new RGB and HSV values after every mouse update.
Imports System.Drawing.Drawing2D
Imports System.Drawing.Imaging
Imports System.Runtime.CompilerServices

Partial Friend NotInheritable Class ColorWheel
	Implements IDisposable

	Public Delegate Sub ColorChangedHandler(ByVal sender As Object, ByVal e As SelectionChangedEventArgs)

	''' <summary>
	''' Number of outline vertices for the wheel. GetPoints and GetColors both size their arrays
	''' with it, so the gradient brush pairs each vertex with exactly one surround color.
	''' </summary>
	Private Const ColorCount As Integer = 6 * 256
	''' <summary>
	''' Degrees in one radian (180/π). Dividing degrees by it gives radians, and multiplying radians
	''' by it gives degrees.
	''' </summary>
	Private Const DegreesPerRadian As Double = 57.29577951308232

	Private wheelGraphics As Graphics
	Private colorRegion As Region
	Private brightnessRegion As Region
	Private colorImage As Bitmap
	Private colorChangedHandlers As ColorChangedHandler
	Private currentDragMode As DragMode
	Private centerPoint As Point
	Private radius As Integer
	Private colorRectangle As Rectangle
	Private brightnessRectangle As Rectangle
	Private selectedColorRectangle As Rectangle
	Private brightnessX As Integer
	Private brightnessScaling As Double
	Private selectedColor As Color
	Private fullColor As Color
	Private currentRgb As ColorConverter.RgbColor
	Private currentHsv As ColorConverter.HsvColor
	Private colorPoint As Point
	Private brightnessPoint As Point
	Private brightness As Integer
	Private brightnessMin As Integer
	Private brightnessMax As Integer

	''' <summary>
	''' Synchronized locks the instance, so concurrent add and remove calls cannot lose a handler
	''' while the combined delegate is rebuilt.
	''' </summary>
	<MethodImpl(MethodImplOptions.Synchronized)>
	Public Sub AddColorChangedHandler(ByVal handler As ColorChangedHandler)
		colorChangedHandlers = CType([Delegate].Combine(colorChangedHandlers, handler), ColorChangedHandler)
	End Sub

	<MethodImpl(MethodImplOptions.Synchronized)>
	Public Sub RemoveColorChangedHandler(ByVal handler As ColorChangedHandler)
		colorChangedHandlers = CType([Delegate].Remove(colorChangedHandlers, handler), ColorChangedHandler)
	End Sub

	Protected Sub RaiseColorChanged(ByVal rgbValue As ColorConverter.RgbColor, ByVal hsvValue As ColorConverter.HsvColor)
		Dim args As New SelectionChangedEventArgs(rgbValue, hsvValue)
		' The local copy keeps a handler removed on another thread, between the null check and
		' Invoke, from turning into a null call.
		Dim handlers As ColorChangedHandler = colorChangedHandlers
		If handlers IsNot Nothing Then
			handlers.Invoke(Me, args)
		End If
	End Sub

	Public Function GetSelectedColor() As Color
		Return selectedColor
	End Function

	''' <summary>
	''' Also disposes wheelGraphics, which is whatever Graphics a caller passed in most recently.
	''' </summary>
	Private Sub Dispose() Implements IDisposable.Dispose
		If colorImage IsNot Nothing Then
			colorImage.Dispose()
		End If
		If colorRegion IsNot Nothing Then
			colorRegion.Dispose()
		End If
		If brightnessRegion IsNot Nothing Then
			brightnessRegion.Dispose()
		End If
		If wheelGraphics IsNot Nothing Then
			wheelGraphics.Dispose()
		End If
	End Sub

	Public Sub ResetDragMode()
		currentDragMode = DragMode.None
	End Sub

	Public Sub SetHsvValue(ByVal g As Graphics, ByVal hsvValue As ColorConverter.HsvColor)
		wheelGraphics = g
		currentHsv = hsvValue
		CalcCoordsAndUpdate(currentHsv)
		DrawWheel()
	End Sub

	Public Sub SetRgbValue(ByVal g As Graphics, ByVal rgbValue As ColorConverter.RgbColor)
		wheelGraphics = g
		' The RGB input is used only to derive HSV; currentRgb is then recomputed from that HSV.
		currentHsv = ColorConverter.ConvertRgbToHsv(rgbValue)
		CalcCoordsAndUpdate(currentHsv)
		DrawWheel()
	End Sub

	Public Sub UpdateSelection(ByVal g As Graphics, ByVal mousePoint As Point)
		Dim angle As Integer
		Dim offset As Point
		Dim distance As Double
		Dim newColorPoint As Point = colorPoint
		Dim newBrightnessPoint As Point = brightnessPoint

		wheelGraphics = g

		' Hit testing happens only when no drag is active, so a drag begun on the wheel keeps
		' editing hue and saturation even after the mouse leaves it. An empty point leaves the
		' mode at None: no value changes, but the event still fires and the wheel redraws.
		If currentDragMode = DragMode.None Then
			If Not mousePoint.IsEmpty Then
				If colorRegion.IsVisible(mousePoint) Then
					currentDragMode = DragMode.ClickOnColor
				ElseIf brightnessRegion.IsVisible(mousePoint) Then
					currentDragMode = DragMode.ClickOnBrightness
				Else
					currentDragMode = DragMode.ClickOutside
				End If
			End If
		End If

		Select Case currentDragMode
			Case DragMode.ClickOnBrightness, DragMode.DragInBrightness
				Dim newPoint As Point = mousePoint
				' Clamps Y to the bar's extent. Y = brightnessMax gives brightness 0, and Y =
				' brightnessMin gives (brightnessMax - brightnessMin) * brightnessScaling.
				If newPoint.Y < brightnessMin Then
					newPoint.Y = brightnessMin
				ElseIf newPoint.Y > brightnessMax Then
					newPoint.Y = brightnessMax
				End If
				newBrightnessPoint = New Point(brightnessX, newPoint.Y)
				brightness = CInt((brightnessMax - newPoint.Y) * brightnessScaling)
				currentHsv.Brightness = brightness
				currentRgb = ColorConverter.ConvertHsvToRgb(currentHsv)

			Case DragMode.ClickOnColor, DragMode.DragInColor
				newColorPoint = mousePoint
				offset = New Point(mousePoint.X - centerPoint.X, mousePoint.Y - centerPoint.Y)
				angle = CalcDegrees(offset)
				' Distance as a fraction of the radius; it later scales saturation onto 0–255.
				distance = Math.Sqrt(offset.X * offset.X + offset.Y * offset.Y) / radius

				' While dragging, a point beyond the rim is pulled back onto the rim at the same
				' angle. This caps saturation at 255 and keeps the pointer on the wheel.
				If currentDragMode = DragMode.DragInColor AndAlso distance > 1 Then
					distance = 1
					newColorPoint = GetPoint(angle, radius, centerPoint)
				End If

				' Degrees map onto the 0–255 hue scale. For example, 90° becomes CInt(63.75) = 64.
				currentHsv.Hue = CInt(angle * 255 / 360)
				currentHsv.Saturation = CInt(distance * 255)
				currentHsv.Brightness = brightness
				currentRgb = ColorConverter.ConvertHsvToRgb(currentHsv)
				' The same hue and saturation at full brightness, used as the top color of the
				' brightness gradient.
				fullColor = ColorConverter.HsvComponentsToColor(currentHsv.Hue, currentHsv.Saturation, 255)
		End Select

		selectedColor = ColorConverter.HsvToColor(currentHsv)
		RaiseColorChanged(currentRgb, currentHsv)

		' After the first update, click modes become drag modes, so later calls skip hit testing.
		Select Case currentDragMode
			Case DragMode.ClickOnBrightness
				currentDragMode = DragMode.DragInBrightness
			Case DragMode.ClickOnColor
				currentDragMode = DragMode.DragInColor
			Case DragMode.ClickOutside
				currentDragMode = DragMode.DragOutside
		End Select

		colorPoint = newColorPoint
		brightnessPoint = newBrightnessPoint
		DrawWheel()
	End Sub

	Private Function GetBrightnessPoint(ByVal brightnessValue As Integer) As Point
		' Inverse of the mapping in UpdateSelection: Y = brightnessMax - value /
		' brightnessScaling.
		Return New Point(brightnessX, CInt(brightnessMax - brightnessValue / brightnessScaling))
	End Function

	Private Sub DrawWheel()
		Using selectedBrush As Brush = New SolidBrush(selectedColor)
			wheelGraphics.DrawImage(colorImage, colorRectangle)
			wheelGraphics.FillRectangle(selectedBrush, selectedColorRectangle)
			' Drawing order matters: the wheel image and swatch go first, then the gradient, then
			' the pointers on top.
			DrawLinearGradient(fullColor)
			DrawColorPointer(colorPoint)
			DrawBrightnessPointer(brightnessPoint)
		End Using
	End Sub

	Private Sub CalcCoordsAndUpdate(ByVal hsvValue As ColorConverter.HsvColor)
		' Hue 0–255 becomes degrees, and saturation becomes pixels from the center. For example,
		' hue 128 gives about 180.7°, which is the left side of the wheel.
		colorPoint = GetPoint(hsvValue.Hue / 255 * 360, hsvValue.Saturation / 255 * radius, centerPoint)
		brightnessPoint = GetBrightnessPoint(hsvValue.Brightness)
		brightness = hsvValue.Brightness
		selectedColor = ColorConverter.HsvToColor(hsvValue)
		currentRgb = ColorConverter.ConvertHsvToRgb(hsvValue)
		fullColor = ColorConverter.HsvComponentsToColor(hsvValue.Hue, hsvValue.Saturation, 255)
	End Sub

	Private Sub DrawLinearGradient(ByVal topColor As Color)
		Using gradientBrush As New LinearGradientBrush(brightnessRectangle, topColor, Color.Black, LinearGradientMode.Vertical)
			wheelGraphics.FillRectangle(gradientBrush, brightnessRectangle)
		End Using
	End Sub

	''' <summary>
	''' Screen Y grows downward, so atan is negated to make counterclockwise angles positive,
	''' matching GetPoint. For example, (10,-10) gives 45 and (-10,-10) gives -45 + 180 = 135. The
	''' final Mod keeps results in 0–359; X = 0 maps to 270 below the center and 90 otherwise.
	''' </summary>
	Private Function CalcDegrees(ByVal pt As Point) As Integer
		Dim degrees As Integer
		If pt.X = 0 Then
			If pt.Y > 0 Then
				degrees = 270
			Else
				degrees = 90
			End If
		Else
			degrees = CInt(-Math.Atan(pt.Y / pt.X) * DegreesPerRadian)
			If pt.X < 0 Then
				degrees += 180
			End If
			degrees = (degrees + 360) Mod 360
		End If
		Return degrees
	End Function

	Private Sub CreateImage()
		Dim imageGraphics As Graphics = Nothing
		Dim pathBrush As PathGradientBrush = Nothing
		Try
			' A closed path of ColorCount points on a circle centered at (radius, radius) in
			' bitmap coordinates. The center is white and the rim shades through fully saturated
			' hues.
			pathBrush = New PathGradientBrush(GetPoints(radius, New Point(radius, radius)))
			pathBrush.CenterColor = Color.White
			pathBrush.CenterPoint = New PointF(radius, radius)
			pathBrush.SurroundColors = GetColors()

			colorImage = New Bitmap(colorRectangle.Width, colorRectangle.Height, PixelFormat.Format32bppArgb)
			imageGraphics = Graphics.FromImage(colorImage)
			imageGraphics.FillEllipse(pathBrush, 0, 0, colorRectangle.Width, colorRectangle.Height)
		Finally
			If pathBrush IsNot Nothing Then
				pathBrush.Dispose()
			End If
			If imageGraphics IsNot Nothing Then
				imageGraphics.Dispose()
			End If
		End Try
	End Sub

	Private Function GetColors() As Color()
		Dim colors(ColorCount - 1) As Color
		For i As Integer = 0 To ColorCount - 1
			' Integer division spreads 256 hue steps over 1536 vertices, six per step. The last
			' entry, i = 1535, gives 391425 \ 1536 = 254.
			colors(i) = ColorConverter.HsvComponentsToColor(i * 255 \ ColorCount, 255, 255)
		Next
		Return colors
	End Function

	Private Function GetPoints(ByVal pointRadius As Double, ByVal center As Point) As Point()
		Dim i As Integer
		Dim points(ColorCount - 1) As Point
		For i = 0 To ColorCount - 1
			' Vertices are spaced 360 / 1536 = 0.234375° apart.
			points(i) = GetPoint(i * 360 / ColorCount, pointRadius, center)
		Next
		Return points
	End Function

	Private Function GetPoint(ByVal degrees As Double, ByVal pointRadius As Double, ByVal center As Point) As Point
		Dim radians As Double = degrees / DegreesPerRadian
		' Y subtracts the sine term because screen Y increases downward.
		Return New Point(CInt(center.X + Math.Floor(pointRadius * Math.Cos(radians))), CInt(center.Y - Math.Floor(pointRadius * Math.Sin(radians))))
	End Function

	Private Sub DrawColorPointer(ByVal pt As Point)
		' Outline square from pt - 3 to pt + 3 on each axis, centered on the point.
		wheelGraphics.DrawRectangle(Pens.Black, pt.X - 3, pt.Y - 3, 6, 6)
	End Sub
End Class
