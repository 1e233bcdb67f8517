' Lets the user pick a serial port and connect the main window's NcdComponent1 board to it, or
' disconnect it. Loading fills a sorted port list. Connect reopens the component on the chosen
' port at 115200 baud, proves the link with an analog read and switches all relays off. Disconnect
' stops Form1's timers and closes the port. The visibility of Form1's lblSimModeWarning serves as
' the simulation-mode flag, and the text of stConnection serves as the shared connection state
' that Button1 later checks.
Imports System
Imports System.IO.Ports
Public Class fmSerialPort
    Private Sub fmSerialPort_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Try
            Dim ArrPorts = SerialPort.GetPortNames()
            ' Array.Sort compares the names as text, so for example COM10 sorts before COM3.
            Array.Sort(ArrPorts)
            cmbPorts.DataSource = ArrPorts
            cmbPorts.DropDownStyle = ComboBoxStyle.DropDownList
            ' With no ports the bound list is empty, so setting index 0 throws and lands in the
            ' catch below; this is how a missing board is detected.
            cmbPorts.SelectedIndex = 0
        Catch ex As Exception
            Dim response As MsgBoxResult
            ' Yes keeps the program running with this window hidden; No, the default button, ends
            ' the message loop of the UI thread.
            response = MsgBox("No board found. Please check USB connection or Power cable to TCS Hardware. Select Yes to continue or No to exit.", MsgBoxStyle.YesNo + MsgBoxStyle.Critical + MsgBoxStyle.DefaultButton2, "No Board Found")
            If response = MsgBoxResult.Yes Then
                Me.Visible = False
            Else
                Application.ExitThread()
            End If
        End Try

    End Sub

    Private Sub btnConnect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnConnect.Click

        ' Outputs are forced OFF before any other check, so even a rejected attempt leaves the OFF
        ' radio button selected.
        Form1.rbtnOFF.Checked = True
        If Form1.lblSimModeWarning.Visible = True Then
            MsgBox("You cannot select Com port while in Simulation mode. Please uncheck Simulation mode in the Configuration window.", MsgBoxStyle.Exclamation)
            Exit Sub
        Else
            If Form1.lblSimModeWarning.Visible = False Then
                Try
                    Dim p As Integer
                    Dim com As String
                    ' SelectedItem is Nothing when nothing is selected, so ToString throws and
                    ' control goes to the outer catch rather than the inner one.
                    com = cmbPorts.SelectedItem.ToString
                    Try
                        Form1.NcdComponent1.UsingComPort = True
                        ' Closing first lets the port name change on a component that may still be
                        ' open from an earlier connect.
                        Form1.NcdComponent1.ClosePort()
                        Form1.NcdComponent1.PortName = com
                        Form1.NcdComponent1.BaudRate = 115200
                        Form1.NcdComponent1.OpenPort()
                        ' A single 10-bit analog read on channel 0 acts as the handshake: any
                        ' exception here is reported by the inner catch as the wrong port.
                        p = Form1.NcdComponent1.ProXR.AD8.Read10BitsValue(0)
                        ' On success the main window shows every output as off, with the ON
                        ' buttons hidden and all six fan and heater buttons disabled.
                        Form1.picALLOFF.Visible = True
                        Form1.btnFansOFF.Enabled = False
                        Form1.btnFansON.Enabled = False
                        Form1.btnPrimaryHeaterOFF.Enabled = False
                        Form1.btnPrimaryHeaterON.Enabled = False
                        Form1.btnSecondaryHeaterOFF.Enabled = False
                        Form1.btnSecondaryHeaterON.Enabled = False
                        Form1.btnSecondaryHeaterON.Visible = False
                        Form1.btnPrimaryHeaterON.Visible = False
                        Form1.btnFansON.Visible = False
                        Form1.btnFansOFF.Visible = True
                        Form1.btnPrimaryHeaterOFF.Visible = True
                        Form1.btnSecondaryHeaterOFF.Visible = True

                        ' Relays are switched off only after the probe succeeds, so the hardware
                        ' matches the all-off display set just above.
                        Form1.NcdComponent1.ProXR.RelayBanks.TurnOffAllRelays()

                        Form1.AmbientC.Enabled = False
                        Form1.stConnection.Visible = True
                        ' For example, this yields "Connected on COM3", which differs from the
                        ' "Not Connected" text that Button1_Click tests for.
                        Form1.stConnection.Text = "Connected on " + com

                        btnConnect.ForeColor = Color.Red
                        btnConnect.Text = "Connected"

                    Catch ex As Exception
                        ' Failure leaves the main window in the same all-off, disabled state as
                        ' success, but it also disables btnAuxOFF and sets the status to "Not
                        ' Connected".
                        com = ""
                        btnConnect.ForeColor = Color.Black
                        btnConnect.Text = "Connect"
                        Me.Visible = False
                        MsgBox("Not the correct port. TCS is not connected.")
                        Form1.picALLOFF.Visible = True
                        Form1.btnFansOFF.Enabled = False
                        Form1.btnFansON.Enabled = False
                        Form1.btnPrimaryHeaterOFF.Enabled = False
                        Form1.btnPrimaryHeaterON.Enabled = False
                        Form1.btnSecondaryHeaterOFF.Enabled = False
                        Form1.btnSecondaryHeaterON.Enabled = False
                        Form1.btnSecondaryHeaterON.Visible = False
                        Form1.btnPrimaryHeaterON.Visible = False
                        Form1.btnFansON.Visible = False
                        Form1.btnFansOFF.Visible = True
                        Form1.btnPrimaryHeaterOFF.Visible = True
                        Form1.btnSecondaryHeaterOFF.Visible = True

                        Form1.AmbientC.Enabled = False
                        Form1.btnAuxOFF.Enabled = False

                        Form1.stConnection.Visible = True
                        Form1.stConnection.Text = "Not Connected"
                        Form1.rbtnOFF.Checked = True
                        btnConnect.ForeColor = Color.Black
                        Form1.rbtnOFF.Checked = True
                        btnConnect.Text = "Connect"
                        MsgBox("Please check your power cable to the TCS Hardware and be sure to uncheck Simulation mode in the Configuration window.", MsgBoxStyle.Exclamation)
                        Exit Sub
                    End Try
                Catch ex As Exception
                    ' Reached mainly when no port is selected; only the status text, the OFF radio
                    ' button and this button's colour are reset.
                    MsgBox("No connection to the TCS hardware.  Please make sure the USB cable and the power cable is connected to TCS hardware or run TCS in Simulation mode. ", MsgBoxStyle.Critical)
                    Form1.stConnection.Text = "Not Connected"
                    Form1.rbtnOFF.Checked = True
                    btnConnect.ForeColor = Color.Black
                End Try
            Else
                MsgBox("You cannot choose a serial port in Simulation mode. Uncheck Simulation mode in the Configuration window.", MsgBoxStyle.Exclamation)
            End If

        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Connection state is read from the exact text of the status label, so it depends on the
        ' strings written by the connect and disconnect handlers; the window is hidden either way.
        If Form1.stConnection.Text = "Not Connected" Then
            MsgBox("No connection to the TCS hardware.  Please make sure the USB cable and the power cable is connected to TCS hardware or run TCS in Simulation mode. ", MsgBoxStyle.Critical)
            Me.Visible = False
        Else
            Me.Visible = False
        End If
    End Sub

    Private Sub cmbPorts_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbPorts.SelectedIndexChanged

    End Sub

    Private Sub Disconnect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Disconnect.Click
        ' Simulation mode blocks disconnecting in the same way it blocks connecting.
        If Form1.lblSimModeWarning.Visible = True Then
            MsgBox("You cannot disconnect Com port while in Simulation mode. Please uncheck Simulation mode in the Configuration window.", MsgBoxStyle.Exclamation)
            Exit Sub
        Else
            ' All seven of Form1's timers are turned off before the port closes; connecting again
            ' from this window does not re-enable them.
            Form1.Timer1.Enabled = False
            Form1.Timer2.Enabled = False
            Form1.Timer3.Enabled = False
            Form1.Timer4.Enabled = False
            Form1.Timer5.Enabled = False
            Form1.Timer6.Enabled = False
            Form1.Timer7.Enabled = False
            Form1.rbtnOFF.Checked = True
            Form1.NcdComponent1.ClosePort()
            btnConnect.ForeColor = Color.Black
            btnConnect.Text = "Connect"
            ' Writing "Not Connected" here makes Button1_Click show the no-connection warning
            ' afterwards.
            Form1.stConnection.Text = "Not Connected"
        End If
    End Sub


End Class
