''' <summary>
''' Schedules a Windows shutdown through shutdown.exe after the delay a button picks, then fills a
''' progress bar over that same delay. Each delay handler runs shutdown -s -t with the delay in
''' seconds, and starts ShutdownProgressTimer only if the command exits with code 0. Each tick moves
''' the bar one step, and the cancel handler aborts the pending shutdown and empties the bar.
''' </summary>
Public Class ShutMyPC

    ''' <summary>
    ''' The timer interval is the delay in seconds times 10 ms, so 100 ticks span the whole delay:
    ''' 60 s gives 600 ms, and 100 × 600 ms = 60 000 ms. The other delay handlers keep the same
    ''' ratio.
    ''' </summary>
    Private Sub OneMinute_Click(sender As Object, e As EventArgs) Handles OneMinute.Click
        Using shutdown = Process.Start("shutdown", "-s -t 60")
            ' WaitForExit blocks the UI thread until shutdown.exe returns. A nonzero exit code
            ' leaves the timer and the bar as they were.
            shutdown.WaitForExit()
            If shutdown.ExitCode <> 0 Then Return
        End Using
        ShutdownProgressTimer.Start()
        ShutdownProgressTimer.Interval = 600
    End Sub
    Private Sub FiveMinutes_Click(sender As Object, e As EventArgs) Handles FiveMinutes.Click
        Using shutdown = Process.Start("shutdown", "-s -t 300")
            shutdown.WaitForExit()
            If shutdown.ExitCode <> 0 Then Return
        End Using
        ShutdownProgressTimer.Start()
        ShutdownProgressTimer.Interval = 3000
    End Sub

    Private Sub TenMinutes_Click(sender As Object, e As EventArgs) Handles TenMinutes.Click
        Using shutdown = Process.Start("shutdown", "-s -t 600")
            shutdown.WaitForExit()
            If shutdown.ExitCode <> 0 Then Return
        End Using
        ShutdownProgressTimer.Start()
        ShutdownProgressTimer.Interval = 6000
    End Sub

    Private Sub ThirtyMinutes_Click(sender As Object, e As EventArgs) Handles ThirtyMinutes.Click
        Using shutdown = Process.Start("shutdown", "-s -t 1800")
            shutdown.WaitForExit()
            If shutdown.ExitCode <> 0 Then Return
        End Using
        ShutdownProgressTimer.Start()
        ShutdownProgressTimer.Interval = 18000
    End Sub

    Private Sub OneHour_Click(sender As Object, e As EventArgs) Handles OneHour.Click
        Using shutdown = Process.Start("shutdown", "-s -t 3600")
            shutdown.WaitForExit()
            If shutdown.ExitCode <> 0 Then Return
        End Using
        ShutdownProgressTimer.Start()
        ShutdownProgressTimer.Interval = 36000
    End Sub

    Private Sub TwoHours_Click(sender As Object, e As EventArgs) Handles TwoHours.Click
        Using shutdown = Process.Start("shutdown", "-s -t 7200")
            shutdown.WaitForExit()
            If shutdown.ExitCode <> 0 Then Return
        End Using
        ShutdownProgressTimer.Start()
        ShutdownProgressTimer.Interval = 72000
    End Sub

    Private Sub FiveHours_Click(sender As Object, e As EventArgs) Handles FiveHours.Click
        Using shutdown = Process.Start("shutdown", "-s -t 18000")
            shutdown.WaitForExit()
            If shutdown.ExitCode <> 0 Then Return
        End Using
        ShutdownProgressTimer.Start()
        ShutdownProgressTimer.Interval = 180000
    End Sub

    Private Sub CancelShutdown_Click(sender As Object, e As EventArgs) Handles CancelShutdown.Click
        ' The abort is started and disposed without waiting for it or checking its exit code, so
        ' the timer stops and the bar returns to 0 even when the abort fails.
        Process.Start("shutdown", "-a").Dispose()
        ShutdownProgressTimer.Stop()
        ShutdownProgress.Value = 0
    End Sub

    Private Sub ShutdownProgressTimer_Tick(sender As Object, e As EventArgs) Handles ShutdownProgressTimer.Tick
        ' One step per tick, up to the bar's Maximum, which stays at its default of 100.
        ShutdownProgress.Increment(1)
    End Sub

    Private Sub ShutdownProgress_Click(sender As Object, e As EventArgs) Handles ShutdownProgress.Click

    End Sub
End Class
