Imports System.IO
Imports System.Reflection
Imports DalveLin.My

''' <summary>
''' Runs the program as its start does: Form1's default instance, shown, its timer ticking while
''' the tests pump messages. The unit is the stand-in, pointed at an image file of the test's.
''' </summary>
Module TestProgram
    Public ReadOnly UnitImagePath As String = Path.Combine(Path.GetTempPath(), "dalvelin-test-unit.eep")
    Public ReadOnly Dialogs As New DialogAnswer

    ''' <summary>
    ''' A new main window, the one before it closed, as if the program started anew. The dialogs'
    ''' messages start empty.
    ''' </summary>
    Public Function MainForm() As Form1
        MyProject.Forms.Form1 = Nothing
        Dim form As Form1 = MyProject.Forms.Form1
        form.Show()
        Pump(50)
        Dialogs.Messages.Clear()
        Return form
    End Function

    ''' <summary>
    ''' Lets the timers tick for about ms milliseconds.
    ''' </summary>
    Public Sub Pump(ByVal ms As Integer)
        Dim until As Date = Now.AddMilliseconds(ms)
        Do While Now < until
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop
    End Sub

    ''' <summary>
    ''' Sets the stand-in's setting (Nothing: no programmer) and lets Form1's timer see it.
    ''' </summary>
    Public Sub SetUnit(ByVal image As String)
        Environment.SetEnvironmentVariable(UNIT_IMAGE_SETTING, image)
        Pump(400)
    End Sub

    ''' <summary>
    ''' Starts a new main window and attaches a blank unit of the version code given, first taking
    ''' the old one off so that Form1 reads the new header.
    ''' </summary>
    Public Function AttachUnit(ByVal versionCode As Byte, Optional ByVal deviceCode As UShort = DEVICE_CODE) As Form1
        Dim form As Form1 = MainForm()
        File.Delete(UnitImagePath)
        SetUnit(UnitImagePath)
        Dim eeprom(511) As Byte
        eeprom(DEVICE_VER_ADDR) = deviceCode >> 8
        eeprom(DEVICE_VER_ADDR + 1) = deviceCode And &HFF
        eeprom(SOFTWARE_VER_ADDR + 2) = versionCode
        File.WriteAllBytes(UnitImagePath, eeprom)
        Pump(400)
        Return form
    End Function

    ''' <summary>
    ''' Sets every control of the calibration to a value that none of them starts with and returns
    ''' the number controls with their values.
    ''' </summary>
    Public Function SetCalibration(ByVal form As Form1) As Dictionary(Of NumericUpDown, Decimal)
        Dim values As New Dictionary(Of NumericUpDown, Decimal) From {
            {form.StaticAngle, 42.5D}, {form.RevLimit1, 9500}, {form.DelayComp, 120}, {form.PulsesPerRev, 2},
            {form.IgnMap, 2}, {form.Advance, -1.5D}, {form.ShiftLight, 11500}, {form.ShiftKillTime, 120},
            {form.MinStartingRpm, 350}, {form.NrRevsWithoutIgn, 4}, {form.RevLimit2, 8700},
            {form.LobeLength, 12.5D}, {form.StartingRetard, 3.5D}, {form.NrIgnPointsMap1, 9}, {form.NrIgnPointsMap2, 6}}
        For i As Integer = 1 To 12
            values.Add(form.Ign1Rpm.Rpm(i), 600 + i * 1100)
            values.Add(form.Ign2Rpm.Rpm(i), 900 + i * 1700)
            values.Add(form.Ign1Angle.Angle(i), 5.5D + i)
            values.Add(form.Ign2Angle.Angle(i), 60.1D - i * 2)
        Next
        For Each pair In values
            pair.Key.Value = pair.Value
        Next
        form.TriggerMode.SelectedIndex = 0
        form.StopSwitchMode.SelectedIndex = 1
        form.IgnMapSw.Checked = True
        form.LatchingStopEnable.Checked = True
        form.TextBoxDescription.Text = "Track day"
        Return values
    End Function

    ''' <summary>
    ''' Asserts the calibration that SetCalibration set, after every control was changed.
    ''' </summary>
    Public Sub AssertCalibration(ByVal form As Form1, ByVal values As Dictionary(Of NumericUpDown, Decimal))
        For Each pair In values
            Assert.AreEqual(pair.Value, pair.Key.Value, pair.Key.Name)
        Next
        Assert.AreEqual(9500, form.RevLimit.Value)
        Assert.AreEqual(0, form.TriggerMode.SelectedIndex)
        Assert.AreEqual(1, form.StopSwitchMode.SelectedIndex)
        Assert.IsTrue(form.IgnMapSw.Checked)
        Assert.IsTrue(form.LatchingStopEnable.Checked)
        Assert.AreEqual("Track day       ", form.TextBoxDescription.Text)
    End Sub

    ''' <summary>
    ''' Sets every control of the calibration to another value.
    ''' </summary>
    Public Sub ChangeCalibration(ByVal form As Form1, ByVal values As Dictionary(Of NumericUpDown, Decimal))
        For Each pair In values
            pair.Key.Value = pair.Key.Minimum
        Next
        form.TriggerMode.SelectedIndex = 1
        form.StopSwitchMode.SelectedIndex = 0
        form.IgnMapSw.Checked = False
        form.LatchingStopEnable.Checked = False
        form.TextBoxDescription.Text = ""
    End Sub

    ''' <summary>
    ''' The lines that the unit's stand-in writes to standard error while action runs.
    ''' </summary>
    Public Function UnitLines(ByVal action As Action) As String()
        Dim before As IO.TextWriter = Console.Error
        Dim errors As New IO.StringWriter
        Console.SetError(errors)
        Try
            action()
        Finally
            Console.SetError(before)
        End Try
        Return errors.ToString().Split({vbCrLf, vbLf}, StringSplitOptions.RemoveEmptyEntries)
    End Function
End Module

''' <summary>
''' Answers the modal dialogs that a handler opens, so that no test waits for a person: a file
''' dialog gets FileName and its Open or Save button, a message box is closed and its text kept in
''' Messages. Mono's dialogs are forms of its own, reached here through their fields.
''' </summary>
Public Class DialogAnswer

    Public FileName As String
    Public ReadOnly Messages As New List(Of String)
    Private WithEvents ticker As New Timer With {.Interval = 50, .Enabled = True}

    Private Shared Function Field(ByVal owner As Object, ByVal name As String) As Object
        Dim info As FieldInfo = Nothing
        Dim t As Type = owner.GetType()
        Do While info Is Nothing And t IsNot Nothing
            info = t.GetField(name, BindingFlags.NonPublic Or BindingFlags.Instance)
            t = t.BaseType
        Loop
        Return info.GetValue(owner)
    End Function

    Private Sub ticker_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles ticker.Tick
        For Each form As Form In Application.OpenForms.Cast(Of Form)().ToList()
            If form.GetType().Name = "MessageBoxForm" Then
                Messages.Add(Field(form, "msgbox_text"))
                form.Close()
            End If
        Next
        For Each dialog As FileDialog In {MyProject.Forms.Form1.OpenFileDialog1, MyProject.Forms.Form1.SaveFileDialog1}
            If CType(Field(dialog, "form"), Form).Visible Then
                CType(Field(dialog, "fileNameComboBox"), ComboBox).Text = FileName
                CType(Field(dialog, "openSaveButton"), Button).PerformClick()
            End If
        Next
    End Sub
End Class
