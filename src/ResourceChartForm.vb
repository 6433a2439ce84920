' Shows per-resource totals as two column charts on one chart control, one of durations and one of
' costs, and lets the user sketch red freehand lines over them. The form loads, subscribes to the
' database's PropertyChanged event and calls OPEN_GRAPH, which refetches the totals and rebuilds
' both series; the same rebuild runs on every later database change until the form closes and
' unsubscribes. Drawing state is shared between the draw, erase and continue handlers through
' GRAPH_IsDRAWING, and the chart's annotation count decides whether the erase button is enabled.
' Printing copies the chart image into a report string shown in a separate browser form.
Imports System.Windows.Forms.DataVisualization.Charting

Friend NotInheritable Class ResourceChartForm
    ' VARIABLES ==============================================================================================================
    Private GRAPH_IsDRAWING As Boolean = False
    ''' <summary>
    ''' Totals from the latest rebuild, read in the same order by both series writers so that
    ''' duration and cost points line up per resource.
    ''' </summary>
    Private GRAPH_RESOURCES As List(Of clsCLASSES.clsRESOURCE)
    ' CONSTRUCTOR ============================================================================================================
    Public Sub New()
        InitializeComponent()
        ' Attached here rather than through Handles, so the closed handler can detach the database
        ' subscription made in Load.
        AddHandler Me.FormClosed, AddressOf ResourceChartForm_FormClosed
    End Sub
    ' FORM ===================================================================================================================
    Private Sub frmGRAPH_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Icon = Resources2.GetIcon1()
        Me.Text = GanttHelpers.BuildAboutText() & " - " & "Resources"
        Me.BackColor = AppState.BackgroundColor
        ' Processes pending window messages so the icon, title and colour changes can paint before
        ' the charts are built.
        Application.DoEvents()
        ' EVENT ----------------------------------------------------------------------------------------------------------------
        AddHandler AppState.Database.PropertyChanged, AddressOf GRAPH_PropertyChanged
        ' OPEN -----------------------------------------------------------------------------------------------------------------
        OPEN_GRAPH()
    End Sub
    Private Sub GRAPH_PropertyChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        OPEN_GRAPH()
    End Sub
    Private Sub ResourceChartForm_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs)
        ' Without this the database would keep calling OPEN_GRAPH on a closed, disposed form.
        RemoveHandler AppState.Database.PropertyChanged, AddressOf GRAPH_PropertyChanged
        Me.Dispose(True)
    End Sub
    ' OPEN ===================================================================================================================
    Private Sub OPEN_GRAPH()
        ' Replaces the whole list, so each rebuild reflects the current database rather than
        ' adding to earlier totals.
        GRAPH_RESOURCES = GanttHelpers.ComputeResourceTotals()
        ' DRAW RESOURCES -------------------------------------------------------------------------------------------------------
        WRITE_RESOURCES()
        WRITE_COSTS()
        ' Disabled first and then set by CHECK_GRAPH from the real annotation count, because a
        ' rebuild redraws the series but keeps any lines already on the chart.
        btERASE.Enabled = False
        ' A rebuild ends drawing mode, so the next Draw click starts a new line instead of trying
        ' to finish one.
        GRAPH_IsDRAWING = False
        CHECK_GRAPH()
    End Sub
    ' WRITE ==================================================================================================================
    Private Sub WRITE_RESOURCES()
        ' Clearing first makes the point collection start at index 0, which the loop's running
        ' index depends on.
        chRESOURCES.Series("NAME").Points.Clear()
        chRESOURCES.AntiAliasing = AntiAliasingStyles.All
        chRESOURCES.TextAntiAliasingQuality = TextAntiAliasingQuality.High
        chRESOURCES.ChartAreas("NAME").AxisX.IsMarginVisible = True
        chRESOURCES.ChartAreas("NAME").AxisX.TitleFont = New Font("Arial Narrow", 12, FontStyle.Regular)
        chRESOURCES.ChartAreas("NAME").AxisX.TitleForeColor = Color.DodgerBlue
        chRESOURCES.ChartAreas("NAME").AxisX.LabelStyle.IsEndLabelVisible = False
        chRESOURCES.ChartAreas("NAME").AxisY.IsMarginVisible = True
        chRESOURCES.ChartAreas("NAME").AxisY.TitleFont = New Font("Arial Narrow", 12, FontStyle.Regular)
        chRESOURCES.ChartAreas("NAME").AxisY.TitleForeColor = Color.DodgerBlue
        chRESOURCES.ChartAreas("NAME").AxisY.LabelStyle.IsEndLabelVisible = False
        chRESOURCES.Series("NAME").ChartType = SeriesChartType.Column
        chRESOURCES.Series("NAME").IsValueShownAsLabel = True
        chRESOURCES.Series("NAME").BorderWidth = 0
        chRESOURCES.Series("NAME").Color = Color.LightGreen
        chRESOURCES.Series("NAME").Font = New Font("Arial Narrow", 8, FontStyle.Regular)
        Dim GRAPH_INDEX As Integer = 0
        For Each GRAPH_RESOURCE As clsCLASSES.clsRESOURCE In GRAPH_RESOURCES
            ' Each resource adds one column, its name on the X axis and its total duration as the
            ' height.
            chRESOURCES.Series("NAME").Points.AddXY(GRAPH_RESOURCE.Name, GRAPH_RESOURCE.TotalDuration)
            ' The row named TOTAL is painted black to set it apart; every other column takes its
            ' resource's own colour.
            If GRAPH_RESOURCE.Name = "TOTAL" Then
                ' GRAPH_INDEX always equals the index of the point just added, e.g. the third
                ' resource in the list is at index 2.
                chRESOURCES.Series("NAME").Points(GRAPH_INDEX).Color = Color.Black
            Else
                chRESOURCES.Series("NAME").Points(GRAPH_INDEX).Color = GRAPH_RESOURCE.ResourceColor
            End If
            ' The resource ID travels with the point, so code that reads the chart can map a
            ' column back to its resource.
            chRESOURCES.Series("NAME").Points(GRAPH_INDEX).Tag = GRAPH_RESOURCE.ID
            GRAPH_INDEX += 1
        Next
    End Sub
    Private Sub WRITE_COSTS()
        chRESOURCES.Series("COST").Points.Clear()
        chRESOURCES.AntiAliasing = AntiAliasingStyles.All
        chRESOURCES.TextAntiAliasingQuality = TextAntiAliasingQuality.High
        chRESOURCES.ChartAreas("COST").AxisX.IsMarginVisible = True
        chRESOURCES.ChartAreas("COST").AxisX.TitleFont = New Font("Arial Narrow", 12, FontStyle.Regular)
        chRESOURCES.ChartAreas("COST").AxisX.TitleForeColor = Color.DodgerBlue
        chRESOURCES.ChartAreas("COST").AxisX.LabelStyle.IsEndLabelVisible = False
        chRESOURCES.ChartAreas("COST").AxisY.IsMarginVisible = True
        chRESOURCES.ChartAreas("COST").AxisY.TitleFont = New Font("Arial Narrow", 12, FontStyle.Regular)
        chRESOURCES.ChartAreas("COST").AxisY.TitleForeColor = Color.DodgerBlue
        chRESOURCES.ChartAreas("COST").AxisY.LabelStyle.IsEndLabelVisible = False
        chRESOURCES.Series("COST").ChartType = SeriesChartType.Column
        chRESOURCES.Series("COST").IsValueShownAsLabel = True
        chRESOURCES.Series("COST").BorderWidth = 0
        chRESOURCES.Series("COST").Color = Color.LightGreen
        chRESOURCES.Series("COST").Font = New Font("Arial Narrow", 8, FontStyle.Regular)
        ' Cost labels get two decimals with group separators, e.g. 1234.5 shows as 1,234.50 under
        ' the current culture; duration labels keep the default format.
        chRESOURCES.Series("COST").LabelFormat = "N2"
        Dim GRAPH_INDEX As Integer = 0
        For Each GRAPH_RESOURCE As clsCLASSES.clsRESOURCE In GRAPH_RESOURCES
            ' Same order and colouring as the duration series, with the total cost as the value.
            chRESOURCES.Series("COST").Points.AddXY(GRAPH_RESOURCE.Name, GRAPH_RESOURCE.TotalCost)
            If GRAPH_RESOURCE.Name = "TOTAL" Then
                chRESOURCES.Series("COST").Points(GRAPH_INDEX).Color = Color.Black
            Else
                chRESOURCES.Series("COST").Points(GRAPH_INDEX).Color = GRAPH_RESOURCE.ResourceColor
            End If
            chRESOURCES.Series("COST").Points(GRAPH_INDEX).Tag = GRAPH_RESOURCE.ID
            GRAPH_INDEX += 1
        Next
    End Sub
    ' PRINT ==================================================================================================================
    Private Function PRINT_GRAPH() As String
        ' OPEN -----------------------------------------------------------------------------------------------------------------
        Dim GRAPH_SCRIPT As New System.Text.StringBuilder
        ' Sections are appended in order: header, title block with the database name and
        ' configured logo, the chart image, then the footer.
        ReportWriter.AppendReportHeader(GRAPH_SCRIPT, "Resources")
        ' HEADER ---------------------------------------------------------------------------------------------------------------
        Dim GRAPH_LOGO As System.Drawing.Image = AppState.Config.Logo
        ReportWriter.AppendImageSection(GRAPH_SCRIPT, AppState.Database.Name, "Resources", GRAPH_LOGO)
        ' GRAPH ----------------------------------------------------------------------------------------------------------------
        GanttHelpers.CopyChartToClipboard(chRESOURCES)
        Dim GRAPH_IMG As Image = Clipboard.GetImage
        ReportWriter.AppendImageReport(GRAPH_SCRIPT, GRAPH_IMG)
        ' CLOSE ----------------------------------------------------------------------------------------------------------------
        ReportWriter.AppendReportFooter(GRAPH_SCRIPT)
        Return GRAPH_SCRIPT.ToString
    End Function
    Private Sub btPRINT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btPRINT.Click
        Dim PRINT As New DetailForm
        ' The built report is shown as the document of the new form's browser control.
        PRINT.WebBrowser.DocumentText = PRINT_GRAPH()
        PRINT.Show()
    End Sub
    ' DRAW ===================================================================================================================
    Private Sub btDRAW_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btDRAW.Click
        If GRAPH_IsDRAWING Then
            GRAPH_IsDRAWING = False
            ' Finishing the line in progress means ending placement on the most recently added
            ' annotation, which CREATE_LINE put at the end of the collection.
            chRESOURCES.Annotations(chRESOURCES.Annotations.Count - 1).EndPlacement()
        Else
            GRAPH_IsDRAWING = True
            ' Starting a draw adds a new polyline that follows the mouse until placement ends.
            CREATE_LINE()
        End If
    End Sub
    Private Sub btERASE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btERASE.Click
        GRAPH_IsDRAWING = False
        ' Removes every sketched line; the series data stays as it is.
        chRESOURCES.Annotations.Clear()
        CHECK_GRAPH()
    End Sub
    ''' <summary>
    ''' While drawing mode is on, starts another line once the previous one is done, so the user can
    ''' draw several in a row, then updates the erase button.
    ''' </summary>
    Private Sub GRAPH_CONTINUE(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If GRAPH_IsDRAWING Then
            CREATE_LINE()
        End If
        CHECK_GRAPH()
    End Sub
    ' LINE ===================================================================================================================
    Private Sub CREATE_LINE()
        Dim GRAPH_PATH As New PolylineAnnotation
        GRAPH_PATH.LineColor = Color.Red
        GRAPH_PATH.LineWidth = 2
        GRAPH_PATH.ShadowOffset = 2
        GRAPH_PATH.AllowPathEditing = True
        GRAPH_PATH.AllowSelecting = True
        GRAPH_PATH.AllowMoving = True
        ' Free-draw placement records the mouse path as the line is placed, rather than a fixed
        ' set of clicked points.
        GRAPH_PATH.IsFreeDrawPlacement = True
        chRESOURCES.Annotations.Add(GRAPH_PATH)
        ' Added to the chart before placement begins so the line is the last annotation, the one
        ' btDRAW_Click later ends.
        GRAPH_PATH.BeginPlacement()
    End Sub
    Private Sub CHECK_GRAPH()
        ' Erase is only offered when at least one line exists.
        If chRESOURCES.Annotations.Count > 0 Then
            btERASE.Enabled = True
        Else
            btERASE.Enabled = False
        End If
    End Sub
    ' CLOSE ==================================================================================================================
    Private Sub btCLOSE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btCLOSE.Click
        Me.Close()
    End Sub
End Class
