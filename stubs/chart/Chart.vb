' Stand-in for System.Windows.Forms.DataVisualization.Charting. Mono's assembly of that name is a
' skeleton (ChartAreas is Nothing, BeginInit throws), so a form holding a Chart cannot open under
' Mono. This library has the same namespace and type names, with only the members the OSTRICH
' plug-in (002) calls. It keeps what it is given and draws it plainly: columns, lines and error
' bars over the point index, each series on its axis (AxisY, or AxisY2 for a secondary series),
' the chart's Text as title and one legend line per series.
Imports System.ComponentModel
Imports System.Drawing

Namespace System.Windows.Forms.DataVisualization.Charting
    Public Enum SeriesChartType
        Column
        ErrorBar
        Line
    End Enum
    Public Enum AxisType
        Primary
        Secondary
    End Enum
    Public Enum PointSortOrder
        Ascending
        Descending
    End Enum
    Public Enum Docking
        Top
        Right
        Bottom
        Left
    End Enum

    Public Class Grid
        Public Property Interval As Double
    End Class
    Public Class TickMark
        Public Property Enabled As Boolean
        Public Property Interval As Double
    End Class
    Public Class Axis
        Public Property Interval As Double
        Public Property Minimum As Double = Double.NaN
        Public Property Maximum As Double = Double.NaN
        Public Property Title As String = ""
        Public Property Crossing As Double
        Public ReadOnly Property MajorGrid As New Grid
        Public ReadOnly Property MinorTickMark As New TickMark
    End Class
    Public Class ChartArea
        Public Property Name As String = ""
        Public ReadOnly Property AxisX As New Axis
        Public ReadOnly Property AxisY As New Axis
        Public ReadOnly Property AxisY2 As New Axis
    End Class
    Public Class Legend
        Public Property Name As String = ""
        Public Property DockedToChartArea As String = ""
        Public Property Docking As Docking = Docking.Right
        Public Property IsDockedInsideChartArea As Boolean = True
    End Class

    Public Class DataPoint
        Public Property XValue As Object
        Public Property YValues As Double()
    End Class
    Public Class DataPointCollection
        Inherits List(Of DataPoint)
        Public Function AddXY(ByVal XValue As Object, ByVal ParamArray YValue() As Object) As Integer
            Add(New DataPoint With {.XValue = XValue, .YValues = YValue.Select(Function(Y) Convert.ToDouble(Y)).ToArray})
            Return Count - 1
        End Function
    End Class
    Public Class Series
        Private ReadOnly _Properties As New Dictionary(Of String, String)
        Public Property Name As String = ""
        Public Property ChartType As SeriesChartType = SeriesChartType.Column
        Public Property LegendText As String = ""
        Public Property YAxisType As AxisType = AxisType.Primary
        Public ReadOnly Property Points As New DataPointCollection
        ''' <summary>Custom properties such as "ErrorBarCenterMarkerStyle", kept as given.</summary>
        Default Public Property Item(ByVal Name As String) As String
            Get
                Return If(_Properties.ContainsKey(Name), _Properties(Name), "")
            End Get
            Set(ByVal Value As String)
                _Properties(Name) = Value
            End Set
        End Property
    End Class
    Public Class SeriesCollection
        Inherits List(Of Series)
        Private ReadOnly _Chart As Chart
        Public Sub New(ByVal Chart As Chart)
            _Chart = Chart
        End Sub
        ''' <summary>
        ''' This stub accepts a name that is already in use and adds a second series with it; the
        ''' real SeriesCollection throws an ArgumentException for a duplicate name.
        ''' </summary>
        Public Overloads Function Add(ByVal Name As String) As Series
            Dim Item As New Series With {.Name = Name}
            Add(Item)
            _Chart.Invalidate()
            Return Item
        End Function
        ''' <summary>
        ''' A name that matches no series gives Nothing in this stub, because List.Find is used; the
        ''' real SeriesCollection throws an ArgumentException instead.
        ''' </summary>
        Default Public Overloads ReadOnly Property Item(ByVal Name As String) As Series
            Get
                Return Find(Function(S) S.Name = Name)
            End Get
        End Property
    End Class
    Public Class DataManipulator
        Private ReadOnly _Chart As Chart
        Public Sub New(ByVal Chart As Chart)
            _Chart = Chart
        End Sub
        ''' <summary>Sorts the first named series by its first Y value and the others in step.</summary>
        Public Sub Sort(ByVal Order As PointSortOrder, ByVal SeriesName As String)
            Dim Names() As String = SeriesName.Split(","c)
            Dim First As Series = _Chart.Series(Names(0).Trim)
            Dim Index = Enumerable.Range(0, First.Points.Count).OrderBy(Function(I) First.Points(I).YValues(0)).ToList
            If Order = PointSortOrder.Descending Then Index.Reverse()
            For Each Name As String In Names
                Dim Points As DataPointCollection = _Chart.Series(Name.Trim).Points
                Dim Sorted = Index.Where(Function(I) I < Points.Count).Select(Function(I) Points(I)).ToList
                Points.Clear()
                Points.AddRange(Sorted)
            Next
            _Chart.Invalidate()
        End Sub
    End Class

    Public Class Chart
        Inherits Control
        Implements ISupportInitialize
        Public ReadOnly Property ChartAreas As New List(Of ChartArea)
        Public ReadOnly Property Legends As New List(Of Legend)
        Public ReadOnly Property Series As SeriesCollection
        Public ReadOnly Property DataManipulator As DataManipulator

        Public Sub New()
            Series = New SeriesCollection(Me)
            DataManipulator = New DataManipulator(Me)
            BackColor = Color.White
            DoubleBuffered = True
        End Sub
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

        Protected Overrides Sub OnResize(ByVal e As EventArgs)
            MyBase.OnResize(e)
            Invalidate()
        End Sub

        ''' <summary>
        ''' Only the title, the plot frame, the legend lines and the points are drawn here. Axis
        ''' titles, intervals, crossing, major grids, minor tick marks and legend docking are stored
        ''' but ignored, unlike the real Chart, which draws them.
        ''' </summary>
        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim G As Graphics = e.Graphics
            Dim Colors() As Color = {Color.SteelBlue, Color.DarkOrange, Color.SeaGreen, Color.Firebrick}
            G.DrawString(Text, Font, Brushes.Black, 4, 4)
            Dim Plot As New Rectangle(40, 24, Math.Max(Width - 80, 10), Math.Max(Height - 48 - 16 * Series.Count, 10))
            G.DrawRectangle(Pens.Gray, Plot)
            Dim Count As Integer = If(Series.Count > 0, Series.Max(Function(S) S.Points.Count), 0)
            For Index As Integer = 0 To Series.Count - 1
                Dim S As Series = Series(Index)
                Dim Pen As New Pen(Colors(Index Mod Colors.Length), 2)
                G.DrawString(If(S.LegendText.Length > 0, S.LegendText, S.Name), Font, New SolidBrush(Pen.Color), 40, Plot.Bottom + 20 + 16 * Index)
                Dim Values = S.Points.SelectMany(Function(P) P.YValues).Where(Function(V) Not Double.IsNaN(V) AndAlso Not Double.IsInfinity(V)).ToList
                If Values.Count = 0 Then Continue For
                Dim Axis As Axis = If(ChartAreas.Count = 0, New Axis, If(S.YAxisType = AxisType.Secondary, ChartAreas(0).AxisY2, ChartAreas(0).AxisY))
                Dim Low As Double = If(Double.IsNaN(Axis.Minimum), Math.Min(0, Values.Min), Axis.Minimum)
                Dim High As Double = If(Double.IsNaN(Axis.Maximum), Values.Max, Axis.Maximum)
                If High <= Low Then High = Low + 1
                Dim X = Function(I As Integer) CSng(Plot.Left + (I + 0.5) * Plot.Width / Count)
                Dim Y = Function(V As Double) CSng(Plot.Bottom - (Math.Max(Low, Math.Min(High, V)) - Low) * Plot.Height / (High - Low))
                Dim Last As PointF = PointF.Empty
                For I As Integer = 0 To S.Points.Count - 1
                    Dim V() As Double = S.Points(I).YValues
                    If V.Length = 0 OrElse Double.IsNaN(V(0)) OrElse Double.IsInfinity(V(0)) Then Continue For
                    If Index = 0 Then G.DrawString(Convert.ToString(S.Points(I).XValue), Font, Brushes.Black, X(I) - 8, Plot.Bottom + 2)
                    Select Case S.ChartType
                        Case SeriesChartType.Column
                            G.FillRectangle(New SolidBrush(Pen.Color), X(I) - CSng(Plot.Width / Count / 4), Y(V(0)), CSng(Plot.Width / Count / 2), Math.Max(Y(Low) - Y(V(0)), 1.0F))
                        Case SeriesChartType.Line
                            If I > 0 AndAlso Not Last.IsEmpty Then G.DrawLine(Pen, Last, New PointF(X(I), Y(V(0))))
                            Last = New PointF(X(I), Y(V(0)))
                        Case SeriesChartType.ErrorBar
                            If V.Length > 2 Then G.DrawLine(Pen, X(I), Y(V(1)), X(I), Y(V(2)))
                            G.DrawEllipse(Pen, X(I) - 4, Y(V(0)) - 4, 8, 8)
                    End Select
                Next
            Next
        End Sub
    End Class
End Namespace
