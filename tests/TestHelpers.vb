<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Starts the windows as the program does and acts on them as the window system would.
''' </summary>
Friend Module TestHelpers

    ''' <summary>
    ''' Shows the splash and the main window as Program.Main does, over an empty project whose
    ''' files go to a new folder.
    ''' </summary>
    Public Function OpenMainWindow() As Notifier
        CloseAll()
        Dim folder As String = IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString("N"))
        IO.Directory.CreateDirectory(folder)
        AppState.SettingsPath = folder
        AppState.ImportPath = folder
        AppState.ExportPath = folder
        AppState.Database.Reset()
        AppState.Config = New clsCONFIG()
        AppState.SplashForm = New AboutForm()
        AppState.SplashForm.Show()
        AppState.MainForm = New Notifier()
        AppState.MainForm.Show()
        Application.DoEvents()
        Return AppState.MainForm
    End Function

    Public Sub CloseAll()
        For Each openForm As Form In Application.OpenForms.Cast(Of Form)().Reverse().ToList()
            openForm.Close()
        Next
        Application.DoEvents()
    End Sub

    ''' <summary>Clicks the main window's menu item at the end of the path of captions.</summary>
    Public Sub ClickMenu(ParamArray path() As String)
        Dim items As ToolStripItemCollection = AppState.MainForm.MainMenuStrip.Items
        Dim item As ToolStripMenuItem = Nothing
        For Each caption As String In path
            item = items.OfType(Of ToolStripMenuItem)().First(Function(i) i.Text = caption)
            items = item.DropDownItems
        Next
        item.PerformClick()
        Application.DoEvents()
    End Sub

    Public Function FindForm(Of T As Form)() As T
        Return Application.OpenForms.OfType(Of T)().FirstOrDefault()
    End Function

    ''' <summary>Calls a control's protected On... method, as the window system does.</summary>
    Public Sub Raise(ByVal target As Control, ByVal method As String, ByVal args As EventArgs)
        target.GetType().GetMethod(method, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(target, New Object() {args})
    End Sub

    Public Function Mouse(ByVal x As Integer, ByVal y As Integer, Optional ByVal button As MouseButtons = MouseButtons.None) As MouseEventArgs
        Return New MouseEventArgs(button, If(button = MouseButtons.None, 0, 1), x, y, 0)
    End Function

    ''' <summary>
    ''' Runs the action and answers the modal window of that type that it shows.
    ''' </summary>
    Private Sub AnswerDialog(ByVal typeName As String, ByVal answer As Action(Of Form), ByVal action As Action)
        Using poll As New Timer With {.Interval = 50}
            AddHandler poll.Tick,
                Sub()
                    Dim dialog As Form = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(f) f.GetType().Name = typeName)
                    If dialog Is Nothing Then Return
                    poll.Stop()
                    answer(dialog)
                End Sub
            poll.Start()
            action()
        End Using
    End Sub

    ''' <summary>
    ''' Runs the action and presses the button of that caption on the message box that it shows.
    ''' Returns whether a message box was shown.
    ''' </summary>
    Public Function AnswerMessageBox(ByVal caption As String, ByVal action As Action) As Boolean
        Dim shown As Boolean = False
        AnswerDialog("MessageBoxForm",
                     Sub(box)
                         shown = True
                         box.Controls.OfType(Of Button)().First(Function(b) b.Text.Replace("&", "") = caption).PerformClick()
                     End Sub, action)
        Return shown
    End Function

    ''' <summary>
    ''' Runs the action and, in the file dialog that it shows, enters the file and presses the button.
    ''' </summary>
    Public Sub ChooseFile(ByVal fileName As String, ByVal button As String, ByVal action As Action)
        AnswerDialog("DialogForm",
                     Sub(dialog)
                         dialog.Controls.OfType(Of ComboBox)().ElementAt(1).Text = fileName
                         dialog.Controls.OfType(Of Button)().First(Function(b) b.Text = button).PerformClick()
                     End Sub, action)
    End Sub

    ''' <summary>A point of the chart where HitTest answers with the point of that index.</summary>
    Public Function PointOnChart(ByVal chart As DataVisualization.Charting.Chart, ByVal index As Integer) As Point
        For y As Integer = 0 To chart.Height - 1 Step 2
            For x As Integer = 0 To chart.Width - 1 Step 4
                Dim result As DataVisualization.Charting.HitTestResult = chart.HitTest(x, y)
                If result.PointIndex = index Then Return New Point(x, y)
            Next
        Next
        Throw New InvalidOperationException("No point " & index & " on the chart")
    End Function

End Module
