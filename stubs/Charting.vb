' Stand-in for System.Windows.Forms.DataVisualization.Charting: Mono's assembly of that name throws
' from Chart.BeginInit, and no served package holds a working one. It keeps what the program puts
' into it (chart areas, series and their points, found by name and by index) and draws each series
' as a plain polyline in its chart area's inner plot rectangle: x across the data, y between the
' axis Minimum and Maximum where set and across the data otherwise. No labels, legends, ticks or
' grids.
Imports System.ComponentModel
Imports System.Collections.ObjectModel

Namespace System.Windows.Forms.DataVisualization.Charting

    ''' <summary>
    ''' Real ChartNamedElementCollection name lookup: the library throws ArgumentException for an
    ''' unknown name, while this stub throws InvalidOperationException from First.
    ''' </summary>
    Public Enum SeriesChartType
        Line
        FastLine
    End Enum

    Public Enum ChartDashStyle
        Dash
    End Enum

    Public Enum ChartColorPalette
        EarthTones
    End Enum

    Public Class Chart
        Inherits Control
        Implements ISupportInitialize

        ' A series with no colour of its own takes one of these by its place, so overlaid laps differ.
        Private Shared ReadOnly SeriesColors As Color() = {Color.SteelBlue, Color.DarkOrange, Color.SeaGreen, Color.Crimson, Color.MediumPurple, Color.Sienna}

        Public ReadOnly Property Series As SeriesCollection
        Public ReadOnly Property ChartAreas As ChartNamedElementCollection(Of ChartArea)
        Public ReadOnly Property Legends As New Collection(Of Legend)
        ''' <summary>
        ''' Palette is only stored here. A series with no colour of its own is drawn from
        ''' SeriesColors by its index, unlike the library, which takes such colours from the chosen
        ''' palette.
        ''' </summary>
        Public Property Palette As ChartColorPalette

        Public Sub New()
            Series = New SeriesCollection(Me)
            ChartAreas = New ChartNamedElementCollection(Of ChartArea)(Me)
            DoubleBuffered = True
            BackColor = Color.White
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            For Each area As ChartArea In ChartAreas
                Dim inArea = Series.Where(Function(s) ReferenceEquals(AreaOf(s), area) AndAlso s.Points.Count > 0).ToList()
                If inArea.Count = 0 Then Continue For
                Dim plot = PlotRectangle(area)
                Dim xs = inArea.SelectMany(Function(s) s.Points).Select(Function(p) p.XValue).ToList()
                Dim ys = inArea.SelectMany(Function(s) s.Points).Select(Function(p) p.YValues(0)).Where(Function(v) Not Double.IsNaN(v)).ToList()
                If ys.Count = 0 Then Continue For
                Dim xMin = xs.Min()
                Dim xMax = xs.Max()
                Dim yMin = If(Double.IsNaN(area.AxisY.Minimum), ys.Min(), area.AxisY.Minimum)
                Dim yMax = If(Double.IsNaN(area.AxisY.Maximum), ys.Max(), area.AxisY.Maximum)
                If xMax = xMin Then xMax = xMin + 1
                If yMax = yMin Then yMax = yMin + 1
                e.Graphics.SetClip(plot)
                For Each s In inArea
                    Using pen As New Pen(If(s.Color.IsEmpty, SeriesColors(Series.IndexOf(s) Mod SeriesColors.Length), s.Color), Math.Max(1, s.BorderWidth))
                        Dim line As New List(Of PointF)
                        For Each p In s.Points
                            Dim y = p.YValues(0)
                            If Double.IsNaN(y) Then
                                DrawLine(e.Graphics, pen, line)
                                Continue For
                            End If
                            Dim fy = (y - yMin) / (yMax - yMin)
                            If area.AxisY.IsReversed Then fy = 1 - fy
                            line.Add(New PointF(CSng(plot.Left + (p.XValue - xMin) / (xMax - xMin) * plot.Width),
                                                CSng(plot.Bottom - fy * plot.Height)))
                        Next
                        DrawLine(e.Graphics, pen, line)
                    End Using
                Next
                e.Graphics.ResetClip()
            Next
        End Sub

        Private Shared Sub DrawLine(g As Graphics, pen As Pen, line As List(Of PointF))
            If line.Count > 1 Then g.DrawLines(pen, line.ToArray())
            line.Clear()
        End Sub

        Private Function AreaOf(s As Series) As ChartArea
            Dim found = ChartAreas.FirstOrDefault(Function(a) a.Name = s.ChartArea)
            Return If(found, ChartAreas(0))
        End Function

        Private Function PlotRectangle(area As ChartArea) As RectangleF
            Dim outer As New RectangleF(0, 0, ClientSize.Width, ClientSize.Height)
            Return area.InnerPlotPosition.Within(area.Position.Within(outer))
        End Function
    End Class

    Public Class ChartNamedElement
        Public Property Name As String = ""
    End Class

    ''' <summary>
    ''' Elements found by index or by name; adding or clearing repaints the chart.
    ''' </summary>
    Public Class ChartNamedElementCollection(Of T As {ChartNamedElement, New})
        Inherits Collection(Of T)
        Protected ReadOnly owner As Chart

        Friend Sub New(pOwner As Chart)
            owner = pOwner
        End Sub

        Default Public Overloads ReadOnly Property Item(name As String) As T
            Get
                ' A name that matches no element throws InvalidOperationException from First in
                ' this stub, unlike the library, which throws ArgumentException.
                Return Items.First(Function(element) element.Name = name)
            End Get
        End Property

        Public Overloads Function Add(name As String) As T
            Dim element As New T With {.Name = name}
            Add(element)
            Return element
        End Function

        Protected Overrides Sub InsertItem(index As Integer, item As T)
            MyBase.InsertItem(index, item)
            owner.Invalidate()
        End Sub

        Protected Overrides Sub ClearItems()
            MyBase.ClearItems()
            owner.Invalidate()
        End Sub
    End Class

    Public Class SeriesCollection
        Inherits ChartNamedElementCollection(Of Series)

        Friend Sub New(pOwner As Chart)
            MyBase.New(pOwner)
        End Sub

        Protected Overrides Sub InsertItem(index As Integer, item As Series)
            item.Points.Owner = owner
            MyBase.InsertItem(index, item)
        End Sub
    End Class

    Public Class ChartArea
        Inherits ChartNamedElement
        Public ReadOnly Property AxisX As New Axis
        Public ReadOnly Property AxisY As New Axis
        Public ReadOnly Property Position As New ElementPosition
        Public ReadOnly Property InnerPlotPosition As New ElementPosition
    End Class

    ''' <summary>
    ''' A rectangle in percent of its container; Auto means the whole container.
    ''' </summary>
    Public Class ElementPosition
        Public Property Auto As Boolean = True
        ''' <summary>
        ''' Setting X, Y, Width or Height leaves Auto as it is in this stub, so Within keeps
        ''' returning the whole container until Auto is cleared; in the library, setting any of them
        ''' turns Auto off.
        ''' </summary>
        Public Property X As Single
        Public Property Y As Single
        Public Property Width As Single
        Public Property Height As Single

        Friend Function Within(outer As RectangleF) As RectangleF
            If Auto Then Return outer
            Return New RectangleF(outer.Left + outer.Width * X / 100, outer.Top + outer.Height * Y / 100,
                                  outer.Width * Width / 100, outer.Height * Height / 100)
        End Function
    End Class

    Public Class Axis
        Public Property Minimum As Double = Double.NaN
        Public Property Maximum As Double = Double.NaN
        Public Property Interval As Double
        Public Property Crossing As Double
        Public Property IsReversed As Boolean
        Public Property LineColor As Color
        Public ReadOnly Property MajorGrid As New Grid
        ''' <summary>
        ''' MinorGrid starts enabled in this stub, unlike the library, where the minor grid is off
        ''' until enabled.
        ''' </summary>
        Public ReadOnly Property MinorGrid As New Grid
        Public ReadOnly Property MajorTickMark As New Grid
        Public ReadOnly Property LabelStyle As New LabelStyle
    End Class

    Public Class Grid
        Public Property Enabled As Boolean = True
        Public Property Interval As Double
        Public Property LineColor As Color
        Public Property LineDashStyle As ChartDashStyle
    End Class

    Public Class LabelStyle
        Public Property Enabled As Boolean = True
        Public Property Format As String = ""
    End Class

    Public Class Legend
        Inherits ChartNamedElement
        Public Property Enabled As Boolean = True
    End Class

    Public Class Series
        Inherits ChartNamedElement
        Public Property ChartArea As String = ""
        Public Property Legend As String = ""
        Public Property LegendText As String = ""
        Public Property ChartType As SeriesChartType
        Public Property Color As Color
        Public Property BorderWidth As Integer = 1
        Public ReadOnly Property Points As New DataPointCollection
    End Class

    Public Class DataPointCollection
        Inherits Collection(Of DataPoint)
        Friend Property Owner As Chart

        ''' <summary>
        ''' AddXY here is a Sub taking one Y value; the library's AddXY takes any number of Y values
        ''' and returns the new point's index.
        ''' </summary>
        Public Sub AddXY(xValue As Double, yValue As Double)
            Add(New DataPoint With {.XValue = xValue, .YValues = {yValue}})
            Owner?.Invalidate()
        End Sub
    End Class

    Public Class DataPoint
        Public Property XValue As Double
        Public Property YValues As Double()
    End Class

End Namespace
