''' <summary>
''' Creates one row of map controls in a group box and hands back the ClassDrawMap that keeps them.
''' </summary>
Module MapControlMod
    Public Function CreateMapLine(ByVal kind As String, ByVal box As GroupBox, ByVal left As Integer, ByVal top As Integer, ByVal count As Integer) As ClassDrawMap
        Dim mapLine As New ClassDrawMap
        Select Case kind
            Case "rpm"
                mapLine.DrawIgnRpm(box, left, top, count)
            Case "angle"
                mapLine.DrawIgnAngle(box, left, top, count)
            Case "pv"
                mapLine.DrawPvAngle(box, left, top, count)
        End Select
        Return mapLine
    End Function
End Module
