' Stand-in for the Windows Media Player ActiveX control (there is no sound device here). Setting
' URL "plays" the file by writing "play <file name>" to standard output, Ctlcontrols.stop() writes
' "stop", and settings.setMode keeps the mode (such as "loop") that was set.
Namespace Global.AxWMPLib

    Public Class AxWindowsMediaPlayer
        Inherits System.Windows.Forms.Control
        Implements System.ComponentModel.ISupportInitialize

        Private _url As String
        Public Property OcxState As System.Windows.Forms.AxHost.State
        Public ReadOnly Property Ctlcontrols As New PlayerControls
        Public ReadOnly Property settings As New PlayerSettings

        Public Property URL As String
            Get
                Return _url
            End Get
            Set(ByVal value As String)
                _url = value
                Console.WriteLine("play " & System.IO.Path.GetFileName(value.Replace("\", "/")))
            End Set
        End Property

        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class PlayerControls
        Public Sub [stop]()
            Console.WriteLine("stop")
        End Sub
    End Class

    Public Class PlayerSettings
        Private ReadOnly _modes As New Dictionary(Of String, Boolean)

        Public Sub setMode(ByVal mode As String, ByVal enable As Boolean)
            _modes(mode) = enable
        End Sub
    End Class

End Namespace
