' Shared helpers for the Gantt application. Most of them read or change the global AppState: its
' Database task and resource lists, the recent-file queue and the settings path. Windows are
' opened through one routine that reuses an existing instance when one is open. The configuration
' and the database are saved to XML files and loaded back with the same serializer types. Task
' dates are stored as culture-formatted strings, so every date helper parses them before
' comparing. Tasks are reordered by swapping their Order values with a neighbour found by Order
' rather than by list position.
Imports System.Xml.Serialization
Imports System.Windows.Forms.DataVisualization.Charting
Imports GANTT3.NORREMEX.clsCLASSES

Friend Module GanttHelpers


#Region "FORMS"
    ''' <summary>
    ''' Reuses an open form when one with the same Name already exists, found by searching
    ''' Application.OpenForms. Each GLOBAL_DEFS.FORMS constant must therefore equal the Name of the
    ''' form built for it, or a second copy opens. When a match is found it is only activated, and
    ''' PARTICULAR_PROJECT_PATH and ISMDI are ignored, so an already open task list keeps the Tag it
    ''' was first given.
    ''' </summary>
    Public Sub OpenOrActivateForm(ByVal FORM_NAME As String, _
                                    ByVal ISMDI As Boolean, _
                                    ByVal SHOWINTASKBAR As Boolean, _
                                    ByVal PARTICULAR_PROJECT_PATH As String)
        Dim FORMS As FormCollection = Nothing
        Dim ITEM As Form = Nothing
        Dim FORMISOPEN As Boolean = False


        FORMS = Application.OpenForms()
        FORMISOPEN = False

        ' Exit For leaves ITEM on the matching form, which the Else branch below then activates
        ' and brings to the front.
        For Each ITEM In FORMS
            If ITEM.Name = FORM_NAME Then
                FORMISOPEN = True
                Exit For
            End If
        Next


        If FORMISOPEN = False Then ' APRO LA MASCHERA

            ITEM = Nothing

            ' Only the task list, the resource editor and the task editor receive the project path
            ' through Tag. A name that matches no case leaves ITEM as Nothing, so the MdiParent
            ' assignment or the Show call below throws NullReferenceException.
            Select Case FORM_NAME
                Case GLOBAL_DEFS.FORMS.ABOUT
                    ITEM = New AboutForm2

                Case GLOBAL_DEFS.FORMS.LOGO
                    ITEM = New LogoSettingsForm

                Case GLOBAL_DEFS.FORMS.DATABASE
                    ITEM = New DatabaseForm

                Case GLOBAL_DEFS.FORMS.DASHBOARD
                    ITEM = New DashboardForm

                Case GLOBAL_DEFS.FORMS.GANTT
                    ITEM = New GanttForm

                Case GLOBAL_DEFS.FORMS.RESOURCECHART
                    ITEM = New ResourceChartForm


                Case GLOBAL_DEFS.FORMS.TASKLIST
                    ITEM = New TaskListForm
                    ITEM.Tag = PARTICULAR_PROJECT_PATH

                Case GLOBAL_DEFS.FORMS.RESOURCEEDITOR
                    ITEM = New ResourceEditor
                    ITEM.Tag = PARTICULAR_PROJECT_PATH

                Case GLOBAL_DEFS.FORMS.VIEW09
                    ITEM = New ViewForm09

                Case GLOBAL_DEFS.FORMS.TASKEDITOR
                    ITEM = New TaskEditForm
                    ITEM.Tag = PARTICULAR_PROJECT_PATH

                Case GLOBAL_DEFS.FORMS.NOTES
                    ITEM = New NotesForm

                Case GLOBAL_DEFS.FORMS.VIEW12
                    ITEM = New ViewForm12

                Case GLOBAL_DEFS.FORMS.TOOLWINDOW
                    ITEM = New ToolWindowForm

                Case GLOBAL_DEFS.FORMS.REPORT
                    ITEM = New DetailForm

            End Select

            If ISMDI = True Then
                ' MDI children are parented to AppState.MainForm.
                ITEM.MdiParent = AppState.MainForm
            End If

            ITEM.Show()
        Else
            ITEM.Activate()
            ITEM.BringToFront()
        End If
    End Sub


#End Region

#Region "MULTIMONITOR"
    ''' <summary>
    ''' Maps a settings section name to the key under which that section's monitor order is stored.
    ''' A name other than the three handled returns String.Empty.
    ''' </summary>
    Public Function GetMonitorOrderSetting(ByVal MONITOR_NAME As String) As String
        Dim MONITORORDER As String = String.Empty

        Select Case MONITOR_NAME
            Case GLOBAL_DEFS.SYSTEM_SETTING_ITEM_NAME.PROJECT
                MONITORORDER = GLOBAL_DEFS.SYSTEM_SETTING_ITEM_NAME.PROJECT_MONITORORDER
            Case GLOBAL_DEFS.SYSTEM_SETTING_ITEM_NAME.TASKS
                MONITORORDER = GLOBAL_DEFS.SYSTEM_SETTING_ITEM_NAME.TASK_MONITORORDER
            Case GLOBAL_DEFS.SYSTEM_SETTING_ITEM_NAME.LINKS
                MONITORORDER = GLOBAL_DEFS.SYSTEM_SETTING_ITEM_NAME.LINK_MONITORORDER

        End Select

        Return MONITORORDER
    End Function

    ''' <summary>
    ''' Appends two sample resources and nine sample tasks to AppState.Database, taking subjects and
    ''' resource names from the current language. Calling it again adds the two resources a second
    ''' time.
    ''' </summary>
    Public Sub SeedSampleTasks()

        Dim UC As Integer = 0

#Region "RESOURCES"
        '--------------------------------------------------------------
        Try
            ' The counter starts one past the highest existing Order. Max on an empty task list
            ' throws InvalidOperationException, which the Catch turns into a start of 0. Example:
            ' existing orders 0 to 4 give UC = 5, and the nine tasks receive 5 to 13.
            UC = AppState.Database.Tasks.Max(Function(ITEM As GANTT3.NORREMEX.clsCLASSES.clsTASK) ITEM.Order)
            UC += 1
        Catch Exception As System.Exception
            UC = 0
        End Try

        AppState.Database.Resources.Add(New clsRESOURCE(LANGUAGES.LANGUAGE_ITEM("RESOURCE_COMMERCIAL"), Color.Red, 80))
        AppState.Database.Resources.Add(New clsRESOURCE(LANGUAGES.LANGUAGE_ITEM("RESOURCE_PROGRAMMER"), Color.Lime, 132.65D))
#End Region
#Region "TASKS"

        ' A task refers to its resource only by localized name, so it must use the same
        ' LANGUAGE_ITEM key as the resource added above; String.Empty gives a task with no
        ' resource. Start dates are offsets from today written as short date strings in the
        ' current culture.
        AppState.Database.Tasks.Add(New clsTASK(UC, LANGUAGES.LANGUAGE_ITEM("LANGUAGE_SUBJECT") + UC.ToString, System.DateTime.Today.ToShortDateString, 5, Color.Red, STANDARD_TASK_TYPE, False, 0, LANGUAGES.LANGUAGE_ITEM("RESOURCE_COMMERCIAL")))
        ' Incrementing before each Add gives every task a distinct first argument and subject
        ' suffix.
        UC += 1
        AppState.Database.Tasks.Add(New clsTASK(UC, LANGUAGES.LANGUAGE_ITEM("LANGUAGE_SUBJECT") + UC.ToString, System.DateTime.Today.AddDays(3).ToShortDateString, 8, Color.Red, STANDARD_TASK_TYPE, False, 25, LANGUAGES.LANGUAGE_ITEM("RESOURCE_COMMERCIAL")))
        UC += 1
        AppState.Database.Tasks.Add(New clsTASK(UC, LANGUAGES.LANGUAGE_ITEM("LANGUAGE_SUBJECT") + UC.ToString, System.DateTime.Today.AddDays(7).ToShortDateString, 6, Color.Red, STANDARD_TASK_TYPE, False, 50, String.Empty))
        UC += 1
        AppState.Database.Tasks.Add(New clsTASK(UC, LANGUAGES.LANGUAGE_ITEM("LANGUAGE_SUBJECT") + UC.ToString, System.DateTime.Today.AddDays(5).ToShortDateString, 3, Color.Red, STANDARD_TASK_TYPE, False, 75, LANGUAGES.LANGUAGE_ITEM("RESOURCE_COMMERCIAL")))
        UC += 1
        AppState.Database.Tasks.Add(New clsTASK(UC, LANGUAGES.LANGUAGE_ITEM("LANGUAGE_SUBJECT") + UC.ToString, System.DateTime.Today.AddDays(20).ToShortDateString, 10, Color.Blue, STANDARD_TASK_TYPE, False, 100, LANGUAGES.LANGUAGE_ITEM("RESOURCE_PROGRAMMER")))
        UC += 1
        AppState.Database.Tasks.Add(New clsTASK(UC, LANGUAGES.LANGUAGE_ITEM("LANGUAGE_SUBJECT") + UC.ToString, System.DateTime.Today.AddDays(8).ToShortDateString, 15, Color.Green, STANDARD_TASK_TYPE, False, 50, String.Empty))

        UC += 1
        AppState.Database.Tasks.Add(New clsTASK(UC, LANGUAGES.LANGUAGE_ITEM("LANGUAGE_SUBJECT") + UC.ToString, System.DateTime.Today.AddDays(-10).ToShortDateString, 12, Color.Yellow, STANDARD_TASK_TYPE, False, 50, String.Empty))

        UC += 1
        AppState.Database.Tasks.Add(New clsTASK(UC, LANGUAGES.LANGUAGE_ITEM("LANGUAGE_SUBJECT") + UC.ToString, System.DateTime.Today.AddDays(12).ToShortDateString, 1, Color.Yellow, STANDARD_TASK_TYPE, True, 50, LANGUAGES.LANGUAGE_ITEM("RESOURCE_COMMERCIAL")))

        UC += 1
        AppState.Database.Tasks.Add(New clsTASK(UC, LANGUAGES.LANGUAGE_ITEM("LANGUAGE_SUBJECT") + UC.ToString, System.DateTime.Today.AddDays(2).ToShortDateString, 24, Color.Brown, STANDARD_TASK_TYPE, False, 25, LANGUAGES.LANGUAGE_ITEM("RESOURCE_PROGRAMMER")))
#End Region
    End Sub

#End Region

#Region "FOLDERS"
    ''' <summary>VERIFICA SE LA CARTELLA ESISTE E IN CASO NEGATIVO LA CREA</summary>
    Public Sub EnsureDirectory(ByVal DIRECTORY As String)
        If System.IO.Directory.Exists(DIRECTORY) Then
            Exit Sub
        Else
            My.Computer.FileSystem.CreateDirectory(DIRECTORY)
        End If
    End Sub
#End Region

#Region "UTILITY RISORSE"
    ''' <summary>RESTITUISCE UN ELENCO DI TUTTE LE RISORSE PRESENTI NEL PEOGETTO COMPRESA LA DURATA</summary>
    Public Function ComputeResourceTotals() As List(Of GANTT3.NORREMEX.clsCLASSES.clsRESOURCE)
        Dim TEMP_DURATION As Integer = 0
        Dim ELEMENT As GANTT3.NORREMEX.clsCLASSES.clsRESOURCE
        ' ToList builds a new list, so the dummy resource added next does not enter
        ' AppState.Database.Resources.
        Dim RESOURCES As List(Of GANTT3.NORREMEX.clsCLASSES.clsRESOURCE) = AppState.Database.Resources.ToList
        ' This extra entry under the standard dummy name collects the days of tasks whose Resource
        ' equals that name.
        RESOURCES.Add(New GANTT3.NORREMEX.clsCLASSES.clsRESOURCE(GLOBAL_DEFS.STANDARD_DUMMY_RESOURCE_NAME))

        ' CALCOLA LA DURATA PER CIASCUNA RISORSA
        For Each ELEMENT In RESOURCES
            TEMP_DURATION = 0

            ' PER OGNI TASK COMTROLLA QUALE RISORSA UTILIZZA
            For Each TASK As GANTT3.NORREMEX.clsCLASSES.clsTASK In AppState.Database.Tasks
                ' Matching is an exact string comparison of the task's Resource with the resource
                ' Name, and a milestone counts as one day whatever its Duration. Example: tasks of
                ' 5 and 3 days plus one milestone for the same resource give TotalDuration 9.
                If TASK.Resource = ELEMENT.Name Then
                    If TASK.IsMilestone = True Then
                        TEMP_DURATION += 1
                    Else
                        TEMP_DURATION += TASK.Duration
                    End If
                End If
            Next

            ELEMENT.TotalDuration = TEMP_DURATION
        Next

        For Each ELEMENT In RESOURCES
            ' Cost is computed in a second pass from the duration just stored. With UnitCost 80
            ' and TotalDuration 9, TotalCost is 720.
            ELEMENT.TotalCost = ELEMENT.TotalDuration * ELEMENT.UnitCost
        Next

        Return RESOURCES
    End Function

#End Region

#Region "UTILITY FORMS"
    ''' <summary>Sposta la maschera su un monitor secondario</summary>
    ''' <param name="monitorId">Id del monitor secondario su cui spostare la maschera</param>
    ''' <param name="FormToMove">Maschera da spostare (senza nome dello schermo)</param>
    Public Sub MoveFormToScreen(ByVal monitorId As Integer, ByRef FormToMove As Form)
        ' monitorId is one-based, so 1 is the first screen in AllScreens. It must not exceed the
        ' screen count.
        Dim monitor = System.Windows.Forms.Screen.AllScreens(monitorId - 1)


        ' The window is set to Normal and hidden before its bounds change, so that Location and
        ' Size apply to the target screen's working area. It is maximized only after being shown
        ' there, so it fills that screen.
        FormToMove.WindowState = FormWindowState.Normal
        FormToMove.Hide()
        FormToMove.StartPosition = FormStartPosition.Manual
        FormToMove.Location = monitor.WorkingArea.Location
        FormToMove.Size = New System.Drawing.Size(monitor.WorkingArea.Width, monitor.WorkingArea.Height)
        FormToMove.Invalidate()
        FormToMove.Show()

        FormToMove.WindowState = FormWindowState.Maximized

        FormToMove.Select()

    End Sub


    Public Function BuildAboutText() As String
        Dim SB As System.Text.StringBuilder = New System.Text.StringBuilder(String.Empty)
        SB.Append("")
        SB.Append(" "c)
        SB.Append("")
        SB.Append(" "c)
        SB.Append("")
        SB.Append("")

        Return SB.ToString
    End Function

    ''' <summary>SCRIVE IL FILE CONFIGURAZIONE IN FORMATO XML</summary>
    Public Function SaveConfig(ByVal FILENAME As String, ByVal CONFIG As GANTT3.NORREMEX.clsCLASSES.clsCONFIG) As Boolean

        ' The FileStream is opened before the Try, so a path that cannot be created throws to the
        ' caller instead of returning False. FileMode.Create truncates any existing file. Only
        ' serialization errors are caught, and once the stream is open, Finally closes it on both
        ' outcomes.
        Dim SERIALIZER = New XmlSerializer(GetType(GANTT3.NORREMEX.clsCLASSES.clsCONFIG))
        Dim FS = New System.IO.FileStream(FILENAME, System.IO.FileMode.Create, System.IO.FileAccess.Write, IO.FileShare.None)
        Dim SUCCESS As Boolean = False
        Try
            SERIALIZER.Serialize(FS, CONFIG)
            SUCCESS = True
        Catch EX As Exception
            SUCCESS = False
        Finally
            FS.Close()
        End Try
        Return SUCCESS
    End Function
    ''' <summary>LEGGE IL FILE DI CONFIGURAZIONE DA FORMATO XML REAPPRESENTANDOLO IN UN CLSCONFIG</summary>
    Public Function LoadConfig(ByVal FILENAME As String, ByRef CONFIG As GANTT3.NORREMEX.clsCLASSES.clsCONFIG) As Boolean
        Dim SERIALIZER = New XmlSerializer(GetType(GANTT3.NORREMEX.clsCLASSES.clsCONFIG))
        ' Opening happens outside the Try, so a missing or locked file raises its exception to the
        ' caller. CONFIG is assigned only when Deserialize completes, so after a False return the
        ' caller's object is unchanged.
        Dim FS = New System.IO.FileStream(FILENAME, System.IO.FileMode.Open, System.IO.FileAccess.Read, IO.FileShare.None)
        Dim SUCCESS As Boolean = False
        Try
            Dim SETTINGS As New System.Xml.XmlReaderSettings()
            ' With DTD processing prohibited and no resolver, a file that contains a DTD fails to
            ' parse and the function returns False.
            SETTINGS.DtdProcessing = System.Xml.DtdProcessing.Prohibit
            SETTINGS.XmlResolver = Nothing
            Using READER As System.Xml.XmlReader = System.Xml.XmlReader.Create(FS, SETTINGS)
                CONFIG = SERIALIZER.Deserialize(READER)
            End Using
            SUCCESS = True
        Catch EX As Exception
            SUCCESS = False
        Finally
            FS.Close()
        End Try
        Return SUCCESS
    End Function

    ''' <summary>SCRIVE IL FILE CONFIGURAZIONE IN FORMATO XML</summary>
    Public Function SaveDatabase(ByVal FILENAME As String, ByVal DB As GANTT3.NORREMEX.clsCLASSES.clsDATABASE) As Boolean
        ' Same pattern as SaveConfig for the whole clsDATABASE: open and truncate outside the Try,
        ' serialize inside it, close in Finally. True means the XML was fully written.
        Dim SERIALIZER = New XmlSerializer(GetType(GANTT3.NORREMEX.clsCLASSES.clsDATABASE))
        Dim FS = New System.IO.FileStream(FILENAME, System.IO.FileMode.Create, System.IO.FileAccess.Write, IO.FileShare.None)
        Dim SUCCESS As Boolean = False
        Try
            SERIALIZER.Serialize(FS, DB)
            SUCCESS = True
        Catch EX As Exception
            SUCCESS = False
        Finally
            FS.Close()
        End Try
        Return SUCCESS
    End Function
    ''' <summary>LEGGE IL FILE DI CONFIGURAZIONE DA FORMATO XML REAPPRESENTADOLO IN UN CLSDATABASE</summary>
    Public Function LoadDatabase(ByVal FILENAME As String, ByRef DB As GANTT3.NORREMEX.clsCLASSES.clsDATABASE) As Boolean
        Dim SERIALIZER = New XmlSerializer(GetType(GANTT3.NORREMEX.clsCLASSES.clsDATABASE))
        ' Mirrors LoadConfig: open failures propagate to the caller, parse or type errors return
        ' False, and DB is replaced only on success.
        Dim FS = New System.IO.FileStream(FILENAME, System.IO.FileMode.Open, System.IO.FileAccess.Read, IO.FileShare.None)
        Dim SUCCESS As Boolean = False
        Try
            Dim SETTINGS As New System.Xml.XmlReaderSettings()
            SETTINGS.DtdProcessing = System.Xml.DtdProcessing.Prohibit
            SETTINGS.XmlResolver = Nothing
            Using READER As System.Xml.XmlReader = System.Xml.XmlReader.Create(FS, SETTINGS)
                DB = SERIALIZER.Deserialize(READER)
            End Using
            SUCCESS = True
        Catch EX As Exception
            SUCCESS = False
        Finally
            FS.Close()
        End Try
        Return SUCCESS
    End Function


    ' I/O BYTE ---------------------------------------------------------------

    ''' <summary>
    ''' Restituisce l'equivalente in Base64 di un'immagine
    ''' </summary>
    ''' <param name="pImage">Immagine da convertire</param>
    ''' <param name="pFormat">Formato dell'immagine</param>
    ''' <returns>Immagine convertita in Base64</returns>
    Public Function ImageToBase64(ByVal pImage As System.Drawing.Image, ByVal pFormat As System.Drawing.Imaging.ImageFormat) As String
        ' The image is encoded in pFormat into memory, and the whole buffer is returned as one
        ' Base64 string.
        Using MEMORY_STREAM As New IO.MemoryStream()
            pImage.Save(MEMORY_STREAM, pFormat)

            Return Convert.ToBase64String(MEMORY_STREAM.ToArray())
        End Using

    End Function

    ''' <summary>
    ''' Restituisce una immagine a partire da una stringa in Base64
    ''' </summary>
    ''' <param name="pBase64">Stringa in Base64 rappresentante l'immagine</param>
    ''' <returns>Immagine</returns>
    Public Function Base64ToImage(ByVal pBase64 As String) As Image

        ' Text that is not valid Base64 throws FormatException here, before any stream is created.
        Dim bytes() As Byte = Convert.FromBase64String(pBase64)
        Dim STREAM As New IO.MemoryStream(bytes, 0, bytes.Length)

        STREAM.Write(bytes, 0, bytes.Length)
        Return Image.FromStream(STREAM, True)

    End Function

    ''' <summary>Salva una Immagine nel Clipboard di Windows</summary>
    ''' <param name="CHART">Grafico da copiare negli Appunti</param>
    Public Sub CopyChartToClipboard(CHART As Chart)
        Dim ms As New IO.MemoryStream()
        ' The chart is rendered as a BMP into memory and rebuilt as a Bitmap. SetDataObject
        ' without the copy flag keeps the image on the clipboard only while the application runs.
        CHART.SaveImage(ms, System.Drawing.Imaging.ImageFormat.Bmp)
        Dim bm As New Bitmap(ms)
        Clipboard.SetDataObject(bm)
    End Sub

    ''' <summary>
    ''' Carica la coda dei menu recenti da file
    ''' </summary>
    Public Sub LoadRecentFileList()
        Dim FILELINE As String = Nothing

        ' The queue is emptied first and then refilled with one entry per line, in file order,
        ' oldest first. Any read error, such as a missing file, is swallowed and leaves the queue
        ' empty or holding the lines read so far.
        AppState.RecentFiles.Clear()

        Try
            With New IO.StreamReader(AppState.SettingsPath & GLOBAL_DEFS.SYSTEM_SETTING_ITEM_NAME.RECENT_MENU_FILE_NAME)
                FILELINE = .ReadLine
                While FILELINE IsNot Nothing
                    AppState.RecentFiles.Enqueue(FILELINE)
                    FILELINE = .ReadLine
                End While
                .Close()
            End With

        Catch EX As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Aggiorna la coda dei menu recenti (una coda di item fissa in memoria) e la scrive su file
    ''' </summary>
    Public Sub SaveRecentFileList(ByVal ITEM_TO_QUEUE As String)
        ' Reloading from disk first means entries written by earlier calls are kept and the queue
        ' always starts from the file's contents.
        LoadRecentFileList()


        '' AGGIUNGE L'ITEM
        If AppState.RecentFiles.Contains(ITEM_TO_QUEUE) = False Then
            AppState.RecentFiles.Enqueue(ITEM_TO_QUEUE)
        End If

        '' RIMUOVE IL PRIMO ITEM FINCHE' LA CODA NON RIENTRA NEI LIMITI PREVISTI
        While AppState.RecentFiles.Count > AppState.MaxRecentFiles
            AppState.RecentFiles.Dequeue()
        End While


        ' The file is rewritten from scratch in queue order. Write errors are not caught and reach
        ' the caller.
        With New IO.StreamWriter(AppState.SettingsPath & GLOBAL_DEFS.SYSTEM_SETTING_ITEM_NAME.RECENT_MENU_FILE_NAME)
            For Each RECENT As String In AppState.RecentFiles
                .WriteLine(RECENT)
            Next
            .Flush()
            .Close()
        End With

    End Sub
#End Region


#Region "UTILITY CONVERSIONE E FUNZIONI VARIE"
    ''' <summary>
    ''' Encode Base64 array of bytes from byte array
    ''' </summary>
    ''' <returns>Encoded Base64 String</returns>
    Public Function BytesToBase64(bin() As Byte) As String
        If bin Is Nothing Then
            Throw New ArgumentNullException("bin")
        End If

        Return Convert.ToBase64String(bin)
    End Function

    ''' <summary>
    ''' Decode Base64 string
    ''' </summary>
    ''' <returns>Decoded bytes array</returns>
    Public Function Base64ToBytes(b64 As String) As Byte()

        If b64 Is Nothing Then
            Throw New ArgumentNullException("b64")
        End If

        Return Convert.FromBase64String(b64)
    End Function

    ''' <summary>
    ''' Restituisce le ore e i minuti a mezzanotte del giorno indicato nella data passata come parametro
    ''' </summary>
    Public Function StartOfDay(ByVal DATETIME As Date) As Date
        ' The time is set to 00:00:01, one second past midnight. A date at 14:30 becomes the same
        ' day at 00:00:01, and milliseconds are dropped.
        Return New Date(DATETIME.Year, DATETIME.Month, DATETIME.Day, 0, 0, 1)
    End Function
    ''' <summary>
    ''' Returns the same day at 23:59:59 with no fraction of a second. GetProjectEnd uses it so that
    ''' a task's last day is counted in full.
    ''' </summary>
    Public Function EndOfDay(ByVal DATETIME As Date) As Date
        Return New Date(DATETIME.Year, DATETIME.Month, DATETIME.Day, 23, 59, 59)
    End Function

    ''' <summary>
    ''' Only the five quarter values map to the steps 0 to 4; for example, 75 gives 3. Any other
    ''' progress, such as 30, matches no case and returns 0.
    ''' </summary>
    Public Function ProgressToStep(TASK As clsTASK) As Double
        Dim STATUS As Double = 0

        Select Case TASK.Progress

            Case 0
                STATUS = 0

            Case 25
                STATUS = 1

            Case 50
                STATUS = 2

            Case 75
                STATUS = 3

            Case 100
                STATUS = 4

        End Select


        Return STATUS
    End Function


    ''' <summary>
    ''' Returns the earliest task start as an OLE Automation date number. Task 0 seeds the minimum,
    ''' so at least one task must exist. Each StartDate is parsed by DateTime.Parse in the current
    ''' culture, which matches the short date strings written by SeedSampleTasks.
    ''' </summary>
    Public Function GetProjectStart() As Double
        Dim ACTUALVALUE As Double = 0
        Dim STARTVALUE As Double = 0

        Dim TEMP_DATE As Date

        STARTVALUE = 0

        TEMP_DATE = DateTime.Parse(AppState.Database.Tasks(0).StartDate)
        STARTVALUE = TEMP_DATE.ToOADate

        For Each TASK As clsTASK In AppState.Database.Tasks
            TEMP_DATE = DateTime.Parse(TASK.StartDate)
            ACTUALVALUE = TEMP_DATE.ToOADate
            If ACTUALVALUE < STARTVALUE Then STARTVALUE = ACTUALVALUE
        Next

        Return STARTVALUE
    End Function

    Public Function GetProjectEnd() As Double
        Dim ACTUALVALUE As Double = 0
        Dim ENDVALUE As Double = 0

        Dim TEMP_DATE As Date

        ENDVALUE = 0

        ' Each end date is moved to 23:59:59 before conversion, so the result covers the whole
        ' last day. Like GetProjectStart, this needs at least one task because task 0 seeds the
        ' maximum.
        TEMP_DATE = EndOfDay(DateTime.Parse(AppState.Database.Tasks(0).EndDate))
        ENDVALUE = TEMP_DATE.ToOADate

        For Each TASK As clsTASK In AppState.Database.Tasks
            TEMP_DATE = EndOfDay(DateTime.Parse(TASK.EndDate))
            ACTUALVALUE = TEMP_DATE.ToOADate
            If ACTUALVALUE > ENDVALUE Then ENDVALUE = ACTUALVALUE
        Next


        Return ENDVALUE
    End Function

    ''' <summary>
    ''' Treats the increment as a length in days that includes the base day, so DATEINCREMENT minus
    ''' one calendar days are added. A base of Monday with 5 gives Friday, and 1 gives the base date
    ''' itself. Values of 0 or less, or 4000 and above, return BASEDATE unchanged.
    ''' </summary>
    Public Function AddWorkDays(ByVal BASEDATE As Date, ByVal DATEINCREMENT As Integer) As Date
        Dim INCREMENT As Integer = 0
        Dim RELATIVEDATE As Date

        RELATIVEDATE = BASEDATE
        Try
            INCREMENT = DATEINCREMENT
        Catch EX As Exception
            INCREMENT = 0
        End Try

        If INCREMENT > 0 And INCREMENT < 4000 Then
            RELATIVEDATE = RELATIVEDATE.AddDays(INCREMENT - 1)
        End If

        Return RELATIVEDATE
    End Function

    ''' <summary>
    ''' Builds a six-line summary of the first task whose ID equals ID: subject, start, end,
    ''' duration in days, milestone flag and progress, with labels in the current language. An ID
    ''' that matches no task gives an empty result.
    ''' </summary>
    Public Function TaskToText(ByVal ID As String) As String
        Dim SB As New Text.StringBuilder(String.Empty)

        For Each TASK As clsTASK In AppState.Database.Tasks
            If TASK.ID = ID Then
                SB.AppendLine(TASK.Subject)
                SB.AppendLine(LANGUAGES.LANGUAGE_ITEM("COMMON_START_DATE") & " " & TASK.StartDate)
                SB.AppendLine(LANGUAGES.LANGUAGE_ITEM("COMMON_END_DATE") & " " & TASK.EndDate)
                SB.AppendLine(TASK.Duration.ToString & " " & LANGUAGES.LANGUAGE_ITEM("COMMON_DAYS"))
                SB.AppendLine(LANGUAGES.LANGUAGE_ITEM("GANTT_COLUMN_14") & " " & TASK.IsMilestone.ToString)
                SB.AppendLine(TASK.Progress.ToString & " " & LANGUAGES.LANGUAGE_ITEM("GANTT_COLUMN_15"))
                Exit For
            End If
        Next


        Return SB.ToString
    End Function

    ''' <summary>
    ''' Adds a column with the given name and header, then looks it up again by that name to set its
    ''' visibility and width.
    ''' </summary>
    Public Sub AddGridColumn(ByRef ADHGRID As DataGridView, ByVal COLUMNNAME As String, ByVal LABEL As String, ByVal WIDTH As Integer, ByVal VISIBLE As Boolean)
        With ADHGRID

            With .Columns
                .Add(COLUMNNAME, LABEL)
                .Item(COLUMNNAME).Visible = VISIBLE
                .Item(COLUMNNAME).Width = WIDTH
            End With
        End With
    End Sub
#End Region

#Region "DEFINIZIONE CLASSI UTILIZZATE PER LE AREE TEMPORANEE"
    ''' <summary>
    ''' TASK PER AREA TEMPORANEA
    ''' </summary>
    ''' <returns>RITORNA IL TASK TEMPORANEO</returns>
    Public Function FindTaskById(ByVal TASKS As List(Of clsTASK), ByVal TASKID As String) As clsTASK
        ' When no ID matches, Nothing is returned.
        Dim TASK As clsTASK = Nothing

        ' A linear search that returns the first task with an equal ID. The neighbour lookups
        ' below read .Order from its result without a check, so they depend on MoveTask confirming
        ' the ID exists first.
        For Each TASK In TASKS
            If TASK.ID = TASKID Then Return TASK
        Next

        Return Nothing
    End Function
    ''' <summary>
    ''' TASK PER AREA TEMPORANEA
    ''' </summary>
    ''' <returns>RITORNA IL TASK FUTURO</returns>
    Private Function GET_FUTURE_TASK(ByVal TASKS As List(Of clsTASK), ByVal TASKID As String) As clsTASK
        ' Finds the task with the smallest Order above the given task's Order. Orders need not be
        ' consecutive: with orders 2, 5 and 9 and the current task at 5, the result is the task at
        ' 9.
        Dim ACTUALINDEX As Integer = 0
        Dim FUTUREINDEX As Integer = 0
        Dim FUTUREID As String = String.Empty

        ACTUALINDEX = 0
        FUTUREINDEX = 0

        FUTUREINDEX = Integer.MaxValue
        ACTUALINDEX = FindTaskById(TASKS, TASKID).Order

        For Each ITEM As clsTASK In TASKS
            If ITEM.Order > ACTUALINDEX And ITEM.Order < FUTUREINDEX Then
                FUTUREINDEX = ITEM.Order
                FUTUREID = ITEM.ID
            End If
        Next


        Return FindTaskById(TASKS, FUTUREID)
    End Function
    ''' <summary>
    ''' TASK PER AREA TEMPORANEA
    ''' </summary>
    ''' <returns>RITORNA IL TASK PASSATO</returns>
    Private Function GET_PAST_TASK(ByVal TASKS As List(Of clsTASK), ByVal TASKID As String) As clsTASK
        ' Mirror of the future lookup: picks the largest Order below the current one, so with
        ' orders 2, 5 and 9 and the current task at 5 it returns the task at 2. Starting PASTINDEX
        ' at Integer.MinValue lets any lower Order, even a negative one, win the first comparison.
        Dim ACTUALINDEX As Integer = 0
        Dim PASTINDEX As Integer = 0
        Dim PASTID As String = String.Empty

        PASTINDEX = 0
        ACTUALINDEX = 0

        PASTINDEX = Integer.MinValue
        ACTUALINDEX = FindTaskById(TASKS, TASKID).Order

        For Each ITEM As clsTASK In TASKS
            If ITEM.Order < ACTUALINDEX And ITEM.Order > PASTINDEX Then
                PASTINDEX = ITEM.Order
                PASTID = ITEM.ID
            End If
        Next

        Return FindTaskById(TASKS, PASTID)
    End Function
    ''' <summary>
    ''' INVERTE LE POSIZIONI DI DUE TASK NELLA GERARCHIA
    ''' </summary>
    Private Sub LET_TASKSWAP(ByRef TASK_1 As clsTASK, ByRef TASK_2 As clsTASK)
        ' Only the Order values are exchanged; the two tasks keep their positions in the list.
        Dim ORDER_1 As Integer = 0

        ORDER_1 = TASK_1.Order
        TASK_1.Order = TASK_2.Order
        TASK_2.Order = ORDER_1
    End Sub

    ''' <summary>
    ''' SPOSTA UN TASK SOPRA O SOTTO IN BASE AL CONTENUTO DEL TERZO PARAMETRO RELATIVO ALLA PARTE GERARCHIA
    ''' NELLA COLLECTION DEI TASKS UTILIZZATA IN GANTT
    ''' </summary>
    ''' <param name="TASKS">COLLECTION DI TASKS</param>
    ''' <param name="TASKID">ID DEL TASK SPOSTATO</param>
    ''' <param name="HIERARCHY">PARTE DI GERARCHIA UP O DOWN</param>
    Public Sub MoveTask(ByVal TASKS As List(Of clsTASK), ByVal TASKID As String, ByVal HIERARCHY As String)
        Dim TASK_1 As clsTASK = Nothing
        Dim TASK_2 As clsTASK = Nothing

        ' The direction is matched against translated text, so the caller must pass the word in
        ' the current language. Any other value, an ID that is not in the list or a task with no
        ' neighbour that way leaves the tasks untouched.
        If FindTaskById(TASKS, TASKID) Is Nothing Then Exit Sub
        Select Case HIERARCHY
            Case LANGUAGES.LANGUAGE_ITEM("UP")
                TASK_1 = GET_PAST_TASK(TASKS, TASKID)
                TASK_2 = FindTaskById(TASKS, TASKID)
            Case LANGUAGES.LANGUAGE_ITEM("DOWN")
                TASK_1 = FindTaskById(TASKS, TASKID)
                TASK_2 = GET_FUTURE_TASK(TASKS, TASKID)
            Case Else
                Exit Sub
        End Select


        If TASK_1 Is Nothing OrElse TASK_2 Is Nothing Then Exit Sub
        ' TASK_1 is always the task with the lower Order, so both directions come down to one
        ' swap. Moving the task at Order 5 up past a task at 2 leaves it at 2 and the other task
        ' at 5.
        LET_TASKSWAP(TASK_1, TASK_2)

    End Sub


    ''' <summary>
    ''' Record the Earliest Start of a group of tasks
    ''' </summary>
    Public Function GetEarliestStart(ByVal ADHTASKS As List(Of clsTASK)) As DateTime
        ' Starts from DateTime.MaxValue so that any parsed start is earlier, and an empty list
        ' returns MaxValue itself. CDate parses StartDate in the current culture and throws on
        ' text it cannot read.
        Dim BASE_DATE As DateTime = DateTime.MaxValue

        For Each TASK In ADHTASKS
            Dim DATE_TO_ANALYZE As DateTime = CDate(TASK.StartDate)
            If DATE_TO_ANALYZE.CompareTo(BASE_DATE) < 0 Then
                BASE_DATE = DATE_TO_ANALYZE
            End If
        Next

        Return BASE_DATE
    End Function
    ''' <summary>
    ''' Record the Latest Finish of a group of tasks
    ''' </summary>
    Public Function GetLatestFinish(ByVal ADHTASKS As List(Of clsTASK)) As DateTime
        Dim BASE_DATE As DateTime = DateTime.MinValue

        For Each TASK In ADHTASKS
            Dim DATE_TO_ANALYZE As DateTime
            ' A milestone is measured by its start date instead of EndDate. An empty list returns
            ' DateTime.MinValue.
            If TASK.IsMilestone Then
                DATE_TO_ANALYZE = CDate(TASK.StartDate)
            Else
                DATE_TO_ANALYZE = CDate(TASK.EndDate)
            End If

            If DATE_TO_ANALYZE.CompareTo(BASE_DATE) = 1 Then
                BASE_DATE = DATE_TO_ANALYZE
            End If
        Next

        Return BASE_DATE
    End Function

    ''' <summary>Restituisce il numero di giorni inerenti ad un panel del Gancchart Temporaneo</summary>
    Public Function GetProjectDurationDays(ByVal ADHTasks As List(Of clsTASK)) As Integer
        ' Counts whole days between the earliest start and the latest finish, truncated. Dates
        ' parsed as midnight on day 1 and day 10 give 9, and a single-day project gives 0, because
        ' here the end is not moved to 23:59:59 as in GetProjectEnd. With no tasks, MinValue minus
        ' MaxValue gives a large negative number.
        Dim EarliestStart As DateTime
        Dim LaterFinish As DateTime

        EarliestStart = GetEarliestStart(ADHTasks)
        LaterFinish = GetLatestFinish(ADHTasks)

        Return LaterFinish.Subtract(EarliestStart).Days

    End Function

#End Region

End Module
