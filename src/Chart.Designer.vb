<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Chart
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
        Dim Series2 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim Series3 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Chart1 = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.grpbxDutyCycle = New System.Windows.Forms.GroupBox()
        Me.grpbxDCOFF = New System.Windows.Forms.GroupBox()
        Me.SecondaryDCOFF = New System.Windows.Forms.NumericUpDown()
        Me.PrimaryDCOFF = New System.Windows.Forms.NumericUpDown()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.grpbxDCON = New System.Windows.Forms.GroupBox()
        Me.SecondaryDC = New System.Windows.Forms.NumericUpDown()
        Me.lblPercent1 = New System.Windows.Forms.Label()
        Me.lblPercent2 = New System.Windows.Forms.Label()
        Me.lblDutyCycleSecondary = New System.Windows.Forms.Label()
        Me.PrimaryDC = New System.Windows.Forms.NumericUpDown()
        Me.lblDutyCyclePrimary = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.lblDate = New System.Windows.Forms.Label()
        Me.ckboxDisableFans = New System.Windows.Forms.CheckBox()
        Me.ckboxDisablePrimaryHeater = New System.Windows.Forms.CheckBox()
        Me.ckboxDisableSecondaryHeater = New System.Windows.Forms.CheckBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.lblSecondaryHeaterON = New System.Windows.Forms.Label()
        Me.lblPrimaryHeaterOn = New System.Windows.Forms.Label()
        Me.lblFansON = New System.Windows.Forms.Label()
        Me.grpTemps = New System.Windows.Forms.GroupBox()
        Me.lblStar = New System.Windows.Forms.Label()
        Me.lblFans = New System.Windows.Forms.Label()
        Me.lblSecondaryT = New System.Windows.Forms.Label()
        Me.lblPrimaryT = New System.Windows.Forms.Label()
        Me.lblHeater = New System.Windows.Forms.Label()
        Me.lblFansT = New System.Windows.Forms.Label()
        Me.Ambient = New System.Windows.Forms.Label()
        Me.lblTargetTemperature = New System.Windows.Forms.Label()
        Me.AmbientC = New System.Windows.Forms.Label()
        Me.PrimaryC = New System.Windows.Forms.Label()
        Me.Primary = New System.Windows.Forms.Label()
        Me.SecondaryC = New System.Windows.Forms.Label()
        Me.Secondary = New System.Windows.Forms.Label()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.rbtn5seconds = New System.Windows.Forms.RadioButton()
        Me.rbtn15min = New System.Windows.Forms.RadioButton()
        Me.rbtn1min = New System.Windows.Forms.RadioButton()
        Me.rbtn10 = New System.Windows.Forms.RadioButton()
        CType(Me.Chart1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpbxDutyCycle.SuspendLayout()
        Me.grpbxDCOFF.SuspendLayout()
        CType(Me.SecondaryDCOFF, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PrimaryDCOFF, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpbxDCON.SuspendLayout()
        CType(Me.SecondaryDC, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PrimaryDC, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.grpTemps.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.SuspendLayout()
        '
        'Timer1
        '
        Me.Timer1.Interval = 1000
        '
        'Chart1
        '
        Me.Chart1.BackColor = System.Drawing.Color.Transparent
        Me.Chart1.BorderlineColor = System.Drawing.Color.Empty
        ChartArea1.AxisX.LineColor = System.Drawing.Color.LightGray
        ChartArea1.AxisX.MaximumAutoSize = 80.0!
        ChartArea1.AxisX.TitleForeColor = System.Drawing.Color.Gainsboro
        ChartArea1.BackColor = System.Drawing.SystemColors.ControlLight
        ChartArea1.BackHatchStyle = System.Windows.Forms.DataVisualization.Charting.ChartHatchStyle.Cross
        ChartArea1.BorderDashStyle = System.Windows.Forms.DataVisualization.Charting.ChartDashStyle.Solid
        ChartArea1.Name = "ChartArea1"
        ChartArea1.ShadowColor = System.Drawing.Color.Empty
        Me.Chart1.ChartAreas.Add(ChartArea1)
        Legend1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Legend1.Docking = System.Windows.Forms.DataVisualization.Charting.Docking.Top
        Legend1.Name = "Legend1"
        Me.Chart1.Legends.Add(Legend1)
        Me.Chart1.Location = New System.Drawing.Point(3, 191)
        Me.Chart1.Name = "Chart1"
        Series1.BorderWidth = 2
        Series1.ChartArea = "ChartArea1"
        Series1.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Spline
        Series1.Color = System.Drawing.Color.SeaGreen
        Series1.Legend = "Legend1"
        Series1.Name = "Ambient"
        Series1.YValuesPerPoint = 6
        Series2.BorderWidth = 2
        Series2.ChartArea = "ChartArea1"
        Series2.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Spline
        Series2.Color = System.Drawing.Color.DarkRed
        Series2.Legend = "Legend1"
        Series2.Name = "Primary"
        Series3.BorderWidth = 2
        Series3.ChartArea = "ChartArea1"
        Series3.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Spline
        Series3.Color = System.Drawing.SystemColors.HotTrack
        Series3.Legend = "Legend1"
        Series3.Name = "Secondary"
        Me.Chart1.Series.Add(Series1)
        Me.Chart1.Series.Add(Series2)
        Me.Chart1.Series.Add(Series3)
        Me.Chart1.Size = New System.Drawing.Size(700, 244)
        Me.Chart1.TabIndex = 0
        Me.Chart1.Text = "Chart1"
        '
        'Timer2
        '
        Me.Timer2.Interval = 1000
        '
        'grpbxDutyCycle
        '
        Me.grpbxDutyCycle.Controls.Add(Me.grpbxDCOFF)
        Me.grpbxDutyCycle.Controls.Add(Me.grpbxDCON)
        Me.grpbxDutyCycle.Location = New System.Drawing.Point(453, 12)
        Me.grpbxDutyCycle.Name = "grpbxDutyCycle"
        Me.grpbxDutyCycle.Size = New System.Drawing.Size(222, 173)
        Me.grpbxDutyCycle.TabIndex = 42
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
        Me.grpbxDCOFF.Location = New System.Drawing.Point(6, 17)
        Me.grpbxDCOFF.Name = "grpbxDCOFF"
        Me.grpbxDCOFF.Size = New System.Drawing.Size(200, 63)
        Me.grpbxDCOFF.TabIndex = 44
        Me.grpbxDCOFF.TabStop = False
        Me.grpbxDCOFF.Text = "ON Cycle"
        '
        'SecondaryDCOFF
        '
        Me.SecondaryDCOFF.DataBindings.Add(New System.Windows.Forms.Binding("Value", My.MySettings.Default, "SecondaryDCON", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.SecondaryDCOFF.Location = New System.Drawing.Point(80, 34)
        Me.SecondaryDCOFF.Maximum = New Decimal(New Integer() {200, 0, 0, 0})
        Me.SecondaryDCOFF.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.SecondaryDCOFF.Name = "SecondaryDCOFF"
        Me.SecondaryDCOFF.Size = New System.Drawing.Size(50, 20)
        Me.SecondaryDCOFF.TabIndex = 34
        Me.SecondaryDCOFF.Value = My.MySettings.Default.SecondaryDCON
        '
        'PrimaryDCOFF
        '
        Me.PrimaryDCOFF.DataBindings.Add(New System.Windows.Forms.Binding("Value", My.MySettings.Default, "PrimaryDCON", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.PrimaryDCOFF.Location = New System.Drawing.Point(80, 12)
        Me.PrimaryDCOFF.Maximum = New Decimal(New Integer() {200, 0, 0, 0})
        Me.PrimaryDCOFF.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.PrimaryDCOFF.Name = "PrimaryDCOFF"
        Me.PrimaryDCOFF.Size = New System.Drawing.Size(50, 20)
        Me.PrimaryDCOFF.TabIndex = 35
        Me.PrimaryDCOFF.Value = My.MySettings.Default.PrimaryDCON
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(137, 41)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(47, 13)
        Me.Label11.TabIndex = 39
        Me.Label11.Text = "seconds"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(9, 41)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(58, 13)
        Me.Label13.TabIndex = 37
        Me.Label13.Text = "Secondary"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(137, 19)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(47, 13)
        Me.Label12.TabIndex = 38
        Me.Label12.Text = "seconds"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(9, 20)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(41, 13)
        Me.Label14.TabIndex = 36
        Me.Label14.Text = "Primary"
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
        Me.grpbxDCON.Location = New System.Drawing.Point(6, 88)
        Me.grpbxDCON.Name = "grpbxDCON"
        Me.grpbxDCON.Size = New System.Drawing.Size(200, 79)
        Me.grpbxDCON.TabIndex = 43
        Me.grpbxDCON.TabStop = False
        Me.grpbxDCON.Text = "OFF Cycle"
        '
        'SecondaryDC
        '
        Me.SecondaryDC.DataBindings.Add(New System.Windows.Forms.Binding("Value", My.MySettings.Default, "SecondaryDC", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.SecondaryDC.Location = New System.Drawing.Point(80, 40)
        Me.SecondaryDC.Maximum = New Decimal(New Integer() {200, 0, 0, 0})
        Me.SecondaryDC.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.SecondaryDC.Name = "SecondaryDC"
        Me.SecondaryDC.Size = New System.Drawing.Size(50, 20)
        Me.SecondaryDC.TabIndex = 4
        Me.SecondaryDC.Value = My.MySettings.Default.SecondaryDC
        '
        'lblPercent1
        '
        Me.lblPercent1.AutoSize = True
        Me.lblPercent1.Location = New System.Drawing.Point(137, 23)
        Me.lblPercent1.Name = "lblPercent1"
        Me.lblPercent1.Size = New System.Drawing.Size(47, 13)
        Me.lblPercent1.TabIndex = 19
        Me.lblPercent1.Text = "seconds"
        '
        'lblPercent2
        '
        Me.lblPercent2.AutoSize = True
        Me.lblPercent2.Location = New System.Drawing.Point(137, 47)
        Me.lblPercent2.Name = "lblPercent2"
        Me.lblPercent2.Size = New System.Drawing.Size(47, 13)
        Me.lblPercent2.TabIndex = 20
        Me.lblPercent2.Text = "seconds"
        '
        'lblDutyCycleSecondary
        '
        Me.lblDutyCycleSecondary.AutoSize = True
        Me.lblDutyCycleSecondary.Location = New System.Drawing.Point(6, 47)
        Me.lblDutyCycleSecondary.Name = "lblDutyCycleSecondary"
        Me.lblDutyCycleSecondary.Size = New System.Drawing.Size(58, 13)
        Me.lblDutyCycleSecondary.TabIndex = 16
        Me.lblDutyCycleSecondary.Text = "Secondary"
        '
        'PrimaryDC
        '
        Me.PrimaryDC.DataBindings.Add(New System.Windows.Forms.Binding("Value", My.MySettings.Default, "PrimaryDC", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.PrimaryDC.Location = New System.Drawing.Point(80, 17)
        Me.PrimaryDC.Maximum = New Decimal(New Integer() {200, 0, 0, 0})
        Me.PrimaryDC.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.PrimaryDC.Name = "PrimaryDC"
        Me.PrimaryDC.Size = New System.Drawing.Size(50, 20)
        Me.PrimaryDC.TabIndex = 11
        Me.PrimaryDC.Value = My.MySettings.Default.PrimaryDC
        '
        'lblDutyCyclePrimary
        '
        Me.lblDutyCyclePrimary.AutoSize = True
        Me.lblDutyCyclePrimary.Location = New System.Drawing.Point(6, 22)
        Me.lblDutyCyclePrimary.Name = "lblDutyCyclePrimary"
        Me.lblDutyCyclePrimary.Size = New System.Drawing.Size(41, 13)
        Me.lblDutyCyclePrimary.TabIndex = 14
        Me.lblDutyCyclePrimary.Text = "Primary"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(93, 24)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(0, 13)
        Me.Label7.TabIndex = 26
        '
        'lblDate
        '
        Me.lblDate.AutoSize = True
        Me.lblDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDate.Location = New System.Drawing.Point(26, 12)
        Me.lblDate.Name = "lblDate"
        Me.lblDate.Size = New System.Drawing.Size(0, 16)
        Me.lblDate.TabIndex = 46
        '
        'ckboxDisableFans
        '
        Me.ckboxDisableFans.AutoSize = True
        Me.ckboxDisableFans.Checked = My.MySettings.Default.FansChk
        Me.ckboxDisableFans.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "FansChk", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.ckboxDisableFans.Location = New System.Drawing.Point(592, 201)
        Me.ckboxDisableFans.Name = "ckboxDisableFans"
        Me.ckboxDisableFans.Size = New System.Drawing.Size(87, 17)
        Me.ckboxDisableFans.TabIndex = 49
        Me.ckboxDisableFans.Text = "Disable Fans"
        Me.ckboxDisableFans.UseVisualStyleBackColor = True
        '
        'ckboxDisablePrimaryHeater
        '
        Me.ckboxDisablePrimaryHeater.AutoSize = True
        Me.ckboxDisablePrimaryHeater.Checked = My.MySettings.Default.PHeaterchk
        Me.ckboxDisablePrimaryHeater.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "PHeaterchk", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.ckboxDisablePrimaryHeater.Location = New System.Drawing.Point(297, 201)
        Me.ckboxDisablePrimaryHeater.Name = "ckboxDisablePrimaryHeater"
        Me.ckboxDisablePrimaryHeater.Size = New System.Drawing.Size(133, 17)
        Me.ckboxDisablePrimaryHeater.TabIndex = 47
        Me.ckboxDisablePrimaryHeater.Text = "Disable Primary Heater"
        Me.ckboxDisablePrimaryHeater.UseVisualStyleBackColor = True
        '
        'ckboxDisableSecondaryHeater
        '
        Me.ckboxDisableSecondaryHeater.AutoSize = True
        Me.ckboxDisableSecondaryHeater.Checked = My.MySettings.Default.SHtrChecked
        Me.ckboxDisableSecondaryHeater.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "SHtrChecked", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.ckboxDisableSecondaryHeater.Location = New System.Drawing.Point(436, 201)
        Me.ckboxDisableSecondaryHeater.Name = "ckboxDisableSecondaryHeater"
        Me.ckboxDisableSecondaryHeater.Size = New System.Drawing.Size(150, 17)
        Me.ckboxDisableSecondaryHeater.TabIndex = 48
        Me.ckboxDisableSecondaryHeater.Text = "Disable Secondary Heater"
        Me.ckboxDisableSecondaryHeater.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.lblSecondaryHeaterON)
        Me.GroupBox2.Controls.Add(Me.lblPrimaryHeaterOn)
        Me.GroupBox2.Controls.Add(Me.lblFansON)
        Me.GroupBox2.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.GroupBox2.Location = New System.Drawing.Point(20, 150)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(305, 35)
        Me.GroupBox2.TabIndex = 50
        Me.GroupBox2.TabStop = False
        '
        'lblSecondaryHeaterON
        '
        Me.lblSecondaryHeaterON.AutoSize = True
        Me.lblSecondaryHeaterON.BackColor = System.Drawing.SystemColors.ControlLight
        Me.lblSecondaryHeaterON.Location = New System.Drawing.Point(185, 16)
        Me.lblSecondaryHeaterON.Name = "lblSecondaryHeaterON"
        Me.lblSecondaryHeaterON.Size = New System.Drawing.Size(0, 13)
        Me.lblSecondaryHeaterON.TabIndex = 48
        '
        'lblPrimaryHeaterOn
        '
        Me.lblPrimaryHeaterOn.AutoSize = True
        Me.lblPrimaryHeaterOn.BackColor = System.Drawing.SystemColors.ControlLight
        Me.lblPrimaryHeaterOn.Location = New System.Drawing.Point(76, 16)
        Me.lblPrimaryHeaterOn.Name = "lblPrimaryHeaterOn"
        Me.lblPrimaryHeaterOn.Size = New System.Drawing.Size(0, 13)
        Me.lblPrimaryHeaterOn.TabIndex = 47
        '
        'lblFansON
        '
        Me.lblFansON.AutoSize = True
        Me.lblFansON.BackColor = System.Drawing.SystemColors.ControlLight
        Me.lblFansON.Location = New System.Drawing.Point(10, 16)
        Me.lblFansON.Name = "lblFansON"
        Me.lblFansON.Size = New System.Drawing.Size(0, 13)
        Me.lblFansON.TabIndex = 46
        '
        'grpTemps
        '
        Me.grpTemps.Controls.Add(Me.lblStar)
        Me.grpTemps.Controls.Add(Me.lblFans)
        Me.grpTemps.Controls.Add(Me.lblSecondaryT)
        Me.grpTemps.Controls.Add(Me.lblPrimaryT)
        Me.grpTemps.Controls.Add(Me.lblHeater)
        Me.grpTemps.Controls.Add(Me.lblFansT)
        Me.grpTemps.Controls.Add(Me.Ambient)
        Me.grpTemps.Controls.Add(Me.lblTargetTemperature)
        Me.grpTemps.Controls.Add(Me.AmbientC)
        Me.grpTemps.Controls.Add(Me.PrimaryC)
        Me.grpTemps.Controls.Add(Me.Primary)
        Me.grpTemps.Controls.Add(Me.SecondaryC)
        Me.grpTemps.Controls.Add(Me.Secondary)
        Me.grpTemps.Location = New System.Drawing.Point(20, 41)
        Me.grpTemps.Name = "grpTemps"
        Me.grpTemps.Size = New System.Drawing.Size(305, 110)
        Me.grpTemps.TabIndex = 51
        Me.grpTemps.TabStop = False
        Me.grpTemps.Text = "Sensor Temperatures"
        '
        'lblStar
        '
        Me.lblStar.AutoSize = True
        Me.lblStar.Font = New System.Drawing.Font("Microsoft Sans Serif", 21.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStar.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblStar.Location = New System.Drawing.Point(271, 13)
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
        Me.lblFans.Location = New System.Drawing.Point(180, 37)
        Me.lblFans.Name = "lblFans"
        Me.lblFans.Size = New System.Drawing.Size(31, 14)
        Me.lblFans.TabIndex = 36
        Me.lblFans.Text = "Fans"
        '
        'lblSecondaryT
        '
        Me.lblSecondaryT.AutoSize = True
        Me.lblSecondaryT.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSecondaryT.ForeColor = System.Drawing.Color.Red
        Me.lblSecondaryT.Location = New System.Drawing.Point(217, 79)
        Me.lblSecondaryT.Name = "lblSecondaryT"
        Me.lblSecondaryT.Size = New System.Drawing.Size(40, 20)
        Me.lblSecondaryT.TabIndex = 33
        Me.lblSecondaryT.Text = "0.00"
        '
        'lblPrimaryT
        '
        Me.lblPrimaryT.AutoSize = True
        Me.lblPrimaryT.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPrimaryT.ForeColor = System.Drawing.Color.Red
        Me.lblPrimaryT.Location = New System.Drawing.Point(217, 56)
        Me.lblPrimaryT.Name = "lblPrimaryT"
        Me.lblPrimaryT.Size = New System.Drawing.Size(40, 20)
        Me.lblPrimaryT.TabIndex = 31
        Me.lblPrimaryT.Text = "0.00"
        '
        'lblHeater
        '
        Me.lblHeater.AutoSize = True
        Me.lblHeater.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHeater.ForeColor = System.Drawing.SystemColors.Desktop
        Me.lblHeater.Location = New System.Drawing.Point(219, 37)
        Me.lblHeater.Name = "lblHeater"
        Me.lblHeater.Size = New System.Drawing.Size(39, 14)
        Me.lblHeater.TabIndex = 35
        Me.lblHeater.Text = "Heater"
        '
        'lblFansT
        '
        Me.lblFansT.AutoSize = True
        Me.lblFansT.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFansT.ForeColor = System.Drawing.Color.CornflowerBlue
        Me.lblFansT.Location = New System.Drawing.Point(164, 56)
        Me.lblFansT.Name = "lblFansT"
        Me.lblFansT.Size = New System.Drawing.Size(40, 20)
        Me.lblFansT.TabIndex = 30
        Me.lblFansT.Text = "0.00"
        '
        'Ambient
        '
        Me.Ambient.AutoSize = True
        Me.Ambient.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Ambient.ForeColor = System.Drawing.SystemColors.InfoText
        Me.Ambient.Location = New System.Drawing.Point(23, 23)
        Me.Ambient.Name = "Ambient"
        Me.Ambient.Size = New System.Drawing.Size(66, 18)
        Me.Ambient.TabIndex = 20
        Me.Ambient.Text = "Ambient"
        '
        'lblTargetTemperature
        '
        Me.lblTargetTemperature.AutoSize = True
        Me.lblTargetTemperature.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTargetTemperature.ForeColor = System.Drawing.SystemColors.Desktop
        Me.lblTargetTemperature.Location = New System.Drawing.Point(165, 22)
        Me.lblTargetTemperature.Name = "lblTargetTemperature"
        Me.lblTargetTemperature.Size = New System.Drawing.Size(100, 14)
        Me.lblTargetTemperature.TabIndex = 34
        Me.lblTargetTemperature.Text = "Target Temperature"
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
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.rbtn5seconds)
        Me.GroupBox4.Controls.Add(Me.rbtn15min)
        Me.GroupBox4.Controls.Add(Me.rbtn1min)
        Me.GroupBox4.Controls.Add(Me.rbtn10)
        Me.GroupBox4.Location = New System.Drawing.Point(329, 42)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(118, 143)
        Me.GroupBox4.TabIndex = 2
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Interval"
        '
        'rbtn5seconds
        '
        Me.rbtn5seconds.AutoSize = True
        Me.rbtn5seconds.Checked = My.MySettings.Default.rbtn5seconds
        Me.rbtn5seconds.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "rbtn5seconds", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.rbtn5seconds.Location = New System.Drawing.Point(17, 30)
        Me.rbtn5seconds.Name = "rbtn5seconds"
        Me.rbtn5seconds.Size = New System.Drawing.Size(76, 17)
        Me.rbtn5seconds.TabIndex = 4
        Me.rbtn5seconds.Text = "5 Seconds"
        Me.rbtn5seconds.UseVisualStyleBackColor = True
        '
        'rbtn15min
        '
        Me.rbtn15min.AutoSize = True
        Me.rbtn15min.Checked = My.MySettings.Default.rbtn15min
        Me.rbtn15min.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "rbtn15min", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.rbtn15min.Location = New System.Drawing.Point(17, 101)
        Me.rbtn15min.Name = "rbtn15min"
        Me.rbtn15min.Size = New System.Drawing.Size(77, 17)
        Me.rbtn15min.TabIndex = 3
        Me.rbtn15min.Text = "15 Minutes"
        Me.rbtn15min.UseVisualStyleBackColor = True
        '
        'rbtn1min
        '
        Me.rbtn1min.AutoSize = True
        Me.rbtn1min.Checked = My.MySettings.Default.rbn1min
        Me.rbtn1min.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "rbn1min", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.rbtn1min.Location = New System.Drawing.Point(17, 78)
        Me.rbtn1min.Name = "rbtn1min"
        Me.rbtn1min.Size = New System.Drawing.Size(66, 17)
        Me.rbtn1min.TabIndex = 2
        Me.rbtn1min.Text = "1 Minute"
        Me.rbtn1min.UseVisualStyleBackColor = True
        '
        'rbtn10
        '
        Me.rbtn10.AutoSize = True
        Me.rbtn10.Checked = My.MySettings.Default.rbtn10
        Me.rbtn10.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "rbtn10", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.rbtn10.Location = New System.Drawing.Point(17, 55)
        Me.rbtn10.Name = "rbtn10"
        Me.rbtn10.Size = New System.Drawing.Size(82, 17)
        Me.rbtn10.TabIndex = 1
        Me.rbtn10.TabStop = True
        Me.rbtn10.Text = "10 Seconds"
        Me.rbtn10.UseVisualStyleBackColor = True
        '
        'Chart
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ControlLight
        Me.ClientSize = New System.Drawing.Size(701, 443)
        Me.Controls.Add(Me.grpTemps)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.ckboxDisableFans)
        Me.Controls.Add(Me.ckboxDisablePrimaryHeater)
        Me.Controls.Add(Me.ckboxDisableSecondaryHeater)
        Me.Controls.Add(Me.lblDate)
        Me.Controls.Add(Me.grpbxDutyCycle)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.Chart1)
        Me.Name = "Chart"
        Me.Text = "Temperature Chart"
        CType(Me.Chart1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpbxDutyCycle.ResumeLayout(False)
        Me.grpbxDCOFF.ResumeLayout(False)
        Me.grpbxDCOFF.PerformLayout()
        CType(Me.SecondaryDCOFF, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PrimaryDCOFF, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpbxDCON.ResumeLayout(False)
        Me.grpbxDCON.PerformLayout()
        CType(Me.SecondaryDC, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PrimaryDC, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.grpTemps.ResumeLayout(False)
        Me.grpTemps.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents Chart1 As System.Windows.Forms.DataVisualization.Charting.Chart
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
    Friend WithEvents grpbxDutyCycle As System.Windows.Forms.GroupBox
    Friend WithEvents grpbxDCOFF As System.Windows.Forms.GroupBox
    Friend WithEvents SecondaryDCOFF As System.Windows.Forms.NumericUpDown
    Friend WithEvents PrimaryDCOFF As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents grpbxDCON As System.Windows.Forms.GroupBox
    Friend WithEvents SecondaryDC As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblPercent1 As System.Windows.Forms.Label
    Friend WithEvents lblPercent2 As System.Windows.Forms.Label
    Friend WithEvents lblDutyCycleSecondary As System.Windows.Forms.Label
    Friend WithEvents PrimaryDC As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblDutyCyclePrimary As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents lblDate As System.Windows.Forms.Label
    Friend WithEvents ckboxDisableFans As System.Windows.Forms.CheckBox
    Friend WithEvents ckboxDisablePrimaryHeater As System.Windows.Forms.CheckBox
    Friend WithEvents ckboxDisableSecondaryHeater As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents lblSecondaryHeaterON As System.Windows.Forms.Label
    Friend WithEvents lblPrimaryHeaterOn As System.Windows.Forms.Label
    Friend WithEvents lblFansON As System.Windows.Forms.Label
    Friend WithEvents grpTemps As System.Windows.Forms.GroupBox
    Friend WithEvents lblStar As System.Windows.Forms.Label
    Friend WithEvents lblFans As System.Windows.Forms.Label
    Friend WithEvents lblSecondaryT As System.Windows.Forms.Label
    Friend WithEvents lblPrimaryT As System.Windows.Forms.Label
    Friend WithEvents lblHeater As System.Windows.Forms.Label
    Friend WithEvents lblFansT As System.Windows.Forms.Label
    Friend WithEvents Ambient As System.Windows.Forms.Label
    Friend WithEvents lblTargetTemperature As System.Windows.Forms.Label
    Friend WithEvents AmbientC As System.Windows.Forms.Label
    Friend WithEvents PrimaryC As System.Windows.Forms.Label
    Friend WithEvents Primary As System.Windows.Forms.Label
    Friend WithEvents SecondaryC As System.Windows.Forms.Label
    Friend WithEvents Secondary As System.Windows.Forms.Label
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents rbtn5seconds As System.Windows.Forms.RadioButton
    Friend WithEvents rbtn15min As System.Windows.Forms.RadioButton
    Friend WithEvents rbtn1min As System.Windows.Forms.RadioButton
    Friend WithEvents rbtn10 As System.Windows.Forms.RadioButton
End Class
