' Stand-in for FTDI's D2XX driver, which is not on this machine. It holds only the FT_* members
' that Form1 and avr_mod call, in the forms in which they call them, and hands the bytes to the
' ignition unit's stand-in (unit_mod) in place of a USB programmer. The programmer is there while
' the setting DALVELIN_UNIT is set.
Module ftdi_mod
    Public Const FT_OK As Integer = 0
    Const FT_DEVICE_NOT_FOUND As Integer = 2
    Const MODEM_STATUS_CTS As UInt32 = &H10
    Const PURGE_RX As UInt32 = 1

    ' what the unit answered and the program has not read yet
    Private rxQueue As New Queue(Of Byte)

    Private Function Status() As Integer
        If UnitImage() Is Nothing Then Return FT_DEVICE_NOT_FOUND
        Return FT_OK
    End Function
    Public Function FT_Open(ByVal deviceNumber As Integer, ByRef ftHandle As UInt32) As Integer
        ftHandle = deviceNumber + 1
        Return Status()
    End Function
    ' The unit's stand-in does not watch RTS.
    Public Function FT_SetRts(ByVal ftHandle As UInt32) As Integer
        Return Status()
    End Function
    Public Function FT_ClrRts(ByVal ftHandle As UInt32) As Integer
        Return Status()
    End Function
    ''' <summary>
    ''' CTS is high while the image file exists, that is while a unit is attached.
    ''' </summary>
    Public Function FT_GetModemStatus(ByVal ftHandle As UInt32, ByRef modemStatus As UInt32) As Integer
        modemStatus = If(UnitAttached(), MODEM_STATUS_CTS, 0UI)
        Return Status()
    End Function
    Public Function FT_GetStatus(ByVal ftHandle As UInt32, ByRef rxSize As UInt32, ByRef txSize As UInt32, ByRef eventStatus As UInt32) As Integer
        rxSize = rxQueue.Count
        txSize = 0
        eventStatus = 0
        Return Status()
    End Function
    ''' <summary>
    ''' Sends the characters of data as bytes; the unit's answers wait in the receive queue.
    ''' </summary>
    Public Function FT_Write(ByVal ftHandle As UInt32, ByVal data As String, ByVal count As UInt32, ByRef bytesWritten As UInt32) As Integer
        If Status() <> FT_OK Then Return Status()
        For Each answer As Byte In UnitReceive(data.Substring(0, count).Select(Function(c) CByte(AscW(c) And &HFF)))
            rxQueue.Enqueue(answer)
        Next
        bytesWritten = count
        Return FT_OK
    End Function
    Public Function FT_Read(ByVal ftHandle As UInt32, ByVal buffer() As Byte, ByVal count As UInt32, ByRef bytesReturned As UInt32) As Integer
        bytesReturned = 0
        Do While bytesReturned < count And rxQueue.Count > 0
            buffer(bytesReturned) = rxQueue.Dequeue()
            bytesReturned += 1
        Loop
        Return Status()
    End Function
    ''' <summary>
    ''' Mask 1 drops what was received. Bytes written reach the unit at once, so none wait to be
    ''' sent.
    ''' </summary>
    Public Function FT_Purge(ByVal ftHandle As UInt32, ByVal mask As UInt32) As Integer
        If (mask And PURGE_RX) <> 0 Then rxQueue.Clear()
        Return Status()
    End Function
End Module
