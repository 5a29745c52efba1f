Imports System.IO

''' <summary>
''' File > Save As and File > Open, run through their menu items with the dialogs answered. The
''' programmer is connected (the File menu needs it) but no unit is.
''' </summary>
<TestFixture>
Public Class CalibrationFileTests
    Private ReadOnly zeeFile As String = Path.Combine(Path.GetTempPath(), "dalvelin-test.zee")
    Private form As Form1

    <SetUp>
    Public Sub ConnectProgrammerOnly()
        form = MainForm()
        ' Deleting the image first leaves the setting naming a file that does not exist, which
        ' unit_mod treats as a programmer with no unit attached.
        File.Delete(UnitImagePath)
        ' Removed so each test sees only the file its own menu click writes.
        File.Delete(zeeFile)
        SetUnit(UnitImagePath)
        Dialogs.FileName = zeeFile
    End Sub

    <Test>
    Public Sub SavedCalibrationOpensWithEveryValueBack()
        Dim values As Dictionary(Of NumericUpDown, Decimal) = SetCalibration(form)

        form.SaveAsToolStripMenuItem.PerformClick()
        Dim text As String = File.ReadAllText(zeeFile)
        StringAssert.StartsWith("DN:PDCIS-A01T " & vbCrLf & "DC:437 " & vbCrLf & "D1:Track day       " & vbCrLf & "ED:01B5", text)
        Dim calibration As String = text.Substring(text.IndexOf("ED:") + 3)
        ' 278 characters are 139 addresses at two characters each, that is addresses 0 to 138.
        Assert.AreEqual(278, calibration.Length)
        ' F1 is the low byte of -15, the form convert_mod writes for a negative angle such as -1.5
        ' degrees.
        Assert.AreEqual("F1", calibration.Substring(ADVANCE_ADDR * 2, 2))

        ChangeCalibration(form, values)
        form.OpenToolStripMenuItem.PerformClick()
        Assert.IsEmpty(Dialogs.Messages)

        AssertCalibration(form, values)
    End Sub

    <Test>
    Public Sub SaveAsRefusesMapRpmPointsThatDoNotRise()
        ' The default rpm of point 2 is 2000, so point 3 now equals its neighbour instead of
        ' rising above it.
        CType(form.Ign1Rpm.Rpm(3), NumericUpDown).Value = 2000
        form.SaveAsToolStripMenuItem.PerformClick()
        CollectionAssert.AreEqual({"Check RPM points in ignition map #1!"}, Dialogs.Messages)
        Assert.IsFalse(File.Exists(zeeFile))
    End Sub

    <Test>
    Public Sub OpenRejectsAnotherDeviceCodeOrNone()
        Dim calibration As String = CollectCalibration()
        For Each header As String In {"DC:438 " & vbCrLf, ""}
            ' The empty header leaves out the DC line altogether; in either case Open must refuse
            ' before loading, so StaticAngle keeps 40 despite the altered calibration text.
            File.WriteAllText(zeeFile, "DN:PDCIS-A01T " & vbCrLf & header & "D1:                " & vbCrLf & "ED:" & calibration.Replace("0190", "0064"))
            Dialogs.Messages.Clear()
            form.OpenToolStripMenuItem.PerformClick()
            CollectionAssert.AreEqual({"Incompatible data!"}, Dialogs.Messages, header)
            Assert.AreEqual(40, form.StaticAngle.Value)
        Next
    End Sub

    <Test>
    Public Sub CalibrationEndingAtAddress131GetsDefaultsFromAddress132()
        form.ShiftKillTime.Value = 77
        form.RevLimit1.Value = 8000
        ' Keeps two characters for each address below MIN_STARTING_RPM_ADDR, so that field and
        ' every later one are missing from the text.
        Dim calibration As String = CollectCalibration().Substring(0, MIN_STARTING_RPM_ADDR * 2)
        ' Changed after collecting, so each must come back from the loaded text or a default
        ' rather than stay as set here.
        form.ShiftKillTime.Value = 50
        form.MinStartingRpm.Value = 400
        form.NrRevsWithoutIgn.Value = 5
        form.LatchingStopEnable.Checked = True
        form.LobeLength.Value = 20

        ShowCalibration(calibration)

        Assert.AreEqual(77, form.ShiftKillTime.Value)
        Assert.AreEqual(8000, form.RevLimit.Value)
        Assert.AreEqual(200, form.MinStartingRpm.Value)
        Assert.AreEqual(1, form.NrRevsWithoutIgn.Value)
        Assert.AreEqual(8000, form.RevLimit2.Value)
        Assert.IsFalse(form.LatchingStopEnable.Checked)
        Assert.AreEqual(0, form.LobeLength.Value)
        Assert.AreEqual(0, form.StartingRetard.Value)
    End Sub
End Class
