' Switches the controller between Auto and Manual modes, turns thermistor A/D readouts into
' temperatures, and shuts the relay board down when the form closes. Each mode handler first
' refuses to go on when the status bar says the board is not connected and simulation mode is off,
' falling back to the OFF radio button. Otherwise it resets the relays, status labels and buttons
' to an all-off state and enables the timers that mode uses. Auto mode can also archive the
' previous log file and start Timer6, while Manual mode always stops Timer6. The three result
' functions share one Steinhart-Hart pipeline and differ only in their readout, coefficients and
' fallback value.
Imports System
Imports NCD
Imports System.IO
Imports System.Threading
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' CheckedChanged is raised when the button is cleared as well as when it is checked, so the
    ''' setup branch runs on both transitions; only the logging step tests rbtnAuto.Checked.
    ''' </summary>
    Private Sub rbtnAuto_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbtnAuto.CheckedChanged

        ' Both conditions are always evaluated because And does not short-circuit. Checking
        ' rbtnOFF moves the selection away, so the user must pick the mode again once connected.
        If stConnection.Text = "Not Connected." And lblSimModeWarning.Visible = False Then
            MsgBox("Not connected. Please connect to Com Port and try again.", MsgBoxStyle.Critical)
            rbtnOFF.Checked = True
        Else

            If configmenu.Log.Checked = True And rbtnAuto.Checked = True Then 'If logging is checked on config and auto mode selected, then...
                Timer6.Start()

                'rename previous log file
                Dim fullPath As String
                ' The rename and re-create below only happen when this file already exists, so no
                ' new empty log is made here when it is missing.
                fullPath = "C:\Users\Public\Documents\LORSAZA\Log.txt"

                If IO.File.Exists(fullPath) Then
                    Dim LogName As String = My.Computer.FileSystem.GetName(fullPath)

                    Dim ArchiveName As String

                    Dim TimeAmendment As String
                    ' The stamp is month, day, four-digit year, 24-hour time and seconds with no
                    ' separators, so Log.txt becomes Log-<14 digits>.txt. RenameFile takes only a
                    ' new name and keeps the file in the same folder.
                    TimeAmendment = DateTime.Now.ToString("MMddyyyyHHmmss")

                    ArchiveName = Replace(LogName, ".txt", "-" & TimeAmendment & ".txt")

                    My.Computer.FileSystem.RenameFile(fullPath, ArchiveName)

                    ' File.Create returns an open FileStream; Close releases it so the new log is
                    ' not left locked.
                    File.Create(fullPath).Close() 'create new log file
                End If

            End If

            ' Every timer but Timer1 is stopped here, and Timer2, Timer4 and optionally Timer7 are
            ' re-enabled only after the relays and controls have been reset below.
            Timer1.Enabled = True
            Timer1.Interval = 1000
            Timer2.Enabled = False
            Timer3.Enabled = False
            Timer4.Enabled = False
            Timer5.Enabled = False
            Timer7.Enabled = False

            Chart.Enabled = False
            Chart.Visible = False

            lblStar.Visible = False

            stUpdate.ForeColor = Color.Red
            stUpdate.Text = "Auto Control initializing...please wait."

            ' Relays 0 to 2 are switched off one by one, and the status texts and pictures that
            ' follow are set to match that all-off state.
            Me.NcdComponent1.ProXR.RelayBanks.TurnOffRelay(0)
            Me.NcdComponent1.ProXR.RelayBanks.TurnOffRelay(1)
            Me.NcdComponent1.ProXR.RelayBanks.TurnOffRelay(2)


            stRelay.Text = "Fans OFF"
            stPrimaryRelays.Text = "Primary Heater OFF"
            stSecondaryRelay.Text = "Secondary Heater OFF"

            Me.picPrimaryHeaterON.Visible = False
            Me.picSecondaryHeaterON.Visible = False
            Me.picHeatersALLON.Visible = False
            Me.picALLOFF.Visible = True

            lblPrimaryTimer.Text = ""
            lblSecondarytimer.Text = ""

            ' Heater and fan buttons are disabled in Auto, so they cannot be switched by hand; the
            ' ON variants stay visible.
            btnPrimaryHeaterOFF.Enabled = False
            btnPrimaryHeaterON.Enabled = False
            btnSecondaryHeaterOFF.Enabled = False
            btnSecondaryHeaterON.Enabled = False

            btnFansOFF.Visible = False
            btnFansON.Visible = True
            btnFansOFF.Enabled = False
            btnFansON.Enabled = False

            btnPrimaryHeaterOFF.Visible = False
            btnSecondaryHeaterOFF.Visible = False
            btnPrimaryHeaterON.Visible = True
            btnSecondaryHeaterON.Visible = True

            ' Keeps whichever Aux button is visible now, so the shown Aux state survives the mode
            ' change, and enables it.
            If btnAuxON.Visible = True Then
                btnAuxON.Visible = True
                btnAuxON.Enabled = True
                btnAuxOFF.Visible = False
            Else
                btnAuxOFF.Visible = True
                btnAuxOFF.Enabled = True
                btnAuxON.Visible = False
            End If


            rbtnManual.Enabled = True

            Timer1.Interval = 1000
            ' Timer7 runs only in simulation mode.
            If configmenu.ChkbxSimMode.Checked = True Then
                Timer7.Enabled = True
            End If
            Timer2.Enabled = True
            Timer3.Enabled = False
            Timer4.Enabled = True
            Timer5.Enabled = False
        End If

        ' Runs whether or not the connection check passed. Any exception while stopping the media
        ' player is reported with the board-not-connected message.
        Try
            If configmenu.chkbxSound.Checked = True Then
                Me.AxWindowsMediaPlayer1.Ctlcontrols.stop()
            End If
        Catch
            MsgBox("Board not connected. Check USB and power cable, and connection to Com Port.", MsgBoxStyle.Exclamation)
        End Try

    End Sub


    Private Sub rbtnManual_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbtnManual.CheckedChanged

        ' Stopped before the connection check, so logging ends even when the switch to Manual is
        ' refused.
        Timer6.Stop() 'Turn off logging

        If stConnection.Text = "Not Connected." And lblSimModeWarning.Visible = False Then
            MsgBox("Not connected. Connect to Com Port and try again.", MsgBoxStyle.Critical)
            rbtnOFF.Checked = True
        Else

            Timer1.Enabled = True
            Timer1.Interval = 1000
            Timer2.Enabled = False
            Timer3.Enabled = False
            Timer4.Enabled = False
            Timer5.Enabled = False

            If configmenu.ChkbxSimMode.Checked = True Then
                Timer7.Enabled = True
            End If


            Chart.Enabled = False

            TemperatureChartToolStripMenuItem.Enabled = False
            MiniTCSToolStripMenuItem.Enabled = False

            ' The chart's own timer is stopped along with the two chart menu items.
            Chart.Timer1.Enabled = False

            Me.picPrimaryHeaterON.Visible = False
            Me.picALLOFF.Visible = True
            Me.picSecondaryHeaterON.Visible = False
            Me.picHeatersALLON.Visible = False
            Me.picFansON.Visible = False
            Me.picFansONSecondaryON.Visible = False
            Me.picSecondaryHeaterON.Visible = False
            Me.picPrimaryHeaterON.Visible = False

            ' Unlike Auto, which switches relays 0 to 2 singly, Manual turns off every relay on
            ' the board.
            Me.NcdComponent1.ProXR.RelayBanks.TurnOffAllRelays()

            lblPrimaryTimer.Text = ""
            lblSecondarytimer.Text = ""

            ' The controls are first set to the disabled all-off layout and then re-enabled below;
            ' the net result is heater and fan buttons enabled with their ON variants visible.
            btnPrimaryHeaterOFF.Enabled = False
            btnPrimaryHeaterON.Enabled = False
            btnSecondaryHeaterOFF.Enabled = False
            btnSecondaryHeaterON.Enabled = False

            btnFansOFF.Visible = False
            btnFansON.Visible = True
            btnFansOFF.Enabled = False
            btnFansON.Enabled = False

            btnPrimaryHeaterOFF.Visible = False
            btnSecondaryHeaterOFF.Visible = False
            btnPrimaryHeaterON.Visible = True
            btnSecondaryHeaterON.Visible = True

            ' Both counters are zeroed, matching the cleared timer labels.
            TimerCountPrimary = 0
            TimerCountSecondary = 0

            btnPrimaryHeaterOFF.Enabled = True
            btnPrimaryHeaterON.Enabled = True
            btnSecondaryHeaterOFF.Enabled = True
            btnSecondaryHeaterON.Enabled = True

            btnFansOFF.Visible = False
            btnFansON.Visible = True
            btnFansOFF.Enabled = True
            btnFansON.Enabled = True

            btnPrimaryHeaterOFF.Visible = False
            btnSecondaryHeaterOFF.Visible = False
            btnPrimaryHeaterON.Visible = True
            btnSecondaryHeaterON.Visible = True

            If btnAuxON.Visible = True Then
                btnAuxON.Visible = True
                btnAuxON.Enabled = True
                btnAuxOFF.Visible = False
            Else
                btnAuxOFF.Visible = True
                btnAuxOFF.Enabled = True
                btnAuxON.Visible = False
            End If

            ' Overrides the Aux branch just above: Manual always ends with Aux OFF shown, Aux ON
            ' hidden and both enabled.
            btnAuxON.Enabled = True
            btnAuxOFF.Enabled = True
            btnAuxOFF.Visible = True
            btnAuxON.Visible = False

            lblTargetTemperature.Visible = False
            lblHeater.Visible = False
            lblFans.Visible = False
            lblFansT.Visible = False
            lblPrimaryT.Visible = False
            lblSecondaryT.Visible = False

            stRelay.Text = "Fans OFF"
            stPrimaryRelays.Text = "Primary Heater OFF"
            stSecondaryRelay.Text = "Secondary Heater OFF"

            stUpdate.ForeColor = Color.Red
            stUpdate.Text = "Manual Mode initializing...please wait."
        End If
        Try
            If configmenu.chkbxSound.Checked = True Then
                Me.AxWindowsMediaPlayer1.Ctlcontrols.stop()
            End If
        Catch
            MsgBox("Board not connected. Check USB and power cable, and connection to Com Port.", MsgBoxStyle.Exclamation)
        End Try

    End Sub
    Public Function ApplicationPath() As String
        ' Gives the folder holding the running assembly's file, not the current working directory.
        ApplicationPath = Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly.Location)
    End Function
    ''' <summary>
    ''' With no declared return type the function returns Object, so callers receive a boxed Double.
    ''' </summary>
    Public Function AmbientResult()
        Try
            ' 10k Resistor
            ' Thermistor Steinhart Equation
            Dim A As Double = 0.001005173
            Dim b As Double = 0.000251413
            Dim c As Double = 0.0000000398513
            Dim Ra As Object
            Dim lnR As Double
            Dim temperature As Double
            Dim analogValue As Double
            ' Conversion of 10bit AD value to Voltage
            analogValue = Ambient10bitADReadout * 0.004887585532746823
            ' Divider with a 10 kΩ fixed resistor: Ra = 10000 × (V/5) / (1 − V/5). Example:
            ' readout 512 gives V/5 ≈ 0.5005 and Ra ≈ 10020 Ω. Near 1023 the denominator nears
            ' zero and Ra grows very large; at 0, Ra is 0 and Math.Log gives negative infinity.
            Ra = (10.0 * 1000) * (analogValue / 5) / (1.0 - (analogValue / 5))
            ' Natural logarithm of Resistance
            lnR = A + b * Math.Log(Ra) + c * Math.Pow(Math.Log(Ra), 3)
            temperature = 1 / lnR
            Return temperature
        Catch ex As TimeoutException
            lbError.Text = ex.Message

            Return 0
        End Try
    End Function

    ''' <summary>
    ''' Same steps as AmbientResult with the primary readout, but on timeout it returns 1 rather
    ''' than 0.
    ''' </summary>
    Public Function PrimaryResult()
        Try
            ' 10k Resistor
            ' Thermistor Steinhart Equation
            Dim A As Double = 0.001005173
            Dim b As Double = 0.000251413
            Dim c As Double = 0.0000000398513
            Dim Ra As Object
            Dim lnR As Double
            Dim temperature As Double
            Dim analogValue As Double
            ' Conversion of 10bit AD value to Voltage
            analogValue = Primary10bitADReadout * 0.004887585532746823
            Ra = (10.0 * 1000) * (analogValue / 5) / (1.0 - (analogValue / 5))
            ' Natural logarithm of Resistance
            lnR = A + b * Math.Log(Ra) + c * Math.Pow(Math.Log(Ra), 3)
            temperature = 1 / lnR
            Return temperature
        Catch ex As TimeoutException
            lbError.Text = ex.Message

            Return 1
        End Try
    End Function

    Public Function SecondaryResult()
        Try
            ' These coefficients differ from the ambient and primary ones, so this thermistor gets
            ' its own curve; the voltage scaling and divider are unchanged.
            Dim A As Double = 0.00112761244615212
            Dim b As Double = 0.000234382650970701
            Dim c As Double = 0.00000008659741464925
            Dim Ra As Object
            Dim lnR As Double
            Dim temperature As Double
            Dim analogValue As Double

            ' Conversion of 10bit AD value to Voltage
            analogValue = Secondary10bitADReadout * 0.004887585532746823
            Ra = (10.0 * 1000) * (analogValue / 5) / (1.0 - (analogValue / 5))
            ' Natural Logarithm of Resistance
            lnR = A + b * Math.Log(Ra) + c * Math.Pow(Math.Log(Ra), 3)
            temperature = 1 / lnR
            Return temperature

        Catch ex As TimeoutException
            lbError.Text = ex.Message

            Return 0
        End Try
    End Function

    'Turn off relay board
    Private Sub Form_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing


        ' Shutdown runs only when NoPortFound does not hold the literal "NoPortFound"; otherwise
        ' the form closes without touching timers or relays.
        If NoPortFound <> "NoPortFound" Then

            ' The empty Catch swallows any exception, so a failure partway, such as in
            ' TurnOffAllRelays, skips the remaining steps including Dispose and ExitThread.
            Try
                ' Only Timer1 to Timer3 are disabled here.
                Timer1.Enabled = False 'turn off timers
                Timer2.Enabled = False
                Timer3.Enabled = False

                NcdComponent1.ProXR.RelayBanks.TurnOffAllRelays() 'turn off all relays

                btnFansOFF.Enabled = False
                btnFansON.Enabled = False
                btnPrimaryHeaterOFF.Enabled = False
                btnPrimaryHeaterON.Enabled = False
                btnSecondaryHeaterOFF.Enabled = False
                btnSecondaryHeaterON.Enabled = False

                btnSecondaryHeaterON.Visible = False 'Set up visibility of buttons
                btnPrimaryHeaterON.Visible = False
                btnFansON.Visible = False

                btnFansOFF.Visible = True
                btnPrimaryHeaterOFF.Visible = True
                btnSecondaryHeaterOFF.Visible = True

                AmbientC.Visible = False
                AmbientC.Enabled = False

                ' Dispose is called from inside the FormClosing handler, and ExitThread then ends
                ' the message loop of the current thread.
                Me.Dispose()
                Application.ExitThread()

            Catch

            End Try
        End If


    End Sub


    'Disables form for given number of milliseconds
    Public Sub Pause(ByVal milliseconds As Long)
        ' WaitOne with a timeout blocks the calling thread for up to this span and returns early
        ' if _resetEvent is signaled. On the UI thread the form stops repainting and responding
        ' meanwhile.
        Dim ts As TimeSpan = TimeSpan.FromMilliseconds(milliseconds)

        _resetEvent.WaitOne(ts)

    End Sub

End Class
