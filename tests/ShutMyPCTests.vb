' Windows Forms under Mono drives one display, so the tests run one at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Shows the form as the program does and clicks its buttons. The shutdown command they start is
''' stubs/shutdown (first on PATH), which keeps its pending shutdown in the file SHUTDOWN_PENDING names.
''' </summary>
Public Class ShutMyPCTests
    Implements IDisposable

    ''' <summary>
    ''' One fixed record path shared by every test; the serialized runs keep tests from clashing
    ''' over it.
    ''' </summary>
    Private ReadOnly Record As String = Path.Combine(Path.GetTempPath(), "shutmypc-tests-pending")
    Private ReadOnly Form As Global.ShutMyPC.ShutMyPC

    Public Sub New()
        ' Set before any click starts the stub, since the stub process inherits this environment;
        ' the delete clears a record left by an earlier run.
        Environment.SetEnvironmentVariable("SHUTDOWN_PENDING", Record)
        File.Delete(Record)
        Form = New Global.ShutMyPC.ShutMyPC()
        Form.Show()
        Application.DoEvents()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Cancelling only when a record exists, then waiting for it to vanish, lets the stub's
        ' abort finish before the form is disposed.
        If File.Exists(Record) Then Form.CancelShutdown.PerformClick()
        WaitFor(Function() Not File.Exists(Record))
        Form.Dispose()
    End Sub

    ''' <summary>Runs the message loop until the condition holds, for 10 s at most unless told otherwise.</summary>
    Private Function WaitFor(condition As Func(Of Boolean), Optional seconds As Integer = 10) As Boolean
        ' Returns the condition's final value, so callers may assert on it; with a condition that
        ' is never true it simply pumps messages for the whole period.
        Dim giveUp = DateTime.Now.AddSeconds(seconds)
        Do Until condition() OrElse DateTime.Now > giveUp
            Application.DoEvents()
            Thread.Sleep(50)
        Loop
        Return condition()
    End Function

    <Fact>
    Public Sub WindowOpensWithItsDelayButtonsBarAndCancel()
        Assert.True(Form.Visible)
        Assert.Equal("ShutMyPC", Form.Text)
        Dim delays = {Form.OneMinute, Form.FiveMinutes, Form.TenMinutes, Form.ThirtyMinutes, Form.OneHour, Form.TwoHours, Form.FiveHours}
        Assert.Equal({"1 min", "5 min", "10 min", "30 min", "1 hod", "2 hod", "5 hod"}, delays.Select(Function(b) b.Text))
        Assert.All(delays, Sub(b) Assert.True(b.Visible))
        Assert.True(Form.ShutdownProgress.Visible)
        Assert.Equal(0, Form.ShutdownProgress.Value)
        Assert.True(Form.CancelShutdown.Visible)
        Assert.Equal("Zrušit", Form.CancelShutdown.Text)
    End Sub

    <Theory>
    <InlineData("OneMinute", 60)>
    <InlineData("FiveMinutes", 300)>
    <InlineData("TenMinutes", 600)>
    <InlineData("ThirtyMinutes", 1800)>
    <InlineData("OneHour", 3600)>
    <InlineData("TwoHours", 7200)>
    <InlineData("FiveHours", 18000)>
    Public Sub DelayButtonSchedulesShutdownAndPacesBarOverTheWait(button As String, seconds As Integer)
        Dim clicked = DateTimeOffset.UtcNow.ToUnixTimeSeconds()
        ' Buttons are found by control name inside ButtonGroup.
        CType(Form.ButtonGroup.Controls(button), Button).PerformClick()
        Assert.True(WaitFor(Function() File.Exists(Record) AndAlso File.ReadAllLines(Record).Length = 2))
        ' The record's first line is the Unix time of the shutdown; for OneMinute it must be 60 to
        ' 62 s after the click, allowing for process start and second rounding.
        Assert.InRange(Long.Parse(File.ReadAllLines(Record)(0)) - clicked, seconds, seconds + 2)
        Assert.True(Form.ShutdownProgressTimer.Enabled)
        ' At seconds × 10 ms per tick, 100 ticks span the whole wait, e.g. 600 ms for 60 s.
        Assert.Equal(seconds * 10, Form.ShutdownProgressTimer.Interval)
    End Sub

    <Fact>
    Public Sub BarFillsAfterOneMinuteAndCancelEmptiesIt()
        Form.OneMinute.PerformClick()
        ' At 600 ms per tick, a value of 2 takes about 1.2 s.
        Assert.True(WaitFor(Function() Form.ShutdownProgress.Value >= 2))
        Using shown As New Drawing.Bitmap(Form.ShutdownProgress.Width, Form.ShutdownProgress.Height)
            Form.ShutdownProgress.DrawToBitmap(shown, New Drawing.Rectangle(Drawing.Point.Empty, shown.Size))
            ' A pixel near the left edge should be painted as a filled block, not background.
            Dim block = shown.GetPixel(5, shown.Height \ 2)
            Assert.NotEqual(Form.ShutdownProgress.BackColor.ToArgb(), block.ToArgb())
        End Using

        Form.CancelShutdown.PerformClick()
        Assert.True(WaitFor(Function() Not File.Exists(Record)))
        Assert.Equal(0, Form.ShutdownProgress.Value)
        ' Pumps for the full 10 s to show that no tick raises the bar again after cancelling.
        WaitFor(Function() False)
        Assert.Equal(0, Form.ShutdownProgress.Value)
    End Sub

    <Fact>
    Public Sub SecondDelayButtonWhileOneIsPendingLeavesTheFirstAndItsPace()
        Form.FiveMinutes.PerformClick()
        Assert.True(WaitFor(Function() File.Exists(Record)))
        Dim first = File.ReadAllLines(Record)

        Form.OneMinute.PerformClick()
        ' The record is unchanged, and 3000 ms is FiveMinutes' pace (300 × 10), not OneMinute's
        ' 600.
        Assert.Equal(first, File.ReadAllLines(Record))
        Assert.Equal(3000, Form.ShutdownProgressTimer.Interval)
    End Sub

    <Fact>
    Public Sub BarStaysFullWhenTheShutdownIsAbortedOutside()
        Form.OneMinute.PerformClick()
        Assert.True(WaitFor(Function() File.Exists(Record)))
        ' Aborts through the stub directly, outside the form.
        Process.Start("shutdown", "-a").WaitForExit()
        Assert.False(File.Exists(Record))

        ' Up to 70 s because the one-minute bar needs 60 s to fill; two more seconds then show it
        ' stays full.
        Assert.True(WaitFor(Function() Form.ShutdownProgress.Value = 100, 70))
        WaitFor(Function() False, 2)
        Assert.Equal(100, Form.ShutdownProgress.Value)
    End Sub
End Class
