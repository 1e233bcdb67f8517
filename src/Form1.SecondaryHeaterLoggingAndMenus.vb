' Runs the secondary heater on a repeating on/off duty cycle, logs relay states and temperatures
' to a text file, converts Kelvin readings for display, and handles several menu and button
' events. Timer4 and Timer5 alternate. Each counts ticks in the shared TimerCountSecondary until
' its configured count is reached, sets relay 2, switches the status picture, and then enables the
' other timer. Both timers compare label texts, and the status picture is chosen from the texts of
' stRelay, stPrimaryRelays and stSecondaryRelay, so those strings act as shared state. Timer6
' writes a comma-separated log line built from the same labels and the Kelvin fields.
Imports System.IO
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region "Variables"

    
#End Region


    ''' <summary>
    ''' Handles the ON phase of the duty cycle. Each tick adds one to TimerCountSecondary. Nothing
    ''' else happens until the count reaches SecondaryDC. For example, with SecondaryDC at 3, ticks
    ''' 1 and 2 only count, and tick 3 resets the counter and acts. Once the count is reached, the
    ''' phase always hands over to Timer5, even when the heater is disabled.
    ''' </summary>
    Private Sub Timer4_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer4.Tick
        Dim SecondaryDCON As Decimal = configmenu.SecondaryDC.Value

        stSecondaryRelay.Visible = True

        TimerCountSecondary = TimerCountSecondary + 1

        If TimerCountSecondary >= SecondaryDCON Then
            TimerCountSecondary = 0

            ' When the disable box is checked, no relay command is sent, but the timers still
            ' switch at the end.
            If configmenu.ckboxDisableSecondaryHeater.Checked = False Then
                ' The heater turns on when the value in lblSecondaryT is greater than the reading
                ' in SecondaryC. Both are set in the same unit by the unit handlers below. CDbl
                ' throws if either text is not numeric.
                If CDbl(lblSecondaryT.Text) > CDbl(SecondaryC.Text) Then

                ' The Try covers only the sound assignment. If it fails, the connection message
                ' appears and lblStar is hidden, and the code still goes on to the relay command.
                Try

                    If configmenu.chkbxSound.Checked = True Then
                        AxWindowsMediaPlayer2.URL = ResourceFilePathPrefix + "qclick.wav"
                    End If

                Catch
                    MsgBox("Board not connected. Check USB and power cable, and connection to Com Port.", MsgBoxStyle.Exclamation)
                    lblStar.Visible = False
                End Try

                    ' The status text is set after the relay call. The picture checks below read
                    ' that text, so it must be updated first.
                    NcdComponent1.ProXR.RelayBanks.TurnOnRelay(2)
                    stSecondaryRelay.Text = "Secondary Heater ON"

                    ' These blocks run in order, and a later match overrides an earlier one. For
                    ' example, with fans ON and both heaters ON, the first block shows
                    ' picFansONSecondaryON, then the block at 65 hides it and shows
                    ' picHeatersALLON. Because the secondary text was just set to ON, the block at
                    ' 47 can never match here.
                    If stRelay.Text = "Fans ON" And stSecondaryRelay.Text = "Secondary Heater ON" Then
                        picALLOFF.Visible = False
                        picFansONSecondaryON.Visible = True
                        picHeatersALLON.Visible = False
                        picPrimaryHeaterON.Visible = False
                        picFansON.Visible = False
                    End If

                    If stRelay.Text = "Fans ON" And stSecondaryRelay.Text = "Secondary Heater OFF" Then
                        picALLOFF.Visible = False
                        picFansONSecondaryON.Visible = False
                        picHeatersALLON.Visible = False
                        picPrimaryHeaterON.Visible = False
                        picFansON.Visible = True
                        picSecondaryHeaterON.Visible = False
                    End If

                    If stRelay.Text = "Fans OFF" And stSecondaryRelay.Text = "Secondary Heater ON" Then
                        picALLOFF.Visible = False
                        picFansONSecondaryON.Visible = False
                        picHeatersALLON.Visible = False
                        picPrimaryHeaterON.Visible = False
                        picSecondaryHeaterON.Visible = True
                        picFansON.Visible = False
                    End If

                    If stPrimaryRelays.Text = "Primary Heater ON" And stSecondaryRelay.Text = "Secondary Heater ON" Then
                        picALLOFF.Visible = False
                        picFansONSecondaryON.Visible = False
                        picHeatersALLON.Visible = True
                        picPrimaryHeaterON.Visible = False
                        picSecondaryHeaterON.Visible = False
                        picFansON.Visible = False
                    End If

                    If stRelay.Text = "Fans OFF" And stPrimaryRelays.Text = "Primary Heater OFF" And stSecondaryRelay.Text = "Secondary Heater ON" Then
                        picALLOFF.Visible = False
                        picFansONSecondaryON.Visible = False
                        picHeatersALLON.Visible = False
                        picPrimaryHeaterON.Visible = False
                        picSecondaryHeaterON.Visible = True
                        picFansON.Visible = False
                    End If

                End If

                ' The label values do not change between the two tests, so exactly one of the ON
                ' or OFF branches runs in each phase.
                If CDbl(lblSecondaryT.Text) <= CDbl(SecondaryC.Text) = True Then

                    ' The click plays only when the heater is going from not-OFF to OFF, not when
                    ' it was already off.
                    If stSecondaryRelay.Text <> "Secondary Heater OFF" Then
                        If configmenu.chkbxSound.Checked = True Then
                            AxWindowsMediaPlayer2.URL = ResourceFilePathPrefix + "qclick.wav"
                        End If
                    End If

                    ' Pre-loading the counter shortens the following OFF phase. For example, with
                    ' SecondaryDC at 5 and SecondaryDCOFF at 10, Timer5's first tick makes the
                    ' count 6, so the OFF phase lasts 5 ticks instead of 10. If SecondaryDCOFF is
                    ' 3, it ends on the first tick.
                    TimerCountSecondary = (SecondaryDCON)

                    NcdComponent1.ProXR.RelayBanks.TurnOffRelay(2)
                    stSecondaryRelay.Text = "Secondary Heater OFF"

                    ' In this branch the secondary text is always OFF, so only the blocks at 98,
                    ' 126 and 145 can match. Other combinations, such as fans ON with the primary
                    ' ON, leave the pictures as they were.
                    If stRelay.Text = "Fans ON" And stPrimaryRelays.Text = "Primary Heater OFF" And stSecondaryRelay.Text = "Secondary Heater OFF" Then
                        picALLOFF.Visible = False
                        picHeatersALLON.Visible = False
                        picPrimaryHeaterON.Visible = False
                        picSecondaryHeaterON.Visible = False
                        picFansON.Visible = True
                        picFansONSecondaryON.Visible = False
                    End If

                    If stRelay.Text = "Fans ON" And stPrimaryRelays.Text = "Primary Heater OFF" And stSecondaryRelay.Text = "Secondary Heater ON" Then
                        picALLOFF.Visible = False
                        picFansONSecondaryON.Visible = True
                        picHeatersALLON.Visible = False
                        picPrimaryHeaterON.Visible = False
                        picSecondaryHeaterON.Visible = False
                        picFansON.Visible = False
                    End If


                    If stRelay.Text = "Fans OFF" And stPrimaryRelays.Text = "Primary Heater OFF" And stSecondaryRelay.Text = "Secondary Heater ON" Then
                        picALLOFF.Visible = False
                        picFansONSecondaryON.Visible = False
                        picHeatersALLON.Visible = False
                        picPrimaryHeaterON.Visible = False
                        picSecondaryHeaterON.Visible = True
                        picFansON.Visible = False
                    End If

                    If stRelay.Text = "Fans OFF" And stPrimaryRelays.Text = "Primary Heater ON" And stSecondaryRelay.Text = "Secondary Heater OFF" Then
                        picALLOFF.Visible = False
                        picFansONSecondaryON.Visible = False
                        picHeatersALLON.Visible = False
                        picPrimaryHeaterON.Visible = True
                        picSecondaryHeaterON.Visible = False
                        picFansON.Visible = False
                        picFansONSecondaryON.Visible = False
                    End If


                    If stRelay.Text = "Fans OFF" And stPrimaryRelays.Text = "Primary Heater ON" And stSecondaryRelay.Text = "Secondary Heater ON" Then
                        picALLOFF.Visible = False
                        picHeatersALLON.Visible = True
                        picPrimaryHeaterON.Visible = False
                        picSecondaryHeaterON.Visible = False
                        picFansONSecondaryON.Visible = False
                    End If

                    If stRelay.Text = "Fans OFF" And stPrimaryRelays.Text = "Primary Heater OFF" And stSecondaryRelay.Text = "Secondary Heater OFF" Then
                        picALLOFF.Visible = True
                        picHeatersALLON.Visible = False
                        picPrimaryHeaterON.Visible = False
                        picSecondaryHeaterON.Visible = False
                        picFansONSecondaryON.Visible = False
                    End If


                End If

            End If
            ' The handover happens whenever the count was reached, whichever branch ran.
            Timer4.Enabled = False
            Timer5.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Handles the OFF phase. It counts up to SecondaryDCOFF starting from whatever Timer4 left in
    ''' the shared counter: 0 after a heating phase, or SecondaryDC after the setpoint was met. When
    ''' the count is reached, it reverts to Timer4.
    ''' </summary>
    Private Sub Timer5_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer5.Tick
        Dim SecondaryDCOFF As Decimal = configmenu.SecondaryDCOFF.Value

        TimerCountSecondary = TimerCountSecondary + 1

        If TimerCountSecondary >= SecondaryDCOFF Then
            TimerCountSecondary = 0

            ' The two comparisons are joined by Or and together cover every case, so the body runs
            ' whenever the count is reached. Both CDbl conversions are still evaluated, and they
            ' throw on non-numeric text.
            If CDbl(lblSecondaryT.Text) = CDbl(AmbientC.Text) = False Or CDbl(lblSecondaryT.Text) = CDbl(AmbientC.Text) = True Then

                ' The click plays only if the heater was actually on.
                If stSecondaryRelay.Text = "Secondary Heater ON" Then
                    If configmenu.chkbxSound.Checked = True Then
                        AxWindowsMediaPlayer2.URL = ResourceFilePathPrefix + "qclick.wav"
                    End If
                End If

                ' The relay is switched off unconditionally. Since the secondary text then reads
                ' OFF, the checks for "Secondary Heater ON" below cannot match.
                NcdComponent1.ProXR.RelayBanks.TurnOffRelay(2)
                stSecondaryRelay.Text = "Secondary Heater OFF"

                If stRelay.Text = "Fans ON" And stPrimaryRelays.Text = "Primary Heater OFF" And stSecondaryRelay.Text = "Secondary Heater OFF" Then
                    picALLOFF.Visible = False
                    picHeatersALLON.Visible = False
                    picPrimaryHeaterON.Visible = False
                    picSecondaryHeaterON.Visible = False
                    picFansON.Visible = True
                    picFansONSecondaryON.Visible = False
                End If

                If stRelay.Text = "Fans ON" And stPrimaryRelays.Text = "Primary Heater OFF" And stSecondaryRelay.Text = "Secondary Heater ON" Then
                    picALLOFF.Visible = False
                    picFansONSecondaryON.Visible = True
                    picHeatersALLON.Visible = False
                    picPrimaryHeaterON.Visible = False
                    picSecondaryHeaterON.Visible = False
                    picFansON.Visible = False
                End If

                If stRelay.Text = "Fans OFF" And stPrimaryRelays.Text = "Primary Heater OFF" And stSecondaryRelay.Text = "Secondary Heater ON" Then
                    picALLOFF.Visible = False
                    picFansONSecondaryON.Visible = False
                    picHeatersALLON.Visible = False
                    picPrimaryHeaterON.Visible = False
                    picSecondaryHeaterON.Visible = True
                    picFansON.Visible = False
                End If

                If stRelay.Text = "Fans OFF" And stPrimaryRelays.Text = "Primary Heater ON" And stSecondaryRelay.Text = "Secondary Heater OFF" Then
                    picALLOFF.Visible = False
                    picFansONSecondaryON.Visible = False
                    picHeatersALLON.Visible = False
                    picPrimaryHeaterON.Visible = True
                    picSecondaryHeaterON.Visible = False
                    picFansON.Visible = False
                End If


                If stRelay.Text = "Fans OFF" And stPrimaryRelays.Text = "Primary Heater ON" And stSecondaryRelay.Text = "Secondary Heater ON" Then
                    picALLOFF.Visible = False
                    picHeatersALLON.Visible = True
                    picPrimaryHeaterON.Visible = False
                    picSecondaryHeaterON.Visible = False
                    picFansONSecondaryON.Visible = False
                End If

                If stRelay.Text = "Fans OFF" And stPrimaryRelays.Text = "Primary Heater OFF" And stSecondaryRelay.Text = "Secondary Heater OFF" Then
                    picALLOFF.Visible = True
                    picHeatersALLON.Visible = False
                    picPrimaryHeaterON.Visible = False
                    picSecondaryHeaterON.Visible = False
                    picFansONSecondaryON.Visible = False
                End If

            End If
            ' The counter was reset to 0 at the start of this branch, so the next ON phase counts
            ' the full SecondaryDC ticks.
            Timer4.Enabled = True
            Timer5.Enabled = False
        End If
    End Sub

    Private Sub AboutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutToolStripMenuItem.Click
        About.Show()
    End Sub
    ''' <summary>
    ''' Stops Timer1 through Timer3 and switches every relay off before the form is disposed. The
    ''' buttons are also returned to their OFF appearance. ExitThread then ends the message loop on
    ''' this thread.
    ''' </summary>
    Private Sub CloseToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CloseToolStripMenuItem.Click
        Timer1.Enabled = False
        Timer2.Enabled = False
        Timer3.Enabled = False
        NcdComponent1.ProXR.RelayBanks.TurnOffAllRelays()

        btnFansOFF.Enabled = False
        btnFansON.Enabled = False
        btnPrimaryHeaterOFF.Enabled = False
        btnPrimaryHeaterON.Enabled = False
        btnSecondaryHeaterOFF.Enabled = False
        btnSecondaryHeaterON.Enabled = False
        btnSecondaryHeaterON.Visible = False
        btnPrimaryHeaterON.Visible = False
        btnFansON.Visible = False
        btnFansOFF.Visible = True
        btnPrimaryHeaterOFF.Visible = True
        btnSecondaryHeaterOFF.Visible = True
        AmbientC.Visible = False
        AmbientC.Enabled = False

        Me.Dispose()
        Application.ExitThread()

    End Sub

    Private Sub ConfigurationSettingsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        configmenu.Show()
    End Sub


    ''' <summary>
    ''' Logs one line per tick. Setting Interval inside the handler means every tick after the first
    ''' comes 5000 ms later, whatever interval the timer started with.
    ''' </summary>
    Private Sub Timer6_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer6.Tick
        Timer6.Interval = 5000

        Dim AmbientCstring As String
        Dim CurrentStatus As String = stRelay.Text
        Dim CurrentPstatus As String = stPrimaryRelays.Text
        Dim CurrentSstatus As String = stSecondaryRelay.Text

        Dim PrimaryCstring As String
        Dim SecondaryCstring As String

        ' The time is read once, so the logged timestamp matches the status texts captured above.
        Dim ThisSecond As System.DateTime = Now

        PrimaryCstring = EmptyText
        SecondaryCstring = EmptyText

        If rbtnCelsius.Checked() = True Then

            ' Converts Kelvin to Celsius by subtracting 273.15. For example, a KA of 298.15 gives
            ' "25.0". This also refreshes the AmbientC display on every log tick. Celsius log
            ' values get the suffix " C", with a space.
            AmbientC.Text = String.Format("{0:F1}", (KA - 273.15))
            AmbientCstring = String.Format("{0:F1}", (KA - 273.15)) + " C"

            SecondaryCstring = String.Format("{0:F1}", (KS - 273.15)) + " C"

            PrimaryCstring = String.Format("{0:F1}", (KP - 273.15)) + " C"

        Else

            ' Fahrenheit is Celsius times 1.8 plus 32, so a KA of 298.15 gives "77.0". The log
            ' suffix here is "F", with no space.
            AmbientC.Text = String.Format("{0:F1}", ((KA - 273.15) * 1.8) + 32)
            AmbientCstring = String.Format("{0:F1}", ((KA - 273.15) * 1.8) + 32) + "F"

            PrimaryCstring = String.Format("{0:F1}", ((KP - 273.15) * 1.8) + 32) + "F"

            SecondaryCstring = String.Format("{0:F1}", ((KS - 273.15) * 1.8) + 32) + "F"


        End If


        Dim filepath As String = "C:\Users\Public\Documents\LORSAZA\Log.txt"

        ' Creates the folder on first use, since File.CreateText needs the folder to exist.
        If My.Computer.FileSystem.DirectoryExists("C:\Users\Public\Documents\LORSAZA") = False Then
            My.Computer.FileSystem.CreateDirectory("C:\Users\Public\Documents\LORSAZA")
        End If

        ' The first tick creates the file and later ticks append to it. Either way, each line
        ' holds the timestamp, the fan, primary and secondary status texts, then the ambient,
        ' primary and secondary temperatures.
        If Not File.Exists(filepath) Then
            Dim sw As StreamWriter = File.CreateText(filepath)

            sw.WriteLine(ThisSecond & "," & CurrentStatus & "," & CurrentPstatus & "," & CurrentSstatus & "," & AmbientCstring & "," & PrimaryCstring & "," & SecondaryCstring)
            sw.Flush()
            sw.Close()

        Else

            Dim sw As StreamWriter = File.AppendText(filepath)

            sw.WriteLine(ThisSecond & "," & CurrentStatus & "," & CurrentPstatus & "," & CurrentSstatus & "," & AmbientCstring & "," & PrimaryCstring & "," & SecondaryCstring)
            sw.Flush()
            sw.Close()

        End If

    End Sub

    Private Sub AlarmToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AlarmToolStripMenuItem.Click
        frmAlarm.Show()
    End Sub

    ''' <summary>
    ''' The two Aux handlers swap which button is visible, so only one of them shows at a time.
    ''' </summary>
    Private Sub btnAuxON_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAuxON.Click
        btnAuxON.Visible = False
        btnAuxON.Enabled = False
        btnAuxOFF.Visible = True
        NcdComponent1.ProXR.RelayBanks.TurnOffRelayInBank(3, 1)
    End Sub

    Private Sub btnAuxOFF_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAuxOFF.Click
        btnAuxON.Visible = True
        btnAuxON.Enabled = True
        btnAuxOFF.Visible = False
        NcdComponent1.ProXR.RelayBanks.TurnOnRelay(3)
    End Sub


    ''' <summary>
    ''' Update forces any pending repaint of the serial form before it is made visible.
    ''' </summary>
    Private Sub SerialToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SerialToolStripMenuItem.Click
        fmSerialPort.Update()
        fmSerialPort.Visible = True
    End Sub

    Private Sub ToolStripMenuItem1_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripMenuItem1.Click
        configmenu.Visible = True
    End Sub

    ''' <summary>
    ''' Runs when focus enters the OFF option. The warning appears only outside simulation, and only
    ''' while the connection label reads "Not Connected".
    ''' </summary>
    Private Sub rbtnOFF_Enter(sender As Object, e As System.EventArgs) Handles rbtnOFF.Enter
        If Sim = "No" Then
            If stConnection.Text = "Not Connected" Then
                MsgBox("Not connected to device.")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Redraws all six temperature displays in the selected unit. The three set-point labels are
    ''' ambient plus an offset. For example, a KA of 293.15 with a SecondaryT of 10 shows "30.0" in
    ''' Celsius or "86.0" in Fahrenheit. Keeping lblSecondaryT and SecondaryC in the same unit
    ''' matters, because Timer4 compares them directly.
    ''' </summary>
    Private Sub rbtnCelsius_CheckedChanged(sender As Object, e As EventArgs)

        If rbtnCelsius.Checked = True Then
            AmbientC.Text = String.Format("{0:F1}", (KA - 273.15))
        Else
            AmbientC.Text = String.Format("{0:F1}", ((KA - 273.15) * 1.8) + 32)
        End If

        If rbtnCelsius.Checked() = True Then
            PrimaryC.Text = String.Format("{0:F1}", (KP - 273.15))
        Else
            PrimaryC.Text = String.Format("{0:F1}", ((KP - 273.15) * 1.8) + 32)
        End If

        If rbtnCelsius.Checked() = True Then
            SecondaryC.Text = String.Format("{0:F1}", (KS - 273.15))
        Else
            SecondaryC.Text = String.Format("{0:F1}", ((KS - 273.15) * 1.8) + 32)
        End If

        If rbtnCelsius.Checked() = True Then
            lblFansT.Text = String.Format("{0:F1}", (KA + FansT - 273.15))
        Else
            lblFansT.Text = String.Format("{0:F1}", (((KA + FansT - 273.15) * 1.8) + 32))
        End If

        If rbtnCelsius.Checked() = True Then
            lblPrimaryT.Text = String.Format("{0:F}", (KA + PrimaryT - 273.15))
        Else
            lblPrimaryT.Text = String.Format("{0:F1}", (((KA + PrimaryT - 273.15) * 1.8) + 32))
        End If

        If rbtnCelsius.Checked() = True Then
            lblSecondaryT.Text = String.Format("{0:F1}", (KA + SecondaryT - 273.15))
        Else
            lblSecondaryT.Text = String.Format("{0:F1}", (((KA + SecondaryT - 273.15) * 1.8) + 32))

        End If
    End Sub

    ''' <summary>
    ''' Does the same refresh as the Celsius handler. When the two radio buttons share a group,
    ''' switching units changes the checked state of this button as well, so this handler runs on
    ''' every switch.
    ''' </summary>
    Private Sub rbtnFahrenheit_CheckedChanged(sender As Object, e As System.EventArgs) Handles rbtnFahrenheit.CheckedChanged
        If rbtnCelsius.Checked = True Then
            AmbientC.Text = String.Format("{0:F1}", (KA - 273.15))
        Else
            AmbientC.Text = String.Format("{0:F1}", ((KA - 273.15) * 1.8) + 32)
        End If

        If rbtnCelsius.Checked() = True Then
            PrimaryC.Text = String.Format("{0:F1}", (KP - 273.15))
        Else
            PrimaryC.Text = String.Format("{0:F1}", ((KP - 273.15) * 1.8) + 32)
        End If

        If rbtnCelsius.Checked() = True Then
            SecondaryC.Text = String.Format("{0:F1}", (KS - 273.15))
        Else
            SecondaryC.Text = String.Format("{0:F1}", ((KS - 273.15) * 1.8) + 32)
        End If

        If rbtnCelsius.Checked() = True Then
            lblFansT.Text = String.Format("{0:F1}", (KA + FansT - 273.15))
        Else
            lblFansT.Text = String.Format("{0:F1}", (((KA + FansT - 273.15) * 1.8) + 32))
        End If

        If rbtnCelsius.Checked() = True Then
            lblPrimaryT.Text = String.Format("{0:F1}", (KA + PrimaryT - 273.15))
        Else
            lblPrimaryT.Text = String.Format("{0:F1}", (((KA + PrimaryT - 273.15) * 1.8) + 32))
        End If

        If rbtnCelsius.Checked() = True Then
            lblSecondaryT.Text = String.Format("{0:F1}", (KA + SecondaryT - 273.15))
        Else
            lblSecondaryT.Text = String.Format("{0:F1}", (((KA + SecondaryT - 273.15) * 1.8) + 32))
        End If
    End Sub


    Private Sub TemperatureChartToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles TemperatureChartToolStripMenuItem.Click
        configmenu.Visible = True
        configmenu.Visible = False

        ' The chart is shown and its timer started only while automatic control is on. Otherwise
        ' the chart timer is stopped and the chart's visibility is left as it was.
        If stUpdate.Text = "Auto Control ON" Then
            Chart.Visible = True
            Chart.Timer1.Enabled = True
        Else
            Chart.Timer1.Enabled = False
        End If
    End Sub

    Private Sub HelpToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles HelpToolStripMenuItem1.Click
        ' Opens the PDF with whatever program the system associates with that file type.
        System.Diagnostics.Process.Start(ResourceFilePathPrefix + "Help.pdf")
    End Sub

    ''' <summary>
    ''' In simulation mode, each tick flips lblStar. The same state is copied to the chart's
    ''' lblStar, so the two blink in step. Outside simulation, both are left as they are.
    ''' </summary>
    Private Sub Timer7_Tick(sender As Object, e As EventArgs) Handles Timer7.Tick
        If configmenu.ChkbxSimMode.Checked Then


            If lblStar.Visible Then
                lblStar.Visible = False
                Chart.lblStar.Visible = False
            Else
                If lblStar.Visible = False Then
                    lblStar.Visible = True
                    Chart.lblStar.Visible = True
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' MiniTCS opens only in Auto mode. This form is then hidden rather than closed, so its timers
    ''' keep running behind MiniTCS.
    ''' </summary>
    Private Sub MiniTCSToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MiniTCSToolStripMenuItem.Click

        If rbtnAuto.Checked = False Then
            MsgBox("Auto Mode must be selected before MiniTCS can be displayed.", MsgBoxStyle.Exclamation)
        Else
            MsgBox("To return to the Main TCS window, left mouse-click anywhere on the MiniTCS window.", MsgBoxStyle.Exclamation)
            Me.Visible = False
            MiniTCS.Visible = True
        End If

    End Sub

    Private Sub LoggingChartToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles LoggingChartToolStripMenuItem.Click
        LoggingChart.Visible = True
    End Sub

    Public Delegate Sub SetTextCallback(ByVal text As String)
End Class
