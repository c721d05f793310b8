' Plain stand-in for the chart control (System.Windows.Forms.DataVisualization.Charting), whose Mono 6.8
' build throws NotImplementedException: the series, points, areas, legends and enums calvaTix sets.
Imports System.Collections.ObjectModel
Imports System.Drawing

Namespace System.Windows.Forms.DataVisualization.Charting

    Public Enum AxisType
        Primary
        Secondary
    End Enum

    Public Enum ChartDashStyle
        NotSet
        Dash
        DashDot
        DashDotDot
        Dot
        Solid
    End Enum

    Public Enum Docking
        Top
        Right
        Bottom
        Left
    End Enum

    Public Enum LightStyle
        None
        Simplistic
        Realistic
    End Enum

    ''' <summary>
    ''' Only part of the real chart-type list is declared; types such as Range, Radar or Candlestick
    ''' are missing here.
    ''' </summary>
    Public Enum SeriesChartType
        Point
        FastPoint
        Bubble
        Line
        Spline
        StepLine
        FastLine
        Bar
        StackedBar
        StackedBar100
        Column
        StackedColumn
        StackedColumn100
        Area
        SplineArea
        StackedArea
        StackedArea100
        Pie
        Doughnut
    End Enum

    Public Enum TextOrientation
        Auto
        Horizontal
        Rotated90
        Rotated270
        Stacked
    End Enum

    ''' <summary>A collection of chart elements that can also be read by name, and repaints its chart when it changes.</summary>
    Public Class NamedCollection(Of T As ChartElement)
        Inherits Collection(Of T)

        Friend Owner As Chart

        Default Public Overloads ReadOnly Property Item(name As String) As T
            Get
                For Each e In Me
                    If e.Name = name Then Return e
                Next
                Throw New ArgumentException("A chart element with the name '" & name & "' could not be found in the '" & GetType(T).Name & "' collection.")
            End Get
        End Property

        ''' <summary>
        ''' SetItem is not overridden, so replacing an item by index neither repaints nor sets
        ''' Owner, unlike the real collections.
        ''' </summary>
        Protected Overrides Sub InsertItem(index As Integer, item As T)
            item.Owner = Owner
            MyBase.InsertItem(index, item)
            Changed()
        End Sub

        Protected Overrides Sub RemoveItem(index As Integer)
            MyBase.RemoveItem(index)
            Changed()
        End Sub

        Protected Overrides Sub ClearItems()
            MyBase.ClearItems()
            Changed()
        End Sub

        Friend Sub Changed()
            If Owner IsNot Nothing Then Owner.Invalidate()
        End Sub
    End Class

    Public MustInherit Class ChartElement
        Friend Owner As Chart
        Public Property Name As String = ""
    End Class

    Public Class SeriesCollection
        Inherits NamedCollection(Of Series)

        Public Overloads Function Add(name As String) As Series
            Dim s As New Series(name)
            Add(s)
            Return s
        End Function
    End Class

    Public Class ChartAreaCollection
        Inherits NamedCollection(Of ChartArea)
    End Class

    Public Class LegendCollection
        Inherits NamedCollection(Of Legend)
    End Class

    Public Class Series
        Inherits ChartElement

        Public Sub New()
            Points = New DataPointCollection(Me)
        End Sub

        Public Sub New(name As String)
            Me.New()
            Me.Name = name
        End Sub

        Public ReadOnly Property Points As DataPointCollection
        Public Property ChartType As SeriesChartType = SeriesChartType.Column
        Public Property ChartArea As String = ""
        Public Property Legend As String = ""
        Public Property Color As Color = Color.Empty
        Public Property BorderColor As Color = Color.Empty
        Public Property BorderWidth As Integer = 1
        ''' <summary>
        ''' LabelAngle, YAxisType, ToolTip and BorderColor are stored, but the drawing never reads
        ''' them; the real chart honours them.
        ''' </summary>
        Public Property LabelAngle As Integer
        Public Property YAxisType As AxisType = AxisType.Primary
        Public Property ToolTip As String = ""
    End Class

    Public Class DataPoint
        Public Property XValue As Double
        Public Property YValues As Double() = New Double() {0}
        Public Property AxisLabel As String = ""
    End Class

    Public Class DataPointCollection
        Inherits Collection(Of DataPoint)

        Private ReadOnly _series As Series

        Friend Sub New(series As Series)
            _series = series
        End Sub

        ''' <summary>Adds a point; an X value that is not a number becomes the point's axis label.</summary>
        Public Function AddXY(xValue As Object, ParamArray yValue As Object()) As Integer
            Dim p As New DataPoint()
            Dim x As Double
            If xValue Is Nothing OrElse IsDBNull(xValue) Then
            ElseIf TypeOf xValue Is String OrElse Not Double.TryParse(Convert.ToString(xValue, Globalization.CultureInfo.InvariantCulture), Globalization.NumberStyles.Any, Globalization.CultureInfo.InvariantCulture, x) Then
                p.AxisLabel = Convert.ToString(xValue)
            Else
                p.XValue = x
            End If
            Dim ys As New List(Of Double)
            For Each y In yValue
                ys.Add(If(y Is Nothing OrElse IsDBNull(y), 0.0, Convert.ToDouble(y)))
            Next
            If ys.Count > 0 Then p.YValues = ys.ToArray()
            Add(p)
            Return Count - 1
        End Function

        ''' <summary>
        ''' Removing or replacing a point does not repaint here, unlike the real chart, which
        ''' redraws on any point change.
        ''' </summary>
        Protected Overrides Sub InsertItem(index As Integer, item As DataPoint)
            MyBase.InsertItem(index, item)
            Changed()
        End Sub

        Protected Overrides Sub ClearItems()
            MyBase.ClearItems()
            Changed()
        End Sub

        Private Sub Changed()
            If _series.Owner IsNot Nothing Then _series.Owner.Invalidate()
        End Sub
    End Class

    Public Class ChartArea
        Inherits ChartElement

        Public Sub New()
        End Sub

        Public Sub New(name As String)
            Me.Name = name
        End Sub

        ''' <summary>
        ''' Area3DStyle, CursorX and the area's colors are stored but never drawn; the real chart
        ''' uses them for 3D, selection and background.
        ''' </summary>
        Public ReadOnly Property AxisX As New Axis()
        Public ReadOnly Property AxisY As New Axis()
        Public ReadOnly Property Area3DStyle As New ChartArea3DStyle()
        Public ReadOnly Property CursorX As New Cursor()
        Public Property BackColor As Color = Color.Empty
        Public Property BorderColor As Color = Color.Empty
    End Class

    Public Class ChartArea3DStyle
        Public Property Inclination As Integer
        Public Property LightStyle As LightStyle
    End Class

    Public Class Cursor
        Public Property SelectionColor As Color
    End Class

    Public Class Axis
        Public Property Interval As Double
        Public Property Title As String = ""
        ''' <summary>NaN means automatic, as in the real axis.</summary>
        Public Property Minimum As Double = Double.NaN
        Public Property Maximum As Double = Double.NaN
        Public Property IsLabelAutoFit As Boolean = True
        Public Property TextOrientation As TextOrientation
        Public ReadOnly Property LabelStyle As New LabelStyle()
        Public ReadOnly Property MajorGrid As New Grid()
    End Class

    Public Class LabelStyle
        Public Property Angle As Integer
    End Class

    Public Class Grid
        Public Property Enabled As Boolean = True
        Public Property LineDashStyle As ChartDashStyle = ChartDashStyle.Solid
    End Class

    Public Class Legend
        Inherits ChartElement

        Public Property Alignment As StringAlignment
        Public Property BorderWidth As Integer = 1
        Public Property Docking As Docking = Docking.Right
    End Class

End Namespace
