Friend Class NotesForm
    Private Sub FRMSHOWNOTE_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Icon = Resources2.GetIcon1()
        Me.Text = GanttHelpers.BuildAboutText() & " - NOTES USER"

        Me.BackColor = AppState.BackgroundColor
        ' Lets pending messages run so the window repaints before the note is loaded.
        Application.DoEvents()
        ' The stored note must be RTF markup, because it replaces the whole content through the
        ' Rtf property rather than Text.
        rtbNOTES.Rtf = AppState.Database.Note

    End Sub

    Private Sub FRMSHOWNOTE_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose(True)
    End Sub

    Private Sub FRMSHOWNOTE_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing

        ' Runs on every close, before FormClosed disposes the control, so the edited text, images
        ' and formatting are still readable and go back to the project.
        AppState.Database.Note = rtbNOTES.Rtf

    End Sub

#Region "FORMAT NOTE"
    '---------------------------------------------------------------------------------------
    ' FORMAT NOTE
    '---------------------------------------------------------------------------------------
    'ANNULLA L'ULTIMA MODIFICA AL TESTO
    Private Sub tsbNOTES_UNDO_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbNOTES_UNDO.Click
        rtbNOTES.Undo()
    End Sub

    'RIPETI L'ULTIMA MODIFICA AL TESTO
    Private Sub tsbNOTES_REDO_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbNOTES_REDO.Click
        rtbNOTES.Redo()
    End Sub

    'CANCELLA IL TESTO SELEZIONATO
    Private Sub tsbNOTES_CUT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbNOTES_CUT.Click
        rtbNOTES.Cut()
        Me.rtbNOTES.Focus()
    End Sub

    'COPIA TESTO SELEZIONATO
    Private Sub tsbNOTES_COPY_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbNOTES_COPY.Click
        rtbNOTES.Copy()
        Me.rtbNOTES.Focus()
    End Sub

    'INCOLLA TESTO COPIATO
    Private Sub tsbNOTES_PAST_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbNOTES_PAST.Click
        rtbNOTES.Paste()
        Me.rtbNOTES.Focus()
    End Sub

    'VISUALIZZA FINESTRA PER SELZIONE IMMAGINE DA INSERIRE NELLA NOTA
    Private Sub tsbNOTES_IMAGE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbNOTES_IMAGE.Click
        '
        Dim TITLE As String
        TITLE = "Seleziona Immagine"
        '
        With OFD
            .Title = TITLE
            .Filter = "IMMAGINI (*.BMP,*.GIF,*.PNG)|*.BMP;*.GIF;*.PNG;|" _
            & "TUTTI I FILES (*.*)|*.*"
            .FilterIndex = 1
        End With

        If OFD.ShowDialog() <> Windows.Forms.DialogResult.OK Then
            Exit Sub
        End If
        '
        If OFD.FileName = String.Empty Then
            Exit Sub
        End If
        '
        ' The clipboard takes a copy, so the image and its file are released after the paste.
        Using img As Image = Image.FromFile(OFD.FileName)
            Clipboard.SetDataObject(img, True)
            rtbNOTES.Paste()
        End Using
        '
    End Sub

    'VISUALIZZA FINESTRA PER MODIFICARE FONT E COLORE DEL TESTO
    Private Sub tsbNOTES_FONT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbNOTES_FONT.Click
        FD.ShowColor = True
        If FD.ShowDialog = Windows.Forms.DialogResult.OK Then
            ' This applies to the selected text, or with no selection to the text typed next at
            ' the caret.
            rtbNOTES.SelectionFont = FD.Font
            rtbNOTES.SelectionColor = FD.Color
        End If
    End Sub

    'ALLINEA IL TESTO A MARGINE SINISTRO
    Private Sub tsbNOTES_ALIGNSX_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbNOTES_ALIGNSX.Click
        rtbNOTES.SelectionAlignment = HorizontalAlignment.Left
    End Sub

    'CENTRA IL TESTO TRA I DUE MARGINI
    Private Sub tsbNOTES_ALIGNCX_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbNOTES_ALIGNCX.Click
        rtbNOTES.SelectionAlignment = HorizontalAlignment.Center
    End Sub

    'ALLINEA IL TESTO A MARGINE DESTRO
    Private Sub tsbNOTES_ALIGNDX_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbNOTES_ALIGNDX.Click
        rtbNOTES.SelectionAlignment = HorizontalAlignment.Right
    End Sub

    'ALLARGA IL RIQUADRO DEL TESTO IN MODO DA INSERIRE
    'ALL'INTERNO LE IMMAGINI INCOLLATE
    Private Sub tsbNOTES_ALIGNGX_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbNOTES_ALIGNGX.Click
        ' The margin takes the width at the moment of the click, for example 491 pixels, and does
        ' not follow later resizing of the window.
        rtbNOTES.RightMargin = rtbNOTES.ClientRectangle.Width
    End Sub

    'ATTIVA O DISATTIVA I PUNTI ELENCO
    Private Sub tsbNOTES_POINTS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbNOTES_POINTS.Click
        ' The new state is the opposite of the one read from the current selection.
        rtbNOTES.SelectionBullet = (Not rtbNOTES.SelectionBullet)
    End Sub
#End Region

#Region "ToolStripButtons"
    Private Sub btCLOSE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btCLOSE.Click
        Me.Close()
    End Sub

    Private Sub btPRINT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btPRINT.Click
    End Sub
#End Region

End Class
