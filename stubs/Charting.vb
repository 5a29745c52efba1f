' Stand-in for the chart control of System.Windows.Forms.DataVisualization, whose Mono build
' throws NotImplementedException. It holds only the members that Form1.Designer.vb and ChartMod
' use, and paints each series as a line through its points, with axes scaled to the data and a
' legend of the series' names.
Imports System.Collections.ObjectModel
Imports System.ComponentModel

Namespace Global.System.Windows.Forms.DataVisualization.Charting

    Public Class Chart
        Inherits Control
        Implements ISupportInitialize

        Const plotLeft As Integer = 50
        Const plotTop As Integer = 10
        Const plotBottom As Integer = 25
        Const legendWidth As Integer = 150
        Private Shared ReadOnly lineColors() As Color = {Color.RoyalBlue, Color.OrangeRed, Color.SeaGreen}

        Public ReadOnly Property ChartAreas As New Collection(Of ChartArea)
        Public ReadOnly Property Legends As New Collection(Of Legend)
        Public ReadOnly Property Series As SeriesCollection

        Public Sub New()
            Series = New SeriesCollection(Me)
            BackColor = Color.White
            DoubleBuffered = True
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            ' Every series is plotted as a line in one shared plot with one legend, whatever its
            ' ChartType, ChartArea and Legend hold; the library's chart draws each series by its
            ' type in its named area.
            Dim points As List(Of DataPoint) = Series.SelectMany(Function(s) s.Points).ToList()
            If points.Count = 0 Then Return
            Dim minX As Double = points.Min(Function(p) p.XValue)
            Dim maxX As Double = Math.Max(points.Max(Function(p) p.XValue), minX + 1)
            Dim minY As Double = points.Min(Function(p) p.YValues(0))
            Dim maxY As Double = Math.Max(points.Max(Function(p) p.YValues(0)), minY + 1)
            Dim area As New Rectangle(plotLeft, plotTop, Width - plotLeft - legendWidth, Height - plotTop - plotBottom)
            Dim toScreen = Function(p As DataPoint) New PointF(
                CSng(area.Left + (p.XValue - minX) / (maxX - minX) * area.Width),
                CSng(area.Bottom - (p.YValues(0) - minY) / (maxY - minY) * area.Height))

            ' axes with their ends labelled
            e.Graphics.DrawLine(Pens.Black, area.Left, area.Top, area.Left, area.Bottom)
            e.Graphics.DrawLine(Pens.Black, area.Left, area.Bottom, area.Right, area.Bottom)
            e.Graphics.DrawString(maxY.ToString(), Font, Brushes.Black, 2, area.Top)
            e.Graphics.DrawString(minY.ToString(), Font, Brushes.Black, 2, area.Bottom - Font.Height)
            e.Graphics.DrawString(minX.ToString(), Font, Brushes.Black, area.Left, area.Bottom + 4)
            e.Graphics.DrawString(maxX.ToString(), Font, Brushes.Black, area.Right - 40, area.Bottom + 4)

            For i As Integer = 0 To Series.Count - 1
                Using pen As New Pen(lineColors(i Mod lineColors.Length), 2)
                    If Series(i).Points.Count > 1 Then
                        e.Graphics.DrawLines(pen, Series(i).Points.Select(toScreen).ToArray())
                    End If
                    ' legend entry
                    Dim y As Integer = plotTop + 10 + i * 20
                    e.Graphics.DrawLine(pen, area.Right + 15, y, area.Right + 35, y)
                    e.Graphics.DrawString(Series(i).Name, Font, Brushes.Black, area.Right + 40, y - Font.Height \ 2)
                End Using
            Next
        End Sub
    End Class

    Public Class ChartArea
        Public Property Name As String
    End Class

    Public Class Legend
        Public Property Name As String
    End Class

    Public Enum SeriesChartType
        Line
    End Enum

    Public Class SeriesCollection
        Inherits Collection(Of Series)
        Private ReadOnly owner As Chart

        Friend Sub New(ByVal chart As Chart)
            owner = chart
        End Sub

        ''' <summary>
        ''' No name check is made here, whereas the library's chart throws when a second series
        ''' takes a name already in use.
        ''' </summary>
        Protected Overrides Sub InsertItem(ByVal index As Integer, ByVal item As Series)
            item.Points.owner = owner
            MyBase.InsertItem(index, item)
            owner.Invalidate()
        End Sub
    End Class

    Public Class Series
        Public Property Name As String
        Public Property ChartArea As String
        Public Property Legend As String
        Public Property ChartType As SeriesChartType
        Public ReadOnly Property Points As New DataPointCollection
    End Class

    Public Class DataPoint
        Public Property XValue As Double
        Public Property YValues As Double()
    End Class

    ''' <summary>
    ''' Every change repaints the chart that shows the series.
    ''' </summary>
    Public Class DataPointCollection
        Inherits Collection(Of DataPoint)
        Friend owner As Chart

        ''' <summary>
        ''' Takes one y value and returns nothing, whereas the library's AddXY takes a parameter
        ''' array of y values and returns the new point's index.
        ''' </summary>
        Public Sub AddXY(ByVal xValue As Object, ByVal yValue As Object)
            Add(New DataPoint With {.XValue = CDbl(xValue), .YValues = {CDbl(yValue)}})
        End Sub

        Protected Overrides Sub InsertItem(ByVal index As Integer, ByVal item As DataPoint)
            MyBase.InsertItem(index, item)
            owner?.Invalidate()
        End Sub

        Protected Overrides Sub ClearItems()
            MyBase.ClearItems()
            owner?.Invalidate()
        End Sub
    End Class
End Namespace
