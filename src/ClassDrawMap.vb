' Builds rows of ignition-map editing controls inside a GroupBox and keeps references to them so
' other code can read and write their values. Each Draw method lays out NrOfControls controls from
' left to right, starting at the given position. It appends each NumericUpDown to the public Rpm,
' Angle or Pv collection in the order it was created, then adds a unit label after the last one.
' The collections are 1-based, so item k is the control in column k-1. Every value change on a
' created control calls ChartMod.DrawIgnChart, and any exception from that call is swallowed.
Imports System.Windows.Forms
Public Class ClassDrawMap
    'draw some panel arround components
    '***************************** private attributes ****************************************
    Const componentWidth As Integer = 55
    Const componentHeight As Integer = 20
    ''' <summary>
    ''' The step between columns is componentWidth + componentSpacer = 54 pixels, so neighbouring
    ''' 55-pixel controls overlap by one pixel; column 3 (i = 2) starts at left + 108.
    ''' </summary>
    Const componentSpacer As Integer = -1

    ''' <summary>
    ''' These collections only grow: every Draw call appends to them and nothing here removes items,
    ''' so indexes 1..N always refer to the first row drawn.
    ''' </summary>
    Public Rpm As New Collection
    Public Angle As New Collection
    Public Pv As New Collection
    ''' <summary>
    ''' Writes a header row of column numbers 1..NrOfControls at the same 54-pixel spacing as the
    ''' value rows, so each number sits above its column; these labels are not kept in any
    ''' collection.
    ''' </summary>
    Public Sub DrawPointLabel(ByVal forma As System.Windows.Forms.GroupBox, ByVal left As Integer, ByVal top As Integer, ByVal NrOfControls As Integer)
        Dim i As Integer = 0
        For i = 0 To NrOfControls - 1
            Dim numal As New Label

            Dim num As String = ""
            numal.Font = New Drawing.Font(0, 8)
            numal.Font = New Font(numal.Font, FontStyle.Regular)
            numal.Width = componentWidth
            numal.Height = 13
            numal.Left = left + i * (componentWidth + componentSpacer)
            numal.Top = top
            numal.TextAlign = ContentAlignment.MiddleCenter
            ' The Integer i + 1 is converted implicitly to text, so column 0 shows "1".
            num = i + 1
            numal.Text = num
            forma.Controls.Add(numal)
        Next
    End Sub
    Public Sub DrawIgnAngle(ByVal forma As System.Windows.Forms.GroupBox, ByVal left As Integer, ByVal top As Integer, ByVal NrOfControls As Integer)
        'the ignition angle array
        Dim i As Integer = 0
        For i = 0 To NrOfControls - 1
            Dim numud As New NumericUpDown
            numud.TextAlign = HorizontalAlignment.Center
            numud.Font = New Drawing.Font(0, 8)
            numud.Increment = 0.1D
            numud.Maximum = 85
            numud.Minimum = 0
            numud.DecimalPlaces = 1
            numud.Width = componentWidth
            numud.Left = left + i * (componentWidth + componentSpacer)
            numud.Top = top
            numud.Value = 15
            Angle.Add(numud)
            forma.Controls.Add(numud)
            ' The handler is attached after the initial Value is set, so creating a row does not
            ' trigger the chart call.
            AddHandler numud.ValueChanged, AddressOf angleChange
        Next
        Dim angleLabel As New Label
        angleLabel.Top = top
        ' The unit label sits where column NrOfControls would start; with 12 columns that is left
        ' + 648.
        angleLabel.Left = left + NrOfControls * (componentWidth + componentSpacer)
        angleLabel.Font = New Drawing.Font(0, 8)
        angleLabel.Width = 30
        angleLabel.Height = 13
        angleLabel.Text = "deg"
        forma.Controls.Add(angleLabel)
    End Sub
    Public Sub DrawIgnRpm(ByVal forma As System.Windows.Forms.GroupBox, ByVal left As Integer, ByVal top As Integer, ByVal NrOfControls As Integer)
        'the ignition rpm array
        Dim i As Integer = 0
        For i = 0 To NrOfControls - 1
            Dim numud As New NumericUpDown
            numud.TextAlign = HorizontalAlignment.Center
            numud.Font = New Drawing.Font(0, 8)
            numud.Increment = 100
            numud.Maximum = 25000
            numud.Minimum = 100
            numud.Width = componentWidth
            numud.Left = left + i * (componentWidth + componentSpacer)
            numud.Top = top
            ' Default rpm points rise in steps of 1000, from 1000 in column 0 to 12000 in column
            ' 11, so a fresh map is already strictly increasing, as ControlRpmPointsMap1 and
            ' ControlRpmPointsMap2 require.
            numud.Value = 1000 + i * 1000
            Rpm.Add(numud)
            forma.Controls.Add(numud)
            AddHandler numud.ValueChanged, AddressOf RpmChange
        Next
        Dim rpmLabel As New Label
        rpmLabel.Top = top
        rpmLabel.Left = left + NrOfControls * (componentWidth + componentSpacer)
        rpmLabel.Font = New Drawing.Font(0, 8)
        rpmLabel.Width = 35
        rpmLabel.Height = 13
        rpmLabel.Text = "RPM"
        forma.Controls.Add(rpmLabel)
    End Sub
    Public Sub DrawPvAngle(ByVal forma As System.Windows.Forms.GroupBox, ByVal left As Integer, ByVal top As Integer, ByVal NrOfControls As Integer)
        'the propotinal rotar valve array
        Dim i As Integer = 0
        For i = 0 To NrOfControls - 1
            Dim numud As New NumericUpDown
            numud.TextAlign = HorizontalAlignment.Center
            numud.Font = New Drawing.Font(0, 8)
            numud.Increment = 1
            numud.Maximum = 100
            numud.Minimum = 0
            numud.DecimalPlaces = 0
            numud.Width = componentWidth
            numud.Height = componentHeight
            numud.Left = left + i * (componentWidth + componentSpacer)
            numud.Top = top
            numud.Value = 0
            Pv.Add(numud)
            forma.Controls.Add(numud)
            ' Pv cells share the angleChange handler, so they trigger the same chart call as angle
            ' cells.
            AddHandler numud.ValueChanged, AddressOf angleChange
        Next
        Dim angleLabel As New Label
        angleLabel.Top = top
        angleLabel.Left = left + NrOfControls * (componentWidth + componentSpacer)
        angleLabel.Font = New Drawing.Font(0, 8)
        angleLabel.Width = 30
        angleLabel.Height = 13
        angleLabel.Text = "%"
        forma.Controls.Add(angleLabel)
    End Sub
    '******************************************** private methods **************************************************
    Private Sub RpmChange(ByVal sender As Object, ByVal e As System.EventArgs)
        Try ' some times the mousewheel event can cause problem 
            ' This runs whenever a value changes, including when device_mod loads values into the
            ' controls, because assigning a different Value raises ValueChanged.
            ChartMod.DrawIgnChart()
        Catch
        End Try
    End Sub
    Private Sub angleChange(ByVal sender As Object, ByVal e As System.EventArgs)
        Try ' some times the mousewheel event can cause problem 
            ' The empty Catch discards every exception type, so a failing chart call never reaches
            ' the user.
            ChartMod.DrawIgnChart()
        Catch
        End Try ' if not inicialized yet
    End Sub
End Class
