''' <summary>
''' Fills the about box with the main form's title, the unit name constant and the application
''' version when it loads, and closes it when Close is clicked.
''' </summary>
Public Class FormAbout

    Private Sub FormAbout_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LabelProgram.Text = Form1.Text
        LabelDevice.Text = "Unit: " & DEVICE_NAME
        LabelVersion.Text = "Version: " & My.Application.Info.Version.ToString()
    End Sub

    Private Sub ButtonClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonClose.Click
        Me.Close()
    End Sub

End Class
