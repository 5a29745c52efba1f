' Stand-in for the ignition unit, which is not here. It keeps the unit's 512-byte EEPROM in the
' image file that the setting DALVELIN_UNIT names, and answers avr_mod's commands from it: reads
' and writes (the header and the description are EEPROM too), the monitor, and the commands it
' carries out (spark test, apply new settings), each of which it writes as one line to standard
' error. Setting unset: no programmer; naming a file that does not exist: no unit. The engine
' speed that the monitor reports is the setting DALVELIN_UNIT_RPM.
Module unit_mod
    Public Const UNIT_IMAGE_SETTING As String = "DALVELIN_UNIT"
    Public Const UNIT_RPM_SETTING As String = "DALVELIN_UNIT_RPM"

    ' bytes of a command not yet complete
    Private received As New List(Of Byte)

    ''' <summary>
    ''' The image file, or Nothing while the setting is unset.
    ''' </summary>
    Public Function UnitImage() As String
        Dim image As String = Environment.GetEnvironmentVariable(UNIT_IMAGE_SETTING)
        If image = "" Then Return Nothing
        Return image
    End Function
    Public Function UnitAttached() As Boolean
        Return UnitImage() IsNot Nothing AndAlso IO.File.Exists(UnitImage())
    End Function
    ''' <summary>
    ''' Takes the bytes that reach the unit and returns its answers to the commands they complete.
    ''' Without a unit they reach nobody.
    ''' </summary>
    Public Function UnitReceive(ByVal bytes As IEnumerable(Of Byte)) As List(Of Byte)
        Dim answers As New List(Of Byte)
        If Not UnitAttached() Then Return answers
        received.AddRange(bytes)
        Do While received.Count > 0 AndAlso received.Count >= CommandLength(received(0))
            Dim length As Integer = CommandLength(received(0))
            answers.AddRange(Execute(received.GetRange(0, length).ToArray()))
            received.RemoveRange(0, length)
        Loop
        Return answers
    End Function
    Private Function CommandLength(ByVal command As Byte) As Integer
        Select Case command
            Case CMD_READ : Return 3
            Case CMD_WRITE : Return 4
            Case CMD_EXECUTE : Return 2
            Case Else : Return 1
        End Select
    End Function
    Private Function Execute(ByVal command() As Byte) As Byte()
        Dim image As String = UnitImage()
        Dim eeprom() As Byte = IO.File.ReadAllBytes(image)
        Select Case command(0)
            Case CMD_READ
                Return New Byte() {eeprom(command(1) * 256 + command(2))}
            Case CMD_WRITE
                eeprom(command(1) * 256 + command(2)) = command(3)
                IO.File.WriteAllBytes(image, eeprom)
                Return New Byte() {command(3)}
            Case CMD_EXECUTE
                Select Case command(1)
                    Case EXECUTE_SPARK_TEST : Console.Error.WriteLine("unit: spark test")
                    Case EXECUTE_APPLY_SETTINGS : Console.Error.WriteLine("unit: apply new settings")
                    Case Else : Console.Error.WriteLine("unit: command " & command(1))
                End Select
                Return New Byte() {command(1)}
            Case CMD_MONITOR
                Dim rpm As Integer = Val(Environment.GetEnvironmentVariable(UNIT_RPM_SETTING))
                Dim angle As Integer = MapAngle(eeprom, rpm)
                Return New Byte() {rpm >> 8, rpm And &HFF, angle >> 8, angle And &HFF}
        End Select
        ' a byte that starts no command, such as the NUL that Form1 sends, gets no answer
        Return New Byte() {}
    End Function
    ''' <summary>
    ''' The angle, in tenths, that the selected map (2 at SETTING_NR_ADDR, else 1) holds at the speed:
    ''' that of the last point in use whose rpm is at or below it, or of point 1 below them all.
    ''' </summary>
    Private Function MapAngle(ByVal eeprom() As Byte, ByVal rpm As Integer) As Integer
        Dim map As Integer = If(eeprom(SETTING_NR_ADDR) = 2, 1, 0)
        Dim angleAddr As Integer = ANGLE_ADDR + map * 48
        Dim rpmAddr As Integer = REV_ADDR + map * 24
        Dim point As Integer = 0
        For i As Integer = 1 To eeprom(NR_IGN_POINTS_ADDR + map * 2) - 1
            If eeprom(rpmAddr + i) * 100 <= rpm Then point = i
        Next
        Return eeprom(angleAddr + point * 2) * 256 + eeprom(angleAddr + point * 2 + 1)
    End Function
End Module
