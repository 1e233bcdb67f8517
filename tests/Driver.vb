Imports WindowsApplication1.My

''' <summary>
''' Starts the program's forms as its Sub Main does and answers the message boxes that they raise.
''' </summary>
Friend Module Driver
    ''' <summary>What the stand-ins wrote: relay lines and the media player's lines.</summary>
    Friend Output As IO.StringWriter
    ''' <summary>The text of every message box that was answered, in order.</summary>
    Friend ReadOnly Messages As New List(Of String)
    ''' <summary>The button pressed in the next message boxes ("OK", "Yes" or "No").</summary>
    Friend Answer As String = "OK"
    Private Answerer As Timer

    Friend ReadOnly Property Form1 As Global.WindowsApplication1.Form1
        Get
            Return MyProject.Forms.Form1
        End Get
    End Property

    ''' <summary>
    ''' Closes every form of an earlier test, applies the default settings and the test's own, lets
    ''' the stand-in board answer with the given readings and shows Form1, which runs Form1_Load.
    ''' </summary>
    Friend Sub StartProgram(Optional ByVal readings As String = "512,480,530", Optional ByVal settings As Action(Of MySettings) = Nothing)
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
        Answer = "OK"
        If Answerer Is Nothing Then
            Answerer = New Timer With {.Interval = 50}
            AddHandler Answerer.Tick, AddressOf AnswerMessageBoxes
            Answerer.Start()
        End If
        Form1.Show()
        Application.DoEvents()
    End Sub

    ''' <summary>The lines the stand-ins wrote since the last call.</summary>
    Friend Function TakeOutput() As String()
        Dim lines As String() = Output.ToString().Split({Environment.NewLine}, StringSplitOptions.RemoveEmptyEntries)
        Output.GetStringBuilder().Clear()
        Return lines
    End Function

    ''' <summary>Runs a form's private event handler, such as a timer's Tick.</summary>
    Friend Sub Raise(ByVal target As Object, ByVal handler As String)
        target.GetType().GetMethod(handler, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance).Invoke(target, {target, EventArgs.Empty})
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
