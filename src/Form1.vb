' Provides the main window of a calibration tool that edits two ignition maps and a set of
' parameters, saves and loads them as text files, and programs or reads them over an FTDI serial
' link to an AVR device. Form1_Load builds the map editors, and Timer1_Tick polls the link and
' turns buttons and menus on or off from the shared ftConnectStatus, avrConnectStatus and comErr
' flags. Those flags, and the AVR and FT helpers in other modules, are also used by the Program
' and Read handlers. Those handlers stop the timer, disable the UI through EnableAllFunctions,
' move the data, verify it by reading it back, and restart the timer. CollectCalibration turns the
' controls into a text string, and ShowCalibration loads such a string back into the controls;
' file save and load, programming and reading all pass through this one string form.
Imports System.IO
Imports System.Drawing.Printing

Public Class Form1

    Private WithEvents printDocument1 As System.Drawing.Printing.PrintDocument = New System.Drawing.Printing.PrintDocument()
    ''' <summary>
    ''' Holds the latest screen capture; CaptureScreen fills it before printDocument1_PrintPage
    ''' draws it.
    ''' </summary>
    Dim memoryImage As Bitmap
    ''' <summary>
    ''' Its margins are read by printExecute, so the page setup shown by the print menu item decides
    ''' where the image lands.
    ''' </summary>
    Dim pageSetupDialog1 As New PageSetupDialog
    ''' <summary>
    ''' Path of the last file saved or opened.
    ''' </summary>
    Dim strFilename As String = ""
    ''' <summary>
    ''' Output arguments for FT_GetStatus and FT_Write in Timer1_Tick; their values are not read
    ''' anywhere in this form.
    ''' </summary>
    Dim bW As UInt32
    Dim rxSize, txSize As UInt32

    ''' <summary>
    ''' The editors are indexed 1 to NrOfIgnControls, and ManageControls and the +/- buttons loop
    ''' over that range.
    ''' </summary>
    Public Const NrOfIgnControls As Integer = 12 ' restrict the number of controls to 12 only
    Public Ign1Rpm As ClassDrawMap ' Class to draw the ignition map
    Public Ign2Rpm As ClassDrawMap ' Class to draw the ignition map
    Public Ign1Angle As ClassDrawMap ' Class to draw the ignition map
    Public Ign2Angle As ClassDrawMap ' Class to draw the ignition map

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' With Posx = 10 and Posy = 65, each map gets its point labels at (7, 47), its rpm row at
        ' (10, 65) and its angle row 19 pixels lower at (10, 84), inside its group box.
        Dim Posx As Integer = 10 '' coordinates of the map itself under the group box
        Dim Posy As Integer = 65
        Dim Ign1PointLabel As New ClassDrawMap

        ' A single ClassDrawMap instance draws the label row for both group boxes; only the rpm
        ' and angle rows are kept in fields.
        Ign1PointLabel.DrawPointLabel(GroupBoxIgnMap1, (Posx - 3), (Posy - 19) + 1, NrOfIgnControls)

        Ign1Rpm = MapControlMod.CreateMapLine("rpm", GroupBoxIgnMap1, Posx, Posy, NrOfIgnControls)
        Ign1Angle = MapControlMod.CreateMapLine("angle", GroupBoxIgnMap1, Posx, Posy + 19, NrOfIgnControls)

        Ign1PointLabel.DrawPointLabel(GroupBoxIgnMap2, (Posx - 3), (Posy - 19) + 1, NrOfIgnControls)

        Ign2Rpm = MapControlMod.CreateMapLine("rpm", GroupBoxIgnMap2, Posx, Posy, NrOfIgnControls)
        Ign2Angle = MapControlMod.CreateMapLine("angle", GroupBoxIgnMap2, Posx, Posy + 19, NrOfIgnControls)

        ' The chart is drawn after the map rows exist, because the drawing uses their controls.
        ChartMod.ChartInit()
        ChartMod.DrawIgnChart()

        ' Setting index 1 raises TriggerMode_SelectedIndexChanged, which enables LobeLength and,
        ' if LobeLength is above 0, StartingRetard.
        TriggerMode.SelectedIndex = 1
        StopSwitchMode.SelectedIndex = 0
    End Sub

    Private Sub SaveAsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveAsToolStripMenuItem.Click

        Dim CalibrationText As String
        Dim deviceCode As String = CStr(DEVICE_CODE)


        ' Both maps must pass the rpm point check before anything is built or a dialog is shown; a
        ' result of 1 means the check failed.
        If ControlRpmPointsMap1() = 1 Then
            MsgBox("Check RPM points in ignition map #1!", vbOKOnly, "Error!")
            Exit Sub
        End If
        If ControlRpmPointsMap2() = 1 Then
            MsgBox("Check RPM points in ignition map #2!", vbOKOnly, "Error!")
            Exit Sub
        End If

        ' Collect all data from controls
        ' write data to string
        CalibrationText = "DN:" & DEVICE_NAME & " " + ControlChars.CrLf
        ' The space before CrLf ends the device code; OpenToolStripMenuItem_Click scans forward to
        ' that space to read the code back.
        CalibrationText = CalibrationText & "DC:" & deviceCode & " " + ControlChars.CrLf

        ' pad the description to 16 characters
        If TextBoxDescription.Text.Length < 16 Then
            ' Pads the text box itself, so the control keeps the trailing spaces; for a
            ' 10-character text, fill runs 11 to 16 and adds 6 spaces. A text longer than 16
            ' characters is written in full, but loading reads back only 16.
            For fill As UInt32 = TextBoxDescription.Text.Length + 1 To 16 Step 1
                TextBoxDescription.Text += " "
            Next
        End If
        CalibrationText = CalibrationText & "D1:" & TextBoxDescription.Text & ControlChars.CrLf
        TextBoxDescription.Select(0, 0)
        ' Moves focus away from the description box; the other handlers use the same step after
        ' they change the text.
        IgnMapSw.Focus()


        ' write calibration
        CalibrationText = CalibrationText & "ED:" & CollectCalibration()
        If CalibrationText = Nothing Then
            MsgBox("Nothing to save!", vbOKOnly, "Error!")
            Exit Sub
        End If


        ' Displays a SaveFileDialog that allows the user to enter a file name.
        With SaveFileDialog1
            .DefaultExt = "zee"
            .FileName = "*.zee"
            .Filter = "*.zee|*.zee"
            .FilterIndex = 1
            .InitialDirectory = ""
            .OverwritePrompt = True
            .Title = "Save zee File"
            .RestoreDirectory = True
        End With

        If SaveFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            strFilename = SaveFileDialog1.FileName
            ' The False argument overwrites an existing file; the dialog's OverwritePrompt has
            ' already asked the user.
            Dim fs As New IO.StreamWriter(strFilename, False)
            fs.Write(CalibrationText)
            fs.Close()
            fs = Nothing
        Else
            GoTo End3
        End If
End3:

    End Sub

    Private Sub OpenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OpenToolStripMenuItem.Click
        Dim CalibrationText As String = ""
        Dim x As UInt32
        Dim y As UInt32


        ' The file name is set before the With block, so the dialog opens with the *.zee pattern
        ' in its name box.
        OpenFileDialog1.FileName = "*.zee"
        With OpenFileDialog1
            .Filter = "*.zee|*.zee"
            .FilterIndex = 1
            .InitialDirectory = ""
            .Title = "Open .zee File"
            .RestoreDirectory = True
        End With

        If OpenFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then

            strFilename = OpenFileDialog1.FileName
            Dim fs As New StreamReader(strFilename)
            CalibrationText = fs.ReadToEnd
            fs.Close()
            fs = Nothing
        Else
            GoTo End3

        End If

        ' if no file was selected
        If CalibrationText.Length = Nothing Then GoTo End3

        'Check zee header
        Try
            ' find firmware code
            x = 0
            ' Scans one character at a time for the DC: tag. If the tag is missing, Substring runs
            ' past the end and throws, and the Catch reports incompatible data.
            While (Not CalibrationText.Substring(x, 3) = "DC:")
                x = x + 1
            End While
            x = x + 3
            y = 0
            ' The code ends at the first space after DC:; for "DC:123 " this gives x pointing at
            ' '1' and y = 3.
            While (Not CalibrationText.Substring(x + y, 1) = " ")
                y = y + 1
            End While
            ' The device-code check runs in its own Try before any control is changed, so a file
            ' for another device leaves the form untouched.
            If Not (CalibrationText.Substring(x, y) = DEVICE_CODE) Then
                MsgBox("Incompatible data!", vbOKOnly, "Error!")
                Exit Sub
            End If
        Catch
            MsgBox("Incompatible data!", vbOKOnly, "Error!")
            Exit Sub
        End Try
        ' Extract data
        Try
            ' find description
            x = 0
            While (Not CalibrationText.Substring(x, 3) = "D1:")
                x = x + 1
            End While
            x = x + 3
            ' Takes exactly 16 characters, matching the padding done on save; a shorter remainder
            ' throws and lands in the Catch.
            TextBoxDescription.Text = CalibrationText.Substring(x, 16)
            IgnMapSw.Focus()
            ' find data 
            x = 0
            While (Not CalibrationText.Substring(x, 3) = "ED:")
                x = x + 1
            End While
            x = x + 3
            ' Everything after ED: up to the end of the file goes to ShowCalibration, including
            ' any trailing line break.
            ShowCalibration(CalibrationText.Substring(x, CalibrationText.Length - x))

        Catch
            MsgBox("Incompatible data!", vbOKOnly, "Error!")
            Exit Sub
        End Try

End3:

    End Sub


    ''' <summary>
    ''' Programs the description and calibration into the device and verifies both by reading them
    ''' back. The jump labels order the cleanup: End1 sets the status label and re-enables the UI,
    ''' End2 hides the progress bar and restarts the timer, and End3 only moves focus.
    ''' </summary>
    Private Sub ButtonProgram_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonProgram.Click
        Dim x As UInt32
        Dim DataAll As String = ""
        Dim DataTail As String = ""
        Dim DataBulk(2048) As Byte


        ' if no connection -> exit
        If ftConnectStatus = 0 Then
            ' With no connection the timer was never stopped, so the code jumps to End2, which
            ' only hides the bar and re-enables the timer.
            GoTo End2
        End If

        If ControlRpmPointsMap1() = 1 Then
            MsgBox("Check RPM points in ignition map #1!", vbOKOnly, "Error!")
            ' A failed rpm check jumps to End3, before the UI is disabled, so there is nothing to
            ' restore.
            GoTo End3
        End If
        If ControlRpmPointsMap2() = 1 Then
            MsgBox("Check RPM points in ignition map #2!", vbOKOnly, "Error!")
            GoTo End3
        End If


        LabelRead.Text = "---"
        LabelRead.BackColor = Color.Gainsboro
        ' The timer is stopped so its connection polling does not use the FTDI link while the
        ' transfer runs.
        Timer1.Enabled = False ' stop the periodic timer
        EnableAllFunctions(False)   ' disable all buttons an deivce pganging

        ProgressBar.Value = 0
        ProgressBar.Visible = True


        ' check for any description on the target CPU
        ' check if the thread description has 16 characters
        WriteDescriptionToAvr(TextBoxDescription, DESCRIPTION_ADDR)

        ' The description is verified by reading it back from the same address. On a mismatch
        ' comErr is set and the calibration is not written.
        If (TextBoxDescription.Text <> ReadDescriptionFromAvr(DESCRIPTION_ADDR)) Then
            comErr = 1
            GoTo End1
        End If


        ' Collect calibration data all data and write to AVR    
        DataAll = CollectCalibration()

        ' Copies 130 bytes (x = 0 to 129). Each byte is two characters of DataAll, starting at
        ' character (x + CALIBRATION_ADDR) * 2, so DataAll is laid out from device address 0.
        For x = 0 To 129 Step 1
            DataBulk(x) = ConvertStrToDec(DataAll.Substring((x + CALIBRATION_ADDR) * 2, 2))
        Next

        ' start programming  
        ' calibration data do not change AVR program only data
        LabelProgram.BackColor = Color.Khaki
        LabelProgram.Text = "programming"

        ' WriteEep reports failure by setting comErr, which is checked right after the call.
        WriteEep(DataBulk, CALIBRATION_ADDR, LAST_AVR_ADDR, ProgressBar)
        If comErr = 1 Then GoTo End1
        LabelProgram.BackColor = Color.Gold
        LabelProgram.Text = "verifying"
        ' Lets the label repaint before the blocking read-back.
        System.Windows.Forms.Application.DoEvents()

        ' The read starts at address 0, like DataAll, so the same character offset selects the
        ' same bytes in both strings.
        DataTail = ReadEep(0, LAST_AVR_ADDR, ProgressBar)

        ' Compares 260 characters, which is the 130 bytes just written at two characters each. The
        ' new settings are applied only when every byte matches.
        If DataAll.Substring(CALIBRATION_ADDR * 2, 260) = DataTail.Substring(CALIBRATION_ADDR * 2, 260) Then
            AVR_ApplyNewSettings()
        Else
            comErr = 1
        End If


End1:
        ' Both the success and the error path arrive here; comErr decides the label colour and
        ' text.
        If comErr = 0 Then
            LabelProgram.BackColor = Color.LightGreen
            LabelProgram.Text = "ok"
        End If
        If comErr = 1 Then
            LabelProgram.BackColor = Color.Salmon
            LabelProgram.Text = "error"
        End If
        EnableAllFunctions(True)
End2:
        ProgressBar.Visible = False
        Timer1.Enabled = True ' start the periodic timer

End3:
        TextBoxDescription.Select(0, 0)
        IgnMapSw.Focus()

    End Sub

    ''' <summary>
    ''' Reads the description and the whole EEPROM from the device, reading each one twice to check
    ''' that the data is stable. The controls are filled only when both pairs of reads match.
    ''' </summary>
    Private Sub ButtonRead_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonRead.Click
        Dim DataAll As String = ""
        Dim DescriptionAvr As String

        ' if no connection -> exit
        If ftConnectStatus = 0 Then GoTo End2


        LabelProgram.Text = "---"
        LabelProgram.BackColor = Color.Gainsboro
        Timer1.Enabled = False ' stop the periodic timer
        EnableAllFunctions(False)   ' disable all buttons an deivce pganging


        ' check if the thread description has 16 characters
        DescriptionAvr = ReadDescriptionFromAvr(DESCRIPTION_ADDR)

        ' A second read of the description must equal the first; a difference counts as a
        ' communication error.
        If (DescriptionAvr <> ReadDescriptionFromAvr(DESCRIPTION_ADDR)) Then
            comErr = 1
            GoTo End1
        End If

        ProgressBar.Value = 0
        ProgressBar.Visible = True

        LabelRead.BackColor = Color.Khaki
        LabelRead.Text = "reading"
        System.Windows.Forms.Application.DoEvents()

        ' Reads the same address range as ButtonProgram_Click, so ShowCalibration gets the same
        ' layout that CollectCalibration produces.
        DataAll = ReadEep(0, LAST_AVR_ADDR, ProgressBar)
        If comErr = 1 Then GoTo End1

        LabelRead.BackColor = Color.Gold
        LabelRead.Text = "verifying"
        System.Windows.Forms.Application.DoEvents()

        ' The EEPROM is read a second time and must match the first read exactly, otherwise the
        ' data is thrown away.
        If (DataAll <> ReadEep(0, LAST_AVR_ADDR, ProgressBar)) Then
            comErr = 1
        End If
        If comErr = 1 Then GoTo End1

        LabelRead.BackColor = Color.LightGreen
        LabelRead.Text = "ok"
        ' Jumps over the error block to the code that fills the controls.
        GoTo End3
End1:
        If comErr = 1 Then
            LabelRead.BackColor = Color.Salmon
            LabelRead.Text = "error"
            ' On error the controls are not filled, the functions are enabled again, the progress
            ' bar is hidden and the timer restarted.
            EnableAllFunctions(True)
            GoTo End2
        End If
' Reached only when every check passed.
End3:
        ' write data to controls
        TextBoxDescription.Text = DescriptionAvr
        TextBoxDescription.Select(0, 0)
        IgnMapSw.Focus()
        ' The description is set before the calibration, and both come from the reads checked
        ' above.
        ShowCalibration(DataAll)

        EnableAllFunctions(True)
End2:
        ProgressBar.Visible = False
        Timer1.Enabled = True ' start the periodic timer

    End Sub

    ''' <summary>
    ''' Runs once per timer period as a small state machine. With no FTDI link it tries to connect.
    ''' With a link it checks the link and the CTS line, and when CTS is high and the AVR is not yet
    ''' known it identifies the device. It then updates the controls from the two status flags, and
    ''' the empty Catch drops any exception for that tick.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1.Tick

        ' connect to FT device
        Try

            ' ftConnectStatus and avrConnectStatus are shared with the AVR helper code; this
            ' handler sets them to 0 on a lost link and avrConnectStatus to 1 after a successful
            ' identification.
            If ftConnectStatus = 0 Then
                ' try to connect
                AVR_FT_Connect()
                If comErr = 1 Then
                    ' A failed connect goes straight to the display update, which shows "not
                    ' connected".
                    GoTo End1
                End If
                ' reset ready to send bit
                AVR_SetRTS(0)
            Else
                ' check if the connection with the FTDI device is not lost
                ' poll FT device every second
                If FT_GetStatus(ftHandle, rxSize, txSize, bW) <> FT_OK Then
                    ' If the status query fails, both links count as lost; the next tick tries to
                    ' connect again.
                    ftConnectStatus = 0
                    avrConnectStatus = 0
                    GoTo End1
                End If
                ' check DCTS bit and lost of FT device is
                ' detected when DCTS goes from LOW to HIGH
                If (AVR_GetCTS() = 0) Then
                    ' lost of AVR connection
                    avrConnectStatus = 0
                    ' reset ready to send bit     
                    FT_Write(ftHandle, vbNullChar, 1, bW)
                Else
                    ' check if the connection with the AVR device is established
                    If avrConnectStatus = 1 Then
                        ' An AVR already identified needs no new handshake; only the display is
                        ' refreshed.
                        GoTo End1
                    End If
                    ' if not check if the connection is established
                    ' clear input buffer
                    If FT_Purge(ftHandle, 1 Or 2) <> FT_OK Then
                        ' The mask 1 Or 2 asks the D2XX API to purge both the receive and the
                        ' transmit buffer. If this fails, the code jumps to End2 and skips the
                        ' whole display update for this tick.
                        comErr = 1
                        GoTo End2
                    End If
                    ' The UI is disabled while identifying, and EnableAllFunctions(True) turns it
                    ' back on; the status blocks below then disable the buttons again if needed.
                    EnableAllFunctions(False)
                    ' check if the connection is established and check AVR device identification number
                    ' AVR communication is OK
                    AVR_ReadDeviceIdent()
                    EnableAllFunctions(True)
                    If comErr = 1 Then
                        avrConnectStatus = 0
                    Else
                        avrConnectStatus = 1
                    End If
                End If
            End If

End1:
            ' if ftdi is not connected
            If ftConnectStatus = 0 Then
                ' disable all controls
                TabControl1.Enabled = False
                ' With no FTDI device, the whole tab control and the File menu are locked.
                FileToolStripMenuItem.Enabled = False
                ' chage info text
                TextBoxFTconnect.BackColor = Color.Salmon
                TextBoxFTconnect.Text = "not connected"
            End If
            ' if ftdi is connected
            If ftConnectStatus = 1 Then
                ' enable all controls
                TabControl1.Enabled = True
                FileToolStripMenuItem.Enabled = True
                ' change info text
                TextBoxFTconnect.BackColor = Color.LightGreen
                TextBoxFTconnect.Text = "connected"
            End If

            ' Without an AVR, the device text fields are cleared and the parameter controls go
            ' back to the layout used for versions other than 00 to 02.
            If avrConnectStatus = 0 Then
                ' change info text
                TextBoxAVRconnect.BackColor = Color.Salmon
                TextBoxAVRconnect.Text = "not connected"

                TextBoxSoftwareVer.BackColor = Color.Gainsboro
                TextBoxSoftwareVer.Text = ""
                ' diseble all buttons to avoid avr programming 
                ButtonRead.Enabled = False
                ButtonProgram.Enabled = False
                ' disable menu
                MonitorToolStripMenuItem.Enabled = False
                IgnitionTest.Enabled = False
                AvrDeviceVerTxt = ""
                AvrSoftwareVer = ""

                MinStartingRpm.Visible = True
                MinStartingRpmLabel.Visible = True
                NrRevsWithoutIgn.Visible = True
                NrRevsWithoutIgnLabel.Visible = True
                RevLimit.Visible = False
                RevLimitLabel.Visible = False
                RevLimit1.Visible = True
                RevLimit1Label.Visible = True
                RevLimit2.Visible = True
                RevLimit2Label.Visible = True
                LatchingStopEnable.Visible = True


                LabelRead.Text = "---"
                LabelRead.BackColor = Color.Gainsboro
                LabelProgram.Text = "---"
                LabelProgram.BackColor = Color.Gainsboro

            End If

            If avrConnectStatus = 1 Then
                ' change info text
                TextBoxAVRconnect.BackColor = Color.SkyBlue

                ' Read, program, monitor and spark test are enabled only when the device name
                ' matches DEVICE_NAME.
                If AvrDeviceVerTxt = DEVICE_NAME Then
                    TextBoxAVRconnect.Text = AvrDeviceVerTxt
                    ' enable all buttons
                    ButtonRead.Enabled = True
                    ButtonProgram.Enabled = True
                    ' enable menu
                    MonitorToolStripMenuItem.Enabled = True
                    IgnitionTest.Enabled = True
                End If

                If AvrDeviceVerTxt <> DEVICE_NAME Then
                    TextBoxAVRconnect.Text = "not supported"
                    ' diseble all buttons to avoid avr programming 
                    ButtonRead.Enabled = False
                    ButtonProgram.Enabled = False
                    ' disable menu
                    MonitorToolStripMenuItem.Enabled = False
                    IgnitionTest.Enabled = False
                End If

                TextBoxSoftwareVer.BackColor = Color.SkyBlue
                TextBoxSoftwareVer.Text = AvrSoftwareVer
                ' disable not available functions for this device
                If (AvrSoftwareVer.Substring(4, 2) = "00" Or AvrSoftwareVer.Substring(4, 2) = "01" Or AvrSoftwareVer.Substring(4, 2) = "02") Then
                    MinStartingRpm.Visible = False
                    MinStartingRpmLabel.Visible = False
                    NrRevsWithoutIgn.Visible = False
                    NrRevsWithoutIgnLabel.Visible = False
                    RevLimit.Visible = True
                    RevLimitLabel.Visible = True
                    RevLimit1.Visible = False
                    RevLimit1Label.Visible = False
                    RevLimit2.Visible = False
                    RevLimit2Label.Visible = False
                    LatchingStopEnable.Visible = False
                Else
                    MinStartingRpm.Visible = True
                    MinStartingRpmLabel.Visible = True
                    NrRevsWithoutIgn.Visible = True
                    NrRevsWithoutIgnLabel.Visible = True
                    RevLimit.Visible = False
                    RevLimitLabel.Visible = False
                    RevLimit1.Visible = True
                    RevLimit1Label.Visible = True
                    RevLimit2.Visible = True
                    RevLimit2Label.Visible = True
                    LatchingStopEnable.Visible = True
                End If

                ' LobeLength and StartingRetard are shown only when those two characters are
                ' exactly "04".
                If (AvrSoftwareVer.Substring(4, 2) <> "04") Then
                    LobeLength.Visible = False
                    LobeLengthLabel.Visible = False
                    StartingRetard.Visible = False
                    StartingRetardLabel.Visible = False
                Else
                    LobeLength.Visible = True
                    LobeLengthLabel.Visible = True
                    StartingRetard.Visible = True
                    StartingRetardLabel.Visible = True
                End If
            End If


End2:

        Catch
        End Try

    End Sub

    ''' <summary>
    ''' Sets the same eight controls on or off together. Timer1_Tick may later disable the buttons
    ''' and menus again, depending on the connection state.
    ''' </summary>
    Private Sub EnableAllFunctions(ByVal _Enable As Boolean)

        If _Enable = False Then
            ButtonProgram.Enabled = False
            ButtonRead.Enabled = False
            TabControl1.Enabled = False
            FileToolStripMenuItem.Enabled = False
            MonitorToolStripMenuItem.Enabled = False
            AboutToolStripMenuItem.Enabled = False
            TextBoxDescription.Enabled = False
            IgnitionTest.Enabled = False
        End If
        If _Enable = True Then
            ButtonProgram.Enabled = True
            ButtonRead.Enabled = True
            TabControl1.Enabled = True
            FileToolStripMenuItem.Enabled = True
            MonitorToolStripMenuItem.Enabled = True
            AboutToolStripMenuItem.Enabled = True
            TextBoxDescription.Enabled = True
            IgnitionTest.Enabled = True
        End If

    End Sub


    Private Sub ButtonPlusIgn1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonPlusIgn1.Click
        Dim Angle As NumericUpDown

        Try
            For i As Integer = 1 To NrOfIgnControls
                Angle = Ign1Angle.Angle(i)
                ' Raises every angle by 0.1 while it is below 85, so 84.9 becomes 85.0 and 85
                ' stays as it is. The loop covers all 12 points, including those ManageControls
                ' disabled. If a control rejects the new value, the exception stops the loop there
                ' and later points are not changed.
                If Angle.Value < 85 Then Angle.Value = Angle.Value + 0.1
            Next
        Catch
        End Try
    End Sub

    Private Sub ButtonMinusIgn1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonMinusIgn1.Click
        Dim Angle As NumericUpDown

        Try
            For i As Integer = 1 To NrOfIgnControls
                Angle = Ign1Angle.Angle(i)
                ' Lowers every angle by 0.1 while it is above 0. A value the control rejects ends
                ' the loop through the empty Catch.
                If Angle.Value > 0 Then Angle.Value = Angle.Value - 0.1
            Next
        Catch
        End Try
    End Sub

    Private Sub ButtonPlusIgn2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonPlusIgn2.Click
        Dim Angle As NumericUpDown

        Try
            For i As Integer = 1 To NrOfIgnControls
                Angle = Ign2Angle.Angle(i)
                ' Same step and limit as ButtonPlusIgn1_Click, applied to map 2.
                If Angle.Value < 85 Then Angle.Value = Angle.Value + 0.1
            Next
        Catch
        End Try
    End Sub

    Private Sub ButtonMinusIgn2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonMinusIgn2.Click
        Dim Angle As NumericUpDown

        Try
            For i As Integer = 1 To NrOfIgnControls
                Angle = Ign2Angle.Angle(i)
                ' Same as ButtonMinusIgn1_Click, applied to map 2.
                If Angle.Value > 0 Then Angle.Value = Angle.Value - 0.1
            Next
        Catch
        End Try
    End Sub

    Private Sub IgnMapSw_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles IgnMapSw.CheckedChanged

        ' IgnMap is available only while the switch is unchecked.
        If IgnMapSw.Checked = True Then
            IgnMap.Enabled = False
        Else
            IgnMap.Enabled = True
        End If


    End Sub

    Private Sub NrIgnPointsMap1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NrIgnPointsMap1.ValueChanged

        ' The controls are enabled or disabled before the chart is redrawn.
        ManageControls()
        DrawIgnChart()

    End Sub


    Private Sub NrIgnPointsMap2_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NrIgnPointsMap2.ValueChanged

        ManageControls()
        DrawIgnChart()

    End Sub

    ''' <summary>
    ''' Enables the first N rpm and angle editors of each map, where N is the map's point count, and
    ''' disables the rest. The first loop starts one past the end and skips that index with its
    ''' guard. For N = 8 it disables points 12 down to 9, and the second loop enables points 1 to 8.
    ''' For N = 12 neither guard passes, so nothing is disabled.
    ''' </summary>
    Private Sub ManageControls()

        Dim _Rpm As NumericUpDown
        Dim _Angle As NumericUpDown
        Dim Pos As Integer


        Try
            ' Manage visibility of controls
            ' map1
            Pos = NrIgnPointsMap1.Value + 1
            ' Counting down from NrOfIgnControls + 1 to N + 1 runs no loop at all if N + 1 is
            ' larger. The i < NrOfIgnControls + 1 check keeps indexing inside 1 to 12.
            For i As Integer = NrOfIgnControls + 1 To Pos Step -1
                If i < NrOfIgnControls + 1 Then
                    _Rpm = Ign1Rpm.Rpm(i)
                    _Rpm.Enabled = False
                    _Angle = Ign1Angle.Angle(i)
                    _Angle.Enabled = False

                End If
            Next
            Pos = NrIgnPointsMap1.Value


            For i As Integer = 1 To Pos
                _Rpm = Ign1Rpm.Rpm(i)
                _Rpm.Enabled = True
                _Angle = Ign1Angle.Angle(i)
                _Angle.Enabled = True

            Next

            ' map2
            Pos = NrIgnPointsMap2.Value + 1
            For i As Integer = NrOfIgnControls + 1 To Pos Step -1
                If i < NrOfIgnControls + 1 Then
                    _Rpm = Ign2Rpm.Rpm(i)
                    _Rpm.Enabled = False
                    _Angle = Ign2Angle.Angle(i)
                    _Angle.Enabled = False
                End If
            Next
            Pos = NrIgnPointsMap2.Value

            For i As Integer = 1 To Pos
                _Rpm = Ign2Rpm.Rpm(i)
                _Rpm.Enabled = True
                _Angle = Ign2Angle.Angle(i)
                _Angle.Enabled = True
            Next
        Catch
        End Try

    End Sub


    Private Sub AboutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutToolStripMenuItem.Click

        FormAbout.Show()

    End Sub

    Private Sub TextBoxDescription_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxDescription.Click
        ' Clicking a non-empty description asks whether to clear it; an empty box is left alone.
        If TextBoxDescription.Text.Length > 0 Then
            Dim result As DialogResult = MsgBox("New Description?", MsgBoxStyle.OkCancel, " ")
            If result = DialogResult.OK Then
                TextBoxDescription.Text = ""
            End If
        End If
    End Sub

    Private Sub MonitorToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MonitorToolStripMenuItem.Click
        FormMonitor.Show()
    End Sub

    ''' <summary>
    ''' Copies the area of the screen covered by the form, from its top-left corner, into
    ''' memoryImage. The previous bitmap is disposed first, so only one capture is held at a time.
    ''' </summary>
    Private Sub CaptureScreen()
        Dim myGraphics As Graphics = Me.CreateGraphics()
        Dim s As Size = Me.Size
        If memoryImage IsNot Nothing Then memoryImage.Dispose()
        memoryImage = New Bitmap(s.Width, s.Height, myGraphics)
        Dim memoryGraphics As Graphics = Graphics.FromImage(memoryImage)
        ' This copies screen pixels, so whatever is drawn over the form at that moment is captured
        ' too.
        memoryGraphics.CopyFromScreen(Me.Location.X, Me.Location.Y, 0, 0, s)
        memoryGraphics.Dispose()
        myGraphics.Dispose()
    End Sub

    ''' <summary>
    ''' Scales the captured bitmap to fill the page inside its margins; this can change the image's
    ''' aspect ratio.
    ''' </summary>
    Private Sub printDocument1_PrintPage(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles printDocument1.PrintPage
        'Display the content in the PrintPreviewDialog, here we're drawing the bitmap of this form.
        e.Graphics.DrawImage(memoryImage, e.PageSettings.Margins.Left, e.PageSettings.Margins.Top, e.PageBounds.Width - e.PageSettings.Margins.Left - e.PageSettings.Margins.Right, e.PageBounds.Height - e.PageSettings.Margins.Top - e.PageSettings.Margins.Bottom)
    End Sub

    Private Sub initPageSetupDialog()
        pageSetupDialog1.PageSettings = New PageSettings()
    End Sub

    ''' <summary>
    ''' Captures the form and prints it in landscape, using the margins from pageSetupDialog1.
    ''' </summary>
    Private Sub printExecute()
        IgnMapSw.Focus()

        ' Give some time to refresh everything
        Me.Refresh()
        Me.Refresh()
        Me.Refresh()

        ' The capture is taken before the print dialog opens, so the dialog is not in the image.
        CaptureScreen()

        'Show the dialog that the user can set their print preference.
        If PrintDialog1.ShowDialog() = DialogResult.OK Then
            printDocument1.PrinterSettings = PrintDialog1.PrinterSettings
            printDocument1.DefaultPageSettings.Landscape = True  '  landscape by default
            ' Takes only the margins from the page setup; the orientation is forced to landscape
            ' on the line above.
            printDocument1.DefaultPageSettings.Margins = pageSetupDialog1.PageSettings.Margins '  use changed marings
            printDocument1.Print()
        End If
    End Sub

    ''' <summary>
    ''' Resets the page setup to landscape and shows it with orientation locked, like
    ''' PrintToolStripMenuItem_Click.
    ''' </summary>
    Private Sub PageSetupToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        pageSetupDialog1.PageSettings = New PageSettings()
        pageSetupDialog1.PageSettings.Landscape = True '  landscape by default
        pageSetupDialog1.AllowOrientation = False '  do not allow orientation change
        pageSetupDialog1.ShowDialog()
    End Sub

    Private Sub PrintToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintToolStripMenuItem.Click
        ' A new PageSettings each time resets the margins before the dialog is shown. Whatever the
        ' user enters there is what printExecute uses.
        pageSetupDialog1.PageSettings = New PageSettings()
        pageSetupDialog1.PageSettings.Landscape = True  ' landscape by default
        pageSetupDialog1.AllowOrientation = False '  do not allow orientation change
        pageSetupDialog1.ShowDialog()

        ' The parameters tab is selected before printing, so that tab is what gets captured.
        TabControl1.SelectedTab = TabIgnParameters
        printExecute()
    End Sub

    Private Sub ButtonIgnitionTest_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonIgnitionTest.Click
        AVR_SendCommand(EXECUTE_SPARK_TEST)
    End Sub

    Private Sub TriggerMode_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TriggerMode.SelectedIndexChanged
        ' Indexes above 1 force PulsesPerRev to 1 and lock it.
        If TriggerMode.SelectedIndex > 1 Then
            PulsesPerRev.Value = 1
            PulsesPerRev.Enabled = False
        Else
            PulsesPerRev.Enabled = True
        End If

        ' LobeLength is available only for index 1, and StartingRetard only while LobeLength is
        ' also above 0.
        If TriggerMode.SelectedIndex = 1 Then
            LobeLength.Enabled = True

            If LobeLength.Value > 0 Then
                StartingRetard.Enabled = True
            End If
        Else
            LobeLength.Enabled = False
            StartingRetard.Enabled = False

        End If
    End Sub

    Private Sub LobeLength_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LobeLength.ValueChanged

        ' Keeps StartingRetard tied to LobeLength, so a lobe length of 0 disables it.
        If LobeLength.Value = 0 Then
            StartingRetard.Enabled = False
        Else
            StartingRetard.Enabled = True
        End If

    End Sub

End Class
