<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class configmenu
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(configmenu))
        Me.lblFansT = New System.Windows.Forms.Label()
        Me.lblPrimaryT = New System.Windows.Forms.Label()
        Me.lblSecondaryHeater = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblThresholdSettings = New System.Windows.Forms.Label()
        Me.lblDutyCyclePrimary = New System.Windows.Forms.Label()
        Me.lblDutyCycleSecondary = New System.Windows.Forms.Label()
        Me.lblDutyCycleSettings = New System.Windows.Forms.Label()
        Me.lblPercent1 = New System.Windows.Forms.Label()
        Me.lblPercent2 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.grpbxThresholdAdjustments = New System.Windows.Forms.GroupBox()
        Me.lblSecondaryT1 = New System.Windows.Forms.Label()
        Me.lblPrimaryT1 = New System.Windows.Forms.Label()
        Me.SecondaryT = New System.Windows.Forms.TrackBar()
        Me.PrimaryT = New System.Windows.Forms.TrackBar()
        Me.lblFansT1 = New System.Windows.Forms.Label()
        Me.FansT = New System.Windows.Forms.TrackBar()
        Me.grpbxDutyCycle = New System.Windows.Forms.GroupBox()
        Me.grpbxDCOFF = New System.Windows.Forms.GroupBox()
        Me.SecondaryDCOFF = New System.Windows.Forms.NumericUpDown()
        Me.PrimaryDCOFF = New System.Windows.Forms.NumericUpDown()
        Me.grpbxDCON = New System.Windows.Forms.GroupBox()
        Me.SecondaryDC = New System.Windows.Forms.NumericUpDown()
        Me.PrimaryDC = New System.Windows.Forms.NumericUpDown()
        Me.grpbxSensorAdjustments = New System.Windows.Forms.GroupBox()
        Me.nmAmbient = New System.Windows.Forms.NumericUpDown()
        Me.nmPrimary = New System.Windows.Forms.NumericUpDown()
        Me.nmSecondary = New System.Windows.Forms.NumericUpDown()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.ckboxDisableFans = New System.Windows.Forms.CheckBox()
        Me.ckboxDisablePrimaryHeater = New System.Windows.Forms.CheckBox()
        Me.ckboxDisableSecondaryHeater = New System.Windows.Forms.CheckBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.NcdComponent1 = New NCD.NCDComponent(Me.components)
        Me.SerialPort1 = New System.IO.Ports.SerialPort(Me.components)
        Me.Log = New System.Windows.Forms.CheckBox()
        Me.chkbxSound = New System.Windows.Forms.CheckBox()
        Me.ChkbxSimMode = New System.Windows.Forms.CheckBox()
        Me.AutoStart = New System.Windows.Forms.CheckBox()
        Me.grpbxThresholdAdjustments.SuspendLayout()
        CType(Me.SecondaryT, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PrimaryT, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FansT, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpbxDutyCycle.SuspendLayout()
        Me.grpbxDCOFF.SuspendLayout()
        CType(Me.SecondaryDCOFF, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PrimaryDCOFF, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpbxDCON.SuspendLayout()
        CType(Me.SecondaryDC, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PrimaryDC, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpbxSensorAdjustments.SuspendLayout()
        CType(Me.nmAmbient, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nmPrimary, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nmSecondary, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblFansT
        '
        Me.lblFansT.AutoSize = True
        Me.lblFansT.Location = New System.Drawing.Point(29, 22)
        Me.lblFansT.Name = "lblFansT"
        Me.lblFansT.Size = New System.Drawing.Size(30, 13)
        Me.lblFansT.TabIndex = 1
        Me.lblFansT.Text = "Fans"
        '
        'lblPrimaryT
        '
        Me.lblPrimaryT.Location = New System.Drawing.Point(65, 19)
        Me.lblPrimaryT.Name = "lblPrimaryT"
        Me.lblPrimaryT.Size = New System.Drawing.Size(50, 29)
        Me.lblPrimaryT.TabIndex = 3
        Me.lblPrimaryT.Text = "Primary Heater"
        '
        'lblSecondaryHeater
        '
        Me.lblSecondaryHeater.Location = New System.Drawing.Point(106, 19)
        Me.lblSecondaryHeater.Name = "lblSecondaryHeater"
        Me.lblSecondaryHeater.Size = New System.Drawing.Size(63, 28)
        Me.lblSecondaryHeater.TabIndex = 5
        Me.lblSecondaryHeater.Text = "Secondary Heater"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(25, 159)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(0, 13)
        Me.Label1.TabIndex = 6
        '
        'lblThresholdSettings
        '
        Me.lblThresholdSettings.Location = New System.Drawing.Point(9, 190)
        Me.lblThresholdSettings.Name = "lblThresholdSettings"
        Me.lblThresholdSettings.Size = New System.Drawing.Size(178, 105)
        Me.lblThresholdSettings.TabIndex = 7
        Me.lblThresholdSettings.Text = resources.GetString("lblThresholdSettings.Text")
        '
        'lblDutyCyclePrimary
        '
        Me.lblDutyCyclePrimary.AutoSize = True
        Me.lblDutyCyclePrimary.Location = New System.Drawing.Point(6, 29)
        Me.lblDutyCyclePrimary.Name = "lblDutyCyclePrimary"
        Me.lblDutyCyclePrimary.Size = New System.Drawing.Size(41, 13)
        Me.lblDutyCyclePrimary.TabIndex = 14
        Me.lblDutyCyclePrimary.Text = "Primary"
        '
        'lblDutyCycleSecondary
        '
        Me.lblDutyCycleSecondary.AutoSize = True
        Me.lblDutyCycleSecondary.Location = New System.Drawing.Point(6, 57)
        Me.lblDutyCycleSecondary.Name = "lblDutyCycleSecondary"
        Me.lblDutyCycleSecondary.Size = New System.Drawing.Size(58, 13)
        Me.lblDutyCycleSecondary.TabIndex = 16
        Me.lblDutyCycleSecondary.Text = "Secondary"
        '
        'lblDutyCycleSettings
        '
        Me.lblDutyCycleSettings.Location = New System.Drawing.Point(12, 199)
        Me.lblDutyCycleSettings.Name = "lblDutyCycleSettings"
        Me.lblDutyCycleSettings.Size = New System.Drawing.Size(194, 69)
        Me.lblDutyCycleSettings.TabIndex = 17
        Me.lblDutyCycleSettings.Text = "Enter a value in seconds to cycle the heaters on and off in Auto Mode.   For exam" & _
    "ple, if you enter 25, the heaters will turn on for 25 seconds, and then turn off" & _
    " for 25 seconds."
        '
        'lblPercent1
        '
        Me.lblPercent1.AutoSize = True
        Me.lblPercent1.Location = New System.Drawing.Point(137, 30)
        Me.lblPercent1.Name = "lblPercent1"
        Me.lblPercent1.Size = New System.Drawing.Size(47, 13)
        Me.lblPercent1.TabIndex = 19
        Me.lblPercent1.Text = "seconds"
        '
        'lblPercent2
        '
        Me.lblPercent2.AutoSize = True
        Me.lblPercent2.Location = New System.Drawing.Point(137, 57)
        Me.lblPercent2.Name = "lblPercent2"
        Me.lblPercent2.Size = New System.Drawing.Size(47, 13)
        Me.lblPercent2.TabIndex = 20
        Me.lblPercent2.Text = "seconds"
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(21, 103)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(179, 53)
        Me.Label6.TabIndex = 27
        Me.Label6.Text = "Enter a value that will be added to or subtracted from the ambient reading temper" & _
    "ature sensor for accuracy. "
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(93, 24)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(0, 13)
        Me.Label7.TabIndex = 26
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(38, 87)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(93, 13)
        Me.Label8.TabIndex = 25
        Me.Label8.Text = "Secondary Heater"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(38, 62)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(76, 13)
        Me.Label9.TabIndex = 24
        Me.Label9.Text = "Primary Heater"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(38, 36)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(45, 13)
        Me.Label10.TabIndex = 22
        Me.Label10.Text = "Ambient"
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(566, 322)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(57, 25)
        Me.btnOK.TabIndex = 33
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(134, 52)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(47, 13)
        Me.Label11.TabIndex = 39
        Me.Label11.Text = "seconds"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(134, 25)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(47, 13)
        Me.Label12.TabIndex = 38
        Me.Label12.Text = "seconds"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(6, 52)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(58, 13)
        Me.Label13.TabIndex = 37
        Me.Label13.Text = "Secondary"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(6, 26)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(41, 13)
        Me.Label14.TabIndex = 36
        Me.Label14.Text = "Primary"
        '
        'grpbxThresholdAdjustments
        '
        Me.grpbxThresholdAdjustments.Controls.Add(Me.lblSecondaryHeater)
        Me.grpbxThresholdAdjustments.Controls.Add(Me.lblPrimaryT)
        Me.grpbxThresholdAdjustments.Controls.Add(Me.lblFansT)
        Me.grpbxThresholdAdjustments.Controls.Add(Me.lblSecondaryT1)
        Me.grpbxThresholdAdjustments.Controls.Add(Me.lblPrimaryT1)
        Me.grpbxThresholdAdjustments.Controls.Add(Me.SecondaryT)
        Me.grpbxThresholdAdjustments.Controls.Add(Me.PrimaryT)
        Me.grpbxThresholdAdjustments.Controls.Add(Me.lblFansT1)
        Me.grpbxThresholdAdjustments.Controls.Add(Me.FansT)
        Me.grpbxThresholdAdjustments.Controls.Add(Me.Label1)
        Me.grpbxThresholdAdjustments.Controls.Add(Me.lblThresholdSettings)
        Me.grpbxThresholdAdjustments.Location = New System.Drawing.Point(12, 31)
        Me.grpbxThresholdAdjustments.Name = "grpbxThresholdAdjustments"
        Me.grpbxThresholdAdjustments.Size = New System.Drawing.Size(193, 298)
        Me.grpbxThresholdAdjustments.TabIndex = 40
        Me.grpbxThresholdAdjustments.TabStop = False
        Me.grpbxThresholdAdjustments.Text = "Threshold Adjustments"
        '
        'lblSecondaryT1
        '
        Me.lblSecondaryT1.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.lblSecondaryT1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblSecondaryT1.Location = New System.Drawing.Point(109, 152)
        Me.lblSecondaryT1.Name = "lblSecondaryT1"
        Me.lblSecondaryT1.Size = New System.Drawing.Size(37, 16)
        Me.lblSecondaryT1.TabIndex = 58
        Me.lblSecondaryT1.Text = "0"
        '
        'lblPrimaryT1
        '
        Me.lblPrimaryT1.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.lblPrimaryT1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPrimaryT1.Location = New System.Drawing.Point(66, 152)
        Me.lblPrimaryT1.Name = "lblPrimaryT1"
        Me.lblPrimaryT1.Size = New System.Drawing.Size(37, 16)
        Me.lblPrimaryT1.TabIndex = 57
        Me.lblPrimaryT1.Text = "0"
        '
        'SecondaryT
        '
        Me.SecondaryT.AutoSize = False
        Me.SecondaryT.BackColor = System.Drawing.Color.IndianRed
        Me.SecondaryT.DataBindings.Add(New System.Windows.Forms.Binding("Value", My.MySettings.Default, "SecondaryT1", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.SecondaryT.Location = New System.Drawing.Point(107, 51)
        Me.SecondaryT.Maximum = 100
        Me.SecondaryT.Name = "SecondaryT"
        Me.SecondaryT.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.SecondaryT.Size = New System.Drawing.Size(37, 98)
        Me.SecondaryT.TabIndex = 56
        Me.SecondaryT.TickFrequency = 10
        Me.SecondaryT.TickStyle = System.Windows.Forms.TickStyle.TopLeft
        Me.ToolTip1.SetToolTip(Me.SecondaryT, "Set the mirror temperature above ambient that is desired.")
        Me.SecondaryT.Value = My.MySettings.Default.SecondaryT1
        '
        'PrimaryT
        '
        Me.PrimaryT.AutoSize = False
        Me.PrimaryT.BackColor = System.Drawing.Color.IndianRed
        Me.PrimaryT.DataBindings.Add(New System.Windows.Forms.Binding("Value", My.MySettings.Default, "PrimaryT1", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.PrimaryT.Location = New System.Drawing.Point(66, 51)
        Me.PrimaryT.Maximum = 100
        Me.PrimaryT.Name = "PrimaryT"
        Me.PrimaryT.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.PrimaryT.Size = New System.Drawing.Size(37, 98)
        Me.PrimaryT.TabIndex = 53
        Me.PrimaryT.TickFrequency = 10
        Me.PrimaryT.TickStyle = System.Windows.Forms.TickStyle.TopLeft
        Me.ToolTip1.SetToolTip(Me.PrimaryT, "Set the mirror temperature above ambient that is desired.")
        Me.PrimaryT.Value = My.MySettings.Default.PrimaryT1
        '
        'lblFansT1
        '
        Me.lblFansT1.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.lblFansT1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblFansT1.Location = New System.Drawing.Point(25, 152)
        Me.lblFansT1.Name = "lblFansT1"
        Me.lblFansT1.Size = New System.Drawing.Size(37, 16)
        Me.lblFansT1.TabIndex = 48
        Me.lblFansT1.Text = "0"
        '
        'FansT
        '
        Me.FansT.AutoSize = False
        Me.FansT.BackColor = System.Drawing.Color.SkyBlue
        Me.FansT.DataBindings.Add(New System.Windows.Forms.Binding("Value", My.MySettings.Default, "FansT1", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.FansT.Location = New System.Drawing.Point(25, 51)
        Me.FansT.Maximum = 100
        Me.FansT.Name = "FansT"
        Me.FansT.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.FansT.Size = New System.Drawing.Size(37, 98)
        Me.FansT.TabIndex = 50
        Me.FansT.TickFrequency = 10
        Me.FansT.TickStyle = System.Windows.Forms.TickStyle.TopLeft
        Me.ToolTip1.SetToolTip(Me.FansT, "Set the mirror temperature above ambient that is desired.")
        Me.FansT.Value = My.MySettings.Default.FansT1
        '
        'grpbxDutyCycle
        '
        Me.grpbxDutyCycle.Controls.Add(Me.grpbxDCOFF)
        Me.grpbxDutyCycle.Controls.Add(Me.grpbxDCON)
        Me.grpbxDutyCycle.Controls.Add(Me.lblDutyCycleSettings)
        Me.grpbxDutyCycle.Location = New System.Drawing.Point(211, 31)
        Me.grpbxDutyCycle.Name = "grpbxDutyCycle"
        Me.grpbxDutyCycle.Size = New System.Drawing.Size(222, 277)
        Me.grpbxDutyCycle.TabIndex = 41
        Me.grpbxDutyCycle.TabStop = False
        Me.grpbxDutyCycle.Text = "Heater Duty Cycle"
        '
        'grpbxDCOFF
        '
        Me.grpbxDCOFF.Controls.Add(Me.SecondaryDCOFF)
        Me.grpbxDCOFF.Controls.Add(Me.PrimaryDCOFF)
        Me.grpbxDCOFF.Controls.Add(Me.Label11)
        Me.grpbxDCOFF.Controls.Add(Me.Label13)
        Me.grpbxDCOFF.Controls.Add(Me.Label12)
        Me.grpbxDCOFF.Controls.Add(Me.Label14)
        Me.grpbxDCOFF.Location = New System.Drawing.Point(6, 15)
        Me.grpbxDCOFF.Name = "grpbxDCOFF"
        Me.grpbxDCOFF.Size = New System.Drawing.Size(200, 85)
        Me.grpbxDCOFF.TabIndex = 44
        Me.grpbxDCOFF.TabStop = False
        Me.grpbxDCOFF.Text = "ON Cycle"
        '
        'SecondaryDCOFF
        '
        Me.SecondaryDCOFF.DataBindings.Add(New System.Windows.Forms.Binding("Value", My.MySettings.Default, "SecondaryDCON", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.SecondaryDCOFF.Location = New System.Drawing.Point(77, 45)
        Me.SecondaryDCOFF.Maximum = New Decimal(New Integer() {200, 0, 0, 0})
        Me.SecondaryDCOFF.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.SecondaryDCOFF.Name = "SecondaryDCOFF"
        Me.SecondaryDCOFF.Size = New System.Drawing.Size(50, 20)
        Me.SecondaryDCOFF.TabIndex = 34
        Me.ToolTip1.SetToolTip(Me.SecondaryDCOFF, "Set the time the secondary heater should cycle on.")
        Me.SecondaryDCOFF.Value = My.MySettings.Default.SecondaryDCON
        '
        'PrimaryDCOFF
        '
        Me.PrimaryDCOFF.DataBindings.Add(New System.Windows.Forms.Binding("Value", My.MySettings.Default, "PrimaryDCON", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.PrimaryDCOFF.Location = New System.Drawing.Point(77, 19)
        Me.PrimaryDCOFF.Maximum = New Decimal(New Integer() {200, 0, 0, 0})
        Me.PrimaryDCOFF.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.PrimaryDCOFF.Name = "PrimaryDCOFF"
        Me.PrimaryDCOFF.Size = New System.Drawing.Size(50, 20)
        Me.PrimaryDCOFF.TabIndex = 35
        Me.ToolTip1.SetToolTip(Me.PrimaryDCOFF, "Set the time the primary heater should cycle on.")
        Me.PrimaryDCOFF.Value = My.MySettings.Default.PrimaryDCON
        '
        'grpbxDCON
        '
        Me.grpbxDCON.Controls.Add(Me.SecondaryDC)
        Me.grpbxDCON.Controls.Add(Me.lblPercent1)
        Me.grpbxDCON.Controls.Add(Me.lblPercent2)
        Me.grpbxDCON.Controls.Add(Me.lblDutyCycleSecondary)
        Me.grpbxDCON.Controls.Add(Me.PrimaryDC)
        Me.grpbxDCON.Controls.Add(Me.lblDutyCyclePrimary)
        Me.grpbxDCON.Controls.Add(Me.Label7)
        Me.grpbxDCON.Location = New System.Drawing.Point(6, 104)
        Me.grpbxDCON.Name = "grpbxDCON"
        Me.grpbxDCON.Size = New System.Drawing.Size(200, 85)
        Me.grpbxDCON.TabIndex = 43
        Me.grpbxDCON.TabStop = False
        Me.grpbxDCON.Text = "OFF Cycle"
        '
        'SecondaryDC
        '
        Me.SecondaryDC.DataBindings.Add(New System.Windows.Forms.Binding("Value", My.MySettings.Default, "SecondaryDC", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.SecondaryDC.Location = New System.Drawing.Point(80, 50)
        Me.SecondaryDC.Maximum = New Decimal(New Integer() {200, 0, 0, 0})
        Me.SecondaryDC.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.SecondaryDC.Name = "SecondaryDC"
        Me.SecondaryDC.Size = New System.Drawing.Size(50, 20)
        Me.SecondaryDC.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.SecondaryDC, "Set the time the secondary heater should cycle off.")
        Me.SecondaryDC.Value = My.MySettings.Default.SecondaryDC
        '
        'PrimaryDC
        '
        Me.PrimaryDC.DataBindings.Add(New System.Windows.Forms.Binding("Value", My.MySettings.Default, "PrimaryDC", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.PrimaryDC.Location = New System.Drawing.Point(80, 24)
        Me.PrimaryDC.Maximum = New Decimal(New Integer() {200, 0, 0, 0})
        Me.PrimaryDC.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.PrimaryDC.Name = "PrimaryDC"
        Me.PrimaryDC.Size = New System.Drawing.Size(50, 20)
        Me.PrimaryDC.TabIndex = 11
        Me.ToolTip1.SetToolTip(Me.PrimaryDC, "Set the time the primary heater should cycle off.")
        Me.PrimaryDC.Value = My.MySettings.Default.PrimaryDC
        '
        'grpbxSensorAdjustments
        '
        Me.grpbxSensorAdjustments.Controls.Add(Me.nmAmbient)
        Me.grpbxSensorAdjustments.Controls.Add(Me.Label6)
        Me.grpbxSensorAdjustments.Controls.Add(Me.Label10)
        Me.grpbxSensorAdjustments.Controls.Add(Me.nmPrimary)
        Me.grpbxSensorAdjustments.Controls.Add(Me.nmSecondary)
        Me.grpbxSensorAdjustments.Controls.Add(Me.Label9)
        Me.grpbxSensorAdjustments.Controls.Add(Me.Label8)
        Me.grpbxSensorAdjustments.Location = New System.Drawing.Point(442, 17)
        Me.grpbxSensorAdjustments.Name = "grpbxSensorAdjustments"
        Me.grpbxSensorAdjustments.Size = New System.Drawing.Size(222, 161)
        Me.grpbxSensorAdjustments.TabIndex = 42
        Me.grpbxSensorAdjustments.TabStop = False
        Me.grpbxSensorAdjustments.Text = "Ambient Sensor Adjustments"
        '
        'nmAmbient
        '
        Me.nmAmbient.DataBindings.Add(New System.Windows.Forms.Binding("Value", My.MySettings.Default, "T1", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged, Nothing, "N2"))
        Me.nmAmbient.DecimalPlaces = 1
        Me.nmAmbient.Location = New System.Drawing.Point(147, 29)
        Me.nmAmbient.Maximum = New Decimal(New Integer() {5, 0, 0, 0})
        Me.nmAmbient.Minimum = New Decimal(New Integer() {5, 0, 0, -2147483648})
        Me.nmAmbient.Name = "nmAmbient"
        Me.nmAmbient.Size = New System.Drawing.Size(50, 20)
        Me.nmAmbient.TabIndex = 33
        Me.ToolTip1.SetToolTip(Me.nmAmbient, "Set the correction amount to calibrate the sensor.")
        Me.nmAmbient.Value = My.MySettings.Default.T1
        '
        'nmPrimary
        '
        Me.nmPrimary.DataBindings.Add(New System.Windows.Forms.Binding("Value", My.MySettings.Default, "T2", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.nmPrimary.DecimalPlaces = 1
        Me.nmPrimary.Location = New System.Drawing.Point(147, 55)
        Me.nmPrimary.Maximum = New Decimal(New Integer() {5, 0, 0, 0})
        Me.nmPrimary.Minimum = New Decimal(New Integer() {5, 0, 0, -2147483648})
        Me.nmPrimary.Name = "nmPrimary"
        Me.nmPrimary.Size = New System.Drawing.Size(50, 20)
        Me.nmPrimary.TabIndex = 23
        Me.ToolTip1.SetToolTip(Me.nmPrimary, "Set the correction amount to calibrate the sensor.")
        Me.nmPrimary.Value = My.MySettings.Default.T2
        '
        'nmSecondary
        '
        Me.nmSecondary.DataBindings.Add(New System.Windows.Forms.Binding("Value", My.MySettings.Default, "T3", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.nmSecondary.DecimalPlaces = 1
        Me.nmSecondary.Location = New System.Drawing.Point(147, 80)
        Me.nmSecondary.Maximum = New Decimal(New Integer() {5, 0, 0, 0})
        Me.nmSecondary.Minimum = New Decimal(New Integer() {5, 0, 0, -2147483648})
        Me.nmSecondary.Name = "nmSecondary"
        Me.nmSecondary.Size = New System.Drawing.Size(50, 20)
        Me.nmSecondary.TabIndex = 32
        Me.ToolTip1.SetToolTip(Me.nmSecondary, "Set the correction amount to calibrate the sensor.")
        Me.nmSecondary.Value = My.MySettings.Default.T3
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label15)
        Me.GroupBox1.Controls.Add(Me.ckboxDisableFans)
        Me.GroupBox1.Controls.Add(Me.ckboxDisablePrimaryHeater)
        Me.GroupBox1.Controls.Add(Me.ckboxDisableSecondaryHeater)
        Me.GroupBox1.Location = New System.Drawing.Point(457, 184)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(194, 124)
        Me.GroupBox1.TabIndex = 46
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Fan and Heater Controls"
        '
        'Label15
        '
        Me.Label15.Location = New System.Drawing.Point(16, 89)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(169, 20)
        Me.Label15.TabIndex = 47
        Me.Label15.Text = "Check to disable in Auto Mode"
        '
        'ckboxDisableFans
        '
        Me.ckboxDisableFans.AutoSize = True
        Me.ckboxDisableFans.Checked = My.MySettings.Default.FansChk
        Me.ckboxDisableFans.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "FansChk", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.ckboxDisableFans.Location = New System.Drawing.Point(33, 65)
        Me.ckboxDisableFans.Name = "ckboxDisableFans"
        Me.ckboxDisableFans.Size = New System.Drawing.Size(87, 17)
        Me.ckboxDisableFans.TabIndex = 46
        Me.ckboxDisableFans.Text = "Disable Fans"
        Me.ToolTip1.SetToolTip(Me.ckboxDisableFans, "Disables Fans in Auto Mode.")
        Me.ckboxDisableFans.UseVisualStyleBackColor = True
        '
        'ckboxDisablePrimaryHeater
        '
        Me.ckboxDisablePrimaryHeater.AutoSize = True
        Me.ckboxDisablePrimaryHeater.Checked = My.MySettings.Default.PHeaterchk
        Me.ckboxDisablePrimaryHeater.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "PHeaterchk", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.ckboxDisablePrimaryHeater.Location = New System.Drawing.Point(33, 19)
        Me.ckboxDisablePrimaryHeater.Name = "ckboxDisablePrimaryHeater"
        Me.ckboxDisablePrimaryHeater.Size = New System.Drawing.Size(133, 17)
        Me.ckboxDisablePrimaryHeater.TabIndex = 44
        Me.ckboxDisablePrimaryHeater.Text = "Disable Primary Heater"
        Me.ToolTip1.SetToolTip(Me.ckboxDisablePrimaryHeater, "Disables Primary Heater in AUTO Mode.")
        Me.ckboxDisablePrimaryHeater.UseVisualStyleBackColor = True
        '
        'ckboxDisableSecondaryHeater
        '
        Me.ckboxDisableSecondaryHeater.AutoSize = True
        Me.ckboxDisableSecondaryHeater.Checked = My.MySettings.Default.SHtrChecked
        Me.ckboxDisableSecondaryHeater.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "SHtrChecked", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.ckboxDisableSecondaryHeater.Location = New System.Drawing.Point(33, 42)
        Me.ckboxDisableSecondaryHeater.Name = "ckboxDisableSecondaryHeater"
        Me.ckboxDisableSecondaryHeater.Size = New System.Drawing.Size(150, 17)
        Me.ckboxDisableSecondaryHeater.TabIndex = 45
        Me.ckboxDisableSecondaryHeater.Text = "Disable Secondary Heater"
        Me.ToolTip1.SetToolTip(Me.ckboxDisableSecondaryHeater, "Disables Secondary Heater in AUTO mode.")
        Me.ckboxDisableSecondaryHeater.UseVisualStyleBackColor = True
        '
        'NcdComponent1
        '
        Me.NcdComponent1.BaudRate = 115200
        Me.NcdComponent1.IPAddress = "192.168.0.104"
        Me.NcdComponent1.IsTwoWay = True
        Me.NcdComponent1.Port = 2101
        Me.NcdComponent1.PortName = "COM9"
        Me.NcdComponent1.ReadTimeOut = 100
        Me.NcdComponent1.UsingComPort = True
        '
        'Log
        '
        Me.Log.AutoSize = True
        Me.Log.Checked = My.MySettings.Default.LogON
        Me.Log.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "LogON", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.Log.Location = New System.Drawing.Point(249, 322)
        Me.Log.Name = "Log"
        Me.Log.Size = New System.Drawing.Size(44, 17)
        Me.Log.TabIndex = 50
        Me.Log.Text = "Log"
        Me.Log.UseVisualStyleBackColor = True
        '
        'chkbxSound
        '
        Me.chkbxSound.AutoSize = True
        Me.chkbxSound.Checked = My.MySettings.Default.Sound
        Me.chkbxSound.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "Sound", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.chkbxSound.Location = New System.Drawing.Point(313, 322)
        Me.chkbxSound.Name = "chkbxSound"
        Me.chkbxSound.Size = New System.Drawing.Size(57, 17)
        Me.chkbxSound.TabIndex = 49
        Me.chkbxSound.Text = "Sound"
        Me.chkbxSound.UseVisualStyleBackColor = True
        '
        'ChkbxSimMode
        '
        Me.ChkbxSimMode.AutoSize = True
        Me.ChkbxSimMode.Checked = My.MySettings.Default.SimMode
        Me.ChkbxSimMode.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "SimMode", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.ChkbxSimMode.Location = New System.Drawing.Point(373, 322)
        Me.ChkbxSimMode.Name = "ChkbxSimMode"
        Me.ChkbxSimMode.Size = New System.Drawing.Size(104, 17)
        Me.ChkbxSimMode.TabIndex = 48
        Me.ChkbxSimMode.Text = "Simulation Mode"
        Me.ChkbxSimMode.UseVisualStyleBackColor = True
        '
        'AutoStart
        '
        Me.AutoStart.AutoSize = True
        Me.AutoStart.Checked = My.MySettings.Default.AutoStart
        Me.AutoStart.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "AutoStart", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.AutoStart.Location = New System.Drawing.Point(483, 322)
        Me.AutoStart.Name = "AutoStart"
        Me.AutoStart.Size = New System.Drawing.Size(70, 17)
        Me.AutoStart.TabIndex = 47
        Me.AutoStart.Text = "AutoStart"
        Me.AutoStart.UseVisualStyleBackColor = True
        '
        'configmenu
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.BackColor = System.Drawing.SystemColors.Menu
        Me.ClientSize = New System.Drawing.Size(668, 362)
        Me.ControlBox = False
        Me.Controls.Add(Me.Log)
        Me.Controls.Add(Me.chkbxSound)
        Me.Controls.Add(Me.ChkbxSimMode)
        Me.Controls.Add(Me.AutoStart)
        Me.Controls.Add(Me.grpbxSensorAdjustments)
        Me.Controls.Add(Me.grpbxDutyCycle)
        Me.Controls.Add(Me.grpbxThresholdAdjustments)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.GroupBox1)
        Me.Name = "configmenu"
        Me.Text = "Configuration"
        Me.grpbxThresholdAdjustments.ResumeLayout(False)
        Me.grpbxThresholdAdjustments.PerformLayout()
        CType(Me.SecondaryT, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PrimaryT, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FansT, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpbxDutyCycle.ResumeLayout(False)
        Me.grpbxDCOFF.ResumeLayout(False)
        Me.grpbxDCOFF.PerformLayout()
        CType(Me.SecondaryDCOFF, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PrimaryDCOFF, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpbxDCON.ResumeLayout(False)
        Me.grpbxDCON.PerformLayout()
        CType(Me.SecondaryDC, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PrimaryDC, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpbxSensorAdjustments.ResumeLayout(False)
        Me.grpbxSensorAdjustments.PerformLayout()
        CType(Me.nmAmbient, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nmPrimary, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nmSecondary, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblFansT As System.Windows.Forms.Label
    Friend WithEvents lblPrimaryT As System.Windows.Forms.Label
    Friend WithEvents lblSecondaryHeater As System.Windows.Forms.Label
    Friend WithEvents SecondaryDC As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblThresholdSettings As System.Windows.Forms.Label
    Friend WithEvents PrimaryDC As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblDutyCyclePrimary As System.Windows.Forms.Label
    Friend WithEvents lblDutyCycleSecondary As System.Windows.Forms.Label
    Friend WithEvents lblDutyCycleSettings As System.Windows.Forms.Label
    Friend WithEvents lblPercent1 As System.Windows.Forms.Label
    Friend WithEvents lblPercent2 As System.Windows.Forms.Label
    Friend WithEvents nmSecondary As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents nmPrimary As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents PrimaryDCOFF As System.Windows.Forms.NumericUpDown
    Friend WithEvents SecondaryDCOFF As System.Windows.Forms.NumericUpDown
    Friend WithEvents grpbxThresholdAdjustments As System.Windows.Forms.GroupBox
    Friend WithEvents grpbxDutyCycle As System.Windows.Forms.GroupBox
    Friend WithEvents grpbxDCOFF As System.Windows.Forms.GroupBox
    Friend WithEvents grpbxDCON As System.Windows.Forms.GroupBox
    Friend WithEvents grpbxSensorAdjustments As System.Windows.Forms.GroupBox
    Friend WithEvents ckboxDisablePrimaryHeater As System.Windows.Forms.CheckBox
    Friend WithEvents ckboxDisableSecondaryHeater As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents ckboxDisableFans As System.Windows.Forms.CheckBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents lblFansT1 As System.Windows.Forms.Label
    Friend WithEvents FansT As System.Windows.Forms.TrackBar
    Friend WithEvents lblSecondaryT1 As System.Windows.Forms.Label
    Friend WithEvents lblPrimaryT1 As System.Windows.Forms.Label
    Friend WithEvents SecondaryT As System.Windows.Forms.TrackBar
    Friend WithEvents PrimaryT As System.Windows.Forms.TrackBar
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents AutoStart As System.Windows.Forms.CheckBox
    Friend WithEvents NcdComponent1 As NCD.NCDComponent
    Friend WithEvents ChkbxSimMode As System.Windows.Forms.CheckBox
    Friend WithEvents SerialPort1 As System.IO.Ports.SerialPort
    Friend WithEvents chkbxSound As System.Windows.Forms.CheckBox
    Friend WithEvents nmAmbient As System.Windows.Forms.NumericUpDown
    Friend WithEvents Log As System.Windows.Forms.CheckBox
End Class
