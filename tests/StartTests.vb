<Assembly: TestCollectionOrderer("GANTT3.NORREMEX.Tests.StartTestsLast", "GANTT3NORREMEX.Tests")>

''' <summary>
''' Runs Program.Main for real, with a timer that acts once Main's window is visible, since Main
''' only returns after its message loop ends.
''' </summary>
Public Class StartTests

    ''' <summary>
    ''' Runs last: under Mono the thread's message queue stays quit once Main's loop has ended.
    ''' </summary>
    <Fact>
    Public Sub Main_shows_the_splash_then_the_main_window_and_errors_in_a_message_box()
        CloseAll()
        ' The added task and the cleared MainForm show that Main starts from an empty project and
        ' creates its own main window.
        AppState.Database.Tasks.Add(New clsTASK())
        AppState.MainForm = Nothing
        Dim splashClosed, mdi, errorShown As Boolean
        Dim poll As New Timer With {.Interval = 100}
        AddHandler poll.Tick,
            Sub(sender, e)
                If AppState.MainForm Is Nothing OrElse Not AppState.MainForm.Visible Then Return
                poll.Stop()
                mdi = AppState.MainForm.IsMdiContainer
                splashClosed = AppState.SplashForm.IsDisposed
                ' An exception sent to Application.OnThreadException must surface as a message
                ' box, which is answered OK. Closing the main window then ends Main's loop.
                errorShown = AnswerMessageBox("OK", Sub() Application.OnThreadException(New InvalidOperationException("broken")))
                AppState.MainForm.Close()
            End Sub
        poll.Start()
        Assert.Equal(0, Program.Main(New String() {}))
        Assert.True(splashClosed)
        Assert.True(mdi)
        Assert.True(errorShown)
        Assert.Empty(AppState.Database.Tasks)
        Assert.Equal(Application.StartupPath, AppState.SettingsPath)
        Assert.Equal(Globalization.CultureInfo.InvariantCulture.Name, Threading.Thread.CurrentThread.CurrentCulture.Name)
    End Sub

End Class

Public Class StartTestsLast
    Implements ITestCollectionOrderer

    Public Function OrderTestCollections(ByVal testCollections As IEnumerable(Of Abstractions.ITestCollection)) As IEnumerable(Of Abstractions.ITestCollection) Implements ITestCollectionOrderer.OrderTestCollections
        ' OrderBy puts False before True, so a collection whose name contains StartTests sorts
        ' last.
        Return testCollections.OrderBy(Function(c) c.DisplayName.Contains(NameOf(StartTests)))
    End Function

End Class
