Imports WindowsApplication1.My

''' <summary>
''' Checks the connection to the relay board and the OFF and Manual modes, reading relay commands as
''' lines in the captured console output. Passing Nothing as readings to StartProgram makes the
''' board absent, so connecting fails. Relays are numbered 0 for the fans, 1 for the primary heater,
''' 2 for the secondary heater and 3 for the aux output.
''' </summary>
Public Class RelayBoardTests

    <Fact>
    Public Sub AutoStartSelectsAuto()
        ' With AutoStart, the start itself connects on the default port COM3 and enters Auto with
        ' Timer1 running.
        StartProgram(settings:=Sub(s) s.AutoStart = True)
        Assert.Equal("Connected on COM3", Form1.stConnection.Text)
        Assert.True(Form1.rbtnAuto.Checked)
        Assert.True(Form1.Timer1.Enabled)
    End Sub

    <Theory>
    <InlineData("Yes", "COM3")>
    <InlineData("No", "COM3")>
    <InlineData("Yes", "")>
    Public Sub MissingBoardAsksWhetherToGoOn(ByVal answer As String, ByVal comPort As String)
        ' Only the No case runs Form1 in its own message loop, since No ends the program and
        ' StartProgram returns when it does; an empty ComPort answered with Yes gets the same
        ' question.
        StartProgram(readings:=Nothing, settings:=Sub(s) s.ComPort = comPort, answer:=answer, run:=answer = "No")
        Assert.Equal("Not connected. Select Yes to select Com Port from Configuration Menu and connect to TCS hardware or click No to exit.", Messages.Single())
        If answer = "Yes" Then
            Assert.Equal("Not Connected.", Form1.stConnection.Text)
            Assert.True(Form1.rbtnOFF.Checked)
        Else
            ' RunTimedOut being false means the program ended by itself within the 10-second
            ' limit.
            Assert.False(RunTimedOut)
        End If
    End Sub

    <Fact>
    Public Sub SerialPortDialogConnectsToTheChosenPort()
        StartProgram()
        Form1.SerialToolStripMenuItem.PerformClick()
        Dim dialog = MyProject.Forms.fmSerialPort
        ' The dialog lists the machine's serial ports in ordinal order; connecting to the selected
        ' one updates the status, the button text and the saved ComPort.
        Assert.Equal(IO.Ports.SerialPort.GetPortNames().OrderBy(Function(p) p, StringComparer.Ordinal), dialog.cmbPorts.Items.Cast(Of String))
        dialog.btnConnect.PerformClick()
        Assert.Equal("Connected on " & CStr(dialog.cmbPorts.SelectedItem), Form1.stConnection.Text)
        Assert.Equal("Connected", dialog.btnConnect.Text)
        Assert.Equal(CStr(dialog.cmbPorts.SelectedItem), MySettings.Default.ComPort)
        dialog.Button1.PerformClick()
        Assert.False(dialog.Visible)
        Assert.Empty(Messages)
    End Sub

    <Fact>
    Public Sub SerialPortDialogWithNoBoardAnsweringLeavesTheProgramNotConnected()
        StartProgram()
        Form1.SerialToolStripMenuItem.PerformClick()
        ' Removing the readings after the dialog opens makes the connect attempt find no board.
        Environment.SetEnvironmentVariable("NCD_AD8", Nothing)
        MyProject.Forms.fmSerialPort.btnConnect.PerformClick()
        Assert.Equal("Not the correct port. TCS is not connected.", Messages(0))
        Assert.StartsWith("Please check your power cable", Messages(1))
        Assert.Equal("Not Connected", Form1.stConnection.Text)
        Assert.Equal("Connect", MyProject.Forms.fmSerialPort.btnConnect.Text)
    End Sub

    <Fact>
    Public Sub ConnectAndTheNotConnectedGuardsFallBackToOff()
        StartProgram()
        Form1.rbtnManual.PerformClick()
        Form1.btnFansON.PerformClick()
        Form1.SerialToolStripMenuItem.PerformClick()
        TakeOutput()
        ' Connecting while Manual has the fans on first sends all relays off, then falls back to
        ' OFF with Timer1 stopped.
        MyProject.Forms.fmSerialPort.btnConnect.PerformClick()
        Assert.Equal("all relays off", TakeOutput().First(Function(l) l.Contains("relay")))
        Assert.True(Form1.rbtnOFF.Checked)
        Assert.False(Form1.Timer1.Enabled)
        ' This second start has no board and answers Yes: Manual and Auto both fall back to OFF,
        ' and Auto shows a message.
        StartProgram(readings:=Nothing, answer:="Yes")
        Form1.rbtnManual.PerformClick()
        Assert.True(Form1.rbtnOFF.Checked)
        Form1.rbtnAuto.PerformClick()
        Assert.True(Form1.rbtnOFF.Checked)
        Assert.Contains("Not connected. Please connect to Com Port and try again.", Messages)
        Environment.SetEnvironmentVariable("NCD_AD8", "512,480,530")
        Form1.SerialToolStripMenuItem.PerformClick()
        TakeOutput()
        ' Connecting once the board answers sends a single all relays off line.
        MyProject.Forms.fmSerialPort.btnConnect.PerformClick()
        Assert.Equal({"all relays off"}, TakeOutput())
    End Sub

    <Fact>
    Public Sub DisconnectStopsEveryTimerAndClosesThePort()
        StartProgram()
        Form1.rbtnAuto.PerformClick()
        Form1.SerialToolStripMenuItem.PerformClick()
        ' Disconnect stops all seven timers and returns to OFF; afterwards the aux button writes
        ' no relay line, and closing the dialog warns.
        MyProject.Forms.fmSerialPort.Disconnect.PerformClick()
        Dim timers = {Form1.Timer1, Form1.Timer2, Form1.Timer3, Form1.Timer4, Form1.Timer5, Form1.Timer6, Form1.Timer7}
        Assert.DoesNotContain(timers, Function(t) t.Enabled)
        Assert.True(Form1.rbtnOFF.Checked)
        Assert.Equal("Not Connected", Form1.stConnection.Text)
        TakeOutput()
        Form1.btnAuxOFF.PerformClick()
        Assert.DoesNotContain(TakeOutput(), Function(l) l.StartsWith("relay"))
        MyProject.Forms.fmSerialPort.Button1.PerformClick()
        Assert.StartsWith("No connection to the TCS hardware.", Messages.Last())
        Assert.False(MyProject.Forms.fmSerialPort.Visible)
    End Sub

    <Fact>
    Public Sub EnteringOffWhileNotConnectedWarns()
        StartProgram()
        Form1.SerialToolStripMenuItem.PerformClick()
        MyProject.Forms.fmSerialPort.Disconnect.PerformClick()
        ' The Enter handler is raised directly; with no connection it shows exactly one message.
        Raise(Form1, "rbtnOFF_Enter")
        Assert.Equal({"Not connected to device."}, Messages)
    End Sub

    <Fact>
    Public Sub ManualModeSwitchesEachRelay()
        StartProgram()
        TakeOutput()
        Form1.rbtnManual.PerformClick()
        ' Entering Manual first switches all relays off.
        Assert.Equal("all relays off", TakeOutput().Last(Function(l) l.Contains("relay")))
        Form1.btnFansON.PerformClick()
        Form1.btnFansOFF.PerformClick()
        Form1.btnPrimaryHeaterON.PerformClick()
        Form1.btnSecondaryHeaterON.PerformClick()
        Form1.btnAuxOFF.PerformClick()
        Form1.btnAuxON.PerformClick()
        Assert.Equal({"relay 0 on", "relay 0 off", "relay 1 on", "relay 2 on", "relay 3 on", "relay 3 off"},
                     TakeOutput().Where(Function(l) l.StartsWith("relay")))
        Assert.Equal({"Fans OFF", "Primary Heater ON", "Secondary Heater ON"}, {Form1.stRelay.Text, Form1.stPrimaryRelays.Text, Form1.stSecondaryRelay.Text})
        ' Timer1_Tick is public and is called directly; in Manual it sets the Manual status and
        ' keeps the temperatures shown.
        Form1.Timer1_Tick(Nothing, EventArgs.Empty)
        Assert.Equal("Manual Control ON", Form1.stUpdate.Text)
        Assert.True(Form1.PrimaryC.Visible)
    End Sub

    <Fact>
    Public Sub FansAndPrimaryHeaterLockEachOtherOut()
        StartProgram()
        Form1.rbtnManual.PerformClick()
        Form1.btnFansON.PerformClick()
        ' Switching either the fans or the primary heater on disables the other's ON button until
        ' it is switched off again.
        Assert.False(Form1.btnPrimaryHeaterON.Enabled)
        Form1.btnFansOFF.PerformClick()
        Assert.True(Form1.btnPrimaryHeaterON.Enabled)
        Form1.btnPrimaryHeaterON.PerformClick()
        Assert.False(Form1.btnFansON.Enabled)
        Form1.btnPrimaryHeaterOFF.PerformClick()
        Assert.True(Form1.btnFansON.Enabled)
    End Sub

    <Theory>
    <InlineData("Fans", "picFansON")>
    <InlineData("Fans Secondary", "picFansONSecondaryON")>
    <InlineData("Secondary", "picSecondaryHeaterON")>
    <InlineData("Primary", "picPrimaryHeaterON")>
    <InlineData("Primary Secondary", "picHeatersALLON")>
    <InlineData("", "picALLOFF")>
    Public Sub StatusPictureFollowsTheRelaysSwitchedOn(ByVal switchedOn As String, ByVal picture As String)
        StartProgram()
        Form1.rbtnManual.PerformClick()
        If switchedOn.Contains("Fans") Then Form1.btnFansON.PerformClick()
        If switchedOn.Contains("Primary") Then Form1.btnPrimaryHeaterON.PerformClick()
        If switchedOn.Contains("Secondary") Then Form1.btnSecondaryHeaterON.PerformClick()
        Dim pictures = {Form1.picFansON, Form1.picFansONSecondaryON, Form1.picSecondaryHeaterON, Form1.picPrimaryHeaterON, Form1.picHeatersALLON, Form1.picALLOFF}
        ' Exactly one status picture is visible; fans together with the primary heater is not a
        ' case, since the two lock each other out.
        Assert.Equal({picture}, pictures.Where(Function(p) p.Visible).Select(Function(p) p.Name))
    End Sub

    <Fact>
    Public Sub OffModeStopsEverything()
        StartProgram()
        Form1.rbtnAuto.PerformClick()
        TakeOutput()
        Form1.rbtnOFF.PerformClick()
        ' OFF stops the listed timers and sends all relays off.
        Assert.DoesNotContain({Form1.Timer1, Form1.Timer2, Form1.Timer3, Form1.Timer4, Form1.Timer5, Form1.Timer7}, Function(t) t.Enabled)
        Assert.Contains("all relays off", TakeOutput())
        Assert.Equal("All functions are stopped.", Form1.stUpdate.Text)
    End Sub

    <Fact>
    Public Sub OffAndManualShowEveryOutputOff()
        StartProgram()
        Form1.rbtnManual.PerformClick()
        Form1.btnFansON.PerformClick()
        Form1.btnSecondaryHeaterON.PerformClick()
        Form1.btnAuxOFF.PerformClick()
        Form1.rbtnOFF.PerformClick()
        Dim pictures = {Form1.picFansON, Form1.picFansONSecondaryON, Form1.picSecondaryHeaterON, Form1.picPrimaryHeaterON, Form1.picHeatersALLON, Form1.picALLOFF}
        Assert.Equal({"picALLOFF"}, pictures.Where(Function(p) p.Visible).Select(Function(p) p.Name))
        ' OFF leaves only the aux OFF button visible, and going through Manual and Auto again
        ' keeps that state.
        Assert.Equal({False, True}, {Form1.btnAuxON.Visible, Form1.btnAuxOFF.Visible})
        Form1.rbtnManual.PerformClick()
        Form1.btnAuxOFF.PerformClick()
        Form1.rbtnAuto.PerformClick()
        Form1.rbtnManual.PerformClick()
        Assert.Equal({False, True}, {Form1.btnAuxON.Visible, Form1.btnAuxOFF.Visible})
    End Sub

    <Theory>
    <InlineData(True)>
    <InlineData(False)>
    Public Sub CloseSwitchesTheRelaysOffAndEndsTheProgram(ByVal fromMenu As Boolean)
        StartProgram()
        Form1.rbtnManual.PerformClick()
        Form1.btnFansON.PerformClick()
        ' The reference is kept because the Form1 property, reached through My.Forms, returns a
        ' new default instance once the old one is disposed.
        Dim main = Form1
        TakeOutput()
        ' Both the Close menu item and Form.Close switch all relays off, stop Timer1 and dispose
        ' the form.
        If fromMenu Then main.CloseToolStripMenuItem.PerformClick() Else main.Close()
        Assert.Contains("all relays off", TakeOutput())
        Assert.False(main.Timer1.Enabled)
        Assert.True(main.IsDisposed)
    End Sub
End Class
