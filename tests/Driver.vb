Imports WindowsApplication1.My

''' <summary>
''' Starts the program's forms as its Sub Main does and answers the message boxes that they raise.
''' </summary>
Friend Module Driver
    ''' <summary>What the stand-ins wrote: relay lines and the media player's lines.</summary>
    Friend Output As IO.StringWriter
    ''' <summary>The text of every message box that was answered, in order.</summary>
    Friend ReadOnly Messages As New List(Of String)
    ''' <summary>The button pressed in the message boxes ("OK", "Yes" or "No").</summary>
    Friend Answer As String = "OK"
    ''' <summary>Whether a run of the program had to be ended by the test after 10 seconds.</summary>
    Friend RunTimedOut As Boolean
    Private Answerer As Timer

    Friend ReadOnly Property Form1 As Global.WindowsApplication1.Form1
        Get
            Return MyProject.Forms.Form1
        End Get
    End Property

    ''' <summary>
    ''' Closes every form of an earlier test, applies the default settings and the test's own, lets
    ''' the stand-in board answer with the given readings (Nothing: no board) and shows Form1, which
    ''' runs Form1_Load; message boxes are answered with the given button. With run, Form1 runs in
    ''' its own message loop, as the program's Sub Main runs it, until the program ends.
    ''' </summary>
    Friend Sub StartProgram(Optional ByVal readings As String = "512,480,530", Optional ByVal settings As Action(Of MySettings) = Nothing, Optional ByVal answer As String = "OK", Optional ByVal run As Boolean = False)
        For Each openForm As Form In Application.OpenForms.Cast(Of Form).ToList()
            openForm.Dispose()
        Next
        MyProject.Forms.Form1 = Nothing
        MyProject.Forms.configmenu = Nothing
        MyProject.Forms.fmSerialPort = Nothing
        MyProject.Forms.Chart = Nothing
        MyProject.Forms.LoggingChart = Nothing
        MyProject.Forms.MiniTCS = Nothing
        MyProject.Forms.frmAlarm = Nothing
        MyProject.Forms.frmComPortConfig = Nothing
        MyProject.Forms.About = Nothing
        MySettings.Default.Reset()
        If settings IsNot Nothing Then settings(MySettings.Default)
        Environment.SetEnvironmentVariable("NCD_AD8", readings)
        Output = New IO.StringWriter()
        Console.SetOut(Output)
        Messages.Clear()
        Driver.Answer = answer
        If Answerer Is Nothing Then
            Answerer = New Timer With {.Interval = 50}
            AddHandler Answerer.Tick, AddressOf AnswerMessageBoxes
            Answerer.Start()
        End If
        If run Then
            RunTimedOut = False
            Dim limit As New Timer With {.Interval = 10000, .Enabled = True}
            AddHandler limit.Tick, Sub()
                                       limit.Stop()
                                       RunTimedOut = True
                                       Form1.Close()
                                   End Sub
            System.Windows.Forms.Application.Run(Form1)
            limit.Dispose()
        Else
            Form1.Show()
            Application.DoEvents()
        End If
    End Sub

    ''' <summary>The lines the stand-ins wrote since the last call.</summary>
    Friend Function TakeOutput() As String()
        Dim lines As String() = Output.ToString().Split({Environment.NewLine}, StringSplitOptions.RemoveEmptyEntries)
        Output.GetStringBuilder().Clear()
        Return lines
    End Function

    ''' <summary>Runs a form's private event handler, such as a timer's Tick.</summary>
    Friend Sub Raise(ByVal target As Object, ByVal handler As String, Optional ByVal e As EventArgs = Nothing)
        target.GetType().GetMethod(handler, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance).Invoke(target, {target, If(e, EventArgs.Empty)})
    End Sub

    ''' <summary>Runs Form1's timer handler the given number of times.</summary>
    Friend Sub Tick(ByVal handler As String, Optional ByVal times As Integer = 1)
        For i As Integer = 1 To times
            Raise(Form1, handler)
        Next
    End Sub

    Private Sub AnswerMessageBoxes(ByVal sender As Object, ByVal e As EventArgs)
        For Each box As Form In Application.OpenForms.Cast(Of Form).Where(Function(f) f.GetType().Name = "MessageBoxForm").ToList()
            Messages.Add(CStr(box.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(box)))
            Dim buttons = box.Controls.OfType(Of Button)()
            Dim pressed As Button = If(buttons.FirstOrDefault(Function(b) b.Text = Answer), buttons.First())
            pressed.PerformClick()
        Next
    End Sub
End Module
