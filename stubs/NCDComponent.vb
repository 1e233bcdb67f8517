' Stand-in for the NCD relay-board component and the ProXR board with AD8 inputs behind it (a
' device, not rebuilt here). While the port is open each relay command sets that relay and writes
' one line to standard output ("relay 0 on", "relay 2 off", "all relays off"); while it is closed
' nothing changes and nothing is written. Read10BitsValue answers from the environment variable
' NCD_AD8 (comma-separated 10-bit readings, channel 0 first); unset, no board answers.
Namespace Global.NCD

    Public Class NCDComponent
        Inherits System.ComponentModel.Component

        Private _isOpen As Boolean
        Private ReadOnly _relays(255) As Boolean

        Public Property BaudRate As Integer
        Public Property IPAddress As String
        Public Property IsTwoWay As Boolean
        Public Property Port As Integer
        Public Property PortName As String
        Public Property ReadTimeOut As Integer
        ''' <summary>Kept only: the stand-in never connects to the IP address.</summary>
        Public Property UsingComPort As Boolean
        Public ReadOnly Property ProXR As ProXRBoard

        Public Sub New(ByVal container As System.ComponentModel.IContainer)
            container.Add(Me)
            ProXR = New ProXRBoard(Me)
        End Sub

        Public Sub OpenPort()
            If String.IsNullOrEmpty(PortName) Then Throw New ArgumentException("No port name is set.")
            _isOpen = True
        End Sub

        Public Sub ClosePort()
            _isOpen = False
        End Sub

        Friend Sub SetRelay(ByVal relay As Integer, ByVal state As Boolean)
            If Not _isOpen Then Exit Sub
            _relays(relay) = state
            Console.WriteLine("relay " & relay & If(state, " on", " off"))
        End Sub

        Friend Sub SetAllRelaysOff()
            If Not _isOpen Then Exit Sub
            Array.Clear(_relays, 0, _relays.Length)
            Console.WriteLine("all relays off")
        End Sub

        Friend Function ReadChannel(ByVal channel As Integer) As Integer
            If Not _isOpen Then Throw New InvalidOperationException("The port is closed.")
            Dim readings As String = Environment.GetEnvironmentVariable("NCD_AD8")
            If String.IsNullOrEmpty(readings) Then Throw New TimeoutException("The board did not answer.")
            Dim values As String() = readings.Split(","c)
            If channel >= values.Length Then Throw New TimeoutException("The board did not answer.")
            Return Integer.Parse(values(channel).Trim())
        End Function
    End Class

    Public Class ProXRBoard
        Public ReadOnly Property RelayBanks As RelayBanks
        Public ReadOnly Property AD8 As AD8

        Friend Sub New(ByVal board As NCDComponent)
            RelayBanks = New RelayBanks(board)
            AD8 = New AD8(board)
        End Sub
    End Class

    Public Class RelayBanks
        Private ReadOnly _board As NCDComponent

        Friend Sub New(ByVal board As NCDComponent)
            _board = board
        End Sub

        Public Sub TurnOnRelay(ByVal relay As Integer)
            _board.SetRelay(relay, True)
        End Sub

        Public Sub TurnOffRelay(ByVal relay As Integer)
            _board.SetRelay(relay, False)
        End Sub

        ''' <summary>Bank 1 holds relays 0 to 7, bank 2 relays 8 to 15, and so on.</summary>
        Public Sub TurnOffRelayInBank(ByVal relay As Integer, ByVal bank As Integer)
            _board.SetRelay((bank - 1) * 8 + relay, False)
        End Sub

        Public Sub TurnOffAllRelays()
            _board.SetAllRelaysOff()
        End Sub
    End Class

    Public Class AD8
        Private ReadOnly _board As NCDComponent

        Friend Sub New(ByVal board As NCDComponent)
            _board = board
        End Sub

        Public Function Read10BitsValue(ByVal channel As Integer) As Integer
            Return _board.ReadChannel(channel)
        End Function
    End Class

End Namespace
