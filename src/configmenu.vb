''' <summary>
''' Settings form for a heater and fan controller that acts directly on Form1's default instance:
''' three threshold controls, disable checkboxes, and simulation, sound and logging options.
''' Thresholds are held in tenths of a degree and shown divided by ten. Releasing the fan or primary
''' control keeps the primary threshold at least 0.2 degrees below the fan threshold. Each disable
''' checkbox stops Form1's Timer1 to Timer5, switches every relay off through NcdComponent1 and
''' resets Form1's buttons, pictures and status texts. In Auto mode it then re-enables those timers
''' last, so control restarts from an all-off state.
''' </summary>
Class configmenu

    Private Sub ConfigMenu_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' The bindings write to My.Settings on every change, but this is the only place they are
        ' saved to disk. OK only hides the form, so changes are persisted when the form closes.
        ' Closed by the user, it is hidden, not disposed: Form1's timers keep reading it.
        My.Settings.Save()
        ' Cancel becomes True only for UserClosing. For any other reason, such as application exit
        ' or Windows shutdown, Cancel stays False and the form really closes after the save above.
        e.Cancel = e.CloseReason = CloseReason.UserClosing
        ' Runs in both cases; when the close is cancelled, this is what makes the form disappear.
        Me.Visible = False
    End Sub

    Private Sub btnOK_Click(sender As System.Object, e As System.EventArgs) Handles btnOK.Click
        Me.Hide()
    End Sub

    Private Sub btnClose_Click(sender As System.Object, e As System.EventArgs)
        Me.Hide()
    End Sub

    
    Private Sub SecondaryT_ValueChanged(sender As System.Object, e As System.EventArgs) Handles SecondaryT.ValueChanged
        ' A Value of 725 shows as 72.5, because VB's / on integers yields a Double, which is then
        ' converted to text for the label.
        lblSecondaryT1.Text = (SecondaryT.Value / 10)

    End Sub
    ''' <summary>
    ''' Runs when mouse capture on the fans control changes, which happens as a click or drag starts
    ''' and ends. Changes made with the keyboard or in code do not raise this event, so the fan and
    ''' primary rule is checked only for mouse input.
    ''' </summary>
    Private Sub FansT_MouseCaptureChanged(sender As System.Object, e As System.EventArgs) Handles FansT.MouseCaptureChanged
        lblFansT1.Text = (FansT.Value / 10)

        ' True when primary is within 2 tenths of fans or above it. Fans 700 with primary 705
        ' gives 698 < 705, so primary becomes 698 and the message shows. Fans 3 makes primary 1.
        ' Fans 2, 1 or 0 is handled by the checks that follow, which set primary to 0 without a
        ' message.
        If FansT.Value - 2 < PrimaryT.Value Then
            If FansT.Value <= 0 Then
                PrimaryT.Value = 0
            ElseIf FansT.Value > 2 Then
                MsgBox("Resetting Primary Heater Setting to .2 degrees above Fan Threshold setting to prevent both Heaters and Fans from running at the same time.")
                PrimaryT.Value = FansT.Value - 2
            End If
            ' Kept separate from the chain above so that fans values of 1 and 2, which match
            ' neither branch there, also drop primary to 0.
            If FansT.Value <= 2 Then
                PrimaryT.Value = 0
            End If
        End If
    End Sub
    ''' <summary>
    ''' Applies the same 0.2 degree rule when the primary slider is released. As in the fans
    ''' handler, fans values of 2 or less set the primary to 0. It refreshes the fans label, not
    ''' the primary one; the primary label follows through PrimaryT_ValueChanged.
    ''' </summary>
    Private Sub PrimaryT_MouseCaptureChanged(sender As System.Object, e As System.EventArgs) Handles PrimaryT.MouseCaptureChanged

        lblFansT1.Text = (FansT.Value / 10)

        ' Same test as the fans handler, run when the primary control is clicked or released.
        ' Example: fans 500 with primary dragged to 499 gives 498 < 499, so primary is pulled back
        ' to 498 and the message explains why; a primary of 498 or lower is left untouched.
        If FansT.Value - 2 < PrimaryT.Value Then
            If FansT.Value <= 2 Then
                PrimaryT.Value = 0
            ElseIf FansT.Value > 2 Then
                MsgBox("The Primary Heater Threshold setting cannot be set higher than Fan Threshold setting to prevent both heaters and fans running at the same time. To increase Primary Heater Threshold setting, first raise the Fan Threshold setting so it is at least .2 degrees higher than the desired Primary Heater Threshold setting.")
                ' Assigning Value raises PrimaryT_ValueChanged, which refreshes the primary label
                ' to the corrected figure.
                PrimaryT.Value = FansT.Value - 2
            End If
        End If

    End Sub

    Private Sub PrimaryT_ValueChanged(sender As System.Object, e As System.EventArgs) Handles PrimaryT.ValueChanged
        ' Runs on every value change, including the corrections forced by the two
        ' MouseCaptureChanged handlers.
        lblPrimaryT1.Text = (PrimaryT.Value / 10)

    End Sub
    Private Sub FansT_ValueChanged(sender As System.Object, e As System.EventArgs) Handles FansT.ValueChanged
        ' PrimaryT_MouseCaptureChanged writes the same text, so both paths show the same figure.
        lblFansT1.Text = (FansT.Value / 10)

    End Sub
    Private Sub lblThresholdSettings_Click(sender As System.Object, e As System.EventArgs) Handles lblThresholdSettings.Click

    End Sub

    ''' <summary>
    ''' The enter and leave handlers below colour a threshold caption while the pointer is over its
    ''' control and set it back to black afterwards. The fans caption uses CornflowerBlue and the
    ''' heater captions use red.
    ''' </summary>
    Private Sub SecondaryT_MouseEnter(sender As Object, e As System.EventArgs) Handles SecondaryT.MouseEnter

        lblSecondaryHeater.ForeColor = Color.Red
    End Sub
    Private Sub SecondaryT_MouseLeave(sender As Object, e As System.EventArgs) Handles SecondaryT.MouseLeave

        lblSecondaryHeater.ForeColor = Color.Black
    End Sub
    Private Sub PrimaryT_MouseEnter(sender As Object, e As System.EventArgs) Handles PrimaryT.MouseEnter

        lblPrimaryT.ForeColor = Color.Red
    End Sub
    Private Sub PrimaryT_MouseLeave(sender As Object, e As System.EventArgs) Handles PrimaryT.MouseLeave

        lblPrimaryT.ForeColor = Color.Black
    End Sub
    Private Sub FansT_MouseEnter(sender As Object, e As System.EventArgs) Handles FansT.MouseEnter

        lblFansT.ForeColor = Color.CornflowerBlue
    End Sub
    Private Sub FansT_MouseLeave(sender As Object, e As System.EventArgs) Handles FansT.MouseLeave

        lblFansT.ForeColor = Color.Black
    End Sub

    ''' <summary>
    ''' Runs on both checking and unchecking. The checkbox's state is never read here, so both
    ''' directions perform the same shutdown and, in Auto mode, the same restart.
    ''' </summary>
    Private Sub ckboxDisableSecondaryHeater_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles ckboxDisableSecondaryHeater.CheckedChanged
        
        
            ' All five control timers are stopped before any relay or control on Form1 is touched;
            ' Timer6 and Timer7 are left as they are. Outside Auto mode, the timers remain stopped
            ' after this handler returns.
            Form1.Timer1.Enabled = False
            Form1.Timer2.Enabled = False
            Form1.Timer3.Enabled = False
            Form1.Timer4.Enabled = False
            Form1.Timer5.Enabled = False
            Form1.picPrimaryHeaterON.Visible = False
            Form1.picALLOFF.Visible = True
            Form1.picSecondaryHeaterON.Visible = False
            Form1.picHeatersALLON.Visible = False

            ' Switches every relay on the ProXR board off at once, whatever the timers had last
            ' set. The status strip texts below are then set to match.
            Form1.NcdComponent1.ProXR.RelayBanks.TurnOffAllRelays()

            Form1.lblPrimaryTimer.Text = ""
            Form1.lblSecondarytimer.Text = ""
            Form1.btnPrimaryHeaterOFF.Enabled = False
            Form1.btnPrimaryHeaterON.Enabled = False


        Form1.btnSecondaryHeaterOFF.Enabled = False
            Form1.btnSecondaryHeaterON.Enabled = False


            Form1.btnFansOFF.Visible = False
            Form1.btnFansON.Visible = True
            Form1.btnFansOFF.Enabled = False
            Form1.btnFansON.Enabled = False


            Form1.btnPrimaryHeaterOFF.Visible = False
            Form1.btnSecondaryHeaterOFF.Visible = False
            Form1.btnPrimaryHeaterON.Visible = True
            Form1.btnSecondaryHeaterON.Visible = True

            ' Hides and disables AmbientC, PrimaryC and SecondaryC and hides the threshold
            ' captions. Nothing later in this handler shows them again, even in Auto mode.
            Form1.AmbientC.Visible = False
            Form1.AmbientC.Enabled = False
            Form1.PrimaryC.Visible = False
            Form1.PrimaryC.Enabled = False
            Form1.SecondaryC.Visible = False
            Form1.SecondaryC.Enabled = False

            Form1.lblTargetTemperature.Visible = False
            Form1.lblHeater.Visible = False
            Form1.lblFans.Visible = False
            Form1.lblFansT.Visible = False
            Form1.lblPrimaryT.Visible = False
            Form1.lblSecondaryT.Visible = False

            Form1.stRelay.Text = "Fans OFF"
            Form1.stPrimaryRelays.Text = "Primary Heater OFF"
            Form1.stSecondaryRelay.Text = "Secondary Heater OFF"
            Form1.stUpdate.ForeColor = Color.Black
            Form1.stUpdate.Text = "All functions are stopped."
            ' Auto mode only: repeats the relay and display reset, switching relays 0, 1 and 2 off
            ' individually. It then re-enables Timer1 to Timer5 last, so their first ticks start
            ' with all relays off and the manual buttons disabled.
            If Form1.rbtnAuto.Checked = True Then
                Form1.stUpdate.ForeColor = Color.Red
                Form1.stUpdate.Text = "Auto Control re-initializing...please wait."
                Form1.NcdComponent1.ProXR.RelayBanks.TurnOffRelay(0)
                Form1.NcdComponent1.ProXR.RelayBanks.TurnOffRelay(1)
                Form1.NcdComponent1.ProXR.RelayBanks.TurnOffRelay(2)

                Form1.Timer2.Enabled = False
                Form1.Timer3.Enabled = False
                Form1.Timer4.Enabled = False
                Form1.Timer5.Enabled = False

                Form1.stRelay.Text = "Fans OFF"
                Form1.stPrimaryRelays.Text = "Primary Heater OFF"
                Form1.stSecondaryRelay.Text = "Secondary Heater OFF"

                Form1.picPrimaryHeaterON.Visible = False
                Form1.picSecondaryHeaterON.Visible = False
                Form1.picHeatersALLON.Visible = False
                Form1.picALLOFF.Visible = True
                Form1.lblPrimaryTimer.Text = ""
                Form1.lblSecondarytimer.Text = ""

                Form1.btnPrimaryHeaterOFF.Enabled = False
                Form1.btnPrimaryHeaterON.Enabled = False
                Form1.btnSecondaryHeaterOFF.Enabled = False
                Form1.btnSecondaryHeaterON.Enabled = False
                Form1.btnFansOFF.Visible = False
                Form1.btnFansON.Visible = True
                Form1.btnFansOFF.Enabled = False
                Form1.btnFansON.Enabled = False
                Form1.btnPrimaryHeaterOFF.Visible = False
                Form1.btnSecondaryHeaterOFF.Visible = False
                Form1.btnPrimaryHeaterON.Visible = True
                Form1.btnSecondaryHeaterON.Visible = True
                ' Leaves the Manual radio button selectable on Form1 after the Auto restart.
                Form1.rbtnManual.Enabled = True

                ' Timer1 was stopped at the top, so all five timers are switched on here. Setting
                ' Enabled to True starts each interval afresh.
                Form1.Timer1.Enabled = True
                Form1.Timer2.Enabled = True
                Form1.Timer3.Enabled = True
                Form1.Timer4.Enabled = True
                Form1.Timer5.Enabled = True
            End If
    End Sub

    ''' <summary>
    ''' Same sequence as the secondary heater checkbox, run on both check and uncheck without
    ''' reading the state. It adds two steps: Form1's media player is stopped, and the Auto branch
    ''' also hides picFansON.
    ''' </summary>
    Private Sub ckboxDisableFans_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles ckboxDisableFans.CheckedChanged
        
            Form1.Timer1.Enabled = False
            Form1.Timer2.Enabled = False
            Form1.Timer3.Enabled = False
            Form1.Timer4.Enabled = False
            Form1.Timer5.Enabled = False
            Form1.picPrimaryHeaterON.Visible = False
            Form1.picALLOFF.Visible = True
            Form1.picSecondaryHeaterON.Visible = False
            Form1.picHeatersALLON.Visible = False

            Form1.NcdComponent1.ProXR.RelayBanks.TurnOffAllRelays()
            ' Stops any sound Form1's player is playing, together with the relays.
            Form1.AxWindowsMediaPlayer1.Ctlcontrols.stop()

            Form1.lblPrimaryTimer.Text = ""
            Form1.lblSecondarytimer.Text = ""
            Form1.btnPrimaryHeaterOFF.Enabled = False
            Form1.btnPrimaryHeaterON.Enabled = False
            Form1.btnSecondaryHeaterOFF.Enabled = False
            Form1.btnSecondaryHeaterON.Enabled = False
            Form1.btnFansOFF.Visible = False
            Form1.btnFansON.Visible = True
            Form1.btnFansOFF.Enabled = False
            Form1.btnFansON.Enabled = False
            Form1.btnPrimaryHeaterOFF.Visible = False
            Form1.btnSecondaryHeaterOFF.Visible = False
            Form1.btnPrimaryHeaterON.Visible = True
            Form1.btnSecondaryHeaterON.Visible = True

            Form1.AmbientC.Visible = False
            Form1.AmbientC.Enabled = False
            Form1.PrimaryC.Visible = False
            Form1.PrimaryC.Enabled = False
            Form1.SecondaryC.Visible = False
            Form1.SecondaryC.Enabled = False

            Form1.lblTargetTemperature.Visible = False
            Form1.lblHeater.Visible = False
            Form1.lblFans.Visible = False
            Form1.lblFansT.Visible = False
            Form1.lblPrimaryT.Visible = False
            Form1.lblSecondaryT.Visible = False

            Form1.stRelay.Text = "Fans OFF"
            Form1.stPrimaryRelays.Text = "Primary Heater OFF"
            Form1.stSecondaryRelay.Text = "Secondary Heater OFF"
            Form1.stUpdate.ForeColor = Color.Black
            Form1.stUpdate.Text = "All functions are stopped."

            ' As in the heater handlers, only Auto mode restarts the timers; in any other mode
            ' everything stays stopped.
            If Form1.rbtnAuto.Checked = True Then

                Form1.stUpdate.ForeColor = Color.Red
                Form1.stUpdate.Text = "Auto Control re-initializing...please wait."
                Form1.picALLOFF.Visible = True
                Form1.NcdComponent1.ProXR.RelayBanks.TurnOffRelay(0)
                Form1.NcdComponent1.ProXR.RelayBanks.TurnOffRelay(1)
                Form1.NcdComponent1.ProXR.RelayBanks.TurnOffRelay(2)

                Form1.Timer2.Enabled = False
                Form1.Timer3.Enabled = False
                Form1.Timer4.Enabled = False
                Form1.Timer5.Enabled = False

                Form1.stRelay.Text = "Fans OFF"
                Form1.stPrimaryRelays.Text = "Primary Heater OFF"
                Form1.stSecondaryRelay.Text = "Secondary Heater OFF"

                Form1.picFansON.Visible = False
                Form1.picPrimaryHeaterON.Visible = False
                Form1.picSecondaryHeaterON.Visible = False
                Form1.picHeatersALLON.Visible = False
                Form1.lblPrimaryTimer.Text = ""
                Form1.lblSecondarytimer.Text = ""

                Form1.btnPrimaryHeaterOFF.Enabled = False
                Form1.btnPrimaryHeaterON.Enabled = False
                Form1.btnSecondaryHeaterOFF.Enabled = False
                Form1.btnSecondaryHeaterON.Enabled = False
                Form1.btnFansOFF.Visible = False
                Form1.btnFansOFF.Enabled = False
                Form1.btnFansON.Enabled = False
                Form1.btnPrimaryHeaterOFF.Visible = False
                Form1.btnSecondaryHeaterOFF.Visible = False
                Form1.btnPrimaryHeaterON.Visible = True
                Form1.btnSecondaryHeaterON.Visible = True
                Form1.rbtnManual.Enabled = True

                ' Re-enabled only after every button, picture and status text on Form1 shows the
                ' off state.
                Form1.Timer1.Enabled = True
                Form1.Timer2.Enabled = True
                Form1.Timer3.Enabled = True
                Form1.Timer4.Enabled = True
                Form1.Timer5.Enabled = True
            End If
    End Sub


    Private Sub PrimaryDC_ValueChanged(sender As System.Object, e As System.EventArgs) Handles PrimaryDC.ValueChanged

    End Sub
    Private Sub SecondaryDC_ValueChanged(sender As System.Object, e As System.EventArgs) Handles SecondaryDC.ValueChanged

    End Sub

    Private Sub PrimaryDCOFF_ValueChanged(sender As System.Object, e As System.EventArgs) Handles PrimaryDCOFF.ValueChanged

    End Sub

    Private Sub SecondaryDCOFF_ValueChanged(sender As System.Object, e As System.EventArgs) Handles SecondaryDCOFF.ValueChanged

    End Sub
    Private Sub ckboxDisablePrimaryHeater_CheckStateChanged(sender As Object, e As System.EventArgs)
        Form1.stUpdate.ForeColor = Color.Red
        Form1.stUpdate.Text = "Auto Control initializing...please wait."
        Form1.NcdComponent1.ProXR.RelayBanks.TurnOffAllRelays()

        Form1.Timer2.Enabled = False
        Form1.Timer3.Enabled = False
        Form1.Timer4.Enabled = False
        Form1.Timer5.Enabled = False

        Form1.stRelay.Text = "Fans OFF"
        Form1.stPrimaryRelays.Text = "Primary Heater OFF"
        Form1.stSecondaryRelay.Text = "Secondary Heater OFF"

        Form1.picPrimaryHeaterON.Visible = False
        Form1.picSecondaryHeaterON.Visible = False
        Form1.picHeatersALLON.Visible = False
        Form1.picALLOFF.Visible = True
        Form1.lblPrimaryTimer.Text = ""
        Form1.lblSecondarytimer.Text = ""

        Form1.btnPrimaryHeaterOFF.Enabled = False
        Form1.btnPrimaryHeaterON.Enabled = False
        Form1.btnSecondaryHeaterOFF.Enabled = False
        Form1.btnSecondaryHeaterON.Enabled = False
        Form1.btnFansOFF.Visible = False
        Form1.btnFansON.Visible = True
        Form1.btnFansOFF.Enabled = False
        Form1.btnFansON.Enabled = False
        Form1.btnPrimaryHeaterOFF.Visible = False
        Form1.btnSecondaryHeaterOFF.Visible = False
        Form1.btnPrimaryHeaterON.Visible = True
        Form1.btnSecondaryHeaterON.Visible = True
        Form1.rbtnManual.Enabled = True
        Form1.Timer1.Enabled = True
        Form1.Timer2.Enabled = True
        Form1.Timer3.Enabled = True
        Form1.Timer4.Enabled = True
        Form1.Timer5.Enabled = True
    End Sub

    ''' <summary>
    ''' Performs the same shutdown and Auto restart as the secondary heater checkbox, again on both
    ''' check and uncheck without reading the checkbox state.
    ''' </summary>
    Private Sub ckboxDisablePrimaryHeater_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles ckboxDisablePrimaryHeater.CheckedChanged
        
            Form1.Timer1.Enabled = False
            Form1.Timer2.Enabled = False
            Form1.Timer3.Enabled = False
            Form1.Timer4.Enabled = False
            Form1.Timer5.Enabled = False
            Form1.picPrimaryHeaterON.Visible = False
            Form1.picALLOFF.Visible = True
            Form1.picSecondaryHeaterON.Visible = False
            Form1.picHeatersALLON.Visible = False

            Form1.NcdComponent1.ProXR.RelayBanks.TurnOffAllRelays()

            Form1.lblPrimaryTimer.Text = ""
            Form1.lblSecondarytimer.Text = ""
            Form1.btnPrimaryHeaterOFF.Enabled = False
            Form1.btnPrimaryHeaterON.Enabled = False
            Form1.btnSecondaryHeaterOFF.Enabled = False
            Form1.btnSecondaryHeaterON.Enabled = False
            Form1.btnFansOFF.Visible = False
            Form1.btnFansON.Visible = True
            Form1.btnFansOFF.Enabled = False
            Form1.btnFansON.Enabled = False
            Form1.btnPrimaryHeaterOFF.Visible = False
            Form1.btnSecondaryHeaterOFF.Visible = False
            Form1.btnPrimaryHeaterON.Visible = True
            Form1.btnSecondaryHeaterON.Visible = True

            Form1.AmbientC.Visible = False
            Form1.AmbientC.Enabled = False
            Form1.PrimaryC.Visible = False
            Form1.PrimaryC.Enabled = False
            Form1.SecondaryC.Visible = False
            Form1.SecondaryC.Enabled = False

            Form1.lblTargetTemperature.Visible = False
            Form1.lblHeater.Visible = False
            Form1.lblFans.Visible = False
            Form1.lblFansT.Visible = False
            Form1.lblPrimaryT.Visible = False
            Form1.lblSecondaryT.Visible = False

            Form1.stRelay.Text = "Fans OFF"
            Form1.stPrimaryRelays.Text = "Primary Heater OFF"
            Form1.stSecondaryRelay.Text = "Secondary Heater OFF"
            Form1.stUpdate.ForeColor = Color.Black
            Form1.stUpdate.Text = "All functions are stopped."
            If Form1.rbtnAuto.Checked = True Then
                Form1.stUpdate.ForeColor = Color.Red
                Form1.stUpdate.Text = "Auto Control re-initializing...please wait."

                Form1.NcdComponent1.ProXR.RelayBanks.TurnOffRelay(0)
                Form1.NcdComponent1.ProXR.RelayBanks.TurnOffRelay(1)
                Form1.NcdComponent1.ProXR.RelayBanks.TurnOffRelay(2)

                Form1.Timer2.Enabled = False
                Form1.Timer3.Enabled = False
                Form1.Timer4.Enabled = False
                Form1.Timer5.Enabled = False

                Form1.stRelay.Text = "Fans OFF"
                Form1.stPrimaryRelays.Text = "Primary Heater OFF"
                Form1.stSecondaryRelay.Text = "Secondary Heater OFF"

                Form1.picPrimaryHeaterON.Visible = False
                Form1.picSecondaryHeaterON.Visible = False
                Form1.picHeatersALLON.Visible = False
                Form1.picALLOFF.Visible = True
                Form1.lblPrimaryTimer.Text = ""
                Form1.lblSecondarytimer.Text = ""

                Form1.btnPrimaryHeaterOFF.Enabled = False
                Form1.btnPrimaryHeaterON.Enabled = False
                Form1.btnSecondaryHeaterOFF.Enabled = False
                Form1.btnSecondaryHeaterON.Enabled = False
                Form1.btnFansOFF.Visible = False
                Form1.btnFansON.Visible = True
                Form1.btnFansOFF.Enabled = False
                Form1.btnFansON.Enabled = False
                Form1.btnPrimaryHeaterOFF.Visible = False
                Form1.btnSecondaryHeaterOFF.Visible = False
                Form1.btnPrimaryHeaterON.Visible = True
                Form1.btnSecondaryHeaterON.Visible = True
                Form1.rbtnManual.Enabled = True

                ' The restart comes last, once relays 0 to 2, the texts and the buttons on Form1
                ' all reflect the off state.
                Form1.Timer1.Enabled = True
                Form1.Timer2.Enabled = True
                Form1.Timer3.Enabled = True
                Form1.Timer4.Enabled = True
                Form1.Timer5.Enabled = True
            End If
    End Sub


    ''' <summary>
    ''' The warning label's visibility, not the checkbox's Checked value, decides which branch runs.
    ''' The label is therefore the record of whether simulation is on, and each branch flips it.
    ''' </summary>
    Private Sub ChkbxSimMode_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles ChkbxSimMode.CheckedChanged
        'Switch the Check state of the checkbox when clicked in the config menu will open a 
        'warning Lable in Form1 and modify the status message
        If Form1.lblSimModeWarning.Visible = False Then
            ' Entering simulation: the status shows the fixed text Com10, the port is closed,
            ' fmSerialPort's button is reset to Connect, and Timer1 to Timer5 plus Timer7 are
            ' stopped. Timer6, which the logging option drives, keeps its state.
            Form1.lblSimModeWarning.Visible = True
            Form1.stConnection.Text = "Com10"
            Form1.NcdComponent1.ClosePort()
            fmSerialPort.btnConnect.ForeColor = Color.Black
            fmSerialPort.btnConnect.Text = "Connect"
            Form1.Timer1.Enabled = False
            Form1.Timer2.Enabled = False
            Form1.Timer3.Enabled = False
            Form1.Timer4.Enabled = False
            Form1.Timer5.Enabled = False
            Form1.Timer7.Enabled = False
        ElseIf Form1.lblSimModeWarning.Visible = True Then
            ' Leaving simulation: Auto is selected on Form1 first. Then the port is closed and the
            ' same six timers are stopped, so nothing runs until the user reconnects.
            Form1.rbtnAuto.Checked = True
            Form1.lblSimModeWarning.Visible = False
            Form1.stConnection.Text = "Not Connected."
            Form1.NcdComponent1.ClosePort()
            fmSerialPort.btnConnect.ForeColor = Color.Black
            Form1.Timer1.Enabled = False
            Form1.Timer2.Enabled = False
            Form1.Timer3.Enabled = False
            Form1.Timer4.Enabled = False
            Form1.Timer5.Enabled = False
            Form1.Timer7.Enabled = False
            ' MsgBox is modal, so the serial port form appears only after the user dismisses this
            ' message. This form is hidden rather than closed, so its instance and bindings
            ' remain.
            MsgBox("To continue, please reconnect to the Com port from the Serial Port Configuration page.", MsgBoxStyle.Exclamation)
            Me.Visible = False
            fmSerialPort.Visible = True
            fmSerialPort.BringToFront()

        End If
    End Sub

    ''' <summary>
    ''' Both branches below are identical. The new Checked value only selects which copy runs: each
    ''' stops playback and, in Auto mode, cycles Form1's mode radio buttons.
    ''' </summary>
    Private Sub chkbxSound_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkbxSound.CheckedChanged
        'Sound play and stop if toggled and Auto Mode is checked

        If chkbxSound.Checked = True Then

            Form1.AxWindowsMediaPlayer1.Ctlcontrols.stop()

            If Form1.rbtnAuto.Checked = True Then
                ' Switching Auto off, Off on and then Auto on raises those buttons' CheckedChanged
                ' events on Form1. Any handling there therefore runs for leaving Auto and for
                ' entering it again.
                Form1.rbtnAuto.Checked = False
                Form1.rbtnOFF.Checked = True
                Form1.rbtnAuto.Checked = True
                ' Stops playback a second time, in case re-entering Auto started it.
                Form1.AxWindowsMediaPlayer1.Ctlcontrols.stop()
            End If

        End If
        If chkbxSound.Checked = False Then

            Form1.AxWindowsMediaPlayer1.Ctlcontrols.stop()

            If Form1.rbtnAuto.Checked = True Then
                Form1.rbtnAuto.Checked = False
                Form1.rbtnOFF.Checked = True
                Form1.rbtnAuto.Checked = True
                Form1.AxWindowsMediaPlayer1.Ctlcontrols.stop()
            End If

        End If
    End Sub

    Private Sub configmenu_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load


    End Sub

    Private Sub Log_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles Log.CheckedChanged
        ' Checked: shows the logging indicator on Form1 and runs Timer6 at a fixed period.
        If Log.Checked = True Then
            Form1.lblLoggingEnabled.Visible = True
            Form1.lblLoggingEnabled.Text = "Logging Enabled"
            ' Interval is in milliseconds, so 15000 gives one tick every 15 seconds, four per
            ' minute.
            Form1.Timer6.Interval = 15000
            Form1.Timer6.Enabled = True
            Form1.Timer6.Start()
        ElseIf Log.Checked = False Then
            Form1.Timer6.Enabled = False
            Form1.Timer6.Stop()
            Form1.lblLoggingEnabled.Hide()
        End If

    End Sub

End Class
