' Nested classes here model a project plan that XmlSerializer can save and load: clsDATABASE holds
' the project fields plus lists of clsTASK and clsRESOURCE, and clsCONFIG holds display settings
' and a logo. Each Color, Image or note is kept in an XmlIgnore'd property and paired with a
' serialized text or CDATA twin that converts on every get and set, so those values travel as
' text. On load, XmlSerializer runs each parameterless constructor first, so its defaults remain
' for anything the XML omits. Tasks sort by Order through CompareTo, and clsDATABASE raises
' PropertyChanged only when Update is called.
Option Explicit On
Imports System
Imports System.Text
Imports System.Xml
Imports System.Xml.Serialization
Imports System.Windows
Imports System.Drawing.Color

''' <summary>
''' clsCLASSES only serves as a container for the nested types and has no members of its own.
''' </summary>
Public NotInheritable Class clsCLASSES

#Region " Config "
    <Serializable()> _
    <XmlRootAttribute("Config")> _
    Public NotInheritable Class clsCONFIG
        Public Property Language() As String
        Public Property Currency() As String
        Public Property DateFormat() As String
        Public Property ShowHome() As Boolean

        ''' <summary>
        ''' Logo is written as a Logo element: the getter turns the image into PNG text through
        ''' GanttHelpers.ImageToBase64 inside a CDATA section, and the setter rebuilds the image
        ''' from that text. No code here sets Logo, so a new clsCONFIG starts with it as Nothing.
        ''' </summary>
        <XmlElementAttribute("Logo")> _
        Public Property LogoCDATA() As XmlCDataSection
            Get
                ' The XmlDocument only acts as a factory for the CDATA node, and a new one is made
                ' on every read.
                Dim doc As New XmlDocument()
                Return doc.CreateCDataSection(GanttHelpers.ImageToBase64(Logo, Imaging.ImageFormat.Png))
            End Get
            Set(ByVal value As XmlCDataSection)
                Logo = GanttHelpers.Base64ToImage(value.Value)
            End Set
        End Property

        <XmlIgnoreAttribute()> _
        Public Property Logo() As Image
    End Class
#End Region

#Region " DataBase "
    <Serializable()> _
    <XmlRootAttribute("DataBase")> _
    Public NotInheritable Class clsDATABASE : Implements ComponentModel.INotifyPropertyChanged, IDisposable

#Region " Event "
        ''' <summary>
        ''' Auto-properties do not raise this event, so listeners hear about a change only when code
        ''' calls Update with the property name.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
#End Region

#Region " Constructor / Reset "
        ''' <summary>
        ''' The ID is a new upper-case GUID string; on load XmlSerializer runs this constructor and
        ''' then overwrites ID with the stored one.
        ''' </summary>
        Public Sub New()
            ID = Guid.NewGuid.ToString.ToUpper
            Tasks = New List(Of clsTASK)
            Resources = New List(Of clsRESOURCE)
            ' Reset must come after both lists are created, since it clears them and would throw a
            ' NullReferenceException on Nothing.
            Reset()
        End Sub
        ''' <summary>
        ''' Restores the default field values and empties both lists while keeping ID, so the same
        ''' object can start a new plan. It cannot be used after Dispose, which sets the lists to
        ''' Nothing.
        ''' </summary>
        Public Sub Reset()
            Me.Code = String.Empty
            Me.Name = "Untitled"
            Me.IsPrivate = False
            Me.Organization = "Unknown"
            Me.Owner = "Unknown"
            Me.Budget = 0
            Me.Description = String.Empty
            Me.Version = "1.0.0"
            Me.Link = "http://www.planner.example"
            Me.Note = String.Empty
            Me.Tasks.Clear()
            Me.Resources.Clear()
        End Sub
#End Region

        Public Property ID() As String
        Public Property Code() As String
        Public Property IsPrivate() As Boolean

        Public Property Name() As String
        Public Property Organization() As String
        Public Property Owner() As String
        Public Property Budget() As Decimal
        Public Property Description() As String
        Public Property Version() As String
        Public Property Link() As String

        <XmlElementAttribute("Note")> _
        Public Property NoteCDATA() As XmlCDataSection
            Get
                Dim doc As New XmlDocument()
                ' The note is turned into UTF-8 bytes and then into text by
                ' GanttHelpers.BytesToBase64, so its characters never appear raw in the XML. Note
                ' must not be Nothing here, because Encoding.GetBytes throws on a null string.
                Return doc.CreateCDataSection(GanttHelpers.BytesToBase64(System.Text.Encoding.UTF8.GetBytes(Me.Note)))
            End Get
            Set(ByVal value As XmlCDataSection)
                ' Reverses the getter: the CDATA text is turned back into bytes and read as UTF-8,
                ' so a round trip returns the same string.
                Me.Note = System.Text.Encoding.UTF8.GetString(GanttHelpers.Base64ToBytes(value.Value))
            End Set
        End Property

        <XmlIgnoreAttribute()> _
        Public Property Note() As String

        <XmlArrayAttribute("Tasks")> _
        <XmlArrayItemAttribute("Task")> _
        Public Property Tasks() As List(Of clsTASK)

        <XmlArrayAttribute("Resources")> _
        <XmlArrayItemAttribute("Resource")> _
        Public Property Resources() As List(Of clsRESOURCE)


#Region " Method "
        Public Overrides Function ToString() As String
            Dim Builder As New StringBuilder(String.Empty)
            Return Builder.ToString
        End Function
        Private Sub Ondatachanged(ByVal S As String)
            RaiseEvent PropertyChanged(Me, New ComponentModel.PropertyChangedEventArgs(S))
        End Sub
        ''' <summary>
        ''' Public way to raise PropertyChanged; pass the name of the changed property, or an empty
        ''' string, which bindings take to mean that every property changed.
        ''' </summary>
        Public Sub Update(ByVal S As String)
            Call Ondatachanged(S)
        End Sub
#End Region


#Region " IDisposable_Dispose() "
        'source: https://msdn.microsoft.com/en-us/library/b1yfkh5e(v=vs.110).aspx
        Private disposedValue As Boolean = False        ' To detect redundant calls
        ' IDisposable
        Protected Sub Dispose(ByVal disposing As Boolean)
            ' The flag makes repeated Dispose calls do nothing further.
            If Not Me.disposedValue Then
                If disposing Then
                    ' Clearing happens only on an explicit Dispose. The lists are then dropped
                    ' either way, so Tasks and Resources are Nothing afterwards and any later use
                    ' of them throws.
                    Me.Resources.Clear()
                    Me.Tasks.Clear()
                End If
                Me.Resources = Nothing
                Me.Tasks = Nothing
            End If
            Me.disposedValue = True
        End Sub
        ' This code added by Visual Basic to correctly implement the disposable pattern.
        Public Sub Dispose() Implements IDisposable.Dispose
            Dispose(True)
            GC.SuppressFinalize(Me)
        End Sub
#End Region

    End Class
#End Region

#Region " Task "
    ''' <summary>
    ''' Dates are kept as strings in the current culture's short date format and are read back with
    ''' Date.Parse, so the same culture must be used to write and to read them.
    ''' </summary>
    <Serializable()> _
    <XmlRootAttribute("Task")> _
    Public NotInheritable Class clsTASK : Implements IComparable(Of clsTASK)

#Region " Constructor "
        Public Sub New()
            Me.ID = Guid.NewGuid.ToString.ToUpper
            Me.IDP = String.Empty
            Me.Code = String.Empty
            ' Subject defaults to the ID so that a new task has a non-empty title.
            Me.Subject = Me.ID
            Me.Owner = String.Empty
            ' Assigning Nothing to an Integer gives 0, so Order, Level, Priority and Counter all
            ' start at 0.
            Me.Order = Nothing
            Me.Level = Nothing
            Me.WBS = String.Empty
            Me.StartDate = DateTime.Today.ToShortDateString
            Me.StartTime = String.Empty
            ' Duration counts days inclusively. A one-day task ends on its start date, which is
            ' why EndDate starts out equal to StartDate.
            Me.Duration = 1
            Me.EndDate = Me.StartDate
            Me.EndTime = String.Empty
            Me.Resource = GLOBAL_DEFS.STANDARD_DUMMY_RESOURCE_NAME
            Me.AssignedTo = String.Empty
            Me.Group = String.Empty
            Me.Progress = 0
            Me.IsMilestone = False
            Me.Status = String.Empty
            Me.Priority = Nothing
            Me.TaskColor = Color.DodgerBlue
            Me.TaskType = String.Empty
            Me.Counter = Nothing
            Me.Link = String.Empty
            Me.Note = String.Empty
        End Sub
        ''' <summary>
        ''' SD must parse with Date.Parse in the current culture, or this constructor throws a
        ''' FormatException.
        ''' </summary>
        Public Sub New(ByVal SJ As String, ByVal SD As String, ByVal DU As Integer, ByVal PR As Byte, ByVal ORD As Integer)
            Me.New()
            Me.Subject = SJ
            Me.StartDate = SD
            Me.Duration = DU
            ' The end date is the start plus Duration minus one. A task starting on day 10 with
            ' Duration 3 ends on day 12, and Duration 0 would put the end a day before the start.
            ' The Date result becomes a string by implicit conversion, which is allowed because
            ' Option Strict is not turned on.
            Me.EndDate = Date.Parse(Me.StartDate).AddDays(DU - 1)
            Me.Progress = PR
            Me.Order = ORD
        End Sub
        Public Sub New(ByVal ORD As Integer, ByVal SJ As String, ByVal SD As String, ByVal DU As Integer, ByVal TC As Color, ByVal TT As String, ByVal IM As Boolean, ByVal PR As Byte, ByVal RE As String)
            Me.New(SJ, SD, DU, PR, ORD)
            Me.EndDate = Date.Parse(Me.StartDate).AddDays(DU - 1)
            Me.TaskColor = TC
            Me.TaskType = TT
            Me.IsMilestone = IM
            ' In Visual Basic a Nothing string also equals String.Empty, so both an empty and a
            ' missing RE fall back to GLOBAL_DEFS.STANDARD_DUMMY_RESOURCE_NAME.
            Me.Resource = If(RE = String.Empty, GLOBAL_DEFS.STANDARD_DUMMY_RESOURCE_NAME, RE)
        End Sub

#End Region

#Region " Property "
        Public Property ID() As String
        Public Property IDP() As String
        Public Property Code() As String
        Public Property Subject() As String
        Public Property Owner() As String
        Public Property Order() As Integer
        Public Property Level() As Integer
        Public Property WBS() As String
        Public Property StartDate() As String
        Public Property StartTime() As String
        Public Property Duration() As Integer
        Public Property EndDate() As String
        Public Property EndTime() As String
        Public Property Resource() As String
        Public Property AssignedTo() As String
        Public Property Group() As String
        Public Property Progress() As Byte
        Public Property IsMilestone() As Boolean
        Public Property Status() As String
        Public Property Priority() As Integer
        <XmlIgnoreAttribute()> _
        Public Property TaskColor() As Color
        ''' <summary>
        ''' TaskColor is saved through this string. ColorTranslator.ToHtml writes a known color by
        ''' name, such as DodgerBlue, and other colors as #RRGGBB. It drops the alpha channel, so a
        ''' translucent color loads back opaque, and FromHtml accepts both forms on load.
        ''' </summary>
        <XmlElementAttribute("TaskColor")> _
        Public Property TaskColorXML() As String
            Get
                Return ColorTranslator.ToHtml(Me.TaskColor)
            End Get
            Set(ByVal value As String)
                Me.TaskColor = ColorTranslator.FromHtml(value)
            End Set
        End Property

        Public Property TaskType() As String
        Public Property Link() As String
        Public Property Counter() As Integer

        <XmlElementAttribute("Note")> _
        Public Property NoteCDATA() As XmlCDataSection
            Get
                Dim doc As New XmlDocument()
                ' Uses the same UTF-8 and GanttHelpers text encoding as the project note, and Note
                ' must likewise not be Nothing.
                Return doc.CreateCDataSection(GanttHelpers.BytesToBase64(System.Text.Encoding.UTF8.GetBytes(Me.Note)))
            End Get
            Set(ByVal value As XmlCDataSection)
                Me.Note = System.Text.Encoding.UTF8.GetString(GanttHelpers.Base64ToBytes(value.Value))
            End Set
        End Property
        <XmlIgnoreAttribute()> _
        Public Property Note() As String

#End Region

#Region " Method "
        ''' <summary>
        ''' Builds a one-line, tag-shaped summary of the main fields. Values are inserted as they
        ''' are, and the color appears in Color.ToString form rather than the HTML form used in the
        ''' XML.
        ''' </summary>
        Public Overrides Function ToString() As String
            Dim Builder As New StringBuilder(String.Empty)
            Builder.Append("<Task ID = """)
            Builder.Append(Me.ID)
            Builder.Append(""" Ord = """)
            Builder.Append(Me.Order.ToString)
            Builder.Append(""" Subject = """)
            Builder.Append(Me.Subject)
            Builder.Append(""" StartDate = """)
            Builder.Append(Me.StartDate)
            Builder.Append(""" Duration = """)
            Builder.Append(Me.Duration.ToString)
            Builder.Append(""" EndDate = """)
            Builder.Append(Me.EndDate)
            Builder.Append(""" Color = """)
            Builder.Append(Me.TaskColor.ToString)
            Builder.Append(""" Type = """)
            Builder.Append(Me.TaskType)
            Builder.Append(""" Milestone = """)
            Builder.Append(Me.IsMilestone.ToString)
            Builder.Append(""" Progress = """)
            Builder.Append(Me.Progress.ToString & """/>")
            Return Builder.ToString
        End Function
        ''' <summary>
        ''' Compares only by Order, so List.Sort puts tasks in ascending Order. Tasks with equal
        ''' Order compare as equal, and the sort decides their relative position. The argument must
        ''' not be Nothing.
        ''' </summary>
        Public Function CompareTo(ByVal other As clsTASK) As Integer Implements IComparable(Of clsTASK).CompareTo
            If Me.Order = other.Order Then
                Return 0
            ElseIf Me.Order < other.Order Then
                Return -1
            Else
                Return 1
            End If
        End Function
#End Region

    End Class
#End Region

#Region " Resource "
    ''' <summary>
    ''' TotalCost and TotalDuration are XmlIgnore'd, so they are never saved and stay at 0 after
    ''' loading until code sets them.
    ''' </summary>
    <Serializable()> _
    <XmlRootAttribute("Resource")> _
    Public NotInheritable Class clsRESOURCE

#Region " Constructor "
        Public Sub New()
            ID = Guid.NewGuid.ToString.ToUpper
            Me.Code = String.Empty
            Me.Name = String.Empty
            Me.Email = String.Empty
            Me.Link = String.Empty
            Me.Manager = String.Empty
            ' This default color is not a named color, so it serializes as #0094FF.
            Me.ResourceColor = Color.FromArgb(0, 148, 255)
            Me.UnitCost = 0
            Me.TotalCost = 0
            Me.TotalDuration = 0
            ' Each new resource gets the picture from Resources2.GetGantt, and on load a stored
            ' Picture element replaces it.
            Me.Picture = Resources2.GetGantt()
            Me.Note = String.Empty
        End Sub
        Public Sub New(ByVal NM As String)
            Me.New()
            Me.Name = NM
        End Sub
        ''' <summary>
        ''' Chains through New(NM) and New(), so all defaults are in place before the name, color
        ''' and unit cost are set.
        ''' </summary>
        Public Sub New(ByVal NM As String, ByVal RC As Color, ByVal UC As Decimal)
            Me.New(NM)
            Me.ResourceColor = RC
            Me.UnitCost = UC
        End Sub
#End Region

#Region " Property "
        Public Property ID() As String
        Public Property Code() As String
        Public Property Name() As String
        Public Property Email() As String
        Public Property Link() As String
        Public Property Manager() As String
        <XmlIgnoreAttribute()> _
        Public Property ResourceColor() As Color
        <XmlElementAttribute("ResourceColor")> _
        Public Property ResourceColorXML() As String
            Get
                Return ColorTranslator.ToHtml(Me.ResourceColor)
            End Get
            Set(ByVal value As String)
                Me.ResourceColor = ColorTranslator.FromHtml(value)
            End Set
        End Property

        Public Property UnitCost() As Decimal
        <XmlIgnoreAttribute()> _
        Public Property TotalCost() As Decimal
        <XmlIgnoreAttribute()> _
        Public Property TotalDuration() As Integer

        ''' <summary>
        ''' Works like the config logo: the picture is saved as PNG text in a CDATA section and
        ''' rebuilt as an image on load.
        ''' </summary>
        <XmlElementAttribute("Picture")> _
        Public Property PictureCDATA() As XmlCDataSection
            Get
                Dim doc As New XmlDocument()
                Return doc.CreateCDataSection(GanttHelpers.ImageToBase64(Picture, Imaging.ImageFormat.Png))
            End Get
            Set(ByVal value As XmlCDataSection)
                Picture = GanttHelpers.Base64ToImage(value.Value)
            End Set
        End Property
        <XmlIgnoreAttribute()> _
        Public Property Picture() As Image

        <XmlElementAttribute("Note")> _
        Public Property NoteCDATA() As XmlCDataSection
            Get
                Dim doc As New XmlDocument()
                ' Uses the same UTF-8 and GanttHelpers encoding as the other notes, so Note must
                ' not be Nothing when the resource is saved.
                Return doc.CreateCDataSection(GanttHelpers.BytesToBase64(System.Text.Encoding.UTF8.GetBytes(Me.Note)))
            End Get
            Set(ByVal value As XmlCDataSection)
                Me.Note = System.Text.Encoding.UTF8.GetString(GanttHelpers.Base64ToBytes(value.Value))
            End Set
        End Property
        <XmlIgnoreAttribute()> _
        Public Property Note() As String

#End Region

#Region " Method "
        Public Sub Elaborate()

        End Sub
        Public Overrides Function ToString() As String
            Dim Builder As New StringBuilder(String.Empty)
            Builder.Append("<Resource ID = """)
            Builder.Append(Me.ID)
            Builder.Append(""" Name= """)
            Builder.Append(Me.Name)
            Builder.Append(""" Cost = """)
            Dim UC As Decimal = Me.UnitCost
            ' UnitCost is shown with exactly two decimals, so 12.5 becomes 12.50, using the
            ' current culture's decimal separator.
            Builder.Append(UC.ToString("0.00") & """/>")
            Return Builder.ToString
        End Function
#End Region

    End Class
#End Region

End Class
