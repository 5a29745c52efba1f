Imports System.Windows.Forms.DataVisualization.Charting
''' <summary>
''' Draws both ignition maps in ChartIgnMap: one line series a map, angle over rpm, through the
''' points in use.
''' </summary>
Module ChartMod
    ''' <summary>
    ''' The designer's Series1 becomes map 1, and map 2 gets a series of its own in the same area.
    ''' </summary>
    Public Sub ChartInit()
        Dim chart As Chart = Form1.ChartIgnMap
        Dim map2 As New Series
        chart.Series(0).Name = "Ignition Map #1"
        chart.Series(0).ChartType = SeriesChartType.Line
        map2.Name = "Ignition Map #2"
        map2.ChartType = SeriesChartType.Line
        map2.ChartArea = chart.Series(0).ChartArea
        map2.Legend = chart.Series(0).Legend
        chart.Series.Add(map2)
    End Sub
    ''' <summary>
    ''' The point-count controls change while the form is still being built, before the map rows
    ''' and the second series exist. The redraw is skipped then.
    ''' </summary>
    Public Sub DrawIgnChart()
        Try
            DrawMapLine(Form1.ChartIgnMap.Series(0), Form1.Ign1Rpm, Form1.Ign1Angle, Form1.NrIgnPointsMap1.Value)
            DrawMapLine(Form1.ChartIgnMap.Series(1), Form1.Ign2Rpm, Form1.Ign2Angle, Form1.NrIgnPointsMap2.Value)
        Catch
        End Try
    End Sub
    Private Sub DrawMapLine(ByVal line As Series, ByVal rpmRow As ClassDrawMap, ByVal angleRow As ClassDrawMap, ByVal NrOfPoints As Integer)
        Dim rpm As NumericUpDown
        Dim angle As NumericUpDown
        line.Points.Clear()
        For i As Integer = 1 To NrOfPoints
            rpm = rpmRow.Rpm(i)
            angle = angleRow.Angle(i)
            line.Points.AddXY(rpm.Value, angle.Value)
        Next
    End Sub
End Module
