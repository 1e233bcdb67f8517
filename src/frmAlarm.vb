' Schedules a start and end time at which the main form, Form1, is switched into Auto mode and
' later back to Off. The Set button checks the two pickers, locks them and starts Timer1. Each
' Timer1 tick compares the clock with the pickers: at the start time it locks Form1's mode
' buttons, and at the end time it restores them. Cancel does the same restore early, while Timer2
' only refreshes the clock labels.
Imports WindowsApplication1.Form1

Public Class frmAlarm

    Private Sub frmAlarm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Timer2.Enabled = True
        ' The pickers start at the time the form was made. Under Mono an edit keeps its fraction
        ' of a second, and Timer1 reads the clock in whole seconds, so the fraction is dropped here.
        StartTime.Value = StartTime.Value.AddTicks(-StartTime.Value.Ticks Mod TimeSpan.TicksPerSecond)
        EndTime.Value = EndTime.Value.AddTicks(-EndTime.Value.Ticks Mod TimeSpan.TicksPerSecond)
    End Sub

    Private Sub btnAlarmSet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAlarmSet.Click

        ' The date and time are joined into text, and each comparison below reads that text back
        ' as a date, so the current moment has only whole-second precision.
        Dim CurrentDateTime As String
        CurrentDateTime = Today & " " & TimeOfDay

        If StartTime.Value = EndTime.Value Then
            MsgBox("Start date and end date can not be the same. Please try again.", MsgBoxStyle.Exclamation)
        ElseIf StartTime.Value <= CurrentDateTime Or EndTime.Value <= StartTime.Value Or EndTime.Value <= CurrentDateTime Then
            MsgBox("Start and end time must be in the future and in the correct sequence.  Please check your start and end dates and times.", MsgBoxStyle.Exclamation)
        Else
            StartTime.Enabled = False
            EndTime.Enabled = False
            btnAlarmSet.Hide()
            btnAlarmCANCEL.Show()

            Form1.lblAlarmON.Show()

            Timer1.Enabled = True
            Timer1.Start()

        End If

    End Sub

    ''' <summary>
    ''' Timer2 is enabled on load and keeps running whether or not an alarm is set.
    ''' </summary>
    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        lblCurTime.Text = TimeOfDay
        lblCurDate.Text = Today
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Dim CurrentDateTime As String
        CurrentDateTime = Today & " " & TimeOfDay

        ' Start fires on the first tick at or after the picker value. It locks Off, so it fires
        ' once.
        If CurrentDateTime >= StartTime.Value And Form1.rbtnOFF.Enabled Then
            Form1.rbtnAuto.Checked = True
            Form1.lblAlarmON.Visible = False
            Form1.picbxAlarminProgress.Visible = True
            Form1.rbtnOFF.Enabled = False
            Form1.rbtnManual.Enabled = False

        End If
        ' This test is separate from the start test, so a tick that comes late past both times
        ' runs the start steps and then this restore in the same tick.
        If CurrentDateTime >= EndTime.Value Then
            btnAlarmSet.Show()
            btnAlarmCANCEL.Hide()
            Form1.lblAlarmON.Hide()
            Form1.picbxAlarminProgress.Hide()
            Timer1.Stop()
            Timer1.Enabled = False
            Form1.rbtnOFF.Enabled = True
            Form1.rbtnManual.Enabled = True
            Form1.rbtnOFF.Checked = True
            StartTime.Enabled = True
            EndTime.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' This resets the same state as the end branch of Timer1_Tick, and the two must be kept in
    ''' step; otherwise Form1 could be left with its mode buttons locked.
    ''' </summary>
    Private Sub btnAlarmCANCEL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAlarmCANCEL.Click
        StartTime.Enabled = True
        EndTime.Enabled = True
        btnAlarmSet.Show()
        btnAlarmCANCEL.Hide()
        Form1.lblAlarmON.Hide()
        Form1.picbxAlarminProgress.Hide()
        Timer1.Stop()
        Form1.rbtnOFF.Enabled = True
        Form1.rbtnManual.Enabled = True
        Timer1.Enabled = False
        Form1.rbtnOFF.Checked = True
    End Sub

    ''' <summary>
    ''' Hiding keeps the form and its Timer1 alive, so an alarm that is already set still fires
    ''' after OK.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Me.Hide()
    End Sub

End Class
