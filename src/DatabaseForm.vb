''' <summary>
''' A plain tool window that the main window opens.
''' </summary>
Friend NotInheritable Class DatabaseForm
    Inherits System.Windows.Forms.Form

    Public Sub New()
        Me.BackColor = System.Drawing.Color.Gainsboro
        Me.ClientSize = New System.Drawing.Size(672, 355)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.SizableToolWindow
        Me.Name = "DatabaseForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "DatabaseForm"
    End Sub

End Class
