Imports WindowsApplication1.My

''' <summary>
''' Checks the log that Auto mode writes on Timer6, its archiving under a timestamped name, and the
''' logging chart that reads it. WriteLog builds a log in the program's line format, one line per 5
''' seconds, with primary and secondary one and two degrees above ambient. The constructor and
''' Dispose both delete every log and archive in the working folder, so each test starts and ends
''' without one.
''' </summary>
Public Class LoggingTests
    Implements IDisposable

    ' The program's own log path; without a drive C: it is a file of that name in the working folder.
    Private Const LogFile As String = "C:\Users\Public\Documents\LORSAZA\Log.txt"

    Public Sub New()
        Dispose()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each logged In IO.Directory.GetFiles(".", "*Log*.txt").Where(Function(f) f.Contains("LORSAZA"))
            IO.File.Delete(logged)
        Next
    End Sub

    Private Shared Function Archives() As String()
        Return IO.Directory.GetFiles(".", "*Log-*.txt").Where(Function(f) f.Contains("LORSAZA")).ToArray()
    End Function

    Private Shared Sub WriteLog(ByVal ambient As IEnumerable(Of Integer))
        IO.File.WriteAllLines(LogFile, ambient.Select(Function(a, i) Now.AddSeconds(5 * i) & ",Fans OFF,Primary Heater OFF,Secondary Heater OFF," & a & ".0 C," & (a + 1) & ".0 C," & (a + 2) & ".0 C"))
    End Sub

    <Theory>
    <InlineData(True, "25.1 C", "31.9 C", "23.4 C")>
    <InlineData(False, "77.3F", "89.4F", "74.0F")>
    Public Sub AutoWithLogOnWritesALineEveryTick(ByVal celsius As Boolean, ByVal ambient As String, ByVal primary As String, ByVal secondary As String)
        StartProgram("512,440,530", Sub(s)
                                        s.LogON = True
                                        s.Celsius = celsius
                                    End Sub)
        Form1.rbtnAuto.PerformClick()
        Assert.True(Form1.Timer6.Enabled)
        Tick("Timer1_Tick")
        Tick("Timer2_Tick")
        ' One Timer1 and one Timer2 tick set the temperatures and switch the fans on; two Timer6
        ' ticks then write two lines.
        Tick("Timer6_Tick", 2)
        Dim lines = IO.File.ReadAllLines(LogFile)
        Assert.Equal(2, lines.Length)
        Dim fields = lines(1).Split(","c)
        Assert.InRange(CDate(fields(0)), Now.AddSeconds(-10), Now)
        ' Celsius puts a space before the unit and Fahrenheit does not.
        Assert.Equal({"Fans ON", "Primary Heater OFF", "Secondary Heater OFF", ambient, primary, secondary}, fields.Skip(1))
        Assert.Equal(5000, Form1.Timer6.Interval)
    End Sub

    <Fact>
    Public Sub EnteringAutoArchivesTheOldLog()
        WriteLog({20, 21})
        StartProgram(settings:=Sub(s) s.LogON = True)
        Form1.rbtnAuto.PerformClick()
        ' Entering Auto with logging on moves the old log to a name of Log- plus a 14-digit
        ' timestamp and leaves an empty log behind.
        Dim archive = Archives().Single()
        Assert.Matches("Log-\d{14}\.txt$", archive)
        Assert.Equal(2, IO.File.ReadAllLines(archive).Length)
        Assert.Empty(IO.File.ReadAllLines(LogFile))
    End Sub

    <Fact>
    Public Sub LoggingChartPlotsTheSmoothedLog()
        WriteLog({10, 20, 30, 40, 50, 60, 70, 80, 90, 100, 110, 120})
        StartProgram()
        Form1.LoggingChartToolStripMenuItem.PerformClick()
        Dim chart = MyProject.Forms.LoggingChart
        Assert.True(chart.Visible)
        Assert.Equal(" 12 logged datapoints", chart.DataPoints.Text)
        Assert.True(chart.Timer1.Enabled)
        ' Twelve lines give five points. Consecutive points differ by 190/19 = 10, one line's
        ' step, so the window moves one line per point. Series 1 starts at 819/19, exactly 800/19
        ' + 1 like the primary column.
        Dim ambient = chart.Chart1.Series(0).Points.Select(Function(p) p.YValues(0)).ToArray()
        Assert.Equal(5, ambient.Length)
        Assert.Equal(800 / 19, ambient(0), 6)
        Assert.Equal(990 / 19, ambient(1), 6)
        Assert.Equal(819 / 19, chart.Chart1.Series(1).Points(0).YValues(0), 6)
        Raise(chart, "Timer1_Tick")
        Assert.Equal(5, chart.Chart1.Series(2).Points.Count)
        Assert.Equal(5000, chart.Timer1.Interval)
        chart.Button2.PerformClick()
        Assert.False(chart.Visible)
    End Sub

    <Fact>
    Public Sub LoggingChartWithTooFewPointsSaysHowLongToWait()
        WriteLog({10, 20, 30, 40})
        StartProgram()
        Form1.LoggingChartToolStripMenuItem.PerformClick()
        Assert.StartsWith("4 data points have been logged. At least 12 are required", Messages.Single())
        ' With 12 lines needed and 4 logged, 8 more lines at 5 s each make the 40 seconds.
        Assert.Contains("wait  40 seconds", Messages.Single())
        Assert.False(MyProject.Forms.LoggingChart.Visible)
    End Sub

    <Fact>
    Public Sub LoggingChartWithoutALogSaysItIsMissing()
        StartProgram()
        Form1.LoggingChartToolStripMenuItem.PerformClick()
        Assert.StartsWith("Log file is missing.", Messages.Single())
    End Sub

    <Fact>
    Public Sub ClearLogArchivesTheLogAndClosesTheChart()
        WriteLog(Enumerable.Range(10, 12))
        StartProgram()
        Form1.LoggingChartToolStripMenuItem.PerformClick()
        ' Button1 archives the log and closes the chart; the archive keeps all 12 lines and its
        ' timestamp is the current time.
        MyProject.Forms.LoggingChart.Button1.PerformClick()
        Assert.False(MyProject.Forms.LoggingChart.Visible)
        Assert.False(IO.File.Exists(LogFile))
        Assert.Equal(12, IO.File.ReadAllLines(Archives().Single()).Length)
        Dim stamp = Text.RegularExpressions.Regex.Match(Archives().Single(), "Log-(\d{14})\.txt$").Groups(1).Value
        Assert.InRange(DateTime.ParseExact(stamp, "yyyyMMddHHmmss", Nothing), Now.AddSeconds(-10), Now)
    End Sub
End Class
