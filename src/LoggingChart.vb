' Draws a smoothed chart of three numeric columns from a comma-separated log file, and lets the
' user archive that file. GraphLog counts the log's lines and refuses to draw with fewer than 12.
' Otherwise it reads fields 4, 5 and 6 of each line, averages them over a sliding window of seven
' lines with fixed weights, and appends one point per line to series 0, 1 and 2, labelled with the
' time of day from field 0. The form's load and every tick of Timer1 call GraphLog, and the timer
' path clears all three series first so each refresh redraws the whole file. The first button
' renames the log with a timestamp suffix and closes the form.
Imports System.IO
Imports System.Text.RegularExpressions

Public Class LoggingChart

    ''' <summary>
    ''' Only appends points, so a caller that runs it again must clear the three series first, as
    ''' the timer handler and Button3_Click do; it also turns Timer1 on when there is enough data
    ''' and off when there is not, which decides whether refreshing continues.
    ''' </summary>
    Public Sub GraphLog()
        Dim LogFile As String
        ' Same fixed path as the one renamed in Button1_Click, so the two must change together.
        LogFile = "C:\Users\Public\Documents\LORSAZA\Log.txt"

        'If the file pointed to doesn't exist, then post a message and exit the sub
        If Not IO.File.Exists(LogFile) Then MsgBox("Log file is missing. Please enable logging on the configuration page.  If logging is enabled and AUTO mode is selected, please try again in a few seconds as the log.txt file has not yet been created.  If in OFF mode, there may be no log, even if Logging is enabled, as the file is only created if AUTO mode is enabled.  Create a new log file by switching from OFF mode to AUTO mode.", MsgBoxStyle.Critical) : Me.Close() : Exit Sub

        'Read how many data points are in the file
        Dim sReader As New StreamReader(LogFile)
        ' Splitting on newlines counts pieces, and a file ending in a newline gives one trailing
        ' empty piece, hence the minus one below; 12 lines plus a final newline give 13 pieces and
        ' numpoints 12.
        Dim results() As String = Regex.Split(sReader.ReadToEnd(), Environment.NewLine)
        Dim numpoints As Integer = results.Length
        sReader.Close()
        numpoints = numpoints - 1

        Dim secondsLeft As Integer
        Dim secondsLeftText As String

        ' The estimate counts five seconds for each line still missing toward 12 (12 × 5 = 60), so
        ' with 4 lines logged it reports 40 seconds.
        secondsLeft = 60 - (numpoints * 5)
        secondsLeftText = Str(secondsLeft)

        'If there are fewer than 12 data points, then warn the user
        'and give the estimate of how much longer he will have to wait
        If numpoints < 12 Then MsgBox(numpoints & " data points have been logged. At least 12 are required to dispaly the graph. Be sure Logging is enabled and AUTO mode is selected and wait " & secondsLeftText & " seconds and try again. ", MsgBoxStyle.Exclamation) : Me.Visible = False : Timer1.Enabled = False : Me.Close() : Exit Sub

        ''Otherwise, enable the timer that periodically refreshes the graph with newly available data which
        'may flow into the log.txt file.
        Timer1.Enabled = True

        '' Show the number of logged data points
        DataPoints.Text = Str(numpoints) & " logged datapoints"


        'Applies a Lineshape between the points--otherwise will remain squared off
        Chart1.Series(0)("LineTension") = ".4"
        Chart1.Series(1)("LineTension") = ".4"
        Chart1.Series(2)("LineTension") = ".4"

        ' Lets both axes fit the data range instead of being forced to include zero, so small
        ' changes in the averages stay visible.
        Chart1.ChartAreas(0).AxisY.IsStartedFromZero = False
        Chart1.ChartAreas(0).AxisX.IsStartedFromZero = False

        'Declare the variables
        Dim PrimaryPoint, SecondaryPoint As Double
        Dim AmbientPoint As Double
        Dim TimeDate As String

        'Obtains the time (to the minute) for the x axis
        TimeDate = Format(Now(), "h:mm:tt")

        Dim ambienttext As String
        Dim primarytext As String
        Dim secondarytext As String

        Dim r7Str As String
        Dim r7Array As Array
        Dim r7Array2 As String


        Dim AmbientPoint1, AmbientPoint2, AmbientPoint3, AmbientPoint4 As Double
        Dim AmbientPoint5, AmbientPoint6, AmbientPoint7 As Double

        Dim PrimaryPoint1, PrimaryPoint2, PrimaryPoint3, PrimaryPoint4 As Double
        Dim PrimaryPoint5, PrimaryPoint6, PrimaryPoint7 As Double

        Dim SecondaryPoint1, SecondaryPoint2, SecondaryPoint3, SecondaryPoint4 As Double
        Dim SecondaryPoint5, SecondaryPoint6, SecondaryPoint7 As Double

        Dim logStream As Object
        Dim tempdate As Date

        Try
            Dim fileSystemObject As Object
            fileSystemObject = CreateObject("Scripting.FileSystemObject")

            ' Mode 1 opens the file for reading only; this is a second pass over the file,
            ' separate from the line count above, and the plotted points come from this pass.
            logStream = fileSystemObject.OpenTextFile(LogFile, 1)

            Try
                Dim i As Integer

                ' The first seven lines only fill the seven-value window for each column and none
                ' of them is plotted, so a log of N lines gives N - 7 chart points (12 lines give
                ' 5).
                For i = 0 To 6
                    If i = 0 Then
                        r7Str = logStream.ReadLine
                        r7Array = Split(r7Str, ",")

                        ' Each column keeps only its first four characters before conversion, so
                        ' "23.456" becomes 23.4 and "1234.5" becomes 1234; a line with fewer than
                        ' seven fields or a non-numeric value throws and ends in the inner catch.
                        r7Array2 = r7Array(4)
                        r7Array2 = Strings.Left(r7Array2, 4)
                        AmbientPoint1 = CDbl(r7Array2)
                        r7Array2 = r7Array(5)
                        r7Array2 = Strings.Left(r7Array2, 4)
                        PrimaryPoint1 = CDbl(r7Array2)
                        r7Array2 = r7Array(6)


                        r7Array2 = Strings.Left(r7Array2, 4)
                        SecondaryPoint1 = CDbl(r7Array2)

                    End If


                    If i = 1 Then
                        r7Str = logStream.ReadLine
                        r7Array = Split(r7Str, ",")

                        r7Array2 = r7Array(4)
                        r7Array2 = Strings.Left(r7Array2, 4)
                        AmbientPoint2 = CDbl(r7Array2)
                        r7Array2 = r7Array(5)
                        r7Array2 = Strings.Left(r7Array2, 4)
                        PrimaryPoint2 = CDbl(r7Array2)
                        r7Array2 = r7Array(6)

                        r7Array2 = Strings.Left(r7Array2, 4)
                        SecondaryPoint2 = CDbl(r7Array2)

                    End If
                    If i = 2 Then
                        r7Str = logStream.ReadLine
                        r7Array = Split(r7Str, ",")

                        r7Array2 = r7Array(4)
                        r7Array2 = Strings.Left(r7Array2, 4)
                        AmbientPoint3 = CDbl(r7Array2)
                        r7Array2 = r7Array(5)
                        r7Array2 = Strings.Left(r7Array2, 4)
                        PrimaryPoint3 = CDbl(r7Array2)
                        r7Array2 = r7Array(6)

                        r7Array2 = Strings.Left(r7Array2, 4)
                        SecondaryPoint3 = CDbl(r7Array2)
                    End If
                    If i = 3 Then
                        r7Str = logStream.ReadLine
                        r7Array = Split(r7Str, ",")

                        r7Array2 = r7Array(4)
                        r7Array2 = Strings.Left(r7Array2, 4)
                        AmbientPoint4 = CDbl(r7Array2)
                        r7Array2 = r7Array(5)
                        r7Array2 = Strings.Left(r7Array2, 4)
                        PrimaryPoint4 = CDbl(r7Array2)
                        r7Array2 = r7Array(6)

                        r7Array2 = Strings.Left(r7Array2, 4)
                        SecondaryPoint4 = CDbl(r7Array2)

                    End If
                    If i = 4 Then
                        r7Str = logStream.ReadLine
                        r7Array = Split(r7Str, ",")

                        r7Array2 = r7Array(4)
                        r7Array2 = Strings.Left(r7Array2, 4)
                        AmbientPoint5 = CDbl(r7Array2)
                        r7Array2 = r7Array(5)
                        r7Array2 = Strings.Left(r7Array2, 4)
                        PrimaryPoint5 = CDbl(r7Array2)
                        r7Array2 = r7Array(6)

                        r7Array2 = Strings.Left(r7Array2, 4)
                        SecondaryPoint5 = CDbl(r7Array2)

                    End If
                    If i = 5 Then
                        r7Str = logStream.ReadLine
                        r7Array = Split(r7Str, ",")

                        r7Array2 = r7Array(4)
                        r7Array2 = Strings.Left(r7Array2, 4)
                        AmbientPoint6 = CDbl(r7Array2)
                        r7Array2 = r7Array(5)
                        r7Array2 = Strings.Left(r7Array2, 4)
                        PrimaryPoint6 = CDbl(r7Array2)
                        r7Array2 = r7Array(6)

                        r7Array2 = Strings.Left(r7Array2, 4)
                        SecondaryPoint6 = CDbl(r7Array2)

                    End If
                    If i = 6 Then
                        r7Str = logStream.ReadLine
                        r7Array = Split(r7Str, ",")

                        r7Array2 = r7Array(4)
                        r7Array2 = Strings.Left(r7Array2, 4)
                        AmbientPoint7 = CDbl(r7Array2)
                        r7Array2 = r7Array(5)
                        r7Array2 = Strings.Left(r7Array2, 4)
                        PrimaryPoint7 = CDbl(r7Array2)
                        r7Array2 = r7Array(6)

                        r7Array2 = Strings.Left(r7Array2, 4)
                        SecondaryPoint7 = CDbl(r7Array2)

                    End If

                Next i

                'Reading the rest of the log line by line
                Do Until logStream.AtEndOfStream

                    ' From here each line supplies a new value for each column as well as the
                    ' timestamp for its chart point.
                    r7Str = logStream.ReadLine

                    r7Array = Split(r7Str, ",")

                    r7Array2 = r7Array(4)
                    r7Array2 = Strings.Left(r7Array2, 4)
                    AmbientPoint = CDbl(r7Array2)
                    r7Array2 = r7Array(5)
                    r7Array2 = Strings.Left(r7Array2, 4)
                    PrimaryPoint = CDbl(r7Array2)
                    r7Array2 = r7Array(6)


                    r7Array2 = Strings.Left(r7Array2, 4)
                    SecondaryPoint = CDbl(r7Array2)

                    'Using a weighted average of the seven points and assigning that value to the current y-axis coordinate
                    ambienttext = ((AmbientPoint1 + 2 * AmbientPoint2 + 3 * AmbientPoint3 + 4 * AmbientPoint4 + 5 * AmbientPoint5 + 3 * AmbientPoint6 + AmbientPoint7)) / 19


                    ' The weights 1, 2, 3, 4, 5, 3, 1 sum to 19, so dividing by 19 gives a
                    ' weighted mean with the heaviest weight on the fifth of the seven values; a
                    ' window of six 10s followed by 29 gives (180 + 29) / 19 = 11. The result is
                    ' stored in a String variable.
                    primarytext = ((PrimaryPoint1 + 2 * PrimaryPoint2 + 3 * PrimaryPoint3 + 4 * PrimaryPoint4 + 5 * PrimaryPoint5 + 3 * PrimaryPoint6 + PrimaryPoint7)) / 19


                    secondarytext = (SecondaryPoint1 + 2 * SecondaryPoint2 + 3 * SecondaryPoint3 + 4 * SecondaryPoint4 + 5 * SecondaryPoint5 + 3 * SecondaryPoint6 + SecondaryPoint7) / 19


                    'Copy the points to the next point set so that the series shifts left like a string.

                    AmbientPoint1 = AmbientPoint2
                    AmbientPoint2 = AmbientPoint3
                    AmbientPoint3 = AmbientPoint4
                    AmbientPoint4 = AmbientPoint5
                    AmbientPoint5 = AmbientPoint6
                    AmbientPoint6 = AmbientPoint7
                    ' The average is taken before this shift, so the point plotted with a line's
                    ' timestamp is built from the seven lines before it, and the line's own values
                    ' count only from the next point on.
                    AmbientPoint7 = AmbientPoint


                    PrimaryPoint1 = PrimaryPoint2
                    PrimaryPoint2 = PrimaryPoint3
                    PrimaryPoint3 = PrimaryPoint4
                    PrimaryPoint4 = PrimaryPoint5
                    PrimaryPoint5 = PrimaryPoint6
                    PrimaryPoint6 = PrimaryPoint7
                    PrimaryPoint7 = PrimaryPoint



                    SecondaryPoint1 = SecondaryPoint2
                    SecondaryPoint2 = SecondaryPoint3
                    SecondaryPoint3 = SecondaryPoint4
                    SecondaryPoint4 = SecondaryPoint5
                    SecondaryPoint5 = SecondaryPoint6
                    SecondaryPoint6 = SecondaryPoint7
                    SecondaryPoint7 = SecondaryPoint

                    'cleans up the text field of the time which immediately follows the Data/Time:  text
                    ' Field 0 must parse as a date. TimeValue keeps only the time of day, which
                    ' becomes the x label.
                    tempdate = r7Array(0)
                    TimeDate = TimeValue(tempdate)

                    'Assigns the averaged line to the current coordinate in each of the three series
                    'Creates next timepoint by reading the timestamp data put in at smoothing calculations
                    'is derived from the average and each of the three new data coordinates are plotted in the three series

                    Chart1.Series(0).Points.AddXY(TimeDate, {ambienttext})
                    ' Each averaged string is passed as a one-element array of y values; series 0,
                    ' 1 and 2 receive fields 4, 5 and 6, so the series order in the chart must
                    ' match the column order in the log.
                    Chart1.Series(1).Points.AddXY(TimeDate, {primarytext})
                    Chart1.Series(2).Points.AddXY(TimeDate, {secondarytext})

                Loop

                ' Reached only when every line has been read and parsed.
                logStream.Close()
            Catch ex As Exception
                ' Any failure while reading or parsing, such as a line with too few fields or an
                ' unparsable number or date, arrives here; the stream is closed before the message
                ' and the form closing.
                logStream.Close()
                MsgBox("Not enough data!")
                Me.Close()
            End Try
        Catch ex As Exception
            ' Reached when the FileSystemObject cannot be created or the log cannot be opened.
            MsgBox("Not enough data!")
            Me.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Archives the current log under a timestamped name; afterwards no file exists at the fixed
    ''' path, so GraphLog reports it missing until a new log is created.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Try

            Dim LogFile As String
            Dim OldFileName As String
            Dim NewFileName As String
            LogFile = "C:\Users\Public\Documents\LORSAZA\Log.txt"

            ' If the log is missing the form stays open with no message. A failed rename shows
            ' its error.
            If IO.File.Exists(LogFile) Then
                OldFileName = My.Computer.FileSystem.GetName(LogFile)

                Dim time As String
                Dim stamp As String

                ' HH gives a 24-hour time, so 2:05:09 PM becomes "140509".
                time = Format(TimeOfDay, "HHmmss")
                ' Joins year, two-digit month, two-digit day and the time into one 14-digit stamp
                ' for four-digit years; padding keeps the last two characters of "0" plus the
                ' number, so 7 gives "07" and 12 gives "12" from "012".
                stamp = Year(Now) & Strings.Right("0" & Month(Now), 2) & Strings.Right("0" & Now.Day, 2) & time

                ' RenameFile takes a bare name rather than a path, so the file stays in its
                ' folder; "Log.txt" becomes "Log-" followed by the stamp and ".txt".
                NewFileName = Replace(OldFileName, ".txt", "-" & stamp & ".txt")
                Call My.Computer.FileSystem.RenameFile(LogFile, NewFileName)
                ' The form closes only after a successful rename; a failing rename jumps to the
                ' catch and leaves the form open.
                Me.Close()
                Exit Sub
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation)
        End Try
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Clears the three series and then rebuilds them from the whole log, the same way each timer
    ''' tick does.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Chart1.Series(0).Points.Clear()
        Chart1.Series(1).Points.Clear()
        Chart1.Series(2).Points.Clear()
        GraphLog()
    End Sub

    ''' <summary>
    ''' Draws on first show; if GraphLog finds the log missing or shorter than 12 lines, it closes
    ''' the form during load.
    ''' </summary>
    Private Sub LoggingChart_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        GraphLog()
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Timer1.Enabled = True
        ' Setting the interval on each tick fixes the refresh period at five seconds from then on;
        ' every refresh clears and rereads the whole log, so its cost grows with the log's length,
        ' and GraphLog may turn the timer off again if fewer than 12 lines remain.
        Timer1.Interval = 5000
        Chart1.Series(0).Points.Clear()
        Chart1.Series(1).Points.Clear()
        Chart1.Series(2).Points.Clear()
        GraphLog()

    End Sub
End Class
