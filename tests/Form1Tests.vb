''' <summary>
''' Drives a shown Form1 through its controls and checks the values written to port 888, the status
''' bar and the four pin buttons. Tick fires the timers directly, and PortWrites collects the port
''' values printed during one action. Jobs that end the program run in a child process.
''' </summary>
Public Class Form1Tests
    Implements IDisposable

    ''' <summary>
    ''' xUnit creates a new instance for each test, so every test gets its own Form1, and Dispose
    ''' releases it.
    ''' </summary>
    Private ReadOnly frm As New Form1

    Public Sub Dispose() Implements IDisposable.Dispose
        frm.Dispose()
    End Sub

    ''' <summary>
    ''' Joins btn5 down to btn2, so the most significant bit comes first: data 1 gives "0001" and 8
    ''' gives "1000".
    ''' </summary>
    Private Function Pins() As String
        Return frm.btn5.Text & frm.btn4.Text & frm.btn3.Text & frm.btn2.Text
    End Function

    <Fact>
    Public Sub StartWritesZeroAndShowsIt()
        Assert.Equal({0}, PortWrites(AddressOf frm.Show))
        Assert.Equal("  Port Address: &H378 (888)   /   Data: 0", frm.status_bar.Text)
        Assert.Equal("0000", Pins())
        Assert.True(frm.TimerEvaluation.Enabled)
        Assert.Equal(1000, frm.TimerEvaluation.Interval)
    End Sub

    <Fact>
    Public Sub StartRunsThePatternAndStopLeavesTheLastValue()
        frm.Show()
        frm.btnStart.PerformClick()
        Assert.True(frm.TimerSequence.Enabled)
        Assert.Equal("Stop", frm.btnStart.Text)
        ' Five ticks run the four-step forward pattern and then wrap back to 1.
        Assert.Equal({1, 2, 4, 8, 1}, PortWrites(Sub() Tick(frm.TimerSequence, 5)))
        Assert.Equal("0001", Pins())
        Assert.Equal(Color.LightGreen, frm.btn2.BackColor)
        Assert.Equal(Color.ForestGreen, frm.btn3.BackColor)
        Assert.EndsWith("Data: 1", frm.status_bar.Text)
        ' Clicking again stops the sequence without a write, so the port keeps 1.
        Assert.Empty(PortWrites(AddressOf frm.btnStart.PerformClick))
        Assert.False(frm.TimerSequence.Enabled)
        Assert.Equal("Start", frm.btnStart.Text)
    End Sub

    <Theory>
    <InlineData("Single Stepping", "Forward", 1, 2, 4, 8, 1)>
    <InlineData("Single Stepping", "Backward", 8, 4, 2, 1, 8)>
    <InlineData("High Torque Stepping", "Forward", 3, 6, 12, 9, 3)>
    <InlineData("High Torque Stepping", "Backward", 9, 12, 6, 3, 9)>
    <InlineData("Half Stepping", "Forward", 1, 3, 2, 6, 4, 12, 8, 9, 1)>
    <InlineData("Half Stepping", "Backward", 9, 8, 12, 4, 6, 2, 3, 1, 9)>
    Public Sub EachSteppingAndDirectionRunsItsPattern(ByVal stepping As String, ByVal direction As String, ByVal ParamArray pattern() As Integer)
        frm.Show()
        frm.cboStepping.SelectedItem = stepping
        frm.cboDirection.SelectedItem = direction
        For Each value As Integer In pattern
            Tick(frm.TimerSequence)
            Assert.EndsWith("Data: " & value, frm.status_bar.Text)
            ' The binary text is padded to four digits, so 12 becomes "1100", and must match the
            ' pins.
            Assert.Equal(Convert.ToString(value, 2).PadLeft(4, "0"c), Pins())
        Next
    End Sub

    <Fact>
    Public Sub SteppingRestartsItsPatternAndDirectionStepsBackFromTheCurrentOne()
        frm.Show()
        ' Three forward ticks leave the data at 4, so stepping backward from there gives 2 and
        ' then 1.
        Tick(frm.TimerSequence, 3)
        frm.cboDirection.SelectedItem = "Backward"
        Assert.Equal({2, 1}, PortWrites(Sub() Tick(frm.TimerSequence, 2)))
        ' Changing the stepping mode restarts its pattern, so the next tick writes the first
        ' backward High Torque value, 9.
        frm.cboStepping.SelectedItem = "High Torque Stepping"
        Tick(frm.TimerSequence)
        Assert.EndsWith("Data: 9", frm.status_bar.Text)
    End Sub

    <Theory>
    <InlineData("250", 250)>
    <InlineData("fast", 1)>
    <InlineData("0", 1)>
    Public Sub SpeedSetsTheIntervalOrOne(ByVal speed As String, ByVal interval As Integer)
        frm.Show()
        ' A non-numeric or zero speed falls back to an interval of 1, and the box then shows the
        ' interval in use.
        frm.txtSpeed.Text = speed
        Assert.Equal(interval, frm.TimerSequence.Interval)
        Assert.Equal(interval.ToString(), frm.txtSpeed.Text)
    End Sub

    <Fact>
    Public Sub ResetWritesZero()
        frm.Show()
        Tick(frm.TimerSequence, 3)
        Assert.Equal({0}, PortWrites(AddressOf frm.btnReset.PerformClick))
        Assert.Equal("0000", Pins())
        Assert.True(frm.Visible)
    End Sub

    <Theory>
    <InlineData("exit", "888 0")>
    <InlineData("trial", "59" & vbLf & "Purchase")>
    Public Sub ExitAndTheEndOfTheTrialEndTheProgram(ByVal job As String, ByVal printed As String)
        ' Both jobs end the whole process, so they run through Helpers.Main in a child started
        ' from the current host with the assembly path and the job.
        Dim child As New Process With {.StartInfo = New ProcessStartInfo(Process.GetCurrentProcess().MainModule.FileName, """" & GetType(Form1Tests).Assembly.Location & """ " & job) With {.UseShellExecute = False, .RedirectStandardOutput = True}}
        child.Start()
        If Not child.WaitForExit(30000) Then child.Kill() : child.WaitForExit()
        Dim output As String = child.StandardOutput.ReadToEnd()
        ' Exit code 0 shows the program ended itself before Main reached Environment.Exit(3).
        Assert.Equal(0, child.ExitCode)
        Assert.Contains(printed, output)
    End Sub
End Class
