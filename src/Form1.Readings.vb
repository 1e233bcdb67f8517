' Reads three analog sensor channels (0 ambient, 1 primary, 2 secondary) from NcdComponent1 on
' each Timer1 tick, smooths them, and shows them in Celsius or Fahrenheit on this form, MiniTCS
' and Chart. Each tick takes the median of 11 raw reads per channel into AJ6/PJ6/SJ6. The next
' tick shifts that median into a five-slot window, and a 1-2-3-2-1 weighted average of the window
' goes into the 10bitADReadout fields. Thresholds are the ambient value plus offsets from
' configmenu, and the primary and secondary readings are coloured against them. A reading outside
' 100–330 K, or any exception, stops Timer1 through Timer5, hides the readings and selects OFF.
Imports NCD
Imports System.IO.Ports
Imports System.Math
Imports System.Collections.Generic
Imports System.Windows.Forms.DataVisualization
Imports System.Windows.Forms.DataVisualization.Charting
Imports System.Timers
Imports System.Windows.Forms
Partial Public Class Form1
    Inherits System.Windows.Forms.Form




    ''' <summary>
    ''' Runs the whole read, convert, display and range-check cycle for one tick. The interval is
    ''' 1000 ms while the tick runs and is set to 5000 ms at the end, so ticks after this one are
    ''' spaced 5 seconds apart while Timer1 stays enabled.
    ''' </summary>
    Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' The queues are local and new on every tick, so each holds exactly the 11 readings taken
        ' below and nothing from earlier ticks.
        Dim Ambientreadings As New Queue(Of Double)
        Dim Primaryreadings As New Queue(Of Double)
        Dim Secondaryreadings As New Queue(Of Double)
        Timer1.Interval = 1000

        ' The sensor offsets are read again on every tick, so changes in configmenu take effect on
        ' the next reading without a restart.
        nmAmbient = configmenu.nmAmbient.Value 'read the value currently in the ambient NumericUpDown control
        nmPrimary = configmenu.nmPrimary.Value 'read the value currently in the primary NumericUpDown control
        nmSecondary = configmenu.nmSecondary.Value 'read the value currently in the secondary NumericUpDown control

        ' The target offsets are stored in tenths of a degree. They are scaled below to
        ' Celsius-sized degrees so they can be added directly to a kelvin value.
        PrimaryT = configmenu.PrimaryT.Value
        FansT = configmenu.FansT.Value
        SecondaryT = configmenu.SecondaryT.Value

        ' A Fahrenheit offset is multiplied by 0.5555 (about 5/9) before the division by 10. For
        ' example, a config value of 20 gives 2.0 °C in Celsius mode, or 20 × 0.5555 / 10 = 1.111
        ' °C in Fahrenheit mode, which shows as about 2.0 °F above ambient.
        If rbtnCelsius.checked = True Then
            FansT = FansT / 10
            PrimaryT = PrimaryT / 10
            SecondaryT = SecondaryT / 10
        Else
            FansT = ((FansT * 0.5555) / 10)
            PrimaryT = ((PrimaryT * 0.5555) / 10)
            SecondaryT = ((SecondaryT * 0.5555) / 10)
        End If

        Try

            ' Only the hardware branch uses timercountmain and the smoothing window; simulation
            ' mode leaves them unchanged.
            If configmenu.ChkbxSimMode.Checked = False Then

                ' On the first counted tick, the window slots are all filled from fresh reads. On
                ' every later tick the window is only shifted, so AJ6, PJ6 and SJ6 must already
                ' hold the median stored by the previous tick.
                timercountmain += 1
                If timercountmain <= 1 Then

                    Ambient10bitADReadout = (NcdComponent1.ProXR.AD8.Read10BitsValue(0))

                    AJ1 = (NcdComponent1.ProXR.AD8.Read10BitsValue(0))
                    AJ2 = (NcdComponent1.ProXR.AD8.Read10BitsValue(0))
                    AJ3 = (NcdComponent1.ProXR.AD8.Read10BitsValue(0))
                    AJ4 = (NcdComponent1.ProXR.AD8.Read10BitsValue(0))
                    AJ5 = (NcdComponent1.ProXR.AD8.Read10BitsValue(0))

                    PJ1 = (NcdComponent1.ProXR.AD8.Read10BitsValue(1))
                    PJ2 = (NcdComponent1.ProXR.AD8.Read10BitsValue(1))
                    PJ3 = (NcdComponent1.ProXR.AD8.Read10BitsValue(1))
                    PJ4 = (NcdComponent1.ProXR.AD8.Read10BitsValue(1))
                    PJ5 = (NcdComponent1.ProXR.AD8.Read10BitsValue(1))
                    SJ1 = (NcdComponent1.ProXR.AD8.Read10BitsValue(2))
                    SJ2 = (NcdComponent1.ProXR.AD8.Read10BitsValue(2))
                    SJ3 = (NcdComponent1.ProXR.AD8.Read10BitsValue(2))
                    SJ4 = (NcdComponent1.ProXR.AD8.Read10BitsValue(2))
                    SJ5 = (NcdComponent1.ProXR.AD8.Read10BitsValue(2))

                ElseIf timercountmain >= 1 Then
                    ' Each slot moves one place toward slot 1. Slot 5 takes the median computed on
                    ' the previous tick, and the oldest value in slot 1 is dropped.
                    AJ1 = AJ2
                    AJ2 = AJ3
                    AJ3 = AJ4
                    AJ4 = AJ5
                    AJ5 = AJ6

                    PJ1 = PJ2
                    PJ2 = PJ3
                    PJ3 = PJ4
                    PJ4 = PJ5
                    PJ5 = PJ6
                    SJ1 = SJ2
                    SJ2 = SJ3
                    SJ3 = SJ4
                    SJ4 = SJ5
                    SJ5 = SJ6
                End If


                ' The weights 1,2,3,2,1 sum to 9, so the result stays on the same scale as the raw
                ' readings. For example, 500, 502, 504, 502 and 500 give
                ' (500+1004+1512+1004+500)/9 = 4520/9 ≈ 502.2.
                Ambient10bitADReadout = (AJ1 + 2 * AJ2 + 3 * AJ3 + 2 * AJ4 + AJ5) / 9
                Primary10bitADReadout = (PJ1 + 2 * PJ2 + 3 * PJ3 + 2 * PJ4 + PJ5) / 9
                Secondary10bitADReadout = (SJ1 + 2 * SJ2 + 3 * SJ3 + 2 * SJ4 + SJ5) / 9

                ' The star label is set visible on both forms before the 33 hardware reads below,
                ' and it is hidden again once they finish.
                lblStar.Visible = True
                Chart.lblStar.Visible = True
                ' Eleven reads of channel 0 are taken back to back. Their median, not their mean,
                ' is kept, so a single spike cannot move the value.
                Ambientreadings.Enqueue(NcdComponent1.ProXR.AD8.Read10BitsValue(0))
                Ambientreadings.Enqueue(NcdComponent1.ProXR.AD8.Read10BitsValue(0))
                Ambientreadings.Enqueue(NcdComponent1.ProXR.AD8.Read10BitsValue(0))
                Ambientreadings.Enqueue(NcdComponent1.ProXR.AD8.Read10BitsValue(0))
                Ambientreadings.Enqueue(NcdComponent1.ProXR.AD8.Read10BitsValue(0))
                Ambientreadings.Enqueue(NcdComponent1.ProXR.AD8.Read10BitsValue(0))
                Ambientreadings.Enqueue(NcdComponent1.ProXR.AD8.Read10BitsValue(0))
                Ambientreadings.Enqueue(NcdComponent1.ProXR.AD8.Read10BitsValue(0))
                Ambientreadings.Enqueue(NcdComponent1.ProXR.AD8.Read10BitsValue(0))
                Ambientreadings.Enqueue(NcdComponent1.ProXR.AD8.Read10BitsValue(0))
                Ambientreadings.Enqueue(NcdComponent1.ProXR.AD8.Read10BitsValue(0))

                Primaryreadings.Enqueue(NcdComponent1.ProXR.AD8.Read10BitsValue(1))
                Primaryreadings.Enqueue(NcdComponent1.ProXR.AD8.Read10BitsValue(1))
                Primaryreadings.Enqueue(NcdComponent1.ProXR.AD8.Read10BitsValue(1))
                Primaryreadings.Enqueue(NcdComponent1.ProXR.AD8.Read10BitsValue(1))
                Primaryreadings.Enqueue(NcdComponent1.ProXR.AD8.Read10BitsValue(1))
                Primaryreadings.Enqueue(NcdComponent1.ProXR.AD8.Read10BitsValue(1))
                Primaryreadings.Enqueue(NcdComponent1.ProXR.AD8.Read10BitsValue(1))
                Primaryreadings.Enqueue(NcdComponent1.ProXR.AD8.Read10BitsValue(1))
                Primaryreadings.Enqueue(NcdComponent1.ProXR.AD8.Read10BitsValue(1))
                Primaryreadings.Enqueue(NcdComponent1.ProXR.AD8.Read10BitsValue(1))
                Primaryreadings.Enqueue(NcdComponent1.ProXR.AD8.Read10BitsValue(1))

                Secondaryreadings.Enqueue(NcdComponent1.ProXR.AD8.Read10BitsValue(2))
                Secondaryreadings.Enqueue(NcdComponent1.ProXR.AD8.Read10BitsValue(2))
                Secondaryreadings.Enqueue(NcdComponent1.ProXR.AD8.Read10BitsValue(2))
                Secondaryreadings.Enqueue(NcdComponent1.ProXR.AD8.Read10BitsValue(2))
                Secondaryreadings.Enqueue(NcdComponent1.ProXR.AD8.Read10BitsValue(2))
                Secondaryreadings.Enqueue(NcdComponent1.ProXR.AD8.Read10BitsValue(2))
                Secondaryreadings.Enqueue(NcdComponent1.ProXR.AD8.Read10BitsValue(2))
                Secondaryreadings.Enqueue(NcdComponent1.ProXR.AD8.Read10BitsValue(2))
                Secondaryreadings.Enqueue(NcdComponent1.ProXR.AD8.Read10BitsValue(2))
                Secondaryreadings.Enqueue(NcdComponent1.ProXR.AD8.Read10BitsValue(2))
                Secondaryreadings.Enqueue(NcdComponent1.ProXR.AD8.Read10BitsValue(2))

                lblStar.Visible = False
                Chart.lblStar.Visible = False

                ' The arrays are sized 11 to match the queue counts exactly. CopyTo would throw if
                ' a queue held more items than its array has room for.
                Dim Ambientarray As Array = Array.CreateInstance(GetType(Double), 11)
                Dim Primaryarray As Array = Array.CreateInstance(GetType(Double), 11)
                Dim Secondaryarray As Array = Array.CreateInstance(GetType(Double), 11)

                Ambientreadings.CopyTo(Ambientarray, 0)
                Primaryreadings.CopyTo(Primaryarray, 0)
                Secondaryreadings.CopyTo(Secondaryarray, 0)

                ' The arrays are sorted in ascending order so that the middle element is the
                ' median.
                Array.Sort(Ambientarray)
                Array.Sort(Primaryarray)
                Array.Sort(Secondaryarray)

                ' (11 + 1) / 2 − 1 = 5, which is the zero-based index of the 6th of 11 sorted
                ' values. The index is computed from Length, so it follows any change to the array
                ' size.
                Dim Ambientmedian As Integer = ((Ambientarray.Length + 1) / 2) - 1
                Dim Primarymedian As Integer = ((Primaryarray.Length + 1) / 2) - 1
                Dim Secondarymedian As Integer = ((Secondaryarray.Length + 1) / 2) - 1

                ' The medians are stored here, but they only enter the averaging window on the
                ' next tick's shift. The displayed value therefore lags the newest reads by one
                ' tick.
                AJ6 = Ambientarray(Ambientmedian)
                PJ6 = Primaryarray(Primarymedian)
                SJ6 = Secondaryarray(Secondarymedian)

                ' The result functions and the sensor offset are added together. Multiplying the
                ' offset by 0.5555 makes a Fahrenheit-entered offset into the same Celsius-sized
                ' step that is added to a kelvin value.
                If rbtnCelsius.checked = True Then
                    KA = AmbientResult() + nmAmbient
                    KP = PrimaryResult() + nmPrimary
                    KS = SecondaryResult() + nmSecondary

                Else
                    KA = AmbientResult() + (nmAmbient * 0.5555)
                    KP = PrimaryResult() + (nmPrimary * 0.5555)
                    KS = SecondaryResult() + (nmSecondary * 0.5555)
                End If

            Else 'simulation mode

                ' Randomize seeds Rnd from the system timer, so each run gives a different
                ' sequence. Rnd returns a value in [0, 1).
                Randomize()

                ' Simulated temperatures sit near 301, 300 and 299 K plus up to 1 K of Rnd jitter.
                ' The offsets are scaled as for the real sensors above.
                KA = 301 + (nmAmbient * If(rbtnCelsius.Checked, 1, 0.5555)) + Rnd()
                KP = 300 + (nmPrimary * If(rbtnCelsius.Checked, 1, 0.5555)) + Rnd()
                KS = 299 + (nmSecondary * If(rbtnCelsius.Checked, 1, 0.5555)) + Rnd()

            End If

            ' KA, KP and KS are treated as kelvin from here on. For example, KS = 300 shows as
            ' 26.9 in Celsius, or (26.85 × 1.8) + 32 = 80.3 in Fahrenheit.
            If rbtnCelsius.checked = True Then
                SecondaryC.Text = String.Format("{0:F1}", KS - 273.15) ' Display Secondary temp reading in degrees Celsius!
            Else
                SecondaryC.Text = String.Format("{0:F1}", ((KS - 273.15) * 1.8) + 32) ' Display Secondary temp reading in degrees Fahrenheit!
            End If


            If rbtnCelsius.checked = True Then
                ' The fan threshold, primary target and secondary target are all the ambient
                ' kelvin value plus their scaled offsets. They therefore move with the ambient
                ' reading rather than being fixed temperatures.
                lblFansT.Text = String.Format("{0:F1}", (KA + FansT - 273.15)) 'Display A temp reading in degrees Celsius!
            Else
                lblFansT.Text = String.Format("{0:F1}", (((KA + FansT - 273.15) * 1.8) + 32)) ' Display A temp reading in degrees Fahrenheit!
            End If
            If rbtnCelsius.checked = True Then
                lblPrimaryT.Text = String.Format("{0:F1}", (KA + PrimaryT - 273.15)) 'Display P temp reading in degrees Celsius!
            Else
                lblPrimaryT.Text = String.Format("{0:F1}", (((KA + PrimaryT - 273.15) * 1.8) + 32)) ' Display P temp reading in degrees Fahrenheit!
            End If
            If rbtnCelsius.checked = True Then
                lblSecondaryT.Text = String.Format("{0:F1}", ((KA + SecondaryT - 273.15))) ' Display Secondary target temp in degrees Celsius!
            Else
                lblSecondaryT.Text = String.Format("{0:F1}", ((KA + SecondaryT - 273.15) * 1.8) + 32) ' Display Secondary target temp in degrees Fahrenheit!
            End If


            If rbtnCelsius.checked = True Then
                PrimaryC.Text = String.Format("{0:F1}", (KP - 273.15)) 'Display Primary temp reading in degrees Celsius!
            Else
                PrimaryC.Text = String.Format("{0:F1}", (((KP - 273.15) * 1.8) + 32)) 'Display Primary temp reading in degrees Fahrenheit!
            End If

            If rbtnCelsius.checked = True Then
                AmbientC.Text = String.Format("{0:F1}", (KA - 273.15)) 'Display Ambient temp reading in degrees Celsius!
            Else
                AmbientC.Text = String.Format("{0:F1}", (((KA - 273.15) * 1.8) + 32)) 'Display Ambient temp reading in degrees Fahrenheit!
            End If

            ' The other forms receive the already formatted text, so all three forms always show
            ' the same rounded values in the same unit.
            MiniTCS.AmbientC.Text = AmbientC.Text
            MiniTCS.PrimaryC.Text = PrimaryC.Text
            MiniTCS.SecondaryC.Text = SecondaryC.Text

            Chart.AmbientC.Text = AmbientC.Text
            Chart.PrimaryC.Text = PrimaryC.Text
            Chart.SecondaryC.Text = SecondaryC.Text
            Chart.lblFansT.Text = lblFansT.Text
            Chart.lblPrimaryT.Text = lblPrimaryT.Text
            Chart.lblSecondaryT.Text = lblSecondaryT.Text
            ' The relay status texts are copied from this form's status labels into the chart form
            ' unchanged.
            Chart.lblFansON.Text = stRelay.Text
            Chart.lblPrimaryHeaterOn.Text = stPrimaryRelays.Text
            Chart.lblSecondaryHeaterON.Text = stSecondaryRelay.Text

            ' The colour checks parse the one-decimal display strings back to numbers, so the
            ' comparisons use rounded values. The checks run in order, and a later match overrides
            ' an earlier colour.
            If CDbl(PrimaryC.Text) > CDbl(lblFansT.Text) Then 'If primary temperature is greater than the target temperature plus the fan offset show primary temp text in red
                PrimaryC.ForeColor = Color.Red
                MiniTCS.PrimaryC.ForeColor = Color.Red
                Chart.PrimaryC.ForeColor = Color.Red
            End If

            ' If the fan threshold were below the primary target, a reading between the two would
            ' first be set red and then set blue here.
            If CDbl(PrimaryC.Text) < CDbl(lblPrimaryT.Text) Then 'If primary temperature is less than the target temperature show the primary temp text in blue
                PrimaryC.ForeColor = Color.CornflowerBlue
                MiniTCS.PrimaryC.ForeColor = Color.CornflowerBlue
                Chart.PrimaryC.ForeColor = Color.CornflowerBlue
            End If
            ' Green requires the reading to lie within both bounds, inclusive at each end.
            If (CDbl(PrimaryC.Text) >= CDbl(lblPrimaryT.Text)) And (CDbl(PrimaryC.Text) <= CDbl(lblFansT.Text)) Then 'If primary temperature is at the target temperature plus the fan offset show
                'primary temp text in green
                PrimaryC.ForeColor = Color.Green
                MiniTCS.PrimaryC.ForeColor = Color.Green
                Chart.PrimaryC.ForeColor = Color.Green
            End If


            ' The secondary checks are below, equal and above, so exactly one of the three colours
            ' applies.
            If CDbl(SecondaryC.Text) < CDbl(lblSecondaryT.Text) Then 'If Secondary temperature is less than the secondary heater temperature show the secondary
                'temp text in blue
                SecondaryC.ForeColor = Color.CornflowerBlue
                MiniTCS.SecondaryC.ForeColor = Color.CornflowerBlue
                Chart.SecondaryC.ForeColor = Color.CornflowerBlue
            End If

            ' The equality compares values rounded to one decimal, so readings within the same
            ' tenth of a degree count as being at target.
            If CDbl(SecondaryC.Text) = CDbl(lblSecondaryT.Text) Then 'If Secondary temperature is at the secondary heater temperature show the secondary temp text in green
                SecondaryC.ForeColor = Color.Green
                MiniTCS.SecondaryC.ForeColor = Color.Green
                Chart.SecondaryC.ForeColor = Color.Green
            End If

            If CDbl(SecondaryC.Text) > CDbl(lblSecondaryT.Text) Then  'If Secondary temperature is greater than the secondary heater temperature show the secondary temp text in red
                SecondaryC.ForeColor = Color.Red
                MiniTCS.SecondaryC.ForeColor = Color.Red
                Chart.SecondaryC.ForeColor = Color.Red
            End If


            ' Plotting from this tick happens only while the chart is open with the 5-second
            ' option selected. In that case the chart form's own timer is stopped, so this tick is
            ' the only thing adding points.
            If Chart.Visible = True And Chart.rbtn5seconds.Checked = True Then

                Dim timeStamp As String
                ' The "h:mm:tt" format gives hour, minutes and the AM/PM designator, with no
                ' seconds.
                timeStamp = Format(Now, "h:mm:tt")

                Chart.Timer1.Stop()

                ' LineTension is a custom property of a spline series in the charting library.
                ' Lower values give flatter curves between points.
                Chart.Chart1.Series(0)("LineTension") = ".3"
                Chart.Chart1.Series(1)("LineTension") = ".3"
                Chart.Chart1.Series(2)("LineTension") = ".3"

                ' IsStartedFromZero is turned off so the Y axis fits the temperature range instead
                ' of always including zero.
                Chart.Chart1.ChartAreas(0).AxisY.IsStartedFromZero = False
                Chart.Chart1.Series(0).BorderWidth = 2
                Chart.Chart1.Series(1).BorderWidth = 2
                Chart.Chart1.Series(2).BorderWidth = 2
                Try
                    ' The chart keeps at most 32 points here too, as its own timer does.
                    If Chart.Chart1.Series(0).Points.Count = 32 Then
                        Chart.Chart1.Series(0).Points.RemoveAt(0)
                        Chart.Chart1.Series(1).Points.RemoveAt(0)
                        Chart.Chart1.Series(2).Points.RemoveAt(0)
                    End If
                    ' Only series 0 receives the timestamp as its X value. Series 1 and 2 use
                    ' AddY, and the string texts are passed as the Y values.
                    Chart.Chart1.Series(0).Points.AddXY(timeStamp, AmbientC.Text)
                    Chart.Chart1.Series(1).Points.AddY(PrimaryC.Text)
                    Chart.Chart1.Series(2).Points.AddY(SecondaryC.Text)
                    Chart.Chart1.ResetAutoValues()
                Catch ex As Exception
                    ' Any exception from the point operations is reported with this message, and
                    ' the tick then continues to the range check.
                    MsgBox("Temperature range exceeds chart range. Try when the temperature differential of the the Ambient and Primary or Secondary is less than 15F or 9C to display chart.")
                End Try


            End If

            ' The valid window is 100 to 330 K, which is about −173.15 °C to 56.85 °C. The check
            ' runs after the display, so the message boxes quote the value already shown.
            If KA < 100 Or KP < 100 Or KS < 100 Or KA > 330 Or KP > 330 Or KS > 330 Then

                ' Each failing sensor has its own block, so two bad sensors give two message
                ' boxes. Each block repeats the same shutdown of every timer and label.
                If KA < 100 Or KA > 330 Then
                    Timer1.Enabled = False
                    Timer2.Enabled = False
                    Timer3.Enabled = False
                    Timer4.Enabled = False
                    Timer5.Enabled = False
                    stUpdate.ForeColor = Color.Black
                    AmbientC.Visible = False
                    AmbientC.Enabled = False
                    PrimaryC.Visible = False
                    PrimaryC.Enabled = False
                    SecondaryC.Visible = False
                    SecondaryC.Enabled = False
                    lblTargetTemperature.Visible = False
                    lblHeater.Visible = False
                    lblFans.Visible = False
                    lblFansT.Visible = False
                    lblPrimaryT.Visible = False
                    lblSecondaryT.Visible = False
                    ' Selecting OFF sets the control mode to off as part of the shutdown.
                    rbtnOFF.Checked = True
                    lblStar.Visible = False
                    MsgBox("Your ambient sensor sensor reading of " + AmbientC.Text + " does not appear correct.  If the sensor reading is below -200, you may wish to check the sensor connection inside the TCS hardware box.  Otherwise, you may have a bad sensor.", MsgBoxStyle.Critical)
                End If


                If KP < 100 Or KP > 330 Then

                    Timer1.Enabled = False
                    Timer2.Enabled = False
                    Timer3.Enabled = False
                    Timer4.Enabled = False
                    Timer5.Enabled = False
                    stUpdate.ForeColor = Color.Black
                    AmbientC.Visible = False
                    AmbientC.Enabled = False
                    PrimaryC.Visible = False
                    PrimaryC.Enabled = False
                    SecondaryC.Visible = False
                    SecondaryC.Enabled = False
                    lblTargetTemperature.Visible = False
                    lblHeater.Visible = False
                    lblFans.Visible = False
                    lblFansT.Visible = False
                    lblPrimaryT.Visible = False
                    lblSecondaryT.Visible = False
                    rbtnOFF.Checked = True
                    lblStar.Visible = False
                    MsgBox("Your Primary Mirror sensor reading of " + PrimaryC.Text + " does not appear correct.  If the sensor reading is below -200, you may wish to check the Red jack on the TCS hardware box and b" +
    "e sure it is pushed in securely, and check the sensor connection inside the TCS hardware box. Otherwise, you may have a bad sensor. ", MsgBoxStyle.Critical)

                End If

                ' In this block the message box is shown before OFF is selected and the star is
                ' hidden, unlike the ambient and primary blocks.
                If KS < 100 Or KS > 330 Then

                    Timer1.Enabled = False
                    Timer2.Enabled = False
                    Timer3.Enabled = False
                    Timer4.Enabled = False
                    Timer5.Enabled = False
                    stUpdate.ForeColor = Color.Black
                    AmbientC.Visible = False
                    AmbientC.Enabled = False
                    PrimaryC.Visible = False
                    PrimaryC.Enabled = False
                    SecondaryC.Visible = False
                    SecondaryC.Enabled = False
                    lblTargetTemperature.Visible = False
                    lblHeater.Visible = False
                    lblFans.Visible = False
                    lblFansT.Visible = False
                    lblPrimaryT.Visible = False
                    lblSecondaryT.Visible = False
                    MsgBox("Your Secondary Mirror sensor reading of " + SecondaryC.Text + " does not appear correct.  If the temperature reading is below -200, you may wish to check the Yellow jack on the TCS hardware box and be sure it is pushed in securely and check the sensor connection inside the TCS hardware box. Otherwise, you may have a bad sensor. ", MsgBoxStyle.Critical)
                    rbtnOFF.Checked = True
                    lblStar.Visible = False
                End If

                ' These hides run again even when no block above matched. That happens only when
                ' the outer condition and the inner ones agree, so this repeat makes sure the
                ' readings stay hidden.
                AmbientC.Visible = False
                AmbientC.Enabled = False
                PrimaryC.Visible = False
                PrimaryC.Enabled = False
                SecondaryC.Visible = False
                SecondaryC.Enabled = False
                lblTargetTemperature.Visible = False
                lblHeater.Visible = False
                lblFans.Visible = False
                lblFansT.Visible = False
                lblPrimaryT.Visible = False
                lblSecondaryT.Visible = False
                ' Exit Try skips the mode status and the re-showing of readings below. Execution
                ' resumes after End Try, where the interval is still set to 5000.
                Exit Try

            End If

            ' Execution reaches here only when all three readings are in range. The status text is
            ' then rebuilt from the selected control mode.
            stUpdate.ForeColor = Color.Black

            ' The chart and MiniTCS menu items are disabled in manual mode and enabled in auto
            ' mode. In OFF mode they keep whatever state they had before.
            If rbtnManual.Checked = True Then
                stUpdate.Text = "Manual Control ON"
                TemperatureChartToolStripMenuItem.Enabled = False
                MiniTCSToolStripMenuItem.Enabled = False
            End If

            If rbtnAuto.Checked = True Then
                stUpdate.ForeColor = Color.Black
                TemperatureChartToolStripMenuItem.Enabled = True
                MiniTCSToolStripMenuItem.Enabled = True
                stUpdate.Text = "Auto Control ON"
            End If

            ' The readings are shown again on every good tick, which undoes any earlier hiding
            ' once the sensors are back in range.
            AmbientC.Visible = True
            AmbientC.Enabled = True
            PrimaryC.Visible = True
            PrimaryC.Enabled = True
            SecondaryC.Visible = True
            SecondaryC.Enabled = True

            ' The heater and fan labels are hidden first and then shown again only in auto mode.
            ' The threshold labels are made visible only in auto mode and are not hidden here in
            ' other modes.
            lblHeater.Visible = False
            lblFans.Visible = False

            If rbtnAuto.Checked = True Then
                lblFansT.Visible = True
                lblPrimaryT.Visible = True
                lblSecondaryT.Visible = True
                lblTargetTemperature.Visible = True
                lblHeater.Visible = True
                lblFans.Visible = True
            End If

        Catch ex As Exception

            ' Any exception in the cycle ends up here, including hardware read failures and CDbl
            ' parse failures. All five timers are stopped, so readings resume only after they are
            ' enabled again.
            MsgBox("Cannot read TCS Hardware. Check to see if COM port is connected.", MsgBoxStyle.Critical)
            Timer1.Enabled = False
            Timer2.Enabled = False
            Timer3.Enabled = False
            Timer4.Enabled = False
            Timer5.Enabled = False
            stUpdate.ForeColor = Color.Black

            AmbientC.Visible = False
            AmbientC.Enabled = False
            PrimaryC.Visible = False
            PrimaryC.Enabled = False
            SecondaryC.Visible = False
            SecondaryC.Enabled = False
            lblTargetTemperature.Visible = False
            lblHeater.Visible = False
            lblFans.Visible = False
            lblFansT.Visible = False
            lblPrimaryT.Visible = False
            lblSecondaryT.Visible = False
            ' The connection status text is changed here so the failed connection is visible after
            ' the message box closes.
            stConnection.Text = "Not Connected.x"
            rbtnOFF.Checked = True
            lblStar.Visible = False

        End Try

        ' This runs on every path, including after Exit Try and after the catch block. The
        ' interval is therefore 5000 ms whenever Timer1 is enabled again.
        Timer1.Interval = 5000

    End Sub
End Class
