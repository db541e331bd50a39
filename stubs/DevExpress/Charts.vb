' Stand-in for the DevExpress XtraCharts types that the member-report designers use. Not the real DevExpress
' chart library: it holds series, points, views, diagram and legend settings; the report renderer
' (Render.vb) draws a chart plainly as bars of its series' points.
Imports System.ComponentModel
Imports DevExpress.Utils

Namespace DevExpress.XtraCharts
    Public Class SeriesPoint
        Public Property Argument As String
        Public Property Values As Double()
        Public Property Color As Color = Color.Empty
        Public Sub New(argument As Object, ParamArray values() As Object)
            Me.Argument = Convert.ToString(argument, Globalization.CultureInfo.InvariantCulture)
            Me.Values = values.Select(Function(v) Convert.ToDouble(v)).ToArray()
        End Sub
        Friend ReadOnly Property Value As Double
            Get
                Return If(Values IsNot Nothing AndAlso Values.Length > 0, Values(0), 0.0)
            End Get
        End Property
    End Class

    Public Class SeriesPointCollection
        Inherits List(Of SeriesPoint)
    End Class

    Public Class SeriesViewBase
        Implements ISupportInitialize
        Public Property Color As Color = Color.Empty
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class MarkerOptions
        Public Property Size As Integer = 10
    End Class

    Public Class LineSeriesView
        Inherits SeriesViewBase
        Public ReadOnly Property LineMarkerOptions As New MarkerOptions
        Public Property MarkerVisibility As DefaultBoolean = DefaultBoolean.Default
    End Class

    Public Class RadarLineSeriesView
        Inherits LineSeriesView
    End Class

    Public Class SideBySideBarSeriesView
        Inherits SeriesViewBase
        Public Property BarWidth As Double = 0.6
    End Class

    Public Class Series
        Implements ISupportInitialize
        Public Property Name As String = ""
        Public Property LabelsVisibility As DefaultBoolean = DefaultBoolean.Default
        Public Property View As SeriesViewBase
        Public ReadOnly Property Points As New SeriesPointCollection
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class SeriesCollection
        Inherits List(Of Series)
    End Class

    Public Class AxisRange
        Public Property Auto As Boolean = True
        Public Property AutoSideMargins As Boolean = True
        Public Property SideMarginsValue As Double
        Public Property MinValueSerializable As String = ""
        Public Property MaxValueSerializable As String = ""
    End Class

    Public Class Tickmarks
        Public Property Visible As Boolean = True
        Public Property MinorVisible As Boolean = True
    End Class

    Public Class GridLines
        Public Property Color As Color = Color.Empty
    End Class

    Public Class Axis
        Public Property Visibility As DefaultBoolean = DefaultBoolean.Default
        Public Property VisibleInPanesSerializable As String = ""
        Public ReadOnly Property Tickmarks As New Tickmarks
        Public ReadOnly Property GridLines As New GridLines
        Public ReadOnly Property WholeRange As New AxisRange
        Public ReadOnly Property VisualRange As New AxisRange
    End Class

    Public Class XYDiagramPane
        Public Property BackColor As Color = Color.Empty
        Public Property EnableAxisXScrolling As DefaultBoolean = DefaultBoolean.Default
        Public Property EnableAxisXZooming As DefaultBoolean = DefaultBoolean.Default
        Public Property EnableAxisYScrolling As DefaultBoolean = DefaultBoolean.Default
        Public Property EnableAxisYZooming As DefaultBoolean = DefaultBoolean.Default
    End Class

    Public Enum RadarDiagramDrawingStyle
        Circle = 0
        Polygon = 1
    End Enum

    Public Enum RadarDiagramRotationDirection
        Counterclockwise = 0
        Clockwise = 1
    End Enum

    Public Class Diagram
        Implements ISupportInitialize
        Public ReadOnly Property AxisY As New Axis
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class RadarDiagram
        Inherits Diagram
        Public Property DrawingStyle As RadarDiagramDrawingStyle = RadarDiagramDrawingStyle.Circle
        Public Property RotationDirection As RadarDiagramRotationDirection = RadarDiagramRotationDirection.Clockwise
    End Class

    Public Class XYDiagram
        Inherits Diagram
        Public ReadOnly Property AxisX As New Axis
        Public ReadOnly Property DefaultPane As New XYDiagramPane
    End Class

    Public Enum LegendAlignmentHorizontal
        LeftOutside = 0
        Left = 1
        Center = 2
        Right = 3
        RightOutside = 4
    End Enum

    Public Enum LegendAlignmentVertical
        TopOutside = 0
        Top = 1
        Center = 2
        Bottom = 3
        BottomOutside = 4
    End Enum

    Public Enum LegendDirection
        TopToBottom = 0
        BottomToTop = 1
        LeftToRight = 2
        RightToLeft = 3
    End Enum

    Public Class LegendBorder
        Public Property Visibility As DefaultBoolean = DefaultBoolean.Default
    End Class

    Public Class Legend
        Public Property Visibility As DefaultBoolean = DefaultBoolean.Default
        Public Property AlignmentHorizontal As LegendAlignmentHorizontal = LegendAlignmentHorizontal.RightOutside
        Public Property AlignmentVertical As LegendAlignmentVertical = LegendAlignmentVertical.Top
        Public Property Direction As LegendDirection = LegendDirection.TopToBottom
        Public Property MarkerSize As Size = New Size(12, 12)
        Public ReadOnly Property Border As New LegendBorder
    End Class
End Namespace
