Public Class FormMonitor

    ''' <summary>
    ''' Asks the unit for its live engine speed and the ignition angle it fires at.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Dim rpm As Integer
        Dim angle As Decimal

        AVR_ReadMonitor(rpm, angle)
        If comErr = 1 Then
            LabelRpm.Text = "---"
            LabelAngle.Text = "---"
        Else
            LabelRpm.Text = rpm
            LabelAngle.Text = angle.ToString("0.0")
        End If
    End Sub

    Private Sub FormMonitor_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' stop asking the unit
        Timer1.Enabled = False
    End Sub

End Class
