<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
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
        Dim ChartArea1 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim Legend1 As System.Windows.Forms.DataVisualization.Charting.Legend = New System.Windows.Forms.DataVisualization.Charting.Legend()
        Dim Series1 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OpenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SaveAsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.PrintToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MonitorToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.IgnitionTest = New System.Windows.Forms.GroupBox()
        Me.Label203 = New System.Windows.Forms.Label()
        Me.ButtonIgnitionTest = New System.Windows.Forms.Button()
        Me.ProgressBar = New System.Windows.Forms.ProgressBar()
        Me.LabelReadProgress = New System.Windows.Forms.Label()
        Me.LabelProgramProgress = New System.Windows.Forms.Label()
        Me.LabelRead = New System.Windows.Forms.Label()
        Me.ButtonRead = New System.Windows.Forms.Button()
        Me.LabelProgram = New System.Windows.Forms.Label()
        Me.ButtonProgram = New System.Windows.Forms.Button()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.TextBoxSoftwareVer = New System.Windows.Forms.Label()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.TextBoxAVRconnect = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.TextBoxFTconnect = New System.Windows.Forms.Label()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabIgnParameters = New System.Windows.Forms.TabPage()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.StartingRetard = New System.Windows.Forms.NumericUpDown()
        Me.StartingRetardLabel = New System.Windows.Forms.Label()
        Me.LobeLength = New System.Windows.Forms.NumericUpDown()
        Me.LobeLengthLabel = New System.Windows.Forms.Label()
        Me.MinStartingRpm = New System.Windows.Forms.NumericUpDown()
        Me.NrRevsWithoutIgn = New System.Windows.Forms.NumericUpDown()
        Me.NrRevsWithoutIgnLabel = New System.Windows.Forms.Label()
        Me.MinStartingRpmLabel = New System.Windows.Forms.Label()
        Me.RevLimit = New System.Windows.Forms.NumericUpDown()
        Me.RevLimitLabel = New System.Windows.Forms.Label()
        Me.LatchingStopEnable = New System.Windows.Forms.CheckBox()
        Me.StopSwitchMode = New System.Windows.Forms.ComboBox()
        Me.StopSwitchModeLabel = New System.Windows.Forms.Label()
        Me.TriggerMode = New System.Windows.Forms.ComboBox()
        Me.TriggerModeLabel = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ShiftKillTime = New System.Windows.Forms.NumericUpDown()
        Me.PulsesPerRevLabel = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.ShiftLight = New System.Windows.Forms.NumericUpDown()
        Me.PulsesPerRev = New System.Windows.Forms.NumericUpDown()
        Me.Label84 = New System.Windows.Forms.Label()
        Me.DelayComp = New System.Windows.Forms.NumericUpDown()
        Me.IgnMapSw = New System.Windows.Forms.CheckBox()
        Me.Label86 = New System.Windows.Forms.Label()
        Me.IgnMap = New System.Windows.Forms.NumericUpDown()
        Me.Label89 = New System.Windows.Forms.Label()
        Me.Advance = New System.Windows.Forms.NumericUpDown()
        Me.Label82 = New System.Windows.Forms.Label()
        Me.StaticAngle = New System.Windows.Forms.NumericUpDown()
        Me.GroupBoxIgnMap2 = New System.Windows.Forms.GroupBox()
        Me.RevLimit2 = New System.Windows.Forms.NumericUpDown()
        Me.RevLimit2Label = New System.Windows.Forms.Label()
        Me.Label200 = New System.Windows.Forms.Label()
        Me.ButtonMinusIgn2 = New System.Windows.Forms.Button()
        Me.ButtonPlusIgn2 = New System.Windows.Forms.Button()
        Me.NrIgnPointsMap2 = New System.Windows.Forms.NumericUpDown()
        Me.Label158 = New System.Windows.Forms.Label()
        Me.GroupBoxIgnMap1 = New System.Windows.Forms.GroupBox()
        Me.RevLimit1 = New System.Windows.Forms.NumericUpDown()
        Me.RevLimit1Label = New System.Windows.Forms.Label()
        Me.Label199 = New System.Windows.Forms.Label()
        Me.ButtonMinusIgn1 = New System.Windows.Forms.Button()
        Me.ButtonPlusIgn1 = New System.Windows.Forms.Button()
        Me.NrIgnPointsMap1 = New System.Windows.Forms.NumericUpDown()
        Me.Label135 = New System.Windows.Forms.Label()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.TextBoxDescription = New System.Windows.Forms.TextBox()
        Me.ChartIgnMap = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog()
        Me.MenuStrip1.SuspendLayout()
        Me.IgnitionTest.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabIgnParameters.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.StartingRetard, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LobeLength, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MinStartingRpm, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NrRevsWithoutIgn, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RevLimit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ShiftKillTime, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ShiftLight, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PulsesPerRev, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DelayComp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.IgnMap, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Advance, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.StaticAngle, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBoxIgnMap2.SuspendLayout()
        CType(Me.RevLimit2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NrIgnPointsMap2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBoxIgnMap1.SuspendLayout()
        CType(Me.RevLimit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NrIgnPointsMap1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox7.SuspendLayout()
        CType(Me.ChartIgnMap, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem, Me.MonitorToolStripMenuItem, Me.AboutToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(1264, 24)
        Me.MenuStrip1.TabIndex = 0
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OpenToolStripMenuItem, Me.SaveAsToolStripMenuItem, Me.ToolStripSeparator1, Me.PrintToolStripMenuItem})
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Size = New System.Drawing.Size(37, 20)
        Me.FileToolStripMenuItem.Text = "File"
        '
        'OpenToolStripMenuItem
        '
        Me.OpenToolStripMenuItem.Name = "OpenToolStripMenuItem"
        Me.OpenToolStripMenuItem.Size = New System.Drawing.Size(114, 22)
        Me.OpenToolStripMenuItem.Text = "Open"
        '
        'SaveAsToolStripMenuItem
        '
        Me.SaveAsToolStripMenuItem.Name = "SaveAsToolStripMenuItem"
        Me.SaveAsToolStripMenuItem.Size = New System.Drawing.Size(114, 22)
        Me.SaveAsToolStripMenuItem.Text = "Save As"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(111, 6)
        '
        'PrintToolStripMenuItem
        '
        Me.PrintToolStripMenuItem.Name = "PrintToolStripMenuItem"
        Me.PrintToolStripMenuItem.Size = New System.Drawing.Size(114, 22)
        Me.PrintToolStripMenuItem.Text = "Print"
        '
        'MonitorToolStripMenuItem
        '
        Me.MonitorToolStripMenuItem.Name = "MonitorToolStripMenuItem"
        Me.MonitorToolStripMenuItem.Size = New System.Drawing.Size(62, 20)
        Me.MonitorToolStripMenuItem.Text = "Monitor"
        '
        'AboutToolStripMenuItem
        '
        Me.AboutToolStripMenuItem.Name = "AboutToolStripMenuItem"
        Me.AboutToolStripMenuItem.Size = New System.Drawing.Size(52, 20)
        Me.AboutToolStripMenuItem.Text = "About"
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'IgnitionTest
        '
        Me.IgnitionTest.Controls.Add(Me.Label203)
        Me.IgnitionTest.Controls.Add(Me.ButtonIgnitionTest)
        Me.IgnitionTest.ForeColor = System.Drawing.SystemColors.WindowText
        Me.IgnitionTest.Location = New System.Drawing.Point(1103, 24)
        Me.IgnitionTest.Name = "IgnitionTest"
        Me.IgnitionTest.Size = New System.Drawing.Size(145, 50)
        Me.IgnitionTest.TabIndex = 256
        Me.IgnitionTest.TabStop = False
        Me.IgnitionTest.Text = "Ignition Test"
        '
        'Label203
        '
        Me.Label203.AutoSize = True
        Me.Label203.Location = New System.Drawing.Point(54, 23)
        Me.Label203.Name = "Label203"
        Me.Label203.Size = New System.Drawing.Size(85, 13)
        Me.Label203.TabIndex = 1
        Me.Label203.Text = "Spark Execution"
        '
        'ButtonIgnitionTest
        '
        Me.ButtonIgnitionTest.Location = New System.Drawing.Point(8, 18)
        Me.ButtonIgnitionTest.Name = "ButtonIgnitionTest"
        Me.ButtonIgnitionTest.Size = New System.Drawing.Size(40, 23)
        Me.ButtonIgnitionTest.TabIndex = 0
        Me.ButtonIgnitionTest.Text = "Test"
        Me.ButtonIgnitionTest.UseVisualStyleBackColor = True
        '
        'ProgressBar
        '
        Me.ProgressBar.Location = New System.Drawing.Point(778, 42)
        Me.ProgressBar.Name = "ProgressBar"
        Me.ProgressBar.Size = New System.Drawing.Size(100, 15)
        Me.ProgressBar.TabIndex = 255
        Me.ProgressBar.Visible = False
        '
        'LabelReadProgress
        '
        Me.LabelReadProgress.AutoSize = True
        Me.LabelReadProgress.Location = New System.Drawing.Point(779, 60)
        Me.LabelReadProgress.Name = "LabelReadProgress"
        Me.LabelReadProgress.Size = New System.Drawing.Size(0, 13)
        Me.LabelReadProgress.TabIndex = 254
        '
        'LabelProgramProgress
        '
        Me.LabelProgramProgress.AutoSize = True
        Me.LabelProgramProgress.Location = New System.Drawing.Point(779, 30)
        Me.LabelProgramProgress.Name = "LabelProgramProgress"
        Me.LabelProgramProgress.Size = New System.Drawing.Size(0, 13)
        Me.LabelProgramProgress.TabIndex = 253
        '
        'LabelRead
        '
        Me.LabelRead.BackColor = System.Drawing.Color.Gainsboro
        Me.LabelRead.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LabelRead.Location = New System.Drawing.Point(692, 54)
        Me.LabelRead.Name = "LabelRead"
        Me.LabelRead.Size = New System.Drawing.Size(80, 20)
        Me.LabelRead.TabIndex = 251
        Me.LabelRead.Text = "---"
        Me.LabelRead.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ButtonRead
        '
        Me.ButtonRead.Location = New System.Drawing.Point(611, 53)
        Me.ButtonRead.Name = "ButtonRead"
        Me.ButtonRead.Size = New System.Drawing.Size(75, 23)
        Me.ButtonRead.TabIndex = 252
        Me.ButtonRead.Text = "Read"
        Me.ButtonRead.UseVisualStyleBackColor = True
        '
        'LabelProgram
        '
        Me.LabelProgram.BackColor = System.Drawing.Color.Gainsboro
        Me.LabelProgram.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LabelProgram.Location = New System.Drawing.Point(692, 25)
        Me.LabelProgram.Name = "LabelProgram"
        Me.LabelProgram.Size = New System.Drawing.Size(80, 20)
        Me.LabelProgram.TabIndex = 245
        Me.LabelProgram.Text = "---"
        Me.LabelProgram.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ButtonProgram
        '
        Me.ButtonProgram.Location = New System.Drawing.Point(611, 24)
        Me.ButtonProgram.Name = "ButtonProgram"
        Me.ButtonProgram.Size = New System.Drawing.Size(75, 23)
        Me.ButtonProgram.TabIndex = 250
        Me.ButtonProgram.Text = "Program"
        Me.ButtonProgram.UseVisualStyleBackColor = True
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.TextBoxSoftwareVer)
        Me.GroupBox4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.GroupBox4.Location = New System.Drawing.Point(465, 27)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(128, 50)
        Me.GroupBox4.TabIndex = 249
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Product Software ver."
        '
        'TextBoxSoftwareVer
        '
        Me.TextBoxSoftwareVer.BackColor = System.Drawing.Color.Gainsboro
        Me.TextBoxSoftwareVer.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.TextBoxSoftwareVer.Location = New System.Drawing.Point(14, 20)
        Me.TextBoxSoftwareVer.Name = "TextBoxSoftwareVer"
        Me.TextBoxSoftwareVer.Size = New System.Drawing.Size(100, 20)
        Me.TextBoxSoftwareVer.TabIndex = 21
        Me.TextBoxSoftwareVer.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.TextBoxAVRconnect)
        Me.GroupBox3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.GroupBox3.Location = New System.Drawing.Point(331, 27)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(128, 50)
        Me.GroupBox3.TabIndex = 248
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Product Connected"
        '
        'TextBoxAVRconnect
        '
        Me.TextBoxAVRconnect.BackColor = System.Drawing.Color.Salmon
        Me.TextBoxAVRconnect.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.TextBoxAVRconnect.Location = New System.Drawing.Point(14, 20)
        Me.TextBoxAVRconnect.Name = "TextBoxAVRconnect"
        Me.TextBoxAVRconnect.Size = New System.Drawing.Size(100, 20)
        Me.TextBoxAVRconnect.TabIndex = 21
        Me.TextBoxAVRconnect.Text = "not connected"
        Me.TextBoxAVRconnect.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.TextBoxFTconnect)
        Me.GroupBox2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.GroupBox2.Location = New System.Drawing.Point(197, 27)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(128, 50)
        Me.GroupBox2.TabIndex = 247
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Programmer"
        '
        'TextBoxFTconnect
        '
        Me.TextBoxFTconnect.BackColor = System.Drawing.Color.Salmon
        Me.TextBoxFTconnect.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.TextBoxFTconnect.Location = New System.Drawing.Point(14, 20)
        Me.TextBoxFTconnect.Name = "TextBoxFTconnect"
        Me.TextBoxFTconnect.Size = New System.Drawing.Size(100, 20)
        Me.TextBoxFTconnect.TabIndex = 21
        Me.TextBoxFTconnect.Text = "not connected"
        Me.TextBoxFTconnect.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabIgnParameters)
        Me.TabControl1.Location = New System.Drawing.Point(12, 87)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(1240, 323)
        Me.TabControl1.TabIndex = 246
        '
        'TabIgnParameters
        '
        Me.TabIgnParameters.BackColor = System.Drawing.Color.White
        Me.TabIgnParameters.Controls.Add(Me.GroupBox1)
        Me.TabIgnParameters.Controls.Add(Me.RevLimit)
        Me.TabIgnParameters.Controls.Add(Me.RevLimitLabel)
        Me.TabIgnParameters.Controls.Add(Me.LatchingStopEnable)
        Me.TabIgnParameters.Controls.Add(Me.StopSwitchMode)
        Me.TabIgnParameters.Controls.Add(Me.StopSwitchModeLabel)
        Me.TabIgnParameters.Controls.Add(Me.TriggerMode)
        Me.TabIgnParameters.Controls.Add(Me.TriggerModeLabel)
        Me.TabIgnParameters.Controls.Add(Me.Label1)
        Me.TabIgnParameters.Controls.Add(Me.ShiftKillTime)
        Me.TabIgnParameters.Controls.Add(Me.PulsesPerRevLabel)
        Me.TabIgnParameters.Controls.Add(Me.Label3)
        Me.TabIgnParameters.Controls.Add(Me.ShiftLight)
        Me.TabIgnParameters.Controls.Add(Me.PulsesPerRev)
        Me.TabIgnParameters.Controls.Add(Me.Label84)
        Me.TabIgnParameters.Controls.Add(Me.DelayComp)
        Me.TabIgnParameters.Controls.Add(Me.IgnMapSw)
        Me.TabIgnParameters.Controls.Add(Me.Label86)
        Me.TabIgnParameters.Controls.Add(Me.IgnMap)
        Me.TabIgnParameters.Controls.Add(Me.Label89)
        Me.TabIgnParameters.Controls.Add(Me.Advance)
        Me.TabIgnParameters.Controls.Add(Me.Label82)
        Me.TabIgnParameters.Controls.Add(Me.StaticAngle)
        Me.TabIgnParameters.Controls.Add(Me.GroupBoxIgnMap2)
        Me.TabIgnParameters.Controls.Add(Me.GroupBoxIgnMap1)
        Me.TabIgnParameters.Location = New System.Drawing.Point(4, 22)
        Me.TabIgnParameters.Name = "TabIgnParameters"
        Me.TabIgnParameters.Padding = New System.Windows.Forms.Padding(3)
        Me.TabIgnParameters.Size = New System.Drawing.Size(1232, 297)
        Me.TabIgnParameters.TabIndex = 0
        Me.TabIgnParameters.Text = "Ignition Parameters"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.StartingRetard)
        Me.GroupBox1.Controls.Add(Me.StartingRetardLabel)
        Me.GroupBox1.Controls.Add(Me.LobeLength)
        Me.GroupBox1.Controls.Add(Me.LobeLengthLabel)
        Me.GroupBox1.Controls.Add(Me.MinStartingRpm)
        Me.GroupBox1.Controls.Add(Me.NrRevsWithoutIgn)
        Me.GroupBox1.Controls.Add(Me.NrRevsWithoutIgnLabel)
        Me.GroupBox1.Controls.Add(Me.MinStartingRpmLabel)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(948, 121)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(278, 126)
        Me.GroupBox1.TabIndex = 277
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Kickback Protection"
        '
        'StartingRetard
        '
        Me.StartingRetard.DecimalPlaces = 1
        Me.StartingRetard.Enabled = False
        Me.StartingRetard.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.StartingRetard.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.StartingRetard.Location = New System.Drawing.Point(7, 97)
        Me.StartingRetard.Maximum = New Decimal(New Integer() {85, 0, 0, 0})
        Me.StartingRetard.Name = "StartingRetard"
        Me.StartingRetard.Size = New System.Drawing.Size(55, 20)
        Me.StartingRetard.TabIndex = 274
        Me.StartingRetard.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'StartingRetardLabel
        '
        Me.StartingRetardLabel.AutoSize = True
        Me.StartingRetardLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.StartingRetardLabel.Location = New System.Drawing.Point(68, 99)
        Me.StartingRetardLabel.Name = "StartingRetardLabel"
        Me.StartingRetardLabel.Size = New System.Drawing.Size(110, 13)
        Me.StartingRetardLabel.TabIndex = 275
        Me.StartingRetardLabel.Text = "Starting Retard [°]"
        '
        'LobeLength
        '
        Me.LobeLength.DecimalPlaces = 1
        Me.LobeLength.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LobeLength.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.LobeLength.Location = New System.Drawing.Point(7, 71)
        Me.LobeLength.Maximum = New Decimal(New Integer() {85, 0, 0, 0})
        Me.LobeLength.Name = "LobeLength"
        Me.LobeLength.Size = New System.Drawing.Size(55, 20)
        Me.LobeLength.TabIndex = 272
        Me.LobeLength.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'LobeLengthLabel
        '
        Me.LobeLengthLabel.AutoSize = True
        Me.LobeLengthLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LobeLengthLabel.Location = New System.Drawing.Point(68, 73)
        Me.LobeLengthLabel.Name = "LobeLengthLabel"
        Me.LobeLengthLabel.Size = New System.Drawing.Size(95, 13)
        Me.LobeLengthLabel.TabIndex = 273
        Me.LobeLengthLabel.Text = "Lobe Length [°]"
        '
        'MinStartingRpm
        '
        Me.MinStartingRpm.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.MinStartingRpm.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.MinStartingRpm.Location = New System.Drawing.Point(6, 19)
        Me.MinStartingRpm.Maximum = New Decimal(New Integer() {500, 0, 0, 0})
        Me.MinStartingRpm.Minimum = New Decimal(New Integer() {200, 0, 0, 0})
        Me.MinStartingRpm.Name = "MinStartingRpm"
        Me.MinStartingRpm.Size = New System.Drawing.Size(55, 20)
        Me.MinStartingRpm.TabIndex = 268
        Me.MinStartingRpm.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.MinStartingRpm.Value = New Decimal(New Integer() {200, 0, 0, 0})
        '
        'NrRevsWithoutIgn
        '
        Me.NrRevsWithoutIgn.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.NrRevsWithoutIgn.Location = New System.Drawing.Point(6, 45)
        Me.NrRevsWithoutIgn.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.NrRevsWithoutIgn.Name = "NrRevsWithoutIgn"
        Me.NrRevsWithoutIgn.Size = New System.Drawing.Size(55, 20)
        Me.NrRevsWithoutIgn.TabIndex = 270
        Me.NrRevsWithoutIgn.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'NrRevsWithoutIgnLabel
        '
        Me.NrRevsWithoutIgnLabel.AutoSize = True
        Me.NrRevsWithoutIgnLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.NrRevsWithoutIgnLabel.Location = New System.Drawing.Point(67, 47)
        Me.NrRevsWithoutIgnLabel.Name = "NrRevsWithoutIgnLabel"
        Me.NrRevsWithoutIgnLabel.Size = New System.Drawing.Size(204, 13)
        Me.NrRevsWithoutIgnLabel.TabIndex = 271
        Me.NrRevsWithoutIgnLabel.Text = "Nr. of Revolutions Without Ignition"
        '
        'MinStartingRpmLabel
        '
        Me.MinStartingRpmLabel.AutoSize = True
        Me.MinStartingRpmLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.MinStartingRpmLabel.Location = New System.Drawing.Point(67, 21)
        Me.MinStartingRpmLabel.Name = "MinStartingRpmLabel"
        Me.MinStartingRpmLabel.Size = New System.Drawing.Size(136, 13)
        Me.MinStartingRpmLabel.TabIndex = 269
        Me.MinStartingRpmLabel.Text = "Min Starting Rpm [rpm]"
        '
        'RevLimit
        '
        Me.RevLimit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.RevLimit.Increment = New Decimal(New Integer() {100, 0, 0, 0})
        Me.RevLimit.Location = New System.Drawing.Point(725, 194)
        Me.RevLimit.Maximum = New Decimal(New Integer() {25000, 0, 0, 0})
        Me.RevLimit.Minimum = New Decimal(New Integer() {2000, 0, 0, 0})
        Me.RevLimit.Name = "RevLimit"
        Me.RevLimit.Size = New System.Drawing.Size(55, 20)
        Me.RevLimit.TabIndex = 275
        Me.RevLimit.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.RevLimit.Value = New Decimal(New Integer() {15000, 0, 0, 0})
        Me.RevLimit.Visible = False
        '
        'RevLimitLabel
        '
        Me.RevLimitLabel.AutoSize = True
        Me.RevLimitLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.RevLimitLabel.Location = New System.Drawing.Point(786, 196)
        Me.RevLimitLabel.Name = "RevLimitLabel"
        Me.RevLimitLabel.Size = New System.Drawing.Size(92, 13)
        Me.RevLimitLabel.TabIndex = 276
        Me.RevLimitLabel.Text = "Rev Limit [rpm]"
        Me.RevLimitLabel.Visible = False
        '
        'LatchingStopEnable
        '
        Me.LatchingStopEnable.AutoSize = True
        Me.LatchingStopEnable.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LatchingStopEnable.Location = New System.Drawing.Point(955, 15)
        Me.LatchingStopEnable.Name = "LatchingStopEnable"
        Me.LatchingStopEnable.Size = New System.Drawing.Size(105, 17)
        Me.LatchingStopEnable.TabIndex = 274
        Me.LatchingStopEnable.Text = "Latching Stop"
        Me.LatchingStopEnable.UseVisualStyleBackColor = True
        '
        'StopSwitchMode
        '
        Me.StopSwitchMode.BackColor = System.Drawing.Color.White
        Me.StopSwitchMode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.StopSwitchMode.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.StopSwitchMode.Items.AddRange(New Object() {"Low Level Stop", "High Level Stop"})
        Me.StopSwitchMode.Location = New System.Drawing.Point(955, 38)
        Me.StopSwitchMode.Name = "StopSwitchMode"
        Me.StopSwitchMode.Size = New System.Drawing.Size(121, 21)
        Me.StopSwitchMode.TabIndex = 272
        Me.StopSwitchMode.TabStop = False
        '
        'StopSwitchModeLabel
        '
        Me.StopSwitchModeLabel.AutoSize = True
        Me.StopSwitchModeLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.StopSwitchModeLabel.Location = New System.Drawing.Point(1082, 41)
        Me.StopSwitchModeLabel.Name = "StopSwitchModeLabel"
        Me.StopSwitchModeLabel.Size = New System.Drawing.Size(110, 13)
        Me.StopSwitchModeLabel.TabIndex = 273
        Me.StopSwitchModeLabel.Text = "Stop Switch Mode"
        '
        'TriggerMode
        '
        Me.TriggerMode.BackColor = System.Drawing.Color.White
        Me.TriggerMode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.TriggerMode.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.TriggerMode.Items.AddRange(New Object() {"only [+] signal", "[+] and [-] signal", "long & short lobe", "short & long lobe"})
        Me.TriggerMode.Location = New System.Drawing.Point(954, 63)
        Me.TriggerMode.Name = "TriggerMode"
        Me.TriggerMode.Size = New System.Drawing.Size(121, 21)
        Me.TriggerMode.TabIndex = 265
        Me.TriggerMode.TabStop = False
        '
        'TriggerModeLabel
        '
        Me.TriggerModeLabel.AutoSize = True
        Me.TriggerModeLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.TriggerModeLabel.Location = New System.Drawing.Point(1081, 66)
        Me.TriggerModeLabel.Name = "TriggerModeLabel"
        Me.TriggerModeLabel.Size = New System.Drawing.Size(82, 13)
        Me.TriggerModeLabel.TabIndex = 266
        Me.TriggerModeLabel.Text = "Trigger Mode"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label1.Location = New System.Drawing.Point(786, 170)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(112, 13)
        Me.Label1.TabIndex = 262
        Me.Label1.Text = "Shift Kill Time [ms]"
        '
        'ShiftKillTime
        '
        Me.ShiftKillTime.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.ShiftKillTime.Location = New System.Drawing.Point(725, 168)
        Me.ShiftKillTime.Maximum = New Decimal(New Integer() {200, 0, 0, 0})
        Me.ShiftKillTime.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.ShiftKillTime.Name = "ShiftKillTime"
        Me.ShiftKillTime.Size = New System.Drawing.Size(55, 20)
        Me.ShiftKillTime.TabIndex = 261
        Me.ShiftKillTime.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ShiftKillTime.Value = New Decimal(New Integer() {50, 0, 0, 0})
        '
        'PulsesPerRevLabel
        '
        Me.PulsesPerRevLabel.AutoSize = True
        Me.PulsesPerRevLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.PulsesPerRevLabel.Location = New System.Drawing.Point(1016, 92)
        Me.PulsesPerRevLabel.Name = "PulsesPerRevLabel"
        Me.PulsesPerRevLabel.Size = New System.Drawing.Size(93, 13)
        Me.PulsesPerRevLabel.TabIndex = 260
        Me.PulsesPerRevLabel.Text = "Pulses per Rev"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label3.Location = New System.Drawing.Point(786, 144)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(97, 13)
        Me.Label3.TabIndex = 257
        Me.Label3.Text = "Shift Light [rpm]"
        '
        'ShiftLight
        '
        Me.ShiftLight.Increment = New Decimal(New Integer() {100, 0, 0, 0})
        Me.ShiftLight.Location = New System.Drawing.Point(725, 142)
        Me.ShiftLight.Maximum = New Decimal(New Integer() {25000, 0, 0, 0})
        Me.ShiftLight.Minimum = New Decimal(New Integer() {200, 0, 0, 0})
        Me.ShiftLight.Name = "ShiftLight"
        Me.ShiftLight.Size = New System.Drawing.Size(55, 20)
        Me.ShiftLight.TabIndex = 256
        Me.ShiftLight.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ShiftLight.Value = New Decimal(New Integer() {12000, 0, 0, 0})
        '
        'PulsesPerRev
        '
        Me.PulsesPerRev.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.PulsesPerRev.Location = New System.Drawing.Point(955, 90)
        Me.PulsesPerRev.Maximum = New Decimal(New Integer() {2, 0, 0, 0})
        Me.PulsesPerRev.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.PulsesPerRev.Name = "PulsesPerRev"
        Me.PulsesPerRev.Size = New System.Drawing.Size(55, 20)
        Me.PulsesPerRev.TabIndex = 256
        Me.PulsesPerRev.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.PulsesPerRev.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label84
        '
        Me.Label84.AutoSize = True
        Me.Label84.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label84.Location = New System.Drawing.Point(786, 92)
        Me.Label84.Name = "Label84"
        Me.Label84.Size = New System.Drawing.Size(147, 13)
        Me.Label84.TabIndex = 248
        Me.Label84.Text = "Delay Compensation [us]"
        '
        'DelayComp
        '
        Me.DelayComp.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.DelayComp.Location = New System.Drawing.Point(725, 90)
        Me.DelayComp.Maximum = New Decimal(New Integer() {200, 0, 0, 0})
        Me.DelayComp.Name = "DelayComp"
        Me.DelayComp.Size = New System.Drawing.Size(55, 20)
        Me.DelayComp.TabIndex = 247
        Me.DelayComp.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.DelayComp.Value = New Decimal(New Integer() {30, 0, 0, 0})
        '
        'IgnMapSw
        '
        Me.IgnMapSw.AutoSize = True
        Me.IgnMapSw.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.IgnMapSw.Location = New System.Drawing.Point(725, 15)
        Me.IgnMapSw.Name = "IgnMapSw"
        Me.IgnMapSw.Size = New System.Drawing.Size(118, 17)
        Me.IgnMapSw.TabIndex = 242
        Me.IgnMapSw.Text = "Ign. Map Switch"
        Me.IgnMapSw.UseVisualStyleBackColor = True
        '
        'Label86
        '
        Me.Label86.AutoSize = True
        Me.Label86.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label86.Location = New System.Drawing.Point(786, 40)
        Me.Label86.Name = "Label86"
        Me.Label86.Size = New System.Drawing.Size(117, 13)
        Me.Label86.TabIndex = 241
        Me.Label86.Text = "Select Ignition Map"
        '
        'IgnMap
        '
        Me.IgnMap.Location = New System.Drawing.Point(725, 38)
        Me.IgnMap.Maximum = New Decimal(New Integer() {2, 0, 0, 0})
        Me.IgnMap.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.IgnMap.Name = "IgnMap"
        Me.IgnMap.Size = New System.Drawing.Size(55, 20)
        Me.IgnMap.TabIndex = 240
        Me.IgnMap.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.IgnMap.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label89
        '
        Me.Label89.AutoSize = True
        Me.Label89.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label89.Location = New System.Drawing.Point(786, 118)
        Me.Label89.Name = "Label89"
        Me.Label89.Size = New System.Drawing.Size(74, 13)
        Me.Label89.TabIndex = 239
        Me.Label89.Text = "Advance [°]"
        '
        'Advance
        '
        Me.Advance.DecimalPlaces = 1
        Me.Advance.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.Advance.Location = New System.Drawing.Point(725, 116)
        Me.Advance.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.Advance.Minimum = New Decimal(New Integer() {10, 0, 0, -2147483648})
        Me.Advance.Name = "Advance"
        Me.Advance.Size = New System.Drawing.Size(55, 20)
        Me.Advance.TabIndex = 238
        Me.Advance.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label82
        '
        Me.Label82.AutoSize = True
        Me.Label82.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label82.Location = New System.Drawing.Point(786, 66)
        Me.Label82.Name = "Label82"
        Me.Label82.Size = New System.Drawing.Size(93, 13)
        Me.Label82.TabIndex = 229
        Me.Label82.Text = "Static Angle [°]"
        '
        'StaticAngle
        '
        Me.StaticAngle.DecimalPlaces = 1
        Me.StaticAngle.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.StaticAngle.Location = New System.Drawing.Point(725, 64)
        Me.StaticAngle.Maximum = New Decimal(New Integer() {85, 0, 0, 0})
        Me.StaticAngle.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.StaticAngle.Name = "StaticAngle"
        Me.StaticAngle.Size = New System.Drawing.Size(55, 20)
        Me.StaticAngle.TabIndex = 230
        Me.StaticAngle.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.StaticAngle.Value = New Decimal(New Integer() {40, 0, 0, 0})
        '
        'GroupBoxIgnMap2
        '
        Me.GroupBoxIgnMap2.BackColor = System.Drawing.Color.Transparent
        Me.GroupBoxIgnMap2.Controls.Add(Me.RevLimit2)
        Me.GroupBoxIgnMap2.Controls.Add(Me.RevLimit2Label)
        Me.GroupBoxIgnMap2.Controls.Add(Me.Label200)
        Me.GroupBoxIgnMap2.Controls.Add(Me.ButtonMinusIgn2)
        Me.GroupBoxIgnMap2.Controls.Add(Me.ButtonPlusIgn2)
        Me.GroupBoxIgnMap2.Controls.Add(Me.NrIgnPointsMap2)
        Me.GroupBoxIgnMap2.Controls.Add(Me.Label158)
        Me.GroupBoxIgnMap2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.GroupBoxIgnMap2.Location = New System.Drawing.Point(6, 137)
        Me.GroupBoxIgnMap2.Name = "GroupBoxIgnMap2"
        Me.GroupBoxIgnMap2.Size = New System.Drawing.Size(697, 125)
        Me.GroupBoxIgnMap2.TabIndex = 191
        Me.GroupBoxIgnMap2.TabStop = False
        Me.GroupBoxIgnMap2.Text = "Ignition Map #2"
        '
        'RevLimit2
        '
        Me.RevLimit2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.RevLimit2.Increment = New Decimal(New Integer() {100, 0, 0, 0})
        Me.RevLimit2.Location = New System.Drawing.Point(502, 17)
        Me.RevLimit2.Maximum = New Decimal(New Integer() {25000, 0, 0, 0})
        Me.RevLimit2.Minimum = New Decimal(New Integer() {2000, 0, 0, 0})
        Me.RevLimit2.Name = "RevLimit2"
        Me.RevLimit2.Size = New System.Drawing.Size(55, 20)
        Me.RevLimit2.TabIndex = 253
        Me.RevLimit2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.RevLimit2.Value = New Decimal(New Integer() {15000, 0, 0, 0})
        '
        'RevLimit2Label
        '
        Me.RevLimit2Label.AutoSize = True
        Me.RevLimit2Label.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.RevLimit2Label.Location = New System.Drawing.Point(563, 19)
        Me.RevLimit2Label.Name = "RevLimit2Label"
        Me.RevLimit2Label.Size = New System.Drawing.Size(103, 13)
        Me.RevLimit2Label.TabIndex = 254
        Me.RevLimit2Label.Text = "Rev Limit 2 [rpm]"
        '
        'Label200
        '
        Me.Label200.AutoSize = True
        Me.Label200.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label200.Location = New System.Drawing.Point(242, 19)
        Me.Label200.Name = "Label200"
        Me.Label200.Size = New System.Drawing.Size(28, 13)
        Me.Label200.TabIndex = 233
        Me.Label200.Text = "deg"
        '
        'ButtonMinusIgn2
        '
        Me.ButtonMinusIgn2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.ButtonMinusIgn2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.ButtonMinusIgn2.Location = New System.Drawing.Point(216, 17)
        Me.ButtonMinusIgn2.Name = "ButtonMinusIgn2"
        Me.ButtonMinusIgn2.Size = New System.Drawing.Size(20, 20)
        Me.ButtonMinusIgn2.TabIndex = 232
        Me.ButtonMinusIgn2.Text = "-"
        Me.ButtonMinusIgn2.UseVisualStyleBackColor = True
        '
        'ButtonPlusIgn2
        '
        Me.ButtonPlusIgn2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.ButtonPlusIgn2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.ButtonPlusIgn2.Location = New System.Drawing.Point(190, 17)
        Me.ButtonPlusIgn2.Name = "ButtonPlusIgn2"
        Me.ButtonPlusIgn2.Size = New System.Drawing.Size(20, 20)
        Me.ButtonPlusIgn2.TabIndex = 231
        Me.ButtonPlusIgn2.Text = "+"
        Me.ButtonPlusIgn2.UseVisualStyleBackColor = True
        '
        'NrIgnPointsMap2
        '
        Me.NrIgnPointsMap2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.NrIgnPointsMap2.Location = New System.Drawing.Point(12, 17)
        Me.NrIgnPointsMap2.Maximum = New Decimal(New Integer() {12, 0, 0, 0})
        Me.NrIgnPointsMap2.Minimum = New Decimal(New Integer() {4, 0, 0, 0})
        Me.NrIgnPointsMap2.Name = "NrIgnPointsMap2"
        Me.NrIgnPointsMap2.Size = New System.Drawing.Size(55, 20)
        Me.NrIgnPointsMap2.TabIndex = 183
        Me.NrIgnPointsMap2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.NrIgnPointsMap2.Value = New Decimal(New Integer() {12, 0, 0, 0})
        '
        'Label158
        '
        Me.Label158.AutoSize = True
        Me.Label158.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label158.Location = New System.Drawing.Point(73, 19)
        Me.Label158.Name = "Label158"
        Me.Label158.Size = New System.Drawing.Size(78, 13)
        Me.Label158.TabIndex = 184
        Me.Label158.Text = "Nr. of Points"
        '
        'GroupBoxIgnMap1
        '
        Me.GroupBoxIgnMap1.BackColor = System.Drawing.Color.Transparent
        Me.GroupBoxIgnMap1.Controls.Add(Me.RevLimit1)
        Me.GroupBoxIgnMap1.Controls.Add(Me.RevLimit1Label)
        Me.GroupBoxIgnMap1.Controls.Add(Me.Label199)
        Me.GroupBoxIgnMap1.Controls.Add(Me.ButtonMinusIgn1)
        Me.GroupBoxIgnMap1.Controls.Add(Me.ButtonPlusIgn1)
        Me.GroupBoxIgnMap1.Controls.Add(Me.NrIgnPointsMap1)
        Me.GroupBoxIgnMap1.Controls.Add(Me.Label135)
        Me.GroupBoxIgnMap1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.GroupBoxIgnMap1.Location = New System.Drawing.Point(6, 6)
        Me.GroupBoxIgnMap1.Name = "GroupBoxIgnMap1"
        Me.GroupBoxIgnMap1.Size = New System.Drawing.Size(697, 125)
        Me.GroupBoxIgnMap1.TabIndex = 190
        Me.GroupBoxIgnMap1.TabStop = False
        Me.GroupBoxIgnMap1.Text = "Ignition Map #1"
        '
        'RevLimit1
        '
        Me.RevLimit1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.RevLimit1.Increment = New Decimal(New Integer() {100, 0, 0, 0})
        Me.RevLimit1.Location = New System.Drawing.Point(502, 17)
        Me.RevLimit1.Maximum = New Decimal(New Integer() {25000, 0, 0, 0})
        Me.RevLimit1.Minimum = New Decimal(New Integer() {2000, 0, 0, 0})
        Me.RevLimit1.Name = "RevLimit1"
        Me.RevLimit1.Size = New System.Drawing.Size(55, 20)
        Me.RevLimit1.TabIndex = 251
        Me.RevLimit1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.RevLimit1.Value = New Decimal(New Integer() {15000, 0, 0, 0})
        '
        'RevLimit1Label
        '
        Me.RevLimit1Label.AutoSize = True
        Me.RevLimit1Label.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.RevLimit1Label.Location = New System.Drawing.Point(563, 19)
        Me.RevLimit1Label.Name = "RevLimit1Label"
        Me.RevLimit1Label.Size = New System.Drawing.Size(103, 13)
        Me.RevLimit1Label.TabIndex = 252
        Me.RevLimit1Label.Text = "Rev Limit 1 [rpm]"
        '
        'Label199
        '
        Me.Label199.AutoSize = True
        Me.Label199.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label199.Location = New System.Drawing.Point(242, 19)
        Me.Label199.Name = "Label199"
        Me.Label199.Size = New System.Drawing.Size(28, 13)
        Me.Label199.TabIndex = 233
        Me.Label199.Text = "deg"
        '
        'ButtonMinusIgn1
        '
        Me.ButtonMinusIgn1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.ButtonMinusIgn1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.ButtonMinusIgn1.Location = New System.Drawing.Point(216, 17)
        Me.ButtonMinusIgn1.Name = "ButtonMinusIgn1"
        Me.ButtonMinusIgn1.Size = New System.Drawing.Size(20, 20)
        Me.ButtonMinusIgn1.TabIndex = 232
        Me.ButtonMinusIgn1.Text = "-"
        Me.ButtonMinusIgn1.UseVisualStyleBackColor = True
        '
        'ButtonPlusIgn1
        '
        Me.ButtonPlusIgn1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.ButtonPlusIgn1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.ButtonPlusIgn1.Location = New System.Drawing.Point(190, 17)
        Me.ButtonPlusIgn1.Name = "ButtonPlusIgn1"
        Me.ButtonPlusIgn1.Size = New System.Drawing.Size(20, 20)
        Me.ButtonPlusIgn1.TabIndex = 231
        Me.ButtonPlusIgn1.Text = "+"
        Me.ButtonPlusIgn1.UseVisualStyleBackColor = True
        '
        'NrIgnPointsMap1
        '
        Me.NrIgnPointsMap1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.NrIgnPointsMap1.Location = New System.Drawing.Point(12, 17)
        Me.NrIgnPointsMap1.Maximum = New Decimal(New Integer() {12, 0, 0, 0})
        Me.NrIgnPointsMap1.Minimum = New Decimal(New Integer() {4, 0, 0, 0})
        Me.NrIgnPointsMap1.Name = "NrIgnPointsMap1"
        Me.NrIgnPointsMap1.Size = New System.Drawing.Size(55, 20)
        Me.NrIgnPointsMap1.TabIndex = 183
        Me.NrIgnPointsMap1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.NrIgnPointsMap1.Value = New Decimal(New Integer() {12, 0, 0, 0})
        '
        'Label135
        '
        Me.Label135.AutoSize = True
        Me.Label135.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label135.Location = New System.Drawing.Point(73, 19)
        Me.Label135.Name = "Label135"
        Me.Label135.Size = New System.Drawing.Size(78, 13)
        Me.Label135.TabIndex = 184
        Me.Label135.Text = "Nr. of Points"
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.TextBoxDescription)
        Me.GroupBox7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.GroupBox7.Location = New System.Drawing.Point(12, 27)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(179, 50)
        Me.GroupBox7.TabIndex = 257
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "Description"
        '
        'TextBoxDescription
        '
        Me.TextBoxDescription.Location = New System.Drawing.Point(14, 20)
        Me.TextBoxDescription.MaxLength = 16
        Me.TextBoxDescription.Name = "TextBoxDescription"
        Me.TextBoxDescription.Size = New System.Drawing.Size(150, 20)
        Me.TextBoxDescription.TabIndex = 59
        '
        'ChartIgnMap
        '
        ChartArea1.Name = "ChartArea1"
        Me.ChartIgnMap.ChartAreas.Add(ChartArea1)
        Legend1.Name = "Legend1"
        Me.ChartIgnMap.Legends.Add(Legend1)
        Me.ChartIgnMap.Location = New System.Drawing.Point(12, 416)
        Me.ChartIgnMap.Name = "ChartIgnMap"
        Series1.ChartArea = "ChartArea1"
        Series1.Legend = "Legend1"
        Series1.Name = "Series1"
        Me.ChartIgnMap.Series.Add(Series1)
        Me.ChartIgnMap.Size = New System.Drawing.Size(1236, 268)
        Me.ChartIgnMap.TabIndex = 258
        Me.ChartIgnMap.Text = "Chart1"
        '
        'PrintDialog1
        '
        Me.PrintDialog1.UseEXDialog = True
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1264, 696)
        Me.Controls.Add(Me.ChartIgnMap)
        Me.Controls.Add(Me.GroupBox7)
        Me.Controls.Add(Me.IgnitionTest)
        Me.Controls.Add(Me.ProgressBar)
        Me.Controls.Add(Me.LabelReadProgress)
        Me.Controls.Add(Me.LabelProgramProgress)
        Me.Controls.Add(Me.LabelRead)
        Me.Controls.Add(Me.ButtonRead)
        Me.Controls.Add(Me.LabelProgram)
        Me.Controls.Add(Me.ButtonProgram)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "Form1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "DalveLin PDCIS-A01T - JALVEZO Performance Ignition Systems"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.IgnitionTest.ResumeLayout(False)
        Me.IgnitionTest.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.TabIgnParameters.ResumeLayout(False)
        Me.TabIgnParameters.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.StartingRetard, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LobeLength, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MinStartingRpm, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NrRevsWithoutIgn, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RevLimit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ShiftKillTime, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ShiftLight, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PulsesPerRev, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DelayComp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.IgnMap, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Advance, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StaticAngle, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxIgnMap2.ResumeLayout(False)
        Me.GroupBoxIgnMap2.PerformLayout()
        CType(Me.RevLimit2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NrIgnPointsMap2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxIgnMap1.ResumeLayout(False)
        Me.GroupBoxIgnMap1.PerformLayout()
        CType(Me.RevLimit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NrIgnPointsMap1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        CType(Me.ChartIgnMap, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents FileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OpenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SaveAsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents PrintToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MonitorToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AboutToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents IgnitionTest As System.Windows.Forms.GroupBox
    Friend WithEvents Label203 As System.Windows.Forms.Label
    Friend WithEvents ButtonIgnitionTest As System.Windows.Forms.Button
    Friend WithEvents ProgressBar As System.Windows.Forms.ProgressBar
    Friend WithEvents LabelReadProgress As System.Windows.Forms.Label
    Friend WithEvents LabelProgramProgress As System.Windows.Forms.Label
    Friend WithEvents LabelRead As System.Windows.Forms.Label
    Friend WithEvents ButtonRead As System.Windows.Forms.Button
    Friend WithEvents LabelProgram As System.Windows.Forms.Label
    Friend WithEvents ButtonProgram As System.Windows.Forms.Button
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents TextBoxSoftwareVer As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents TextBoxAVRconnect As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents TextBoxFTconnect As System.Windows.Forms.Label
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabIgnParameters As System.Windows.Forms.TabPage
    Friend WithEvents Label84 As System.Windows.Forms.Label
    Friend WithEvents DelayComp As System.Windows.Forms.NumericUpDown
    Friend WithEvents IgnMapSw As System.Windows.Forms.CheckBox
    Friend WithEvents Label86 As System.Windows.Forms.Label
    Friend WithEvents IgnMap As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label89 As System.Windows.Forms.Label
    Friend WithEvents Advance As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label82 As System.Windows.Forms.Label
    Friend WithEvents StaticAngle As System.Windows.Forms.NumericUpDown
    Friend WithEvents GroupBoxIgnMap2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label200 As System.Windows.Forms.Label
    Friend WithEvents ButtonMinusIgn2 As System.Windows.Forms.Button
    Friend WithEvents ButtonPlusIgn2 As System.Windows.Forms.Button
    Friend WithEvents NrIgnPointsMap2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label158 As System.Windows.Forms.Label
    Friend WithEvents GroupBoxIgnMap1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label199 As System.Windows.Forms.Label
    Friend WithEvents ButtonMinusIgn1 As System.Windows.Forms.Button
    Friend WithEvents ButtonPlusIgn1 As System.Windows.Forms.Button
    Friend WithEvents NrIgnPointsMap1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label135 As System.Windows.Forms.Label
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents TextBoxDescription As System.Windows.Forms.TextBox
    Friend WithEvents ChartIgnMap As System.Windows.Forms.DataVisualization.Charting.Chart
    Friend WithEvents PrintDialog1 As System.Windows.Forms.PrintDialog
    Friend WithEvents PulsesPerRev As System.Windows.Forms.NumericUpDown
    Friend WithEvents PulsesPerRevLabel As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents ShiftLight As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ShiftKillTime As System.Windows.Forms.NumericUpDown
    Friend WithEvents TriggerModeLabel As System.Windows.Forms.Label
    Friend WithEvents TriggerMode As System.Windows.Forms.ComboBox
    Friend WithEvents MinStartingRpm As System.Windows.Forms.NumericUpDown
    Friend WithEvents MinStartingRpmLabel As System.Windows.Forms.Label
    Friend WithEvents NrRevsWithoutIgnLabel As System.Windows.Forms.Label
    Friend WithEvents NrRevsWithoutIgn As System.Windows.Forms.NumericUpDown
    Friend WithEvents StopSwitchMode As System.Windows.Forms.ComboBox
    Friend WithEvents StopSwitchModeLabel As System.Windows.Forms.Label
    Friend WithEvents RevLimit2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents RevLimit2Label As System.Windows.Forms.Label
    Friend WithEvents RevLimit1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents RevLimit1Label As System.Windows.Forms.Label
    Friend WithEvents LatchingStopEnable As System.Windows.Forms.CheckBox
    Friend WithEvents RevLimit As System.Windows.Forms.NumericUpDown
    Friend WithEvents RevLimitLabel As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents LobeLength As System.Windows.Forms.NumericUpDown
    Friend WithEvents LobeLengthLabel As System.Windows.Forms.Label
    Friend WithEvents StartingRetard As System.Windows.Forms.NumericUpDown
    Friend WithEvents StartingRetardLabel As System.Windows.Forms.Label

End Class
