' Draws the project's tasks as a Gantt chart of horizontal range bars and keeps it in step with
' the shared database. The chart can also be used to reorder tasks, open a task for editing,
' sketch freehand lines over it and export it as an HTML report. Load subscribes to the database's
' PropertyChanged event, and each raise runs Reload, which restyles the chart in Paint_GANTT and
' then rebuilds its points in Reload_GANTT. Mouse handlers highlight bars and record the task ID
' that Up and Down act on; a move sorts the task list, redraws and then updates the database. The
' blnDRAW flag links the Draw button to the AnnotationPlaced event, so each finished line starts
' another until drawing is switched off.
Imports GANTT3.NORREMEX.clsCLASSES

Friend Class GanttForm
#Region "GLOBAL VARIABLES"
    Private intCOUNTER As Integer = 0
    ''' <summary>
    ''' Holds the ID of the last highlighted task, or empty when none was or a click missed the
    ''' tasks. Up and Down do nothing while it is empty.
    ''' </summary>
    Private strCLICKED_ID As String = String.Empty
#End Region

    Public Sub New()
        InitializeComponent()
        ' The close handler is attached here and removes the database subscription, so the shared
        ' database stops calling back into a closed form.
        AddHandler Me.FormClosed, AddressOf GanttForm_FormClosed
    End Sub

#Region "FORMS EVENTS"
    Private Sub GanttForm_Load(sender As Object, e As EventArgs) Handles Me.Load
        Me.Icon = Resources2.GetIcon1()
        Me.Text = GanttHelpers.BuildAboutText() & ResourceStrings.GetText(576356497)
        Me.BackColor = AppState.BackgroundColor
        Application.DoEvents()
        ' The subscription is made before the first Reload, so a change made after this point also
        ' repaints the chart; it is undone in GanttForm_FormClosed.
        AddHandler AppState.Database.PropertyChanged, AddressOf GanttForm_PropertyChanged
        Call Reload() 'LOADS THE TASKS IN THE SCREEN
    End Sub

    ''' <summary>
    ''' The event arguments are not inspected, so any raised property change rebuilds the whole
    ''' chart.
    ''' </summary>
    Private Sub GanttForm_PropertyChanged(sender As Object, e As EventArgs)
        Call Reload()
    End Sub

    Private Sub GanttForm_FormClosed(sender As Object, e As FormClosedEventArgs)
        RemoveHandler AppState.Database.PropertyChanged, AddressOf GanttForm_PropertyChanged
        Me.Dispose(True)
    End Sub
#End Region

#Region "FUNCTIONS"

    ''' <summary>
    ''' Builds the report in order: header, logo section with the database name, chart image,
    ''' footer. The chart image is read back from the system clipboard after CopyChartToClipboard,
    ''' so this relies on that call leaving an image there; Clipboard.GetImage returns Nothing when
    ''' it does not.
    ''' </summary>
    Private Function ToHTML() As String
        Dim r_IMAGE As Image, r_LOGO As Image
        Dim oSB As New Text.StringBuilder
        Call ReportWriter.AppendReportHeader(oSB, ResourceStrings.GetText(576356516))
        r_LOGO = AppState.Config.Logo
        Call ReportWriter.AppendImageSection(oSB, AppState.Database.Name, ResourceStrings.GetText(576356535), r_LOGO)
        Call GanttHelpers.CopyChartToClipboard(GanttChart)
        r_IMAGE = Clipboard.GetImage
        Call ReportWriter.AppendImageReport(oSB, r_IMAGE)
        Call ReportWriter.AppendReportFooter(oSB)
        Return oSB.ToString
    End Function
#End Region

#Region "PAINT"
    Private Sub PaintActions()

    End Sub
    ''' <summary>
    ''' Styles two RangeBar series in one chart area, each with a string X value and two date Y
    ''' values. Clearing their points here is what lets Reload_GANTT add every task again from
    ''' scratch.
    ''' </summary>
    Private Sub Paint_GANTT()


        GanttChart.AntiAliasing = DataVisualization.Charting.AntiAliasingStyles.All
        GanttChart.TextAntiAliasingQuality = DataVisualization.Charting.TextAntiAliasingQuality.High

        GanttChart.BorderlineColor = Color.Black
        GanttChart.BorderlineDashStyle = DataVisualization.Charting.ChartDashStyle.Solid
        GanttChart.BorderlineWidth = 1

        'LIMPIAR SERIES.
        GanttChart.Series(ResourceStrings.GetText(576356936)).Points.Clear()
        GanttChart.Series(ResourceStrings.GetText(576356955)).Points.Clear()

        'TIPOS DE GRAFICO PARA CADA VALOR BARRA.
        GanttChart.Series(ResourceStrings.GetText(576356936)).ChartType = DataVisualization.Charting.SeriesChartType.RangeBar

        'COLOR PARA CADA VALOR BARRA

        GanttChart.Series(ResourceStrings.GetText(576356936)).Color = System.Drawing.Color.FromArgb(0, 128, 255)

        GanttChart.Series(ResourceStrings.GetText(576356936)).ChartArea = ResourceStrings.GetText(576356882)

        GanttChart.Series(ResourceStrings.GetText(576356936)).XValueType = DataVisualization.Charting.ChartValueType.String
        ' Two Y values per point match the SetValueXY(x, start, end) calls in Reload_GANTT,
        ' because a range bar needs both a low and a high value.
        GanttChart.Series(ResourceStrings.GetText(576356936)).YValuesPerPoint = 2
        ' The Y values are OLE Automation date doubles, so a Date type lets the axis label format
        ' below show them as dates.
        GanttChart.Series(ResourceStrings.GetText(576356936)).YValueType = DataVisualization.Charting.ChartValueType.Date

        GanttChart.Series(ResourceStrings.GetText(576356955)).ChartType = DataVisualization.Charting.SeriesChartType.RangeBar
        ' An alpha of 128 makes the second series half transparent, so the bar underneath stays
        ' visible.
        GanttChart.Series(ResourceStrings.GetText(576356955)).Color = System.Drawing.Color.FromArgb(128, 80, 80, 80)
        GanttChart.Series(ResourceStrings.GetText(576356955)).ChartArea = ResourceStrings.GetText(576356882)

        GanttChart.Series(ResourceStrings.GetText(576356955)).XValueType = DataVisualization.Charting.ChartValueType.String
        GanttChart.Series(ResourceStrings.GetText(576356955)).YValuesPerPoint = 2
        GanttChart.Series(ResourceStrings.GetText(576356955)).YValueType = DataVisualization.Charting.ChartValueType.Date

        GanttChart.ChartAreas(ResourceStrings.GetText(576356882)).AxisY.LabelStyle.Format = ResourceStrings.GetText(576356548)

        GanttChart.ChartAreas(ResourceStrings.GetText(576356882)).AxisX.IsMarginVisible = True
        GanttChart.ChartAreas(ResourceStrings.GetText(576356882)).AxisY.IsMarginVisible = False

        ' Indexing a Series by a string sets a named custom property, and both series get the same
        ' name and value so their bars are drawn alike.
        GanttChart.Series(ResourceStrings.GetText(576356936))(ResourceStrings.GetText(576356565)) = ResourceStrings.GetText(576356600)
        GanttChart.Series(ResourceStrings.GetText(576356955))(ResourceStrings.GetText(576356565)) = ResourceStrings.GetText(576356600)

        ' A bar chart lays the X axis vertically, and an interval of 1 gives each Order value its
        ' own labelled row.
        GanttChart.ChartAreas(ResourceStrings.GetText(576356882)).AxisX.Interval = 1
        GanttChart.ChartAreas(ResourceStrings.GetText(576356882)).AxisX.IsReversed = True
        ' The Y axis runs horizontally through time, with a major interval in days and a light
        ' minor grid line for every day.
        GanttChart.ChartAreas(ResourceStrings.GetText(576356882)).AxisY.IntervalType = DataVisualization.Charting.DateTimeIntervalType.Days

        GanttChart.ChartAreas(ResourceStrings.GetText(576356882)).AxisY.MajorGrid.LineColor = Color.Gray
        GanttChart.ChartAreas(ResourceStrings.GetText(576356882)).AxisY.MinorGrid.Interval = 1
        GanttChart.ChartAreas(ResourceStrings.GetText(576356882)).AxisY.MinorGrid.IntervalType = DataVisualization.Charting.DateTimeIntervalType.Days
        GanttChart.ChartAreas(ResourceStrings.GetText(576356882)).AxisY.MinorGrid.LineColor = Color.Gainsboro
        GanttChart.ChartAreas(ResourceStrings.GetText(576356882)).AxisY.MinorGrid.Enabled = True

        GanttChart.ChartAreas(ResourceStrings.GetText(576356882)).AxisX.MajorGrid.LineColor = Color.Gray

        GanttChart.BorderlineColor = Color.Black
        GanttChart.BorderlineDashStyle = DataVisualization.Charting.ChartDashStyle.Solid
        GanttChart.BorderlineWidth = 1

    End Sub
#End Region

#Region "RELOAD"
    ''' <summary>
    ''' Adds two points per task with the same X, the task's Order. DtpEND, in the first series,
    ''' spans from the start of StartDate's day to the end of EndDate's day. DtpSTART, in the second
    ''' series, overlays the part already done. Both points carry the task ID in Tag, and the mouse
    ''' and tooltip handlers use it to map a bar back to its task.
    ''' </summary>
    Private Sub Reload_GANTT()

        'FUNCION PARA MOSTRAR EN LA PANTALLA LAS TAREAS GUARDADAS EN LA CONFIGURACION DEL PROYECTO
        Dim clrRELLENO As Color
        Dim lngCIRC As Integer = 0, dblSTARTDATE As Double = 0.0, dblENDDATE As Double = 0.0, dblPERCENT As Double = 0.0, clsTK As clsTASK

        ' With no tasks, nothing is added, and the strip line and axis limits keep their earlier
        ' values; the chart is still refreshed below.
        If AppState.Database.Tasks.Count > 0 Then
            For Each clsTK In AppState.Database.Tasks

                Dim DtpSTART As New DataVisualization.Charting.DataPoint
                Dim DtpEND As New DataVisualization.Charting.DataPoint

                lngCIRC = clsTK.Order
                ' DateTime.Parse reads the stored text with the current culture and throws if it
                ' is not a date.
                dblSTARTDATE = GanttHelpers.StartOfDay(DateTime.Parse(clsTK.StartDate)).ToOADate

                ' A milestone ends at the end of its own start day, so it fills one day in black,
                ' has no label, and gets a zero-length overlay.
                If clsTK.IsMilestone Then
                    dblENDDATE = GanttHelpers.EndOfDay(DateTime.Parse(clsTK.StartDate).AddDays(0)).ToOADate
                    clrRELLENO = System.Drawing.Color.Black
                    dblPERCENT = 0.0
                    DtpEND.Label = String.Empty
                Else
                    dblENDDATE = GanttHelpers.EndOfDay(DateTime.Parse(clsTK.EndDate)).ToOADate
                    clrRELLENO = clsTK.TaskColor
                    'PASO EL % AVANCE AL EXCAL NECESARIO PARA GRAFICO
                    dblPERCENT = GanttHelpers.ProgressToStep(clsTK)
                    DtpEND.Label = clsTK.Progress.ToString & ResourceStrings.GetText(576356596)
                End If

                ' Tasks that share an Order value share a row, because Order is the X value.
                DtpEND.SetValueXY(lngCIRC, dblSTARTDATE, dblENDDATE)
                ' Overlay end = start + span / 4 × step, so a step of 4 fills the bar. For
                ' example, start 100, end 110 and step 2 give 100 + 10 / 4 × 2 = 105, which is
                ' halfway.
                DtpSTART.SetValueXY(lngCIRC, dblSTARTDATE, dblSTARTDATE + ((dblENDDATE - dblSTARTDATE) / 4 * dblPERCENT))

                DtpEND.Color = clrRELLENO
                DtpEND.BorderColor = clrRELLENO

                DtpSTART.Color = Color.FromArgb(128, Color.DarkGray)
                DtpSTART.BorderColor = Color.FromArgb(90, Color.DarkGray)

                ' Subjects longer than 10 characters are cut to their first 10 characters, and a
                ' suffix is appended; a 14-character subject shows 10 characters plus the suffix.
                If clsTK.Subject.Length > 10 Then
                    DtpEND.AxisLabel = clsTK.Subject.Substring(0, 10) & ResourceStrings.GetText(576356355)
                Else
                    DtpEND.AxisLabel = clsTK.Subject
                End If
                DtpEND.Tag = clsTK.ID
                DtpSTART.Tag = clsTK.ID
                DtpEND.ToolTip = clsTK.ToString
                DtpSTART.ToolTip = clsTK.ToString

                ' Each task adds exactly one point to each series, in the same order, so a point
                ' index means the same task in both series. The mouse handlers rely on this when
                ' they index Series(0) with whichever point was hit.
                GanttChart.Series(ResourceStrings.GetText(576356936)).Points.Add(DtpEND)
                GanttChart.Series(ResourceStrings.GetText(576356955)).Points.Add(DtpSTART)

            Next

            ' This assumes the Y axis already has at least one strip line; index 0 throws
            ' otherwise. A width of 1 is one day in OADate units, so the strip marks today's
            ' column.
            GanttChart.ChartAreas(ResourceStrings.GetText(576356882)).AxisY.StripLines(0).IntervalOffset = Date.Today.ToOADate
            GanttChart.ChartAreas(ResourceStrings.GetText(576356882)).AxisY.StripLines(0).BackColor = System.Drawing.Color.FromArgb(128, Color.DodgerBlue)
            GanttChart.ChartAreas(ResourceStrings.GetText(576356882)).AxisY.StripLines(0).StripWidth = 1

            GanttChart.ChartAreas(ResourceStrings.GetText(576356882)).AxisY.Minimum = GanttHelpers.GetProjectStart
            GanttChart.ChartAreas(ResourceStrings.GetText(576356882)).AxisY.Maximum = GanttHelpers.GetProjectEnd

        End If


        GanttChart.Update()
        ' Invalidate(True) also repaints any child controls after Update has applied pending
        ' changes.
        GanttChart.Invalidate(True)

    End Sub

    ''' <summary>
    ''' Paint_GANTT clears both series before the tasks are added again, so repeated reloads never
    ''' duplicate bars. Sketched annotations are not cleared and survive the redraw.
    ''' </summary>
    Private Sub Reload()

        'DEFINO COLORES Y EXTRAS DEL GANTT.
        Paint_GANTT()

        'DIBUJO GANTT CON TAREAS
        Reload_GANTT()

        ' Turning drawing mode off stops the next AnnotationPlaced from starting a new line;
        ' Reload_btUNDRAW then enables Erase only if sketches remain.
        EraseButton.Enabled = False
        blnDRAW = False

        Reload_btUNDRAW()

    End Sub
#End Region

#Region "MOUSE"
    ''' <summary>
    ''' Each move first resets every point in Series(0) to the plain style, so at most one bar stays
    ''' highlighted as the pointer passes over the chart.
    ''' </summary>
    Private Sub TOGET_TaskID(sender As Object, e As MouseEventArgs) Handles GanttChart.MouseMove
        Dim DtpPOINT As DataVisualization.Charting.DataPoint
        'CAMBIO EL COLOR DE TODAS LAS BARRAS. 
        For Each DtpPOINT In GanttChart.Series(0).Points
            DtpPOINT.BackSecondaryColor = Color.Black
            DtpPOINT.BackHatchStyle = DataVisualization.Charting.ChartHatchStyle.None
            DtpPOINT.BorderWidth = 1
        Next
        Dim htResult As System.Windows.Forms.DataVisualization.Charting.HitTestResult = GanttChart.HitTest(e.X, e.Y)
        If htResult.ChartElementType = System.Windows.Forms.DataVisualization.Charting.ChartElementType.DataPoint Then
            Me.Cursor = Cursors.Hand
            DtpPOINT = GanttChart.Series(0).Points(htResult.PointIndex)
            DtpPOINT.BackSecondaryColor = Color.White
            DtpPOINT.BackHatchStyle = DataVisualization.Charting.ChartHatchStyle.Percent25
            DtpPOINT.BorderWidth = 2
            ' The hovered task ID becomes the target of Up and Down. Moving over empty chart area
            ' keeps it, so the pointer can reach the buttons.
            strCLICKED_ID = DtpPOINT.Tag.ToString
        Else
            Me.Cursor = Cursors.Default
        End If
    End Sub

    ''' <summary>
    ''' Unlike hovering, a click also accepts legend items, opens the clicked task, and clears the
    ''' stored ID when it misses.
    ''' </summary>
    Private Sub TOGET_TaskID_ON_CLICK(sender As Object, e As MouseEventArgs) Handles GanttChart.MouseClick
        Dim DtpPOINT As DataVisualization.Charting.DataPoint
        Dim htResult As System.Windows.Forms.DataVisualization.Charting.HitTestResult = GanttChart.HitTest(e.X, e.Y)
        'CAMBIO EL COLOR DE TODAS LAS BARRAS. 
        For Each DtpPOINT In GanttChart.Series(0).Points
            DtpPOINT.BackSecondaryColor = Color.Black
            DtpPOINT.BackHatchStyle = DataVisualization.Charting.ChartHatchStyle.None
            DtpPOINT.BorderWidth = 1
        Next
        If htResult.ChartElementType = System.Windows.Forms.DataVisualization.Charting.ChartElementType.DataPoint Or _
            htResult.ChartElementType = System.Windows.Forms.DataVisualization.Charting.ChartElementType.LegendItem Then

            Me.Cursor = Cursors.Hand
            DtpPOINT = GanttChart.Series(0).Points(htResult.PointIndex)
            DtpPOINT.BackSecondaryColor = Color.White
            DtpPOINT.BackHatchStyle = DataVisualization.Charting.ChartHatchStyle.Percent25
            DtpPOINT.BorderWidth = 2
            ' Opens or brings forward the task editor for the clicked task's ID.
            Call GanttHelpers.OpenOrActivateForm(ResourceStrings.GetText(576356377), True, True, DtpPOINT.Tag.ToString)
            strCLICKED_ID = DtpPOINT.Tag.ToString
        Else
            Me.Cursor = Cursors.Default
            strCLICKED_ID = String.Empty

        End If
    End Sub

    ''' <summary>
    ''' A double-click gives the bar a red border without changing the stored ID. Every other point
    ''' first gets a transparent border, replacing the task colour set in Reload_GANTT until the
    ''' next reload. MouseMove does not reset BorderColor, so the red mark survives hovering.
    ''' </summary>
    Private Sub MARK_TASK_ON_DOUBLECLICK(sender As Object, e As MouseEventArgs) Handles GanttChart.MouseDoubleClick
        Dim DtpPOINT As DataVisualization.Charting.DataPoint
        Dim htResult As System.Windows.Forms.DataVisualization.Charting.HitTestResult = GanttChart.HitTest(e.X, e.Y)
        'CAMBIO EL COLOR DE TODAS LAS BARRAS. 
        For Each DtpPOINT In GanttChart.Series(0).Points
            DtpPOINT.BackSecondaryColor = Color.Black
            DtpPOINT.BackHatchStyle = DataVisualization.Charting.ChartHatchStyle.None
            DtpPOINT.BorderWidth = 1
            DtpPOINT.BorderColor = Color.Transparent
        Next
        If htResult.ChartElementType = System.Windows.Forms.DataVisualization.Charting.ChartElementType.DataPoint Or _
            htResult.ChartElementType = System.Windows.Forms.DataVisualization.Charting.ChartElementType.LegendItem Then

            Me.Cursor = Cursors.Hand
            DtpPOINT = GanttChart.Series(0).Points(htResult.PointIndex)
            DtpPOINT.BackSecondaryColor = Color.White
            DtpPOINT.BackHatchStyle = DataVisualization.Charting.ChartHatchStyle.Percent25
            DtpPOINT.BorderWidth = 1
            DtpPOINT.BorderColor = Color.Red
        Else
            Me.Cursor = Cursors.Default
        End If
    End Sub

    ''' <summary>
    ''' Handles only data points with a valid index. It runs HitTest again at the event position and
    ''' builds the text from the task ID in that point's Tag, and other chart elements leave e.Text
    ''' as it is.
    ''' </summary>
    Private Sub Add_TooLTip_To_Chart(sender As Object, e As DataVisualization.Charting.ToolTipEventArgs) Handles GanttChart.GetToolTipText

        Dim DtpPOINT As DataVisualization.Charting.DataPoint
        Dim htResult As System.Windows.Forms.DataVisualization.Charting.HitTestResult = Nothing

        Select Case e.HitTestResult.ChartElementType
            Case DataVisualization.Charting.ChartElementType.DataPoint
                If e.HitTestResult.PointIndex >= 0 Then
                    htResult = GanttChart.HitTest(e.X, e.Y)
                    DtpPOINT = GanttChart.Series(0).Points(htResult.PointIndex)
                    e.Text = GanttHelpers.TaskToText(DtpPOINT.Tag.ToString)
                End If
            Case Else
        End Select

    End Sub
#End Region

#Region "ACTIONS"
    Private Sub btCLOSE_Click(sender As Object, e As EventArgs) Handles CloseButton.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Moves the stored task one way and sorts the list with its default comparison. It then
    ''' redraws from the sorted list before the database is updated.
    ''' </summary>
    Private Sub btDOWN_Click(sender As Object, e As EventArgs) Handles DownButton.Click

        If strCLICKED_ID <> String.Empty Then
            GanttHelpers.MoveTask(AppState.Database.Tasks, strCLICKED_ID, ResourceStrings.GetText(576356395))
            AppState.Database.Tasks.Sort()
            Call Reload()
            AppState.Database.Update(ResourceStrings.GetText(576356386))
        End If

    End Sub

    ''' <summary>
    ''' Same sequence as Down, with the opposite direction text passed to MoveTask.
    ''' </summary>
    Private Sub btUP_Click(sender As Object, e As EventArgs) Handles UpButton.Click

        If strCLICKED_ID <> String.Empty Then

            GanttHelpers.MoveTask(AppState.Database.Tasks, strCLICKED_ID, ResourceStrings.GetText(576356424))
            AppState.Database.Tasks.Sort()
            Call Reload()
            AppState.Database.Update(ResourceStrings.GetText(576356386))

        End If

    End Sub

    Private Sub btERASE_Click(sender As Object, e As EventArgs) Handles EraseButton.Click

        ' Drawing mode is switched off first, so no new line is started once the annotations are
        ' cleared; Erase is then disabled because none remain.
        blnDRAW = False
        GanttChart.Annotations.Clear()
        Call Reload_btUNDRAW()

    End Sub

    Private Sub btDRAW_Click(sender As Object, e As EventArgs) Handles DrawButton.Click

        ' When drawing, a second press ends placement of the last annotation, which is the one
        ' DRAW added most recently.
        If blnDRAW Then
            'SI ESTOY EN MODO CAMELLO DETENGO LA EDICION.
            blnDRAW = False
            GanttChart.Annotations(GanttChart.Annotations.Count - 1).EndPlacement()
        Else
            blnDRAW = True
            Call DRAW()
        End If
    End Sub


    Private Sub btPRINT_Click(sender As Object, e As EventArgs) Handles PrintButton.Click
        ' Each press opens a new window showing the report from ToHTML.
        Dim clsGRAPH_EXPORT As New DetailForm()

        clsGRAPH_EXPORT.WebBrowser.DocumentText = ToHTML()
        clsGRAPH_EXPORT.Show()

    End Sub

    ''' <summary>
    ''' Adds a red freehand polyline that can be edited, selected and moved, and starts its
    ''' placement so the next mouse drag draws it. Finishing it raises AnnotationPlaced, which runs
    ''' ENABLE_DRAW.
    ''' </summary>
    Private Sub DRAW()

        Dim an1 As New System.Windows.Forms.DataVisualization.Charting.PolylineAnnotation()

        an1.LineColor = Color.Red
        an1.LineWidth = 2
        an1.ShadowOffset = 2
        an1.AllowPathEditing = True
        an1.AllowSelecting = True
        an1.AllowMoving = True
        an1.IsFreeDrawPlacement = True

        GanttChart.Annotations.Add(an1)

        an1.BeginPlacement()

    End Sub
#End Region

#Region "PRINT"

#End Region

#Region "UNDO"
    ''' <summary>
    ''' Erase is enabled exactly when the chart holds at least one annotation.
    ''' </summary>
    Private Sub Reload_btUNDRAW()
        If GanttChart.Annotations.Count > 0 Then
            EraseButton.Enabled = True
        Else
            EraseButton.Enabled = False
        End If
    End Sub
#End Region

#Region "RECORD A LINE"
    Private Sub RECORD_LINE(sender As Object, e As MouseEventArgs) Handles GanttChart.MouseDown

    End Sub
#End Region

#Region "DRAWING"
    ''' <summary>
    ''' Set by Draw and cleared by a second Draw press, by Erase and by Reload. While it is set,
    ''' each placed line at once starts the next one.
    ''' </summary>
    Private blnDRAW As Boolean = False
    ''' <summary>
    ''' Chains freehand lines while drawing mode is on, then refreshes the Erase button to match the
    ''' annotation count.
    ''' </summary>
    Private Sub ENABLE_DRAW(sender As Object, e As EventArgs) Handles GanttChart.AnnotationPlaced
        If blnDRAW Then
            Call DRAW()
        End If
        Call Reload_btUNDRAW()
    End Sub

#End Region

End Class
