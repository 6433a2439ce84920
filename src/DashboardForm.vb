' Shows a project dashboard: the start and finish dates, the duration in days, the total and
' per-day resource cost, and a pie chart of task counts by progress. On load the form subscribes
' to the database's PropertyChanged event and runs InvokeDASHBOARD, and every later change runs it
' again. That chain fetches resource totals, fills the counters in CalculateDATA, then draws the
' labels and the pie from those counters, so the order matters. Closing the form removes the
' handler. ReportTEXT builds report text that embeds the chart image.
Imports System.ComponentModel
Imports System.Text

Friend Class DashboardForm

    ''' <summary>
    ''' Filled by InvokeDASHBOARD just before CalculateDATA sums it; Nothing until the first
    ''' refresh.
    ''' </summary>
    Private lsRESOURCES As List(Of GANTT3.NORREMEX.clsCLASSES.clsRESOURCE)
    Private dTOTALCOSTS As Double = 0 'TOTAL COSTS
    Private dDAILYCOSTS As Double = 0 'DAILY COSTS 
    Private iTOTTASK As Integer = 0 ' project duration in days
    Private iNOTSTART As Integer = 0 ' task not started
    Private iINPROGRESS As Integer = 0 ' task in progress
    Private iCOMPLETE As Integer = 0 ' task complete

    Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        AddHandler Me.FormClosed, AddressOf fmDASHBOARD_Closed

    End Sub

    Private Sub InvokeSetLayout()

        StartDateLabel.Text = CStr(GanttHelpers.GetEarliestStart(AppState.Database.Tasks))
        EndDateLabel.Text = CStr(GanttHelpers.GetLatestFinish(AppState.Database.Tasks))
        DaysLabel.Text = iTOTTASK.ToString
        ' With "#,##0.##", 1234.5 shows as "1,234.5" and 1234 shows as "1,234".
        TotalCostsLabel.Text = dTOTALCOSTS.ToString("#,##0.##")
        DailyCostLabel.Text = dDAILYCOSTS.ToString("#,##0.##")

    End Sub

    Private Sub CalculateDATA()

        ' The counters are reset because every database change reruns this method; without the
        ' reset, counts and costs would keep adding up.
        iNOTSTART = 0
        iINPROGRESS = 0
        iCOMPLETE = 0
        dTOTALCOSTS = 0

        For Each tsk In AppState.Database.Tasks

            ' Only the exact values 0, 25, 50, 75 and 100 are counted, so any other progress value
            ' is left out of all three counts.
            Select Case tsk.Progress

                Case 0
                    iNOTSTART += 1

                Case 25
                    iINPROGRESS += 1

                Case 50
                    iINPROGRESS += 1

                Case 75
                    iINPROGRESS += 1

                Case 100
                    iCOMPLETE += 1

            End Select

        Next


        iTOTTASK = GanttHelpers.GetProjectDurationDays(AppState.Database.Tasks)

        For Each rsc In lsRESOURCES

            dTOTALCOSTS += rsc.TotalCost

        Next


        ' A duration of 0 days shows a daily cost of 0.
        dDAILYCOSTS = If(iTOTTASK = 0, 0, dTOTALCOSTS / iTOTTASK)

    End Sub

    Private Sub InvokeSetPie()

        ' clear data series point
        Me.chDASHBOARD.Series(0).Points.Clear()


        ' The points are added in a fixed order, so the indexes 0, 1 and 2 below match TO DO, IN
        ' PROGRESS and COMPLETE.
        Me.chDASHBOARD.Series(0).Points.AddXY("TO DO", New Object() {iNOTSTART})
        Me.chDASHBOARD.Series(0).Points.AddXY("IN PROGRESS", New Object() {iINPROGRESS})
        Me.chDASHBOARD.Series(0).Points.AddXY("COMPLETE", New Object() {iCOMPLETE})

        ' Apply some custom colors for this case
        Me.chDASHBOARD.Series(0).Points(0).Color = Color.OrangeRed
        Me.chDASHBOARD.Series(0).Points(1).Color = Color.Gold
        Me.chDASHBOARD.Series(0).Points(2).Color = Color.LightGreen

    End Sub

    Private Sub fmDASHBOARD_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Me.Icon = Resources2.GetIcon1()

        Me.Text = AppState.Database.Name & " - DASHBOARD"

        Me.BackColor = AppState.BackgroundColor

        Application.DoEvents()

        ' Paired with the RemoveHandler in fmDASHBOARD_Closed, so database changes stop refreshing
        ' the form once it is closed.
        AddHandler AppState.Database.PropertyChanged, AddressOf TasksPropertyChanged

        InvokeDASHBOARD()

    End Sub

    Private Sub TasksPropertyChanged(sender As Object, e As EventArgs)

        InvokeDASHBOARD()

    End Sub

    Private Sub fmDASHBOARD_Closed(sender As Object, e As FormClosedEventArgs)

        RemoveHandler AppState.Database.PropertyChanged, AddressOf TasksPropertyChanged

        Me.Dispose(True)

    End Sub

    Private Sub InvokeDASHBOARD()

        lsRESOURCES = GanttHelpers.ComputeResourceTotals()

        CalculateDATA()

        InvokeSetLayout()

        InvokeSetPie()

    End Sub

    Private Sub btCLOSE_Click(sender As Object, e As EventArgs) Handles CloseButton.Click

        Me.Close()

    End Sub

    Private Function ReportTEXT() As String

        Dim str As New StringBuilder

        ReportWriter.AppendReportHeader(str, "DASHBOARD")

        Dim ly As Image = AppState.Config.Logo

        ' The chart image goes through the clipboard and is read back below, which replaces the
        ' user's clipboard contents.
        GanttHelpers.CopyChartToClipboard(chDASHBOARD)

        Dim lm As Image = Clipboard.GetImage

        ReportWriter.AppendImageReport(str, lm)

        ReportWriter.AppendImageSection(str, AppState.Database.Name, "DASHBOARD", ly)

        ReportWriter.AppendReportFooter(str)

        Return str.ToString


    End Function


End Class
