''' <summary>
''' Converts a hue, lightness and saturation, each on a 0–240 integer scale, into a Color. FromHsl
''' derives a high and a low level from lightness and saturation. HueToRgb then places each channel
''' between those levels, using the hue shifted by +80 for red, unshifted for green and −80 for
''' blue. Each result is scaled from 0–240 to 0–255.
''' </summary>
Friend NotInheritable Class HslColor

#Region "Private Fields"

    Private _color As Color

#End Region

#Region "Constructors"

    Public Sub New(ByVal c As Color)
        _color = c

    End Sub

#End Region

#Region "Private Methods"

    Private Shared Function HueToRgb(ByVal p As Integer, ByVal q As Integer, ByVal h As Integer) As Integer
        ' 色相のルールをintegerに当てはめる
        ' h の範囲は 0~240
        If h <= 0 Then h += 240
        If h > 240 Then h -= 240
        ' After wrapping, h lies in 1–240: it ramps from p to q below 40, holds q until 120, ramps
        ' back to p until 160, then stays at p.
        If h < 40 Then
            Return CInt(p + ((q - p) * h + 20) / 40)
        ElseIf h < 120 Then
            Return q
        ElseIf h < 160 Then
            Return CInt(p + ((q - p) * (160 - h) + 20) / 40)
        Else
            Return p
        End If
    End Function

#End Region

#Region "Public Methods"

    ''' <summary>
    ''' HLS の色表現から色を返します.
    ''' </summary>
    Public Shared Function FromHsl(ByVal h As Integer, ByVal l As Integer, ByVal s As Integer) As Color

        Dim blue, green, magic2, magic1, red As Integer

        If s = 0 Then
            ' 0なら無彩色
            red = CInt(l * 255 / 240)
            green = red
            blue = red
        Else
            If l <= 120 Then
                magic2 = CInt((l * (240 + s) + 120) / 240)
            Else
                magic2 = CInt(l + s - (l * s + 120) / 240)
            End If
            ' The low level mirrors magic2 about l, so the two levels average to l.
            magic1 = 2 * l - magic2
            ' Adding 120 before the integer division by 240 rounds the 0–240 level to the nearest
            ' 0–255 value; 240 gives 255.
            red = (HueToRgb(magic1, magic2, h + 80) * 255 + 120) \ 240
            green = (HueToRgb(magic1, magic2, h) * 255 + 120) \ 240
            blue = (HueToRgb(magic1, magic2, h - 80) * 255 + 120) \ 240
        End If

        Return Color.FromArgb(red, green, blue)
    End Function

#End Region

End Class
