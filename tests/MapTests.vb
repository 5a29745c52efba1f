''' <summary>
''' The main window: both map rows, the chart drawn from them, and the rules of the map controls,
''' with the programmer connected so that the controls are enabled.
''' </summary>
<TestFixture>
Public Class MapTests
    Private form As Form1

    <SetUp>
    Public Sub ConnectProgrammer()
        form = MainForm()
        SetUnit(UnitImagePath)
    End Sub

    <Test>
    Public Sub MapsStartWithTheirDefaultsAndTheChartFollowsThePointCount()
        ' Both maps start with 12 points, rpm point i at i times 1000 and every angle at 15.
        For Each row As ClassDrawMap In {form.Ign1Rpm, form.Ign2Rpm}
            Assert.AreEqual(12, row.Rpm.Count)
            For i As Integer = 1 To 12
                Assert.AreEqual(i * 1000, CType(row.Rpm(i), NumericUpDown).Value)
            Next
        Next
        For Each row As ClassDrawMap In {form.Ign1Angle, form.Ign2Angle}
            Assert.AreEqual(12, row.Angle.Count)
            For i As Integer = 1 To 12
                Assert.AreEqual(15, CType(row.Angle(i), NumericUpDown).Value)
            Next
        Next

        form.NrIgnPointsMap1.Value = 8

        For i As Integer = 1 To 12
            Assert.AreEqual(i <= 8, CType(form.Ign1Rpm.Rpm(i), NumericUpDown).Enabled, "rpm " & i)
            Assert.AreEqual(i <= 8, CType(form.Ign1Angle.Angle(i), NumericUpDown).Enabled, "angle " & i)
        Next
        ' DrawMapLine clears the series and adds one point for each point in use, here points 1 to
        ' 8, while map 2's series keeps its 12.
        Assert.AreEqual(8, form.ChartIgnMap.Series(0).Points.Count)
        Assert.AreEqual(12, form.ChartIgnMap.Series(1).Points.Count)
    End Sub

    <Test>
    Public Sub ChangingAMapValueMovesItsLine()
        CType(form.Ign2Angle.Angle(3), NumericUpDown).Value = 31.5D
        CType(form.Ign2Rpm.Rpm(3), NumericUpDown).Value = 3500

        ' Points are counted from 0 in the series but from 1 in the map rows, so index 2 is map
        ' point 3.
        Dim point = form.ChartIgnMap.Series(1).Points(2)
        Assert.AreEqual(3500, point.XValue)
        Assert.AreEqual(31.5, point.YValues(0))
        ' Map 1's third point keeps the default angle of 15, so only map 2's line moved.
        Assert.AreEqual(15, form.ChartIgnMap.Series(0).Points(2).YValues(0))
    End Sub

    <Test>
    Public Sub PlusAndMinusStepEveryAngleOfTheirMapWithinZeroTo85()
        Dim first As NumericUpDown = form.Ign1Angle.Angle(1)
        Dim last As NumericUpDown = form.Ign1Angle.Angle(12)
        first.Value = 84.9D
        last.Value = 0.1D

        ' Steps are 0.1 degree: the first click takes the first angle to 85, and the second holds
        ' it there, while the last angle goes from 0.1 to 0.2 to 0.3.
        form.ButtonPlusIgn1.PerformClick()
        form.ButtonPlusIgn1.PerformClick()
        Assert.AreEqual(85, first.Value)
        Assert.AreEqual(0.3D, last.Value)
        Assert.AreEqual(15, CType(form.Ign2Angle.Angle(12), NumericUpDown).Value)

        ' Four steps down: the last angle goes 0.3, 0.2, 0.1, 0 and then stays at 0, while the
        ' first goes from 85 to 84.6.
        For i As Integer = 1 To 4
            form.ButtonMinusIgn1.PerformClick()
        Next
        Assert.AreEqual(0, last.Value)
        Assert.AreEqual(84.6D, first.Value)
    End Sub

    <Test>
    Public Sub RpmPointsMustRiseWithinThePointsInUse()
        Assert.AreEqual(0, ControlRpmPointsMap2())

        ' Point 4 holds 4000 by default, so point 5 now equals it and the check reports 1.
        CType(form.Ign2Rpm.Rpm(5), NumericUpDown).Value = 4000
        Assert.AreEqual(1, ControlRpmPointsMap2(), "equal neighbours")
        ' With 4 points in use, point 5 falls outside the check, so the equal pair no longer
        ' counts.
        form.NrIgnPointsMap2.Value = 4
        Assert.AreEqual(0, ControlRpmPointsMap2(), "point 5 is not in use")
    End Sub

    <Test>
    Public Sub LobeTriggerModesForceOnePulseAndLobeLengthGatesStartingRetard()
        form.PulsesPerRev.Value = 2
        form.TriggerMode.SelectedIndex = 2
        Assert.AreEqual(1, form.PulsesPerRev.Value)
        Assert.IsFalse(form.PulsesPerRev.Enabled)
        Assert.IsFalse(form.LobeLength.Enabled)

        form.TriggerMode.SelectedIndex = 1
        Assert.IsTrue(form.PulsesPerRev.Enabled)
        Assert.IsTrue(form.LobeLength.Enabled)
        Assert.IsFalse(form.StartingRetard.Enabled)
        form.LobeLength.Value = 20
        Assert.IsTrue(form.StartingRetard.Enabled)

        form.IgnMapSw.Checked = True
        Assert.IsFalse(form.IgnMap.Enabled)
        form.IgnMapSw.Checked = False
        Assert.IsTrue(form.IgnMap.Enabled)
    End Sub
End Class
