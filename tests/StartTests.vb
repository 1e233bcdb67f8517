<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Public Class StartTests

    <Fact>
    Public Sub StartOpensTheMainWindowConnectedOnTheSavedPort()
        Dim waitShown As Boolean
        ' The handler ORs every visibility change into waitShown, so it stays true if the config
        ' window was shown even briefly.
        StartProgram(settings:=Sub(s) AddHandler WindowsApplication1.My.MyProject.Forms.frmComPortConfig.VisibleChanged,
                                   Sub(form, e) waitShown = waitShown Or CType(form, Form).Visible)
        Assert.True(waitShown)
        ' Together with the flag above, this requires the window to have been shown and then
        ' hidden again.
        Assert.False(WindowsApplication1.My.MyProject.Forms.frmComPortConfig.Visible)
        Assert.Equal("AGO-Thermal Control System", Form1.Text)
        Assert.Equal("Connected on COM3", Form1.stConnection.Text)
        Assert.Empty(Messages)
    End Sub

    <Fact>
    Public Sub PauseReturnsAfterItsTime()
        StartProgram()
        ' Taken on the test thread so the task pauses this same window.
        Dim main = Form1
        ' Wait returns false after 5000 ms, so a Pause that never returns fails the test instead
        ' of hanging it.
        Assert.True(Threading.Tasks.Task.Run(Sub() main.Pause(50)).Wait(5000))
    End Sub

    <Fact>
    Public Sub AboutOpensItsWindow()
        StartProgram()
        Form1.AboutToolStripMenuItem.PerformClick()
        Assert.True(WindowsApplication1.My.MyProject.Forms.About.Visible)
        Assert.Equal("AGO-Thermal Control System", WindowsApplication1.My.MyProject.Forms.About.lblTitle.Text)
    End Sub
End Class
