<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fmSerialPort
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
        Me.btnConnect = New System.Windows.Forms.Button()
        Me.NcdComponent1 = New NCD.NCDComponent(Me.components)
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.cmbPorts = New System.Windows.Forms.ComboBox()
        Me.Disconnect = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'btnConnect
        '
        Me.btnConnect.Location = New System.Drawing.Point(185, 31)
        Me.btnConnect.Name = "btnConnect"
        Me.btnConnect.Size = New System.Drawing.Size(75, 23)
        Me.btnConnect.TabIndex = 5
        Me.btnConnect.Text = "Connect"
        Me.btnConnect.UseVisualStyleBackColor = True
        '
        'NcdComponent1
        '
        Me.NcdComponent1.BaudRate = 115200
        Me.NcdComponent1.IPAddress = "192.168.0.104"
        Me.NcdComponent1.IsTwoWay = True
        Me.NcdComponent1.Port = 2101
        Me.NcdComponent1.PortName = "COM5"
        Me.NcdComponent1.ReadTimeOut = 100
        Me.NcdComponent1.UsingComPort = True
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(49, 100)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(184, 39)
        Me.Label1.TabIndex = 6
        Me.Label1.Text = "Select Com Port to TCS from drop down box and click on Connect."
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(185, 142)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 23)
        Me.Button1.TabIndex = 7
        Me.Button1.Text = "OK"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'cmbPorts
        '
        Me.cmbPorts.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "ComPort", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.cmbPorts.FormattingEnabled = True
        Me.cmbPorts.Location = New System.Drawing.Point(33, 31)
        Me.cmbPorts.Name = "cmbPorts"
        Me.cmbPorts.Size = New System.Drawing.Size(121, 21)
        Me.cmbPorts.TabIndex = 4
        Me.cmbPorts.Text = My.MySettings.Default.ComPort
        '
        'Disconnect
        '
        Me.Disconnect.Location = New System.Drawing.Point(185, 60)
        Me.Disconnect.Name = "Disconnect"
        Me.Disconnect.Size = New System.Drawing.Size(75, 23)
        Me.Disconnect.TabIndex = 8
        Me.Disconnect.Text = "Disconnect"
        Me.Disconnect.UseVisualStyleBackColor = True
        '
        'fmSerialPort
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(284, 196)
        Me.ControlBox = False
        Me.Controls.Add(Me.Disconnect)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.btnConnect)
        Me.Controls.Add(Me.cmbPorts)
        Me.Name = "fmSerialPort"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Serial Port Configuration"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnConnect As System.Windows.Forms.Button
    Friend WithEvents cmbPorts As System.Windows.Forms.ComboBox
    Friend WithEvents NcdComponent1 As NCD.NCDComponent
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Disconnect As System.Windows.Forms.Button
End Class
