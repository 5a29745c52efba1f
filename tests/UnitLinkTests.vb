Imports System.IO

''' <summary>
''' The link to the unit, with the programmer and the unit as their stand-ins: the status that
''' Form1's timer shows, Read, Program and the spark test.
''' </summary>
<TestFixture>
Public Class UnitLinkTests

    ''' <summary>
    ''' Walks the link states in order: no programmer, programmer without a unit, version 1 and
    ''' version 4 units, a foreign device code, then the unit removed; each AttachUnit opens a new
    ''' main window, so form is reassigned.
    ''' </summary>
    <Test>
    Public Sub TickShowsTheProgrammerTheUnitAndItsVersionFields()
        Dim form As Form1 = MainForm()
        ' A Nothing setting means no programmer, so both status boxes read "not connected" and the
        ' File menu stays off.
        SetUnit(Nothing)
        Assert.AreEqual("not connected", form.TextBoxFTconnect.Text)
        Assert.AreEqual("not connected", form.TextBoxAVRconnect.Text)
        Assert.IsFalse(form.FileToolStripMenuItem.Enabled)

        ' The setting names a path with no image behind it, so the programmer counts as present
        ' but the unit does not: File opens, Read does not.
        File.Delete(UnitImagePath)
        SetUnit(UnitImagePath)
        Assert.AreEqual("connected", form.TextBoxFTconnect.Text)
        Assert.AreEqual("not connected", form.TextBoxAVRconnect.Text)
        Assert.IsTrue(form.FileToolStripMenuItem.Enabled)
        Assert.IsFalse(form.ButtonRead.Enabled)

        ' The blank image holds only version byte 1, at the third version position, so the box is
        ' expected as 00000100; version 1 shows the single RevLimit.
        form = AttachUnit(1)
        Assert.AreEqual("PDCIS-A01T", form.TextBoxAVRconnect.Text)
        Assert.AreEqual("00000100", form.TextBoxSoftwareVer.Text)
        Assert.IsTrue(form.ButtonProgram.Enabled)
        Assert.IsTrue(form.MonitorToolStripMenuItem.Enabled)
        Assert.IsTrue(form.RevLimit.Visible)
        Assert.IsFalse(form.RevLimit1.Visible)
        Assert.IsFalse(form.MinStartingRpm.Visible)
        Assert.IsFalse(form.LobeLength.Visible)

        form = AttachUnit(4)
        Assert.IsFalse(form.RevLimit.Visible)
        Assert.IsTrue(form.RevLimit1.Visible)
        Assert.IsTrue(form.LobeLength.Visible)
        Assert.IsTrue(form.StartingRetard.Visible)

        ' Same version but a device code one above DEVICE_CODE, which Form1 must report as
        ' unsupported and refuse to program.
        form = AttachUnit(4, DEVICE_CODE + 1)
        Assert.AreEqual("not supported", form.TextBoxAVRconnect.Text)
        Assert.IsFalse(form.ButtonProgram.Enabled)

        ' The setting still names the path, so removing only the image drops the unit and keeps
        ' the programmer connected.
        File.Delete(UnitImagePath)
        Pump(400)
        Assert.AreEqual("connected", form.TextBoxFTconnect.Text)
        Assert.AreEqual("not connected", form.TextBoxAVRconnect.Text)
    End Sub

    <Test>
    Public Sub ProgramThenReadBringsTheProgrammedValuesBack()
        Dim form As Form1 = AttachUnit(4)
        Dim values As Dictionary(Of NumericUpDown, Decimal) = SetCalibration(form)

        Dim lines As String() = UnitLines(Sub() form.ButtonProgram.PerformClick())
        Assert.AreEqual("ok", form.LabelProgram.Text)
        CollectionAssert.AreEqual({"unit: apply new settings"}, lines)

        ' Every number drops to its minimum first, so Read passes only if it restores each value
        ' Program wrote.
        ChangeCalibration(form, values)
        form.ButtonRead.PerformClick()
        Assert.AreEqual("ok", form.LabelRead.Text)
        Assert.IsEmpty(Dialogs.Messages)
        AssertCalibration(form, values)
    End Sub

    <Test>
    Public Sub ProgramRefusesMapRpmPointsThatDoNotRiseAndWritesNothing()
        Dim form As Form1 = AttachUnit(4)
        Dim blank As Byte() = File.ReadAllBytes(UnitImagePath)
        CType(form.Ign1Rpm.Rpm(3), NumericUpDown).Value = 2000

        ' The image is compared with its copy from before the click, so even a partial write fails
        ' the test.
        form.ButtonProgram.PerformClick()
        CollectionAssert.AreEqual({"Check RPM points in ignition map #1!"}, Dialogs.Messages)
        CollectionAssert.AreEqual(blank, File.ReadAllBytes(UnitImagePath))
    End Sub

    <Test>
    Public Sub ProgramAndReadShowErrorWhenTheUnitDoesNotAnswer()
        Dim form As Form1 = AttachUnit(4)
        Dim blank As Byte() = File.ReadAllBytes(UnitImagePath)
        File.Delete(UnitImagePath)

        form.ButtonProgram.PerformClick()

        Assert.AreEqual("error", form.LabelProgram.Text)
        Assert.AreEqual(1, comErr)

        ' the unit answers again before the timer sees it gone, so the timer keeps it connected
        form.ButtonRead.PerformClick()
        File.WriteAllBytes(UnitImagePath, blank)
        Pump(400)
        Assert.AreEqual("error", form.LabelRead.Text)
        Assert.AreEqual("PDCIS-A01T", form.TextBoxAVRconnect.Text)
        Assert.IsTrue(form.AboutToolStripMenuItem.Enabled)
        Assert.IsTrue(form.TextBoxDescription.Enabled)
    End Sub

    <Test>
    Public Sub TestButtonFiresOneSparkTest()
        Dim form As Form1 = AttachUnit(4)
        CollectionAssert.AreEqual({"unit: spark test"}, UnitLines(Sub() form.ButtonIgnitionTest.PerformClick()))
    End Sub
End Class
