''' <summary>
''' A text box for numbers: a duration in whole days or a cost.
''' </summary>
Friend Class CostTextBox
    Inherits TextBox

    ''' <summary>
    ''' False turns an empty box into 0 when it loses focus.
    ''' </summary>
    Public Property Allows_Null() As Boolean = True

    ''' <summary>
    ''' False keeps typing to digits.
    ''' </summary>
    Public Property ALLOW_TEXT_CHANGE() As Boolean = True

    Protected Overrides Sub OnKeyPress(ByVal e As KeyPressEventArgs)
        ' Control keys such as Backspace still work.
        If Not ALLOW_TEXT_CHANGE AndAlso Not Char.IsDigit(e.KeyChar) AndAlso Not Char.IsControl(e.KeyChar) Then
            e.Handled = True
        End If
        MyBase.OnKeyPress(e)
    End Sub

    Protected Overrides Sub OnLeave(ByVal e As EventArgs)
        If Not Allows_Null AndAlso Me.Text.Trim = String.Empty Then
            Me.Text = "0"
        End If
        MyBase.OnLeave(e)
    End Sub

End Class
