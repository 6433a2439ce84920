''' <summary>
''' Feeds ReportWriter a small grid and single images and searches the HTML it appends to a
''' StringBuilder. Column widths are percentages of the grid's width, hidden columns are left out,
''' cell text is HTML-escaped and pictures are inlined as base64 PNG data addresses.
''' </summary>
Public Class ReportWriterTests

    <Fact>
    Public Sub A_grid_report_sizes_visible_columns_by_the_grid_width_escapes_text_and_inlines_images()
        Using grid As New DataGridView With {.Width = 400, .AllowUserToAddRows = False}
            grid.Columns.Add(New DataGridViewTextBoxColumn With {.Name = "Subject", .HeaderText = "Subject", .Width = 150})
            grid.Columns.Add(New DataGridViewTextBoxColumn With {.Name = "Hidden", .Width = 100, .Visible = False})
            grid.Columns.Add(New DataGridViewTextBoxColumn With {.Name = "Empty", .HeaderText = "Empty", .Width = 100})
            grid.Columns.Add(New DataGridViewImageColumn With {.Name = "Picture", .HeaderText = "Picture", .Width = 50})
            grid.Rows.Add("Plan", "secret", Nothing, New Bitmap(3, 2))
            grid.Rows.Add("<i>R&D</i>", "secret", "x", New Bitmap(1, 1))
            Dim html As New Text.StringBuilder()
            ReportWriter.AppendGridReport(html, grid)
            Dim report As String = html.ToString()

            ' 150 of 400 px is 37.5%, rounded to even; 50 of 400 is 12.5%.
            Assert.Contains("<td BgColor=""#eeeecc"" Width=""38"" align=""center""><b>Subject</b></td>", report)
            ' This is the first row's empty cell in the 100 px column: no text, at 25%.
            Assert.Contains("<td Width=""25"" align=""center""><b></b></td>", report)
            Assert.Contains("<b>&lt;i&gt;R&amp;D&lt;/i&gt;</b>", report)
            Assert.Contains("<td Width=""12""><img src=""data:image/png;base64,", report)
            ' The img tag carries the bitmap's own 3 by 2 size.
            Assert.Contains("width=""3"" height=""2""", report)
            Assert.DoesNotContain("secret", report)
        End Using
    End Sub

    <Fact>
    Public Sub An_image_report_is_a_PNG_data_address_and_a_section_may_go_without_logo()
        Dim html As New Text.StringBuilder()
        ReportWriter.AppendImageReport(html, New Bitmap(5, 4))
        ReportWriter.AppendImageSection(html, "Project", "Tasks", Nothing)
        Dim report As String = html.ToString()
        ' The image report's src value is the fourth piece between quotes, and the 22 characters
        ' of the data prefix are cut off before decoding.
        Dim source As String = report.Split(""""c)(3)
        Assert.StartsWith("data:image/png;base64,", source)
        Assert.Equal(New Size(5, 4), GanttHelpers.Base64ToImage(source.Substring(22)).Size)
        Assert.Contains("Project</div>", report)
        ' Only the image report added an img tag, so a section given no logo adds none.
        Assert.Single(report.Split({"<img"}, StringSplitOptions.None).Skip(1))
    End Sub

End Class
