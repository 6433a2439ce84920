''' <summary>
''' Carries the selected colour as RGB and as HSV, fixed at construction and exposed only through
''' read-only properties.
''' </summary>
Friend Class SelectionChangedEventArgs
    Inherits EventArgs

    Private _rgbValue As ColorConverter.RgbColor
    Private _hsvValue As ColorConverter.HsvColor

    Public Sub New(ByVal rgb As ColorConverter.RgbColor, ByVal hsv As ColorConverter.HsvColor)
        _rgbValue = rgb
        _hsvValue = hsv
    End Sub

    Public ReadOnly Property RgbValue() As ColorConverter.RgbColor
        Get
            Return _rgbValue
        End Get
    End Property

    Public ReadOnly Property HsvValue() As ColorConverter.HsvColor
        Get
            Return _hsvValue
        End Get
    End Property

End Class
