' Connects the form to the relay board at startup and drives three relay outputs, for fans,
' primary heater and secondary heater, from button clicks. Form1_Load picks the resource folder,
' then opens the saved COM port unless simulation mode is checked. It probes the board with one
' analog read; if anything throws, a Yes/No dialog either resets the display to an idle state or
' ends the application thread. Each relay handler switches its relay, writes a fixed phrase into
' its status-strip label, then picks one status picture by comparing all three labels' texts.
' rbtnOFF_CheckedChanged stops the timers, turns every relay off and restores all three labels to
' their OFF phrases.
Imports NCD.NCDComponent
Imports System.IO
Imports System.IO.Ports

Partial Public Class Form1
    Inherits Form

    ''' <summary>
    ''' Runs once when the form loads. The resource prefix must be set here first, because every
    ''' sound handler below builds its file path from it.
    ''' </summary>
    Public Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Under a debugger the executable sits in a build output folder, so the path climbs two
        ' levels to reach the project's resources folder.
        If System.Diagnostics.Debugger.IsAttached Then
            ' If in debug mode use relative location of application (2 directories up) to get to resources.
            ResourceFilePathPrefix = System.IO.Path.GetFullPath(Application.StartupPath + "\..\..\resources\")
        Else
            ' If not in debug mode use "resources" located in same folder is exe.
            ResourceFilePathPrefix = Application.StartupPath + ("\resources\")
        End If
        'to get the com port available in the computer and connect to automatically 
        Dim ComPort As String
        ' GetPortNames lists the serial ports present on this machine, which may be none. Only its
        ' length is used, to decide between the connect branch and the fallback branch.
        Dim Ports As String() = Nothing
        Ports = IO.Ports.SerialPort.GetPortNames()
        Dim value As Integer
        ' The style sets a critical icon with Yes and No buttons, and makes No the default button.
        ' Pressing Enter on the dialog therefore chooses No, which exits the application.
        Dim MSGboxComPort As MsgBoxStyle = MsgBoxStyle.Critical + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2
        Dim MSGComport As String = "No Board Found"
        ' The port name comes from saved user settings, so it may be empty on a first run.
        ComPort = My.Settings.ComPort
        ' Sim holds "Yes" or "No" as text, copied from the simulation checkbox at load time only.
        Sim = If(configmenu.ChkbxSimMode.Checked, "Yes", "No")

        ' In simulation mode no port is opened at all; only the auto-start option is applied, in
        ' the Else branch.
        If configmenu.ChkbxSimMode.Checked = False Then
            ' This window is shown while the connection is attempted and hidden again after the
            ' Try block.
            frmComPortConfig.Show()

            ' The outer Catch handles exceptions from the connect branch. The fallback branch has
            ' its own inner Try, so its failures never reach the outer handler.
            Try
                'Checking to see if any boards were found on the com ports, 
                If Ports.Length > 0 And Not ComPort = Nothing Then
                    ' Shows the all-off picture and resets the relay buttons before connecting.
                    ' The ON buttons are hidden here and shown again a few lines below, so the net
                    ' result is that every ON and OFF button is visible and disabled.
                    picALLOFF.Visible = True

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
                    AmbientC.Enabled = False
                    stConnection.Visible = True
                    ' The status strip and the serial-port form's button report success before
                    ' OpenPort runs. If the open or the read throws, the outer Catch overwrites
                    ' them with "Not Connected." and "Connect".
                    stConnection.Text = "Connected on " + ComPort
                    fmSerialPort.btnConnect.ForeColor = Color.Red
                    fmSerialPort.btnConnect.Text = "Connected"
                    btnFansON.Visible = True
                    btnPrimaryHeaterON.Visible = True
                    btnSecondaryHeaterON.Visible = True
                    ' Port, mode and baud rate must be assigned before OpenPort, which uses them.
                    ' 115200 is fixed here and is not read from settings.
                    NcdComponent1.UsingComPort = True
                    NcdComponent1.PortName = ComPort
                    NcdComponent1.BaudRate = 115200
                    NcdComponent1.OpenPort()
                    ' The read on channel 0 serves as a connectivity probe. Opening a port gives
                    ' no proof that the board answers, so a failed read sends control to the outer
                    ' Catch. The result is not used further in this method.
                    value = NcdComponent1.ProXR.AD8.Read10BitsValue(0)
                    ' Auto mode is selected only after the port has opened and the probe read has
                    ' succeeded.
                    If configmenu.AutoStart.Checked = True Then
                        rbtnAuto.Checked = True
                    End If

                Else
                    'if connection to serial port is lost then:                   

                    Try

                        ' Reached when no ports are listed or no port name is saved. The open is
                        ' attempted only while the simulation warning label is hidden.
                        If Not lblSimModeWarning.Visible = True Then
                            NcdComponent1.UsingComPort = True
                            NcdComponent1.PortName = ComPort
                            NcdComponent1.BaudRate = 115200
                            NcdComponent1.OpenPort()

                            value = NcdComponent1.ProXR.AD8.Read10BitsValue(0)

                        End If

                    Catch ex As Exception

                        ' A failed open raises the dialog, whether no ports are listed or no port
                        ' name is saved.
                        If configmenu.ChkbxSimMode.Checked = False Then
                            ' The inner Catch repeats the simulation check, although this branch
                            ' runs only when the checkbox is clear. It hides the serial-port form
                            ' before asking the user.
                            fmSerialPort.Visible = False
                            Dim notfound As String
                            notfound = "Not connected. Select Yes to select Com Port from Configuration Menu and connect to TCS hardware or click No to exit."
                            ' Yes keeps the application running in a disconnected, idle state. Any
                            ' other answer, meaning No, calls ExitThread, which ends this thread's
                            ' message loop and closes its forms.
                            Select Case MsgBox(notfound, MSGboxComPort, MSGComport)
                                Case MsgBoxResult.Yes
                                    ' Checking rbtnOFF raises its CheckedChanged event when it was
                                    ' not already checked. That event stops the timers and tries
                                    ' TurnOffAllRelays, which shows its own board message if the
                                    ' call fails.
                                    rbtnOFF.Checked = True
                                    ' Blank readings and a visible all-off picture make clear that
                                    ' no values are being reported.
                                    AmbientC.Text = ""
                                    PrimaryC.Text = ""
                                    SecondaryC.Text = ""
                                    lblFansT.Text = ""
                                    lblSecondaryT.Text = ""
                                    lblPrimaryT.Text = ""
                                    picALLOFF.Visible = True

                                    ' Same button layout as the connected branch: both ON and OFF
                                    ' buttons end up visible, and all of them are disabled.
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
                                    AmbientC.Enabled = False
                                    stConnection.Visible = True
                                    stConnection.Text = "Not Connected."
                                    btnFansON.Visible = True
                                    btnPrimaryHeaterON.Visible = True
                                    btnSecondaryHeaterON.Visible = True
                                    ' Only the colour is reset here. The outer Catch also resets
                                    ' the button's text to "Connect".
                                    fmSerialPort.btnConnect.ForeColor = Color.Black
                                Case Else
                                    Application.ExitThread()
                            End Select
                        End If
                    End Try

                End If

            Catch ex As Exception
                ' Runs when OpenPort or the probe read in the connect branch throws. It may also
                ' follow the connected-state updates made just before that failure, which is why
                ' every one of them is reset below.
                Dim notconnected As String
                notconnected = "Not connected. Select Yes to select Com Port from Configuration Menu and connect to TCS hardware or click No to exit."
                Select Case MsgBox(notconnected, MSGboxComPort, MSGComport)

                    Case MsgBoxResult.Yes


                        ' Resets readings, pictures, buttons and status text to the idle state, so
                        ' the user can connect later from the configuration menu.
                        rbtnOFF.Checked = True
                        AmbientC.Text = ""
                        PrimaryC.Text = ""
                        SecondaryC.Text = ""
                        lblFansT.Text = ""
                        lblSecondaryT.Text = ""
                        lblPrimaryT.Text = ""
                        picALLOFF.Visible = True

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
                        AmbientC.Enabled = False
                        stConnection.Visible = True
                        stConnection.Text = "Not Connected."
                        btnFansON.Visible = True
                        btnPrimaryHeaterON.Visible = True
                        btnSecondaryHeaterON.Visible = True
                        fmSerialPort.btnConnect.ForeColor = Color.Black
                        ' Undoes the "Connected" caption that the connect branch set before the
                        ' failure.
                        fmSerialPort.btnConnect.Text = "Connect"
                    Case Else
                        Application.ExitThread()


                End Select

            End Try
            ' Hidden on every non-simulation path, whether the connection succeeded or not.
            frmComPortConfig.Hide()

        Else

            ' Simulation mode skips the board entirely, so auto-start is applied without any
            ' connection.
            If configmenu.AutoStart.Checked = True Then
                rbtnAuto.Checked = True
            End If

        End If

    End Sub

    ''' <summary>
    ''' Turns the fan relay on, relay index 0. The three status texts act as the shared state that
    ''' every handler reads to choose a status picture.
    ''' </summary>
    Private Sub btnFansON_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFansON.Click

        btnFansON.Visible = False
        btnFansOFF.Visible = True
        NcdComponent1.ProXR.RelayBanks.TurnOnRelay(0)
        ' Interlock: while the fans are on, the primary heater cannot be switched on. btnFansOFF
        ' re-enables it, and btnPrimaryHeaterON applies the reverse lock on the fans.
        btnPrimaryHeaterON.Enabled = False
        stRelay.Text = "Fans ON"
        If configmenu.chkbxSound.Checked = True Then
            ' Player 2 plays the click, and player 1 plays the fan sound, which continues until
            ' btnFansOFF or btnPrimaryHeaterON stops it.
            AxWindowsMediaPlayer2.URL = ResourceFilePathPrefix + "qclick.wav"
            AxWindowsMediaPlayer1.URL = ResourceFilePathPrefix + "fan.wav"

        End If


        ' The text is set on the line above, so this check sees the new fan state. The comparisons
        ' match the exact phrases, so a phrase changed in any handler also changes which picture
        ' appears. Example: with both heaters off, only this block matches, leaving only the fans
        ' picture visible.
        If stRelay.Text = "Fans ON" And stPrimaryRelays.Text = "Primary Heater OFF" And stSecondaryRelay.Text = "Secondary Heater OFF" Then
            picALLOFF.Visible = False
            picHeatersALLON.Visible = False
            picPrimaryHeaterON.Visible = False
            picSecondaryHeaterON.Visible = False
            picFansON.Visible = True
            picFansONSecondaryON.Visible = False

        End If
        ' Fans on with the secondary heater on shows the combined fans-and-secondary picture.
        If stRelay.Text = "Fans ON" And stPrimaryRelays.Text = "Primary Heater OFF" And stSecondaryRelay.Text = "Secondary Heater ON" Then
            picALLOFF.Visible = False

            picFansONSecondaryON.Visible = True
            picHeatersALLON.Visible = False
            picPrimaryHeaterON.Visible = False
            picSecondaryHeaterON.Visible = False
            picFansON.Visible = False

        End If
        ' Fans off with only the secondary heater on shows the secondary-only picture.
        If stRelay.Text = "Fans OFF" And stPrimaryRelays.Text = "Primary Heater OFF" And stSecondaryRelay.Text = "Secondary Heater ON" Then
            picALLOFF.Visible = False
            picFansONSecondaryON.Visible = False
            picHeatersALLON.Visible = False
            picPrimaryHeaterON.Visible = False
            picSecondaryHeaterON.Visible = True
            picFansON.Visible = False
            picFansONSecondaryON.Visible = False

        End If
    End Sub

    ''' <summary>
    ''' Turns the fan relay off and lifts the lock on the primary heater's ON button.
    ''' </summary>
    Private Sub btnFansOFF_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFansOFF.Click

        If configmenu.chkbxSound.Checked = True Then
            AxWindowsMediaPlayer2.URL = ResourceFilePathPrefix + "qclick.wav"
            ' Stopping player 1 ends the fan sound started by btnFansON.
            AxWindowsMediaPlayer1.Ctlcontrols.stop()
        End If
        btnFansON.Visible = True
        btnFansOFF.Visible = False
        btnPrimaryHeaterON.Enabled = True
        ' The new text is written before the relay call and before the picture checks, so every
        ' check below already sees "Fans OFF".
        stRelay.Text = "Fans OFF"
        ' Called with 0 and 1. The first argument matches the index passed to TurnOnRelay in
        ' btnFansON.
        NcdComponent1.ProXR.RelayBanks.TurnOffRelayInBank(0, 1)

        ' The same picture table as the other handlers, evaluated top to bottom. Where two blocks
        ' match, the later one decides what stays visible.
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

        ' Fans off with only the secondary heater on shows the secondary-only picture.
        If stRelay.Text = "Fans OFF" And stPrimaryRelays.Text = "Primary Heater OFF" And stSecondaryRelay.Text = "Secondary Heater ON" Then
            picALLOFF.Visible = False
            picFansONSecondaryON.Visible = False
            picHeatersALLON.Visible = False
            picPrimaryHeaterON.Visible = False

            picSecondaryHeaterON.Visible = True
            picFansON.Visible = False
        End If

        ' All three outputs off brings back the all-off picture and hides the others.
        If stRelay.Text = "Fans OFF" And stPrimaryRelays.Text = "Primary Heater OFF" And stSecondaryRelay.Text = "Secondary Heater OFF" Then
            picALLOFF.Visible = True
            picFansONSecondaryON.Visible = False
            picHeatersALLON.Visible = False
            picPrimaryHeaterON.Visible = False

            picSecondaryHeaterON.Visible = False
            picFansON.Visible = False

        End If

    End Sub

    ''' <summary>
    ''' Turns the secondary heater relay on, relay index 2. This heater has no lock on any other
    ''' button.
    ''' </summary>
    Private Sub btnSecondaryHeaterON_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSecondaryHeaterON.Click
        If configmenu.chkbxSound.Checked = True Then
            AxWindowsMediaPlayer2.URL = ResourceFilePathPrefix + "qclick.wav"
        End If
        btnSecondaryHeaterON.Visible = False
        btnSecondaryHeaterOFF.Visible = True
        NcdComponent1.ProXR.RelayBanks.TurnOnRelay(2)
        stSecondaryRelay.Text = "Secondary Heater ON"

        ' And binds tighter than Or, so the test is "Fans ON" Or ("" And secondary ON). With the
        ' secondary text just set ON, it passes when the fan text is "Fans ON" or empty, and shows
        ' the fans-and-secondary picture.
        If stRelay.Text = "Fans ON" Or stRelay.Text = "" And stSecondaryRelay.Text = "Secondary Heater ON" Then
            picALLOFF.Visible = False

            picFansONSecondaryON.Visible = True
            picHeatersALLON.Visible = False
            picPrimaryHeaterON.Visible = False

            picFansON.Visible = False
        End If
        ' Ignores the primary text, so it first shows the secondary-only picture even when the
        ' primary heater is on. The next block then corrects that.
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
    End Sub

    ''' <summary>
    ''' Turns the secondary heater relay off, using the same index 2 that btnSecondaryHeaterON
    ''' passes to TurnOnRelay.
    ''' </summary>
    Private Sub btnSecondaryHeaterOFF_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSecondaryHeaterOFF.Click
        If configmenu.chkbxSound.Checked = True Then
            AxWindowsMediaPlayer2.URL = ResourceFilePathPrefix + "qclick.wav"
        End If
        btnSecondaryHeaterON.Visible = True
        btnSecondaryHeaterOFF.Visible = False
        NcdComponent1.ProXR.RelayBanks.TurnOffRelayInBank(2, 1)
        ' The text is updated before the checks, so all of them below see "Secondary Heater OFF".
        stSecondaryRelay.Text = "Secondary Heater OFF"

        ' With the secondary heater now off and the fans on, the fans-only picture is shown.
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

        ' Fans off with only the primary heater still on shows the primary-only picture.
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

        ' All three texts off shows the all-off picture.
        If stRelay.Text = "Fans OFF" And stPrimaryRelays.Text = "Primary Heater OFF" And stSecondaryRelay.Text = "Secondary Heater OFF" Then
            picALLOFF.Visible = True
            picHeatersALLON.Visible = False
            picPrimaryHeaterON.Visible = False
            picSecondaryHeaterON.Visible = False
            picFansONSecondaryON.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' Turns the primary heater relay on, relay index 1. It also stops the fan sound, which pairs
    ''' with the fan interlock below.
    ''' </summary>
    Private Sub btnPrimaryHeaterON_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrimaryHeaterON.Click

        If configmenu.chkbxSound.Checked = True Then
            AxWindowsMediaPlayer2.URL = ResourceFilePathPrefix + "qclick.wav"

            AxWindowsMediaPlayer1.Ctlcontrols.stop()

        End If
        btnPrimaryHeaterON.Visible = False
        btnPrimaryHeaterOFF.Visible = True
        ' Interlock: the fans cannot be switched on while the primary heater is on.
        ' btnPrimaryHeaterOFF re-enables the button.
        btnFansON.Enabled = False
        NcdComponent1.ProXR.RelayBanks.TurnOnRelay(1)

        ' The primary text is set before the checks. Blocks that require "Primary Heater OFF"
        ' therefore cannot match in this handler.
        stPrimaryRelays.Text = "Primary Heater ON"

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
            picFansONSecondaryON.Visible = False

        End If

        If stRelay.Text = "Fans OFF" And stPrimaryRelays.Text = "Primary Heater OFF" And stSecondaryRelay.Text = "Secondary Heater ON" Then
            picALLOFF.Visible = False
            picFansONSecondaryON.Visible = False
            picHeatersALLON.Visible = False
            picPrimaryHeaterON.Visible = False

            picSecondaryHeaterON.Visible = True
            picFansON.Visible = False

        End If


        ' With the fans off, the secondary text decides between the primary-only picture and the
        ' both-heaters picture.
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
    End Sub


    ''' <summary>
    ''' Turns the primary heater relay off and re-enables the fans' ON button, lifting the
    ''' interlock.
    ''' </summary>
    Private Sub btnPrimaryHeaterOFF_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrimaryHeaterOFF.Click
        If configmenu.chkbxSound.Checked = True Then
            AxWindowsMediaPlayer2.URL = ResourceFilePathPrefix + "qclick.wav"

        End If
        btnPrimaryHeaterON.Visible = True
        btnPrimaryHeaterOFF.Visible = False
        ' Called with 1 and 1. The first argument matches the index passed to TurnOnRelay in
        ' btnPrimaryHeaterON.
        NcdComponent1.ProXR.RelayBanks.TurnOffRelayInBank(1, 1)
        btnFansON.Enabled = True

        stPrimaryRelays.Text = "Primary Heater OFF"

        ' Does not test the fan text, so the secondary-only picture appears whenever the secondary
        ' heater is on. Example: fans on, primary off, secondary on. This block shows the
        ' secondary picture, and the next two blocks do not match.
        If stPrimaryRelays.Text = "Primary Heater OFF" And stSecondaryRelay.Text = "Secondary Heater ON" Then
            picALLOFF.Visible = False
            picFansONSecondaryON.Visible = False
            picHeatersALLON.Visible = False
            picPrimaryHeaterON.Visible = False

            picSecondaryHeaterON.Visible = True
            picFansON.Visible = False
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

        ' All three outputs off shows the all-off picture.
        If stPrimaryRelays.Text = "Primary Heater OFF" And stSecondaryRelay.Text = "Secondary Heater OFF" And stRelay.Text = "Fans OFF" Then
            picALLOFF.Visible = True
            picFansONSecondaryON.Visible = False
            picHeatersALLON.Visible = False
            picPrimaryHeaterON.Visible = False
            picSecondaryHeaterON.Visible = False
            picFansON.Visible = False
            picFansONSecondaryON.Visible = False
        End If


    End Sub


    ''' <summary>
    ''' Returns the whole form to a stopped state. The handler does not test rbtnOFF.Checked.
    ''' CheckedChanged is raised both when the button becomes checked and when it becomes unchecked,
    ''' so this reset runs on either change.
    ''' </summary>
    Private Sub rbtnOFF_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbtnOFF.CheckedChanged


        ' Stops every timer this form drives, including the chart form's own timer, so no periodic
        ' work keeps reading the board or switching relays.
        Timer6.Stop()

        Chart.Visible = False
        Chart.Timer1.Enabled = False

        ' Timer1 to monitor bits at run mode

        Timer1.Enabled = False
        ' Resets Timer1 to a 1000 ms period, one second, which its next start will use.
        Timer1.Interval = 1000
        Timer2.Enabled = False
        Timer3.Enabled = False
        Timer4.Enabled = False
        Timer5.Enabled = False
        Timer7.Enabled = False
        lblStar.Visible = False

        ' Both menu items stay disabled until something re-enables them.
        MiniTCSToolStripMenuItem.Enabled = False
        TemperatureChartToolStripMenuItem.Enabled = False
        MiniTCSToolStripMenuItem.Enabled = False
        picPrimaryHeaterON.Visible = False
        picFansON.Visible = False
        picALLOFF.Visible = True
        picSecondaryHeaterON.Visible = False
        picHeatersALLON.Visible = False
        picFansONSecondaryON.Visible = False
        lblPrimaryTimer.Text = ""
        lblSecondarytimer.Text = ""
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
        ' Resetting both counters means the next run starts each heater countdown from zero.
        TimerCountPrimary = 0
        TimerCountSecondary = 0
        AmbientC.Visible = False

        AmbientC.Enabled = False
        PrimaryC.Visible = False

        PrimaryC.Enabled = False
        SecondaryC.Visible = False

        SecondaryC.Enabled = False
        btnAuxON.Enabled = False
        btnAuxOFF.Enabled = False
        btnAuxOFF.Visible = True
        btnAuxON.Visible = False
        lblTargetTemperature.Visible = False
        lblHeater.Visible = False
        lblFans.Visible = False
        lblFansT.Visible = False
        lblPrimaryT.Visible = False
        lblSecondaryT.Visible = False

        ' Restores the three status phrases that the relay handlers compare. Their picture checks
        ' then start from the all-off state, matching the pictures set above.
        stRelay.Text = "Fans OFF"
        stPrimaryRelays.Text = "Primary Heater OFF"
        stSecondaryRelay.Text = "Secondary Heater OFF"

        stUpdate.ForeColor = Color.Black
        stUpdate.Text = "All functions are stopped."


        ' The status text already says everything is stopped before the board is contacted. A
        ' failure here only adds the message, and the display stays reset.
        Try
            ' A relay board that cannot be reached lands in the Catch below.
            NcdComponent1.ProXR.RelayBanks.TurnOffAllRelays()

            ' Inside the Try, so the fan sound is stopped only when the relay call does not throw.
            If configmenu.chkbxSound.Checked = True Then
                AxWindowsMediaPlayer1.Ctlcontrols.stop()
            End If

        Catch Ex As Exception
            ' Shown for any exception from TurnOffAllRelays, whatever its cause.
            MsgBox("Board not connected. Check USB and power cable, and connection to Com Port.", MsgBoxStyle.Exclamation)

        End Try

    End Sub

End Class
