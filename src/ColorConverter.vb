''' <summary>
''' Converts colors between the HSV and RGB color models.
''' </summary>
Friend NotInheritable Class ColorConverter

    ''' <summary>
    ''' Converts HSV values to an RGB color.
    ''' </summary>
    ''' <returns>Struct represents a color with RGB-value</returns>
    Public Shared Function HsvComponentsToRgb(ByVal h As Integer, ByVal s As Integer, ByVal v As Integer) As RgbColor
        Return ConvertHsvToRgb(New HsvColor(h, s, v))
    End Function

    ''' <summary>
    ''' Converts an HSV color to a System.Drawing.Color.
    ''' </summary>
    ''' <param name="hsv">Struct represents a Color from HSV Color Model</param>
    ''' <returns>System.Drawing.Color</returns>
    Public Shared Function HsvToColor(ByVal hsv As HsvColor) As Color
        Dim rgb As RgbColor = ConvertHsvToRgb(hsv)

        Return Color.FromArgb(rgb.Red, rgb.Green, rgb.Blue)
    End Function

    ''' <summary>
    ''' Converts HSV values to RGB Color.
    ''' </summary>
    ''' <returns>System.Drawing.Color</returns>
    ''' <remarks>RGB from HSV</remarks>
    Public Shared Function HsvComponentsToColor(ByVal h As Integer, ByVal s As Integer, ByVal v As Integer) As Color
        Return HsvToColor(New HsvColor(h, s, v))
    End Function

    ''' <summary>
    ''' Converts HSV to RGB values
    ''' </summary>
    ''' <param name="hsv">Struct represents a Color from HSV Color Model</param>
    ''' <returns>Struct represents a color with RGB-value</returns>
    Public Shared Function ConvertHsvToRgb(ByVal hsv As HsvColor) As RgbColor
        Dim r, g, b As Decimal

        ' Hue is stored on a 0 to 255 scale, not in degrees. This maps it to 0 to 360 and wraps
        ' 255 back to 0. Example: hue 128 gives about 180.7 degrees.
        Dim iH As Decimal = (CDec(hsv.Hue) / 255) * 360 Mod 360
        Dim fS As Decimal = CDec(hsv.Saturation) / 255
        Dim fV As Decimal = CDec(hsv.Brightness) / 255

        ' With no saturation the color is a gray, so hue is ignored and all channels equal the
        ' brightness.
        If fS = 0 Then
            r = fV
            g = fV
            b = fV
        Else
            ' Sector 0 to 5, one per 60 degrees. A negative hue gives a negative sector that no
            ' case matches, which leaves the color black.
            Dim iI As Integer = Convert.ToInt32(Math.Floor(iH / 60))
            Dim fF As Decimal = iH / 60 - iI
            ' fM is the lowest channel. As fF goes from 0 to 1 across the sector, fN falls and fK
            ' rises.
            Dim fM As Decimal = fV * (1 - fS)
            Dim fN As Decimal = fV * (1 - fS * fF)
            Dim fK As Decimal = fV * (1 - fS * (1 - fF))

            Select Case iI
                Case 0
                    r = fV
                    g = fK
                    b = fM
                    Exit Select
                Case 1
                    r = fN
                    g = fV
                    b = fM
                    Exit Select
                Case 2
                    r = fM
                    g = fV
                    b = fK
                    Exit Select
                Case 3
                    r = fM
                    g = fN
                    b = fV
                    Exit Select
                Case 4
                    r = fK
                    g = fM
                    b = fV
                    Exit Select
                Case 5
                    r = fV
                    g = fM
                    b = fN
                    Exit Select
            End Select
        End If

        ' Convert.ToInt32 rounds a Decimal half to even. Saturation or brightness above 255 gives
        ' channels above 255, which Color.FromArgb rejects.
        Return New RgbColor(Convert.ToInt32(r * 255), Convert.ToInt32(g * 255), Convert.ToInt32(b * 255))
    End Function

    ''' <summary>
    ''' Converts RGB to HSV values
    ''' </summary>
    ''' <param name="rgb">Struct represents a color with RGB-value</param>
    ''' <returns>Struct represents a Color from HSV Color Model</returns>
    Public Shared Function ConvertRgbToHsv(ByVal rgb As RgbColor) As HsvColor
        Dim h As Decimal
        Dim s As Decimal
        Dim v As Decimal

        Dim r As Decimal = CDec(rgb.Red) / 255
        Dim g As Decimal = CDec(rgb.Green) / 255
        Dim b As Decimal = CDec(rgb.Blue) / 255

        Dim minValue As Decimal = Math.Min(Math.Min(r, g), b)
        Dim maxValue As Decimal = Math.Max(Math.Max(r, g), b)

        v = maxValue

        Dim delta As Decimal = maxValue - minValue

        ' Black and grays have no defined hue. Setting both to zero also avoids dividing by zero.
        If maxValue = 0 Or delta = 0 Then
            s = 0
            h = 0
        Else
            s = delta / maxValue
            ' Hue here is in sixths of the circle, from -1 to 5, offset by whichever channel is
            ' largest.
            If r = maxValue Then
                h = (g - b) / delta
            ElseIf g = maxValue Then
                h = 2 + (b - r) / delta
            Else
                h = 4 + (r - g) / delta
            End If
        End If

        h = h * 60

        ' A color whose largest channel is red and with more blue than green comes out negative,
        ' so it is wrapped into 0 to 360.
        If h < 0 Then
            h += 360
        End If

        ' Rescaled to the same 0 to 255 hue scale that ConvertHsvToRgb reads. Example: pure green
        ' (0, 255, 0) gives 120 degrees, stored as 85.
        Return New HsvColor(Convert.ToInt32((h / 360) * 255), Convert.ToInt32(s * 255), Convert.ToInt32(v * 255))
    End Function

    ''' <summary>
    ''' Struct represents a Color from HSV Color Model.
    ''' </summary>
    Public Structure HsvColor
        ''' <summary>
        ''' All three fields use a 0 to 255 scale and are not range-checked.
        ''' </summary>
        Public Hue As Integer
        Public Saturation As Integer
        Public Brightness As Integer

        Public Sub New(ByVal h As Integer, ByVal s As Integer, ByVal v As Integer)
            Me.Hue = h : Me.Saturation = s : Me.Brightness = v
        End Sub

        Public Overrides Function ToString() As String
            Return String.Format("{0}, {1}, {2}", Me.Hue, Me.Saturation, Me.Brightness)
        End Function

    End Structure

    ''' <summary>
    ''' Struct represents a color with RGB-value.
    ''' </summary>
    ''' <remarks>RGB-value</remarks>
    Public Structure RgbColor

        Public Red As Integer
        Public Green As Integer
        Public Blue As Integer

        Public Sub New(ByVal r As Integer, ByVal g As Integer, ByVal b As Integer)
            Me.Red = r : Me.Green = g : Me.Blue = b
        End Sub

        Public Overrides Function ToString() As String
            Return String.Format("{0}, {1}, {2}", Me.Red, Me.Green, Me.Blue)
        End Function

    End Structure

End Class
