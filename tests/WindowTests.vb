Imports DalveLin.My

''' <summary>
''' The About and Monitor windows, opened from Form1's menu.
''' </summary>
<TestFixture>
Public Class WindowTests

    <TearDown>
    Public Sub ResetSpeed()
        Environment.SetEnvironmentVariable(UNIT_RPM_SETTING, Nothing)
    End Sub

    <Test>
    Public Sub AboutShowsTheProgramTheUnitAndTheVersionAndCloses()
        Dim form As Form1 = MainForm()
        form.AboutToolStripMenuItem.PerformClick()
        Dim about As FormAbout = MyProject.Forms.FormAbout

        ' The labels are checked against the main window's title, the device name and the assembly
        ' version; Close must dispose the window.
        Assert.AreEqual(form.Text, about.LabelProgram.Text)
        StringAssert.Contains(DEVICE_NAME, about.LabelDevice.Text)
        StringAssert.Contains(GetType(Form1).Assembly.GetName().Version.ToString(), about.LabelVersion.Text)
        about.ButtonClose.PerformClick()
        Assert.IsTrue(about.IsDisposed)
    End Sub

    <Test>
    Public Sub MonitorShowsTheProgrammedAngleAtTheUnitsSpeed()
        Dim form As Form1 = AttachUnit(4)
        ' Map 1's angles become 11 to 22, one per point, so the angle shown tells which point the
        ' monitor uses.
        For i As Integer = 1 To 12
            CType(form.Ign1Angle.Angle(i), NumericUpDown).Value = 10 + i
        Next
        form.ButtonProgram.PerformClick()
        Environment.SetEnvironmentVariable(UNIT_RPM_SETTING, "4000")

        form.MonitorToolStripMenuItem.PerformClick()
        Dim monitor As FormMonitor = MyProject.Forms.FormMonitor
        Pump(600)
        Assert.AreEqual("4000", monitor.LabelRpm.Text)
        ' 14.0 is point 4's angle (10 + 4); changing only that point to 22.5 and programming again
        ' must move the display with it.
        Assert.AreEqual("14.0", monitor.LabelAngle.Text)

        CType(form.Ign1Angle.Angle(4), NumericUpDown).Value = 22.5D
        form.ButtonProgram.PerformClick()
        Pump(600)
        Assert.AreEqual("22.5", monitor.LabelAngle.Text)

        ' With the image gone the unit stops answering, and both labels fall back to "---".
        IO.File.Delete(UnitImagePath)
        Pump(600)
        Assert.AreEqual("---", monitor.LabelRpm.Text)
        Assert.AreEqual("---", monitor.LabelAngle.Text)
        monitor.Close()
    End Sub
End Class
