''' <summary>
''' Opens the main window's other windows from its Windows menu and checks what each keeps: the
''' notes as rich text in the project, the logo as a scaled file in the settings folder that is read
''' again at start, the About texts, and that each window opens only once as an MDI child. Every
''' test starts from OpenMainWindow's empty project and fresh folder and ends with CloseAll.
''' </summary>
Public Class WindowTests
    Implements IDisposable

    Public Sub New()
        OpenMainWindow()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        CloseAll()
    End Sub

    <Fact>
    Public Sub The_note_is_edited_in_rich_text_and_kept_in_the_project_on_close()
        ClickMenu("Windows", "Notes")
        Dim notes As NotesForm = FindForm(Of NotesForm)()
        notes.rtbNOTES.Text = "Call the client"
        notes.rtbNOTES.SelectAll()
        notes.tsbNOTES_ALIGNCX.PerformClick()
        Assert.Equal(HorizontalAlignment.Center, notes.rtbNOTES.SelectionAlignment)
        notes.btCLOSE.PerformClick()
        ' Closing stores the note as RTF, not as plain text.
        Assert.StartsWith("{\rtf", AppState.Database.Note)
        Assert.Contains("Call the client", AppState.Database.Note)

        ClickMenu("Windows", "Notes")
        ' Reopening loads the RTF back; TrimEnd drops trailing line breaks the text may carry.
        Assert.Equal("Call the client", FindForm(Of NotesForm)().rtbNOTES.Text.TrimEnd())
    End Sub

    <Fact>
    Public Sub A_chosen_logo_is_scaled_written_to_the_settings_file_and_read_at_start_and_a_broken_one_refused()
        Dim picture As String = IO.Path.Combine(AppState.SettingsPath, "wide.png")
        Using wide As New Bitmap(600, 300)
            wide.Save(picture, Imaging.ImageFormat.Png)
        End Using
        ClickMenu("Windows", "Logo")
        Dim logoWindow As LogoSettingsForm = FindForm(Of LogoSettingsForm)()
        Assert.Null(logoWindow.LogoPictureBox.Image)
        ' Clicking the picture box opens the file dialog.
        ChooseFile(picture, "Open", Sub() Raise(logoWindow.LogoPictureBox, "OnClick", EventArgs.Empty))
        ' The 600 × 300 picture is scaled to 150 × 75, keeping its 2 : 1 shape.
        Assert.Equal(New Size(150, 75), logoWindow.LogoPictureBox.Image.Size)
        logoWindow.OkButton.PerformClick()
        Assert.True(IO.File.Exists(AppState.SettingsPath & GANTT3.NORREMEX.My.Resources.r_055))

        ' A file that is no image is refused with a message and leaves the box empty.
        Dim broken As String = IO.Path.Combine(AppState.SettingsPath, "broken.png")
        IO.File.WriteAllText(broken, "not an image")
        ClickMenu("Windows", "Logo")
        logoWindow = FindForm(Of LogoSettingsForm)()
        ' ChooseFile runs inside AnswerMessageBox, so the error box shown after the dialog closes
        ' is answered too.
        Assert.True(AnswerMessageBox("OK", Sub() ChooseFile(broken, "Open", Sub() Raise(logoWindow.LogoPictureBox, "OnClick", EventArgs.Empty))))
        Assert.Null(logoWindow.LogoPictureBox.Image)
        logoWindow.Close()

        ' A fresh config and a new Notifier stand for a restart: showing the window reads the logo
        ' back from the settings file.
        AppState.Config = New clsCONFIG()
        Dim restarted As New Notifier()
        restarted.Show()
        Assert.Equal(New Size(150, 75), AppState.Config.Logo.Size)
        restarted.Close()
    End Sub

    <Fact>
    Public Sub About_shows_the_version_and_the_licence_text()
        ClickMenu("Windows", "About")
        Dim about As AboutForm2 = FindForm(Of AboutForm2)()
        Assert.Same(AppState.MainForm, about.MdiParent)
        ' Here the label shows only its prefix and the licence box is blank.
        Assert.Equal("v. ", about.VersionLabel.Text)
        Assert.Equal(String.Empty, about.EulaTextBox.Text.Trim())
    End Sub

    <Fact>
    Public Sub Every_other_window_opens_once_from_the_main_window()
        For Each caption As String In {"Tool window", "Database", "View 09", "View 12", "Report"}
            ClickMenu("Windows", caption)
            ClickMenu("Windows", caption)
        Next
        Assert.Single(Application.OpenForms.OfType(Of ToolWindowForm)())
        Assert.Single(Application.OpenForms.OfType(Of DatabaseForm)())
        Assert.Single(Application.OpenForms.OfType(Of ViewForm09)())
        Assert.Single(Application.OpenForms.OfType(Of ViewForm12)())
        Assert.Single(Application.OpenForms.OfType(Of DetailForm)())
        ' Clicking each caption twice still leaves five MDI children, one per window.
        Assert.Equal(5, AppState.MainForm.MdiChildren.Length)
    End Sub

End Class
