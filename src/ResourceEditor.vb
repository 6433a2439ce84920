Imports GANTT3

Public Class ResourceEditor

#Region "Close"

    Private Sub CLOSE_FORM(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CloseButton.Click
        Me.Close()
    End Sub

#End Region

#Region "Variables"

    Dim ID As String
    Dim MODO As String = String.Empty
    Dim RESOUCE As NORREMEX.clsCLASSES.clsRESOURCE = Nothing

#End Region

#Region "Funciones"

    Private Sub LOAD_DEFAULT()
        CostBox.Text = ""
        ' A new resource starts with the colour of the last one saved.
        ColorPanel.BackColor = AppState.NewResourceColor
    End Sub

    ''' <summary>
    ''' A new resource gets a new object; an edited one keeps its object and ID. An empty or
    ''' unreadable cost is 0.
    ''' </summary>
    Private Sub CREATE_RESOURCE()
        If MODO <> "UPDATE" Then RESOUCE = New NORREMEX.clsCLASSES.clsRESOURCE()
        RESOUCE.ResourceColor = ColorPanel.BackColor
        Decimal.TryParse(CostBox.Text, RESOUCE.UnitCost)
        RESOUCE.Name = ResourceNameTextBox.Text
        RESOUCE.Note = NoteTextBox.Text
    End Sub

    Private Sub LOAD_RESOURCE()
        ColorPanel.BackColor = RESOUCE.ResourceColor
        CostBox.Text = RESOUCE.UnitCost.ToString()
        ResourceNameTextBox.Text = RESOUCE.Name
        NoteTextBox.Text = RESOUCE.Note
    End Sub


#End Region

#Region "Saving"

    Private Sub SAVE_RESUORCE(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OkButton.Click
        Dim p As Integer = 0

        'Creamos el objeto
        CREATE_RESOURCE()

        If MODO = "INSERT" Then
            AppState.Database.Resources.Add(RESOUCE)
        ElseIf MODO = "UPDATE" Then
            p = 0
            For Each objRESOURCE As NORREMEX.clsCLASSES.clsRESOURCE In AppState.Database.Resources
                If objRESOURCE.ID = ID Then Exit For
                p += 1
            Next
            'Actualizamos la lista
            AppState.Database.Resources(p) = RESOUCE
        End If

        'Cambiamos la variable global
        AppState.NewResourceColor = RESOUCE.ResourceColor

        Me.Close()

    End Sub

#End Region

#Region "GUI"

    Private Sub OPEN_COLOR(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ColorPanel.Click
        'Cargamos el color ACTUAL
        ColorDialog.Color = ColorPanel.BackColor

        'Si cambia el color...
        If ColorDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ColorPanel.BackColor = ColorDialog.Color
        End If
    End Sub

#End Region

#Region "Loader"

    Private Sub LOADER(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        'Configuramos los elementos
        Me.Icon = Resources2.GetIcon1()
        Me.Text = GanttHelpers.BuildAboutText() & " :: RESOURCES"
        Me.BackColor = AppState.BackgroundColor
        Application.DoEvents()

        Dim IsFound As Boolean = False
        IsFound = False

        'Trabajamos el TAG
        ID = Me.Tag.ToString.ToUpper

        'Si NO es vacio es una ACUTLAIZACION
        If ID <> String.Empty Then
            Me.Text = GanttHelpers.BuildAboutText() & " :: EDIT RESOURCE"
            Me.TitleLabel.Text = "EDIT RESOURCES"
            'Buscamos el recurso
            For Each RESOUCE In AppState.Database.Resources
                If RESOUCE.ID = ID Then
                    IsFound = True
                    Exit For
                End If
            Next

            'Si se ha econtrado lo cargamos
            If IsFound = True Then
                DeleteButton.Visible = True
                MODO = "UPDATE"
                LOAD_RESOURCE()
            End If

        End If

        'Si no se ha econtrado entonces se trata de un nuevo RESOURCE
        If (ID = String.Empty) Or (IsFound = False) Then
            Me.Text = GanttHelpers.BuildAboutText() & " :: NEW RESOURCE"
            Me.TitleLabel.Text = "NEW RESOURCE"
            DeleteButton.Visible = False
            MODO = "INSERT"
            LOAD_DEFAULT()
        End If

        Application.DoEvents()
    End Sub

#End Region

    Private Sub UN_LOADER(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Every way of closing ends here, including CloseButton, so the database is written even
        ' when nothing changed.
        AppState.Database.Update("SAVE RESOURCE")
        Me.Dispose(True)
    End Sub

    Private Sub DELETE_RESOURCE(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteButton.Click
        Dim objRESOURCE As NORREMEX.clsCLASSES.clsRESOURCE = Nothing

        'Comfirmar
        If MessageBox.Show("Delete resource?", "DELETE", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then

            'Vamos a buscarle
            For Each objRESOURCE In AppState.Database.Resources
                If objRESOURCE.ID = ID Then
                    'Lo eliminamos del proyecto
                    AppState.Database.Resources.Remove(objRESOURCE)
                    Exit For
                End If
            Next

            'Buscamos las TAREAS que tengan ese recurso
            For Each objTASK As NORREMEX.clsCLASSES.clsTASK In AppState.Database.Tasks
                ' Tasks refer to a resource by name, not ID. RESOUCE still holds the resource
                ' found in LOADER, so its name decides which tasks are cleared.
                If objTASK.Resource = RESOUCE.Name Then
                    'Cambiamos el recurso de la tarea
                    objTASK.Resource = "<empty>"
                End If
            Next

            'Cerramos
            Me.Close()
        End If
    End Sub
End Class
