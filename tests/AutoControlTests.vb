Imports WindowsApplication1.My

''' <summary>
''' Drives Form1's automatic mode by invoking its timer handlers directly through Tick, then checks
''' three things: the relay and sound lines in the captured console output, the shown texts, and
''' which timers are enabled. NCD_AD8 holds three comma-separated board readings, in the order
''' ambient, primary mirror, secondary mirror, as the sensor-fault theory shows. Changing that
''' variable mid-test feeds the later Timer1 ticks. Timer1 refreshes the temperatures, Timer2 and
''' Timer3 run the fans and the primary heater cycle, and Timer4 and Timer5 run the secondary
''' heater's two phases. Each test begins with StartProgram, which resets the forms, the settings
''' and the captured output.
''' </summary>
Public Class AutoControlTests

    ''' <summary>
    ''' Returns the three shown temperatures (ambient, primary, secondary) followed by the three
    ''' targets (fans, primary heater, secondary heater).
    ''' </summary>
    Private Shared Function Shown() As String()
        Return {Form1.AmbientC.Text, Form1.PrimaryC.Text, Form1.SecondaryC.Text, Form1.lblFansT.Text, Form1.lblPrimaryT.Text, Form1.lblSecondaryT.Text}
    End Function

    ''' <summary>
    ''' TakeOutput clears the buffer, so a call consumes every line written so far, not only the
    ''' relay ones.
    ''' </summary>
    Private Shared Function Relays() As String()
        Return TakeOutput().Where(Function(l) l.StartsWith("relay")).ToArray()
    End Function

    <Fact>
    Public Sub AutoShowsTemperaturesAndTargets()
        StartProgram()
        Form1.rbtnAuto.PerformClick()
        Tick("Timer1_Tick")
        Assert.Equal("Auto Control ON", Form1.stUpdate.Text)
        Assert.Equal({"25.1", "28.1", "23.4", "28.1", "27.1", "27.1"}, Shown())
        Assert.Equal(Drawing.Color.CornflowerBlue, Form1.SecondaryC.ForeColor)
        Assert.True(Form1.lblFansT.Visible)
    End Sub

    <Fact>
    Public Sub TemperatureIsTheWeightedWindowOfMediansPlusTheOffset()
        ' Ambient shows 26.6 here against 25.1 with the default settings, a difference of 1.5
        ' matching T1.
        StartProgram(settings:=Sub(s) s.T1 = 1.5D)
        Form1.rbtnAuto.PerformClick()
        Tick("Timer1_Tick")
        Assert.Equal("26.6", Form1.AmbientC.Text)
        Environment.SetEnvironmentVariable("NCD_AD8", "400,480,530")
        ' The first tick after the readings change still shows 26.6 and only the second shows
        ' 27.8, so a new reading reaches the display one tick late.
        Tick("Timer1_Tick")
        Assert.Equal("26.6", Form1.AmbientC.Text)
        Tick("Timer1_Tick")
        Assert.Equal("27.8", Form1.AmbientC.Text)
    End Sub

    <Theory>
    <InlineData("0,480,530", "Your ambient sensor")>
    <InlineData("512,1023,530", "Your Primary Mirror sensor")>
    <InlineData("512,480,0", "Your Secondary Mirror sensor")>
    Public Sub SensorFaultStopsEverythingAndNamesTheSensor(ByVal readings As String, ByVal named As String)
        ' Each case sets one reading to 0 or 1023 and keeps the other two at their defaults, and
        ' exactly one message names the failed sensor.
        StartProgram(readings)
        Form1.rbtnAuto.PerformClick()
        Tick("Timer1_Tick")
        Assert.StartsWith(named, Messages.Single())
        ' A fault drops the program to OFF, stops Timer1 to Timer5 and hides PrimaryC.
        Assert.True(Form1.rbtnOFF.Checked)
        Assert.DoesNotContain({Form1.Timer1, Form1.Timer2, Form1.Timer3, Form1.Timer4, Form1.Timer5}, Function(t) t.Enabled)
        Assert.False(Form1.PrimaryC.Visible)
    End Sub

    <Fact>
    Public Sub FahrenheitShowsEveryTemperatureAndTargetInFahrenheit()
        StartProgram()
        Form1.rbtnAuto.PerformClick()
        Tick("Timer1_Tick")
        ' Switching units converts what is shown at once, without a tick.
        Form1.rbtnFahrenheit.PerformClick()
        Assert.Equal({"77.3", "82.6", "74.0", "82.7", "80.9", "80.9"}, Shown())
        ' The next tick recomputes the targets in Fahrenheit, and they come out lower than the
        ' converted ones: 80.3 against 82.7 for the fans.
        Tick("Timer1_Tick")
        Assert.Equal({"77.3", "82.6", "74.0", "80.3", "79.3", "79.3"}, Shown())
    End Sub

    <Fact>
    Public Sub FansRunWithTheirLoopingSoundWhileThePrimaryIsAboveTheFansTarget()
        ' A primary reading of 440 shows 31.9 C (see LoggingTests), which is above the 28.1 fans
        ' target.
        StartProgram("512,440,530")
        Form1.rbtnAuto.PerformClick()
        Tick("Timer1_Tick")
        TakeOutput()
        Tick("Timer2_Tick")
        ' Fan sound lines are filtered out because their place among the other lines is not
        ' asserted.
        Assert.Equal({"play qclick.wav", "relay 0 on", "relay 1 off"}, TakeOutput().Where(Function(l) Not l.StartsWith("play fan")).Take(3))
        Assert.Equal("Fans ON", Form1.stRelay.Text)
        Assert.True(Form1.picFansON.Visible)
        ' A second tick with the fans already on plays nothing, so the looping sound is started
        ' once, not on every tick.
        Tick("Timer2_Tick")
        Assert.DoesNotContain(TakeOutput(), Function(l) l.StartsWith("play"))
        Environment.SetEnvironmentVariable("NCD_AD8", "512,512,530")
        ' Six ticks let the shown primary temperature follow the new reading through the smoothing
        ' window before Timer2 checks it again.
        Tick("Timer1_Tick", 6)
        TakeOutput()
        Tick("Timer2_Tick")
        Assert.Equal({"play qclick.wav", "stop", "stop", "relay 0 off"}, TakeOutput())
    End Sub

    <Fact>
    Public Sub PrimaryHeaterComesOnBelowItsTargetAtTheEndOfItsCycle()
        ' A primary reading of 530 is below the heater target, yet with the default settings four
        ' Timer2 ticks send nothing while the cycle runs.
        StartProgram("512,530,530")
        Form1.rbtnAuto.PerformClick()
        Tick("Timer1_Tick")
        TakeOutput()
        Tick("Timer2_Tick", 4)
        Assert.DoesNotContain("relay 1 on", Relays())
        Assert.False(Form1.Timer3.Enabled)
        ' The fifth Timer2 tick switches the heater on and hands control from Timer2 to Timer3.
        Tick("Timer2_Tick")
        Assert.Equal("relay 1 on", Relays().Last())
        Assert.True(Form1.Timer3.Enabled)
        Assert.False(Form1.Timer2.Enabled)
        ' Five Timer3 ticks end the on cycle; Relays only sees lines written since the last call,
        ' so relay 1 off is the only relay line.
        Tick("Timer3_Tick", 5)
        Assert.Equal({"relay 1 off"}, Relays())
        Assert.True(Form1.Timer2.Enabled)
        Assert.False(Form1.Timer3.Enabled)
    End Sub

    <Fact>
    Public Sub PrimaryHeaterThatReachedItsTargetGoesOffAtTheEndOfItsOnCycle()
        StartProgram("512,530,530")
        Form1.rbtnAuto.PerformClick()
        Tick("Timer1_Tick")
        ' Five Timer2 ticks switch the heater on as in the previous test; then a primary reading
        ' of 480 and six Timer1 ticks bring the shown temperature up to its target.
        Tick("Timer2_Tick", 5)
        Environment.SetEnvironmentVariable("NCD_AD8", "512,480,530")
        Tick("Timer1_Tick", 6)
        TakeOutput()
        Tick("Timer3_Tick", 5)
        Assert.Equal({"stop", "play qclick.wav", "relay 1 off"}, TakeOutput())
        Assert.Equal("Primary Heater OFF", Form1.stPrimaryRelays.Text)
    End Sub

    <Fact>
    Public Sub DisablingTheRunningFansStopsTheirSound()
        StartProgram("512,440,530")
        Form1.rbtnAuto.PerformClick()
        Tick("Timer1_Tick")
        Tick("Timer2_Tick")
        Assert.Contains("play fan.wav", TakeOutput())
        ' Checking the disable box while the fans run sends stop at once, without a tick.
        MyProject.Forms.configmenu.ckboxDisableFans.Checked = True
        Assert.Contains("stop", TakeOutput())
    End Sub

    <Fact>
    Public Sub SecondaryHeaterRunsItsOnAndOffCycles()
        ' Here three Timer4 ticks pass before relay 2 goes on, and two Timer5 ticks before it goes
        ' off, matching SecondaryDC and SecondaryDCON.
        StartProgram("512,480,530", Sub(s)
                                        s.SecondaryDC = 3
                                        s.SecondaryDCON = 2
                                    End Sub)
        Form1.rbtnAuto.PerformClick()
        Tick("Timer1_Tick")
        TakeOutput()
        Tick("Timer4_Tick", 2)
        Assert.Empty(Relays())
        Tick("Timer4_Tick")
        Assert.Equal({"relay 2 on"}, Relays())
        Assert.True(Form1.Timer5.Enabled)
        Tick("Timer5_Tick")
        Assert.Empty(Relays())
        ' Ending the on phase switches relay 2 off and re-enables Timer4.
        Tick("Timer5_Tick")
        Assert.Equal({"relay 2 off"}, Relays())
        Assert.True(Form1.Timer4.Enabled)
    End Sub

    <Fact>
    Public Sub SecondaryHeaterAboveItsTargetShortensTheOffPhase()
        ' With a secondary reading of 440, two Timer4 ticks (SecondaryDC 2) send relay 2 off
        ' instead of on.
        StartProgram("512,480,440", Sub(s)
                                        s.SecondaryDC = 2
                                        s.SecondaryDCON = 3
                                    End Sub)
        Form1.rbtnAuto.PerformClick()
        Tick("Timer1_Tick")
        TakeOutput()
        Tick("Timer4_Tick", 2)
        Assert.Equal({"relay 2 off"}, Relays())
        ' A single Timer5 tick, fewer than SecondaryDCON's 3, already re-enables Timer4.
        Tick("Timer5_Tick")
        Assert.True(Form1.Timer4.Enabled)
    End Sub

    <Theory>
    <InlineData(0, "512,440,530", "Timer2_Tick", 1, "relay 0 on")>
    <InlineData(1, "512,530,530", "Timer2_Tick", 5, "relay 1 on")>
    <InlineData(2, "512,480,530", "Timer4_Tick", 5, "relay 2 on")>
    Public Sub DisabledOutputStaysOff(ByVal box As Integer, ByVal readings As String, ByVal handler As String, ByVal ticks As Integer, ByVal neverSent As String)
        ' Each case pairs a disable box index with a relay (0 fans, 1 primary heater, 2 secondary
        ' heater), readings that would switch it on, and the tick count that did so in the tests
        ' above.
        StartProgram(readings)
        Form1.rbtnAuto.PerformClick()
        Dim config = MyProject.Forms.configmenu
        Dim boxes = {config.ckboxDisableFans, config.ckboxDisablePrimaryHeater, config.ckboxDisableSecondaryHeater}
        boxes(box).Checked = True
        ' Disabling an output leaves Timer2 running; only that relay's on line is suppressed.
        Assert.True(Form1.Timer2.Enabled)
        Tick("Timer1_Tick")
        Tick(handler, ticks)
        Assert.DoesNotContain(neverSent, Relays())
    End Sub

    <Fact>
    Public Sub ThresholdsKeepTheFansTwoTenthsAboveThePrimaryHeater()
        StartProgram()
        Form1.ToolStripMenuItem1.PerformClick()
        Dim config = MyProject.Forms.configmenu
        config.FansT.Value = 25
        config.PrimaryT.Value = 40
        ' The check runs in the slider's MouseCaptureChanged handler, raised directly: a primary
        ' threshold of 40 against fans at 25 is pulled back to 23, two below the fans, with a
        ' message.
        Raise(config, "PrimaryT_MouseCaptureChanged")
        Assert.Equal(23, config.PrimaryT.Value)
        Assert.StartsWith("The Primary Heater Threshold setting cannot be set higher", Messages.Single())
        config.FansT.Value = 10
        ' Lowering the fans threshold to 10 drags the primary down to 8, with a different message.
        Raise(config, "FansT_MouseCaptureChanged")
        Assert.Equal(8, config.PrimaryT.Value)
        Assert.StartsWith("Resetting Primary Heater Setting", Messages.Last())
        config.FansT.Value = 2
        ' With the fans at 2 the primary stops at 0 rather than going below it, no third message
        ' appears, and the new value is already in the saved settings.
        Raise(config, "FansT_MouseCaptureChanged")
        Assert.Equal(0, config.PrimaryT.Value)
        Assert.Equal(2, Messages.Count)
        Assert.Equal(0, MySettings.Default.PrimaryT1)
    End Sub

    <Fact>
    Public Sub ConfigurationIsSavedWhenItsWindowClosesAndReadBackAtTheNextStart()
        StartProgram()
        Form1.rbtnAuto.PerformClick()
        Form1.ToolStripMenuItem1.PerformClick()
        Dim config = MyProject.Forms.configmenu
        Assert.True(config.Visible)
        config.PrimaryDC.Value = 12
        ' nmSecondary writes the T3 setting.
        config.nmSecondary.Value = -1.5D
        config.AutoStart.Checked = True
        config.Close()
        Tick("Timer2_Tick")
        Assert.False(config.Visible)
        ' A new MySettings reads back what closing the window saved, as the next start would;
        ' ComPort, Celsius and FansT1 keep their default values.
        Dim nextStart As New MySettings()
        Assert.Equal({"12", "-1.5", "True", "COM3", "True", "30"},
                     {CStr(nextStart.PrimaryDC), CStr(nextStart.T3), CStr(nextStart.AutoStart), nextStart.ComPort, CStr(nextStart.Celsius), CStr(nextStart.FansT1)})
    End Sub

    <Fact>
    Public Sub SavedSoundOffHoldsFromTheStart()
        ' With Sound saved as False, the fans still switch on but no play line is written.
        StartProgram("512,440,530", Sub(s) s.Sound = False)
        Form1.rbtnAuto.PerformClick()
        Tick("Timer1_Tick")
        Tick("Timer2_Tick")
        Dim lines = TakeOutput()
        Assert.Contains("relay 0 on", lines)
        Assert.DoesNotContain(lines, Function(l) l.StartsWith("play"))
    End Sub

    <Fact>
    Public Sub SimulationRunsAutoOnSimulatedReadingsAndLeavingItAsksForThePort()
        StartProgram()
        MyProject.Forms.configmenu.ChkbxSimMode.Checked = True
        Assert.True(Form1.lblSimModeWarning.Visible)
        TakeOutput()
        Form1.rbtnAuto.PerformClick()
        Tick("Timer1_Tick")
        ' Auto in simulation writes no relay lines and shows simulated readings that vary between
        ' runs, hence the ranges.
        Assert.Empty(Relays())
        Assert.InRange(CDbl(Form1.AmbientC.Text), 27.8, 28.9)
        Assert.InRange(CDbl(Form1.SecondaryC.Text), 25.8, 26.9)
        Assert.True(Form1.Timer7.Enabled)
        Dim star = Form1.lblStar.Visible
        ' Timer7 toggles lblStar's visibility on each tick.
        Tick("Timer7_Tick")
        Assert.NotEqual(star, Form1.lblStar.Visible)
        ' Leaving simulation keeps Auto checked but stops Timer1, asks for a reconnection and
        ' opens the serial port dialog.
        MyProject.Forms.configmenu.ChkbxSimMode.Checked = False
        Assert.StartsWith("To continue, please reconnect", Messages.Single())
        Assert.True(Form1.rbtnAuto.Checked)
        Assert.False(Form1.Timer1.Enabled)
        Assert.True(MyProject.Forms.fmSerialPort.Visible)
        Assert.Equal("Not Connected.", Form1.stConnection.Text)
    End Sub

    <Fact>
    Public Sub TemperatureChartPlotsTheReadingsAndKeepsThirtyTwoPoints()
        StartProgram()
        Form1.rbtnAuto.PerformClick()
        Tick("Timer1_Tick")
        Form1.TemperatureChartToolStripMenuItem.PerformClick()
        Dim chart = MyProject.Forms.Chart
        Assert.True(chart.Visible)
        ' Forty more ticks go past the limit, so the chart keeps 32 points, and the newest points
        ' equal the shown temperatures.
        Tick("Timer1_Tick", 40)
        Assert.Equal(32, chart.Chart1.Series(0).Points.Count)
        Assert.Equal({25.1, 28.1, 23.4}, chart.Chart1.Series.Select(Function(s) s.Points.Last().YValues(0)))
        Assert.Equal({"Fans OFF", "28.1"}, {chart.lblFansON.Text, chart.lblFansT.Text})
        chart.rbtn10.PerformClick()
        ' The rbtn10 choice takes effect on the chart's Timer2 tick, which sets the plotting
        ' interval to 10000 ms.
        Raise(chart, "Timer2_Tick")
        Assert.Equal(10000, chart.Timer1.Interval)
        Raise(chart, "Timer1_Tick")
        Assert.Equal(32, chart.Chart1.Series(2).Points.Count)
        ' An empty primary text makes the next plot fail with a message, and every series drops
        ' from 32 to 31 points.
        Form1.PrimaryC.Text = ""
        Raise(chart, "Timer1_Tick")
        Assert.StartsWith("Temperature range exceeds chart range.", Messages.Single())
        Assert.Equal({31, 31, 31}, chart.Chart1.Series.Select(Function(s) s.Points.Count))
    End Sub

    <Fact>
    Public Sub MiniTcsShowsTheTemperaturesAndAClickBringsTheMainWindowBack()
        StartProgram()
        Form1.rbtnManual.PerformClick()
        ' Raised directly in Manual mode, the handler refuses with a message.
        Raise(Form1, "MiniTCSToolStripMenuItem_Click")
        Assert.Equal("Auto Mode must be selected before MiniTCS can be displayed.", Messages.Single())
        Form1.rbtnAuto.PerformClick()
        Tick("Timer1_Tick")
        Form1.MiniTCSToolStripMenuItem.PerformClick()
        Dim mini = MyProject.Forms.MiniTCS
        Assert.False(Form1.Visible)
        Assert.True(mini.Visible)
        Assert.Equal({"25.1", "28.1", "23.4"}, {mini.AmbientC.Text, mini.PrimaryC.Text, mini.SecondaryC.Text})
        ' A left click on the mini window hides it and shows the main window again.
        Raise(mini, "MiniTCS_MouseClick", New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0))
        Assert.True(Form1.Visible)
        Assert.False(mini.Visible)
    End Sub

    <Fact>
    Public Sub AutoTimerRejectsEqualPastAndReversedTimes()
        StartProgram()
        Form1.AlarmToolStripMenuItem.PerformClick()
        Dim alarm = MyProject.Forms.frmAlarm
        ' soon is taken once, so start and end can be exactly equal.
        Dim soon = Now.AddMinutes(5)
        alarm.StartTime.Value = soon
        alarm.EndTime.Value = soon
        alarm.btnAlarmSet.PerformClick()
        alarm.StartTime.Value = Now.AddMinutes(-5)
        alarm.btnAlarmSet.PerformClick()
        ' A start one minute after the end gives the same message as a past start, and no case
        ' enables the alarm's timer.
        alarm.StartTime.Value = soon.AddMinutes(1)
        alarm.btnAlarmSet.PerformClick()
        Assert.Equal(3, Messages.Count)
        Assert.StartsWith("Start date and end date can not be the same.", Messages(0))
        Assert.StartsWith("Start and end time must be in the future and in the correct sequence.", Messages(1))
        Assert.Equal(Messages(1), Messages(2))
        Assert.False(alarm.Timer1.Enabled)
    End Sub

    <Fact>
    Public Sub AutoTimerRunsAutoFromTheStartToTheEndTime()
        StartProgram()
        Form1.AlarmToolStripMenuItem.PerformClick()
        Dim alarm = MyProject.Forms.frmAlarm
        Dim shownTime = alarm.StartTime.Value
        ' The picker's value may carry a fraction of a second; rounding the gap to now up to whole
        ' seconds and adding 1.5 gives a start at least 1.5 s ahead that keeps that fraction.
        Dim start = shownTime.AddSeconds(Math.Ceiling((Now - shownTime).TotalSeconds) + 1.5)
        alarm.StartTime.Value = start
        alarm.EndTime.Value = start.AddSeconds(2)
        alarm.btnAlarmSet.PerformClick()
        Assert.True(Form1.lblAlarmON.Visible)
        Dim watch = Diagnostics.Stopwatch.StartNew()
        ' DoEvents pumps messages so the alarm's timer can fire; the wait gives up after 4 s.
        Do Until Form1.rbtnAuto.Checked Or watch.ElapsedMilliseconds > 4000
            Application.DoEvents()
        Loop
        Assert.True(Form1.rbtnAuto.Checked)
        Assert.False(Form1.rbtnOFF.Enabled Or Form1.rbtnManual.Enabled)
        ' The end, 2 s after the start, returns to OFF within the overall 6 s limit.
        Do Until Form1.rbtnOFF.Checked Or watch.ElapsedMilliseconds > 6000
            Application.DoEvents()
        Loop
        Assert.True(Form1.rbtnOFF.Checked)
        Assert.True(Form1.rbtnManual.Enabled)
        Assert.False(alarm.Timer1.Enabled)
    End Sub

    <Fact>
    Public Sub CancellingTheAutoTimerUndoesIt()
        StartProgram()
        Form1.AlarmToolStripMenuItem.PerformClick()
        Dim alarm = MyProject.Forms.frmAlarm
        alarm.StartTime.Value = Now.AddMinutes(5)
        alarm.EndTime.Value = Now.AddMinutes(10)
        alarm.btnAlarmSet.PerformClick()
        ' Auto is entered by hand after the alarm is set, yet cancelling still returns to OFF.
        Form1.rbtnAuto.PerformClick()
        alarm.btnAlarmCANCEL.PerformClick()
        Assert.False(Form1.lblAlarmON.Visible)
        Assert.False(alarm.Timer1.Enabled)
        Assert.True(alarm.StartTime.Enabled)
        Assert.True(Form1.rbtnOFF.Checked)
    End Sub
End Class
