Partial Friend NotInheritable Class ToolWindowForm


    ''' <summary>
    ''' Matches the EventHandler signature, so any EventArgs-based event can bind it; nothing runs.
    ''' </summary>
    Private Sub FormEventHandler(ByVal sender As Object, ByVal e As EventArgs)
    End Sub

End Class
