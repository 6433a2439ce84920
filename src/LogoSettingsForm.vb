Class LogoSettingsForm

    Private Sub frm_LOGO_Load(ByVal sender As System.Object, _
                              ByVal e As System.EventArgs) Handles Me.Load
        '
        ' PURPOSE: Initialize settings
        '
        Me.Icon = Resources2.GetIcon1()
        Me.Text = GanttHelpers.BuildAboutText() & My.Resources.r_008
        Me.BackColor = AppState.BackgroundColor

        Application.DoEvents()
        ' If the current settings has a "Logo" than use it as association for logo
        Call SetPictureBox()

    End Sub

    ''' <summary>
    ''' Shows the saved logo if there is one; otherwise the box stays empty.
    ''' </summary>
    Private Sub SetPictureBox()
        '
        ' PURPOSE: If the current settings has a "Logo" than use it as association for logo
        '
        If (AppState.Config.Logo IsNot Nothing) Then
            ' Use the CONFIG Logo..
            Me.LogoPictureBox.Image = AppState.Config.Logo
        End If

    End Sub

    ''' <summary>
    ''' Copies the shown image into the settings only when one exists, so an empty box never clears
    ''' a saved logo.
    ''' </summary>
    Private Sub GetPictureBox()
        '
        ' PURPOSE: Store the current Logo into the Settings...
        '
        If (Me.LogoPictureBox.Image IsNot Nothing) Then ' If there is a Logo
            ' Replace the settings logo with the current one...
            AppState.Config.Logo = Me.LogoPictureBox.Image
        End If

    End Sub

    Private Sub frm_LOGO_FormClosed(ByVal sender As System.Object,
                                     ByVal e As System.Windows.Forms.FormClosedEventArgs) _
                                                                   Handles Me.FormClosed
        Me.Dispose(True)

    End Sub

    Private Sub pbLOGO_Click(ByVal sender As Object,
                             ByVal e As System.EventArgs) Handles LogoPictureBox.Click
        '
        ' PURPOSE: Show the Dialog and read the selected file as pbLOGO's image
        '
        Dim dialog As New OpenFileDialog()
        Dim bm As Image = Nothing
        Dim width As Integer = 0
        Dim height As Integer = 0
        Dim max_size As Integer = 0

        With dialog
            .CheckFileExists = True  ' Checks if selected file exists
            .ShowReadOnly = False
            .Filter = My.Resources.r_054
            ' FilterIndex counts from 1, so the second entry of the filter list is preselected.
            .FilterIndex = 2
            If .ShowDialog = Windows.Forms.DialogResult.OK Then
                ' If everything is ok than set the selected file to the pictureBox..
                ' Try to set the image..
                Try
                    bm = Image.FromFile(.FileName)
                    width = bm.Size.Width()
                    height = bm.Size.Height()

                    ' Only images wider or taller than 150 pixels are scaled; smaller ones are
                    ' shown at their own size.
                    If (width > 150 Or height > 150) Then
                        Dim fct As Single = 0.0
                        Dim p_img As Bitmap
                        Dim resized As Bitmap
                        ' The longer side sets the factor, so both sides end at 150 or less and
                        ' the aspect ratio is kept. For example, 600 by 300 gives a factor of 0.25
                        ' and a 150 by 75 result.
                        max_size = width
                        If (height > width) Then
                            max_size = height
                        End If

                        ' Think width characteristic 150 => fct * 150 = width
                        ' width: max_size = 150 : fct...
                        fct = 150 / max_size
                        p_img = New Bitmap(bm)
                        'Create new Bitmap
                        resized = New Bitmap(CInt(p_img.Width * fct), CInt(p_img.Height * fct))
                        Dim g As Graphics = Graphics.FromImage(resized)
                        g.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic
                        ' The target rectangle is one pixel larger than the bitmap; the extra row
                        ' and column fall outside and are clipped.
                        g.DrawImage(p_img, 0, 0, resized.Width + 1, resized.Height + 1)
                        g.Dispose()
                        p_img.Dispose()
                        ' Releases the chosen file.
                        bm.Dispose()
                        bm = resized
                    End If
                    ' Only the picture box changes here; the settings take the image when OK is
                    ' pressed.
                    Me.LogoPictureBox.Image = bm
                Catch ex As Exception
                    ' After a failure the box is emptied, so a later OK keeps the earlier settings
                    ' logo.
                    MessageBox.Show(My.Resources.r_056,
                                    My.Resources.r_057, MessageBoxButtons.OK, MessageBoxIcon.Error)
                    'Remove current PictureBox Logo...
                    Me.LogoPictureBox.Image = Nothing
                End Try

            End If
        End With

    End Sub

    ''' <summary>
    ''' OK stores the shown logo and writes the settings file before closing.
    ''' </summary>
    Private Sub btOK_Click(ByVal sender As System.Object,
                           ByVal e As System.EventArgs) Handles OkButton.Click
        '
        ' PURPOSE: Change current setting's logo
        '
        ' Store Logo into setting..
        Call GetPictureBox()

        ' Write the 'settings' file
        GanttHelpers.SaveConfig(AppState.SettingsPath & My.Resources.r_055, AppState.Config)

        Me.Close()

    End Sub

    ''' <summary>
    ''' Closing this way leaves the settings logo unchanged.
    ''' </summary>
    Private Sub btCLOSE_Click(sender As Object, e As EventArgs) Handles CloseButton.Click
        Me.Close()
    End Sub

End Class
