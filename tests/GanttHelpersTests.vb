''' <summary>
''' Exercises GanttHelpers' plain routines on lists built in memory: reordering tasks, finding one
''' by ID, counting work days, mapping progress to a step, and totalling days and cost per resource.
''' Most tests use the Tasks factory, whose tasks carry orders 0 to count-1. Only the resource test
''' touches the shared AppState.Database, and it resets that database before and after so other
''' tests start from an empty project.
''' </summary>
Public Class GanttHelpersTests

    Private Shared Function Tasks(ByVal count As Integer) As List(Of clsTASK)
        Return Enumerable.Range(0, count).Select(Function(i) New clsTASK("T" & i, Date.Today.ToShortDateString(), 1, 0, i)).ToList()
    End Function

    <Fact>
    Public Sub Up_and_Down_at_either_end_of_the_order()
        Dim list As List(Of clsTASK) = Tasks(3)
        ' The last task cannot go lower and, below, the first cannot go higher, so both moves must
        ' leave the orders as built. The direction is passed as the localised caption that
        ' LANGUAGES.LANGUAGE_ITEM returns, and a direction matching neither caption is ignored.
        GanttHelpers.MoveTask(list, list(2).ID, LANGUAGES.LANGUAGE_ITEM("DOWN"))
        Assert.Equal({0, 1, 2}, list.Select(Function(t) t.Order))
        GanttHelpers.MoveTask(list, list(0).ID, LANGUAGES.LANGUAGE_ITEM("UP"))
        Assert.Equal({0, 1, 2}, list.Select(Function(t) t.Order))
        ' A task deleted since it was chosen moves nothing.
        GanttHelpers.MoveTask(list, "NO SUCH ID", LANGUAGES.LANGUAGE_ITEM("DOWN"))
        Assert.Equal({0, 1, 2}, list.Select(Function(t) t.Order))
        GanttHelpers.MoveTask(list, list(1).ID, "SIDEWAYS")
        Assert.Equal({0, 1, 2}, list.Select(Function(t) t.Order))
    End Sub

    <Fact>
    Public Sub FindTaskById_without_a_match_gives_nothing()
        Dim list As List(Of clsTASK) = Tasks(3)
        Assert.Same(list(1), GanttHelpers.FindTaskById(list, list(1).ID))
        Assert.Null(GanttHelpers.FindTaskById(list, "NO SUCH ID"))
    End Sub

    <Fact>
    Public Sub AddWorkDays_counts_the_first_day_within_its_bounds()
        ' From a Monday the start counts as day one, so 5 days ends four calendar days on and 1
        ' day ends on the start itself. Counts of zero or less, and 4000, give the start back,
        ' while 3999 still adds 3998 days.
        Dim monday As New Date(2026, 3, 2)
        Assert.Equal(monday.AddDays(4), GanttHelpers.AddWorkDays(monday, 5))
        Assert.Equal(monday, GanttHelpers.AddWorkDays(monday, 1))
        Assert.Equal(monday, GanttHelpers.AddWorkDays(monday, 0))
        Assert.Equal(monday, GanttHelpers.AddWorkDays(monday, -3))
        Assert.Equal(monday.AddDays(3998), GanttHelpers.AddWorkDays(monday, 3999))
        Assert.Equal(monday, GanttHelpers.AddWorkDays(monday, 4000))
    End Sub

    <Fact>
    Public Sub Only_quarter_progress_values_make_a_step()
        Dim task As New clsTASK()
        ' Pairs of progress and expected step: the quarters map to 0 to 4, and any other value,
        ' such as 60, maps to 0.
        For Each pair As Integer() In {New Integer() {0, 0}, New Integer() {25, 1}, New Integer() {75, 3}, New Integer() {100, 4}, New Integer() {60, 0}}
            task.Progress = CByte(pair(0))
            Assert.Equal(pair(1), GanttHelpers.ProgressToStep(task))
        Next
    End Sub

    <Fact>
    Public Sub Resource_totals_add_the_catch_all_and_count_a_milestone_as_one_day()
        AppState.Database.Reset()
        AppState.Database.Resources.Add(New clsRESOURCE("Dev", Color.Blue, 10))
        AppState.Database.Tasks.Add(New clsTASK(0, "A", Date.Today.ToShortDateString(), 5, Color.Red, "0", False, 0, "Dev"))
        AppState.Database.Tasks.Add(New clsTASK(1, "B", Date.Today.ToShortDateString(), 8, Color.Red, "0", True, 0, "Dev"))
        AppState.Database.Tasks.Add(New clsTASK(2, "C", Date.Today.ToShortDateString(), 3, Color.Red, "0", False, 0, String.Empty))
        Dim totals As List(Of clsRESOURCE) = GanttHelpers.ComputeResourceTotals()
        ' Dev gets 5 days from A plus 1 for milestone B, which at 10 a day gives 60. Task C has no
        ' resource, so its 3 days go to a catch-all entry placed last, which is not stored in the
        ' database, as the count of 1 shows.
        Assert.Equal({6, 3}, totals.Select(Function(r) r.TotalDuration))
        Assert.Equal(60D, totals(0).TotalCost)
        Assert.Equal(1, AppState.Database.Resources.Count)
        AppState.Database.Reset()
    End Sub

End Class
