''' <summary>
''' Plots three temperatures, read from the main form's labels, as a rolling smoothed line chart.
''' Each Timer1 tick adds one point per series, with ambient carrying a time-of-day X label, and
''' trims the oldest once 32 are held. That tick also enables Timer2. Timer2 then updates the date
''' label and uses the radio selection to stop Timer1 or keep it running at 10000, 60000 or 900000
''' ms. The interval buttons force themselves checked and start Timer1.
''' </summary>
Public Class Chart

    Dim Timer2count As Integer
    Dim time As String
    Private Sub Chart_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Visible = True
        Form1.Timer7.Enabled = True
        ' All three series get the same tension and line width so the curves look alike.
        Chart1.Series(0)("LineTension") = ".3"
        Chart1.Series(1)("LineTension") = ".3"
        Chart1.Series(2)("LineTension") = ".3"
        ' Lets the Y axis fit the temperature range instead of always including zero.
        Chart1.ChartAreas(0).AxisY.IsStartedFromZero = False
        Chart1.Series(0).BorderWidth = 2
        Chart1.Series(1).BorderWidth = 2
        Chart1.Series(2).BorderWidth = 2
        ' Timer2 stays off until Timer1's first tick enables it.
        If rbtn5seconds.Checked = False Then
            Form1.Timer1.Enabled = True
            Timer2.Enabled = False
        End If
    End Sub


    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Chart1.ResetAutoValues()
        Me.Enabled = True
        ' Only series 0 is counted because all three gain and lose points together; at 32 one is
        ' removed before one is added, so the count stays at 32.
        If Chart1.Series(0).Points.Count = 32 Then
            Chart1.Series(0).Points.RemoveAt(0)
            Chart1.Series(1).Points.RemoveAt(0)
            Chart1.Series(2).Points.RemoveAt(0)
        End If
        ' For example, 3:07 PM gives "3:07:PM".
        time = Format(Now, "h:mm:tt")
        Try
            ' The Y values come from the main screen's label text, so text that cannot be read as
            ' a number throws and lands in the catch below, before any series gets a point.
            Dim PrimaryTemp As Double = Form1.PrimaryC.Text
            Dim SecondaryTemp As Double = Form1.SecondaryC.Text
            Chart1.Series(0).Points.AddXY(time, Form1.AmbientC.Text)
            Chart1.Series(1).Points.AddY(PrimaryTemp)
            Chart1.Series(2).Points.AddY(SecondaryTemp)
            Chart1.ResetAutoValues()
        Catch ex As Exception
            MsgBox("Temperature range exceeds chart range. Try when the temperature differential of the the Ambient and Primary or Secondary is less than 15F or 9C to display chart.")
        End Try

        Timer2.Enabled = True
    End Sub

    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        lblDate.Text = Now
        ' With rbtn5seconds checked, Timer1 stops adding points while Timer2 keeps updating the
        ' date.
        If rbtn5seconds.Checked = True Then
            Timer1.Stop()
        End If

        If rbtn5seconds.Checked = False Then
            Timer1.Start()
            If rbtn10.Checked = True Then
                Timer1.Interval = 10000
            End If
            If rbtn1min.Checked = True Then
                Timer1.Interval = 60000
            End If
            If rbtn15min.Checked = True Then
                Timer1.Interval = 900000
            End If
        End If
    End Sub

    Private Sub rbtn5seconds_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbtn5seconds.Click
        ' Clicking an already checked button cannot uncheck it; the Checked access is late-bound
        ' on the Object sender.
        If sender.Checked = False Then
            sender.Checked = True
        End If
    End Sub

    Private Sub rbtn10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbtn10.Click
        If sender.Checked = False Then
            sender.Checked = True
        End If
        Timer1.Start()
    End Sub

    Private Sub rbtn1min_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbtn1min.Click
        If sender.Checked = False Then
            sender.Checked = True
        End If
        Timer1.Start()
    End Sub

    Private Sub rbtn15min_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbtn15min.Click
        If sender.Checked = False Then
            sender.Checked = True
        End If
        Timer1.Start()
    End Sub
End Class
