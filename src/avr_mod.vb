''' <summary>
''' The link to the unit through the FTDI programmer. Every call sets comErr to 0 when it succeeds
''' and to 1 when it fails.
''' </summary>
Module avr_mod
    '******************************** link protocol ************************************************
    ' Each command is a command byte and its arguments, and the unit answers every command.
    Public Const CMD_READ As Byte = &H52      ' "R", address high, address low -> the byte there
    Public Const CMD_WRITE As Byte = &H57     ' "W", address high, address low, byte -> the byte written
    Public Const CMD_EXECUTE As Byte = &H58   ' "X", command number -> the command number
    Public Const CMD_MONITOR As Byte = &H4D   ' "M" -> engine speed [rpm], ignition angle [0.1 deg], 16 bits each
    Public Const EXECUTE_SPARK_TEST As Byte = 0
    Public Const EXECUTE_APPLY_SETTINGS As Byte = 1

    Const CTS_BIT As UInt32 = &H10            ' CTS in the programmer's modem status
    Const AVR_TIMEOUT_MS As Integer = 200     ' how long the unit may take to answer

    Public ftHandle As UInt32
    Public ftConnectStatus As Byte = 0
    Public avrConnectStatus As Byte = 0
    Public comErr As Byte = 0
    Public AvrDeviceVerTxt As String = ""
    Public AvrSoftwareVer As String = ""

    '******************************** private module methods **********************************************
    Private Sub CheckFt(ByVal ftStatus As Integer)
        If ftStatus = FT_OK Then comErr = 0 Else comErr = 1
    End Sub
    Private Function AddrToStr(ByVal addr As Integer) As String
        Return ChrW(addr >> 8) & ChrW(addr And &HFF)
    End Function
    ''' <summary>
    ''' Sends one command and waits for its answer of answerLength bytes.
    ''' </summary>
    Private Function AvrTransfer(ByVal command As String, ByVal answerLength As UInt32) As Byte()
        Dim answer(answerLength - 1) As Byte
        Dim rxSize, txSize, events, bW As UInt32
        Dim started As Date = Now
        CheckFt(FT_Write(ftHandle, command, command.Length, bW))
        Do While comErr = 0
            CheckFt(FT_GetStatus(ftHandle, rxSize, txSize, events))
            If rxSize >= answerLength Then
                CheckFt(FT_Read(ftHandle, answer, answerLength, bW))
                If bW <> answerLength Then comErr = 1
                Exit Do
            End If
            If (Now - started).TotalMilliseconds > AVR_TIMEOUT_MS Then comErr = 1
            Threading.Thread.Sleep(1)
        Loop
        Return answer
    End Function

    '******************************** public module methods *************************************************
    ''' <summary>
    ''' Opens the programmer, the first FTDI device.
    ''' </summary>
    Public Sub AVR_FT_Connect()
        CheckFt(FT_Open(0, ftHandle))
        If comErr = 0 Then ftConnectStatus = 1
    End Sub
    Public Sub AVR_SetRTS(ByVal n As Byte)
        If n = 0 Then CheckFt(FT_ClrRts(ftHandle)) Else CheckFt(FT_SetRts(ftHandle))
    End Sub
    ''' <summary>
    ''' 1 while CTS is high, that is while a unit is attached, else 0.
    ''' </summary>
    Public Function AVR_GetCTS() As Byte
        Dim modemStatus As UInt32
        CheckFt(FT_GetModemStatus(ftHandle, modemStatus))
        If comErr = 0 And (modemStatus And CTS_BIT) <> 0 Then Return 1
        Return 0
    End Function
    ''' <summary>
    ''' Reads the header: the device code at DEVICE_VER_ADDR and the four version bytes at
    ''' SOFTWARE_VER_ADDR, whose third byte is the version code.
    ''' </summary>
    Public Sub AVR_ReadDeviceIdent()
        Dim header As String = ReadEep(DEVICE_VER_ADDR, SOFTWARE_VER_ADDR + 4)
        If comErr = 1 Then Exit Sub
        Dim code As Integer = Convert16StrToDec(header.Substring(DEVICE_VER_ADDR * 2, 4))
        If code = DEVICE_CODE Then
            AvrDeviceVerTxt = DEVICE_NAME
        Else
            AvrDeviceVerTxt = code
        End If
        AvrSoftwareVer = header.Substring(SOFTWARE_VER_ADDR * 2, 8)
    End Sub
    ''' <summary>
    ''' Writes data(0), data(1), ... to the addresses first to last - 1. Each write is checked
    ''' against the byte the unit answers.
    ''' </summary>
    Public Sub WriteEep(ByVal data() As Byte, ByVal first As UShort, ByVal last As UShort, Optional ByVal bar As ProgressBar = Nothing)
        If bar IsNot Nothing Then bar.Maximum = last - first
        For addr As Integer = first To last - 1
            Dim answer() As Byte = AvrTransfer(ChrW(CMD_WRITE) & AddrToStr(addr) & ChrW(data(addr - first)), 1)
            If comErr = 0 And answer(0) <> data(addr - first) Then comErr = 1
            If comErr = 1 Then Exit Sub
            If bar IsNot Nothing Then bar.Value = addr - first + 1
        Next
    End Sub
    ''' <summary>
    ''' Reads the addresses first to last - 1 as calibration text, two characters a byte. After a
    ''' failed read the text is padded with spaces to its full length, so it matches no other read.
    ''' </summary>
    Public Function ReadEep(ByVal first As UShort, ByVal last As UShort, Optional ByVal bar As ProgressBar = Nothing) As String
        Dim dataString As String = ""
        If bar IsNot Nothing Then bar.Maximum = last - first
        For addr As Integer = first To last - 1
            Dim answer() As Byte = AvrTransfer(ChrW(CMD_READ) & AddrToStr(addr), 1)
            If comErr = 1 Then Return dataString.PadRight((last - first) * 2)
            dataString += ConvertDecToStr(answer(0))
            If bar IsNot Nothing Then bar.Value = addr - first + 1
        Next
        Return dataString
    End Function
    ''' <summary>
    ''' Pads the box's text to 16 characters, as Save As does, and writes them from addr.
    ''' </summary>
    Public Sub WriteDescriptionToAvr(ByVal box As TextBox, ByVal addr As UShort)
        Dim data(15) As Byte
        box.Text = box.Text.PadRight(16)
        For i As Integer = 0 To 15
            data(i) = AscW(box.Text(i)) And &HFF
        Next
        WriteEep(data, addr, addr + 16)
    End Sub
    Public Function ReadDescriptionFromAvr(ByVal addr As UShort) As String
        Dim dataString As String = ReadEep(addr, addr + 16)
        Dim description As String = ""
        If comErr = 1 Then Return description
        For i As Integer = 0 To 15
            description += ChrW(ConvertStrToDec(dataString.Substring(i * 2, 2)))
        Next
        Return description
    End Function
    ''' <summary>
    ''' Tells the unit to take the calibration just programmed.
    ''' </summary>
    Public Sub AVR_ApplyNewSettings()
        AVR_SendCommand(EXECUTE_APPLY_SETTINGS)
    End Sub
    ''' <summary>
    ''' Has the unit carry out command n: EXECUTE_SPARK_TEST or EXECUTE_APPLY_SETTINGS.
    ''' </summary>
    Public Sub AVR_SendCommand(ByVal n As Byte)
        Dim answer() As Byte = AvrTransfer(ChrW(CMD_EXECUTE) & ChrW(n), 1)
        If comErr = 0 And answer(0) <> n Then comErr = 1
    End Sub
    ''' <summary>
    ''' The unit's live engine speed and the ignition angle it fires at.
    ''' </summary>
    Public Sub AVR_ReadMonitor(ByRef rpm As Integer, ByRef angle As Decimal)
        Dim answer() As Byte = AvrTransfer(ChrW(CMD_MONITOR), 4)
        rpm = answer(0) * 256 + answer(1)
        angle = (answer(2) * 256 + answer(3)) / 10
    End Sub
End Module
