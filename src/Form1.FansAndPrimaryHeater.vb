' Runs a repeating two-phase control cycle for relay 0 and relay 1 on the ProXR relay bank, with
' Timer2 and Timer3 taking turns. Timer2 decides on each tick whether relay 0 should be on by
' comparing PrimaryC with lblFansT. On every PrimaryDC-th tick it also decides relay 1 from
' lblPrimaryT and PrimaryC, then stops itself and starts Timer3. Timer3 waits PrimaryDCOFF ticks,
' switches relay 1 off if stPrimaryRelays still shows it on, and restarts Timer2. The texts of
' stRelay, stPrimaryRelays and stSecondaryRelay hold the relay state that every decision reads,
' and each relay call is followed by updating them and then showing one of six picture boxes for
' the resulting combination, with clicks and a looping fan sound when chkbxSound is checked.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form



    ''' <summary>
    ''' Fan control runs on each tick while Timer2 is running, but the primary heater decision runs
    ''' only once per PrimaryDC ticks, after which Timer2 hands over to Timer3. Fan control is
    ''' therefore paused for the whole Timer3 phase. For example, with PrimaryDC = 5, ticks one to
    ''' four only adjust the fans, and tick five also switches relay 1 and starts Timer3.
    ''' </summary>
    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        'checkbox
        If configmenu.ckboxDisableFans.Checked = False Then


            ' CDbl throws on an empty string, so when either reading is still blank both are reset
            ' to "0". That makes the comparison below false, and control falls through to the
            ' fans-off check.
            If lblFansT.Text = "" Or PrimaryC.Text = "" Then
                lblFansT.Text = "0"
                PrimaryC.Text = "0"
            End If

            ' Fans are needed when PrimaryC exceeds the threshold in lblFansT. For example,
            ' PrimaryC 31.5 against lblFansT 30 turns relay 0 on, while 30 against 30 goes to the
            ' off check instead.
            If CDbl(PrimaryC.Text) > CDbl(lblFansT.Text) Then
                ' stRelay still holds the previous state here, so the click and the looping fan
                ' sound start only on the change to on and are not restarted on later ticks with
                ' the fans already running.
                If stRelay.Text <> "Fans ON" AndAlso configmenu.chkbxSound.Checked = True Then
                    AxWindowsMediaPlayer2.URL = ResourceFilePathPrefix & "qclick.wav"
                    AxWindowsMediaPlayer1.settings.setMode("loop", True)
                    AxWindowsMediaPlayer1.URL = ResourceFilePathPrefix & "fan.wav"
                End If
                ' Relay 1 is switched off as relay 0 turns on, and stPrimaryRelays is updated to
                ' match, so the primary heater is not left running while the fans run.
                NcdComponent1.ProXR.RelayBanks.TurnOnRelay(0)
                NcdComponent1.ProXR.RelayBanks.TurnOffRelay(1)
                stRelay.Text = "Fans ON"

                stPrimaryRelays.Text = "Primary Heater OFF"

                stRelay.Visible = True

                ' stRelay was just set to "Fans ON", so the picture shown here depends only on
                ' stSecondaryRelay: picFansONSecondaryON when the secondary heater is on,
                ' picFansON when it is off.
                If stRelay.Text = "Fans ON" And stSecondaryRelay.Text = "Secondary Heater ON" Then

                    picALLOFF.Visible = False
                    picHeatersALLON.Visible = False
                    picPrimaryHeaterON.Visible = False
                    picSecondaryHeaterON.Visible = False
                    picFansON.Visible = False
                    picFansONSecondaryON.Visible = True

                End If
                If stRelay.Text = "Fans OFF" And stPrimaryRelays.Text = "Primary Heater ON" Then
                    picALLOFF.Visible = False
                    picHeatersALLON.Visible = False
                    picPrimaryHeaterON.Visible = True
                    picSecondaryHeaterON.Visible = False
                    picFansON.Visible = False
                    picFansONSecondaryON.Visible = False

                End If
                If stRelay.Text = "Fans ON" And stSecondaryRelay.Text = "Secondary Heater OFF" Then
                    picALLOFF.Visible = False
                    picFansONSecondaryON.Visible = False
                    picHeatersALLON.Visible = False
                    picPrimaryHeaterON.Visible = False
                    picSecondaryHeaterON.Visible = False
                    picFansON.Visible = True
                End If


            Else

                ' Relay 0 goes off only when KP is at or below FansT plus KA. For example, with
                ' FansT 30 and KA 2, KP 32 turns the fans off while KP 32.5 leaves them as they
                ' were, so fans that are already on stay on.
                If KP <= FansT + KA Then
                    ' The click plays only on a change from on to off, judged by the previous
                    ' stRelay text.
                    If stRelay.Text <> "Fans OFF" AndAlso configmenu.chkbxSound.Checked = True Then
                        AxWindowsMediaPlayer2.URL = ResourceFilePathPrefix & "qclick.wav"
                        AxWindowsMediaPlayer1.Ctlcontrols.stop()
                    End If
                    ' The fan sound is stopped whether or not sound is enabled, so a loop started
                    ' earlier does not keep playing after sound was switched off.
                    AxWindowsMediaPlayer1.Ctlcontrols.stop()

                    NcdComponent1.ProXR.RelayBanks.TurnOffRelay(0)
                    stRelay.Text = "Fans OFF"
                End If

                ' With the fans off, the picture is chosen from the heater labels. Combinations
                ' not matched below, such as primary on with secondary off or fans still on, leave
                ' the current pictures as they are.
                If stPrimaryRelays.Text = "Primary Heater OFF" And stRelay.Text = "Fans OFF" And stSecondaryRelay.Text = "Secondary Heater OFF" Then

                    picALLOFF.Visible = True
                    picFansONSecondaryON.Visible = False
                    picHeatersALLON.Visible = False
                    picPrimaryHeaterON.Visible = False
                    picSecondaryHeaterON.Visible = False
                    picFansON.Visible = False
                End If
                If stRelay.Text = "Fans OFF" And stSecondaryRelay.Text = "Secondary Heater ON" And stPrimaryRelays.Text = "Primary Heater ON" Then
                    picALLOFF.Visible = False
                    picFansONSecondaryON.Visible = False
                    picHeatersALLON.Visible = True
                    picPrimaryHeaterON.Visible = False
                    picSecondaryHeaterON.Visible = False

                End If
                If stRelay.Text = "Fans OFF" And stSecondaryRelay.Text = "Secondary Heater ON" And stPrimaryRelays.Text = "Primary Heater OFF" Then

                    picALLOFF.Visible = False
                    picFansONSecondaryON.Visible = False
                    picHeatersALLON.Visible = False

                    picPrimaryHeaterON.Visible = False
                    picSecondaryHeaterON.Visible = True
                    picFansON.Visible = False
                End If
            End If


        Else

            If configmenu.ckboxDisableFans.Checked = False AndAlso configmenu.chkbxSound.Checked = True Then

                AxWindowsMediaPlayer2.URL = ResourceFilePathPrefix & "qclick.wav"
                AxWindowsMediaPlayer1.Ctlcontrols.stop()

            End If
            ' With fans disabled in the config menu, relay 0 is forced off and stRelay is set to
            ' match on each tick, so the heater logic below sees the fans as off.
            NcdComponent1.ProXR.RelayBanks.TurnOffRelay(0)
            stRelay.Text = "Fans OFF"

        End If

        ' The duty count is read from the config menu on each tick, so a changed setting takes
        ' effect during the current phase.
        Dim PrimaryCTimerCount As Decimal = configmenu.PrimaryDC.Value
        TimerCountPrimary += 1
        ' Using >= means lowering PrimaryDC below the current count ends the phase on the next
        ' tick. For example, a count of 7 with PrimaryDC lowered to 5 becomes 8 and fires at once,
        ' instead of counting on past the setting.
        If TimerCountPrimary >= PrimaryCTimerCount Then
            TimerCountPrimary = 0

            ' When the primary heater is disabled, no relay 1 decision is made, but the handover
            ' to Timer3 below still happens, so the two phases keep alternating.
            If configmenu.ckboxDisablePrimaryHeater.Checked = False Then

                ' The heater is switched on when lblPrimaryT is above PrimaryC and the fans are
                ' not on; for example, lblPrimaryT 25 against PrimaryC 22 switches relay 1 on.
                ' With the fans on, this tick makes no heater change, since relay 1 was already
                ' switched off together with the fans.
                If CDbl(lblPrimaryT.Text) > CDbl(PrimaryC.Text) And stRelay.Text <> "Fans ON" Then




                    If configmenu.chkbxSound.Checked = True Then
                        AxWindowsMediaPlayer2.URL = ResourceFilePathPrefix & "qclick.wav"
                        AxWindowsMediaPlayer1.Ctlcontrols.stop()
                    End If
                    ' Relay 0 is switched off before relay 1 is switched on, so this path does not
                    ' energise the fans and the primary heater together, and stRelay is then set
                    ' to "Fans OFF" to record that.
                    NcdComponent1.ProXR.RelayBanks.TurnOffRelay(0)
                    NcdComponent1.ProXR.RelayBanks.TurnOnRelay(1)

                    stPrimaryRelays.Text = "Primary Heater ON"

                    stRelay.Text = "Fans OFF"
                    If stRelay.Text = "Fans OFF" And stPrimaryRelays.Text = "Primary Heater ON" And stSecondaryRelay.Text = "Secondary Heater OFF" Then
                        picALLOFF.Visible = False
                        picFansONSecondaryON.Visible = False
                        picHeatersALLON.Visible = False
                        picPrimaryHeaterON.Visible = True
                        picSecondaryHeaterON.Visible = False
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


                    ' Because stPrimaryRelays was just set to on, stSecondaryRelay alone decides
                    ' between picHeatersALLON and picPrimaryHeaterON.
                    If stPrimaryRelays.Text = "Primary Heater ON" And stSecondaryRelay.Text = "Secondary Heater ON" Then
                        picHeatersALLON.Visible = True
                        picALLOFF.Visible = False
                        picFansONSecondaryON.Visible = False
                        picPrimaryHeaterON.Visible = False
                        picSecondaryHeaterON.Visible = False
                        picFansON.Visible = False
                    End If
                    If stPrimaryRelays.Text = "Primary Heater ON" And stSecondaryRelay.Text = "Secondary Heater OFF" Then
                        picALLOFF.Visible = False
                        picFansONSecondaryON.Visible = False
                        picHeatersALLON.Visible = False
                        picPrimaryHeaterON.Visible = True
                        picSecondaryHeaterON.Visible = False
                        picFansON.Visible = False
                    End If

                    If stPrimaryRelays.Text = "Primary Heater OFF" And stRelay.Text = "Fans OFF" And stSecondaryRelay.Text = "Secondary Heater ON" Then
                        picALLOFF.Visible = False
                        picFansONSecondaryON.Visible = False
                        picHeatersALLON.Visible = False
                        picPrimaryHeaterON.Visible = False
                        picSecondaryHeaterON.Visible = True
                        picFansON.Visible = False

                    End If
                    If stPrimaryRelays.Text = "Primary Heater OFF" And stRelay.Text = "Fans OFF" And stSecondaryRelay.Text = "Secondary Heater OFF" Then
                        picALLOFF.Visible = True
                        picFansONSecondaryON.Visible = False
                        picHeatersALLON.Visible = False
                        picPrimaryHeaterON.Visible = False
                        picSecondaryHeaterON.Visible = False
                        picFansON.Visible = False

                    End If


                End If

                ' This runs only when the heater-on block above did not, because its temperature
                ' test is the opposite one and that block leaves the fans off. It sends relay 1
                ' off when lblPrimaryT is at or below PrimaryC and the fans are off, even if relay
                ' 1 is already off.
                If CDbl(lblPrimaryT.Text) <= CDbl(PrimaryC.Text) And stRelay.Text = "Fans OFF" Then

                    NcdComponent1.ProXR.RelayBanks.TurnOffRelay(1)

                    ' The click plays only when stPrimaryRelays still shows the heater as on, so a
                    ' heater that stays off does not click on every cycle.
                    If CDbl(lblPrimaryT.Text) <= CDbl(PrimaryC.Text) And stPrimaryRelays.Text <> "Primary Heater OFF" Then
                        If configmenu.chkbxSound.Checked = True Then
                            AxWindowsMediaPlayer2.URL = ResourceFilePathPrefix & "qclick.wav"
                            AxWindowsMediaPlayer1.Ctlcontrols.stop()

                        End If
                    End If
                    ' With the heater now recorded as off and the fans off, the picture follows
                    ' stSecondaryRelay: picSecondaryHeaterON or picALLOFF.
                    stPrimaryRelays.Text = "Primary Heater OFF"
                    If stRelay.Text = "Fans OFF" And stPrimaryRelays.Text = "Primary Heater ON" And stSecondaryRelay.Text = "Secondary Heater OFF" Then
                        picALLOFF.Visible = False
                        picFansONSecondaryON.Visible = False
                        picHeatersALLON.Visible = False
                        picPrimaryHeaterON.Visible = True
                        picSecondaryHeaterON.Visible = False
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


                    If stPrimaryRelays.Text = "Primary Heater ON" And stSecondaryRelay.Text = "Secondary Heater ON" Then
                        picHeatersALLON.Visible = True
                        picALLOFF.Visible = False
                        picFansONSecondaryON.Visible = False
                        picPrimaryHeaterON.Visible = False
                        picSecondaryHeaterON.Visible = False
                        picFansON.Visible = False
                    End If
                    If stPrimaryRelays.Text = "Primary Heater ON" And stSecondaryRelay.Text = "Secondary Heater OFF" Then
                        picALLOFF.Visible = False
                        picFansONSecondaryON.Visible = False
                        picHeatersALLON.Visible = False
                        picPrimaryHeaterON.Visible = True
                        picSecondaryHeaterON.Visible = False
                        picFansON.Visible = False
                    End If

                    If stPrimaryRelays.Text = "Primary Heater OFF" And stRelay.Text = "Fans OFF" And stSecondaryRelay.Text = "Secondary Heater ON" Then
                        picALLOFF.Visible = False
                        picFansONSecondaryON.Visible = False
                        picHeatersALLON.Visible = False
                        picPrimaryHeaterON.Visible = False
                        picSecondaryHeaterON.Visible = True
                        picFansON.Visible = False

                    End If
                    If stPrimaryRelays.Text = "Primary Heater OFF" And stRelay.Text = "Fans OFF" And stSecondaryRelay.Text = "Secondary Heater OFF" Then
                        picALLOFF.Visible = True
                        picFansONSecondaryON.Visible = False
                        picHeatersALLON.Visible = False
                        picPrimaryHeaterON.Visible = False
                        picSecondaryHeaterON.Visible = False
                        picFansON.Visible = False


                    End If


                    ' An exception from the media player calls inside this Try shows the board
                    ' connection warning and hides lblStar, and the tick then continues to the
                    ' handover below.
                    Try
                        If KA + PrimaryT <= KP And stRelay.Text <> "Fans OFF" Then
                            If configmenu.chkbxSound.Checked = True Then
                                AxWindowsMediaPlayer1.Ctlcontrols.stop()
                                AxWindowsMediaPlayer2.URL = ResourceFilePathPrefix & "qclick.wav"
                            End If
                        End If
                    Catch
                        MsgBox("Board not connected. Check USB and power cable, and connection to Com Port.", MsgBoxStyle.Exclamation)
                        lblStar.Visible = False

                    End Try


                End If

            End If
            ' Timer3 is started before Timer2 is stopped, handing control to the off phase. The
            ' fan logic above stays paused until Timer3 restarts Timer2.
            Timer3.Start()
            Timer2.Stop()

        End If
    End Sub

    ''' <summary>
    ''' Counts the off phase. On every PrimaryDCOFF-th tick it switches off a primary heater that is
    ''' still on, then passes control back to Timer2.
    ''' </summary>
    Private Sub Timer3_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer3.Tick
        ' This uses the same >= counting as Timer2, so lowering PrimaryDCOFF partway through the
        ' phase ends it on the next tick.
        Dim PrimaryCTimerCountOFF As Decimal = configmenu.PrimaryDCOFF.Value
        TimerCountPrimaryOFF += 1
        If TimerCountPrimaryOFF >= PrimaryCTimerCountOFF Then
            TimerCountPrimaryOFF = 0
            ' With the fans on, only the fans-on case below can match: picFansON is shown when
            ' both heaters are recorded off, and any other combination leaves the pictures
            ' unchanged.
            If CDbl(AmbientC.Text) > CDbl(PrimaryC.Text) And stRelay.Text = "Fans ON" Then


                If stRelay.Text = "Fans OFF" And stSecondaryRelay.Text = "Secondary Heater ON" Then
                    picALLOFF.Visible = False
                    picFansONSecondaryON.Visible = False
                    picHeatersALLON.Visible = False
                    picPrimaryHeaterON.Visible = False
                    picSecondaryHeaterON.Visible = True
                    picFansON.Visible = False
                    picFansONSecondaryON.Visible = False
                End If
                If stRelay.Text = "Fans OFF" And stSecondaryRelay.Text = "Secondary Heater OFF" And stPrimaryRelays.Text = "Primary Heater OFF" Then
                    picALLOFF.Visible = True
                    picFansONSecondaryON.Visible = False
                    picHeatersALLON.Visible = False
                    picPrimaryHeaterON.Visible = False
                    picSecondaryHeaterON.Visible = False
                    picFansON.Visible = False
                    picFansONSecondaryON.Visible = False
                End If
                If stRelay.Text = "Fans ON" And stSecondaryRelay.Text = "Secondary Heater OFF" And stPrimaryRelays.Text = "Primary Heater OFF" Then
                    picALLOFF.Visible = False
                    picFansONSecondaryON.Visible = False
                    picHeatersALLON.Visible = False
                    picPrimaryHeaterON.Visible = False
                    picSecondaryHeaterON.Visible = False
                    picFansON.Visible = True
                    picFansONSecondaryON.Visible = False
                End If


            End If
            ' A primary heater switched on at the end of the Timer2 phase stays on through the
            ' Timer3 phase and is switched off here. For example, with PrimaryDCOFF = 4, relay 1
            ' stays on for four Timer3 ticks, whether or not the target has been reached.
            If stPrimaryRelays.Text = "Primary Heater ON" Then

                ' As in Timer2, an exception from the media player calls shows the connection
                ' warning and hides lblStar, and relay 1 is still switched off afterwards.
                Try
                    If configmenu.chkbxSound.Checked = True Then
                        AxWindowsMediaPlayer1.Ctlcontrols.stop()
                        AxWindowsMediaPlayer2.URL = ResourceFilePathPrefix & "qclick.wav"
                    End If
                Catch
                    MsgBox("Board not connected. Check USB and power cable, and connection to Com Port.", MsgBoxStyle.Exclamation)
                    lblStar.Visible = False

                End Try


                ' Relay 1 and its label are switched off together. The picture then follows the
                ' fans and secondary heater labels.
                NcdComponent1.ProXR.RelayBanks.TurnOffRelay(1)
                stPrimaryRelays.Text = "Primary Heater OFF"
                If stPrimaryRelays.Text = "Primary Heater OFF" And stSecondaryRelay.Text = "Secondary Heater ON" And stRelay.Text = "Fans OFF" Then
                    picALLOFF.Visible = False
                    picFansONSecondaryON.Visible = False
                    picHeatersALLON.Visible = False
                    picPrimaryHeaterON.Visible = False
                    picSecondaryHeaterON.Visible = True
                    picFansON.Visible = False
                    picFansONSecondaryON.Visible = False
                End If
                If stPrimaryRelays.Text = "Primary Heater OFF" And stSecondaryRelay.Text = "Secondary Heater OFF" And stRelay.Text = "Fans ON" Then
                    picALLOFF.Visible = False
                    picFansONSecondaryON.Visible = False
                    picHeatersALLON.Visible = False
                    picPrimaryHeaterON.Visible = False
                    picSecondaryHeaterON.Visible = False
                    picFansON.Visible = True
                    picFansONSecondaryON.Visible = False
                End If
                If stPrimaryRelays.Text = "Primary Heater OFF" And stSecondaryRelay.Text = "Secondary Heater OFF" And stRelay.Text = "Fans OFF" Then
                    picALLOFF.Visible = True
                    picFansONSecondaryON.Visible = False
                    picHeatersALLON.Visible = False
                    picPrimaryHeaterON.Visible = False
                    picSecondaryHeaterON.Visible = False
                    picFansON.Visible = False
                    picFansONSecondaryON.Visible = False
                End If

            End If
            ' Control returns to Timer2, so one full cycle is PrimaryDC Timer2 ticks followed by
            ' PrimaryDCOFF Timer3 ticks. For example, settings of 5 and 4 give a relay 1 decision
            ' on every ninth timer tick, because both counters restart from zero.
            Timer2.Start()
            Timer3.Stop()
        End If
    End Sub

End Class
