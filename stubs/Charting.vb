' Stand-in for the chart control of System.Windows.Forms.DataVisualization (a renderer; the build
' that Mono ships throws NotImplementedException). It keeps the series and their points, turns Y
' values given as text into numbers (text that is no number throws), and paints each series'
' points as a line in the series' colour, scaled to the control. No axes or legend are drawn.
Imports System.Drawing

Namespace Global.System.Windows.Forms.DataVisualization.Charting

    Public Enum ChartHatchStyle
        None
        Cross
    End Enum

    Public Enum ChartDashStyle
        NotSet
        Solid
    End Enum

    Public Enum Docking
        Top
    End Enum

    Public Enum SeriesChartType
        Spline
    End Enum

    Public Class Chart
        Inherits Control
        Implements System.ComponentModel.ISupportInitialize

        Public Property BorderlineColor As Color
        Public ReadOnly Property ChartAreas As New List(Of ChartArea)
        Public ReadOnly Property Legends As New List(Of Legend)
        Public ReadOnly Property Series As New List(Of Series)

        Public Sub New()
            SetStyle(ControlStyles.SupportsTransparentBackColor Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw, True)
        End Sub

        ''' <summary>
        ''' Here this only repaints, while the real chart's ResetAutoValues also resets its
        ''' automatically calculated values, such as axis ranges.
        ''' </summary>
        Public Sub ResetAutoValues()
            Invalidate()
        End Sub

        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
        End Sub

        ''' <summary>
        ''' This stub draws each series as straight segments whatever its ChartType, and ignores
        ''' ChartAreas, Legends, the Axis settings and the LineTension attribute. The real chart
        ''' draws axes and a legend, and draws a Spline series as a curve.
        ''' </summary>
        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim values = Series.SelectMany(Function(s) s.Points.Select(Function(p) p.YValues(0))).ToList()
            If values.Count = 0 Then Exit Sub
            Dim low As Double = values.Min(), high As Double = values.Max()
            If high = low Then high = low + 1
            For Each line As Series In Series
                If line.Points.Count < 2 Then Continue For
                Dim corners(line.Points.Count - 1) As PointF
                For i As Integer = 0 To line.Points.Count - 1
                    corners(i) = New PointF(CSng(i * (Width - 1) / (line.Points.Count - 1)),
                                            CSng(Height * 0.05 + (high - line.Points(i).YValues(0)) * Height * 0.9 / (high - low)))
                Next
                Using pen As New Pen(line.Color, Math.Max(1, line.BorderWidth))
                    e.Graphics.DrawLines(pen, corners)
                End Using
            Next
        End Sub
    End Class

    Public Class ChartArea
        Public Property Name As String
        Public Property BackColor As Color
        Public Property BackHatchStyle As ChartHatchStyle
        Public Property BorderDashStyle As ChartDashStyle
        Public Property ShadowColor As Color
        Public ReadOnly Property AxisX As New Axis
        Public ReadOnly Property AxisY As New Axis
    End Class

    Public Class Axis
        Public Property LineColor As Color
        Public Property MaximumAutoSize As Single
        Public Property TitleForeColor As Color
        Public Property IsStartedFromZero As Boolean
    End Class

    Public Class Legend
        Public Property Name As String
        Public Property BackColor As Color
        Public Property Docking As Docking
    End Class

    Public Class Series
        Private ReadOnly _attributes As New Dictionary(Of String, String)

        Public Property Name As String
        Public Property BorderWidth As Integer = 1
        Public Property ChartArea As String
        Public Property ChartType As SeriesChartType
        Public Property Color As Color
        Public Property Legend As String
        Public Property YValuesPerPoint As Integer = 1
        Public ReadOnly Property Points As New DataPointCollection

        ''' <summary>The series' custom attributes by name, such as "LineTension".</summary>
        Default Public Property Item(ByVal name As String) As String
            Get
                Dim value As String = Nothing
                _attributes.TryGetValue(name, value)
                Return value
            End Get
            Set(ByVal value As String)
                _attributes(name) = value
            End Set
        End Property
    End Class

    Public Class DataPoint
        Public Property AxisLabel As String
        Public Property YValues As Double()
    End Class

    Public Class DataPointCollection
        Inherits ObjectModel.Collection(Of DataPoint)

        Public Function AddXY(ByVal xValue As Object, ByVal ParamArray yValue As Object()) As Integer
            Add(New DataPoint With {.AxisLabel = CStr(xValue), .YValues = yValue.Select(Function(y) CDbl(y)).ToArray()})
            Return Count - 1
        End Function

        Public Function AddY(ByVal ParamArray yValue As Object()) As Integer
            Add(New DataPoint With {.AxisLabel = "", .YValues = yValue.Select(Function(y) CDbl(y)).ToArray()})
            Return Count - 1
        End Function
    End Class

End Namespace
