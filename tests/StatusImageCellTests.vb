''' <summary>
''' Calls the cell's protected GetFormattedValue through reflection with the value 1, as a grid does
''' while painting, and checks the bitmap it returns.
''' </summary>
Public Class StatusImageCellTests

    <Fact>
    Public Sub The_status_is_drawn_from_the_value_that_the_grid_passes()
        Using grid As New DataGridView With {.AllowUserToAddRows = False}
            grid.Columns.Add(New DataGridViewImageColumn With {.CellTemplate = New StatusImageCell(), .Width = 80})
            grid.Rows.Add()
            Dim cell As DataGridViewCell = grid.Rows(0).Cells(0)
            ' The cell's own value is still empty; the grid passes 1 for it.
            Dim drawn As Bitmap = CType(cell.GetType().GetMethod("GetFormattedValue", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(cell, New Object() {1, 0, grid.DefaultCellStyle, Nothing, Nothing, DataGridViewDataErrorContexts.Formatting}), Bitmap)
            ' Light coral at pixel (1, 1) shows the cell drew from the value 1 it was passed.
            Assert.Equal(Color.LightCoral.ToArgb(), drawn.GetPixel(1, 1).ToArgb())
        End Using
    End Sub

End Class
