''' <summary>
''' Carries an RGB source colour and an HSV target colour, fixed at construction and exposed only
''' through read-only properties.
''' </summary>
Friend Class SelectionChangedEventArgs
    Inherits EventArgs

    Private _sourceItem As ColorConverter.RgbColor
    Private _targetItem As ColorConverter.HsvColor

    Public Sub New(ByVal sourceItem As ColorConverter.RgbColor, ByVal targetItem As ColorConverter.HsvColor)
        _sourceItem = sourceItem
        _targetItem = targetItem
    End Sub

    Public ReadOnly Property SourceItem() As ColorConverter.RgbColor
        Get
            Return _sourceItem
        End Get
    End Property

    Public ReadOnly Property TargetItem() As ColorConverter.HsvColor
        Get
            Return _targetItem
        End Get
    End Property

End Class
