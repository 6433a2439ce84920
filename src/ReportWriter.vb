' Builds an HTML report by appending fragments to a caller's StringBuilder. The methods keep no
' state between calls, so the document's structure comes only from the order in which a caller
' invokes them. Images are embedded inline as base64 PNG text from GanttHelpers.ImageToBase64.
' Most fixed markup in the header, sections and footer is read from ResourceStrings by numeric id.
Imports System.Text

''' <summary>
''' Writes the HTML parts of a report.
''' </summary>
Friend NotInheritable Class ReportWriter

    ''' <summary>
    ''' Appends the rows of a DataGridView as an HTML table.
    ''' </summary>
    Public Shared Sub AppendGridReport(ByRef a_sb As StringBuilder, a_dgv As DataGridView)

        Dim dc As DataGridViewCell
        Dim lst_colw As List(Of Integer) = New List(Of Integer)
        Dim colw As Integer = 0
        Dim total_width As Integer = 0
        Dim prop As Integer = 0
        Dim col As DataGridViewColumn
        Dim cell_width As Integer = 0

        Dim idx As Integer = 0
        Dim str_value As String = String.Empty

        ' Percentages are taken against the whole control width, not the sum of column widths, so
        ' the visible columns need not add up to 100.
        total_width = a_dgv.Width

        'Get col width ratios for all visible columns
        '-------------------------------------------
        For Each col In a_dgv.Columns

            'Get visible col
            If col.Visible Then
            Else
                'Skip invisible columns
                Continue For
            End If

            'Calculate 0 to 100 width for each column
            colw = col.Width

            ' The Double quotient is rounded to an Integer on assignment; a 150-pixel column in a
            ' 600-pixel grid gives 25.
            prop = ((colw * 100) / total_width)

            'Add to list so that it can be an indexed array
            lst_colw.Add(prop)
        Next

        a_sb.AppendLine("<div style=""float: left;"">")
        ' The table fills its floating div, and each cell's Width attribute carries its column's
        ' percentage as a plain number.
        a_sb.AppendLine("<TABLE CellSpacing=""2"" CellPadding=""4"" Width=""100%"">")

        ' Write the table headers. 
        '-----------------------
        a_sb.AppendLine("<tr valign=""top"">")
        ' idx counts visible columns only, so it stays aligned with lst_colw, which holds one
        ' entry per visible column in the same order.
        idx = 0

        For Each col In a_dgv.Columns
            If col.Visible Then
                ' Get the column width
                cell_width = lst_colw.Item(idx)

                a_sb.AppendLine("<td BgColor=""#eeeecc"" Width=""" _
                    & cell_width.ToString() _
                    & """ align=""center""><b>" & col.HeaderText & "</b></td>")

                idx = idx + 1
            End If
        Next
        a_sb.AppendLine("</tr>")

        ' write the data
        '-----------------
        For Each row As DataGridViewRow In a_dgv.Rows
            a_sb.AppendLine("<tr valign=""top"">")
            idx = 0

            For Each dc In row.Cells
                ' Cells are filtered by Visible just as the columns were, so idx again picks each
                ' cell's width by its visible position.
                If dc.Visible Then

                    cell_width = lst_colw.Item(idx)

                    If TypeOf dc Is DataGridViewImageCell Then

                        Dim imgSrc As String = String.Empty
                        Dim imgW As Integer = 0
                        Dim imgH As Integer = 0

                        Dim img As System.Drawing.Image

                        ' cell is image cell
                        img = DirectCast(dc.Value, System.Drawing.Image)
                        ' Image cells become an inline PNG data URI at the image's own pixel width
                        ' and height, so the HTML needs no separate image files.
                        imgSrc = "data:image/png;base64," & GanttHelpers.ImageToBase64(img, System.Drawing.Imaging.ImageFormat.Png)
                        imgW = img.Width
                        imgH = img.Height

                        a_sb.AppendLine("<td Width=""" & cell_width.ToString() & """><img src=""" & imgSrc & """ alt="""" width=""" & imgW.ToString() & """ height=""" & imgH.ToString() & """></td>")

                    Else

                        'Get cell value as string
                        Try
                            ' A cell whose Value is Nothing gives an empty text.
                            str_value = Convert.ToString(dc.Value)
                        Catch ex As Exception
                            ' A failed conversion writes a fixed marker text and lets the rest of
                            ' the report continue.
                            str_value = "cell.ToString() error"
                        End Try

                        ' HTML-encoding makes characters such as < and & in cell data show as text
                        ' rather than markup.
                        a_sb.AppendLine("<td Width=""" & cell_width.ToString() & """ align=""center""><b>" & Net.WebUtility.HtmlEncode(str_value) & "</b></td>")
                    End If

                    idx = idx + 1
                End If
            Next

            a_sb.AppendLine("</tr>")
        Next
        a_sb.AppendLine("</TABLE>")
        a_sb.AppendLine("</div>")

        Return
    End Sub

    ''' <summary>
    ''' Appends an image as an embedded HTML image.
    ''' </summary>
    Public Shared Sub AppendImageReport(ByRef a_sb As StringBuilder, imgFile As System.Drawing.Image)

        Dim imgSrc As String = String.Empty
        Dim imgW As Integer = 0
        Dim imgH As Integer = 0

        imgSrc = "data:image/png;base64," & GanttHelpers.ImageToBase64(imgFile, System.Drawing.Imaging.ImageFormat.Png)
        imgW = imgFile.Width
        imgH = imgFile.Height

        ' The image gets its own left-floated div, like the grid table, so following floated
        ' blocks can line up beside it.
        a_sb.AppendLine("<div style=""float: left;"">")

        a_sb.AppendLine("<img src=""" & imgSrc & """ alt="""" width=""" & imgW.ToString() & """ height=""" & imgH.ToString() & """>")

        a_sb.AppendLine("</div>")

    End Sub

    ''' <summary>
    ''' Appends the beginning of the report with its title.
    ''' </summary>
    Public Shared Sub AppendReportHeader(ByRef a_sb As StringBuilder, title As String)

        ' The header is made of resource fragments, and the title is the only caller text, placed
        ' between two of them.
        a_sb.AppendLine(ResourceStrings.GetText(576364693))
        a_sb.AppendLine(ResourceStrings.GetText(576364735))
        a_sb.AppendLine(ResourceStrings.GetText(576364746))
        a_sb.AppendLine(ResourceStrings.GetText(576364762))
        a_sb.AppendLine(ResourceStrings.GetText(576364585) & title & ResourceStrings.GetText(576364619))
        a_sb.AppendLine(ResourceStrings.GetText(576364612))
        a_sb.AppendLine(ResourceStrings.GetText(576364671))
        a_sb.AppendLine(ResourceStrings.GetText(576366556))
        a_sb.AppendLine(ResourceStrings.GetText(576366348))
        a_sb.AppendLine(ResourceStrings.GetText(576366247))
        a_sb.AppendLine(ResourceStrings.GetText(576366205))
        a_sb.AppendLine(ResourceStrings.GetText(576365878))
        a_sb.AppendLine(ResourceStrings.GetText(576365718))
        a_sb.AppendLine(ResourceStrings.GetText(576365812))
        a_sb.AppendLine(ResourceStrings.GetText(576365598))
        a_sb.AppendLine(ResourceStrings.GetText(576365613))

    End Sub

    ''' <summary>
    ''' Appends a section with an optional image, a caption and a description.
    ''' </summary>
    Public Shared Sub AppendImageSection(ByRef a_sb As StringBuilder, caption As String, description As String, imgFile As System.Drawing.Image)

        Dim imgSrc As String = String.Empty
        Dim imgW As Integer = 0
        Dim imgH As Integer = 0

        ' With no image, no base64 is computed and the img line below is skipped, while the rest
        ' of the section is still written.
        If imgFile IsNot Nothing Then
            ' No data URI prefix is added here, unlike AppendImageReport; the text before imgSrc
            ' on the img line comes from a resource string.
            imgSrc = GanttHelpers.ImageToBase64(imgFile, System.Drawing.Imaging.ImageFormat.Png)
            imgW = imgFile.Width
            imgH = imgFile.Height
        End If

        a_sb.AppendLine(ResourceStrings.GetText(576365629))
        a_sb.AppendLine(ResourceStrings.GetText(576365671))
        a_sb.AppendLine(ResourceStrings.GetText(576365681))

        If imgFile IsNot Nothing Then
            a_sb.AppendLine(ResourceStrings.GetText(576367507) & imgSrc & """ alt="""" width=""" & imgW.ToString() & """ height=""" & imgH.ToString() & """>")
        End If

        a_sb.AppendLine(ResourceStrings.GetText(576367553))
        a_sb.AppendLine(ResourceStrings.GetText(576367574))
        ' Caption and description each follow a resource fragment and are closed with a literal
        ' </div>.
        a_sb.AppendLine(ResourceStrings.GetText(576367588) & caption & "</div>")
        a_sb.AppendLine(ResourceStrings.GetText(576367384) & description & "</div>")
        a_sb.AppendLine(ResourceStrings.GetText(576367553))
        a_sb.AppendLine(ResourceStrings.GetText(576367421))
        a_sb.AppendLine(ResourceStrings.GetText(576367438))

    End Sub

    ''' <summary>
    ''' Appends the end of the report.
    ''' </summary>
    Public Shared Sub AppendReportFooter(ByRef a_sb As StringBuilder)

        ' The footer takes no caller data and is written from resource strings alone.
        a_sb.AppendLine(ResourceStrings.GetText(576367455))
        a_sb.AppendLine(ResourceStrings.GetText(576367487))
        a_sb.AppendLine(ResourceStrings.GetText(576367251))
        a_sb.AppendLine(ResourceStrings.GetText(576367355))
        a_sb.AppendLine(ResourceStrings.GetText(576367113))
        a_sb.AppendLine(ResourceStrings.GetText(576367128))

    End Sub

End Class
