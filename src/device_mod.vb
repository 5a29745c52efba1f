''' <summary>
''' Maps the PDCIS-A01T calibration image to and from Form1's controls. The image is a string with
''' two characters per byte, so byte address a starts at character 2a, and 16-bit values take four
''' characters; the *_ADDR constants give those byte positions. ShowCalibration parses an image into
''' the controls, scaling each field, and CollectCalibration rebuilds a 139-byte image from the same
''' controls in the same byte order, with the inverse scaling. ControlRpmPointsMap1 and
''' ControlRpmPointsMap2 check that the used rpm points of each map rise strictly.
''' </summary>
Module device_mod
    '************************ device constants for PDCIS-A01T ************************************
    Public Const DEVICE_NAME = "PDCIS-A01T"
    ''' <summary>
    ''' Written as the first two bytes (four characters) of every image CollectCalibration builds.
    ''' </summary>
    Public Const DEVICE_CODE As UShort = 437

    Public Const DESCRIPTION_ADDR As UShort = 496
    Public Const CALIBRATION_ADDR As UShort = 9

    Public Const DEVICE_VER_ADDR As UShort = 0
    Public Const SOFTWARE_VER_ADDR As UShort = 3

    Public Const STATIC_ANGLE_ADDR As UShort = 9
    Public Const REV_LIMIT_ADDR As UShort = 11
    Public Const DELAY_COMP_ADDR As UShort = 12
    Public Const TRIGGER_TYPE_ADDR As UShort = 13
    Public Const SETTING_NR_ADDR As UShort = 14

    ''' <summary>
    ''' Bytes 15-86 hold three 12-point angle blocks of 2 bytes per point: map 1 twice (15-38 and
    ''' 39-62), then map 2 (63-86); ShowCalibration reads map 1 from the second copy at 39.
    ''' </summary>
    Public Const ANGLE_ADDR As UShort = 15
    ''' <summary>
    ''' Bytes 87-122 hold three 12-byte rpm blocks in the same pattern: map 1 at 87 and 99, map 2 at
    ''' 111.
    ''' </summary>
    Public Const REV_ADDR As UShort = 87
    ''' <summary>
    ''' Three point-count bytes follow at 123-125: map 1 twice, then map 2; ShowCalibration reads
    ''' bytes 124 and 125.
    ''' </summary>
    Public Const NR_IGN_POINTS_ADDR As UShort = 123
    Public Const ADVANCE_ADDR As UShort = 126
    Public Const IGN_MAP_SW_ADDR As UShort = 127
    Public Const TRIGGER_MODE_ADDR As UShort = 128

    Public Const STOP_SW_MODE_ADDR As UShort = 129
    Public Const SHIFT_LIGHT_ADDR As UShort = 130
    Public Const SHIFT_KILL_TIME_ADDR As UShort = 131
    Public Const MIN_STARTING_RPM_ADDR As UShort = 132
    Public Const NR_REVS_WITHOUT_IGN_ADDR As UShort = 133
    Public Const REV_LIMIT_2_ADDR As UShort = 134
    Public Const LATCHING_STOP_ENABLE_ADDR As UShort = 135
    Public Const LOBE_LENGTH_ADDR As UShort = 136
    Public Const STARTING_RETARD_ADDR As UShort = 138
    ''' <summary>
    ''' Equals the image length in bytes: starting retard at byte 138 is the final field, giving 278
    ''' characters.
    ''' </summary>
    Public Const LAST_AVR_ADDR As UShort = 139

    '******************************** private module methods **********************************************
    Private Sub ShowAngleArray(ByVal array As ClassDrawMap, NrOfControls As Integer, ByVal addr As UShort, ByVal dString As String)
        Dim angle As NumericUpDown
        For ii As Byte = 0 To NrOfControls - 1
            angle = array.Angle(ii + 1)
            angle.Value = Convert16StrToDec(dString.Substring((addr + ii * 2) * 2, 4)) / 10
        Next
    End Sub
    ''' <summary>
    ''' Each rpm point is one byte in hundreds of rpm: for addr 99 and ii = 0 it reads characters
    ''' 198-199, and a stored 35 shows as 3500.
    ''' </summary>
    Private Sub ShowRpmArray(ByVal array As ClassDrawMap, NrOfControls As Integer, ByVal addr As UShort, ByVal dString As String)
        Dim rpm As NumericUpDown
        For ii As Byte = 0 To NrOfControls - 1
            rpm = array.Rpm(ii + 1)
            rpm.Value = ConvertStrToDec(dString.Substring((addr + ii) * 2, 2)) * 100
        Next
    End Sub
    '******************************** public module methods *************************************************
    Public Sub ShowCalibration(dataString As String)
        ' ********* read constants form serial data *************************	
        Try
            ' Character 18 is byte 9 (STATIC_ANGLE_ADDR); each later fixed offset here is twice
            ' its byte address, e.g. 256 is TRIGGER_MODE_ADDR 128.
            Form1.StaticAngle.Value = Convert16StrToDec(dataString.Substring(18, 4)) / 10
            Form1.RevLimit.Value = ConvertStrToDec(dataString.Substring(22, 2)) * 100
            ' RevLimit and RevLimit1 both load from byte 11; CollectCalibration decides which of
            ' them is written back.
            Form1.RevLimit1.Value = ConvertStrToDec(dataString.Substring(22, 2)) * 100
            Form1.DelayComp.Value = ConvertStrToDec(dataString.Substring(24, 2)) * 10
            Form1.PulsesPerRev.Value = ConvertStrToDec(dataString.Substring(26, 2))
            Form1.IgnMap.Value = ConvertStrToDec(dataString.Substring(28, 2))
            ShowAngleArray(Form1.Ign1Angle, Form1.NrOfIgnControls, 39, dataString)
            ShowAngleArray(Form1.Ign2Angle, Form1.NrOfIgnControls, 63, dataString)
            ShowRpmArray(Form1.Ign1Rpm, Form1.NrOfIgnControls, 99, dataString)
            ShowRpmArray(Form1.Ign2Rpm, Form1.NrOfIgnControls, 111, dataString)
            Form1.NrIgnPointsMap1.Value = ConvertStrToDec(dataString.Substring(248, 2))
            Form1.NrIgnPointsMap2.Value = ConvertStrToDec(dataString.Substring(250, 2))
            Form1.Advance.Value = ConvertStrToSignedDec(dataString.Substring(252, 2)) / 10
            Form1.IgnMapSw.Checked = ConvertStrToDec(dataString.Substring(254, 2)) <> 0
            ' The stored trigger mode starts at 1 while the list index starts at 0, so a stored 1
            ' selects the first entry; CollectCalibration adds the 1 back.
            Form1.TriggerMode.SelectedIndex = ConvertStrToDec(dataString.Substring(256, 2)) - 1
            Form1.StopSwitchMode.SelectedIndex = ConvertStrToDec(dataString.Substring(258, 2))
            Form1.ShiftLight.Value = ConvertStrToDec(dataString.Substring(260, 2)) * 100
            Form1.ShiftKillTime.Value = ConvertStrToDec(dataString.Substring(262, 2))
        Catch Ex As System.Exception
            MsgBox("Some data points exceeds limits.", , "Error!")
        End Try
        ' Bytes 132-138 are read separately, so an image that ends before them (under 278
        ' characters) still loads all the fields above.
        Try
            Form1.MinStartingRpm.Value = ConvertStrToDec(dataString.Substring(264, 2)) * 10
            Form1.NrRevsWithoutIgn.Value = ConvertStrToDec(dataString.Substring(266, 2))
            Form1.RevLimit2.Value = ConvertStrToDec(dataString.Substring(268, 2)) * 100
            Form1.LatchingStopEnable.Checked = ConvertStrToDec(dataString.Substring(270, 2)) <> 0
            Form1.LobeLength.Value = Convert16StrToDec(dataString.Substring(272, 4)) / 10
            Form1.StartingRetard.Value = ConvertStrToDec(dataString.Substring(276, 2)) / 10
        Catch ex As Exception
            ' Defaults are used when the tail is missing or invalid; the second rev limit falls
            ' back to the main one.
            Form1.MinStartingRpm.Value = 200
            Form1.NrRevsWithoutIgn.Value = 1
            Form1.RevLimit2.Value = Form1.RevLimit.Value
            Form1.LatchingStopEnable.Checked = False
            Form1.LobeLength.Value = 0
            Form1.StartingRetard.Value = 0
        End Try
    End Sub
    Public Function CollectCalibration() As String

        ' Header bytes 0-8 hold the device code (2 bytes) followed by seven zero bytes, so the
        ' static angle lands at byte 9, where ShowCalibration expects it.
        Dim dataString As String = Convert16DecToStr(DEVICE_CODE)
        dataString += "00"
        dataString += "00000000"
        dataString += "0000"

        ' This is the inverse of the read scaling: 12.5 degrees is stored as 125.
        dataString += Convert16DecToStr(Form1.StaticAngle.Value * 10)   ' 16 bits
        If avrConnectStatus = 0 Then
            dataString += ConvertDecToStr(Form1.RevLimit1.Value / 100) 'set new day limit if avr is not conected
        Else
            ' When avrConnectStatus is nonzero, AvrSoftwareVer must have at least six characters;
            ' characters 4-5 equal to 00, 01 or 02 select RevLimit, and anything else selects
            ' RevLimit1.
            If AvrSoftwareVer.Substring(4, 2) = "00" Or AvrSoftwareVer.Substring(4, 2) = "01" Or AvrSoftwareVer.Substring(4, 2) = "02" Then
                'for avr ver 1.0 and 1.1
                dataString += ConvertDecToStr(Form1.RevLimit.Value / 100) ' set new night limit if avr is conected
            Else
                'for avr ver 1.2, 1.3, 1.4
                dataString += ConvertDecToStr(Form1.RevLimit1.Value / 100) ' set new night limit if avr is conected
            End If
        End If
        dataString += ConvertDecToStr(Form1.DelayComp.Value / 10)

        dataString += ConvertDecToStr(Form1.PulsesPerRev.Value)
        dataString += ConvertDecToStr(Form1.IgnMap.Value)
        ' ignition angle array
        ' ign1 array angle [0 - 11]
        Dim ign As ClassDrawMap
        ign = Form1.Ign1Angle
        Dim angle As NumericUpDown
        Dim ii As Byte

        ' The loop bounds are fixed at 12 points, independent of Form1.NrOfIgnControls, so each
        ' angle row must hold at least 12 controls.
        For ii = 0 To 11 Step 1
            angle = ign.Angle(ii + 1)
            dataString += Convert16DecToStr(angle.Value * 10)
        Next
        ' ignition angle array
        ' ign1 array angle [12 - 23]
        ign = Form1.Ign1Angle
        ' Map 1 angles are written a second time to fill bytes 39-62, the copy that
        ' ShowCalibration reads back.
        For ii = 0 To 11 Step 1
            angle = ign.Angle(ii + 1)
            dataString += Convert16DecToStr(angle.Value * 10)
        Next
        '''''''''''''''''''''''''''''''''''''''''''

        'ignition angle array
        'Ign2 array angle [0 - 11]
        ign = Form1.Ign2Angle
        For ii = 0 To 11 Step 1
            angle = ign.Angle(ii + 1)
            dataString += Convert16DecToStr(angle.Value * 10)
        Next
        ' ignition rpm array
        ' ign1 array [0 - 11]
        ign = Form1.Ign1Rpm
        Dim rpm As NumericUpDown
        For ii = 0 To 11 Step 1
            rpm = ign.Rpm(ii + 1)
            ' Rpm values are stored in hundreds: 3500 becomes 35 in one byte.
            dataString += ConvertDecToStr(rpm.Value / 100)
        Next
        ' ign1 array [12 - 23]
        ign = Form1.Ign1Rpm
        For ii = 0 To 11 Step 1
            rpm = ign.Rpm(ii + 1)
            dataString += ConvertDecToStr(rpm.Value / 100)
        Next
        ''''''''''''''''''''''''''''''''''''''''''''''''
        ' ign2 array [0 - 11]
        ign = Form1.Ign2Rpm
        For ii = 0 To 11 Step 1
            rpm = ign.Rpm(ii + 1)
            dataString += ConvertDecToStr(rpm.Value / 100)
        Next
        ' additional enjection points
        ' arrays number [0 - 2]
        dataString += ConvertDecToStr(Form1.NrIgnPointsMap1.Value)
        ' Map 1's point count is written twice, so bytes 124 and 125 carry maps 1 and 2 where
        ' ShowCalibration reads them.
        dataString += ConvertDecToStr(Form1.NrIgnPointsMap1.Value)
        dataString += ConvertDecToStr(Form1.NrIgnPointsMap2.Value)
        'advance
        dataString += ConvertDecToStr(Form1.Advance.Value * 10)
        'ign map switch
        dataString += ConvertDecToStr(If(Form1.IgnMapSw.Checked, 1, 0))
        'trigger type
        dataString += ConvertDecToStr(Form1.TriggerMode.SelectedIndex + 1)
        'stop switch mode
        dataString += ConvertDecToStr(Form1.StopSwitchMode.SelectedIndex)
        'shift light value
        dataString += ConvertDecToStr(Form1.ShiftLight.Value / 100)
        'shift ligt protection
        dataString += ConvertDecToStr(Form1.ShiftKillTime.Value)
        'hot start min speed
        dataString += ConvertDecToStr(Form1.MinStartingRpm.Value / 10)
        'Number of revolutions without ignition buring STARTING.
        dataString += ConvertDecToStr(Form1.NrRevsWithoutIgn.Value)
        'Night rev limit
        dataString += ConvertDecToStr(Form1.RevLimit2.Value / 100)
        'Latching stop enable
        dataString += ConvertDecToStr(If(Form1.LatchingStopEnable.Checked, 1, 0))
        ' Lobe length is the only 16-bit field after the arrays and occupies bytes 136-137, so
        ' starting retard lands at byte 138.
        dataString += Convert16DecToStr(Form1.LobeLength.Value * 10)
        dataString += ConvertDecToStr(Form1.StartingRetard.Value * 10)

        ' function return 
        Return dataString
    End Function
    ''' <summary>
    ''' Returns 1 as soon as a used rpm point is not above the one before it, otherwise 0; only the
    ''' first NrIgnPointsMap1 points are compared. For 1000, 2000, 2000 the pair at i = 2 fails and
    ''' 1 is returned; with a single point the loop does not run and 0 is returned. The return type
    ''' is Object because none is declared.
    ''' </summary>
    Public Function ControlRpmPointsMap1()
        Dim grafic As ClassDrawMap = Form1.Ign1Rpm
        Dim value1 As Integer
        Dim value2 As Integer
        Dim okNotOk As Byte = 0
        Dim point As NumericUpDown
        For i As Byte = 1 To Form1.NrIgnPointsMap1.Value - 1
            point = grafic.Rpm(i)
            ' Decimal Value is converted to Integer, which is exact for rpm steps of 100.
            value1 = point.Value
            point = grafic.Rpm(i + 1)
            value2 = point.Value
            If value1 >= value2 Then
                okNotOk = 1
                Exit For
            End If
        Next
        Return okNotOk
    End Function
    ''' <summary>
    ''' Runs the same check for map 2, bounded by NrIgnPointsMap2 and reading Form1.Ign2Rpm.
    ''' </summary>
    Public Function ControlRpmPointsMap2()
        Dim grafic As ClassDrawMap = Form1.Ign2Rpm
        Dim value1 As Integer
        Dim value2 As Integer
        Dim okNotOk As Byte = 0
        Dim point As NumericUpDown
        For i As Byte = 1 To Form1.NrIgnPointsMap2.Value - 1
            point = grafic.Rpm(i)
            value1 = point.Value
            point = grafic.Rpm(i + 1)
            value2 = point.Value
            If value1 >= value2 Then
                okNotOk = 1
                Exit For
            End If
        Next
        Return okNotOk
    End Function
End Module
