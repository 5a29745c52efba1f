<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormMonitor
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.RpmLabel = New System.Windows.Forms.Label()
        Me.LabelRpm = New System.Windows.Forms.Label()
        Me.AngleLabel = New System.Windows.Forms.Label()
        Me.LabelAngle = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 500
        '
        'RpmLabel
        '
        Me.RpmLabel.Location = New System.Drawing.Point(12, 15)
        Me.RpmLabel.Name = "RpmLabel"
        Me.RpmLabel.Size = New System.Drawing.Size(110, 20)
        Me.RpmLabel.TabIndex = 0
        Me.RpmLabel.Text = "Engine Speed [rpm]"
        '
        'LabelRpm
        '
        Me.LabelRpm.BackColor = System.Drawing.Color.Gainsboro
        Me.LabelRpm.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LabelRpm.Location = New System.Drawing.Point(128, 12)
        Me.LabelRpm.Name = "LabelRpm"
        Me.LabelRpm.Size = New System.Drawing.Size(80, 20)
        Me.LabelRpm.TabIndex = 1
        Me.LabelRpm.Text = "---"
        Me.LabelRpm.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'AngleLabel
        '
        Me.AngleLabel.Location = New System.Drawing.Point(12, 45)
        Me.AngleLabel.Name = "AngleLabel"
        Me.AngleLabel.Size = New System.Drawing.Size(110, 20)
        Me.AngleLabel.TabIndex = 2
        Me.AngleLabel.Text = "Ignition Angle [°]"
        '
        'LabelAngle
        '
        Me.LabelAngle.BackColor = System.Drawing.Color.Gainsboro
        Me.LabelAngle.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LabelAngle.Location = New System.Drawing.Point(128, 42)
        Me.LabelAngle.Name = "LabelAngle"
        Me.LabelAngle.Size = New System.Drawing.Size(80, 20)
        Me.LabelAngle.TabIndex = 3
        Me.LabelAngle.Text = "---"
        Me.LabelAngle.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'FormMonitor
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(224, 77)
        Me.Controls.Add(Me.LabelAngle)
        Me.Controls.Add(Me.AngleLabel)
        Me.Controls.Add(Me.LabelRpm)
        Me.Controls.Add(Me.RpmLabel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "FormMonitor"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Monitor"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents RpmLabel As System.Windows.Forms.Label
    Friend WithEvents LabelRpm As System.Windows.Forms.Label
    Friend WithEvents AngleLabel As System.Windows.Forms.Label
    Friend WithEvents LabelAngle As System.Windows.Forms.Label
End Class
