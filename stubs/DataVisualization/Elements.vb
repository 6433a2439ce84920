' Stand-in for System.Windows.Forms.DataVisualization.Charting (Mono's assembly is an empty shell):
' the elements that the program's charts set. Style values are kept; the drawing uses few of them.

Namespace System.Windows.Forms.DataVisualization.Charting

    Public Enum AntiAliasingStyles
        None
        All
    End Enum

    Public Enum TextAntiAliasingQuality
        Normal
        High
    End Enum

    Public Enum ChartDashStyle
        NotSet
        Solid
    End Enum

    Public Enum SeriesChartType
        Column
        RangeBar
        Pie
    End Enum

    Public Enum ChartValueType
        Auto
        [String]
        [Date]
    End Enum

    Public Enum DateTimeIntervalType
        Auto
        Days
    End Enum

    Public Enum ChartHatchStyle
        None
        Percent25
    End Enum

    Public Enum Docking
        Top
        Bottom
    End Enum

    <Flags()>
    Public Enum LabelAutoFitStyles
        None = 0
        StaggeredLabels = 4
        LabelsAngleStep30 = 32
        WordWrap = 128
    End Enum

    Public Enum ChartImageAlignmentStyle
        TopLeft
        Center
    End Enum

    Public Enum ChartImageWrapMode
        Tile
        Unscaled
    End Enum

    Public Enum ChartElementType
        [Nothing]
        DataPoint
        LegendItem
    End Enum

    ''' <summary>An element that its collection finds by name.</summary>
    Public MustInherit Class ChartNamedElement
        Public Property Name As String = String.Empty
    End Class

    ''' <summary>Elements by index and by name.</summary>
    Public Class NamedCollection(Of T As ChartNamedElement)
        Inherits Collection(Of T)

        Default Public Overloads ReadOnly Property Item(ByVal name As String) As T
            Get
                For Each element As T In Me
                    If element.Name = name Then Return element
                Next
                Throw New ArgumentException("No chart element is named " & name)
            End Get
        End Property
    End Class

    Public Class ChartArea
        Inherits ChartNamedElement
        Public ReadOnly Property AxisX As New Axis
        Public ReadOnly Property AxisY As New Axis
        Public ReadOnly Property AxisX2 As New Axis
        Public ReadOnly Property AxisY2 As New Axis
        Public ReadOnly Property Area3DStyle As New ChartArea3DStyle
        Public Property AlignWithChartArea As String = String.Empty
        Public Property BackColor As Color
        Public Property BackSecondaryColor As Color
        Public Property BorderColor As Color
        Public Property BorderDashStyle As ChartDashStyle
        Public Property BackImageAlignment As ChartImageAlignmentStyle
        Public Property BackImageTransparentColor As Color
        Public Property BackImageWrapMode As ChartImageWrapMode
        Public Property IsSameFontSizeForAllAxes As Boolean
        Public Property ShadowColor As Color
    End Class

    Public Class ChartArea3DStyle
        Public Property Inclination As Integer
        Public Property IsClustered As Boolean
        Public Property IsRightAngleAxes As Boolean
        Public Property Perspective As Integer
        Public Property Rotation As Integer
        Public Property WallWidth As Integer
    End Class

    Public Class Axis
        ''' <summary>NaN leaves the scale to the data's range.</summary>
        Public Property Minimum As Double = Double.NaN
        Public Property Maximum As Double = Double.NaN
        ''' <summary>On a bar chart, True puts the smallest X value in the top row.</summary>
        Public Property IsReversed As Boolean
        Public Property Interval As Double
        Public Property IntervalType As DateTimeIntervalType
        Public Property IsLabelAutoFit As Boolean = True
        Public Property LabelAutoFitStyle As LabelAutoFitStyles
        Public Property IsMarginVisible As Boolean = True
        Public Property IsStartedFromZero As Boolean = True
        Public Property LineColor As Color
        Public Property LineWidth As Integer = 1
        Public Property TitleFont As Font
        Public Property TitleForeColor As Color
        Public ReadOnly Property LabelStyle As New LabelStyle
        Public ReadOnly Property MajorGrid As New Grid
        ''' <summary>
        ''' MinorGrid starts with Enabled True here, as MajorGrid does, while the library's minor
        ''' grid is disabled until it is switched on.
        ''' </summary>
        Public ReadOnly Property MinorGrid As New Grid
        Public ReadOnly Property StripLines As New Collection(Of StripLine)
    End Class

    Public Class LabelStyle
        Public Property Font As Font
        Public Property Format As String = String.Empty
        Public Property IsEndLabelVisible As Boolean = True
    End Class

    Public Class Grid
        Public Property Enabled As Boolean = True
        Public Property Interval As Double
        Public Property IntervalType As DateTimeIntervalType
        Public Property LineColor As Color
    End Class

    ''' <summary>A band across the Y axis, from IntervalOffset over StripWidth.</summary>
    Public Class StripLine
        Public Property BackColor As Color
        Public Property Font As Font
        Public Property IntervalOffset As Double
        Public Property StripWidth As Double
        Public Property Text As String = String.Empty
    End Class

    Public Class Title
        Inherits ChartNamedElement
        Public Property Text As String = String.Empty
        Public Property Font As Font
        Public Property ForeColor As Color = Color.Black
        Public Property Alignment As ContentAlignment
        Public Property Docking As Docking
        Public Property DockedToChartArea As String = String.Empty
    End Class

    Public Class Legend
        Inherits ChartNamedElement
        Public Property BackColor As Color
        Public Property Enabled As Boolean = True
        Public Property Font As Font
        Public Property IsTextAutoFit As Boolean = True
    End Class

    Public Class Series
        Inherits ChartNamedElement

        Private ReadOnly customValues As New Dictionary(Of String, String)

        Public Property ChartArea As String = String.Empty
        Public Property ChartType As SeriesChartType
        Public Property Color As Color
        Public Property BorderColor As Color
        Public Property BorderWidth As Integer = 1
        Public Property Font As Font
        ''' <summary>Accepted whether or not a legend of that name exists.</summary>
        Public Property Legend As String = String.Empty
        Public Property YValuesPerPoint As Integer = 1
        Public Property XValueType As ChartValueType
        Public Property YValueType As ChartValueType
        Public Property IsValueShownAsLabel As Boolean
        Public Property LabelFormat As String = String.Empty
        Public Property CustomProperties As String = String.Empty
        Public ReadOnly Property Points As New DataPointCollection

        ''' <summary>A custom property by name.</summary>
        Default Public Property Item(ByVal name As String) As String
            Get
                Dim value As String = Nothing
                Return If(customValues.TryGetValue(name, value), value, String.Empty)
            End Get
            Set(ByVal value As String)
                customValues(name) = value
            End Set
        End Property
    End Class

    Public Class DataPoint
        Public Property XValue As Double
        Public Property YValues As Double() = {0.0R}
        Public Property AxisLabel As String = String.Empty
        Public Property Label As String = String.Empty
        Public Property ToolTip As String = String.Empty
        Public Property Tag As Object
        Public Property Color As Color
        Public Property BorderColor As Color
        Public Property BorderWidth As Integer = 1
        Public Property BackSecondaryColor As Color
        Public Property BackHatchStyle As ChartHatchStyle

        Public Sub New()
        End Sub

        Public Sub New(ByVal xValue As Double, ByVal yValue As Double)
            Me.XValue = xValue
            Me.YValues = {yValue}
        End Sub

        Public Sub SetValueXY(ByVal xValue As Object, ParamArray yValue() As Object)
            Me.XValue = Convert.ToDouble(xValue)
            Me.YValues = yValue.Select(Function(v) Convert.ToDouble(v)).ToArray()
        End Sub
    End Class

    Public Class DataPointCollection
        Inherits Collection(Of DataPoint)

        ''' <summary>
        ''' A text X value becomes the point's axis label, and its X is its position from 1.
        ''' </summary>
        Public Function AddXY(ByVal xValue As Object, ParamArray yValue() As Object) As Integer
            Dim point As New DataPoint()
            If TypeOf xValue Is String Then
                point.AxisLabel = CStr(xValue)
                point.XValue = Count + 1
            Else
                point.XValue = Convert.ToDouble(xValue)
            End If
            point.YValues = yValue.Select(Function(v) Convert.ToDouble(v)).ToArray()
            Add(point)
            Return Count - 1
        End Function
    End Class

    Public Class HitTestResult
        Public Property ChartElementType As ChartElementType = ChartElementType.Nothing
        Public Property PointIndex As Integer = -1
    End Class

    Public Class ToolTipEventArgs
        Inherits EventArgs

        Public Sub New(ByVal x As Integer, ByVal y As Integer, ByVal result As HitTestResult)
            Me.X = x
            Me.Y = y
            Me.HitTestResult = result
        End Sub

        Public ReadOnly Property X As Integer
        Public ReadOnly Property Y As Integer
        Public ReadOnly Property HitTestResult As HitTestResult
        Public Property Text As String = String.Empty
    End Class

    ''' <summary>An annotation that the user places on the chart with the mouse.</summary>
    Public MustInherit Class Annotation
        Inherits ChartNamedElement

        Friend Owner As Chart

        Public Sub BeginPlacement()
            If Owner IsNot Nothing Then Owner.StartPlacement(Me)
        End Sub

        Public Sub EndPlacement()
            If Owner IsNot Nothing Then Owner.StopPlacement(Me)
        End Sub

        Friend MustOverride Sub StartPath(ByVal pt As Point)
        Friend MustOverride Sub ExtendPath(ByVal pt As Point)
        Friend MustOverride Sub Draw(ByVal g As Graphics)
    End Class

    ''' <summary>A line through the points that the mouse drag passed.</summary>
    Public Class PolylineAnnotation
        Inherits Annotation

        Private ReadOnly path As New List(Of Point)

        Public Property LineColor As Color = Color.Black
        Public Property LineWidth As Integer = 1
        Public Property ShadowOffset As Integer
        Public Property AllowPathEditing As Boolean
        Public Property AllowSelecting As Boolean
        Public Property AllowMoving As Boolean
        Public Property IsFreeDrawPlacement As Boolean

        Friend Overrides Sub StartPath(ByVal pt As Point)
            path.Clear()
            path.Add(pt)
        End Sub

        Friend Overrides Sub ExtendPath(ByVal pt As Point)
            path.Add(pt)
        End Sub

        Friend Overrides Sub Draw(ByVal g As Graphics)
            If path.Count < 2 Then Return
            Using linePen As New Pen(LineColor, LineWidth)
                g.DrawLines(linePen, path.ToArray())
            End Using
        End Sub
    End Class

    Public Class AnnotationCollection
        Inherits Collection(Of Annotation)

        Private ReadOnly chartOwner As Chart

        Friend Sub New(ByVal owner As Chart)
            chartOwner = owner
        End Sub

        Protected Overrides Sub InsertItem(ByVal index As Integer, ByVal item As Annotation)
            item.Owner = chartOwner
            MyBase.InsertItem(index, item)
        End Sub

        Protected Overrides Sub ClearItems()
            For Each item As Annotation In Me
                item.EndPlacement()
            Next
            MyBase.ClearItems()
            chartOwner.Invalidate()
        End Sub
    End Class

End Namespace
