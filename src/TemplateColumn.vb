''' <summary>
''' Grid column whose cell template may only be a ProgressCell or Nothing; reading the template
''' passes straight through to the base column.
''' </summary>
Friend Class TemplateColumn
    Inherits DataGridViewColumn

    Public Overrides Property CellTemplate As DataGridViewCell
        Get
            Return MyBase.CellTemplate
        End Get
        Set(ByVal value As DataGridViewCell)
            ' Only progress cells can be used as template
            If Not (value Is Nothing) And Not TypeOf value Is ProgressCell Then
                ' The exception is thrown before the base setter runs, so a rejected value leaves
                ' the previous template in place.
                Throw New InvalidCastException("Must be a ProgressCell")
            End If
            MyBase.CellTemplate = value
        End Set
    End Property

End Class
