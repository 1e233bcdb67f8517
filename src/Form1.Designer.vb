Partial Class Form1
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.NcdComponent1 = New NCD.NCDComponent(Me.components)
        Me.btnSecondaryHeaterON = New System.Windows.Forms.Button()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CloseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SettingsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AlarmToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MiniTCSToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SerialToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TemperatureChartToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LoggingChartToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.AboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SerialPort1 = New System.IO.Ports.SerialPort(Me.components)
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.stConnection = New System.Windows.Forms.ToolStripStatusLabel()
        Me.stUpdate = New System.Windows.Forms.ToolStripStatusLabel()
        Me.stRelay = New System.Windows.Forms.ToolStripStatusLabel()
        Me.stPrimaryRelays = New System.Windows.Forms.ToolStripStatusLabel()
        Me.stSecondaryRelay = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.btnFansOFF = New System.Windows.Forms.Button()
        Me.btnSecondaryHeaterOFF = New System.Windows.Forms.Button()
        Me.btnPrimaryHeaterON = New System.Windows.Forms.Button()
        Me.btnPrimaryHeaterOFF = New System.Windows.Forms.Button()
        Me.rbtnOFF = New System.Windows.Forms.RadioButton()
        Me.rbtnAuto = New System.Windows.Forms.RadioButton()
        Me.rbtnManual = New System.Windows.Forms.RadioButton()
        Me.AmbientC = New System.Windows.Forms.Label()
        Me.lbError = New System.Windows.Forms.Label()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.btnFansON = New System.Windows.Forms.Button()
        Me.Ambient = New System.Windows.Forms.Label()
        Me.Primary = New System.Windows.Forms.Label()
        Me.PrimaryC = New System.Windows.Forms.Label()
        Me.Secondary = New System.Windows.Forms.Label()
        Me.SecondaryC = New System.Windows.Forms.Label()
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer3 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer4 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer5 = New System.Windows.Forms.Timer(Me.components)
        Me.lblPrimaryTimer = New System.Windows.Forms.Label()
        Me.lblSecondarytimer = New System.Windows.Forms.Label()
        Me.Timer6 = New System.Windows.Forms.Timer(Me.components)
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.grpTemps = New System.Windows.Forms.GroupBox()
        Me.lblStar = New System.Windows.Forms.Label()
        Me.lblFans = New System.Windows.Forms.Label()
        Me.lblHeater = New System.Windows.Forms.Label()
        Me.lblTargetTemperature = New System.Windows.Forms.Label()
        Me.lblSecondaryT = New System.Windows.Forms.Label()
        Me.lblPrimaryT = New System.Windows.Forms.Label()
        Me.lblFansT = New System.Windows.Forms.Label()
        Me.lblAlarmON = New System.Windows.Forms.Label()
        Me.lblLoggingEnabled = New System.Windows.Forms.Label()
        Me.btnAuxON = New System.Windows.Forms.Button()
        Me.btnAuxOFF = New System.Windows.Forms.Button()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.rbtnFahrenheit = New System.Windows.Forms.RadioButton()
        Me.rbtnCelsius = New System.Windows.Forms.RadioButton()
        Me.lblSimModeWarning = New System.Windows.Forms.Label()
        Me.Timer7 = New System.Windows.Forms.Timer(Me.components)
        Me.AxWindowsMediaPlayer1 = New AxWMPLib.AxWindowsMediaPlayer()
        Me.AxWindowsMediaPlayer2 = New AxWMPLib.AxWindowsMediaPlayer()
        Me.picbxAlarminProgress = New System.Windows.Forms.PictureBox()
        Me.picFansONSecondaryON = New System.Windows.Forms.PictureBox()
        Me.picHeatersALLON = New System.Windows.Forms.PictureBox()
        Me.picPrimaryHeaterON = New System.Windows.Forms.PictureBox()
        Me.picSecondaryHeaterON = New System.Windows.Forms.PictureBox()
        Me.picFansON = New System.Windows.Forms.PictureBox()
        Me.picALLOFF = New System.Windows.Forms.PictureBox()
        Me.MenuStrip1.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.grpTemps.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        CType(Me.AxWindowsMediaPlayer1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AxWindowsMediaPlayer2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picbxAlarminProgress, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picFansONSecondaryON, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picHeatersALLON, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picPrimaryHeaterON, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picSecondaryHeaterON, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picFansON, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picALLOFF, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'NcdComponent1
        '
        Me.NcdComponent1.BaudRate = 115200
        Me.NcdComponent1.IPAddress = "192.168.0.104"
        Me.NcdComponent1.IsTwoWay = True
        Me.NcdComponent1.Port = 2101
        Me.NcdComponent1.PortName = "COM3"
        Me.NcdComponent1.ReadTimeOut = 100
        Me.NcdComponent1.UsingComPort = True
        '
        'btnSecondaryHeaterON
        '
        Me.btnSecondaryHeaterON.Enabled = False
        Me.btnSecondaryHeaterON.ForeColor = System.Drawing.Color.Green
        Me.btnSecondaryHeaterON.Location = New System.Drawing.Point(40, 220)
        Me.btnSecondaryHeaterON.Name = "btnSecondaryHeaterON"
        Me.btnSecondaryHeaterON.Size = New System.Drawing.Size(125, 23)
        Me.btnSecondaryHeaterON.TabIndex = 1
        Me.btnSecondaryHeaterON.Text = "Secondary Heater OFF"
        Me.btnSecondaryHeaterON.UseVisualStyleBackColor = True
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem, Me.SettingsToolStripMenuItem, Me.HelpToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(538, 24)
        Me.MenuStrip1.TabIndex = 2
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CloseToolStripMenuItem})
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Size = New System.Drawing.Size(37, 20)
        Me.FileToolStripMenuItem.Text = "File"
        '
        'CloseToolStripMenuItem
        '
        Me.CloseToolStripMenuItem.Name = "CloseToolStripMenuItem"
        Me.CloseToolStripMenuItem.Size = New System.Drawing.Size(103, 22)
        Me.CloseToolStripMenuItem.Text = "Close"
        '
        'SettingsToolStripMenuItem
        '
        Me.SettingsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AlarmToolStripMenuItem, Me.ToolStripMenuItem1, Me.MiniTCSToolStripMenuItem, Me.SerialToolStripMenuItem, Me.TemperatureChartToolStripMenuItem, Me.LoggingChartToolStripMenuItem})
        Me.SettingsToolStripMenuItem.Name = "SettingsToolStripMenuItem"
        Me.SettingsToolStripMenuItem.Size = New System.Drawing.Size(61, 20)
        Me.SettingsToolStripMenuItem.Text = "Settings"
        '
        'AlarmToolStripMenuItem
        '
        Me.AlarmToolStripMenuItem.Name = "AlarmToolStripMenuItem"
        Me.AlarmToolStripMenuItem.Size = New System.Drawing.Size(204, 22)
        Me.AlarmToolStripMenuItem.Text = "Auto-timer Settings"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(204, 22)
        Me.ToolStripMenuItem1.Text = "Configuration Settings"
        '
        'MiniTCSToolStripMenuItem
        '
        Me.MiniTCSToolStripMenuItem.Name = "MiniTCSToolStripMenuItem"
        Me.MiniTCSToolStripMenuItem.Size = New System.Drawing.Size(204, 22)
        Me.MiniTCSToolStripMenuItem.Text = "MiniTCS"
        '
        'SerialToolStripMenuItem
        '
        Me.SerialToolStripMenuItem.Name = "SerialToolStripMenuItem"
        Me.SerialToolStripMenuItem.Size = New System.Drawing.Size(204, 22)
        Me.SerialToolStripMenuItem.Text = "Serial Port Configuration"
        '
        'TemperatureChartToolStripMenuItem
        '
        Me.TemperatureChartToolStripMenuItem.Enabled = False
        Me.TemperatureChartToolStripMenuItem.Name = "TemperatureChartToolStripMenuItem"
        Me.TemperatureChartToolStripMenuItem.Size = New System.Drawing.Size(204, 22)
        Me.TemperatureChartToolStripMenuItem.Text = "Temperature Chart"
        '
        'LoggingChartToolStripMenuItem
        '
        Me.LoggingChartToolStripMenuItem.Name = "LoggingChartToolStripMenuItem"
        Me.LoggingChartToolStripMenuItem.Size = New System.Drawing.Size(204, 22)
        Me.LoggingChartToolStripMenuItem.Text = "Logging Chart"
        '
        'HelpToolStripMenuItem
        '
        Me.HelpToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.HelpToolStripMenuItem1, Me.AboutToolStripMenuItem})
        Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
        Me.HelpToolStripMenuItem.Size = New System.Drawing.Size(44, 20)
        Me.HelpToolStripMenuItem.Text = "Help"
        '
        'HelpToolStripMenuItem1
        '
        Me.HelpToolStripMenuItem1.Name = "HelpToolStripMenuItem1"
        Me.HelpToolStripMenuItem1.Size = New System.Drawing.Size(107, 22)
        Me.HelpToolStripMenuItem1.Text = "Help"
        '
        'AboutToolStripMenuItem
        '
        Me.AboutToolStripMenuItem.Name = "AboutToolStripMenuItem"
        Me.AboutToolStripMenuItem.Size = New System.Drawing.Size(107, 22)
        Me.AboutToolStripMenuItem.Text = "About"
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.stConnection, Me.stUpdate, Me.stRelay, Me.stPrimaryRelays, Me.stSecondaryRelay, Me.ToolStripStatusLabel1})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 326)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(538, 22)
        Me.StatusStrip1.TabIndex = 5
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'stConnection
        '
        Me.stConnection.Name = "stConnection"
        Me.stConnection.Size = New System.Drawing.Size(0, 17)
        '
        'stUpdate
        '
        Me.stUpdate.Name = "stUpdate"
        Me.stUpdate.Size = New System.Drawing.Size(0, 17)
        '
        'stRelay
        '
        Me.stRelay.Name = "stRelay"
        Me.stRelay.Size = New System.Drawing.Size(0, 17)
        '
        'stPrimaryRelays
        '
        Me.stPrimaryRelays.Name = "stPrimaryRelays"
        Me.stPrimaryRelays.Size = New System.Drawing.Size(0, 17)
        '
        'stSecondaryRelay
        '
        Me.stSecondaryRelay.Name = "stSecondaryRelay"
        Me.stSecondaryRelay.Size = New System.Drawing.Size(0, 17)
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(121, 17)
        Me.ToolStripStatusLabel1.Text = "ToolStripStatusLabel1"
        '
        'btnFansOFF
        '
        Me.btnFansOFF.Enabled = False
        Me.btnFansOFF.ForeColor = System.Drawing.Color.Red
        Me.btnFansOFF.Location = New System.Drawing.Point(40, 163)
        Me.btnFansOFF.Name = "btnFansOFF"
        Me.btnFansOFF.Size = New System.Drawing.Size(125, 22)
        Me.btnFansOFF.TabIndex = 7
        Me.btnFansOFF.Text = "Fans ON"
        Me.btnFansOFF.UseVisualStyleBackColor = True
        Me.btnFansOFF.Visible = False
        '
        'btnSecondaryHeaterOFF
        '
        Me.btnSecondaryHeaterOFF.Enabled = False
        Me.btnSecondaryHeaterOFF.ForeColor = System.Drawing.Color.Red
        Me.btnSecondaryHeaterOFF.Location = New System.Drawing.Point(40, 220)
        Me.btnSecondaryHeaterOFF.Name = "btnSecondaryHeaterOFF"
        Me.btnSecondaryHeaterOFF.Size = New System.Drawing.Size(125, 23)
        Me.btnSecondaryHeaterOFF.TabIndex = 8
        Me.btnSecondaryHeaterOFF.Text = "Secondary Heater ON"
        Me.btnSecondaryHeaterOFF.UseVisualStyleBackColor = True
        Me.btnSecondaryHeaterOFF.Visible = False
        '
        'btnPrimaryHeaterON
        '
        Me.btnPrimaryHeaterON.Enabled = False
        Me.btnPrimaryHeaterON.ForeColor = System.Drawing.Color.Green
        Me.btnPrimaryHeaterON.Location = New System.Drawing.Point(40, 189)
        Me.btnPrimaryHeaterON.Name = "btnPrimaryHeaterON"
        Me.btnPrimaryHeaterON.Size = New System.Drawing.Size(125, 23)
        Me.btnPrimaryHeaterON.TabIndex = 9
        Me.btnPrimaryHeaterON.Text = "Primary Heater OFF"
        Me.btnPrimaryHeaterON.UseVisualStyleBackColor = True
        '
        'btnPrimaryHeaterOFF
        '
        Me.btnPrimaryHeaterOFF.Enabled = False
        Me.btnPrimaryHeaterOFF.ForeColor = System.Drawing.Color.Red
        Me.btnPrimaryHeaterOFF.Location = New System.Drawing.Point(40, 189)
        Me.btnPrimaryHeaterOFF.Name = "btnPrimaryHeaterOFF"
        Me.btnPrimaryHeaterOFF.Size = New System.Drawing.Size(125, 23)
        Me.btnPrimaryHeaterOFF.TabIndex = 10
        Me.btnPrimaryHeaterOFF.Text = "Primary Heater ON"
        Me.btnPrimaryHeaterOFF.UseVisualStyleBackColor = True
        Me.btnPrimaryHeaterOFF.Visible = False
        '
        'rbtnOFF
        '
        Me.rbtnOFF.AutoSize = True
        Me.rbtnOFF.Location = New System.Drawing.Point(18, 26)
        Me.rbtnOFF.Name = "rbtnOFF"
        Me.rbtnOFF.Size = New System.Drawing.Size(39, 17)
        Me.rbtnOFF.TabIndex = 12
        Me.rbtnOFF.TabStop = True
        Me.rbtnOFF.Text = "Off"
        Me.rbtnOFF.UseVisualStyleBackColor = True
        '
        'rbtnAuto
        '
        Me.rbtnAuto.AutoSize = True
        Me.rbtnAuto.Location = New System.Drawing.Point(18, 49)
        Me.rbtnAuto.Name = "rbtnAuto"
        Me.rbtnAuto.Size = New System.Drawing.Size(47, 17)
        Me.rbtnAuto.TabIndex = 13
        Me.rbtnAuto.TabStop = True
        Me.rbtnAuto.Text = "Auto"
        Me.rbtnAuto.UseVisualStyleBackColor = True
        '
        'rbtnManual
        '
        Me.rbtnManual.AutoSize = True
        Me.rbtnManual.Location = New System.Drawing.Point(18, 72)
        Me.rbtnManual.Name = "rbtnManual"
        Me.rbtnManual.Size = New System.Drawing.Size(60, 17)
        Me.rbtnManual.TabIndex = 14
        Me.rbtnManual.TabStop = True
        Me.rbtnManual.Text = "Manual"
        Me.rbtnManual.UseVisualStyleBackColor = True
        '
        'AmbientC
        '
        Me.AmbientC.AutoSize = True
        Me.AmbientC.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AmbientC.ForeColor = System.Drawing.Color.Green
        Me.AmbientC.Location = New System.Drawing.Point(99, 25)
        Me.AmbientC.Name = "AmbientC"
        Me.AmbientC.Size = New System.Drawing.Size(39, 18)
        Me.AmbientC.TabIndex = 15
        Me.AmbientC.Text = "0.00"
        Me.AmbientC.Visible = False
        '
        'lbError
        '
        Me.lbError.AutoSize = True
        Me.lbError.Location = New System.Drawing.Point(302, 189)
        Me.lbError.Name = "lbError"
        Me.lbError.Size = New System.Drawing.Size(10, 13)
        Me.lbError.TabIndex = 17
        Me.lbError.Text = " "
        '
        'Timer1
        '
        Me.Timer1.Interval = 1000
        '
        'btnFansON
        '
        Me.btnFansON.Enabled = False
        Me.btnFansON.ForeColor = System.Drawing.Color.Green
        Me.btnFansON.Location = New System.Drawing.Point(40, 163)
        Me.btnFansON.Name = "btnFansON"
        Me.btnFansON.Size = New System.Drawing.Size(125, 22)
        Me.btnFansON.TabIndex = 18
        Me.btnFansON.Text = "Fans OFF"
        Me.btnFansON.UseVisualStyleBackColor = True
        '
        'Ambient
        '
        Me.Ambient.AutoSize = True
        Me.Ambient.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Ambient.ForeColor = System.Drawing.SystemColors.InfoText
        Me.Ambient.Location = New System.Drawing.Point(23, 25)
        Me.Ambient.Name = "Ambient"
        Me.Ambient.Size = New System.Drawing.Size(66, 18)
        Me.Ambient.TabIndex = 20
        Me.Ambient.Text = "Ambient"
        '
        'Primary
        '
        Me.Primary.AutoSize = True
        Me.Primary.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Primary.ForeColor = System.Drawing.SystemColors.InfoText
        Me.Primary.Location = New System.Drawing.Point(27, 56)
        Me.Primary.Name = "Primary"
        Me.Primary.Size = New System.Drawing.Size(62, 18)
        Me.Primary.TabIndex = 26
        Me.Primary.Text = "Primary"
        '
        'PrimaryC
        '
        Me.PrimaryC.AutoSize = True
        Me.PrimaryC.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PrimaryC.ForeColor = System.Drawing.Color.Green
        Me.PrimaryC.Location = New System.Drawing.Point(99, 56)
        Me.PrimaryC.Name = "PrimaryC"
        Me.PrimaryC.Size = New System.Drawing.Size(39, 18)
        Me.PrimaryC.TabIndex = 24
        Me.PrimaryC.Text = "0.00"
        Me.PrimaryC.Visible = False
        '
        'Secondary
        '
        Me.Secondary.AutoSize = True
        Me.Secondary.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Secondary.ForeColor = System.Drawing.SystemColors.InfoText
        Me.Secondary.Location = New System.Drawing.Point(6, 83)
        Me.Secondary.Name = "Secondary"
        Me.Secondary.Size = New System.Drawing.Size(83, 18)
        Me.Secondary.TabIndex = 29
        Me.Secondary.Text = "Secondary"
        '
        'SecondaryC
        '
        Me.SecondaryC.AutoSize = True
        Me.SecondaryC.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SecondaryC.ForeColor = System.Drawing.Color.Green
        Me.SecondaryC.Location = New System.Drawing.Point(99, 83)
        Me.SecondaryC.Name = "SecondaryC"
        Me.SecondaryC.Size = New System.Drawing.Size(39, 18)
        Me.SecondaryC.TabIndex = 27
        Me.SecondaryC.Text = "0.00"
        Me.SecondaryC.Visible = False
        '
        'Timer2
        '
        Me.Timer2.Interval = 1000
        '
        'Timer3
        '
        Me.Timer3.Interval = 1000
        '
        'Timer4
        '
        Me.Timer4.Interval = 1000
        '
        'Timer5
        '
        Me.Timer5.Interval = 1000
        '
        'lblPrimaryTimer
        '
        Me.lblPrimaryTimer.AutoSize = True
        Me.lblPrimaryTimer.Location = New System.Drawing.Point(434, 110)
        Me.lblPrimaryTimer.Name = "lblPrimaryTimer"
        Me.lblPrimaryTimer.Size = New System.Drawing.Size(0, 13)
        Me.lblPrimaryTimer.TabIndex = 30
        '
        'lblSecondarytimer
        '
        Me.lblSecondarytimer.AutoSize = True
        Me.lblSecondarytimer.Location = New System.Drawing.Point(434, 130)
        Me.lblSecondarytimer.Name = "lblSecondarytimer"
        Me.lblSecondarytimer.Size = New System.Drawing.Size(0, 13)
        Me.lblSecondarytimer.TabIndex = 31
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.rbtnAuto)
        Me.GroupBox2.Controls.Add(Me.rbtnOFF)
        Me.GroupBox2.Controls.Add(Me.rbtnManual)
        Me.GroupBox2.Location = New System.Drawing.Point(40, 42)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(103, 100)
        Me.GroupBox2.TabIndex = 39
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Thermal Control"
        '
        'grpTemps
        '
        Me.grpTemps.Controls.Add(Me.lblStar)
        Me.grpTemps.Controls.Add(Me.lblFans)
        Me.grpTemps.Controls.Add(Me.lblHeater)
        Me.grpTemps.Controls.Add(Me.lblTargetTemperature)
        Me.grpTemps.Controls.Add(Me.lblSecondaryT)
        Me.grpTemps.Controls.Add(Me.lblPrimaryT)
        Me.grpTemps.Controls.Add(Me.lblFansT)
        Me.grpTemps.Controls.Add(Me.Ambient)
        Me.grpTemps.Controls.Add(Me.AmbientC)
        Me.grpTemps.Controls.Add(Me.PrimaryC)
        Me.grpTemps.Controls.Add(Me.Primary)
        Me.grpTemps.Controls.Add(Me.SecondaryC)
        Me.grpTemps.Controls.Add(Me.Secondary)
        Me.grpTemps.Location = New System.Drawing.Point(231, 43)
        Me.grpTemps.Name = "grpTemps"
        Me.grpTemps.Size = New System.Drawing.Size(295, 106)
        Me.grpTemps.TabIndex = 40
        Me.grpTemps.TabStop = False
        Me.grpTemps.Text = "Sensor Temperatures"
        '
        'lblStar
        '
        Me.lblStar.AutoSize = True
        Me.lblStar.Font = New System.Drawing.Font("Microsoft Sans Serif", 21.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStar.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblStar.Location = New System.Drawing.Point(269, 11)
        Me.lblStar.Name = "lblStar"
        Me.lblStar.Size = New System.Drawing.Size(26, 33)
        Me.lblStar.TabIndex = 52
        Me.lblStar.Text = "*"
        Me.lblStar.Visible = False
        '
        'lblFans
        '
        Me.lblFans.AutoSize = True
        Me.lblFans.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFans.ForeColor = System.Drawing.SystemColors.Desktop
        Me.lblFans.Location = New System.Drawing.Point(185, 40)
        Me.lblFans.Name = "lblFans"
        Me.lblFans.Size = New System.Drawing.Size(31, 14)
        Me.lblFans.TabIndex = 36
        Me.lblFans.Text = "Fans"
        Me.lblFans.Visible = False
        '
        'lblHeater
        '
        Me.lblHeater.AutoSize = True
        Me.lblHeater.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHeater.ForeColor = System.Drawing.SystemColors.Desktop
        Me.lblHeater.Location = New System.Drawing.Point(224, 40)
        Me.lblHeater.Name = "lblHeater"
        Me.lblHeater.Size = New System.Drawing.Size(39, 14)
        Me.lblHeater.TabIndex = 35
        Me.lblHeater.Text = "Heater"
        Me.lblHeater.Visible = False
        '
        'lblTargetTemperature
        '
        Me.lblTargetTemperature.AutoSize = True
        Me.lblTargetTemperature.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTargetTemperature.ForeColor = System.Drawing.SystemColors.Desktop
        Me.lblTargetTemperature.Location = New System.Drawing.Point(170, 25)
        Me.lblTargetTemperature.Name = "lblTargetTemperature"
        Me.lblTargetTemperature.Size = New System.Drawing.Size(100, 14)
        Me.lblTargetTemperature.TabIndex = 34
        Me.lblTargetTemperature.Text = "Target Temperature"
        Me.lblTargetTemperature.Visible = False
        '
        'lblSecondaryT
        '
        Me.lblSecondaryT.AutoSize = True
        Me.lblSecondaryT.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSecondaryT.ForeColor = System.Drawing.Color.Red
        Me.lblSecondaryT.Location = New System.Drawing.Point(230, 82)
        Me.lblSecondaryT.Name = "lblSecondaryT"
        Me.lblSecondaryT.Size = New System.Drawing.Size(40, 20)
        Me.lblSecondaryT.TabIndex = 33
        Me.lblSecondaryT.Text = "0.00"
        Me.lblSecondaryT.Visible = False
        '
        'lblPrimaryT
        '
        Me.lblPrimaryT.AutoSize = True
        Me.lblPrimaryT.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPrimaryT.ForeColor = System.Drawing.Color.Red
        Me.lblPrimaryT.Location = New System.Drawing.Point(230, 59)
        Me.lblPrimaryT.Name = "lblPrimaryT"
        Me.lblPrimaryT.Size = New System.Drawing.Size(40, 20)
        Me.lblPrimaryT.TabIndex = 31
        Me.lblPrimaryT.Text = "0.00"
        Me.lblPrimaryT.Visible = False
        '
        'lblFansT
        '
        Me.lblFansT.AutoSize = True
        Me.lblFansT.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFansT.ForeColor = System.Drawing.Color.CornflowerBlue
        Me.lblFansT.Location = New System.Drawing.Point(177, 59)
        Me.lblFansT.Name = "lblFansT"
        Me.lblFansT.Size = New System.Drawing.Size(40, 20)
        Me.lblFansT.TabIndex = 30
        Me.lblFansT.Text = "0.00"
        Me.lblFansT.Visible = False
        '
        'lblAlarmON
        '
        Me.lblAlarmON.AutoSize = True
        Me.lblAlarmON.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAlarmON.ForeColor = System.Drawing.Color.Red
        Me.lblAlarmON.Location = New System.Drawing.Point(124, 287)
        Me.lblAlarmON.Name = "lblAlarmON"
        Me.lblAlarmON.Size = New System.Drawing.Size(151, 13)
        Me.lblAlarmON.TabIndex = 42
        Me.lblAlarmON.Text = "Autotimer sequence pending..."
        Me.lblAlarmON.Visible = False
        '
        'lblLoggingEnabled
        '
        Me.lblLoggingEnabled.ForeColor = System.Drawing.Color.Green
        Me.lblLoggingEnabled.ImageAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.lblLoggingEnabled.Location = New System.Drawing.Point(-3, 308)
        Me.lblLoggingEnabled.Name = "lblLoggingEnabled"
        Me.lblLoggingEnabled.Size = New System.Drawing.Size(121, 18)
        Me.lblLoggingEnabled.TabIndex = 43
        Me.lblLoggingEnabled.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.lblLoggingEnabled.Visible = False
        '
        'btnAuxON
        '
        Me.btnAuxON.ForeColor = System.Drawing.Color.Red
        Me.btnAuxON.Location = New System.Drawing.Point(40, 249)
        Me.btnAuxON.Name = "btnAuxON"
        Me.btnAuxON.Size = New System.Drawing.Size(125, 23)
        Me.btnAuxON.TabIndex = 44
        Me.btnAuxON.Text = "Aux ON"
        Me.btnAuxON.UseVisualStyleBackColor = True
        Me.btnAuxON.Visible = False
        '
        'btnAuxOFF
        '
        Me.btnAuxOFF.ForeColor = System.Drawing.Color.Green
        Me.btnAuxOFF.Location = New System.Drawing.Point(40, 249)
        Me.btnAuxOFF.Name = "btnAuxOFF"
        Me.btnAuxOFF.Size = New System.Drawing.Size(125, 23)
        Me.btnAuxOFF.TabIndex = 45
        Me.btnAuxOFF.Text = "Aux OFF"
        Me.btnAuxOFF.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.GroupBox3.BackColor = System.Drawing.SystemColors.Control
        Me.GroupBox3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.GroupBox3.Controls.Add(Me.rbtnFahrenheit)
        Me.GroupBox3.Controls.Add(Me.rbtnCelsius)
        Me.GroupBox3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GroupBox3.Location = New System.Drawing.Point(305, 287)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(156, 28)
        Me.GroupBox3.TabIndex = 50
        Me.GroupBox3.TabStop = False
        '
        'rbtnFahrenheit
        '
        Me.rbtnFahrenheit.AutoSize = True
        Me.rbtnFahrenheit.Checked = True
        Me.rbtnFahrenheit.Location = New System.Drawing.Point(77, 7)
        Me.rbtnFahrenheit.Name = "rbtnFahrenheit"
        Me.rbtnFahrenheit.Size = New System.Drawing.Size(75, 17)
        Me.rbtnFahrenheit.TabIndex = 48
        Me.rbtnFahrenheit.TabStop = True
        Me.rbtnFahrenheit.Text = "Fahrenheit"
        Me.rbtnFahrenheit.UseVisualStyleBackColor = True
        '
        'rbtnCelsius
        '
        Me.rbtnCelsius.AutoSize = True
        Me.rbtnCelsius.Checked = My.MySettings.Default.Celsius
        Me.rbtnCelsius.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "Celsius", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.rbtnCelsius.Location = New System.Drawing.Point(13, 7)
        Me.rbtnCelsius.Name = "rbtnCelsius"
        Me.rbtnCelsius.Size = New System.Drawing.Size(58, 17)
        Me.rbtnCelsius.TabIndex = 47
        Me.rbtnCelsius.Text = "Celsius"
        Me.rbtnCelsius.UseVisualStyleBackColor = True
        '
        'lblSimModeWarning
        '
        Me.lblSimModeWarning.AutoSize = True
        Me.lblSimModeWarning.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblSimModeWarning.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSimModeWarning.ForeColor = System.Drawing.Color.Red
        Me.lblSimModeWarning.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblSimModeWarning.Location = New System.Drawing.Point(330, 9)
        Me.lblSimModeWarning.Name = "lblSimModeWarning"
        Me.lblSimModeWarning.Size = New System.Drawing.Size(139, 13)
        Me.lblSimModeWarning.TabIndex = 51
        Me.lblSimModeWarning.Text = "Running in Simulation Mode"
        Me.lblSimModeWarning.Visible = False
        '
        'Timer7
        '
        Me.Timer7.Interval = 1000
        '
        'AxWindowsMediaPlayer1
        '
        Me.AxWindowsMediaPlayer1.Enabled = True
        Me.AxWindowsMediaPlayer1.Location = New System.Drawing.Point(58, 278)
        Me.AxWindowsMediaPlayer1.Name = "AxWindowsMediaPlayer1"
        Me.AxWindowsMediaPlayer1.OcxState = CType(resources.GetObject("AxWindowsMediaPlayer1.OcxState"), System.Windows.Forms.AxHost.State)
        Me.AxWindowsMediaPlayer1.Size = New System.Drawing.Size(75, 23)
        Me.AxWindowsMediaPlayer1.TabIndex = 52
        Me.AxWindowsMediaPlayer1.Visible = False
        '
        'AxWindowsMediaPlayer2
        '
        Me.AxWindowsMediaPlayer2.Enabled = True
        Me.AxWindowsMediaPlayer2.Location = New System.Drawing.Point(58, 292)
        Me.AxWindowsMediaPlayer2.Name = "AxWindowsMediaPlayer2"
        Me.AxWindowsMediaPlayer2.OcxState = CType(resources.GetObject("AxWindowsMediaPlayer2.OcxState"), System.Windows.Forms.AxHost.State)
        Me.AxWindowsMediaPlayer2.Size = New System.Drawing.Size(75, 23)
        Me.AxWindowsMediaPlayer2.TabIndex = 53
        Me.AxWindowsMediaPlayer2.Visible = False
        '
        'picbxAlarminProgress
        '
        Me.picbxAlarminProgress.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.picbxAlarminProgress.Image = CType(resources.GetObject("picbxAlarminProgress.Image"), System.Drawing.Image)
        Me.picbxAlarminProgress.Location = New System.Drawing.Point(124, 291)
        Me.picbxAlarminProgress.Name = "picbxAlarminProgress"
        Me.picbxAlarminProgress.Size = New System.Drawing.Size(114, 24)
        Me.picbxAlarminProgress.TabIndex = 0
        Me.picbxAlarminProgress.TabStop = False
        Me.picbxAlarminProgress.Visible = False
        '
        'picFansONSecondaryON
        '
        Me.picFansONSecondaryON.BackColor = System.Drawing.SystemColors.Control
        Me.picFansONSecondaryON.Image = My.Resources.Resources.FansONSecondaryON
        Me.picFansONSecondaryON.Location = New System.Drawing.Point(264, 152)
        Me.picFansONSecondaryON.Name = "picFansONSecondaryON"
        Me.picFansONSecondaryON.Size = New System.Drawing.Size(237, 129)
        Me.picFansONSecondaryON.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.picFansONSecondaryON.TabIndex = 37
        Me.picFansONSecondaryON.TabStop = False
        Me.picFansONSecondaryON.Visible = False
        '
        'picHeatersALLON
        '
        Me.picHeatersALLON.BackColor = System.Drawing.SystemColors.Control
        Me.picHeatersALLON.Image = My.Resources.Resources.HeatersALLON
        Me.picHeatersALLON.Location = New System.Drawing.Point(264, 152)
        Me.picHeatersALLON.Name = "picHeatersALLON"
        Me.picHeatersALLON.Size = New System.Drawing.Size(237, 129)
        Me.picHeatersALLON.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.picHeatersALLON.TabIndex = 36
        Me.picHeatersALLON.TabStop = False
        Me.picHeatersALLON.Visible = False
        '
        'picPrimaryHeaterON
        '
        Me.picPrimaryHeaterON.Image = My.Resources.Resources.PrimaryHeaterON
        Me.picPrimaryHeaterON.Location = New System.Drawing.Point(264, 152)
        Me.picPrimaryHeaterON.Name = "picPrimaryHeaterON"
        Me.picPrimaryHeaterON.Size = New System.Drawing.Size(237, 129)
        Me.picPrimaryHeaterON.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.picPrimaryHeaterON.TabIndex = 35
        Me.picPrimaryHeaterON.TabStop = False
        Me.picPrimaryHeaterON.Visible = False
        '
        'picSecondaryHeaterON
        '
        Me.picSecondaryHeaterON.Image = My.Resources.Resources.SecondaryHeaterON
        Me.picSecondaryHeaterON.Location = New System.Drawing.Point(264, 152)
        Me.picSecondaryHeaterON.Name = "picSecondaryHeaterON"
        Me.picSecondaryHeaterON.Size = New System.Drawing.Size(237, 129)
        Me.picSecondaryHeaterON.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.picSecondaryHeaterON.TabIndex = 34
        Me.picSecondaryHeaterON.TabStop = False
        Me.picSecondaryHeaterON.Visible = False
        '
        'picFansON
        '
        Me.picFansON.Image = My.Resources.Resources.FansON
        Me.picFansON.Location = New System.Drawing.Point(264, 152)
        Me.picFansON.Name = "picFansON"
        Me.picFansON.Size = New System.Drawing.Size(237, 129)
        Me.picFansON.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.picFansON.TabIndex = 33
        Me.picFansON.TabStop = False
        Me.picFansON.Visible = False
        '
        'picALLOFF
        '
        Me.picALLOFF.BackColor = System.Drawing.SystemColors.Control
        Me.picALLOFF.Image = My.Resources.Resources.AllOFF
        Me.picALLOFF.Location = New System.Drawing.Point(264, 152)
        Me.picALLOFF.Name = "picALLOFF"
        Me.picALLOFF.Size = New System.Drawing.Size(237, 129)
        Me.picALLOFF.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.picALLOFF.TabIndex = 32
        Me.picALLOFF.TabStop = False
        Me.picALLOFF.Visible = False
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(538, 348)
        Me.Controls.Add(Me.AxWindowsMediaPlayer2)
        Me.Controls.Add(Me.AxWindowsMediaPlayer1)
        Me.Controls.Add(Me.lblSimModeWarning)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.lblLoggingEnabled)
        Me.Controls.Add(Me.picbxAlarminProgress)
        Me.Controls.Add(Me.lblAlarmON)
        Me.Controls.Add(Me.grpTemps)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.picFansONSecondaryON)
        Me.Controls.Add(Me.picHeatersALLON)
        Me.Controls.Add(Me.picPrimaryHeaterON)
        Me.Controls.Add(Me.picSecondaryHeaterON)
        Me.Controls.Add(Me.picFansON)
        Me.Controls.Add(Me.picALLOFF)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.lblSecondarytimer)
        Me.Controls.Add(Me.lblPrimaryTimer)
        Me.Controls.Add(Me.lbError)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.btnFansON)
        Me.Controls.Add(Me.btnPrimaryHeaterON)
        Me.Controls.Add(Me.btnSecondaryHeaterON)
        Me.Controls.Add(Me.btnAuxOFF)
        Me.Controls.Add(Me.btnFansOFF)
        Me.Controls.Add(Me.btnAuxON)
        Me.Controls.Add(Me.btnPrimaryHeaterOFF)
        Me.Controls.Add(Me.btnSecondaryHeaterOFF)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "Form1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "AGO-Thermal Control System"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.grpTemps.ResumeLayout(False)
        Me.grpTemps.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        CType(Me.AxWindowsMediaPlayer1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AxWindowsMediaPlayer2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picbxAlarminProgress, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picFansONSecondaryON, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picHeatersALLON, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picPrimaryHeaterON, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picSecondaryHeaterON, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picFansON, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picALLOFF, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
